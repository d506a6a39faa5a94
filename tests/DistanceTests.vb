' Upper bounds on distances between modules (VIPDistance), entered through the form
' opened by the Distance Bounds label, kept through Save and Open.

Public Class DistanceTests

    <Fact>
    Public Sub BoundsEnteredInFormAreSavedAndReopened()
        Dim main = StartMain()
        NewProject()
        For k = 1 To 4
            AddModule(5, 4)
        Next
        Answering(Sub() ClickOn(main.LabelDistanceBounds))
        ' The form is embedded in Panel2 rather than shown as its own window, so it is found among
        ' Panel2's controls.
        Dim frm = main.SplitContainer1.Panel2.Controls.OfType(Of VIPDistance)().Single()
        ' Two clicks give two rows. Row 0 bounds modules 1 and 3 by 10, and row 1 bounds modules 2
        ' and 4 by 5.5.
        frm.buttonAdd.PerformClick()
        frm.buttonAdd.PerformClick()
        Dim grid = frm.DataGridViewDistance
        grid(0, 0).Value = "1" : grid(1, 0).Value = "3" : grid(2, 0).Value = "10"
        grid(0, 1).Value = "2" : grid(2, 1).Value = "5.5"
        ' Module 7 does not exist: refused and cleared.
        Dim seen = Answering(Sub() grid(1, 1).Value = "7")
        Assert.Contains("does not exist", seen.Single())
        Assert.Equal("", grid(1, 1).Value & "")
        grid(1, 1).Value = "4"
        ' Closing with edits asks whether to save, and exactly one message is expected. Yes keeps
        ' the rows in the RalbeVo arrays that Save then writes.
        seen = Answering(Sub() frm.Close(), Sub(f) Click(f, "Yes"))
        Assert.Contains("Save changes to Distance Bounds?", seen.Single())

        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "distancetest.VIP")
        FileInVIP = path
        Answering(Sub() main.SaveIconClicked())
        NewProject()
        ' The new project resets the count to 0, so the 2 after reopening can only come from the
        ' saved file.
        Assert.Equal(0, RalbeVoNBounds)
        FileInVIP = path
        Answering(Sub() Forms.VIPMainForm.OpenVIPFile120517())

        Assert.Equal(2, RalbeVoNBounds)
        ' Pairs keep their entry order: bound 1 joins modules 1 and 3, and bound 2 joins modules 2
        ' and 4.
        Assert.Equal({1, 3, 2, 4}, {RalbeVoBoundPair(1, 1), RalbeVoBoundPair(1, 2), RalbeVoBoundPair(2, 1), RalbeVoBoundPair(2, 2)})
        Assert.Equal({10.0F, 5.5F}, {RalbeVoBoundValue(1), RalbeVoBoundValue(2)})
    End Sub

End Class
