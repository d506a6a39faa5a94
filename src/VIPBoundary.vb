''' <summary>
''' Draws the site boundary as a polygon of grid-snapped vertices on a working copy (XY, NXY,
''' IsClosed, Blocks). ColumnsXY, the boundary blocks and their counts change only when the user
''' saves on close.
''' </summary>
Public Class VIPBoundary
    Dim XY(50, 2) As Single
    Dim NXY As Integer
    Dim IsClosed As Boolean
    ''' <summary>
    ''' The inside of the closed polygon as rectangles: lower-left x, y, length, width.
    ''' </summary>
    Dim Blocks(50, 4) As Single
    Dim NBlocksTmp As Integer
    Dim drawBoundary As WelsalioDrawLine
    ''' <summary>
    ''' While True, grid and text handlers ignore the writes made when filling the controls.
    ''' </summary>
    Dim FormLoading As Boolean = True
    Dim ChangesOccurredInThisForm As Boolean = False

    Private Sub VIPBoundary_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If ChangesOccurredInThisForm = True Then
            Dim Response As MsgBoxResult = MsgBox("Save changes to Boundary?", MsgBoxStyle.YesNoCancel)
            If Response = vbCancel Then
                e.Cancel = True
                Exit Sub
            End If
            VIPSplitContainer.ResetAllLabels()
            VIPSplitContainer.LabelHeadingHome.BackColor = Color.BlueViolet
            VIPSplitContainer.LabelHeadingHome.ForeColor = Color.Yellow
            If Response = vbYes Then FinalizeChanges()
        End If
        ChangesOccurredInThisForm = False
    End Sub

    Private Sub VIPBoundary_Load(sender As Object, e As EventArgs) Handles Me.Load
        FormLoading = True
        NXY = NUsersColumn
        For k As Integer = 1 To NXY
            XY(k, 1) = ColumnsXY(k, 1)
            XY(k, 2) = ColumnsXY(k, 2)
        Next
        IsClosed = BoundaryClosedStatus And NXY > 0
        NBlocksTmp = NBoundaryBlocks
        For k As Integer = 1 To NBlocksTmp
            For c As Integer = 1 To 4
                Blocks(k, c) = BoundaryBlocksDat(k, c)
            Next
        Next
        If SnapIncrement <= 0 Then SnapIncrement = 1
        textGridSize.Text = Str(SnapIncrement)
        drawBoundary = New WelsalioDrawLine(pictureBoundary)
        FillGrid()
        FormLoading = False
        Redraw()
    End Sub

    ''' <summary>
    ''' Sets BoundaryXMin to BoundaryYMax to the box of the saved boundary's vertices, starting from
    ''' 0, 0. With no boundary the box is a square of twice the modules' area, which the anchor form
    ''' then widens with its modules.
    ''' </summary>
    Public Shared Sub CalculateBoundaryMinMax()
        Dim Side As Single = 0
        If NUsersColumn = 0 Then Side = Math.Max(CSng(Math.Sqrt(2 * ModulesArea())), 10)
        BoxOf(ColumnsXY, NUsersColumn, Side, BoundaryXMin, BoundaryYMin, BoundaryXMax, BoundaryYMax)
    End Sub

    Private Shared Function ModulesArea() As Single
        Dim Area As Single = 0
        For k As Integer = 1 To Nblocks
            Area = Area + BlocksDat(k, 3) * BlocksDat(k, 4)
        Next
        Return Area
    End Function

    ''' <summary>
    ''' The box of 0, 0, the square from 0 to Side and the first N points of P.
    ''' </summary>
    Private Shared Sub BoxOf(P(,) As Single, N As Integer, Side As Single, ByRef X0 As Single, ByRef Y0 As Single, ByRef X1 As Single, ByRef Y1 As Single)
        X0 = 0 : Y0 = 0 : X1 = Side : Y1 = Side
        For k As Integer = 1 To N
            X0 = Math.Min(X0, P(k, 1)) : X1 = Math.Max(X1, P(k, 1))
            Y0 = Math.Min(Y0, P(k, 2)) : Y1 = Math.Max(Y1, P(k, 2))
        Next
    End Sub

    Private Sub Redraw()
        Dim X0, Y0, X1, Y1 As Single
        ' The view holds the vertices and a square of four times the modules' area, with a fifth
        ' more room to draw in.
        BoxOf(XY, NXY, Math.Max(2 * CSng(Math.Sqrt(ModulesArea())), 10), X0, Y0, X1, Y1)
        Dim M As Single = Math.Max(X1 - X0, Y1 - Y0) / 5
        drawBoundary.xMin = X0 - M
        drawBoundary.yMin = Y0 - M
        drawBoundary.xMax = X1 + M
        drawBoundary.yMax = Y1 + M
        drawBoundary.SetMinMaxForPictureBox()
        drawBoundary.gridSpacing = SnapIncrement
        drawBoundary.penColor = Color.RosyBrown
        drawBoundary.Clear()
        drawBoundary.DrawGrid()
        If IsClosed Then
            drawBoundary.fillBrush = Brushes.LightGreen
            For k As Integer = 1 To NBlocksTmp
                drawBoundary.RectangleFN(Blocks(k, 1), Blocks(k, 2), Blocks(k, 3), Blocks(k, 4))
            Next
        End If
        drawBoundary.penColor = Color.DarkRed
        drawBoundary.lineWidth = 2
        For k As Integer = 2 To NXY
            drawBoundary.Line(XY(k - 1, 1), XY(k - 1, 2), XY(k, 1), XY(k, 2))
        Next
        If IsClosed Then drawBoundary.Line(XY(NXY, 1), XY(NXY, 2), XY(1, 1), XY(1, 2))
        ' The first vertex is marked, since a click on it closes the boundary.
        If NXY > 0 Then drawBoundary.Rectangle(XY(1, 1) - M / 40, XY(1, 2) - M / 40, XY(1, 1) + M / 40, XY(1, 2) + M / 40)
        pictureBoundary.Invalidate()
    End Sub

    Private Sub FillGrid()
        Dim WasLoading As Boolean = FormLoading
        FormLoading = True
        DataGridViewBoundary.Rows.Clear()
        For k As Integer = 1 To NXY
            DataGridViewBoundary.Rows.Add(k, XY(k, 1), XY(k, 2))
        Next
        FormLoading = WasLoading
    End Sub

    Private Sub Changed()
        ChangesOccurredInThisForm = True
        FillGrid()
        Redraw()
    End Sub

    Private Sub pictureBoundary_MouseMove(sender As Object, e As MouseEventArgs) Handles pictureBoundary.MouseMove
        If FormLoading = True Then Exit Sub
        labelGrid.Text = Str(SNAP(drawBoundary.XCoord(e.X))) & ", " & Str(SNAP(drawBoundary.YCoord(e.Y)))
    End Sub

    Private Sub pictureBoundary_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureBoundary.MouseDown
        If FormLoading = True Then Exit Sub
        AddVertex(SNAP(drawBoundary.XCoord(e.X)), SNAP(drawBoundary.YCoord(e.Y)))
    End Sub

    Private Sub AddVertex(X As Single, Y As Single)
        If IsClosed Then
            LabelPictureBoxTips.Text = "The boundary is closed. Undo or Clear to change it."
            Exit Sub
        End If
        If NXY > 0 Then
            ' Edges are horizontal or vertical, so the point moves onto the nearer of the two
            ' lines through the previous vertex.
            If Math.Abs(X - XY(NXY, 1)) >= Math.Abs(Y - XY(NXY, 2)) Then Y = XY(NXY, 2) Else X = XY(NXY, 1)
            If X = XY(NXY, 1) And Y = XY(NXY, 2) Then Exit Sub
            If NXY > 2 And X = XY(1, 1) And Y = XY(1, 2) Then
                CloseBoundary()
                Exit Sub
            End If
        End If
        If NXY >= NMaxBoundaryPoints Then
            MsgBox("A boundary may have at most " & NMaxBoundaryPoints & " vertices.")
            Exit Sub
        End If
        NXY = NXY + 1
        XY(NXY, 1) = X
        XY(NXY, 2) = Y
        Changed()
    End Sub

    Private Sub CloseBoundary()
        If NXY < 4 Then
            MsgBox("Draw at least four vertices before closing the boundary.")
            Exit Sub
        End If
        Dim Msg As String = MakeBlocks()
        If Msg <> "" Then
            MsgBox(Msg)
            Exit Sub
        End If
        IsClosed = True
        Changed()
        Dim AreaBlocks As Single = 0
        For k As Integer = 1 To NBlocksTmp
            AreaBlocks = AreaBlocks + Blocks(k, 3) * Blocks(k, 4)
        Next
        LabelPictureBoxTips.Text = "Boundary closed: area" & Str(AreaBlocks) & " in" & Str(NBlocksTmp) & " blocks. Area of all modules:" & Str(ModulesArea())
    End Sub

    ''' <summary>
    ''' Splits the inside of the polygon into at most 50 rectangles and returns "" or what is wrong.
    ''' The distinct vertex y values cut it into strips; in each strip the vertical edges crossing it,
    ''' sorted by x, pair up into insides, and a piece with the same x range as one ending just below
    ''' extends it. Built as corners x0, y0, x1, y1, then turned into lengths.
    ''' </summary>
    Private Function MakeBlocks() As String
        Dim Ys As New List(Of Single), Xs As New List(Of Single)
        Dim Shoelace As Double = 0, Area As Double = 0
        For k As Integer = 1 To NXY
            Dim j As Integer = k Mod NXY + 1
            If XY(k, 1) <> XY(j, 1) And XY(k, 2) <> XY(j, 2) Then
                Return "Boundary edges must be horizontal or vertical. The edge from vertex " & k & " to vertex " & j & " is not."
            End If
            If Not Ys.Contains(XY(k, 2)) Then Ys.Add(XY(k, 2))
            Shoelace = Shoelace + CDbl(XY(k, 1)) * XY(j, 2) - CDbl(XY(j, 1)) * XY(k, 2)
        Next
        Ys.Sort()
        NBlocksTmp = 0
        For s As Integer = 0 To Ys.Count - 2
            Dim YMid As Single = (Ys(s) + Ys(s + 1)) / 2
            Xs.Clear()
            For k As Integer = 1 To NXY
                Dim j As Integer = k Mod NXY + 1
                If XY(k, 1) = XY(j, 1) And (XY(k, 2) - YMid) * (XY(j, 2) - YMid) < 0 Then Xs.Add(XY(k, 1))
            Next
            Xs.Sort()
            For p As Integer = 0 To Xs.Count - 2 Step 2
                Dim b As Integer = 0
                For q As Integer = 1 To NBlocksTmp
                    If Blocks(q, 1) = Xs(p) And Blocks(q, 3) = Xs(p + 1) And Blocks(q, 4) = Ys(s) Then b = q
                Next
                If b = 0 Then
                    If NBlocksTmp = 50 Then Return "The inside of this boundary needs more than 50 blocks. Use fewer vertices."
                    NBlocksTmp = NBlocksTmp + 1
                    b = NBlocksTmp
                    Blocks(b, 1) = Xs(p)
                    Blocks(b, 2) = Ys(s)
                    Blocks(b, 3) = Xs(p + 1)
                End If
                Blocks(b, 4) = Ys(s + 1)
                Area = Area + (CDbl(Xs(p + 1)) - Xs(p)) * (CDbl(Ys(s + 1)) - Ys(s))
            Next
        Next
        For q As Integer = 1 To NBlocksTmp
            Blocks(q, 3) = Blocks(q, 3) - Blocks(q, 1)
            Blocks(q, 4) = Blocks(q, 4) - Blocks(q, 2)
        Next
        ' A polygon that crosses itself covers an area other than its shoelace area.
        If Area <= 0 Or Math.Abs(Area - Math.Abs(Shoelace) / 2) > 0.0001 * Area Then
            NBlocksTmp = 0
            Return "The boundary must not cross itself or enclose no area."
        End If
        Return ""
    End Function

    Private Sub buttonCloseBoundary_Click(sender As Object, e As EventArgs) Handles buttonCloseBoundary.Click
        If Not IsClosed Then CloseBoundary()
    End Sub

    Private Sub buttonUndo_Click(sender As Object, e As EventArgs) Handles buttonUndo.Click
        ' Undo first reopens a closed boundary, then removes the last vertex.
        If IsClosed Then
            IsClosed = False
        ElseIf NXY > 0 Then
            NXY = NXY - 1
        End If
        Changed()
    End Sub

    Private Sub buttonClear_Click(sender As Object, e As EventArgs) Handles buttonClear.Click
        NXY = 0
        IsClosed = False
        Changed()
    End Sub

    Private Sub DataGridViewBoundary_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewBoundary.CellValueChanged
        If FormLoading = True Then Exit Sub
        ' Typed vertices replace the drawn ones; rows without two numbers are left out, and the
        ' boundary opens again until it is closed.
        NXY = 0
        For Each Row As DataGridViewRow In DataGridViewBoundary.Rows
            If Row.IsNewRow Or NXY >= NMaxBoundaryPoints Then Continue For
            If IsNumeric(Row.Cells(1).Value) And IsNumeric(Row.Cells(2).Value) Then
                NXY = NXY + 1
                XY(NXY, 1) = CSng(Row.Cells(1).Value)
                XY(NXY, 2) = CSng(Row.Cells(2).Value)
            End If
        Next
        IsClosed = False
        ChangesOccurredInThisForm = True
        Redraw()
    End Sub

    Private Sub textGridSize_TextChanged(sender As Object, e As EventArgs) Handles textGridSize.TextChanged
        If FormLoading = True Then Exit Sub
        If Val(textGridSize.Text) <= 0 Then Exit Sub
        SnapIncrement = CSng(Val(textGridSize.Text))
        Redraw()
    End Sub

    ''' <summary>
    ''' Copies the working boundary and its blocks to the globals that save, the .INP and the
    ''' drawings read.
    ''' </summary>
    Private Sub FinalizeChanges()
        For k As Integer = 1 To NXY
            ColumnsXY(k, 1) = XY(k, 1)
            ColumnsXY(k, 2) = XY(k, 2)
        Next
        NUsersColumn = NXY
        NColumnsExisting = NXY
        BoundaryClosedStatus = IsClosed
        NBoundaryBlocks = 0
        If IsClosed Then NBoundaryBlocks = NBlocksTmp
        For k As Integer = 1 To NBoundaryBlocks
            For c As Integer = 1 To 4
                BoundaryBlocksDat(k, c) = Blocks(k, c)
            Next
        Next
        BoundaryHasBeenModified = True
        ProjectSaved = False
        If VIPMainForm.RadioButtonOutputMode.Checked Then VIPMainForm.DrawOptimalLayout(VIPMainForm.DrawOptimalDisplay)
    End Sub

End Class
