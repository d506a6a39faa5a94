Partial Class VIPMainForm
    Private Sub InitializeComponent()
    End Sub
End Class
