''' <summary>
''' Edits the upper bounds on the distance between pairs of modules in a table. The pairs reach
''' RalbeVoNBounds, RalbeVoBoundPair and RalbeVoBoundValue only when the user saves on close.
''' </summary>
Public Class VIPDistance
    ''' <summary>
    ''' Columns: module i, module j, upper bound, all kept as text as typed.
    ''' </summary>
    Dim TableDistance As New DataTable
    ''' <summary>
    ''' While True, CellValueChanged ignores the cell writes made when filling the table.
    ''' </summary>
    Dim FormLoading As Boolean = True
    Dim ChangesOccurredInThisForm As Boolean = False

    Private Sub VIPDistance_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Commits a cell still being typed in, so its change counts.
        DataGridViewDistance.EndEdit()
        If ChangesOccurredInThisForm = True Then
            Dim Response As String
            ' Style 3 is Yes/No/Cancel. Cancel, or Yes with a row in error, keeps the form open.
            Response = MsgBox("Save changes to Distance Bounds?", 3)
            If Response = vbCancel Then
                e.Cancel = True
                Exit Sub
            End If
            If Response = vbYes AndAlso Not FinalizeChanges() Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelHeadingHome.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelHeadingHome.ForeColor = Color.Yellow
        ChangesOccurredInThisForm = False
        Me.Dispose()
    End Sub

    Private Sub VIPDistance_Load(sender As Object, e As EventArgs) Handles Me.Load
        FormLoading = True
        TableDistance.Columns.Add("Module i", GetType(String))
        TableDistance.Columns.Add("Module j", GetType(String))
        TableDistance.Columns.Add("Upper Bound", GetType(String))
        DataGridViewDistance.DataSource = TableDistance.DefaultView
        DataGridViewDistance.AllowUserToOrderColumns = False
        For K As Integer = 1 To RalbeVoNBounds
            TableDistance.Rows.Add(CStr(RalbeVoBoundPair(K, 1)), CStr(RalbeVoBoundPair(K, 2)), Trim(Str(RalbeVoBoundValue(K))))
        Next K
        For Each Column As DataGridViewColumn In DataGridViewDistance.Columns
            Column.Width = 140
            Column.SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        FormLoading = False
    End Sub

    ''' <summary>
    ''' Returns the message for a bad entry in column Col of grid row IRow, or "" when it is
    ''' acceptable. An empty entry is accepted only while editing, when Complete is False.
    ''' </summary>
    Private Function EntryError(IRow As Integer, Col As Integer, Complete As Boolean) As String
        Dim S As String = Trim(DataGridViewDistance(Col, IRow).Value & "")
        If S = "" Then
            If Complete Then Return "Enter module i, module j and the upper bound."
            Return ""
        End If
        If Col = 2 Then
            If Not IsNumeric(S) OrElse Val(S) <= 0 Then Return "Put a positive numeric value for the upper bound on distance."
            Return ""
        End If
        If Not IsNumeric(S) OrElse Val(S) <> Int(Val(S)) OrElse Val(S) < 1 OrElse Val(S) > Nblocks Then
            Return "Module " & S & " does not exist. Enter a module number from 1 to" & Str(Nblocks) & "."
        End If
        ' Column 1 - Col is the other module of the pair.
        If Val(DataGridViewDistance(1 - Col, IRow).Value & "") = Val(S) Then Return "Modules i and j must be different."
        Return ""
    End Function

    Private Sub DataGridViewDistance_CellValueChanged(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewDistance.CellValueChanged
        If FormLoading = True Or e.RowIndex < 0 Then Exit Sub
        ChangesOccurredInThisForm = True
        Dim Message As String = EntryError(e.RowIndex, e.ColumnIndex, False)
        If Message <> "" Then
            MsgBox(Message)
            ' Clearing the refused entry raises this handler again with an empty, accepted value.
            DataGridViewDistance(e.ColumnIndex, e.RowIndex).Value = ""
        End If
    End Sub

    Private Sub DataGridViewDistance_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewDistance.CellMouseMove
        If e.ColumnIndex = 0 Then LabelDatagridviewTips.Text = "Module i: number of the first module of the pair."
        If e.ColumnIndex = 1 Then LabelDatagridviewTips.Text = "Module j: number of the second module of the pair."
        If e.ColumnIndex = 2 Then LabelDatagridviewTips.Text = "Upper bound on the distance between modules i and j."
    End Sub

    Private Sub buttonAdd_MouseMove(sender As Object, e As MouseEventArgs) Handles buttonAdd.MouseMove
        LabelDatagridviewTips.Text = "Add a row for a new pair of modules."
    End Sub

    Private Sub buttonDelete_MouseMove(sender As Object, e As MouseEventArgs) Handles buttonDelete.MouseMove
        LabelDatagridviewTips.Text = "Delete the pair in the selected row."
    End Sub

    Private Sub buttonAdd_Click(sender As Object, e As EventArgs) Handles buttonAdd.Click
        ' The arrays hold pairs 1 to 501, the count the project loader accepts.
        If DataGridViewDistance.Rows.Count >= RalbeVoBoundValue.GetUpperBound(0) Then
            MsgBox("At most" & Str(RalbeVoBoundValue.GetUpperBound(0)) & " distance bounds can be specified.")
            Exit Sub
        End If
        TableDistance.Rows.Add()
        ChangesOccurredInThisForm = True
    End Sub

    Private Sub buttonDelete_Click(sender As Object, e As EventArgs) Handles buttonDelete.Click
        If DataGridViewDistance.CurrentRow Is Nothing Then Exit Sub
        CType(DataGridViewDistance.CurrentRow.DataBoundItem, DataRowView).Delete()
        ChangesOccurredInThisForm = True
    End Sub

    ''' <summary>
    ''' Checks every row and, when all are complete and valid, copies them to the bound globals in
    ''' grid order. Returns False, after saying which row is wrong, otherwise.
    ''' </summary>
    Private Function FinalizeChanges() As Boolean
        Dim Message As String
        For IRow As Integer = 0 To DataGridViewDistance.Rows.Count - 1
            For Col As Integer = 0 To 2
                Message = EntryError(IRow, Col, True)
                If Message <> "" Then
                    MsgBox("Row" & Str(IRow + 1) & ": " & Message)
                    Return False
                End If
            Next Col
        Next IRow
        RalbeVoNBounds = DataGridViewDistance.Rows.Count
        For K As Integer = 1 To RalbeVoNBounds
            RalbeVoBoundPair(K, 1) = CInt(Val(DataGridViewDistance(0, K - 1).Value))
            RalbeVoBoundPair(K, 2) = CInt(Val(DataGridViewDistance(1, K - 1).Value))
            RalbeVoBoundValue(K) = CSng(Val(DataGridViewDistance(2, K - 1).Value))
        Next K
        ProjectSaved = False
        Return True
    End Function

End Class
