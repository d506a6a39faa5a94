' Optimize: LabelOptimize_Click writes the .INP, runs the engine (the VIP10.DLL stand-in)
' and draws the layout it reads back from the .PLT.
Public Class OptimizeTests

    ''' <summary>
    ''' Each test instance starts the main window when it is constructed, before the test body runs.
    ''' </summary>
    Private ReadOnly Main As VIPSplitContainer = StartMain()
    Private ReadOnly MF As VIPMainForm = Forms.VIPMainForm

    ' A new project of hard modules (length, width, length, width, ...) with unit flows between all.
    Private Sub MakeProject(ParamArray sizes As Single())
        NewProject()
        ' Step 2 reads sizes in length-width pairs: module k takes sizes(2k-2) and sizes(2k-1).
        For k = 0 To sizes.Length - 1 Step 2
            AddModule(sizes(k), sizes(k + 1))
        Next
        For a = 1 To Nblocks
            For b = 1 To Nblocks
                ' The diagonal stays 0, and every other ordered pair gets flow and cost 1, so
                ' every module has flow.
                If a <> b Then MatrixFlow(a, b) = 1 : MatrixCost(a, b) = 1
            Next
        Next
    End Sub

    Private Function SaveAndOptimize() As List(Of String)
        ' The file name carries the module count, so projects of different sizes are saved to
        ' different files.
        FileInVIP = Path.Combine(Path.GetTempPath(), "optimize" & Nblocks & ".VIP")
        Answering(Sub() Main.SaveIconClicked())
        ' Returns the message texts shown during the optimize click. The success tests expect the
        ' list to be empty.
        Return Answering(Sub() Main.LabelOptimize_Click(Main.LabelOptimize, EventArgs.Empty))
    End Function

    <Fact> Public Sub Optimize_EvaluationProblemIsDrawnWithTheLayoutsCostAndArea()
        AuthorizationFlag = False
        MakeProject(8, 8, 4, 12, 12, 4)
        Assert.Empty(SaveAndOptimize())
        Assert.True(MF.RadioButtonOutputMode.Checked)
        Dim cost, area, x0, y0, x1, y1 As Single
        ' OBJCAL and AreaP recompute cost and enclosing area from the layout read back. The text
        ' boxes must show both values snapped to 0.0001 and formatted with Str.
        OBJCAL(cost)
        AreaP(area, x0, y0, x1, y1)
        Assert.True(cost > 0)
        Assert.Equal(Str(SNAPN(cost, 0.0001)), MF.textOptimizedCost.Text)
        Assert.Equal(Str(SNAPN(area, 0.0001)), MF.textEnclosingArea.Text)
        ' Each module's padding record in the .INP (deleted after the run) starts with its number.
        Dim inpFile = Path.ChangeExtension(FileInVIP, ".INP")
        ' The run deletes its .INP, so it is generated again here to read the records.
        GenRALBEVOInp(inpFile, "None")
        Dim inp = File.ReadAllLines(inpFile)
        For k = 1 To 3
            Assert.Equal(BlocksDat(k, 3), XYdim(k, 1))
            Assert.Equal(0, OverlappingModuleID(k))
            ' Module k's record is at line index 5 + 2k, so modules 1 to 3 are at indexes 7, 9 and
            ' 11.
            Assert.StartsWith(k & ",", inp(5 + 2 * k))
        Next
    End Sub

    <Fact> Public Sub Optimize_WarnsOfAModuleWithoutFlowAfterADeletedForbiddenArea()
        MakeProject(8, 8, 4, 12, 12, 4, 5, 5)
        ForbiddenAreaModules(4) = 1 ' module 4 made a forbidden area, then deleted
        ' The delete button acts on idCurrentModuleMainForm, so module 4 is selected before the
        ' button is pressed.
        idCurrentModuleMainForm = 4
        Answering(Sub() MF.buttonDelete.PerformClick(), Sub(f) Click(f, "Yes"))
        For k = 1 To 3
            ' Clearing row and column 3 in both matrices leaves module 3 without flow, and the
            ' first message must name it.
            MatrixFlow(3, k) = 0 : MatrixCost(3, k) = 0 : MatrixFlow(k, 3) = 0 : MatrixCost(k, 3) = 0
        Next
        Assert.Contains("Module  3 has no flow.", SaveAndOptimize().FirstOrDefault())
    End Sub

    <Fact> Public Sub Optimize_ProjectFolderGoneStopsWithAMessage()
        AuthorizationFlag = False
        MakeProject(8, 8, 4, 12, 12, 4)
        Dim folder = Path.Combine(Path.GetTempPath(), "optimizegone")
        Directory.CreateDirectory(folder)
        FileInVIP = Path.Combine(folder, "gone.VIP")
        Answering(Sub() Main.SaveIconClicked())
        ' The folder is removed after Save, so the project path points nowhere. The last message
        ' must begin "Unable to continue.".
        Directory.Delete(folder, True)
        Dim seen = Answering(Sub() Main.LabelOptimize_Click(Main.LabelOptimize, EventArgs.Empty))
        Assert.StartsWith("Unable to continue.", seen.Last())
    End Sub

    <Fact> Public Sub Optimize_LicensedKeepsAnAnchoredModuleInPlace()
        ' The flag and ProductText(10) are saved here and restored in Finally, so later tests see
        ' them unchanged even if an assert fails.
        Dim flag = AuthorizationFlag, limit = ProductText(10)
        AuthorizationFlag = True : ProductText(10) = "10"
        Try
            MakeProject(5, 4, 6, 6, 3, 9, 7, 2, 4, 4)
            ' Column 17 set to 2 anchors module 3 with its lower-left corner at (10, 5).
            ' LoadDataGridRow(2) refreshes row index 2, which is module 3.
            BlocksDat(3, 17) = 2 : BlocksDat(3, 1) = 10 : BlocksDat(3, 2) = 5
            MF.LoadDataGridRow(2)
            Assert.Empty(SaveAndOptimize())
            ' Centre minus half the size gives back the lower-left corner, which must still be 10
            ' and 5.
            Assert.Equal(10.0!, XYcen(3, 1) - XYdim(3, 1) / 2)
            Assert.Equal(5.0!, XYcen(3, 2) - XYdim(3, 2) / 2)
            For k = 1 To 5
                Assert.Equal(0, OverlappingModuleID(k))
            Next
        Finally
            AuthorizationFlag = flag : ProductText(10) = limit
        End Try
    End Sub

End Class
