''' <summary>
''' Edits the four paddings of each paddable module (hard, orientation fixed) in a table. The
''' values reach BlocksPadding and PaddingPresent only when the user saves on close.
''' </summary>
Public Class VIPModulePadding
    ''' <summary>
    ''' Columns: module id, length, width (read only), then padding on the right, top, left and
    ''' bottom, which are BlocksPadding columns 1 to 4 as GetULCBRC reads them.
    ''' </summary>
    Dim TablePadding As New DataTable
    ''' <summary>
    ''' While True, CellValueChanged ignores the cell writes made when filling the table.
    ''' </summary>
    Dim FormLoading As Boolean = True
    Dim ChangesOccurredInThisForm As Boolean = False

    Private Sub VIPModulePadding_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Commits a cell still being typed in, so its change counts.
        DataGridViewPadding.EndEdit()
        If ChangesOccurredInThisForm = True Then
            Dim Response As String
            ' Style 3 is Yes/No/Cancel. Cancel keeps the form open; only Yes copies the changes.
            Response = MsgBox("Save changes to Module Padding?", 3)
            If Response = vbCancel Then
                e.Cancel = True
                Exit Sub
            End If
            If Response = vbYes Then FinalizeChanges()
        End If
        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelHeadingHome.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelHeadingHome.ForeColor = Color.Yellow
        ChangesOccurredInThisForm = False
        Me.Dispose()
    End Sub

    Private Sub VIPModulePadding_Load(sender As Object, e As EventArgs) Handles Me.Load
        FormLoading = True
        For Each Heading As String In New String() {"ID", "Length", "Width", "Right", "Top", "Left", "Bottom"}
            TablePadding.Columns.Add(Heading, GetType(String))
        Next
        DataGridViewPadding.DataSource = TablePadding.DefaultView
        DataGridViewPadding.AllowUserToOrderColumns = False
        NPaddable = 0
        For I As Integer = 1 To Nblocks
            If BlocksDat(I, 16) = 0.0 And BlocksDat(I, 13) = 0.0 Then
                NPaddable = NPaddable + 1
                TablePadding.Rows.Add(CStr(I), Trim(Str(BlocksDat(I, 3))), Trim(Str(BlocksDat(I, 4))), _
                    Trim(Str(BlocksPadding(I, 1))), Trim(Str(BlocksPadding(I, 2))), _
                    Trim(Str(BlocksPadding(I, 3))), Trim(Str(BlocksPadding(I, 4))))
            End If
        Next I
        For Each Column As DataGridViewColumn In DataGridViewPadding.Columns
            Column.Width = 75
            Column.SortMode = DataGridViewColumnSortMode.NotSortable
            ' ID, length and width are shown only; they are edited in the main grid.
            Column.ReadOnly = Column.Index < 3
        Next
        FormLoading = False
        If NPaddable = 0 Then
            MsgBox("Padding can be applied only to hard modules that don't flip." & vbLf & _
                   "No such modules exist.")
            ' Closing is posted, because a form cannot close while it is still being shown.
            Me.BeginInvoke(New MethodInvoker(AddressOf Me.Close))
        End If
    End Sub

    Private Sub DataGridViewPadding_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewPadding.CellValueChanged
        If FormLoading = True Or e.RowIndex < 0 Or e.ColumnIndex < 3 Then Exit Sub
        ChangesOccurredInThisForm = True
        Dim Cell As DataGridViewCell = DataGridViewPadding(e.ColumnIndex, e.RowIndex)
        Dim S As String = Trim(Cell.Value & "")
        If Not IsNumeric(S) OrElse Val(S) < 0 Then
            Dim ID As Integer = CInt(DataGridViewPadding(0, e.RowIndex).Value)
            MsgBox("Put a non-negative numeric value for padding of module" & Str(ID))
            ' Restores the saved value; this raises the handler again with a valid value.
            Cell.Value = Trim(Str(BlocksPadding(ID, e.ColumnIndex - 2)))
        End If
    End Sub

    Private Sub DataGridViewPadding_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewPadding.CellMouseMove
        If e.ColumnIndex = 0 Then LabelDatagridviewTips.Text = "Module ID of hard modules that don't flip."
        If e.ColumnIndex = 1 Then LabelDatagridviewTips.Text = "Module Length (dimension along x-axis)"
        If e.ColumnIndex = 2 Then LabelDatagridviewTips.Text = "Module Width (dimension along y-axis)"
        If e.ColumnIndex = 3 Then LabelDatagridviewTips.Text = "Padding on the right side of the module."
        If e.ColumnIndex = 4 Then LabelDatagridviewTips.Text = "Padding on the top side of the module."
        If e.ColumnIndex = 5 Then LabelDatagridviewTips.Text = "Padding on the left side of the module."
        If e.ColumnIndex = 6 Then LabelDatagridviewTips.Text = "Padding on the bottom side of the module."
    End Sub

    ''' <summary>
    ''' Copies the paddings back to BlocksPadding. PaddingPresent is True when any module has a
    ''' positive padding, which is what save and the input file test.
    ''' </summary>
    Private Sub FinalizeChanges()
        Dim ID As Integer
        For IRow As Integer = 0 To DataGridViewPadding.Rows.Count - 1
            ID = CInt(DataGridViewPadding(0, IRow).Value)
            For K As Integer = 1 To 4
                BlocksPadding(ID, K) = CSng(Val(DataGridViewPadding(K + 2, IRow).Value))
            Next K
        Next IRow
        PaddingPresent = False
        For I As Integer = 1 To Nblocks
            For K As Integer = 1 To 4
                If BlocksPadding(I, K) > 0 Then PaddingPresent = True
            Next K
        Next I
        ProjectSaved = False
    End Sub

End Class
