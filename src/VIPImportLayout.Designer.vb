<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPImportLayout
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Name = "VIPImportLayout"
    End Sub

End Class
