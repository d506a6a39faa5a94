Public Class VIPImportLayout

    Private Sub ButtonBrowse_Click(sender As Object, e As EventArgs) Handles ButtonBrowse.Click
        OpenFileDialog1.Filter = "Layout Export(*.CSV) |*.CSV"
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then textLayoutFile.Text = OpenFileDialog1.FileName
    End Sub

    ''' <summary>
    ''' Reads the file Export of VIPOptimalOutput writes: a header line, then "id, x and y of the
    ''' lower-left corner, length, width" per module up to the first line with fewer fields. All
    ''' rows are checked before anything is stored, so a file naming an id outside 1 to Nblocks
    ''' changes nothing. The centre is the lower-left corner plus half the size.
    ''' </summary>
    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        Dim Lines() As String, F() As String
        Dim Rows As New List(Of String())
        Try
            Lines = IO.File.ReadAllLines(textLayoutFile.Text)
        Catch
            MsgBox("The system cannot access the file:  " + vbLf + textLayoutFile.Text)
            Exit Sub
        End Try
        For K = 1 To Lines.Length - 1
            F = Lines(K).Split(","c)
            If F.Length < 5 Then Exit For
            If Val(F(0)) < 1 Or Val(F(0)) > Nblocks Or Val(F(0)) <> Int(Val(F(0))) Then Rows.Clear() : Exit For
            Rows.Add(F)
        Next
        If Rows.Count = 0 Then
            MsgBox("Unable to import the layout: the module IDs in the file do not fit the " & Nblocks & " modules of this project.")
            Exit Sub
        End If
        For Each F In Rows
            XYdim(Val(F(0)), 1) = Val(F(3))
            XYdim(Val(F(0)), 2) = Val(F(4))
            XYcen(Val(F(0)), 1) = Val(F(1)) + Val(F(3)) / 2
            XYcen(Val(F(0)), 2) = Val(F(2)) + Val(F(4)) / 2
        Next
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        Me.Close()
    End Sub

End Class
