' Lets the user view and edit three square Nblocks by Nblocks matrices (flow, unit cost and cost)
' one at a time in a grid. The matrices live in the shared arrays MatrixFlow, MatrixUnit and
' MatrixCost. ConLoad copies the array picked by the option buttons into the grid. Each cell
' change made while FormLoading is False goes through CellValueChanged to ConUpdate, which writes
' the 1-based array element and keeps cost equal to flow times unit cost. Values come from mouse
' increments, typed edits or a CSV import, and with symmetry on each change is copied to the
' transposed cell. Load snapshots all three arrays, and closing either keeps the edits or restores
' those snapshots.
Option Explicit On

Public Class VIPMatrix
    ''' <summary>
    ''' Selects which array ConUpdate writes: 1 flow, 2 unit cost, 3 cost; set by the matrix-type
    ''' option handlers and 3 after load.
    ''' </summary>
    Private ConType As Integer
    Private Text1AlfaID As Integer
    Private IRowT As Integer
    Private JColT As Integer
    Private IToolT As Integer
    Private RowMouseMove As Integer
    Private ColumnMouseMove As Integer

    ''' <summary>
    ''' ConTip is the prefix of the hovered-cell label, such as "F(", and MatrixType the name that
    ''' begins that label; both are changed together with ConType.
    ''' </summary>
    Dim ConTip As String
    Dim MatrixType As String
    Dim ToolT(1) As String
    Dim ReturnFromText1 As Boolean
    ''' <summary>
    ''' Cleared on each mouse-up in the grid; while either is True, that mouse-up changes no value.
    ''' </summary>
    Dim RowHeaderClicked As Boolean = False
    Dim ColumnHeaderClicked As Boolean = False
    ''' <summary>
    ''' Set by a mouse-down on a cell so that only the first CellMouseLeave after a press clears the
    ''' highlight.
    ''' </summary>
    Dim MouseDownOK As Boolean = False
    ''' <summary>
    ''' Load-time snapshots of the three matrices that answering No on close copies back; the
    ''' declared size is replaced by the clones on load.
    ''' </summary>
    Dim MatrixFlowTmp(501, 501) As Single
    Dim MatrixUnitTmp(501, 501) As Single
    Dim MatrixCostTmp(501, 501) As Single
    ''' <summary>
    ''' Set by any value written through the grid or ConUpdate; it decides whether closing asks to
    ''' save.
    ''' </summary>
    Dim ChangesOccurredInThisForm As Boolean = False
    ''' <summary>
    ''' While True, CellValueChanged and some mouse handlers return at once, so cells filled by code
    ''' are not written back to the arrays.
    ''' </summary>
    Dim FormLoading As Boolean = True

    ''' <summary>
    ''' With unsaved changes, Yes passes on to VIPMainForm.LoadFlowMatrixColumn with the edited
    ''' arrays, No replaces the three arrays with the load-time snapshots, and Cancel keeps the form
    ''' open before anything is reset. Without changes the form closes with no prompt.
    ''' </summary>
    Private Sub VIPMatrix_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Dim MsgT As String
        Dim MsgStyle As MsgBoxStyle
        Dim Reply As MsgBoxResult

        If ChangesOccurredInThisForm = True Then
            MsgT = "Save changes to the Matrices?"
            MsgStyle = MsgBoxStyle.YesNoCancel
            Reply = MsgBox(MsgT, MsgStyle)
            If Reply = vbYes Then VIPMainForm.LoadFlowMatrixColumn()
            If Reply = vbNo Then
                ' Clone gives new arrays, so later edits do not reach the snapshots.
                MatrixFlow = MatrixFlowTmp.Clone
                MatrixUnit = MatrixUnitTmp.Clone
                MatrixCost = MatrixCostTmp.Clone
            End If

            If Reply = vbCancel Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ChangesOccurredInThisForm = False
        VIPSplitContainer.ResetAllLabels()
        Dispose()
    End Sub

    ''' <summary>
    ''' Order matters: the snapshots come first, before anything can change the arrays, and the grid
    ''' must have its rows and columns from MatrixDataGridSettings before ConLoad and
    ''' GrayDiagonalCells address cells by index.
    ''' </summary>
    Private Sub VIPMatrix_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormLoading = True
        MatrixFlowTmp = MatrixFlow.Clone
        MatrixUnitTmp = MatrixUnit.Clone
        MatrixCostTmp = MatrixCost.Clone

        SetControlLocationForVIPMatrix()

        If ConSym = True Then
            CheckSymmetry.Checked = True
        Else
            CheckSymmetry.Checked = False
        End If

        CheckAutoIncrement.Checked = True

        MatrixDataGridSettings()


        ' Setting Checked in code does not raise the Click handler, so ConType, ConTip and
        ' MatrixType for the cost view are set here by hand, as OptionCost_Click does.
        OptionCost.Checked = True
        ConType = 3
        PictureBanner.Image = PictureCostMatrix.Image
        ConTip = "C("
        MatrixType = "Cost"

        RowMouseMove = 0
        ColumnMouseMove = 0


        PictureBanner.Image = PictureCostMatrix.Image
        ReturnFromText1 = False

        ToolT(0) = "Left_click to increment the value. Right-click to decrement."
        ToolT(1) = "Move to a cell and type in a value."
        IToolT = 0

        If OptionFlow.Checked = True Then LabelIncrementTip.Text = "Flow Matrix on display: Left-click a matrix " &
            "cell to inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."
        If OptionUnitCost.Checked = True Then LabelIncrementTip.Text = "Unit Cost Matrix on display: Left-click a matrix cell to " &
            "inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."
        If OptionCost.Checked = True Then LabelIncrementTip.Text = "Cost Matrix on display: Left-click a matrix cell to inecrement " &
            "it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."
        ConnIncr.Enabled = True

        ' FormLoading is still True, so filling the cells writes nothing back through
        ' CellValueChanged.
        ConLoad()

        GrayDiagonalCells()

        FormLoading = False
    End Sub

    'setting controls location by code
    ' because there are difficulties in doing this in the ide.
    Private Sub SetControlLocationForVIPMatrix()
        Dim BoxTop As Integer
        Dim FormH As Integer
        Dim FormW As Integer
        Dim XY As Point
        Dim MainFormWidth As Integer = VIPSplitContainer.SplitContainer1.SplitterDistance
        Dim NewMatrixFormWidth As Integer = 0
        Dim BoxLeft As Integer
        Dim BoxHeight As Integer


        BoxTop = 0
        BoxLeft = 0

        FormW = UserScreenWidth
        NewMatrixFormWidth = Screen.PrimaryScreen.WorkingArea.Width - ScrollBarSpace - MainFormWidth
        FormH = Screen.PrimaryScreen.WorkingArea.Height - SystemInformation.ToolWindowCaptionHeight - ScrollBarSpace

        GroupBox1MatrixType.Width = OptionImportElementByElement.Width + ScrollBarSpace
        GroupBox2InputOptions.Width = GroupBox1MatrixType.Width
        GroupBox3Import.Width = GroupBox1MatrixType.Width

        'Put Matrix type groupbox on the right
        XY.X = NewMatrixFormWidth - GroupBox1MatrixType.Width
        XY.Y = 0
        GroupBox1MatrixType.Location = XY

        XY.X = GroupBox1MatrixType.Location.X
        XY.Y = GroupBox2InputOptions.Location.Y

        GroupBox2InputOptions.Location = XY

        XY.X = GroupBox1MatrixType.Location.X
        XY.Y = GroupBox3Import.Location.Y

        GroupBox3Import.Location = XY

        XY.X = 0
        XY.Y = 0
        GroupBoxGrid.Location = XY

        'set matrix width
        GroupBoxGrid.Width = GroupBox1MatrixType.Left - 5
        ' The grid box reaches down to the bottom edge of GroupBox3Import, so grid and right-hand
        ' column end level.
        GroupBoxGrid.Height = GroupBox3Import.Location.Y + GroupBox3Import.Height - GroupBoxGrid.Location.Y

        XY.X = 2
        XY.Y = 2
        DataGridViewMatrix.Location = XY

        DataGridViewMatrix.Width = GroupBoxGrid.Width - 4
        ' Leaves room inside the grid box for the tip label placed under the grid.
        DataGridViewMatrix.Height = GroupBoxGrid.Height - LabelIncrementTip.Height - 10

        LabelIncrementTip.Width = DataGridViewMatrix.Width
        LabelIncrementTip.Left = DataGridViewMatrix.Left
        LabelIncrementTip.Top = GroupBoxGrid.Top + GroupBoxGrid.Height - LabelIncrementTip.Height - 1
        LabelIncrementTip.Text = "Left-click a matrix cell to inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off"

        XY.X = 0
        XY.Y = LabelIncrementTip.Top + LabelIncrementTip.Height + 5
        GroupBoxBanner.Location = XY

        GroupBoxBanner.Width = NewMatrixFormWidth
        GroupBoxBanner.Height = FormH - GroupBoxBanner.Top - ScrollBarSpace

        PictureBanner.Width = NewMatrixFormWidth - 20
        PictureBanner.Height = GroupBoxBanner.Height - 30
        PictureBanner.SizeMode = PictureBoxSizeMode.Zoom

        XY.X = 10
        XY.Y = 20
        PictureBanner.Location = XY

        GroupBoxBanner.BackColor = PictureBanner.BackColor
        GroupBoxBanner.Text = " "

    End Sub

    Private Sub GrayDiagonalCells()
        'Gray out diagonal cells
        For I = 0 To Nblocks - 1
            For J = 0 To Nblocks - 1
                If I = J Then
                    Dim cell As DataGridViewCell = DataGridViewMatrix.Rows(I).Cells(J)
                    cell.Style.BackColor = Color.LightGray
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' Builds an Nblocks by Nblocks grid with 1-based headers. Str puts a leading space before a
    ''' positive number, so Trim is used for header text: Str(3) is " 3" and the header is "3".
    ''' </summary>
    Private Sub MatrixDataGridSettings()


        For i As Int16 = 1 To Nblocks
            DataGridViewMatrix.Columns.Add(Str(i), Str(i).Trim)
        Next

        For i As Int16 = 1 To Nblocks
            ' The two values passed only prefill the first two cells of each row; ConLoad
            ' overwrites every cell afterwards.
            DataGridViewMatrix.Rows.Add(Str(i), Str(i).Trim)
        Next


        For i As Int16 = 0 To Nblocks - 1
            ' Sorting is off so that a header click never reorders rows away from the array
            ' indices they stand for.
            DataGridViewMatrix.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        For i As Int16 = 1 To Nblocks
            DataGridViewMatrix.Rows(i - 1).HeaderCell.Value = Str(i).Trim
            DataGridViewMatrix.Columns(i - 1).Width = 28
            DataGridViewMatrix.Rows(i - 1).Height = 21
        Next

    End Sub

    ''' <summary>
    ''' FormLoading is raised around ConLoad so that refilling every cell is not written back
    ''' through CellValueChanged and ConUpdate. The unit cost and cost handlers below follow the
    ''' same pattern with ConType 2 and 3.
    ''' </summary>
    Private Sub OptionFlow_Click(sender As Object, e As EventArgs) Handles OptionFlow.Click
        FormLoading = True
        ConType = 1
        ConLoad()
        LabelIncrementTip.Text = "Flow Matrix on display: Left-click a matrix " &
            "cell to inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off"
        PictureBanner.Image = PictureFlowMatrix.Image
        ConTip = "F("
        MatrixType = "Flow"
        FormLoading = False
    End Sub

    Private Sub OptionUnitCost_Click(sender As Object, e As EventArgs) Handles OptionUnitCost.Click
        FormLoading = True
        ConType = 2
        ConLoad()
        LabelIncrementTip.Text = "Unit Cost Matrix on display: Left-click a matrix cell to " &
            "inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off"
        PictureBanner.Image = PictureUnitCostMatrix.Image
        ConTip = "U("
        MatrixType = "Unit Cost"
        FormLoading = False
    End Sub

    Private Sub OptionCost_Click(sender As Object, e As EventArgs) Handles OptionCost.Click
        FormLoading = True
        ConType = 3
        ConLoad()
        LabelIncrementTip.Text = "Cost Matrix on display: Left-click a matrix cell " &
            "to inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."
        PictureBanner.Image = PictureCostMatrix.Image
        ConTip = "C("
        MatrixType = "Cost"
        FormLoading = False
    End Sub


    ''' <summary>
    ''' The import option handlers only switch the banner to a picture of the chosen file layout;
    ''' ButtonImport reads the option state itself.
    ''' </summary>
    Private Sub OptionImportFullMatrix_Click(sender As Object, e As EventArgs) Handles OptionImportFullMatrix.Click
        PictureBanner.Image = PictureFullMatrix.Image

    End Sub

    Private Sub OptionImportUpperTriangle_Click(sender As Object, e As EventArgs) Handles OptionImportUpperTriangle.Click
        PictureBanner.Image = PictureUpperTriangle.Image
    End Sub

    Private Sub OptionImportLowerTriangle_Click(sender As Object, e As EventArgs) Handles OptionImportLowerTriangle.Click
        PictureBanner.Image = PictureLowerTriangle.Image
    End Sub

    Private Sub OptionImportElementByElement_Click(sender As Object, e As EventArgs) Handles OptionImportElementByElement.Click
        PictureBanner.Image = PictureElementByElement.Image
    End Sub

    ''' <summary>
    ''' IToolT flips on every click. CheckAutoIncrement starts checked with IToolT 0, so the increment box is
    ''' enabled while auto-increment is on.
    ''' </summary>
    Private Sub CheckAutoIncrement_Click(sender As Object, e As EventArgs) Handles CheckAutoIncrement.Click
        IToolT = 1 - IToolT
        If IToolT = 1 Then ConnIncr.Enabled = False
        If IToolT = 0 Then ConnIncr.Enabled = True
    End Sub

    ''' <summary>
    ''' The step is read with Val on every click, so text that ValidateNumeric rejects becomes 0 and
    ''' clicks then change nothing.
    ''' </summary>
    Private Sub ConnIncr_TextChanged(sender As Object, e As EventArgs) Handles ConnIncr.TextChanged
        If ValidateNumeric(ConnIncr.Text) = False Then ConnIncr.Text = "0"
    End Sub

    ''' <summary>
    ''' Restores the banner for the matrix type on display after it was switched to an import
    ''' picture.
    ''' </summary>
    Private Sub GroupBoxGrid_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupBoxGrid.MouseMove
        If FormLoading Then Exit Sub

        If OptionFlow.Checked = True Then
            PictureBanner.Image = PictureFlowMatrix.Image
        End If
        If OptionUnitCost.Checked = True Then
            PictureBanner.Image = PictureUnitCostMatrix.Image
        End If
        If OptionCost.Checked = True Then
            PictureBanner.Image = PictureCostMatrix.Image
        End If
    End Sub

    ''' <summary>
    ''' ConSym is shared state read here on load and by the mouse-down and mouse-leave highlighting,
    ''' while the edit handlers test CheckSymmetry.Checked directly.
    ''' </summary>
    Private Sub CheckSymmetry_CheckedChanged(sender As Object, e As EventArgs) Handles CheckSymmetry.CheckedChanged

        If CheckSymmetry.Checked = True Then
            ConSym = True
        Else
            ConSym = False
        End If

    End Sub


    ''' <summary>
    ''' Writes V into the array chosen by ConType at 1-based IRow, JCol, then derives the third
    ''' matrix so that cost stays flow times unit cost. Example: with flow 4 and unit 2.5 at (2,3),
    ''' setting flow to 6 makes cost 15; setting cost to 20 instead makes flow 20 / 2.5 = 8. Indices
    ''' above Nblocks are dropped, which covers import lines longer than the matrix.
    ''' </summary>
    Private Sub ConUpdate(IRow As Integer, JCol As Integer, V As Single)
        If IRow > Nblocks Or JCol > Nblocks Then Exit Sub

        ChangesOccurredInThisForm = True

        Select Case ConType
            Case 1
                MatrixFlow(IRow, JCol) = V

                MatrixCost(IRow, JCol) = MatrixFlow(IRow, JCol) * MatrixUnit(IRow, JCol)
            Case 2
                MatrixUnit(IRow, JCol) = V

                MatrixCost(IRow, JCol) = MatrixFlow(IRow, JCol) * MatrixUnit(IRow, JCol)
            Case 3
                MatrixCost(IRow, JCol) = V

                ' Cost input keeps unit cost fixed and solves for flow.
                MatrixFlow(IRow, JCol) = MatrixCost(IRow, JCol) / MatrixUnit(IRow, JCol)
        End Select
    End Sub

    ''' <summary>
    ''' row holds the current column index and Col the current row index, so Item(Col, row)
    ''' addresses the transposed cell. Writing there raises CellValueChanged, which stores the
    ''' mirrored value in the array too. Example: editing grid row 1, column 4 copies the value to
    ''' row 4, column 1.
    ''' </summary>
    Private Sub DataGridViewMatrix_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewMatrix.CellEndEdit

        Dim row As Integer = DataGridViewMatrix.CurrentCell.ColumnIndex
        Dim Col As Integer = DataGridViewMatrix.CurrentCell.RowIndex
        Dim v As Single = Val(DataGridViewMatrix.CurrentCell.Value)

        Dim cellS As DataGridViewCell = DataGridViewMatrix.CurrentCell

        If CheckSymmetry.Checked = True Then
            cellS = DataGridViewMatrix.Item(Col, row)
            cellS.Value = Str(v)
        End If

        DataGridViewMatrix.InvalidateCell(cellS)
    End Sub


    ''' <summary>
    ''' Header clicks give an index of -1 and are ignored. The cell and, with ConSym, its mirror are
    ''' tinted until the pointer leaves.
    ''' </summary>
    Private Sub DataGridViewMatrix_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewMatrix.CellMouseDown
        Dim I, J As Integer

        I = e.RowIndex
        J = e.ColumnIndex

        If I < 0 Or J < 0 Then Exit Sub

        MouseDownOK = True

        ' From now on a click or keystroke no longer opens the editor by itself; mouse-up and
        ' KeyUp call BeginEdit when typing is wanted.
        DataGridViewMatrix.EditMode = DataGridViewEditMode.EditProgrammatically

        Dim cell As DataGridViewCell = DataGridViewMatrix.Rows(e.RowIndex).Cells(e.ColumnIndex)
        cell.Style.BackColor = Color.LightSkyBlue
        If ConSym = True Then
            Dim celP As DataGridViewCell = DataGridViewMatrix.Rows(J).Cells(I)
            celP.Style.BackColor = Color.LightSkyBlue
        End If
    End Sub

    ''' <summary>
    ''' Clears the tint set on mouse-down once the pointer leaves the pressed cell, including the
    ''' mirror when ConSym is on.
    ''' </summary>
    Private Sub DataGridViewMatrix_CellMouseLeave(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewMatrix.CellMouseLeave
        If FormLoading Then Exit Sub

        If MouseDownOK = False Then Exit Sub
        Dim I, J As Integer

        I = e.RowIndex
        J = e.ColumnIndex

        If I < 0 Or J < 0 Then Exit Sub
        Dim cell As DataGridViewCell = DataGridViewMatrix.Rows(e.RowIndex).Cells(e.ColumnIndex)
        cell.Style.BackColor = DataGridViewMatrix.BackgroundColor
        cell.Selected = False

        If ConSym = True Then
            Dim celP As DataGridViewCell = DataGridViewMatrix.Rows(J).Cells(I)
            celP.Style.BackColor = DataGridViewMatrix.BackgroundColor
        End If

        MouseDownOK = False

    End Sub

    ''' <summary>
    ''' Shows the hovered cell in 1-based form: the pointer on row index 2, column index 6 of the
    ''' cost matrix gives the label C(3,7).
    ''' </summary>
    Private Sub DataGridViewMatrix_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewMatrix.CellMouseMove
        Dim I, J As Integer
        I = e.RowIndex
        J = e.ColumnIndex
        Dim sRow, sCol As String
        Dim Conlab As String

        If I < 0 Or J < 0 Then Exit Sub
        ' The Integer is turned into its digit text on assignment to the String.
        sRow = e.RowIndex + 1
        sCol = e.ColumnIndex + 1

        Conlab = ConTip + sRow + "," + sCol + ")"

        LabelIncrementTip.Text = MatrixType & " Matrix on display: Current cell: " & Conlab &
            ". Left-click a matrix cell to inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."

    End Sub

    ''' <summary>
    ''' A click on a diagonal cell only shows a message. Otherwise, with auto-increment on, the left
    ''' button adds the ConnIncr step and any other button subtracts it; with it off, the cell is
    ''' opened for typing instead. Each assignment to cell.Value raises CellValueChanged, which
    ''' stores the value through ConUpdate.
    ''' </summary>
    Private Sub DataGridViewMatrix_CellMouseUp(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewMatrix.CellMouseUp

        Dim I, J As Integer

        I = e.RowIndex
        J = e.ColumnIndex

        If I < 0 Or J < 0 Then Exit Sub

        Dim cell As DataGridViewCell = DataGridViewMatrix.CurrentCell

        ' Both flags start False, so the first mouse-up on a cell after the form opens already
        ' changes the value.
        If RowHeaderClicked = True Or ColumnHeaderClicked = True Then
            RowHeaderClicked = False
            ColumnHeaderClicked = False
        Else

            Dim Row As Integer = DataGridViewMatrix.CurrentCell.ColumnIndex
            Dim Col As Integer = DataGridViewMatrix.CurrentCell.RowIndex


            If e.ColumnIndex = e.RowIndex Then
                MsgBox("The diagonal element of the matrix is always zero." & vbLf _
                        & " No flow may exist from a module to itself.")
            Else

                If Col <> Row Then 'You cannot touch the diagonal element
                    If CheckAutoIncrement.Checked Then
                        If e.Button = MouseButtons.Left Then
                            cell.Value = Val(cell.Value) + Val(ConnIncr.Text)
                        Else 'another button is clicked
                            cell.Value = Val(cell.Value) - Val(ConnIncr.Text)
                            ' Example: a unit cost of 3 with step 5, decremented, gives -2 and is
                            ' reset to 1, so this path keeps unit cost above zero.
                            If OptionUnitCost.Checked Then  'the value of Unit Cost cannot be negative or zero.
                                If Val(cell.Value) <= 0 Then cell.Value = 1
                            End If
                        End If
                        Dim v As Single = Val(DataGridViewMatrix.CurrentCell.Value)

                        Dim cellS As DataGridViewCell = DataGridViewMatrix.CurrentCell

                        ' Uses the same transposed addressing as CellEndEdit; the write to the
                        ' mirror is stored through CellValueChanged.
                        If CheckSymmetry.Checked = True Then
                            cellS = DataGridViewMatrix.Item(Col, Row)
                            cellS.Value = Str(v)
                        End If

                    Else

                        DataGridViewMatrix.BeginEdit(True)

                    End If  ' end of if CheckAutoIncrement.Checked Then
                End If ' end of  If Col <> Row Then

                DataGridViewMatrix.Refresh()
            End If 'Msgbox

        End If  'the rowheader or  the columnheader is clicked
    End Sub

    ''' <summary>
    ''' Grows every row and column by one pixel per click; the zoom-out handler below shrinks them
    ''' by one.
    ''' </summary>
    Private Sub PictureBoxZoomIn_Click(sender As Object, e As EventArgs) Handles PictureBoxZoomIn.Click, LabelZoomIn.Click
        Dim M, N As Integer
        M = DataGridViewMatrix.Rows.Count
        For I = 1 To M
            DataGridViewMatrix.Rows(I - 1).Height = DataGridViewMatrix.Rows(I - 1).Height + 1
        Next
        N = DataGridViewMatrix.Columns.Count
        For I = 1 To N
            DataGridViewMatrix.Columns(I - 1).Width = DataGridViewMatrix.Columns(I - 1).Width + 1
        Next
    End Sub


    Private Sub PictureBoxZoomOut_Click(sender As Object, e As EventArgs) Handles PictureBoxZoomOut.Click, LabelZoomOut.Click
        Dim M, N As Integer
        M = DataGridViewMatrix.Rows.Count
        For I = 1 To M
            DataGridViewMatrix.Rows(I - 1).Height = DataGridViewMatrix.Rows(I - 1).Height - 1
        Next
        N = DataGridViewMatrix.Columns.Count
        For I = 1 To N
            DataGridViewMatrix.Columns(I - 1).Width = DataGridViewMatrix.Columns(I - 1).Width - 1
        Next

    End Sub

    ''' <summary>
    ''' Grid indices are 0-based and the arrays 1-based, hence the +1. Val reads the cell's value,
    ''' so text with no leading number gives 0.
    ''' </summary>
    Private Sub DataGridViewMatrix_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewMatrix.CellValueChanged
        If FormLoading Then Exit Sub

        ChangesOccurredInThisForm = True
        Dim Row As Integer = e.RowIndex + 1
        Dim Col As Integer = e.ColumnIndex + 1
        Dim v As Single = Val(DataGridViewMatrix.Item(e.ColumnIndex, e.RowIndex).Value)

        ConUpdate(Row, Col, v)
    End Sub

    ''' <summary>
    ''' Copies the array for the checked matrix type into the grid: array element (I, J) goes to
    ''' grid row I - 1, column J - 1, and the diagonal is shown as 0 whatever the array holds.
    ''' Callers set FormLoading first, except the import; without it each assignment is also written
    ''' back through CellValueChanged.
    ''' </summary>
    Private Sub ConLoad() 'loads the data for the current matrix type
        Dim CelZ As DataGridViewCell
        Dim Col, Row As Integer
        Dim VV As Single
        For I As Int16 = 1 To Nblocks
            For J As Int16 = 1 To Nblocks
                Col = J - 1 '.Cells, starts from Zero based index
                Row = I - 1 '.Cells, starts from Zero based index
                CelZ = DataGridViewMatrix.Item(Col, Row)
                If I <> J Then
                    If OptionFlow.Checked = True Then
                        VV = MatrixFlow(I, J)
                        CelZ.Value = VV
                    End If
                    If OptionUnitCost.Checked = True Then
                        VV = MatrixUnit(I, J)
                        CelZ.Value = VV
                    End If
                    If OptionCost.Checked = True Then
                        VV = MatrixCost(I, J)
                        CelZ.Value = VV
                    End If
                Else
                    CelZ.Value = 0
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Reads a CSV file line by line and writes each value through ConUpdate, so it lands in the
    ''' matrix on display and the derived matrix follows; ConLoad then refreshes the grid. K counts
    ''' the lines read, 1 for the first line. Reading stops early, with no message, when a triangle
    ''' line has the wrong number of values.
    ''' </summary>
    Private Sub ButtonImport_Click(sender As Object, e As EventArgs) Handles ButtonImport.Click
        Dim I As Integer
        Dim J As Integer
        Dim K As Integer
        Dim CelZ As DataGridViewCell
        Dim VV As Single
        Dim filenamei As String
        Dim Data As String = " "
        Dim InputLine As String = " "
        Dim T As String
        Dim MaxColNumber As Integer
        Dim NoImportFile As Boolean = False

        OpenFileDialog1.Filter = "Matrix Import File(*.CSV) |*.CSV"
        OpenFileDialog1.FileName = "*.CSV"
        OpenFileDialog1.ShowDialog()

        ' An unchanged "*.CSV" name means no file was picked; Dir returns an empty string when the
        ' path does not exist.
        If OpenFileDialog1.FileName = "" Or OpenFileDialog1.FileName = "*.CSV" Or Dir(OpenFileDialog1.FileName, vbDirectory) = "" Then
            NoImportFile = True
            Exit Sub
        End If

        K = 0

        filenamei = OpenFileDialog1.FileName

        ' File number 1 is closed first in case an earlier read left it open, so FileOpen can
        ' reuse it.
        FileClose(1)

        Try
            FileOpen(1, filenamei, OpenMode.Input, OpenAccess.Default)

        Catch
            MsgBox("The system cannot access the file:  " + vbLf _
        + filenamei + vbLf + "It may be open in another application.")
            Exit Sub
        End Try

        Dim TempArray As ArrayList

        ' Finally closes the file, so a line that fails to read or parse does not leave it open.
        Try
        Do Until EOF(1)

            InputLine = LineInput(1)

            ' Every character other than a digit, comma or period becomes a space, so signs are
            ' lost: "-3.5" is read as 3.5. Val ignores the blanks left behind.
            Data = System.Text.RegularExpressions.Regex.Replace(InputLine, "[^\d,.]", " ")
            TempArray = New ArrayList()
            TempArray.AddRange(Data.Split(","c))

            ' MaxColNumber, one more than CharCount's result for commas, is taken as the number of
            ' values on the line.
            MaxColNumber = CharCount(Data, ",", False) + 1

            K = K + 1
            ' Full matrix: line K is row K, value J goes to column J and the diagonal is forced to
            ' 0. ConUpdate drops values past Nblocks, and after Nblocks lines the loop ends with a
            ' message.
            If OptionImportFullMatrix.Checked Then
                For J = 1 To MaxColNumber
                    VV = Val(TempArray(J - 1))
                    If K = J Then VV = 0.0
                    ConUpdate(K, J, VV)
                Next
                If K = Nblocks Then
                    MsgBox("Full matrix with " & K & " rows has been imported.")
                    Exit Do
                End If
            End If

            ' Upper triangle: line K must hold Nblocks - K values for columns K + 1 to Nblocks,
            ' each copied to the mirror too. With Nblocks 4 the lines hold 3, 2 and 1 values; a
            ' fourth line, or any line with the wrong count, ends the import.
            If OptionImportUpperTriangle.Checked Then
                Dim MaxRowNumber As Integer
                MaxRowNumber = Nblocks - K
                If MaxColNumber <> MaxRowNumber Then
                    Exit Do
                End If
                For J = 1 To MaxRowNumber
                    VV = Val(TempArray(J - 1))
                    ConUpdate(K, J + K, VV)
                    ConUpdate(J + K, K, VV)
                Next
            End If

            If OptionImportLowerTriangle.Checked Then
                If MaxColNumber <> K Or K > Nblocks - 1 Then
                    Exit Do
                End If
                For J = 1 To MaxColNumber
                    VV = Val(TempArray(J - 1))
                    ConUpdate(K + 1, J, VV)
                    ConUpdate(J, K + 1, VV)
                Next
            End If

            ' Each line is "i,j,value". A line with fewer than three fields, such as a blank last
            ' line, is passed over. A diagonal element is stored as 0.
            If OptionImportElementByElement.Checked Then

                Dim EI, EJ As Integer

                If TempArray.Count < 3 Then Continue Do

                EI = Val(TempArray(0))
                EJ = Val(TempArray(1))
                VV = Val(TempArray(2))

                If EI = EJ Then VV = 0.0

                ConUpdate(EI, EJ, VV)
                If CheckSymmetry.Checked Then 'Not possible to link the input element to the mouse pointer position.
                    ConUpdate(EJ, EI, VV)
                End If

            End If

        Loop
        Finally
            FileClose(1)
        End Try
        ' FormLoading is False here, so refilling the grid also passes every shown value through
        ' CellValueChanged and ConUpdate once more.
        ConLoad()
    End Sub
    Private Sub LabelIncrementTip_Click(sender As Object, e As EventArgs) Handles LabelIncrementTip.Click

    End Sub

    ''' <summary>
    ''' After a cell has been clicked, EditMode is EditProgrammatically, so arrow and Tab keys that
    ''' land on an off-diagonal cell open it for typing here. After any key, with symmetry checked,
    ''' the current cell's value is copied to its transposed cell, as in CellEndEdit.
    ''' </summary>
    Private Sub DataGridViewMatrix_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridViewMatrix.KeyUp
        If FormLoading Then Exit Sub

        Dim cell As DataGridViewCell = DataGridViewMatrix.CurrentCell

        Dim Row As Integer = DataGridViewMatrix.CurrentCell.ColumnIndex
        Dim Col As Integer = DataGridViewMatrix.CurrentCell.RowIndex

        Dim v As Single = Val(cell.Value)
        If (e.KeyData = Keys.Down Or e.KeyData = Keys.Up _
                  Or e.KeyData = Keys.Right Or e.KeyData = Keys.Left Or e.KeyData = Keys.Tab) _
                      And Row <> Col Then
            DataGridViewMatrix.BeginEdit(True)
        End If

        Dim cellS As DataGridViewCell = DataGridViewMatrix.CurrentCell
        If CheckSymmetry.Checked = True Then
            cellS = DataGridViewMatrix.Item(Col, Row)
            cellS.Value = Str(v)
        End If
    End Sub

    ''' <summary>
    ''' Runs before an edited cell commits; text that ValidateNumeric rejects is replaced in the
    ''' editor, so it is committed as 0.
    ''' </summary>
    Private Sub DataGridViewMatrix_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles DataGridViewMatrix.CellValidating

        Dim cell As DataGridViewCell = DataGridViewMatrix(e.ColumnIndex, e.RowIndex)
        Dim ctr As Control = DataGridViewMatrix.EditingControl

        If cell.IsInEditMode Then
            If Not ValidateNumeric(ctr.Text) Then
                ctr.Text = "0"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Hovering over the type box, the banner or the form background resets the tip label, dropping
    ''' the cell position shown by CellMouseMove.
    ''' </summary>
    Private Sub GroupBox1MatrixType_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupBox1MatrixType.MouseMove
        If OptionFlow.Checked = True Then
            LabelIncrementTip.Text = "Flow Matrix on display: Left-click a matrix " &
            "cell to inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."
            PictureBanner.Image = PictureFlowMatrix.Image
        End If
        If OptionUnitCost.Checked = True Then
            LabelIncrementTip.Text = "Unit Cost Matrix on display: Left-click a matrix cell to " &
            "inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."
            PictureBanner.Image = PictureUnitCostMatrix.Image
        End If
        If OptionCost.Checked = True Then
            LabelIncrementTip.Text = "Cost Matrix on display: Left-click a matrix cell to inecrement " &
            "it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."
            PictureBanner.Image = PictureCostMatrix.Image
        End If
    End Sub

    ''' <summary>
    ''' Shows the picture of the import layout currently chosen.
    ''' </summary>
    Private Sub GroupBox3Import_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupBox3Import.MouseMove
        If OptionImportFullMatrix.Checked = True Then PictureBanner.Image = PictureFullMatrix.Image
        If OptionImportUpperTriangle.Checked = True Then PictureBanner.Image = PictureUpperTriangle.Image
        If OptionImportLowerTriangle.Checked = True Then PictureBanner.Image = PictureLowerTriangle.Image
        If OptionImportElementByElement.Checked = True Then PictureBanner.Image = PictureElementByElement.Image
    End Sub

    Private Sub GroupBoxBanner_MouseMove(sender As Object, e As MouseEventArgs) Handles GroupBoxBanner.MouseMove
        If OptionFlow.Checked = True Then LabelIncrementTip.Text = "Flow Matrix on display: Left-click a matrix " &
            "cell to inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."
        If OptionUnitCost.Checked = True Then LabelIncrementTip.Text = "Unit Cost Matrix on display: Left-click a matrix cell to " &
            "inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."
        If OptionCost.Checked = True Then LabelIncrementTip.Text = "Cost Matrix on display: Left-click a matrix cell to inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."
    End Sub

    Private Sub VIPMatrix_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If OptionFlow.Checked = True Then LabelIncrementTip.Text = "Flow Matrix on display: Left-click a matrix " &
           "cell to inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."
        If OptionUnitCost.Checked = True Then LabelIncrementTip.Text = "Unit Cost Matrix on display: Left-click a matrix cell to " &
            "inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."
        If OptionCost.Checked = True Then LabelIncrementTip.Text = "Cost Matrix on display: Left-click a matrix cell " &
            "to inecrement it and right-click to decrement it. To enter a value manually, turn ""Cell Auto Increment"" off."
    End Sub

End Class
