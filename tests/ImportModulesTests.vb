' Module data and matrices exported by VIPExport come back through VIPImportModules.
Public Class ImportModulesTests
    ''' <summary>
    ''' Both tests write here, and the export names its CSV files after proj.VIP in this folder.
    ''' </summary>
    Const Folder As String = "/tmp/vipimporttest"

    <Fact>
    Public Sub ExportedModulesAndMatricesComeBackInANewProject()
        Dim main = StartMain()
        ' The defaults are cloned so they can be changed for each new module and put back once all
        ' four modules exist.
        Dim SavedDefaults As Single() = BUSDefaults.Clone
        NewProject()
        ' Two hard and two soft modules, made with the program's "+" button.
        For Each M In New Single()() {New Single() {1, 10, 5}, New Single() {1, 8, 4}, New Single() {2, 50, 0.5, 2}, New Single() {2, 30, 0.8, 1.25}}
            ' BUSDefaults(6) picks the type, 1 hard or 2 soft. A hard module takes its two sizes
            ' from indices 1 and 2, a soft one its three values from indices 3 to 5.
            BUSDefaults(6) = M(0)
            If M(0) = 1 Then BUSDefaults(1) = M(1) : BUSDefaults(2) = M(2) Else BUSDefaults(3) = M(1) : BUSDefaults(4) = M(2) : BUSDefaults(5) = M(3)
            Forms.VIPMainForm.ButtonCreate.PerformClick()
        Next
        BUSDefaults = SavedDefaults
        ' Flow 1-3 is 4 and unit cost 1-3 is 3, so MatrixCost(1,3) must become 4 x 3 = 12 after
        ' the import.
        MatrixFlow(1, 2) = 5 : MatrixFlow(2, 1) = 5 : MatrixFlow(1, 3) = 4 : MatrixUnit(1, 3) = 3 : MatrixUnit(4, 2) = 2.5
        ' These snapshots, taken before export, are what the reimported data must match exactly.
        Dim Modules As Single(,) = BlocksDat.Clone, Flows As Single(,) = MatrixFlow.Clone, Units As Single(,) = MatrixUnit.Clone

        Directory.CreateDirectory(Folder)
        FileInVIP = Folder & "/proj.VIP"
        ClickOn(main.LabelExport)
        Dim Export = Application.OpenForms.OfType(Of VIPExport)().Single()
        Raise(Export.ButtonExportMatrix, "OnMouseEnter", EventArgs.Empty)
        Answering(Sub()
                      Export.ButtonExportModule.PerformClick()
                      Export.ButtonFlowMatrix.PerformClick()
                      Export.ButtonUnitCostMatrix.PerformClick()
                  End Sub)

        ' The open project's flows and unit costs are not carried over to the imported modules.
        SavePL0120517(FileInVIP)
        ' Importing the dimensions resets every flow to 0 and every unit cost to 1, which the
        ' loops below confirm.
        main.ImportModuleDataIconClicked()
        Dim Import = Application.OpenForms.OfType(Of VIPImportModules)().Single()
        ' TypeFileName answers the open-file dialog with the exported dimensions file.
        Answering(Sub() Import.ButtonImportModules.PerformClick(), Sub(f) TypeFileName(f, Folder & "/proj_Dims.CSV"))
        For I = 1 To 4
            For J = 1 To 4
                Assert.Equal(0.0!, MatrixFlow(I, J))
                Assert.Equal(1.0!, MatrixUnit(I, J))
            Next
        Next
        ' The matrices are imported after the modules, once the four module rows exist to receive
        ' their values.
        Answering(Sub() Import.ButtonImportFlowMatrix.PerformClick(), Sub(f) TypeFileName(f, Folder & "/proj-FlowMatrix.CSV"))
        Answering(Sub() Import.ButtonImportUnitCostMatrix.PerformClick(), Sub(f) TypeFileName(f, Folder & "/proj-UnitCostMatrix.CSV"))

        Assert.Equal(4, Nblocks)
        For I = 1 To 4
            For J = 0 To 17
                ' Every column from 0 to 17 of each module row must come back unchanged, type and
                ' anchor columns included.
                Assert.Equal(Modules(I, J), BlocksDat(I, J))
            Next
            For J = 1 To 4
                Assert.Equal(Flows(I, J), MatrixFlow(I, J))
                Assert.Equal(Units(I, J), MatrixUnit(I, J))
            Next
        Next
        Assert.Equal(12.0!, MatrixCost(1, 3))
        ' Grid row 2 is module 3, the first of the two soft modules.
        Assert.Equal("Soft", Forms.VIPMainForm.DataGridViewModules(0, 2).Value)
        Assert.Equal(5.0!, Forms.VIPMainForm.DataGridViewFlows(2, 1).Value)
        ' An import counts as an unsaved change, even though the project was saved just before it.
        Assert.True(ModuleHasBeenModified And Not ProjectSaved)
        main.CloseAllExceptMainForm()
    End Sub

    <Fact>
    Public Sub AFileNotInTheFormatGetsAMessageAndChangesNothing()
        Dim main = StartMain()
        Directory.CreateDirectory(Folder)
        File.WriteAllText(Folder & "/bad.CSV", "Module,Length,Width" & vbCrLf & "A,10,5" & vbCrLf)
        ' If the project is empty, one module is made so that the snapshots compare real data.
        If Nblocks = 0 Then Forms.VIPMainForm.ButtonCreate.PerformClick()
        Dim Count = Nblocks, Modules As Single(,) = BlocksDat.Clone, Flows As Single(,) = MatrixFlow.Clone
        main.ImportModuleDataIconClicked()
        Dim Import = Application.OpenForms.OfType(Of VIPImportModules)().Single()
        Dim Seen = Answering(Sub() Import.ButtonImportModules.PerformClick(), Sub(f) TypeFileName(f, Folder & "/bad.CSV"))
        Seen.AddRange(Answering(Sub() Import.ButtonImportFlowMatrix.PerformClick(), Sub(f) TypeFileName(f, Folder & "/bad.CSV")))
        ' Seen(1) and Seen(3) hold the two refusal texts. The other messages collected in between
        ' are not checked.
        Assert.Contains("is not a module dimension file", Seen(1))
        Assert.Contains("is not a ""Flow"" matrix", Seen(3))
        ' The count and both arrays must equal the snapshots, so a refused file changes nothing.
        Assert.Equal(Count, Nblocks)
        Assert.Equal(Modules, BlocksDat)
        Assert.Equal(Flows, MatrixFlow)
        main.CloseAllExceptMainForm()
    End Sub
End Class
