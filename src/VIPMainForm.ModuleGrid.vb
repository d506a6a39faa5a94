' Shows the floor-plan modules in two grids and turns clicks on the module grid into edits of each
' module's type, mobility, orientation, size and aspect-ratio data. Module records live in the
' one-based BlocksDat table, counted by Nblocks, while grid rows are zero-based, so row IRow shows
' record IRow + 1. CreateModule appends a record built from the BUSDefaults settings,
' CreateModulesGridRow adds matching rows, and ProjectStatusReset rewrites every row through
' LoadDataGridRow. LoadDataGridRow in turn refreshes the flow grid for the module held in
' idCurrentModuleMainForm. ReturnFromDataChange is set True before cells are filled by code and
' back to False once a fill completes.
Partial Public Class VIPMainForm
    Inherits System.Windows.Forms.Form

    Private Sub TableModulesLoad()

        ' The corner header labels the row-header column, which holds each module's one-based
        ' number.
        Me.DataGridViewModules.TopLeftHeaderCell.Value = "Module ID"
        Me.DataGridViewModules.TopLeftHeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' The same 65-pixel row-header width is subtracted below when the remaining width is
        ' shared among the columns.
        DataGridViewModules.RowHeadersWidth = 65

        Me.DataGridViewModules.Columns.Add(0, "Type")
        Me.DataGridViewModules.Columns.Add(1, "Moblity")
        Me.DataGridViewModules.Columns.Add(2, "Orientation")
        Me.DataGridViewModules.Columns.Add(3, "Area")
        Me.DataGridViewModules.Columns.Add(4, "Length")
        Me.DataGridViewModules.Columns.Add(5, "Width")
        ' Cells are reached by position, not by the name passed here, so X(LLC) is column 6,
        ' Y(LLC) 7, AR-LB 8, AR-UB 9 and AR-Set 10. Every DataGridViewModules(col, row) and Select Case
        ' below relies on that order.
        Me.DataGridViewModules.Columns.Add(7, "X(LLC)")
        Me.DataGridViewModules.Columns.Add(8, "Y(LLC)")
        Me.DataGridViewModules.Columns.Add(9, "AR-LB")
        Me.DataGridViewModules.Columns.Add(10, "AR-UB")
        Me.DataGridViewModules.Columns.Add(11, "AR-Set")

        Dim I As Integer
        Dim CoW As Integer
        ' Splits what is left after the row headers and a 25-pixel margin evenly over the 11
        ' columns; for a grid 800 wide, (800 - 65 - 25) / 11 = 64.5, which conversion to Integer
        ' rounds half to even, giving 64.
        CoW = (DataGridViewModules.Width - DataGridViewModules.RowHeadersWidth - 25) / Me.DataGridViewModules.ColumnCount
        For I = 1 To Me.DataGridViewModules.ColumnCount
            ' Columns are not sortable, which keeps rows in module order, as row index plus one is
            ' the module number for every lookup here.
            Me.DataGridViewModules.Columns(I - 1).SortMode = DataGridViewColumnSortMode.NotSortable
            Me.DataGridViewModules.Columns(I - 1).Width = CoW
            Me.DataGridViewModules.Columns(I - 1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Me.DataGridViewModules.Columns(I - 1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Type, mobility and orientation are toggled by clicks and never typed.
            Me.DataGridViewModules.Columns(I - 1).ReadOnly = I <= 3
        Next

        ' Pre-builds one row per existing module; Str gives positive numbers a leading space, so
        ' the header reads " 3" for module 3.
        For I = 1 To Nblocks
            DataGridViewModules.Rows.Add()
            DataGridViewModules.Rows(I - 1).HeaderCell.Value = Str(I)
            DataGridViewModules.Rows(I - 1).Height = 21
        Next

        Dim CoW2 As Integer
        ' The flow grid has no row headers, so only the 25-pixel margin is removed before
        ' splitting the width five ways.
        CoW2 = (Me.DataGridViewFlows.Width - 25) / 5
        DataGridViewFlows.Columns.Add(0, "From")
        DataGridViewFlows.Columns.Add(1, "To")
        DataGridViewFlows.Columns.Add(2, "Flow")
        DataGridViewFlows.Columns.Add(3, "Unit Cost")
        DataGridViewFlows.Columns.Add(4, "Cost of Flow")
        Me.DataGridViewFlows.Columns(0).Width = CoW2
        Me.DataGridViewFlows.Columns(1).Width = CoW2
        Me.DataGridViewFlows.Columns(2).Width = CoW2
        Me.DataGridViewFlows.Columns(3).Width = CoW2
        Me.DataGridViewFlows.Columns(4).Width = CoW2
        For I = 0 To 4
            Me.DataGridViewFlows.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
    End Sub

    ''' <summary>
    ''' Appends one module record at index Nblocks + 1, raising the count first so every write below
    ''' uses the new index. BUSDefaults(6) picks how it is filled: 3 copies another module, 1 makes
    ''' a hard module and 2 a soft one; any other value leaves the fields as the array already held
    ''' them.
    ''' </summary>
    Public Sub CreateModule()
        Nblocks = Nblocks + 1
        If BUSDefaults(6) = 3 Then
            Dim v As Short
            ' BUSDefaults(11) names the source module, and fields 0 to 17 are copied as they
            ' stand.
            Dim w As Short = BUSDefaults(11)
            For v = 0 To 17
                BlocksDat(Nblocks, v) = BlocksDat(w, v)
            Next v
            ' A copied mobility code of 2, for which LoadDataGridRow shows stored coordinates,
            ' becomes 1, which it shows as "Not specified", so the copy's position is not
            ' displayed as set.
            If BlocksDat(Nblocks, 17) = 2 Then BlocksDat(Nblocks, 17) = 1
        End If

        If BUSDefaults(6) = 1 Then
            ' Hard module: field 3 is length, 4 width, 9 area, and 10 and 11 the lower and upper
            ' aspect ratio, both width / length; length 4 and width 2 give area 8 and ratio 0.5.
            BlocksDat(Nblocks, 3) = BUSDefaults(1)
            BlocksDat(Nblocks, 4) = BUSDefaults(2)
            BlocksDat(Nblocks, 9) = BlocksDat(Nblocks, 4) * BlocksDat(Nblocks, 3)
            BlocksDat(Nblocks, 10) = BlocksDat(Nblocks, 4) / BlocksDat(Nblocks, 3)
            BlocksDat(Nblocks, 11) = BlocksDat(Nblocks, 10)
            ' BUSDefaults(7) = 2 anchors the new module and BUSDefaults(8) = 2 makes its
            ' orientation variable; field 16 = 0 marks it hard.
            If BUSDefaults(7) = 2 Then
                BlocksDat(Nblocks, 17) = 1
            Else
                BlocksDat(Nblocks, 17) = 0
            End If
            If BUSDefaults(8) = 2 Then
                BlocksDat(Nblocks, 13) = 1
            Else
                BlocksDat(Nblocks, 13) = 0
            End If
            BlocksDat(Nblocks, 16) = 0
        End If

        If BUSDefaults(6) = 2 Then
            ' Soft module: area and aspect-ratio bounds come straight from the defaults, and field
            ' 12, the aspect-ratio set count, is 0 when BUSDefaults(9) is 1. A new soft module is
            ' movable (17 = 0) with orientation code 0.
            BlocksDat(Nblocks, 9) = BUSDefaults(3)
            BlocksDat(Nblocks, 10) = BUSDefaults(4)
            BlocksDat(Nblocks, 11) = BUSDefaults(5)
            If BUSDefaults(9) = 1 Then
                BlocksDat(Nblocks, 12) = 0.0
            Else
                BlocksDat(Nblocks, 12) = BUSDefaults(10)
            End If
            BlocksDat(Nblocks, 13) = 0.0
            BlocksDat(Nblocks, 16) = 1
            BlocksDat(Nblocks, 17) = 0
        End If
        ' XYCenDIM1 is called only once the record for module Nblocks is filled in.
        XYCenDIM1(Nblocks)
        ModuleHasBeenModified = True
    End Sub

    ''' <summary>
    ''' Adds one row to each grid for a module already counted in Nblocks; row Nblocks - 1 must
    ''' exist for the selection line, so the count has to be raised before this call. The new rows
    ''' are filled by ProjectStatusReset.
    ''' </summary>
    Public Sub CreateModulesGridRow()
        DataGridViewModules.Rows.Add()
        DataGridViewFlows.Rows.Add()
        If Nblocks > 1 Then DataGridViewModules.Rows.Item(Nblocks - 1).Selected = True
        ProjectStatusReset()
    End Sub

    ''' <summary>
    ''' Marks the project unsaved and any plot stale; the tooltip changes only if a plot had been
    ''' valid. PlotFileOK is cleared before the reload, so LoadDataGridRow shows placeholder
    ''' coordinates rather than stored ones for mobility codes 0 and 1.
    ''' </summary>
    Private Sub ProjectStatusReset()
        ProjectSaved = False
        If PlotFileOK Then
            LabelToolTipDataGrid.Text = "Optimization has not been done. Save project file and then click optimize."
        End If
        PlotFileOK = False
        ' Every row is rewritten, and each call also refreshes the whole flow grid.
        For I = 0 To Nblocks - 1
            LoadDataGridRow(I)
        Next
        ' Cleared after the reload, so the click handler will not reset again until another change
        ' sets it.
        DataRowModified = False
        PlotFileINVALID()
        LabelYellowStatusBar.Text = "Optimized layout has not been generated yet."
    End Sub

    ''' <summary>
    ''' Sizes both grids for a freshly loaded set of Nblocks modules and selects module 1 for the
    ''' flow grid; the rows are left empty for LoadDataGridRow to fill.
    ''' </summary>
    Public Sub CreateModulesGridRows()
        idCurrentModuleMainForm = 1
        Dim I As Integer
        For I = 0 To Nblocks - 1
            DataGridViewModules.Rows.Add()
            ' DataGridViewFlows needs one row per module, because LoadFlowMatrixColumn writes rows 0
            ' to Nblocks - 1 without checking.
            DataGridViewFlows.Rows.Add()
        Next
    End Sub

    ''' <summary>
    ''' Copies optimized results for grid row IRow (module IRow + 1) into the grid: length and width
    ''' from XYdim, then the lower-left corner X and Y, which are read back after the LLURXYCenDim
    ''' call. Does nothing unless a valid plot is loaded.
    ''' </summary>
    Public Sub LoadDataGridRowXYCENDIM(ByVal IRow As Integer)

        ReturnFromDataChange = True
        If PlotFileOK = False Then Exit Sub
        Dim X, Y, Len, wid As Single
        Dim CC As DataGridViewCell
        CC = DataGridViewModules(4, IRow)
        CC.Value = Str(XYdim(IRow + 1, 1))
        CC = DataGridViewModules(5, IRow)
        CC.Value = Str(XYdim(IRow + 1, 2))

        LLURXYCenDim(IRow + 1, X, Y, Len, wid)

        CC = DataGridViewModules(6, IRow)
        CC.Value = Str(Math.Round(X, 3))
        ' Coordinates are rounded to three decimals and stored back into BlocksDat fields 1 and 2,
        ' so grid and record hold the same value; 12.34567 becomes 12.346.
        BlocksDat(IRow + 1, 1) = Math.Round(X, 3)
        CC = DataGridViewModules(7, IRow)
        CC.Value = Str(Math.Round(Y, 3))
        BlocksDat(IRow + 1, 2) = Math.Round(Y, 3)
        ReturnFromDataChange = False
    End Sub

    ''' <summary>
    ''' Writes module IRow + 1 from BlocksDat into grid row IRow, turning codes into labels: field
    ''' 16 is 0 for hard, field 17 is 0 for movable, and field 13 is 0 for fixed orientation. For
    ''' hard modules, area, aspect ratios and AR set are recomputed into BlocksDat on the way, so
    ''' the record changes as well as the grid.
    ''' </summary>
    Public Sub LoadDataGridRow(ByVal IRow As Integer)
        ReturnFromDataChange = True
        Dim CC As DataGridViewCell
        Dim I As Integer
        DataGridViewModules.Rows.Item(IRow).HeaderCell.Value = Str(IRow + 1)
        CC = DataGridViewModules(0, IRow)
        If BlocksDat(IRow + 1, 16) = 0 Then CC.Value = "Hard" Else CC.Value = "Soft"
        CC = DataGridViewModules(1, IRow)
        If BlocksDat(IRow + 1, 17) = 0 Then CC.Value = "Movable" Else CC.Value = "Anchored"
        CC = DataGridViewModules(2, IRow)
        ' Orientation code 0 reads "N/A" for a soft module and "Fixed" for a hard one; any nonzero
        ' code reads "Variable".
        If BlocksDat(IRow + 1, 13) = 0 Then
            If BlocksDat(IRow + 1, 16) > 0 Then
                CC.Value = "N/A"
            Else
                CC.Value = "Fixed"
            End If
        Else
            CC.Value = "Variable"
        End If
        CC = DataGridViewModules(3, IRow)
        ' A hard module's area is recomputed as length * width; a soft module keeps its entered
        ' area.
        If BlocksDat(IRow + 1, 16) = 0 Then BlocksDat(IRow + 1, 9) = BlocksDat(IRow + 1, 3) * BlocksDat(IRow + 1, 4)
        CC.Value = Str(BlocksDat(IRow + 1, 9))
        CC = DataGridViewModules(4, IRow)
        If BlocksDat(IRow + 1, 16) = 0 Then CC.Value = Str(BlocksDat(IRow + 1, 3)) Else CC.Value = "N/A"
        CC = DataGridViewModules(5, IRow)
        If BlocksDat(IRow + 1, 16) = 0 Then CC.Value = Str(BlocksDat(IRow + 1, 4)) Else CC.Value = "N/A"
        CC = DataGridViewModules(6, IRow)
        I = BlocksDat(IRow + 1, 17)
        ' Mobility code 0 shows "Not optimized" and 1 "Not specified"; a code above 1, or any code
        ' once a plot is valid, shows the stored X instead, because the last test overrides the
        ' first two.
        If BlocksDat(IRow + 1, 17) = 0 Then CC.Value = "Not optimized"
        If BlocksDat(IRow + 1, 17) = 1 Then CC.Value = "Not specified"
        If BlocksDat(IRow + 1, 17) > 1 Or PlotFileOK Then CC.Value = Str(BlocksDat(IRow + 1, 1))
        CC = DataGridViewModules(7, IRow)
        If BlocksDat(IRow + 1, 17) = 0 Then CC.Value = "Not optimized"
        If BlocksDat(IRow + 1, 17) = 1 Then CC.Value = "Not specified"
        If BlocksDat(IRow + 1, 17) > 1 Or PlotFileOK Then CC.Value = Str(BlocksDat(IRow + 1, 2))
        If BlocksDat(IRow + 1, 16) = 0 Then
            ' A hard module's aspect ratio is width / length, used as both bounds: length 5 and
            ' width 2 give 0.4 for AR-LB and AR-UB.
            BlocksDat(IRow + 1, 10) = BlocksDat(IRow + 1, 4) / BlocksDat(IRow + 1, 3)
            BlocksDat(IRow + 1, 11) = BlocksDat(IRow + 1, 10)
        End If
        CC = DataGridViewModules(8, IRow)
        CC.Value = Str(BlocksDat(IRow + 1, 10))
        CC = DataGridViewModules(9, IRow)
        CC.Value = Str(BlocksDat(IRow + 1, 11))
        ' Hard modules have no aspect-ratio set, so field 12 is forced to 0.
        If BlocksDat(IRow + 1, 16) = 0 Then BlocksDat(IRow + 1, 12) = 0
        CC = DataGridViewModules(10, IRow)
        CC.Value = Str(BlocksDat(IRow + 1, 12))

        ' The flow grid is refreshed for the current module on every row load.
        LoadFlowMatrixColumn()

        ReturnFromDataChange = False
    End Sub

    ''' <summary>
    ''' Fills flow-grid row I - 1 with the flow, unit cost and cost of flow from the current module
    ''' to module I, indexing each matrix as (from, to) with one-based module numbers. With no
    ''' modules it returns before touching the labels or the flag.
    ''' </summary>
    Public Sub LoadFlowMatrixColumn()
        If Nblocks = 0 Then Exit Sub
        ReturnFromDataChange = True
        LabelNoDataToDisplay.Visible = False
        labelToolTipPictureBox.Text = "Number of Modules = " + Str(Nblocks)
        Dim CC As DataGridViewCell
        Dim I As Integer
        For I = 1 To Nblocks
            CC = DataGridViewFlows(0, I - 1)
            CC.Value = idCurrentModuleMainForm
            CC = DataGridViewFlows(1, I - 1)
            CC.Value = I
            CC = DataGridViewFlows(2, I - 1)
            CC.Value = MatrixFlow(idCurrentModuleMainForm, I)
            CC = DataGridViewFlows(3, I - 1)
            CC.Value = MatrixUnit(idCurrentModuleMainForm, I)
            CC = DataGridViewFlows(4, I - 1)
            CC.Value = MatrixCost(idCurrentModuleMainForm, I)
        Next
        ReturnFromDataChange = False
    End Sub

    ''' <summary>
    ''' Removes rows from the last index down, so each RemoveAt index stays valid as the collection
    ''' shrinks.
    ''' </summary>
    Public Sub ClearDataGrid()
        Dim A As Short
        Dim NR As Short = DataGridViewModules.RowCount
        For A = NR - 1 To 0 Step -1
            DataGridViewModules.Rows.RemoveAt(A)
        Next
        NR = DataGridViewFlows.RowCount
        For A = NR - 1 To 0 Step -1
            DataGridViewFlows.Rows.RemoveAt(A)
        Next

    End Sub
    ' Datagridview1 contain module information and datagridvew2 contains net list data

    Private Sub DataGridViewModules_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) _
        Handles DataGridViewModules.CellMouseClick

        ' Clicks toggle columns 0 to 2 and 10 directly, open an editor for columns 3 to 5, 8 and 9
        ' only where the module type allows, and route columns 6 and 7 of anchored modules to the
        ' anchor dialog.
        If Nblocks = 0 Then Exit Sub                      ' if no row -  do nothing

        If e.RowIndex < 0 Then Exit Sub                ' ignore heading row

        ' Column index -1 is the row header; that click only changes which module's flows and
        ' drawing are shown, and it works in output mode too.
        If e.ColumnIndex < 0 Then                      ' user click on module ID
            idCurrentModuleMainForm = e.RowIndex + 1
            LoadFlowMatrixColumn()
            Draw.DrawGrid()
            DrawModule()

            Exit Sub
        End If
        If RadioButtonOutputMode.Checked = True Then
            MsgBox("The data display is in ""Output Mode"". To edit module data, turn on the ""Input Mode"".")
            Exit Sub
        End If

        ' CurRow, taken from the current cell, is the row the edits below write to, while the type
        ' checks read e.RowIndex.
        If DataGridViewModules.CurrentCell.RowIndex <> CurRow Then
            CurRow = DataGridViewModules.CurrentCell.RowIndex
        End If

        Dim CC As DataGridViewCell = DataGridViewModules.CurrentCell
        CurCol = e.ColumnIndex
        DataGridViewModules.CurrentCell.Selected = True
        Dim CCC As DataGridViewCell

        Select Case CurCol
            Case 0              ' type: hard or soft
                DataGridViewModules.EditMode = DataGridViewEditMode.EditProgrammatically
                ' Soft to hard needs dimensions from the VIPHardDimensions dialog; cancelling
                ' exits before any cell changes. Only grid cells are written here, and the AR-Set
                ' cell is reset to 0.
                If CC.Value = "Soft" Then
                    VIPHardDimensionsCancelled = False
                    VIPHardDimensions.ShowDialog()
                    If VIPHardDimensionsCancelled = True Then Exit Sub
                    CC.Value = "Hard"
                    CCC = DataGridViewModules(2, CurRow)
                    CCC.Value = "Fixed"
                    CCC = DataGridViewModules(4, CurRow)
                    CCC.Value = Str(HardLength)
                    CCC = DataGridViewModules(5, CurRow)
                    CCC.Value = Str(HardWidth)
                    CCC = DataGridViewModules(10, CurRow)
                    CCC.Value = 0
                Else
                    ' Hard to soft asks for confirmation, then takes the aspect-ratio bounds from
                    ' BUSDefaults(4) and (5), the same defaults CreateModule uses for a new soft
                    ' module.
                    msg = "Change module type from ""Hard"" to  ""Soft""? "   ' Define message.
                    style = vbYesNo + vbDefaultButton1     ' Define buttons.
                    response = MsgBox(msg, style)   ' Display message.
                    If response = vbNo Then Exit Sub
                    CC.Value = "Soft"
                    CCC = DataGridViewModules(2, CurRow)   ' Orientation
                    CCC.Value = "Variable"
                    CCC = DataGridViewModules(8, CurRow)
                    CCC.Value = Str(BUSDefaults(4))
                    CCC = DataGridViewModules(9, CurRow)
                    CCC.Value = Str(BUSDefaults(5))
                    CCC = DataGridViewModules(10, CurRow)
                    CCC.Value = "0"
                End If
            Case 1              ' mobility: moveable or anchored
                DataGridViewModules.EditMode = DataGridViewEditMode.EditProgrammatically
                ' Clicking a soft module's mobility always sets Movable; a hard module toggles
                ' between Movable and Anchored.
                If DataGridViewModules(0, e.RowIndex).Value = "Soft" Then
                    CC.Value = "Movable"
                    CCC = DataGridViewModules(2, CurRow)
                    CCC.Value = "N/A"
                    CCC = DataGridViewModules(6, CurRow)
                    CCC.Value = "Not optimized"
                    CCC = DataGridViewModules(7, CurRow)
                    CCC.Value = "Not optimized"
                ElseIf DataGridViewModules(1, e.RowIndex).Value = "Movable" Then
                    CC.Value = "Anchored"
                    CCC = DataGridViewModules(2, CurRow)
                    CCC.Value = "Fixed"
                    CCC = DataGridViewModules(6, CurRow)
                    CCC.Value = "Not specified"
                    CCC = DataGridViewModules(7, CurRow)
                    CCC.Value = "Not specified"
                Else
                    CC.Value = "Movable"
                    CCC = DataGridViewModules(6, CurRow)
                    CCC.Value = "Not optimized"
                    CCC = DataGridViewModules(7, CurRow)
                    CCC.Value = "Not optimized"
                End If

            Case 2               ' orientation
                DataGridViewModules.EditMode = DataGridViewEditMode.EditProgrammatically
                ' Orientation toggles only for a hard, movable module; the other cases explain why
                ' in the tooltip and skip the recalculation below.
                If DataGridViewModules(0, e.RowIndex).Value = "Soft" Then
                    LabelToolTipDataGrid.Text = "A soft module may not rotate like a hard module."
                    Exit Sub
                End If
                If DataGridViewModules(1, e.RowIndex).Value = "Anchored" Then
                    LabelToolTipDataGrid.Text = "Orientation of an anchored modules is fixed."
                    Exit Sub
                End If
                If DataGridViewModules(2, e.RowIndex).Value = "Fixed" Then
                    CC.Value = "Variable"
                Else
                    CC.Value = "Fixed"
                End If
            Case 3               ' area
                ' Column 3 is not read-only (only columns 0 to 2 are), but the editor opens only
                ' for a soft module's area.
                If DataGridViewModules(0, e.RowIndex).Value = "Soft" Then
                    DataGridViewModules.BeginEdit(True)
                Else

                    DataGridViewModules.EditMode = DataGridViewEditMode.EditProgrammatically
                    LabelToolTipDataGrid.Text = _
                        "User may not modify Area of Hard modules. Modify its width and length."
                End If
            Case 4                   ' length
                ' Length and width are edited by hand only for hard modules; a soft module's shape
                ' is left to the optimizer.
                If DataGridViewModules(0, e.RowIndex).Value = "Soft" Then
                    DataGridViewModules.EditMode = DataGridViewEditMode.EditProgrammatically
                    LabelToolTipDataGrid.Text = _
                        "Length of a soft module will be optimized by VIP-RALBEVO." & _
                        "It cannot be changed by the user."
                Else
                    DataGridViewModules.BeginEdit(True)
                End If
            Case 5                    ' width
                If DataGridViewModules(0, e.RowIndex).Value = "Soft" Then
                    DataGridViewModules.EditMode = DataGridViewEditMode.EditProgrammatically
                    LabelToolTipDataGrid.Text = _
                        "Width of a soft module will be optimized by VIP-RALBEVO." & _
                        "It cannot be changed by the user."
                Else
                    DataGridViewModules.BeginEdit(True)
                End If
            Case 6               ' XLLC
                DataGridViewModules.EditMode = DataGridViewEditMode.EditProgrammatically
                ' A movable module gets its corner from the optimizer; for an anchored one the
                ' click is passed to the anchor label's click handler on VIPSplitContainer.
                If DataGridViewModules(1, e.RowIndex).Value = "Movable" Then
                    LabelToolTipDataGrid.Text = "LLC of  a movable module is optimized by VIP-RALBEVO." & _
                                                "It cannot be changed by the user."
                Else
                    VIPSplitContainer.LabelAnchor_Click(VIPSplitContainer.LabelAnchor, Nothing)
                End If
            Case 7                ' YLLC
                DataGridViewModules.EditMode = DataGridViewEditMode.EditProgrammatically
                If DataGridViewModules(1, e.RowIndex).Value = "Movable" Then
                    LabelToolTipDataGrid.Text = "LLC of  a movable module is optimized by VIP-RALBEVO." & _
                                                "It cannot be changed by the user."
                Else
                    VIPSplitContainer.LabelAnchor_Click(VIPSplitContainer.LabelAnchor, Nothing)
                End If
            Case 8            ' eiglb
                DataGridViewModules.EditMode = DataGridViewEditMode.EditProgrammatically
                ' Aspect-ratio bounds are editable only for soft modules, since a hard module's
                ' ratio follows from its length and width.
                If DataGridViewModules(0, e.RowIndex).Value = "Hard" Then
                    DataGridViewModules.EditMode = DataGridViewEditMode.EditProgrammatically
                    LabelToolTipDataGrid.Text = _
                        "Aspect ratio of a hard module is fixed. It is calculated from the user-specified diemnsions of the module."
                Else
                    DataGridViewModules.BeginEdit(True)
                End If
            Case 9
                DataGridViewModules.EditMode = DataGridViewEditMode.EditProgrammatically
                If DataGridViewModules(0, e.RowIndex).Value = "Hard" Then
                    LabelToolTipDataGrid.Text = _
                        "Aspect ratio of a hard module is fixed. It is calculated from the user-specified diemnsions of the module."
                Else
                    DataGridViewModules.BeginEdit(True)
                End If
            Case 10                   ' aspect ratio set
                If DataGridViewModules(0, e.RowIndex).Value = "Hard" Then
                    DataGridViewModules.EditMode = DataGridViewEditMode.EditProgrammatically
                    LabelToolTipDataGrid.Text = "Aspect ratio sets can be specified for Soft modules only."
                Else
                    ' A left click adds one to the AR-set count and a right click subtracts one,
                    ' stopping at 0, so "2" becomes " 3" or " 1"; a right click at 0 exits and
                    ' skips the recalculation below.
                    If e.Button = MouseButtons.Left Then CC.Value = Str(Val(CC.Value) + 1)
                    If e.Button = MouseButtons.Right Then
                        If Val(CC.Value) = 0 Then
                            Exit Sub
                        Else
                            CC.Value = Str(Val(CC.Value) - 1)
                        End If
                    End If
                End If
        End Select

        Dim len, wid As Single
        ' Derived cells are refreshed from what the grid now holds: a hard module's area and both
        ' ratio bounds come from its length and width, so length 4 and width 2 give area 8 and
        ' ratio 0.5. A soft module is forced to Movable, with N/A orientation and dimensions.
        If DataGridViewModules(0, e.RowIndex).Value = "Hard" Then
            len = Val(DataGridViewModules(4, e.RowIndex).Value)
            wid = Val(DataGridViewModules(5, e.RowIndex).Value)
            ModifyCell(3, CurRow, Str(Math.Round(len * wid, 3)))
            ModifyCell(8, CurRow, Str(Math.Round(wid / len, 3)))
            ModifyCell(9, CurRow, Str(Math.Round(wid / len, 3)))
        Else
            len = Val(DataGridViewModules(3, e.RowIndex).Value)
            wid = Math.Sqrt(len)
            ModifyCell(1, CurRow, "Movable")
            ModifyCell(2, CurRow, "N/A")
            ModifyCell(4, CurRow, "N/A")
            ModifyCell(5, CurRow, "N/A")
        End If

        ' The clicked row becomes the current module and its flows are shown; a pending data
        ' change triggers a full status reset, reloading every row, before the redraw.
        idCurrentModuleMainForm = CurRow + 1
        LoadFlowMatrixColumn()
        If DataRowModified Then
            ProjectStatusReset()
        End If
        Draw.DrawGrid()
        DrawModule()
    End Sub

End Class
