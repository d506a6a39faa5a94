Partial Public Class VIPMainForm
    Inherits System.Windows.Forms.Form

    Private Sub PictureBoxVIPLogo_Click(sender As Object, e As EventArgs) Handles PictureBoxVIPLogo.Click
        VIPSplitContainer.CloseAllExceptMainForm()
        VIPSplitContainer.ResetAllLabels()

        VIPSplitContainer.LabelCopyRight.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelCopyRight.ForeColor = Color.Yellow


        Dim VIPAbout As VIPAbout
        VIPAbout = New VIPAbout
        ' WinForms only lets a form be parented to a control when TopLevel is False; setting
        ' Parent first would throw.
        VIPAbout.TopLevel = False
        VIPAbout.Dock = DockStyle.Fill
        VIPAbout.Parent = VIPSplitContainer.SplitContainer1.Panel2
        VIPAbout.WindowState = FormWindowState.Maximized
        VIPAbout.Show()
    End Sub
    Private Sub DataGridViewModules_MouseMove(sender As Object, e As MouseEventArgs) Handles DataGridViewModules.MouseMove
        ' The hint hides on the first mouse movement over the grid.
        Me.LabelGrid.Visible = False
    End Sub
    Private Sub DataGridViewFlows_MouseMove(sender As Object, e As MouseEventArgs) Handles DataGridViewFlows.MouseMove
        LabelGrid.Visible = False

    End Sub
End Class
