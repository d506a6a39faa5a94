' Copyright and the logo open VIPAbout in the right panel; HOME closes it.
Public Class AboutTests


    <Fact> Public Sub CopyrightAndLogoShowBuildAndLicenceHolder()
        Dim main = StartMain()
        ' This is looked up anew on each call, because clicks replace or remove the panel's
        ' VIPAbout.
        Dim shown = Function() main.SplitContainer1.Panel2.Controls.OfType(Of VIPAbout)().SingleOrDefault()
        ClickOn(main.LabelCopyRight)
        Assert.Equal("Build " & BuildNameAndNumber, shown().LabelBuild.Text)
        Assert.DoesNotContain("Licensed", shown().LabelLicensee.Text)
        ' The licensee line shows ProductText(6) only while AuthorizationFlag is set, and the flag
        ' is reset in Finally so later tests start unlicensed.
        AuthorizationFlag = True : ProductText(6) = "Example Holder"
        Try
            ClickOn(Forms.VIPMainForm.PictureBoxVIPLogo)
            Assert.Equal("Licensed To Example Holder", shown().LabelLicensee.Text)
        Finally
            AuthorizationFlag = False
        End Try
        ClickOn(main.LabelHeadingHome)
        Assert.Null(shown())
    End Sub

End Class
