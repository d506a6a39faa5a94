' Exports the loaded layout data from this form to files named after FileInVIP: module dimensions
' and the flow, unit cost and cost matrices as CSV, and the optimized layout as an AutoCAD script.
' Hovering each of the three main buttons shows only the controls for that export. The load
' handler hides them all and seeds the text height box. Each export resolves its path through
' RALBEVOCore.SetFileName into FileExported, writes through file number 1, and closes that file
' after writing. The script export needs a plot file header of PLOT and draws from XYcen and
' XYdim.
Option Explicit On
Option Strict Off

Public Class VIPExport
    ''' <summary>
    ''' Holds the path of the file written last; every export overwrites it through the ByRef
    ''' argument of RALBEVOCore.SetFileName.
    ''' </summary>
    Dim FileExported As String
    ''' <summary>
    ''' Default text height computed on load; TextBoxTextHeight falls back to it whenever its text
    ''' is not numeric.
    ''' </summary>
    Dim CalculatedAutoCADTextHeight As Single
    ''' <summary>
    ''' Shows the explanatory label sized 140 by 200 so its three paragraphs fit, and hides the
    ''' matrix and script controls that other hovers may have revealed.
    ''' </summary>
    Private Sub ButtonExportModule_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportModule.MouseEnter
        Dim Loc, Siz As Point
        Loc = New Point
        Siz = New Point
        LabelExportModule.Visible = True
        LabelExportModule.Text = "For hard modules, dimensions of module will be exported." + vbLf + vbLf + "For soft modules, area with minimum and maximum aspect ratios will be exported." + vbLf + vbLf + " File Name : _Dims.CSV"
        Loc.X = 15
        Loc.Y = 29
        Siz.X = 140
        Siz.Y = 200
        LabelExportModule.Location = Loc
        LabelExportModule.Size = Siz
        ButtonCostMatrix.Visible = False
        ButtonFlowMatrix.Visible = False
        ButtonUnitCostMatrix.Visible = False
        ButtonGenerate.Visible = False
        CheckModuleID.Visible = False
        TextBoxTextHeight.Visible = False
        LabelTextHeight.Visible = False
        LabelHeading.Text = "Export Module Dimension"
    End Sub

    Private Sub ButtonExportModule_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportModule.MouseLeave
        LabelExportModule.Visible = False
    End Sub

    ''' <summary>
    ''' Reveals only the three matrix buttons; the module label already hides itself on leaving its
    ''' button, so it needs no reset here.
    ''' </summary>
    Private Sub ButtonExportMatrix_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportMatrix.MouseEnter
        ButtonCostMatrix.Visible = True
        ButtonFlowMatrix.Visible = True
        ButtonUnitCostMatrix.Visible = True
        ButtonGenerate.Visible = False
        CheckModuleID.Visible = False
        TextBoxTextHeight.Visible = False
        LabelTextHeight.Visible = False
        LabelHeading.Text = "Export Matrix"
    End Sub

    ''' <summary>
    ''' Stacks the script options in one column near X 17: the module ID checkbox at Y 40, the
    ''' height label and box at Y 100 and 120, and the generate button at Y 180.
    ''' </summary>
    Private Sub ButtonExportACad_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportACad.MouseEnter
        Dim Loc As Point
        Loc = New Point
        ButtonCostMatrix.Visible = False
        ButtonFlowMatrix.Visible = False
        ButtonUnitCostMatrix.Visible = False
        Loc.X = 17
        Loc.Y = 180
        ButtonGenerate.Location = Loc
        ButtonGenerate.Visible = True
        Loc.X = 17
        Loc.Y = 40
        CheckModuleID.Location = Loc
        CheckModuleID.Visible = True
        Loc.X = 17
        Loc.Y = 120
        TextBoxTextHeight.Location = Loc
        Loc.X = 16
        Loc.Y = 100
        LabelTextHeight.Location = Loc
        LabelHeading.Text = "Export Autocad Script File"
        TextBoxTextHeight.Visible = True
        LabelTextHeight.Visible = True
    End Sub

    Private Sub ButtonFlowMatrix_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFlowMatrix.MouseEnter
    End Sub

    Private Sub ButtonFlowMatrix_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFlowMatrix.MouseLeave
    End Sub

    Private Sub ButtonCostMatrix_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCostMatrix.MouseEnter
    End Sub

    Private Sub ButtonCostMatrix_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCostMatrix.MouseLeave
    End Sub

    Private Sub ButtonUnitCostMatrix_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUnitCostMatrix.MouseEnter
    End Sub

    Private Sub ButtonUnitCostMatrix_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUnitCostMatrix.MouseLeave
    End Sub

    Private Sub ButtonGenerate_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.MouseEnter
    End Sub

    Private Sub ButtonGenerate_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.MouseLeave
    End Sub

    Private Sub VIPExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Hides every sub-option control so nothing shows until a main button is hovered.
        ButtonCostMatrix.Visible = False
        ButtonFlowMatrix.Visible = False
        ButtonUnitCostMatrix.Visible = False
        ButtonGenerate.Visible = False
        CheckModuleID.Visible = False
        TextBoxTextHeight.Visible = False
        LabelTextHeight.Visible = False

        ' The default height is one eighth of column 3 of the first module, so a value of 40 gives
        ' 5; row 1 of BlocksDat must be filled before this form loads.
        CalculatedAutoCADTextHeight = BlocksDat(1, 3) / 8
        TextBoxTextHeight.Text = CalculatedAutoCADTextHeight
    End Sub

    Private Sub ButtonExportModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportModule.Click
        ' Each module becomes one CSV line that starts with its number.
        RALBEVOCore.SetFileName("_Dims.CSV", FileInVIP, FileExported)
        FileClose(1)
        FileOpen(1, FileExported, OpenMode.Output)
        For K = 1 To Nblocks
            ' A zero in column 16 marks a hard module, written with columns 3 and 4; otherwise
            ' columns 9 to 11 carry the soft module's area and its two aspect-ratio figures, so a
            ' line has three or four fields.
            If BlocksDat(K, 16) = 0 Then
                WriteLine(1, K, BlocksDat(K, 3), BlocksDat(K, 4))
            Else
                WriteLine(1, K, BlocksDat(K, 9), BlocksDat(K, 10), BlocksDat(K, 11))
            End If
        Next K
        FileClose(1)
        MsgBox("All " & Str(Nblocks) & " modules have been exported in CSV format." + vbLf + "File name: " + FileExported + vbLf + "For hard modules, dimensions of modules have been exported." + vbLf + "For soft modules, areas with minimum and maximum aspect ratios have been exported." + vbLf)
    End Sub

    ''' <summary>
    ''' Builds fname2 by appending EXT when fname1 has no dot, so "plan" with ".SCR" gives
    ''' "plan.SCR"; when a dot is present, fname2 keeps the value it came in with.
    ''' </summary>
    Sub SetFileName(ByVal EXT As String, ByVal fname1 As String, ByRef fname2 As String)
        Dim x1 As String = Len(fname1)
        Dim Dot As String = InStr(1, fname1, ".", CompareMethod.Text)
        Dim L As String = Dot - 1
        If Dot > 0 Then
        Else
            fname2 = fname1 + EXT
        End If
    End Sub
    Private Sub ButtonFlowMatrix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFlowMatrix.Click
        FileClose(1)
        RALBEVOCore.SetFileName("-FlowMatrix.CSV", FileInVIP, FileExported)
        FileOpen(1, FileExported, OpenMode.Output)
        ' Rows go one per line: columns before the last use Write, which leaves the line open, and
        ' the last column uses WriteLine to end it, so an N-module matrix gives N lines.
        For I = 1 To Nblocks
            For J = 1 To Nblocks
                If J = Nblocks Then
                    WriteLine(1, MatrixFlow(I, J))
                Else
                    Call Write(1, MatrixFlow(I, J), ",")
                End If
            Next J
        Next I
        FileClose(1)
        MsgBox("All " & Str(Nblocks) & " rows of ""Flow"" matrix have been exported in CSV format." + vbLf + "File name: " + FileExported)
    End Sub
    Private Sub ButtonUnitCostMatrix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUnitCostMatrix.Click
        RALBEVOCore.SetFileName("-UnitCostMatrix.CSV", FileInVIP, FileExported)
        FileClose(1)
        FileOpen(1, FileExported, OpenMode.Output)
        ' Same row layout as the flow export, read from MatrixUnit.
        For I = 1 To Nblocks
            For J = 1 To Nblocks
                If J = Nblocks Then
                    WriteLine(1, MatrixUnit(I, J))
                Else
                    Call Write(1, MatrixUnit(I, J), ",")
                End If
            Next J
        Next I
        FileClose(1)
        MsgBox("All " & Str(Nblocks) & " rows of ""Unit Cost"" matrix have been exported in CSV format." + vbLf + "File name: " + FileExported)
    End Sub
    Private Sub ButtonCostMatrix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCostMatrix.Click
        RALBEVOCore.SetFileName("-CostMatrix.CSV", FileInVIP, FileExported)
        FileOpen(1, FileExported, OpenMode.Output)
        ' Same row-per-line pattern, read from MatrixCost, with WriteLine ending each row at the
        ' last column.
        For I = 1 To Nblocks
            For J = 1 To Nblocks
                If J = Nblocks Then
                    WriteLine(1, MatrixCost(I, J))
                Else
                    Call Write(1, MatrixCost(I, J))
                End If
            Next J
        Next I
        FileClose(1)
        MsgBox("All " & Str(Nblocks) & " rows of ""Cost"" matrix have been exported in CSV format." + vbLf + "File name: " + FileExported)
    End Sub

    Private Sub ButtonGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonGenerate.Click
        Dim X1, Y1, X2, Y2, TextHeight As Single
        ' PlotFileHeader reads PLOT once an optimization has produced a plot file; without it
        ' there is no layout in XYcen and XYdim to draw.
        If PlotFileHeader <> "PLOT" Then
            MsgBox("Optimal layout plot file not found. Optimize to create a plot file before exporting.")
            Exit Sub
        End If
        ' Val takes the leading number in the box and gives 0 when there is none.
        TextHeight = Val(TextBoxTextHeight.Text)
        RALBEVOCore.SetFileName(".SCR", FileInVIP, FileExported)
        FileClose(1)
        FileOpen(1, FileExported, OpenMode.Output)
        PrintLine(1, "Redraw")
        For I = 1 To Nblocks
            PrintLine(1, "LINE")
            ' Each module is one LINE command tracing its rectangle from the lower-left corner up,
            ' right, down and back left; for centre (10,20) and size (4,6) the points are 8,17
            ' then 8,23, 12,23, 12,17 and 8,17. The blank PrintLine afterwards ends the LINE
            ' command.
            X1 = XYcen(I, 1) - (XYdim(I, 1) / 2) : Y1 = XYcen(I, 2) - XYdim(I, 2) / 2
            X2 = X1 : Y2 = Y1 + XYdim(I, 2)
            OutputNoBlanks(X1, Y1) : OutputNoBlanks(X2, Y2)
            X1 = X2 : Y1 = Y2 : X2 = X1 + XYdim(I, 1) : Y2 = Y1
            OutputNoBlanks(X2, Y2)
            X1 = X2 : Y1 = Y2 : X2 = X1 : Y2 = Y1 - XYdim(I, 2)
            OutputNoBlanks(X2, Y2)
            X1 = X2 : Y1 = Y2 : X2 = X1 - XYdim(I, 1) : Y2 = Y1
            OutputNoBlanks(X2, Y2)
            PrintLine(1)
        Next I
        For I = 1 To Nblocks
            ' With module IDs checked, each module gets a TEXT command giving the insertion point,
            ' the height and the module number; the point sits half a height left of and one full
            ' height below the centre.
            If CheckModuleID.Checked Then
                PrintLine(1, "TEXT")
                X1 = XYcen(I, 1) - (TextHeight / 2)
                Y1 = XYcen(I, 2) - (TextHeight)
                OutputNoBlanks(X1, Y1) : PrintLine(1)
                PrintLine(1, Trim(Str(TextHeight)))
                PrintLine(1, Trim(Str(I)))
            End If
        Next I

        ' Zoom Extent frames the whole drawing, and the final blank line ends that command.
        PrintLine(1, "Zoom")
        PrintLine(1, "Extent") : PrintLine(1)
        FileClose(1)
        MsgBox("AutoCAD Script file has been generated." + vbLf + "File name: " + FileExported)
    End Sub
    ''' <summary>
    ''' Writes one X,Y point per line. Str puts a leading space before non-negative numbers, so Trim
    ''' is needed; in an AutoCAD script a blank acts like Enter and would split the point.
    ''' </summary>
    Private Sub OutputNoBlanks(ByVal X As Single, ByVal Y As Single)
        Print(1, Trim(Str(X))) : Print(1, ",") : PrintLine(1, Trim(Str(Y)))
    End Sub

    Private Sub TextBoxTextHeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxTextHeight.TextChanged
        ' Text that ValidateNumeric rejects is replaced by the computed default; setting Text
        ' raises this event again, this time with the default value.
        If Not ValidateNumeric(TextBoxTextHeight.Text) Then
            TextBoxTextHeight.Text = CalculatedAutoCADTextHeight
        End If
    End Sub
End Class
