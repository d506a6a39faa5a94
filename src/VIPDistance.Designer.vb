<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPDistance
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.Name = "VIPDistance"
    End Sub

End Class
