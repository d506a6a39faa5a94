' Module attribute screens opened from the left panel's labels: Preferences, Generate AR,
' Matrices, PD Points and Enclosure Aspect Ratio.
Public Class AttributeTests

    ''' <summary>
    ''' xUnit builds a new instance of this class for each Fact, so every test gets a freshly
    ''' started main container.
    ''' </summary>
    Private ReadOnly Main As VIPSplitContainer = StartMain()
    Private ReadOnly MF As VIPMainForm = Forms.VIPMainForm

    ' Closes the open screen with HOME, answering its save question Yes; returns what was said.
    Private Function GoHome() As List(Of String)
        ' Click(f, "Yes") runs only when a question appears, so a screen that closes silently
        ' gives an empty list.
        Return Answering(Sub() ClickOn(Main.LabelHeadingHome), Sub(f) Click(f, "Yes"))
    End Function

    <Fact> Public Sub Preferences_SoftDefaultsAreCheckedStoredAndUsedByPlus()
        NewProject()
        ' The units form refuses a blank box before it changes any default.
        Dim units As New VIPUnits
        units.Show()
        ' Length gets a valid value while width is blank, and BUSDefaults(1) still being 5 shows
        ' that even the valid box was not applied.
        units.textLength.Text = "12" : units.textWidth.Text = ""
        Assert.NotEmpty(Answering(Sub() units.buttonOK.PerformClick()))
        Assert.Equal(5.0!, BUSDefaults(1))
        units.Dispose()
        AddModule(8, 8)
        ClickOn(Main.LabelPreference)
        Dim frm = Embedded(Of VIPModulePreferences)()
        ClickOn(frm.radioCreateSoftAsSpec)
        ' With soft mode and both ratios but no area, closing reports the error and BUSDefaults(6)
        ' keeps its hard value 1.
        frm.textMinAR.Text = "0.8" : frm.textMaxAR.Text = "1.6" : frm.textModuleArea.Text = ""
        Assert.Contains("Error:Module Area not specified", GoHome())
        Assert.Equal(1.0!, BUSDefaults(6))
        frm.textModuleArea.Text = "60"
        GoHome()
        Assert.Null(Embedded(Of VIPModulePreferences)())
        ' After a valid close, index 6 is 2 for soft, index 3 holds the area 60, and indices 4 and
        ' 5 hold the ratio limits.
        Assert.Equal({2.0!, 60.0!, 0.8!, 1.6!}, {BUSDefaults(6), BUSDefaults(3), BUSDefaults(4), BUSDefaults(5)})
        ' Create adds the second module under the stored soft defaults, so grid row 1 reads Soft
        ' and BlocksDat(2, 9) holds 60.
        MF.ButtonCreate.PerformClick()
        Assert.Equal("Soft", MF.DataGridViewModules(0, 1).Value)
        Assert.Equal(60.0!, BlocksDat(2, 9))
        ' Hard mode with a stored May Rotate: an untouched form closes without asking.
        BUSDefaults(6) = 1 : BUSDefaults(8) = 2
        ClickOn(Main.LabelPreference)
        Assert.Empty(GoHome())
        ' Same size as the current (last, soft) module, already the combo's item, loads it.
        ClickOn(Main.LabelPreference)
        frm = Embedded(Of VIPModulePreferences)()
        ClickOn(frm.radioCreateSameSize)
        Assert.True(frm.GroupBoxSoftModuleDefaults.Visible)
        Assert.Equal("60", frm.textModuleArea.Text)
        Answering(Sub() ClickOn(Main.LabelHeadingHome), Sub(f) Click(f, "No"))
        BUSDefaults(8) = 1 ' later tests' modules are fixed again
    End Sub

    <Fact> Public Sub GenerateAR_GeneratedAndTypedSetsAreStored()
        NewProject()
        ' The range is 1 to 2, and a third of 1 is 0.333, which snaps to 0.3 and shows with a
        ' leading space and no leading zero.
        MinAspect = 1 : MaxAspect = 2
        ClickOn(Main.LabelGenerateAR)
        Dim frm = Embedded(Of VIPDiscreteAspectRatio)()
        ' The proposed increment is a third of the range snapped to 0.1.
        Assert.Equal(" .3", frm.textIncrement.Text)
        ' A refused value generates nothing and keeps the set ID.
        frm.textMinimumValue.Text = "0" : frm.textMaximumValue.Text = "2" : frm.textIncrement.Text = "0.5"
        Assert.Contains("Invalid Minimum Value", Answering(Sub() frm.buttonGenerate.PerformClick()))
        frm.textMinimumValue.Text = "1"
        frm.buttonGenerate.PerformClick()
        frm.textMaximumValue.Text = "0.5"
        Assert.Contains("Invalid Maximum Value", Answering(Sub() frm.buttonGenerate.PerformClick()))
        Assert.Equal(2D, frm.upDownSetID.Value)
        Dim grid = frm.dataGridViewAspectRatio
        ' A set's column is its ID minus one, so column 1 is set 2, typed as 0.8 and 1.25.
        For Each row In {0, 1}
            ClickCell(grid, 1, row)
            grid.BeginEdit(True)
            grid.EditingControl.Text = {"0.8", "1.25"}(row)
            grid.EndEdit()
        Next
        GoHome()
        Assert.Equal(2, NDiscreteSets)
        Assert.Equal({3, 2}, {NDiscI(1), NDiscI(2)})
        Assert.Equal({1.0!, 1.5!, 2.0!, 0.8!, 1.25!}, {Discrete(1, 1), Discrete(1, 2), Discrete(1, 3), Discrete(2, 1), Discrete(2, 2)})
        ' A shorter regenerated set 1 drops its old third value; set 16 gets its own column.
        ClickOn(Main.LabelGenerateAR)
        frm = Embedded(Of VIPDiscreteAspectRatio)()
        ' Going from 1 to 1.5 by 0.5 gives 1 and 1.5, so NDiscI(1) falls from 3 to 2.
        frm.textMinimumValue.Text = "1" : frm.textMaximumValue.Text = "1.5" : frm.textIncrement.Text = "0.5"
        frm.buttonGenerate.PerformClick()
        frm.upDownSetID.Value = 16
        frm.buttonGenerate.PerformClick()
        ' Set 16 lands in column 15, and its first value is the minimum 1.
        Assert.Equal(1.0, frm.dataGridViewAspectRatio(15, 0).Value)
        GoHome()
        Assert.Equal(2, NDiscI(1))
    End Sub

    <Fact> Public Sub Matrices_TypedUnitCostAndImportedFlowGiveCost()
        NewProject()
        AddModule(8, 8)
        ' With one module the matrix screen refuses to open and nothing is embedded.
        Assert.Contains("You need at least 2 modules to display the matrix", Answering(Sub() ClickOn(Main.LabelMatrices)))
        Assert.Null(Embedded(Of VIPMatrix)())
        AddModule(4, 12) : AddModule(12, 4)
        ClickOn(Main.LabelMatrices)
        Dim frm = Embedded(Of VIPMatrix)()
        Dim grid = frm.DataGridViewMatrix
        ClickOn(frm.OptionUnitCost)
        ' Column 1, row 0 is the pair of modules 1 and 2; its 2.5 is stored in both orders, and
        ' untyped pairs keep 1.
        grid.CurrentCell = grid(1, 0)
        grid.BeginEdit(True)
        grid.EditingControl.Text = "2.5"
        grid.EndEdit()
        ClickOn(frm.OptionFlow)
        ClickOn(frm.OptionImportFullMatrix)
        Dim csv = Path.Combine(Path.GetTempPath(), "vipflow.CSV")
        ' This is a symmetric 3 by 3 flow matrix, one row per module.
        File.WriteAllText(csv, "0,4,2" & vbLf & "4,0,5" & vbLf & "2,5,0" & vbLf)
        Dim said = Answering(Sub() frm.ButtonImport.PerformClick(), Sub(f) TypeFileName(f, csv))
        Assert.Contains("Full matrix with 3 rows has been imported.", said)
        GoHome()
        Assert.Null(Embedded(Of VIPMatrix)())
        Assert.Equal({4.0!, 2.0!, 5.0!, 5.0!}, {MatrixFlow(1, 2), MatrixFlow(1, 3), MatrixFlow(2, 3), MatrixFlow(3, 2)})
        Assert.Equal({2.5!, 2.5!, 1.0!}, {MatrixUnit(1, 2), MatrixUnit(2, 1), MatrixUnit(1, 3)})
        ' Cost is flow times unit cost: 4 × 2.5 = 10 for modules 1 and 2, and 2 × 1 = 2 for
        ' modules 1 and 3.
        Assert.Equal({10.0!, 10.0!, 2.0!}, {MatrixCost(1, 2), MatrixCost(2, 1), MatrixCost(1, 3)})
        ' Element by element, a blank last line is passed over.
        ClickOn(Main.LabelMatrices)
        frm = Embedded(Of VIPMatrix)()
        ClickOn(frm.OptionFlow)
        ClickOn(frm.OptionImportElementByElement)
        ' The row 1,3,7 sets the flow from module 1 to module 3 to 7, replacing the 2 imported
        ' before.
        File.WriteAllText(csv, "1,3,7" & vbLf & vbLf)
        Answering(Sub() frm.ButtonImport.PerformClick(), Sub(f) TypeFileName(f, csv))
        GoHome()
        Assert.Equal(7.0!, MatrixFlow(1, 3))
    End Sub

    <Fact> Public Sub PDPoints_ChosenPresetsAreStoredOnYesOnly()
        NewProject()
        AddModule(8, 8) : AddModule(4, 12)
        ClickOn(Main.LabelPDPoints)
        Dim frm = Embedded(Of VIPModulesPD)()
        ' A pick choice answered No on close leaves BlocksDat(2, 5) at 0.
        frm.PickCombo.SelectedIndex = 2
        Answering(Sub() ClickOn(Main.LabelHeadingHome), Sub(f) Click(f, "No"))
        Assert.Equal(0.0!, BlocksDat(2, 5))
        ClickOn(Main.LabelPDPoints)
        frm = Embedded(Of VIPModulesPD)()
        frm.PickCombo.SelectedIndex = 1 ' Lower Left Corner
        frm.DropCombo.SelectedIndex = 3 ' Upper Right Corner
        Assert.Contains("Save changes to PD points?", GoHome())
        ' For the 4 by 12 module, lower left gives pick 0, 0 and upper right gives drop 4, 12,
        ' while indices 14 and 15 keep the combo indices 1 and 3.
        Assert.Equal({0.0!, 0.0!, 4.0!, 12.0!}, {BlocksDat(2, 5), BlocksDat(2, 6), BlocksDat(2, 7), BlocksDat(2, 8)})
        Assert.Equal({1.0!, 3.0!}, {BlocksDat(2, 14), BlocksDat(2, 15)})
        Assert.True(PDHasBeenModified)
    End Sub

    <Fact> Public Sub PDPoints_DraggedPickUpSurvivesAClickOnItsCombo()
        NewProject()
        AddModule(8, 8) : AddModule(4, 12)
        ClickOn(Main.LabelPDPoints)
        Dim frm = Embedded(Of VIPModulesPD)()
        frm.PickCombo.SelectedIndex = 1 ' Lower Left Corner, drawn at 0, 0
        ' Pressing just below the point drawn at 0, 0 and releasing at 1, 9 drags the pick point,
        ' index 14 then holds 9, and the later PickCombo click must not reset it.
        MouseAt(frm, frm.P, "DrawPD", "OnMouseDown", 0, -0.2)
        MouseAt(frm, frm.P, "DrawPD", "OnMouseUp", 1, 9)
        ClickOn(frm.PickCombo)
        GoHome()
        Assert.Equal({1.0!, 9.0!, 9.0!}, {BlocksDat(2, 5), BlocksDat(2, 6), BlocksDat(2, 14)})
    End Sub

    <Fact> Public Sub EnclosureAspectRatio_IsStoredOnClose()
        NewProject()
        AddModule(8, 8)
        Assert.Contains("Enter module properties for at least two modules before specifying the constraints.", Answering(Sub() ClickOn(Main.LabelEnclosureAspectRatios)))
        AddModule(4, 12)
        ClickOn(Main.LabelEnclosureAspectRatios)
        Dim frm = Embedded(Of VIPEnclosure)()
        ClickOn(frm.radioEnclosureAR)
        ' Choosing the ratio option enables its box; the 1.5 typed there is stored on close and
        ' shown again on reopening, and None stores 0.
        Assert.True(frm.textEnclosureAR.Enabled)
        frm.textEnclosureAR.Text = "1.5"
        GoHome()
        Assert.Equal(1.5!, RalbeVoEnclosure)
        ClickOn(Main.LabelEnclosureAspectRatios)
        Assert.Equal("1.5", Embedded(Of VIPEnclosure)().textEnclosureAR.Text)
        ClickOn(Embedded(Of VIPEnclosure)().radioNone)
        GoHome()
        Assert.Equal(0.0!, RalbeVoEnclosure)
        ' Opened and closed under a decimal-comma culture, the ratio keeps its fraction.
        RalbeVoEnclosure = 1.5
        Dim culture = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("de-DE")
        Try
            ClickOn(Main.LabelEnclosureAspectRatios)
            GoHome()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
        Assert.Equal(1.5!, RalbeVoEnclosure)
    End Sub

End Class
