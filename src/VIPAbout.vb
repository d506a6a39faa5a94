Public Class VIPAbout

    ''' <summary>
    ''' Shows the build as the licensed title does; the licence holder (ProductText(6)) only while
    ''' a licence is in force, otherwise the evaluation notice of the designer stays.
    ''' </summary>
    Private Sub VIPAbout_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelBuild.Text = "Build " & BuildNameAndNumber
        If AuthorizationFlag = True Then LabelLicensee.Text = "Licensed To " & Trim(ProductText(6))
    End Sub

    Private Sub VIPAbout_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelHeadingHome.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelHeadingHome.ForeColor = Color.Yellow
    End Sub

End Class
