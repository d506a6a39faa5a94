' Padding of hard modules (VIPModulePadding), entered through the form opened by the
' Padding label, kept through Save and Open.

Public Class PaddingTests

    <Fact>
    Public Sub PaddingEnteredInFormIsSavedAndReopened()
        Dim main = StartMain()
        NewProject()
        AddModule(8, 8)
        AddModule(4, 12)
        AddModule(12, 4)
        Answering(Sub() ClickOn(main.LabelPadding))
        Dim frm = main.SplitContainer1.Panel2.Controls.OfType(Of VIPModulePadding)().Single()
        Dim grid = frm.DataGridViewPadding
        ' Each of the three hard modules gets exactly one row.
        Assert.Equal(3, grid.Rows.Count)
        ' Row of module 2: right, top, left, bottom.
        grid(3, 1).Value = "1" : grid(4, 1).Value = "2" : grid(5, 1).Value = "0.5" : grid(6, 1).Value = "3"
        ' A negative padding is refused and the saved value (0) comes back.
        Dim seen = Answering(Sub() grid(3, 2).Value = "-1")
        Assert.Contains("non-negative", seen.Single())
        ' The refused cell shows the saved value again as "0", not an empty cell.
        Assert.Equal("0", grid(3, 2).Value & "")
        ' Yes on close stores the grid values and sets PaddingPresent.
        Answering(Sub() frm.Close(), Sub(f) Click(f, "Yes"))
        Assert.True(PaddingPresent)

        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), "paddingtest.VIP")
        FileInVIP = path
        Answering(Sub() main.SaveIconClicked())
        NewProject()
        ' The new project clears PaddingPresent, so the later True can only come from the reopened
        ' file.
        Assert.False(PaddingPresent)
        FileInVIP = path
        Answering(Sub() Forms.VIPMainForm.OpenVIPFile120517())

        Assert.True(PaddingPresent)
        Assert.Equal({1.0F, 2.0F, 0.5F, 3.0F}, {BlocksPadding(2, 1), BlocksPadding(2, 2), BlocksPadding(2, 3), BlocksPadding(2, 4)})
        ' Modules 1 and 3 were never padded and keep 0.
        Assert.Equal({0.0F, 0.0F}, {BlocksPadding(1, 1), BlocksPadding(3, 1)})
    End Sub

    <Fact>
    Public Sub WithoutPaddableModuleItSaysSoAndCloses()
        Dim main = StartMain()
        NewProject()
        ' These two modules, made with zero sizes and a third argument, are not offered padding
        ' rows.
        AddModule(0, 0, 50)
        AddModule(0, 0, 60)
        Dim seen = Answering(Sub() ClickOn(main.LabelPadding))
        ' Opening the form gives exactly one message saying no such modules exist.
        Assert.Contains("No such modules exist.", seen.Single())
        ' DoEvents lets the form's pending close run before Panel2 is checked for it.
        Application.DoEvents()
        Assert.Empty(main.SplitContainer1.Panel2.Controls.OfType(Of VIPModulePadding)())
    End Sub

End Class
