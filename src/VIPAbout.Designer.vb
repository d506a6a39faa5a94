<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPAbout
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Name = "VIPAbout"
    End Sub

End Class
