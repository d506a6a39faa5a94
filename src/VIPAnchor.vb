''' <summary>
''' Lets the user place and resize anchored modules and mark them as forbidden area modules (FAM),
''' through a grid and a drawing of the layout. Load copies the position, size, anchor state and FAM
''' flag of every module into working arrays. Typed and dragged edits are written into grid cells,
''' and Place reads the grid row back into those arrays and redraws. Grid rows are listed in module
''' ID order, and IRowForIBLK maps a module ID to its row. Nothing reaches BlocksDat,
''' ForbiddenAreaModules or the main form's grid until FinalizeChanges runs from the closing prompt,
''' and Disposed retags and redraws only if that commit happened.
''' </summary>
Public Class VIPAnchor
    ''' <summary>
    ''' World coordinates of the last press in the picture, converted through drawAnchor from pixel
    ''' position.
    ''' </summary>
    Dim XMouse1 As Single
    Dim YMouse1 As Single
    ''' <summary>
    ''' Last pointer position in world units. Drag deltas are measured from it, and a click on empty
    ''' space places the selected module's lower left corner here.
    ''' </summary>
    Dim X2 As Single
    Dim Y2 As Single
    ''' <summary>
    ''' Running, unsnapped lower left corner of the module being dragged. Snapping is applied only
    ''' when it is written to the grid, so small moves add up here instead of being rounded away.
    ''' </summary>
    Dim XMouse0 As Single
    Dim YMouse0 As Single
    Dim xMd As Single
    Dim yMd As Single
    ''' <summary>
    ''' True between a press in the picture and its release, or until a click on empty space has
    ''' placed a module.
    ''' </summary>
    Dim PMouseDown As Boolean
    ''' <summary>
    ''' Undo copy of BlocksDatTmp columns 1 to 4 for the selected module, kept in indices 1 to 4 and
    ''' taken on each click in the picture. idUndoModule is the module it was taken from.
    ''' </summary>
    Dim undoValues(5) As Single
    Dim idUndoModule As Integer
    ''' <summary>
    ''' Module ID that the grid, picture, zoom and undo act on. It is used directly as an index into
    ''' BlocksDat17, BlocksDatTmp and IRowForIBLK.
    ''' </summary>
    Dim idSelectedAnchoredModule As Integer
    ''' <summary>
    ''' Module hit by the last press, or 0 for empty space. MouseMove drags only when this is
    ''' nonzero, and the value stays set after release.
    ''' </summary>
    Dim idClickedModule As Integer
    Dim ActionMode As Integer
    ''' <summary>
    ''' Maps a module ID to its grid row. Only anchored modules get an entry, and the others keep
    ''' the default 0.
    ''' </summary>
    Dim IRowForIBLK(500 + 1) As Integer
    Dim drawAnchor As WelsalioDrawLine
    ''' <summary>
    ''' Working copy of column 17. As this form uses it, 0 is not anchored, 1 is anchored but not
    ''' placed (shown as "Not Placed"), and 2 or more is placed and drawn.
    ''' </summary>
    Dim BlocksDat17() As Single
    ''' <summary>
    ''' Working copy of ForbiddenAreaModules, toggled in the FAM column and copied back in
    ''' FinalizeChanges.
    ''' </summary>
    Dim ForbiddenAreaModulesTmp() As Short
    ''' <summary>
    ''' Stays True until FinalizeChanges copies the edits back. Closing and Disposed both read it.
    ''' </summary>
    Dim Canceled As Boolean = True
    Dim TableAnchor As New DataTable
    ''' <summary>
    ''' Holds the DataRow for each grid row at the same index, 0 to 500, so at most 501 anchored
    ''' modules fit.
    ''' </summary>
    Dim RowsAnchor(500) As DataRow
    Dim CurCol As Integer = -1
    Dim CurRow As Integer = -1
    ''' <summary>
    ''' While True, CellValueChanged ignores cell writes and picture and grid-size events do
    ''' nothing. This keeps code that fills cells from triggering Place.
    ''' </summary>
    Dim FormLoading As Boolean = True
    Dim ChangesOccurredInThisForm As Boolean = False

    Private Sub VIPAnchor_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' With no changes, the form closes without a prompt, and Canceled is still True, so
        ' Disposed does nothing.
        If ChangesOccurredInThisForm = True Then
            Dim Body As String
            Dim Style, Response As String
            Body = "Save changes to Anchored Modules?"
            Style = 3 ' Define buttons.
            ' Style 3 is Yes/No/Cancel. Cancel keeps the form open. Yes and No both close it, but
            ' only Yes copies the changes back. Yes keeps it open when the overlap prompt is answered
            ' No, so the overlaps can be removed.
            Response = MsgBox(Body, Style)
            If Response = vbYes Then    ' User chose Yes.
                ' Perform action
                VIPSplitContainer.ResetAllLabels()
                VIPSplitContainer.LabelHeadingHome.BackColor = Color.BlueViolet
                VIPSplitContainer.LabelHeadingHome.ForeColor = Color.Yellow
                FinalizeChanges()
                ' FinalizeChanges leaves Canceled True only when its overlap prompt was answered
                ' No.
                If Canceled = True Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            If Response = vbNo Then
                VIPSplitContainer.ResetAllLabels()
                VIPSplitContainer.LabelHeadingHome.BackColor = Color.BlueViolet
                VIPSplitContainer.LabelHeadingHome.ForeColor = Color.Yellow
            End If
            If Response = vbCancel Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Dispose raises Disposed, which retags and redraws only if FinalizeChanges set Canceled
        ' to False.
        ChangesOccurredInThisForm = False
        Me.Dispose()
    End Sub

    Private Sub VIPAnchor_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Arrays run from 0 to Nblocks. Index 0 is never filled, so it stays 0 and is treated as
        ' not anchored.
        ReDim BlocksDat17(Nblocks)
        ReDim ForbiddenAreaModulesTmp(Nblocks)
        Canceled = True

        FormLoading = True
        checkSnapOn.Checked = True
        pictureAnchor.Cursor = Cursors.SizeAll
        pictureBanner.Image = My.Resources.BannerAnchorForFormAnchor
        DataGridViewAnchor.AllowUserToOrderColumns = False
        ' TextChanged fires here while FormLoading is True, so it only sets SnapIncrement to the
        ' value of its own text.
        textGridSize.Text = Str(SnapIncrement)
        TableAnchorLoad()
        ' Edits go to BlocksDatTmp, BlocksDat17 and ForbiddenAreaModulesTmp only. BlocksDat and
        ' ForbiddenAreaModules change only in FinalizeChanges.
        For I = 1 To Nblocks
            BlocksDatTmp(I, 1) = BlocksDat(I, 1)
            BlocksDatTmp(I, 2) = BlocksDat(I, 2)
            BlocksDatTmp(I, 3) = BlocksDat(I, 3)
            BlocksDatTmp(I, 4) = BlocksDat(I, 4)
            BlocksDat17(I) = BlocksDat(I, 17)
            ForbiddenAreaModulesTmp(I) = ForbiddenAreaModules(I)
        Next
        FormLoading = True
        ' Starts with the main form's current module selected, whether or not it is anchored. Grid
        ' row 0 is highlighted anyway.
        idSelectedAnchoredModule = idCurrentModuleMainForm
        ' Runs before drawAnchor exists. The cell writes in it are ignored because FormLoading is
        ' still True.
        CreateAnchoredModulesGridRow()
        drawAnchor = New WelsalioDrawLine(pictureAnchor)
        labelGrid.Visible = False
        drawAnchor.gridSpacing = SnapIncrement
        ' Still inside FormLoading, so the first drawing cannot set off grid or picture handlers.
        DrawZoomAllView()
        FormLoading = False
    End Sub
    Private Sub TableAnchorLoad()
        ' Column order fixes the indices used everywhere else: 0 is ID, 1 is length, 2 is width, 3
        ' and 4 are the lower left corner, and 5 is FAM.
        TableAnchor.Columns.Add("ID", GetType(Integer))
        TableAnchor.Columns.Add("Length", GetType(String))
        TableAnchor.Columns.Add("Width", GetType(String))
        TableAnchor.Columns.Add("X-LLC", GetType(String))
        TableAnchor.Columns.Add("Y-LLC", GetType(String))
        TableAnchor.Columns.Add("FAM", GetType(String))
        TableAnchor.Columns.Add(" ", GetType(String))
        DataGridViewAnchor.DataSource = TableAnchor.DefaultView
        ' Grid rows must keep the order of RowsAnchor, so a header click does not sort them.
        For Each Column As DataGridViewColumn In DataGridViewAnchor.Columns
            Column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        DataGridViewAnchor.Columns(0).Width = 30
        DataGridViewAnchor.Columns(1).Width = 50
        DataGridViewAnchor.Columns(2).Width = 50
        DataGridViewAnchor.Columns(3).Width = 60 + 2
        DataGridViewAnchor.Columns(4).Width = 60 + 2
        DataGridViewAnchor.Columns(5).Width = 34 + 1
        DataGridViewAnchor.Columns(6).Width = 5

    End Sub
    ''' <summary>
    ''' Adds one row per module whose stored BlocksDat column 17 is positive, in ascending module
    ''' ID, and records each module's row in IRowForIBLK. For example, if only modules 3 and 7 are
    ''' anchored, they get rows 0 and 1. No rows are added when none are anchored, so nothing is
    ''' selected.
    ''' </summary>
    Sub CreateAnchoredModulesGridRow()
        Dim KAnchored As Integer
        Dim IRow As Integer = -1

        For IBlk As Integer = 1 To Nblocks
            KAnchored = CInt(BlocksDat(IBlk, 17))
            If KAnchored > 0 Then
                IRow = IRow + 1
                IRowForIBLK(IBlk) = IRow
                RowsAnchor(IRow) = TableAnchor.NewRow
                TableAnchor.Rows.Add(RowsAnchor(IRow))
                LoadDataGridAnchorRow(IRow, KAnchored, IBlk)
            End If
        Next IBlk
        If IRow >= 0 Then
            DataGridViewAnchor.Rows(0).Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Fills one grid row from the working arrays. Callers must set FormLoading first, or each cell
    ''' write would reach Place through CellValueChanged.
    ''' </summary>
    Sub LoadDataGridAnchorRow(IRow As Integer, KAnchored As Integer, IBlk As Integer)
        Dim Cell As DataGridViewCell
        Cell = DataGridViewAnchor(0, IRow)
        Cell.Value = IBlk
        Cell = DataGridViewAnchor(1, IRow)
        Cell.Value = BlocksDatTmp(IBlk, 3)
        Cell = DataGridViewAnchor(2, IRow)
        Cell.Value = BlocksDatTmp(IBlk, 4)

        Cell = DataGridViewAnchor(3, IRow)
        ' Position shows only for placed modules. An anchored, unplaced module shows "Not Placed"
        ' in both corner cells.
        If KAnchored > 1 Then
            Cell.Value = BlocksDatTmp(IBlk, 1)
        End If
        If KAnchored = 1 Then
            Cell.Value = "Not Placed"
        End If

        Cell = DataGridViewAnchor(4, IRow)
        If KAnchored > 1 Then
            Cell.Value = BlocksDatTmp(IBlk, 2)
        End If
        If KAnchored = 1 Then
            Cell.Value = "Not Placed"
        End If

        Cell = DataGridViewAnchor(5, IRow)
        ' A negative FAM value matches neither test and leaves the cell as it was.
        If ForbiddenAreaModulesTmp(IBlk) = 0 Then
            Cell.Value = "No"
        End If
        If ForbiddenAreaModulesTmp(IBlk) > 0 Then
            Cell.Value = "Yes"
        End If
    End Sub

    ''' <summary>
    ''' Any click on a data cell selects that row's module and marks the form changed, so closing
    ''' will ask to save even if nothing was edited.
    ''' </summary>
    Private Sub DataGridViewAnchor_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewAnchor.CellMouseClick
        CurRow = e.RowIndex
        CurCol = e.ColumnIndex
        If CurRow < 0 Or CurCol < 0 Then Exit Sub
        idSelectedAnchoredModule = CInt(Val(RowsAnchor(CurRow).Item(0)))
        If CurCol = 5 Then
            ' The FAM column is toggled only here by click, never by typing, so keystroke editing
            ' is switched off for it.
            DataGridViewAnchor.EditMode = DataGridViewEditMode.EditProgrammatically
            Dim cell As DataGridViewCell = DataGridViewAnchor(5, CurRow)
            ' Any value other than "No" toggles to "No". Only switching on shows the warning.
            If RowsAnchor(CurRow).Item(5) = "No" Then
                MsgBox("Module " & RowsAnchor(CurRow).Item(0) & _
                       " will be changed to " & _
                       Chr(34) & "Forbidden Area Module" & Chr(34) & "." & Chr(10) & _
                       "The flow matrix will be modified. Flow to and from this module to all other modules will be set to zero before starting optimization.")
                cell.Value = "Yes"
                ' The FAM flag goes into the working copy. It reaches ForbiddenAreaModules only in
                ' FinalizeChanges.
                ForbiddenAreaModulesTmp(idSelectedAnchoredModule) = 1
            Else
                cell.Value = "No"
                ForbiddenAreaModulesTmp(idSelectedAnchoredModule) = 0
            End If
        Else
            DataGridViewAnchor.EditMode = DataGridViewEditMode.EditOnKeystroke
        End If
        DrawAnchoredLayoutView()
        ChangesOccurredInThisForm = True
    End Sub

    ''' <summary>
    ''' Sets the edit mode before the click handler runs. The ID and FAM columns cannot be typed
    ''' into.
    ''' </summary>
    Private Sub DataGridViewAnchor_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewAnchor.CellMouseDown
        CurRow = e.RowIndex
        CurCol = e.ColumnIndex
        If CurRow < 0 Or CurCol < 0 Then Exit Sub
        idSelectedAnchoredModule = CInt(Val(RowsAnchor(CurRow).Item(0)))

        If CurCol = 5 Or CurCol = 0 Then
            DataGridViewAnchor.EditMode = DataGridViewEditMode.EditProgrammatically
        Else
            DataGridViewAnchor.EditMode = DataGridViewEditMode.EditOnKeystroke
        End If


        ' Modules not yet placed have no rectangle to outline, so the drawing is left alone.
        If BlocksDat17(idSelectedAnchoredModule) < 2 Then Exit Sub
        DrawAnchoredLayoutView()

    End Sub

    Private Sub DataGridViewAnchor_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewAnchor.CellMouseMove
        ' Column 5 also swaps the banner image, and moving over the picture restores the anchor
        ' banner.
        If e.ColumnIndex = 0 Then LabelDatagridviewTips.Text = "Module ID of Anchored modules"
        If e.ColumnIndex = 1 Then LabelDatagridviewTips.Text = "Module Length (dimension along x-axis)"
        If e.ColumnIndex = 2 Then LabelDatagridviewTips.Text = "Module Width (dimension along y-axis)" & Chr(34)
        If e.ColumnIndex = 3 Then LabelDatagridviewTips.Text = "X-coordinate of lower left corner of placed module."
        If e.ColumnIndex = 4 Then LabelDatagridviewTips.Text = "Y-coordinate of lower left corner of placed module."
        If e.ColumnIndex = 5 Then
            LabelDatagridviewTips.Text = "FAM (Forbidded Area Module) has no flow associated with it."
            pictureBanner.Image = My.Resources.BannerFAMForFormAnchor
        End If
        ' A row index of -1 is the header row, which keeps the column descriptions. Data rows
        ' replace them with editing hints.
        If e.RowIndex >= 0 Then
            If e.ColumnIndex = 0 Then LabelDatagridviewTips.Text = "Module ID in this column cannot be modified."
            If e.ColumnIndex = 1 Then LabelDatagridviewTips.Text = "Click and type in a new value to modify the length."
            If e.ColumnIndex = 2 Then LabelDatagridviewTips.Text = "Click and type in a new value to modify the width."
            If e.ColumnIndex = 3 Then LabelDatagridviewTips.Text = "Click and type in a new value to modify X-LLC."
            If e.ColumnIndex = 4 Then LabelDatagridviewTips.Text = "Click and type in a new value to modify Y-LLC."
            If e.ColumnIndex = 5 Then LabelDatagridviewTips.Text = "Click to toggle between FAM and normal module"
        End If
    End Sub

    ''' <summary>
    ''' Fires for typed edits and for every cell written by the drag and click code, so a drag calls
    ''' Place once for each cell plus once directly.
    ''' </summary>
    Private Sub DataGridViewAnchor_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewAnchor.CellValueChanged
        If FormLoading = True Then Exit Sub

        ' FAM changes are handled in CellMouseClick and do not affect geometry.
        If e.ColumnIndex = 5 Then Exit Sub
        idSelectedAnchoredModule = CInt(Val(DataGridViewAnchor.Item(0, e.RowIndex).Value))
        Place()
        ChangesOccurredInThisForm = True

    End Sub
    Private Sub Place()
        ' Takes the grid row index to be the index in RowsAnchor. This holds because the columns
        ' are not sortable, so the bound view keeps the order in which rows were added.
        I = IRowForIBLK(idSelectedAnchoredModule)
        ' Val turns text that is not numeric into 0, so a corner cell still reading "Not Placed"
        ' gives 0 when another column of that row is edited.
        BlocksDatTmp(idSelectedAnchoredModule, 1) = CSng(Val(RowsAnchor(I).Item(3)))
        BlocksDatTmp(idSelectedAnchoredModule, 2) = CSng(Val(RowsAnchor(I).Item(4)))
        BlocksDatTmp(idSelectedAnchoredModule, 3) = CSng(Val(RowsAnchor(I).Item(1)))
        BlocksDatTmp(idSelectedAnchoredModule, 4) = CSng(Val(RowsAnchor(I).Item(2)))
        ' Any edit to an anchored, unplaced module counts as placing it, so it is drawn from now
        ' on.
        If BlocksDat17(idSelectedAnchoredModule) = 1 Then
            BlocksDat17(idSelectedAnchoredModule) = 2
        End If
        DrawAnchoredLayout()
        ' The undo values themselves are taken only on a press in the picture.
        buttonUndo.Enabled = True
        ChangesOccurredInThisForm = True
    End Sub
    Private Sub VIPAnchor_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        If Canceled = False Then
            TagContinuousScattered()
            DrawAnchoredLayout()
        End If
    End Sub
    ''' <summary>
    ''' Returns in ID the lowest placed module whose rectangle, grown on each side by
    ''' PercentRegionAround percent of XYdim, contains the point. It returns 0 if none does. A
    ''' negative percent shrinks the box: with -1 and XYdim(I, 1) of 10, the margin is -0.1, so a
    ''' module from x 0 to 10 is hit only for x from 0.1 to 9.9.
    ''' </summary>
    Private Sub GetBUSPlacedID(XP As Single, YP As Single, ByRef ID As Integer, PercentRegionAround As Single)
        Dim X1, X2, AreaBoundaryStretch, Y1, Y2, DSMAXX, DSMAXY As Single
        ID = 0
        For I = 1 To Nblocks
            ' Unplaced modules cannot be hit because they are not drawn.
            If BlocksDat17(I) < 2 Then Continue For
            X1 = BlocksDatTmp(I, 1)
            X2 = X1 + BlocksDatTmp(I, 3)
            Y1 = BlocksDatTmp(I, 2)
            Y2 = Y1 + BlocksDatTmp(I, 4)
            AreaBoundaryStretch = PercentRegionAround / 100.0
            DSMAXX = AreaBoundaryStretch * XYdim(I, 1)
            DSMAXY = AreaBoundaryStretch * XYdim(I, 2)
            If XP <= X2 + DSMAXX And XP >= X1 - DSMAXX And YP <= Y2 + DSMAXY And YP >= Y1 - DSMAXY Then
                ID = I
                ' The first match wins, so where modules overlap the lower ID is chosen.
                Exit For
            End If
        Next I
    End Sub

    Private Sub pictureAnchor_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureAnchor.MouseDown
        If Nblocks = 0 Then Exit Sub
        If FormLoading = True Then Exit Sub
        PMouseDown = True
        XMouse1 = drawAnchor.XCoord(e.X)
        YMouse1 = drawAnchor.YCoord(e.Y)
        X2 = XMouse1
        Y2 = YMouse1

        ' The -1 percent ignores presses right on a module's edge, which then count as presses on
        ' empty space.
        GetBUSPlacedID(XMouse1, YMouse1, idClickedModule, -1)
        If idClickedModule > 0 Then
            CurRow = IRowForIBLK(idClickedModule)
            ' Keeps the grid selection in step with the picture.
            DataGridViewAnchor.Rows(CurRow).Selected = True
            idSelectedAnchoredModule = idClickedModule
            pictureAnchor.Cursor = Cursors.SizeAll
            LabelPictureBoxTips.Text = "Drag the selected module to the desired position of its lower left corner."
            undoValues(1) = BlocksDatTmp(idSelectedAnchoredModule, 1)
            undoValues(2) = BlocksDatTmp(idSelectedAnchoredModule, 2)
            undoValues(3) = BlocksDatTmp(idSelectedAnchoredModule, 3)
            undoValues(4) = BlocksDatTmp(idSelectedAnchoredModule, 4)
            idUndoModule = idSelectedAnchoredModule
            xMd = BlocksDatTmp(idSelectedAnchoredModule, 3)
            yMd = BlocksDatTmp(idSelectedAnchoredModule, 4)
            ' The drag starts from the module's current corner, not the press point, so the
            ' pointer keeps its offset from the corner. For example, with the corner at x 10, a
            ' press at 14 and a move to 15, XMouse0 becomes 11.
            XMouse0 = BlocksDatTmp(idSelectedAnchoredModule, 1)
            YMouse0 = BlocksDatTmp(idSelectedAnchoredModule, 2)
            ' The row is unchanged here, so this only re-reads it, outlines the clicked module in
            ' blue and enables undo.
            Place()
        Else
            ' A selected module that is not anchored has no grid row to place.
            If BlocksDat17(idSelectedAnchoredModule) = 0 Then Exit Sub
            undoValues(1) = BlocksDatTmp(idSelectedAnchoredModule, 1)
            undoValues(2) = BlocksDatTmp(idSelectedAnchoredModule, 2)
            undoValues(3) = BlocksDatTmp(idSelectedAnchoredModule, 3)
            undoValues(4) = BlocksDatTmp(idSelectedAnchoredModule, 4)
            idUndoModule = idSelectedAnchoredModule
            Dim Cell As DataGridViewCell
            ' A click on empty space moves the selected module's lower left corner to the click.
            ' With snap off, a click at (12.3, 7.8) writes " 12.3" and " 7.8", since Str adds a
            ' leading space for positive numbers and Val ignores it.
            If checkSnapOn.Checked = True Then
                Cell = DataGridViewAnchor(3, IRowForIBLK(idSelectedAnchoredModule))
                Cell.Value = Str(SNAP(X2))
                Cell = DataGridViewAnchor(4, IRowForIBLK(idSelectedAnchoredModule))
                Cell.Value = Str(SNAP(Y2))
            Else
                Cell = DataGridViewAnchor(3, IRowForIBLK(idSelectedAnchoredModule))
                Cell.Value = Str(X2)
                Cell = DataGridViewAnchor(4, IRowForIBLK(idSelectedAnchoredModule))
                Cell.Value = Str(Y2)
            End If
            Place()
            ' Ends the action at once, and since idClickedModule is 0, later moves do not drag.
            PMouseDown = False
            LabelPictureBoxTips.Text = "Module " & idSelectedAnchoredModule & " has been placed."
        End If

    End Sub
    Private Sub pictureAnchor_MouseMove(sender As Object, e As MouseEventArgs) Handles pictureAnchor.MouseMove
        Dim X1, Y1, UX, UY, SnapX, SnapY As Single
        ' Also covers moves before Load has created drawAnchor.
        If FormLoading = True Then Exit Sub

        pictureBanner.Image = My.Resources.BannerAnchorForFormAnchor
        LabelDatagridviewTips.Text = "Anchored modules input and display table"
        labelGrid.Visible = True
        X1 = drawAnchor.XCoord(e.X)
        Y1 = drawAnchor.YCoord(e.Y)

        If checkSnapOn.Checked = True Then
            SnapX = SNAP(X1)
            SnapY = SNAP(Y1)
        Else
            ' With snap off, the coordinate readout is rounded to three decimals, but the module
            ' position is not.
            SnapX = CSng(Math.Round(X1, 3))
            SnapY = CSng(Math.Round(Y1, 3))
        End If
        labelGrid.Text = Str(SnapX) & ", " & Str(SnapY)
        If PMouseDown = False Then LabelPictureBoxTips.Text = "Click inside a module and drag or click to place the selected module at the mouse pointer position"
        ' idClickedModule keeps the last press's result after release, so a drag needs both a
        ' module hit and the button still held.
        If idClickedModule = 0 Then
            pictureAnchor.Cursor = Cursors.Cross
        Else
            If PMouseDown = False Then Exit Sub
            pictureAnchor.Cursor = Cursors.SizeAll
            ' Change since the previous event. Adding it to XMouse0 keeps the corner moving with
            ' the pointer.
            UX = X1 - X2
            UY = Y1 - Y2
            XMouse0 = XMouse0 + UX
            YMouse0 = YMouse0 + UY
            Dim Cell As DataGridViewCell
            If checkSnapOn.Checked = True Then
                Cell = DataGridViewAnchor(3, IRowForIBLK(idClickedModule))
                Cell.Value = Str(SNAP(XMouse0))
                Cell = DataGridViewAnchor(4, IRowForIBLK(idClickedModule))
                Cell.Value = Str(SNAP(YMouse0))
            Else
                Cell = DataGridViewAnchor(3, IRowForIBLK(idClickedModule))
                Cell.Value = Str(XMouse0)
                Cell = DataGridViewAnchor(4, IRowForIBLK(idClickedModule))
                Cell.Value = Str(YMouse0)
            End If

            Place()
            ' Resetting the reference after each step keeps the next delta relative to this event
            ' and not to the original press.
            X2 = X1
            Y2 = Y1
        End If
    End Sub
    Private Sub pictureAnchor_MouseUp(sender As Object, e As MouseEventArgs) Handles pictureAnchor.MouseUp
        PMouseDown = False
        pictureAnchor.Cursor = Cursors.Cross
        ' labelGrid.Text holds the last coordinate shown by MouseMove, snapped or rounded.
        LabelPictureBoxTips.Text = "Click to place the selected module at the mouse pointer position: (" & labelGrid.Text & ")"
    End Sub
    Private Sub DrawZoomAllView()
        ' Order matters here: CalculateBMinMax only widens the extents that
        ' CalculateBoundaryMinMax sets.
        VIPBoundary.CalculateBoundaryMinMax()
        CalculateBMinMax()
        DrawAnchoredLayout()
    End Sub
    ''' <summary>
    ''' Widens the boundary extents to take in every anchored module's rectangle. For example, with
    ''' extents 0 to 100 and a module at x 95 with length 10, BoundaryXMax becomes 105. It tests the
    ''' stored BlocksDat column 17, so unplaced modules count at their current working positions.
    ''' </summary>
    Private Sub CalculateBMinMax()
        Dim k As Integer

        For I As Integer = 1 To Nblocks
            k = CInt(BlocksDat(I, 17))
            If k > 0 Then
                If BoundaryXMin > BlocksDatTmp(I, 1) Then BoundaryXMin = BlocksDatTmp(I, 1)
                If BoundaryYMin > BlocksDatTmp(I, 2) Then BoundaryYMin = BlocksDatTmp(I, 2)
                If BoundaryXMax < BlocksDatTmp(I, 1) + BlocksDatTmp(I, 3) Then BoundaryXMax = BlocksDatTmp(I, 1) + BlocksDatTmp(I, 3)
                If BoundaryYMax < BlocksDatTmp(I, 2) + BlocksDatTmp(I, 4) Then BoundaryYMax = BlocksDatTmp(I, 2) + BlocksDatTmp(I, 4)
            End If
        Next I

    End Sub

    ''' <summary>
    ''' Copies the global extents into the drawer before the grid is drawn, so zoom and zoom-all
    ''' results show up here.
    ''' </summary>
    Private Sub DrawAnchoredLayout()
        drawAnchor.xMin = BoundaryXMin
        drawAnchor.xMax = BoundaryXMax
        drawAnchor.yMin = BoundaryYMin
        drawAnchor.yMax = BoundaryYMax
        drawAnchor.SetMinMaxForPictureBox()
        drawAnchor.penColor = Color.RosyBrown
        drawAnchor.DrawGrid()
        drawAnchor.penColor = Color.Black
        ' The fill brush is set after the grid, so only the module rectangles drawn next use it.
        drawAnchor.fillBrush = Brushes.LightPink

        DrawAnchoredLayoutView()
        pictureAnchor.Invalidate()
    End Sub

    ''' <summary>
    ''' Same as DrawAnchoredLayout, but it keeps the drawer's current extents and fills with
    ''' CornflowerBlue.
    ''' </summary>
    Private Sub Redraw()
        drawAnchor.penColor = Color.RosyBrown
        drawAnchor.DrawGrid()
        drawAnchor.penColor = Color.Black
        drawAnchor.fillBrush = Brushes.CornflowerBlue

        DrawAnchoredLayoutView()
        pictureAnchor.Invalidate()
    End Sub

    Private Sub textGridSize_MouseMove(sender As Object, e As MouseEventArgs) Handles textGridSize.MouseMove
        LabelTipZoom.Text = "You may specify grid/snap size as decimal fraction e.g. 0.1"
    End Sub

    Private Sub textGridSize_TextChanged(sender As Object, e As EventArgs) Handles textGridSize.TextChanged
        ' SnapIncrement takes the raw value before any check, even during loading.
        SnapIncrement = CSng(Val(textGridSize.Text))
        If FormLoading = True Then Exit Sub
        ' Bad or negative text is replaced by "1", which runs this handler again and sets
        ' SnapIncrement to 1 before this call goes on. Text that gives 0 also ends with a spacing
        ' of 1.
        If ValidateNumeric(textGridSize.Text) = False Or SnapIncrement < 0.0 Then textGridSize.Text = "1"
        If SnapIncrement = 0.0 Then SnapIncrement = 1.0
        drawAnchor.gridSpacing = SnapIncrement
        DrawAnchoredLayout()
    End Sub

    ''' <summary>
    ''' Draws the user's boundary as a polyline through ColumnsXY points 1 to NUsersColumn, closes
    ''' it only when BoundaryClosedStatus is set, then draws the modules on top.
    ''' </summary>
    Private Sub DrawAnchoredLayoutView()
        Dim X, Y As Single
        drawAnchor.penColor = Color.Black

        I = 1
        Do While I <= NUsersColumn
            X = ColumnsXY(I, 1)
            Y = ColumnsXY(I, 2)
            drawAnchor.lineWidth = 2
            If I > 1 Then
                drawAnchor.Line(ColumnsXY(I - 1, 1), ColumnsXY(I - 1, 2), X, Y)
            End If
            I = I + 1
        Loop

        If BoundaryClosedStatus = True Then
            drawAnchor.Line(ColumnsXY(NUsersColumn, 1), ColumnsXY(NUsersColumn, 2), ColumnsXY(1, 1), ColumnsXY(1, 2))
        End If
        DrawFixedBlocks()

    End Sub
    ''' <summary>
    ''' Each placed module gets a filled rectangle, a black outline and its ID at the center. The
    ''' selected module is outlined again in blue, two units wide, last so it sits on top of its
    ''' neighbours.
    ''' </summary>
    Private Sub DrawFixedBlocks()
        Dim X1, X2, Y1, Y2 As Single
        ' Resets the width left at 2 by the boundary lines.
        drawAnchor.lineWidth = 1
        For I = 1 To Nblocks
            If BlocksDat17(I) < 2 Then GoTo EndOfLoop

            X1 = BlocksDatTmp(I, 1)
            Y1 = BlocksDatTmp(I, 2)
            X2 = X1 + BlocksDatTmp(I, 3)
            Y2 = Y1 + BlocksDatTmp(I, 4)
            drawAnchor.penColor = Color.Red
            drawAnchor.RectangleFN(X1, Y1, BlocksDatTmp(I, 3), BlocksDatTmp(I, 4))
            drawAnchor.penColor = Color.Black
            drawAnchor.RectangleN(X1, Y1, BlocksDatTmp(I, 3), BlocksDatTmp(I, 4))
            drawAnchor.Text(CStr(I), (X1 + X2) / 2, (Y1 + Y2) / 2)
EndOfLoop:
        Next I
        I = idSelectedAnchoredModule
        ' Index 0 or an unplaced selection gets no highlight, because BlocksDat17 is below 2
        ' there.
        If BlocksDat17(I) >= 2 Then
            X1 = BlocksDatTmp(I, 1)
            Y1 = BlocksDatTmp(I, 2)
            X2 = X1 + BlocksDatTmp(I, 3)
            Y2 = Y1 + BlocksDatTmp(I, 4)
            drawAnchor.lineWidth = 2
            drawAnchor.penColor = Color.Blue
            drawAnchor.RectangleN(X1, Y1, BlocksDatTmp(I, 3), BlocksDatTmp(I, 4))
        End If


    End Sub

    ''' <summary>
    ''' Commits only after the overlap check. Modules with anchor state 0 are skipped, so their
    ''' BlocksDat values and FAM flags stay as they were.
    ''' </summary>
    Private Sub FinalizeChanges()
        Dim ID1, ID2 As Integer
        ' Reports only the first overlapping pair, higher ID first.
        GetOverlappingModules(ID1, ID2)
        If ID1 > 0 And ID2 > 0 Then
            Dim Response As String
            Dim MyTitle As String = "Overlapped Modules"
            Dim MyString As String = "Modules " & ID1 & " and " & ID2 & " overlap." & Chr(10) & _
            "VIP-RALBEVO 10 allows overlapping anchored modules for creating any desired shape for Forbidden areas." + Chr(10) + Chr(10) + _
             " If you don't want overlaps, click 'No' and then rempove overlaps." + Chr(10) + _
             " If you want overlaps, click 'Yes'."
            Response = MsgBox(MyString, MsgBoxStyle.YesNo, MyTitle)
            PMouseDown = False
            ' Answering No returns before anything is copied and leaves Canceled True, which keeps the
            ' form open.
            If Response = vbNo Then
                Exit Sub
            End If
        End If
        ' Set before copying, so FormClosing lets the form close and Disposed will retag.
        Canceled = False
        For I = 1 To Nblocks
            If BlocksDat17(I) > 0 Then
                BlocksDat(I, 1) = BlocksDatTmp(I, 1)
                BlocksDat(I, 2) = BlocksDatTmp(I, 2)
                BlocksDat(I, 3) = BlocksDatTmp(I, 3)
                BlocksDat(I, 4) = BlocksDatTmp(I, 4)
                ' Carries a module placed in this form from state 1 to 2 back into the shared
                ' data.
                BlocksDat(I, 17) = BlocksDat17(I)
                ForbiddenAreaModules(I) = ForbiddenAreaModulesTmp(I)
                ' ComingFromOtherForm is True only around the four writes to the main form's grid.
                ComingFromOtherForm = True
                ' Main grid row I - 1 holds module I. Columns 6 and 7 take the corner, and 4 and 5
                ' take length and width.
                VIPMainForm.DataGridViewModules(6, I - 1).Value = BlocksDatTmp(I, 1)
                VIPMainForm.DataGridViewModules(7, I - 1).Value = BlocksDatTmp(I, 2)
                VIPMainForm.DataGridViewModules(4, I - 1).Value = BlocksDatTmp(I, 3)
                VIPMainForm.DataGridViewModules(5, I - 1).Value = BlocksDatTmp(I, 4)
                ComingFromOtherForm = False
            End If
        Next I
    End Sub

    Private Sub buttonUndo_Click(sender As Object, e As EventArgs) Handles buttonUndo.Click
        ' Restores the four values saved on the last click in the picture into the module they
        ' were taken from, and into its grid row. Only one step can be undone.
        If BlocksDat17(idUndoModule) < 2 Then Exit Sub
        For I = 1 To 4
            BlocksDatTmp(idUndoModule, I) = undoValues(I)
        Next
        ' Suppresses CellValueChanged so reloading the row does not run Place, which would enable
        ' undo again.
        FormLoading = True
        LoadDataGridAnchorRow(IRowForIBLK(idUndoModule), CInt(BlocksDat17(idUndoModule)), idUndoModule)
        FormLoading = False
        DrawAnchoredLayout()
        buttonUndo.Enabled = False
        ChangesOccurredInThisForm = True
    End Sub
    Private Sub GetOverlappingModules(ByRef I1 As Integer, ByRef I2 As Integer)
        Dim AX1, AX2, AY1, AY2, BX1, BX2, BY1, BY2, AreaOverlapped, AreaMin As Single
        I1 = 0
        I2 = 0
        For I As Integer = 1 To Nblocks - 1
            For J As Integer = I + 1 To Nblocks
                If BlocksDat17(J) >= 2 And BlocksDat17(I) >= 2 Then
                    AX1 = BlocksDatTmp(J, 1)
                    AY1 = BlocksDatTmp(J, 2)
                    AX2 = BlocksDatTmp(J, 3)
                    AY2 = BlocksDatTmp(J, 4)

                    BX1 = BlocksDatTmp(I, 1)
                    BY1 = BlocksDatTmp(I, 2)
                    BX2 = BlocksDatTmp(I, 3)
                    BY2 = BlocksDatTmp(I, 4)

                    FindOverlapNew(AX1, AY1, AX2, AY2, BX1, BY1, BX2, BY2, AreaOverlapped, AreaMin)
                    ' Both the overlap area and the smaller area must be positive, so touching
                    ' edges or zero-size modules do not count.
                    If AreaOverlapped > 0 And AreaMin > 0 Then
                        I1 = J
                        I2 = I
                        Exit Sub
                    End If
                End If
            Next J
        Next I
    End Sub

    ''' <summary>
    ''' Centers the view on the selected module's lower left corner, with each half span set to 70
    ''' percent of the old one plus half the module size. With extents 0 to 100 and a module at x 40
    ''' of length 20, x becomes -5 to 85. Repeated zooms level off near a span of the module length
    ''' divided by 0.3.
    ''' </summary>
    Private Sub ButtonZoomInAnchor_Click(sender As Object, e As EventArgs) Handles ButtonZoomInAnchor.Click
        Dim DX As Single = (BoundaryXMax - BoundaryXMin) / 2.0
        Dim DY As Single = (BoundaryYMax - BoundaryYMin) / 2.0
        Dim FractionToZoom As Single = 0.3
        Dim XMID, YMID, DXM2, DYM2 As Single

        XMID = BlocksDatTmp(idSelectedAnchoredModule, 1)
        YMID = BlocksDatTmp(idSelectedAnchoredModule, 2)
        DXM2 = BlocksDatTmp(idSelectedAnchoredModule, 3) / 2.0
        DYM2 = BlocksDatTmp(idSelectedAnchoredModule, 4) / 2.0
        ' A collapsed or inverted view is left unchanged.
        If DX <= 0 Or DY <= 0 Then Exit Sub
        BoundaryXMax = XMID + DXM2 + DX - FractionToZoom * DX
        BoundaryXMin = XMID - DXM2 - DX + FractionToZoom * DX
        BoundaryYMax = YMID + DYM2 + DY - FractionToZoom * DY
        BoundaryYMin = YMID - DYM2 - DY + FractionToZoom * DY
        If SnapIncrement = 0.0 Then SnapIncrement = 1.0
        DrawAnchoredLayout()
    End Sub

    ''' <summary>
    ''' Centers on the selected module's lower left corner with a half span of 1.2 times the old
    ''' full span, so the span grows to 2.4 times. Extents 0 to 100 around x 40 become -80 to 160.
    ''' </summary>
    Private Sub ButtonZoomOutAnchor_Click(sender As Object, e As EventArgs) Handles ButtonZoomOutAnchor.Click
        Dim XMID, YMID, DX, DY As Single
        DX = BoundaryXMax - BoundaryXMin
        DY = BoundaryYMax - BoundaryYMin
        Dim FractionToZoom As Single = 1.2
        XMID = BlocksDatTmp(idSelectedAnchoredModule, 1)
        YMID = BlocksDatTmp(idSelectedAnchoredModule, 2)
        If DX <= 0 Or DY <= 0 Then Exit Sub
        BoundaryXMax = XMID + DX * FractionToZoom
        BoundaryXMin = XMID - DX * FractionToZoom
        BoundaryYMax = YMID + DY * FractionToZoom
        BoundaryYMin = YMID - DY * FractionToZoom
        ' Only SnapIncrement is guarded here. The drawer's grid spacing is not changed.
        If SnapIncrement = 0.0 Then SnapIncrement = 1.0
        DrawAnchoredLayout()
    End Sub

    ''' <summary>
    ''' Recomputes the extents from the boundary and all anchored modules, undoing any zoom.
    ''' </summary>
    Private Sub ButtonZoomAllAnchor_Click(sender As Object, e As EventArgs) Handles ButtonZoomAllAnchor.Click
        DrawZoomAllView()
    End Sub

    Private Sub ButtonZoomOutAnchor_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonZoomOutAnchor.MouseMove
        LabelTipZoom.Text = "Zoom out around the selected module."
    End Sub

    Private Sub ButtonZoomInAnchor_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonZoomInAnchor.MouseMove
        LabelTipZoom.Text = "Zoom in around the selected module."
    End Sub

    Private Sub ButtonZoomAllAnchor_MouseMove(sender As Object, e As MouseEventArgs) Handles ButtonZoomAllAnchor.MouseMove
        LabelTipZoom.Text = "View all the modules and layout boundary area."
    End Sub

    Private Sub groupGrid_Enter(sender As Object, e As EventArgs)

    End Sub

    Private Sub groupGrid_MouseMove(sender As Object, e As MouseEventArgs)
        LabelTipZoom.Text = "With snap " & Chr(34) & "On" & Chr(34) & " a module, when moved, snaps to grid."
    End Sub

    Private Sub checkSnapOn_MouseMove(sender As Object, e As MouseEventArgs) Handles checkSnapOn.MouseMove
        LabelTipZoom.Text = "With snap " & Chr(34) & "On" & Chr(34) & " a module, when moved, snaps to grid."
    End Sub

    Private Sub VIPAnchor_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        LabelDatagridviewTips.Text = "Anchored modules input and display table"
    End Sub

    ''' <summary>
    ''' Checks the selected row before placing it: length and width must be numeric and at least
    ''' 0.001, and the corner must be numeric. The first failed check shows a message and stops.
    ''' </summary>
    Private Sub ButtonPlaceSelected_Click(sender As Object, e As EventArgs)
        I = IRowForIBLK(idSelectedAnchoredModule)
        If ValidateNumeric(RowsAnchor(I).Item(1)) = False Or Val(RowsAnchor(I).Item(1)) < 0.001 Then
            MsgBox("Put a positive numeric value for width of module " & Str(RowsAnchor(I).Item(0)))
            Exit Sub
        End If
        If ValidateNumeric(RowsAnchor(I).Item(2)) = False Or Val(RowsAnchor(I).Item(2)) < 0.001 Then
            MsgBox("Put a positive numeric value for length of module " & Str(RowsAnchor(I).Item(0)))
            Exit Sub
        End If
        If ValidateNumeric(RowsAnchor(I).Item(3)) = False Then
            MsgBox("Put a numeric value for X-LLC of module " & Str(RowsAnchor(I).Item(0)))
            Exit Sub
        End If
        If ValidateNumeric(RowsAnchor(I).Item(4)) = False Then
            MsgBox("Put a numeric value for Y-LLC of module " & Str(RowsAnchor(I).Item(0)))
            Exit Sub
        End If
        Place()
        ChangesOccurredInThisForm = True

    End Sub

End Class
