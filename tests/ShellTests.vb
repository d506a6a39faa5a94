' The shell: the start, modules, New/Open/Save, the module attribute screens, constraints,
' optimization settings, licence and headings.
Public Class ShellTests

    ''' <summary>
    ''' StartMain shows the shared VIPSplitContainer only when it is not yet visible, so every test
    ''' works on the same main window and on the same VIPMainForm docked inside it.
    ''' </summary>
    Private ReadOnly Main As VIPSplitContainer = StartMain()
    Private ReadOnly MF As VIPMainForm = Forms.VIPMainForm

    ''' <summary>
    ''' With no licence file present, the licence check that runs when the window loads leaves the
    ''' program in evaluation mode.
    ''' </summary>
    <Fact> Public Sub Start_DocksMainFormInPanel2InEvaluationMode()
        Assert.Same(Main.SplitContainer1.Panel2, MF.Parent)
        Assert.Equal(DockStyle.Fill, MF.Dock)
        Assert.True(MF.Visible)
        Assert.True(Directory.Exists(VIPAppDir))
        Assert.False(AuthorizationFlag)
        Assert.Equal("NoLicenseFile", AuthorizationIssue)
    End Sub

    <Fact> Public Sub Modules_CreateEditFlowAndDelete()
        NewProject()
        AddModule(8, 8)
        AddModule(4, 12)
        ' A non-zero area makes AddModule build a soft module, so only row 2 shows "Soft".
        AddModule(0, 0, 50)
        Assert.Equal(3, Nblocks)
        Assert.Equal("Soft", MF.DataGridViewModules(0, 2).Value)
        ' Column 4 of row 0 edits module 1, whose length becomes 10. BlocksDat(1, 9) then follows
        ' as 10 × 8 = 80.
        ClickCell(MF.DataGridViewModules, 4, 0)
        MF.DataGridViewModules.EditingControl.Text = "10"
        MF.DataGridViewModules.EndEdit()
        Assert.Equal(10.0!, BlocksDat(1, 3))
        Assert.Equal(80.0!, BlocksDat(1, 9))
        ' Non-numeric input is refused: the cell falls back to 10 and BlocksDat keeps 80.
        ClickCell(MF.DataGridViewModules, 4, 0)
        MF.DataGridViewModules.EditingControl.Text = "abc"
        MF.DataGridViewModules.EndEdit()
        Assert.Equal(10.0, Val(MF.DataGridViewModules(4, 0).Value))
        Assert.Equal(80.0!, BlocksDat(1, 9))
        ' The flow cell at column 2, row 1 is stored in MatrixFlow(1, 2) and mirrored in
        ' MatrixCost(2, 1).
        MF.DataGridViewFlows(2, 1).Value = "5"
        Assert.Equal(5.0!, MatrixFlow(1, 2))
        Assert.Equal(5.0!, MatrixCost(2, 1))
        ' Clicking column 0 of the soft module opens VIPHardDimensions. Saving length 6 and width
        ' 5 there makes module 3 hard, which the next line checks through BlocksDat(3, 16), (3, 3)
        ' and (3, 4).
        Answering(Sub() ClickCell(MF.DataGridViewModules, 0, 2),
                  Sub(f)
                      Dim hd = CType(f, VIPHardDimensions)
                      hd.textHardModuleLength.Text = "6" : hd.textHardModuleWidth.Text = "5"
                      hd.ButtonSave.PerformClick()
                  End Sub)
        Assert.Equal({0.0!, 6.0!, 5.0!}, {BlocksDat(3, 16), BlocksDat(3, 3), BlocksDat(3, 4)})
        ' Delete acts on idCurrentModuleMainForm, so it is set directly before the confirmation is
        ' answered Yes.
        idCurrentModuleMainForm = 3
        Answering(Sub() MF.buttonDelete.PerformClick(), Sub(f) Click(f, "Yes"))
        ' Module 1 keeps its length after the delete, and the flow entered earlier is now read at
        ' MatrixFlow(2, 1).
        Assert.Equal(2, Nblocks)
        Assert.Equal(10.0!, BlocksDat(1, 3))
        Assert.Equal(5.0!, MatrixFlow(2, 1))
        ' A zero AR bound of the soft module being animated stops the animation with one message
        ' naming the module.
        AddModule(0, 0, 50)
        BlocksDat(3, 10) = 0
        ' The action only pumps messages for about two seconds (20 × 100 ms) so the animation can
        ' run. Answering's default closes each message box, and Assert.Single demands exactly one.
        Dim said = Answering(Sub()
                                 For k = 1 To 20 : Application.DoEvents() : Threading.Thread.Sleep(100) : Next
                             End Sub)
        Assert.Single(said, Function(t) t.StartsWith("Lower bound on the Aspect Ratio of Module  3 "))
        ' Deleting the only module leaves an unsaved, empty project.
        NewProject()
        AddModule(8, 8)
        ' ProjectSaved is forced to True so that the delete is seen to clear it.
        ProjectSaved = True
        Answering(Sub() MF.buttonDelete.PerformClick(), Sub(f) Click(f, "Yes"))
        Assert.False(ProjectSaved)
        Assert.Equal("Create new (Module: 1)", MF.toolTipMain.GetToolTip(MF.ButtonCreate))
    End Sub

    <Fact> Public Sub NewSaveSaveAsAndOpen()
        ' A fresh folder each run keeps files from earlier runs out of the test.
        Dim dir = Path.Combine(Path.GetTempPath(), "vipshell")
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        NewProject()
        AddModule(8, 8)
        AddModule(4, 12)
        ' After reopening, the test expects one anchored module, which is set by this click on
        ' column 1 of row 1.
        ClickCell(MF.DataGridViewModules, 1, 1)
        FileInVIP = Path.Combine(dir, "A.VIP")
        ' FileInVIP is already set, so Save writes without a dialog and reports "saved to".
        Dim said = Answering(Sub() Main.SaveIconClicked())
        Assert.Contains(said, Function(t) t.Contains("saved to"))
        Dim other = Path.Combine(dir, "B.VIP")
        ' The Save As dialog is answered with B.VIP, and FileInVIP follows the new name.
        Answering(Sub() Main.SaveAsIconClicked(), Sub(f) TypeFileName(f, other))
        Assert.Equal(other, FileInVIP)
        NewProject()
        Assert.Equal(0, Nblocks)
        Answering(Sub() Main.OpenIconClicked(), Sub(f) TypeFileName(f, other))
        Assert.Equal(2, Nblocks)
        Assert.Equal(12.0!, BlocksDat(2, 4))
        Assert.Equal(1, NumberOfAnchoredModules)
        ' New asks to save one unsaved module; a cancelled save dialog keeps the project and, for
        ' New as for Open, writes nothing to the file the dialog last named (B.VIP).
        NewProject()
        AddModule(8, 8)
        ' "Yes" goes to every dialog. The file dialog that follows has no Yes button, so Click
        ' closes it, which cancels the save.
        said = Answering(Sub() Main.NewIconClicked(), Sub(f) Click(f, "Yes"))
        Assert.Contains("Save previous project?", said)
        Assert.Equal(1, Nblocks)
        Answering(Sub() Main.OpenIconClicked(), Sub(f) Click(f, "Yes"))
        Assert.Equal({"", "1"}, {FileInVIP, CStr(Nblocks)})
        ' A save that fails before Open keeps the project and says so.
        FileInVIP = Path.Combine(dir, "missing", "C.VIP")
        said = Answering(Sub() Main.OpenIconClicked(), Sub(f) TypeFileName(f, other))
        Assert.Contains(said, Function(t) t.StartsWith("Project not saved"))
        Assert.Equal(1, Nblocks)
    End Sub

    <Fact> Public Sub OptimizationSettings_AreCheckedAndSavedWithTheProject()
        NewProject()
        AddModule(8, 8)
        AddModule(4, 12)
        Main.DistanceNorm.SelectedIndex = 2
        Main.ComboBoxCostType.SelectedIndex = 1
        ' Cost type 1 enables the weight box, and text that is not a number is replaced by "1.0".
        Assert.True(Main.TextWeight.Enabled)
        Main.TextWeight.Text = "heavy"
        Assert.Equal("1.0", Main.TextWeight.Text)
        Main.TextWeight.Text = "0.5"
        FileInVIP = Path.Combine(Path.GetTempPath(), "vipsettings.VIP")
        Answering(Sub() Main.SaveIconClicked())
        ' The saved settings of norm 2 and cost type 1 show as RalbeVoFunction 3.
        Assert.Equal(3, RalbeVoFunction)
        NewProject()
        ' The settings are reset so that the reopened file must restore all three.
        Main.DistanceNorm.SelectedIndex = 0
        Main.ComboBoxCostType.SelectedIndex = 0
        FileInVIP = Path.Combine(Path.GetTempPath(), "vipsettings.VIP")
        ' OpenVIPFile120517 reads FileInVIP directly, with no dialog.
        MF.OpenVIPFile120517()
        Assert.Equal(2, Main.DistanceNorm.SelectedIndex)
        Assert.Equal(1, Main.ComboBoxCostType.SelectedIndex)
        Assert.Equal(0.5, Val(Main.TextWeight.Text))
    End Sub

    <Fact> Public Sub License_WithoutLicenceSaysSoAndWithOneShowsIt()
        Assert.Contains("License file not found.", Answering(Sub() ClickOn(Main.LabelLicenseInfo)))
        Assert.Null(Embedded(Of VIPLicense)())
        ' The flag is set by hand. Finally clears it, and Home removes the embedded screen so that
        ' later tests start from the home state.
        AuthorizationFlag = True
        Try
            ClickOn(Main.LabelLicenseInfo)
            Assert.NotNull(Embedded(Of VIPLicense)())
        Finally
            AuthorizationFlag = False
            ClickOn(Main.LabelHeadingHome)
        End Try
    End Sub

    <Fact> Public Sub Authorize_RefusesWrongNameAndCorruptFile()
        ClickOn(Main.LabelAuthorize)
        Dim form = Embedded(Of VIPAuthorize)()
        ' OTHER.LIC is refused by its name. RALBEVO18.LIC has the accepted name, but its content
        ' is reported as corrupted.
        Dim dir = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "viplic")).FullName
        File.WriteAllText(Path.Combine(dir, "OTHER.LIC"), "licence")
        File.WriteAllText(Path.Combine(dir, "RALBEVO18.LIC"), "licence")
        Try
            Dim said = Answering(Sub() form.ButtonAuthorize.PerformClick(), Sub(f) TypeFileName(f, Path.Combine(dir, "OTHER.LIC")))
            Assert.Contains("This is not a valid authorization file", said)
            said = Answering(Sub() form.ButtonAuthorize.PerformClick(), Sub(f) TypeFileName(f, Path.Combine(dir, "RALBEVO18.LIC")))
            Assert.Contains("Authorization file Is corrupted.", said)
            Assert.False(AuthorizationFlag)
        Finally
            ' Finally removes any file at FullLicenseFileName and reruns the check, so other tests
            ' still run without a licence.
            File.Delete(FullLicenseFileName)
            RALBEVOAuthorizationCheck()
            ClickOn(Main.LabelHeadingHome)
        End Try
    End Sub

    <Fact> Public Sub Headings_ShowTheirPanelsAndHomeClosesScreens()
        ' Each heading shows its own panel and hides the one open before. A second click on the
        ' same heading hides its panel.
        Main.HideAllPanels()
        ClickOn(Main.LabelHeadingConstraints)
        Assert.True(Main.PanelConstraints.Visible)
        ClickOn(Main.LabelHeadingOptimization)
        Assert.True(Main.PanelOptimization.Visible)
        Assert.False(Main.PanelConstraints.Visible)
        ClickOn(Main.LabelHeadingOptimization)
        Assert.False(Main.PanelOptimization.Visible)
        ClickOn(Main.LabelHeadingOutput)
        Assert.True(Main.PanelFile.Visible)
        ClickOn(Main.LabelHeadingOutput)
        Assert.False(Main.PanelFile.Visible)
        ClickOn(Main.LabelCopyRight)
        Assert.NotNull(Embedded(Of VIPAbout)())
        ' Home closes the About screen and leaves the main form in input mode.
        ClickOn(Main.LabelHeadingHome)
        Assert.Null(Embedded(Of VIPAbout)())
        Assert.True(MF.RadioButtonInputMode.Checked)
    End Sub

End Class
