<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPImportModules
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Name = "VIPImportModules"
    End Sub

End Class
