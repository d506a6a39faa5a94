<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPModulePadding
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Name = "VIPModulePadding"
    End Sub

End Class
