' Handles the flow and unit-cost grid, module zoom, switching between input and output modes,
' hover help and banner images, and paged printing of module data for the main form. Grid edits
' write into the shared MatrixFlow, MatrixUnit and MatrixCost arrays, which are indexed by the
' from and to module IDs held in grid columns 0 and 1. BlocksDat rows are addressed from 1, so
' grid row indexes are shifted by one. ReturnFromDataChange is raised while rows are filled by
' code so that the change handlers ignore those writes. Printing depends on
' PrintToolStripButton_Click resetting prCount before PrntPic_PrintPage runs once per page.
' Several handlers host child forms inside the second panel of VIPSplitContainer.
Imports System.IO
Partial Public Class VIPMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks only columns 2 (flow) and 3 (unit cost), and only while the cell is being edited.
    ''' When ValidateNumeric rejects the editor text, the text is replaced by the value already
    ''' stored for this row's from/to pair, so the edit reverts instead of committing bad input. For
    ''' example, typing "abc" in column 2 of the row 1→3 restores MatrixFlow(1, 3).
    ''' </summary>
    Private Sub DataGridViewFlows_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridViewFlows.CellValidating
        If Me.ReturnFromDataChange Then
            Exit Sub
        End If
        ' Columns 0 and 1 hold the module IDs and column 4 the derived cost, so none of them is
        ' validated.
        If e.ColumnIndex <= 1 Or e.ColumnIndex > 3 Then Return
        Dim c As DataGridViewCell = DataGridViewFlows(e.ColumnIndex, e.RowIndex)
        If c.IsInEditMode = False Then Exit Sub
        Dim c1 As DataGridViewCell, c2 As DataGridViewCell, c3 As Control
        c1 = DataGridViewFlows(0, e.RowIndex)
        c2 = DataGridViewFlows(1, e.RowIndex)
        c3 = DataGridViewFlows.EditingControl
        If Not (ValidateNumeric(c3.Text)) Then
            Select Case e.ColumnIndex
                Case 2
                    c3.Text = MatrixFlow(c1.Value, c2.Value)
                Case 3
                    c3.Text = MatrixUnit(c1.Value, c2.Value)
            End Select
        End If
        LoadFlowMatrixColumn()
    End Sub
    ''' <summary>
    ''' Stores the committed value at (from, to) and then recomputes cost as flow times unit cost.
    ''' For example, a flow of 5 and a unit cost of 2 give a cost of 10.
    ''' </summary>
    Private Sub DataGridViewFlows_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewFlows.CellValueChanged

        If Me.ReturnFromDataChange Then
            Exit Sub
        End If
        ' While the grid holds fewer rows than there are modules, it is still being filled, so
        ' partial rows must not write into the matrices.
        If DataGridViewFlows.RowCount < Nblocks Then Exit Sub
        Dim c1 As DataGridViewCell, c2 As DataGridViewCell, c3 As DataGridViewCell
        c1 = DataGridViewFlows(e.ColumnIndex, e.RowIndex)
        c2 = DataGridViewFlows(0, e.RowIndex)
        c3 = DataGridViewFlows(1, e.RowIndex)
        ' Val turns empty or non-numeric text into 0, so a cleared cell stores a flow of 0.
        If e.ColumnIndex = 2 Then MatrixFlow(c2.Value, c3.Value) = Val(DataGridViewFlows(e.ColumnIndex, e.RowIndex).Value)
        If e.ColumnIndex = 3 Then MatrixUnit(c2.Value, c3.Value) = Val(DataGridViewFlows(e.ColumnIndex, e.RowIndex).Value)
        MatrixCost(c2.Value, c3.Value) = MatrixFlow(c2.Value, c3.Value) * MatrixUnit(c2.Value, c3.Value)
        ' When ConSym is set, all three matrices are kept symmetric by copying (from, to) into
        ' (to, from).
        If ConSym Then
            MatrixFlow(c3.Value, c2.Value) = MatrixFlow(c2.Value, c3.Value)
            MatrixUnit(c3.Value, c2.Value) = MatrixUnit(c2.Value, c3.Value)
            MatrixCost(c3.Value, c2.Value) = MatrixCost(c2.Value, c3.Value)
        End If
        ' Records that the matrices differ from what was loaded.
        MatrixHasBeenModified = True
    End Sub
    ''' <summary>
    ''' The zoom width is taken from the larger of the current module's BlocksDat columns 3 and 4,
    ''' and falls back to twice BUSDefaults(1) when both are zero. xMax becomes 90% of that size,
    ''' while yMax shrinks by 10% from its current value. For example, with A=10 and B=20, each
    ''' click sets xMax to 18, while yMax goes to 0.9, then 0.81 of its start.
    ''' </summary>
    Private Sub ButtonModuleZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModuleZoomIn.Click

        Dim A, B, C As Single
        A = BlocksDat(idCurrentModuleMainForm, 3)
        B = BlocksDat(idCurrentModuleMainForm, 4)
        C = A
        If B > A Then C = B
        If C = 0 Then C = 2 * BUSDefaults(1)
        Draw.xMin = 0
        Draw.yMin = 0
        Draw.yMax = 0.9 * Draw.yMax
        Draw.xMax = 0.9 * C
        ' The new bounds are applied to the picture box before DrawModule redraws.
        Draw.SetMinMaxForPictureBox()
        DrawModule()

    End Sub
    Private Sub PictureBoxBanner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxBanner.Click
        ' Launches an external browser process. No exception handling surrounds the call.
        Process.Start("IExplore", "www.layoutvendor.example")
    End Sub
    ''' <summary>
    ''' Builds one DataRow from BlocksDat row IRow+1, because grid rows count from 0 and BlocksDat
    ''' rows from 1. ReturnFromDataChange is held True while the row is added, so the change
    ''' handlers ignore this fill.
    ''' </summary>
    Sub LoadDataGridRow2(ByVal IRow As Integer)
        OKGO = ConSym
        For I = 0 To 11
            Dim col As DataColumn
            col = New DataColumn
            ' Twelve columns are added so that indexes 0 to 11 used below exist on dt.
            dt.Columns.Add()
        Next I
        Me.ReturnFromDataChange = True
        ' Display updated contents on DATAGRIDVIEW
        Dim R1 As DataRow
        R1 = dt.NewRow
        R1(0) = IRow + 1
        ' Column 16 zero means Hard, and column 17 zero means Movable. For example, values 0, 1
        ' and 0 in columns 16, 17 and 13 display Hard, Anchored and Fixed.
        If BlocksDat(IRow + 1, 16) = 0 Then R1(1) = "Hard" Else R1(1) = "Soft"
        If BlocksDat(IRow + 1, 17) = 0 Then R1(2) = "Movable" Else R1(2) = "Anchored"
        If BlocksDat(IRow + 1, 13) = 0 Then
            ' A zero in column 13 shows Fixed only for hard modules. A soft module gets "N/A".
            If BlocksDat(IRow + 1, 16) > 0 Then R1(3) = "N/A" Else R1(3) = "Fixed"
        Else R1(3) = "Variable"
        End If
        R1(4) = BlocksDat(IRow + 1, 9)
        R1(5) = BlocksDat(IRow + 1, 3)
        R1(6) = BlocksDat(IRow + 1, 4)
        R1(7) = BlocksDat(IRow + 1, 1)
        R1(8) = BlocksDat(IRow + 1, 10)
        R1(9) = BlocksDat(IRow + 1, 2)
        R1(10) = BlocksDat(IRow + 1, 11)
        R1(11) = BlocksDat(IRow + 1, 12)

        dt.Rows.Add(R1)
        LoadFlowMatrixColumn()
        OKGO = ConSym
        Me.ReturnFromDataChange = False
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        CloseOptimizedLayout()
    End Sub
    Private Sub OptionCost1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub OptionCost0_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Over the header row (RowIndex -1), this describes the column. Over a data row, the current
    ''' module is the "from" end and RowIndex+1 is the "to" end. Str puts a leading space before
    ''' positive numbers, so with module 2 current, hovering column 2 of row index 4 shows "F( 2,
    ''' 5)".
    ''' </summary>
    Private Sub DataGridViewFlows_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewFlows.CellMouseMove

        If e.RowIndex < 0 Then
            Select Case e.ColumnIndex
                Case 0
                    LabelToolTipDataGridViewFlows.Text = "This column shows the module ID from where the flow oroginates."
                Case 1
                    LabelToolTipDataGridViewFlows.Text = "This column shows the module ID to where the flow ends."
                Case 2
                    LabelToolTipDataGridViewFlows.Text = "This column shows the magnitude of flow."
                Case 3
                    LabelToolTipDataGridViewFlows.Text = "This column shows the unit cost of flow."
                Case 4
                    LabelToolTipDataGridViewFlows.Text = "This column shows the cost of flow C = F*U."
            End Select
        Else
            PictureBoxBanner.Image = My.Resources.BannerFlowCostMatrices
            ' The banner is changed before this return, so it is set even when there are no
            ' modules.
            If Nblocks = 0 Then Return
            ' The diagonal is the row whose module equals the current module.
            If e.ColumnIndex = 2 And e.RowIndex + 1 = idCurrentModuleMainForm Then LabelToolTipDataGridViewFlows.Text = "Flow from  a module to itself is always zero."
            If e.ColumnIndex = 3 And e.RowIndex + 1 = idCurrentModuleMainForm Then LabelToolTipDataGridViewFlows.Text = "Unit cost from a module to itself is always set to 1."
            If e.ColumnIndex = 2 And Not (e.RowIndex + 1 = idCurrentModuleMainForm) Then LabelToolTipDataGridViewFlows.Text = "Double-click this cell to modify Flow F(" & Str(idCurrentModuleMainForm) & "," & Str(e.RowIndex + 1) & ")"
            If e.ColumnIndex = 3 And Not (e.RowIndex + 1 = idCurrentModuleMainForm) Then LabelToolTipDataGridViewFlows.Text = "Double-click this cell to modify Unit Cost U(" & Str(idCurrentModuleMainForm) & "," & Str(e.RowIndex + 1) & ")"
            If e.ColumnIndex = 4 Then LabelToolTipDataGridViewFlows.Text = "Cost of Flow C(" & Str(idCurrentModuleMainForm) & "," & Str(e.RowIndex + 1) & ") = F(" & Str(idCurrentModuleMainForm) & "," & Str(e.RowIndex + 1) & ")*U(" & Str(idCurrentModuleMainForm) & "," & Str(e.RowIndex + 1) & ")"
            ' Columns 0 and 1 describe the whole row rather than one matrix element.
            If e.ColumnIndex < 2 Then LabelToolTipDataGridViewFlows.Text = "This row shows flow data from Module " & Str(idCurrentModuleMainForm) & "  to " & Str(e.RowIndex + 1)

        End If


    End Sub
    Private Sub TextWeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub PictureIcon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Other child forms are closed first, so only the About form occupies the panel.
        VIPSplitContainer.CloseAllExceptMainForm()
        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelCopyRight.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelCopyRight.ForeColor = Color.Yellow
        Dim VIPAbout As New VIPAbout
        ' A form must stop being top-level before it can be parented inside a panel; WinForms
        ' rejects adding a top-level control to a container.
        VIPAbout.TopLevel = False
        VIPAbout.Dock = Windows.Forms.DockStyle.Fill
        VIPAbout.Parent = VIPSplitContainer.SplitContainer1.Panel2
        VIPAbout.WindowState = FormWindowState.Maximized
        VIPAbout.Show()

    End Sub
    Private Sub buttonDistances_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Distance bounds relate pairs of modules, so at least two are required.
        If Nblocks <= 1 Then
            MsgBox("Enter module properties for at least two modules before specifying the constraints.")
        Else
            VIPSplitContainer.ResetAllLabels()
            VIPSplitContainer.LabelDistanceBounds.BackColor = Color.BlueViolet
            VIPSplitContainer.LabelDistanceBounds.ForeColor = Color.Yellow
            Dim VIPDistance As New VIPDistance
            VIPDistance.TopLevel = False
            VIPDistance.Dock = Windows.Forms.DockStyle.Fill
            VIPDistance.Parent = VIPSplitContainer.SplitContainer1.Panel2
            VIPDistance.WindowState = FormWindowState.Maximized
            VIPDistance.Show()
            ' Opening the distance form marks the project unsaved, even if nothing is changed.
            ProjectSaved = False
        End If
    End Sub
    ''' <summary>
    ''' Same as zoom in, with a factor of 1.1: A=10 and B=20 give xMax 22, and yMax grows by 10% per
    ''' click.
    ''' </summary>
    Private Sub ButtonModuleZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonModuleZoomOut.Click
        Dim A, B, C As Single
        A = BlocksDat(idCurrentModuleMainForm, 3)
        B = BlocksDat(idCurrentModuleMainForm, 4)
        C = A
        If B > A Then C = B
        If C = 0 Then C = 2 * BUSDefaults(1)
        Draw.xMin = 0
        Draw.yMin = 0
        Draw.yMax = 1.1 * Draw.yMax
        Draw.xMax = 1.1 * C
        Draw.SetMinMaxForPictureBox()
        DrawModule()
    End Sub
    Private Sub ProjectTitleText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectTitleText.TextChanged
    End Sub
    Private Sub mnuIdentify_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim hnum As String, mone As String, strCreate As String
        ' Cancelling the folder dialog exits before any file is created.
        If FolderBrowserDialog1.ShowDialog = DialogResult.Cancel Then Exit Sub
        ' File.Create overwrites any existing file of the same name in the chosen folder.
        Dim FS As FileStream = File.Create(FolderBrowserDialog1.SelectedPath & "\" & mone & ".TXT")
        Dim SW As StreamWriter = New System.IO.StreamWriter(FS)
        ' The three values are written one per line, in this order.
        SW.WriteLine(mone)
        SW.WriteLine(hnum)
        SW.WriteLine(strCreate)
        SW.Close()
        FS.Close()
        MsgBox("Your PC Identification file has been created by the name " & mone & ".TXT in Folder " & FolderBrowserDialog1.SelectedPath)
    End Sub
    Private Sub Label5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub DataGridViewFlows_CellMouseLeave(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewFlows.CellMouseLeave

    End Sub
    Private Sub DataGridViewFlows_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridViewFlows.MouseLeave
        ' This restores the prompt. Clicking this label opens the full matrix through
        ' LabelToolTipDataGridViewFlows_Click.
        LabelToolTipDataGridViewFlows.Text = "Cost/Flow Matrix Elements Input: To display full matrix click here .... "
    End Sub
    Private Sub PictureBoxBanner_MouseMove(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBoxBanner.MouseMove
        PictureBoxBanner.Image = PictureBoxStoreVIPBanner.Image

    End Sub
    Friend Sub LabelToolTipDataGridViewFlows_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelToolTipDataGridViewFlows.Click
        ' Output mode hides this label, so clicks are ignored there.
        If Not (LabelToolTipDataGridViewFlows.Visible) Then Exit Sub
        If Nblocks < 2 Then
            MsgBox("You need at least 2 modules to display the matrix")
            Exit Sub
        End If
        ' The Boolean ConSym shows as the text "True" or "False".
        LabelConSym.Text = ConSym
        VIPSplitContainer.CloseAllExceptMainForm()
        VIPSplitContainer.ResetAllLabels()
        Dim VIPMatrix As New VIPMatrix
        VIPMatrix.TopLevel = False
        VIPMatrix.Dock = Windows.Forms.DockStyle.Fill
        VIPMatrix.Parent = VIPSplitContainer.SplitContainer1.Panel2
        VIPMatrix.WindowState = FormWindowState.Maximized
        VIPMatrix.Show()
        LoadFlowMatrixColumn()
    End Sub
    Private Sub PictureBoxModule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxModule.Click
    End Sub
    Private Sub PictureBoxBanner_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)

    End Sub
    Private Sub buttonDistances_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        PictureBoxBanner.Image = My.Resources.BannerDistance
    End Sub
    Private Sub buttonPlacement_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        PictureBoxBanner.Image = My.Resources.BannerAnchor
    End Sub
    Private Sub buttonPDPoints_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        PictureBoxBanner.Image = My.Resources.BannerPD
    End Sub
    ''' <summary>
    ''' Runs only when output mode becomes checked and no code-driven fill is in progress. Each grid
    ''' row is reloaded through LoadDataGridRowXYCENDIM, the input controls are hidden, and the
    ''' optimized layout with its values is drawn.
    ''' </summary>
    Private Sub RadioButtonOutputMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonOutputMode.CheckedChanged
        If Me.ReturnFromDataChange Then
            Exit Sub
        End If
        If Not RadioButtonOutputMode.Checked Then Exit Sub
        If PlotFileOK = False Then
            MsgBox("Optimization results not found.")
            ' Checking the input button raises RadioButtonInputMode_CheckedChanged, which reloads
            ' the input rows and redraws.
            RadioButtonOutputMode.Checked = False
            RadioButtonInputMode.Checked = True
            Exit Sub
        End If
        If RadioButtonOutputMode.Checked Then
            For I = 0 To (Nblocks - 1)
                LoadDataGridRowXYCENDIM(I)

            Next I
        End If
        ' This clears the highlight of the current module row, which no longer drives the display
        ' in output mode.
        DataGridViewModules.Rows(DataGridViewModules.CurrentRow.Index).Selected = False
        groupOptimizationDetails.Visible = True
        pictureOptimized.Visible = True
        PictureBoxModule.Visible = False
        DataGridViewFlows.Visible = False
        labelToolTipPictureBox.Visible = False
        LabelToolTipDataGridViewFlows.Visible = False


        DrawOptimalLayout(DrawOptimalDisplay)
        OptimalDisplayTextValues()
        ' This replaces the matrix prompt that MouseLeave would otherwise show.
        LabelToolTipDataGridViewFlows.Text = "Optimized Layout"
    End Sub
    Private Sub RadioButtonInputMode_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonInputMode.CheckedChanged

        ' Acts only on the button becoming checked, and not while the form is loading.
        If Not RadioButtonInputMode.Checked Then Exit Sub
        If formLoading Then Exit Sub
        ' Val makes non-numeric grid text 0, and that value feeds both SnapIncrement and the drawn
        ' grid spacing.
        SnapIncrement = Val(textGridsize.Text)

        For I = 0 To (Nblocks - 1)
            LoadDataGridRow(I)
        Next I
        DataGridViewModules.Enabled = True
        ' Closes the optimized layout, then clears and redraws the grid before the module, so the
        ' module is drawn on top of the grid.
        CloseOptimizedLayout()
        Draw.Clear()
        PictureBoxModule.Invalidate()
        Draw.penColor = Color.RosyBrown
        Draw.gridSpacing = Val(textGridsize.Text)
        Draw.DrawGrid()
        DrawModule()
        ' Reloading from BlocksDat leaves no pending row edits.
        DataRowModified = False

    End Sub
    ''' <summary>
    ''' PrintDocument calls this once per page, and the shared prCount selects which 22 modules the
    ''' page shows. For example, with 30 modules numPage is 1. Page 0 prints modules 1–22, and
    ''' prCount becomes 1, which is not above 1, so more pages follow. Page 1 prints modules 23–30,
    ''' and prCount 2 ends the job.
    ''' </summary>
    Sub PrntPic_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)

        Try

            If Nblocks = 0 Then Exit Sub
            ' Mono lays the page out in hundredths of an inch but draws it in points; its Graphics is
            ' reused from page to page, so the scale is set rather than multiplied.
            If Type.GetType("Mono.Runtime") IsNot Nothing Then e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
            Dim f As Font
            Dim perPage As Integer = 22
            Dim numPage As Integer = 0
            Dim a, b, c, dd, e1 As Single
            a = 50
            b = 70
            c = 20
            dd = 20
            e1 = 40
            Dim f1 As Single = 30
            f = New Font("Arial", 10)
            Dim brush As SolidBrush = New SolidBrush(Color.Black)
            ' numPage is the zero-based index of the last page: 22 modules give 0, and 23 give 1.
            numPage = (Nblocks - 1) \ perPage
            e.PageSettings.Margins.Left = e1
            e.PageSettings.Margins.Top = f1
            e.Graphics.DrawString("VIP-RALBEVO 10 Project: " & Title & " (Module Data)", f, brush, a + 110, b)

            ' Each font and brush is disposed before the next replaces it.
            f.Dispose() : brush.Dispose()
            f = New Font("Arial", 10, FontStyle.Bold)
            brush = New SolidBrush(Color.Black)
            e.Graphics.DrawString("ID", f, brush, a, b + 30)
            e.Graphics.DrawString("Type", f, brush, a + 40, b + 30)
            e.Graphics.DrawString("Mobility", f, brush, a + 100, b + 30)
            e.Graphics.DrawString("Orientation", f, brush, a + 175, b + 30)
            e.Graphics.DrawString("Area", f, brush, a + 270, b + 30)
            e.Graphics.DrawString("Length", f, brush, a + 320, b + 30)
            e.Graphics.DrawString("Width", f, brush, a + 380, b + 30)
            e.Graphics.DrawString("X-LLC", f, brush, a + 435, b + 30)
            e.Graphics.DrawString("Y-LLC", f, brush, a + 490, b + 30)
            e.Graphics.DrawString("AR-LB", f, brush, a + 550, b + 30)
            e.Graphics.DrawString("AR-UB", f, brush, a + 610, b + 30)
            e.Graphics.DrawString("AR-Set", f, brush, a + 670, b + 30)

            f.Dispose() : brush.Dispose()
            f = New Font("Arial", 10)
            brush = New SolidBrush(Color.Black)
            Dim II As Integer
            ' Row positions restart on each page. The first module on a page sits at y = 70+20+40
            ' = 130, just under the header at 100, and the 22nd at 970.
            For II = prCount * perPage + 1 To perPage * (prCount + 1)

                ' The Integer II is converted to its text for DrawString.
                e.Graphics.DrawString(II, f, brush, a, b + 20 + 40 * (II - perPage * prCount))
                If BlocksDat(II, 16) = 0 Then
                    e.Graphics.DrawString("Hard", f, brush, a + 42, b + 20 + 40 * (II - perPage * prCount))
                Else
                    e.Graphics.DrawString("Soft", f, brush, a + 42, b + 20 + 40 * (II - perPage * prCount))
                End If
                If BlocksDat(II, 17) = 0 Then
                    e.Graphics.DrawString("Movable", f, brush, a + 100, b + 20 + 40 * (II - perPage * prCount))
                Else
                    e.Graphics.DrawString("Anchored", f, brush, a + 100, b + 20 + 40 * (II - perPage * prCount))
                End If
                If BlocksDat(II, 13) = 0 Then
                    e.Graphics.DrawString("Fixed", f, brush, a + 190, b + 20 + 40 * (II - perPage * prCount))
                Else
                    e.Graphics.DrawString("Variable", f, brush, a + 190, b + 20 + 40 * (II - perPage * prCount))
                End If

                ' Values are rounded to three decimals, so 12.34567 prints as 12.346.
                e.Graphics.DrawString(Math.Round(BlocksDat(II, 9), 3), f, brush, a + 270, b + 20 + 40 * (II - perPage * prCount))
                e.Graphics.DrawString(Math.Round(BlocksDat(II, 3), 3), f, brush, a + 330, b + 20 + 40 * (II - perPage * prCount))
                e.Graphics.DrawString(Math.Round(BlocksDat(II, 4), 3), f, brush, a + 385, b + 20 + 40 * (II - perPage * prCount))
                e.Graphics.DrawString(Math.Round(BlocksDat(II, 1), 3), f, brush, a + 440, b + 20 + 40 * (II - perPage * prCount))
                e.Graphics.DrawString(Math.Round(BlocksDat(II, 2), 3), f, brush, a + 495, b + 20 + 40 * (II - perPage * prCount))
                e.Graphics.DrawString(Math.Round(BlocksDat(II, 10), 3), f, brush, a + 555, b + 20 + 40 * (II - perPage * prCount))
                e.Graphics.DrawString(Math.Round(BlocksDat(II, 11), 3), f, brush, a + 630, b + 20 + 40 * (II - perPage * prCount))
                e.Graphics.DrawString(Math.Round(BlocksDat(II, 12), 3), f, brush, a + 695, b + 20 + 40 * (II - perPage * prCount))
                ' The loop stops after module Nblocks, which trims the last page. For example,
                ' with 30 modules page 1 stops at 30 rather than 44.
                If Not (II < Nblocks) Then Exit For
            Next II
            f.Dispose() : brush.Dispose()

            prCount += 1
            ' With 22 or fewer modules, everything fits on one page.
            If Nblocks > perPage Then
                If Not (prCount > numPage) Then
                    e.HasMorePages = True
                Else
                    e.HasMorePages = False
                End If
            Else
                e.HasMorePages = False
            End If

        Catch ex As Exception
            ' Any failure shows this message and leaves HasMorePages False, so printing stops
            ' after this page.
            MsgBox(" Error Number : P-2 : Printing component failed")
        End Try
    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        VIPSplitContainer.CloseAllExceptMainForm()
        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelCopyRight.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelCopyRight.ForeColor = Color.Yellow
        Dim VIPAbout As New VIPAbout
        VIPAbout.TopLevel = False
        VIPAbout.Dock = Windows.Forms.DockStyle.Fill
        VIPAbout.Parent = VIPSplitContainer.SplitContainer1.Panel2
        VIPAbout.WindowState = FormWindowState.Maximized
        VIPAbout.Show()

    End Sub
    Friend Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelPrintModuleProperties.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelPrintModuleProperties.ForeColor = Color.Yellow

        Try

            ' prCount must be reset before printing so the page handler starts at module 1 and not
            ' where the previous job ended.
            prCount = 0
            ' With no modules nothing is printed, though the label stays highlighted.
            If Nblocks = 0 Then Exit Sub
            Dim PrntDoc1 As New System.Drawing.Printing.PrintDocument
            If PrntDoc1.PrinterSettings.IsValid Then
                ' A new PrintDocument is created on each click, so the handler is attached once
                ' per job. Print() sends the job to the default printer without a dialog.
                AddHandler PrntDoc1.PrintPage, AddressOf PrntPic_PrintPage
                PrntDoc1.Print()
            Else
                MsgBox("Printer is offline. Please check the printer status and try again.")
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub mnuImportModules_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The import form is shown modally, so this handler waits until it closes.
        VIPImportModules.ShowDialog()
    End Sub
    Friend Sub mnuDisplayLayoutData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If FileInVIP = "" Then
            MsgBox("Unable to Print. Optimized Layout not found.")
        Else
            Dim OUTfile As String
            ' Replaces the last four characters of the project path, expected to be a dot and a
            ' three-letter extension, so "job.VIP" becomes "job.OUT".
            OUTfile = FileInVIP.Substring(0, FileInVIP.Length - 4) & ".OUT"
            If System.IO.File.Exists(OUTfile) Then
                ' The results file is opened in a text editor process for viewing.
                Process.Start("NOTEPAD.EXE", OUTfile)
            Else
                MsgBox("Unable to Print. Optimized Layout not found.")
            End If
        End If

    End Sub
    Private Sub buttonPreferences_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Unlike the About and matrix forms, other child forms are not closed first.
        VIPSplitContainer.ResetAllLabels()

        Dim VIPModulePreferences As New VIPModulePreferences
        VIPModulePreferences.TopLevel = False
        VIPModulePreferences.Dock = Windows.Forms.DockStyle.Fill
        VIPModulePreferences.Parent = VIPSplitContainer.SplitContainer1.Panel2
        VIPModulePreferences.WindowState = FormWindowState.Maximized
        VIPModulePreferences.Show()

    End Sub
End Class
