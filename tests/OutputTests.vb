' Export (CSV, AutoCAD script), Print Module Data, Display
' and Print Layout Data (.OUT), the banner. Printing goes to stubs/printer-setup.sh's PDF printer;
' NOTEPAD.EXE and IExplore are the stand-ins in stubs/bin (test.sh puts them on PATH).
Imports System.Text.RegularExpressions

Public Class OutputTests

    Const Folder = "/tmp/vipoutput"

    ' The evaluation version's 3-module problem (8x8, 4x12, 12x4) with flows, saved as P3.VIP.
    Shared Function Project() As VIPSplitContainer
        NewProject()
        Forms.VIPMainForm.ProjectTitleText.Text = "Plant three"
        AddModule(8, 8) : AddModule(4, 12) : AddModule(12, 4)
        Dim flows = Forms.VIPMainForm.DataGridViewFlows ' module 3's flow, unit cost to modules 1, 2, 3
        flows(2, 0).Value = 5 : flows(3, 0).Value = 2 : flows(2, 1).Value = 7
        Directory.CreateDirectory(Folder)
        For Each f In Directory.GetFiles(Folder) : File.Delete(f) : Next
        FileInVIP = Folder & "/P3.VIP"
        SavePL0120517(FileInVIP)
        Return Forms.VIPSplitContainer
    End Function

    Shared Function Numbers(file As String) As String
        Return String.Join(" ", Regex.Matches(IO.File.ReadAllText(Folder & "/" & file), "-?[0-9.]+").Cast(Of Match)())
    End Function

    ' Text of the PDF that the printer writes after action (waits for it).
    Shared Function Printed(action As Action, Optional answer As Action(Of Form) = Nothing) As String
        Dim pdfs = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile) & "/PDF"
        Directory.CreateDirectory(pdfs)
        Dim before = Directory.GetFiles(pdfs)
        Answering(action, answer)
        For i = 1 To 150
            For Each f In Directory.GetFiles(pdfs).Except(before)
                Dim p = Process.Start(New ProcessStartInfo("pdftotext", "-layout '" & f & "' -") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim text = p.StandardOutput.ReadToEnd() : p.WaitForExit()
                If p.ExitCode = 0 Then Return text
            Next
            Threading.Thread.Sleep(200)
        Next
        Return "no PDF printed"
    End Function

    ' What a stand-in appended to the log named by env, once it has (the stand-in runs apart).
    Shared Function Logged(env As String, action As Action) As String
        Dim log = Path.GetTempFileName()
        Environment.SetEnvironmentVariable(env, log)
        Answering(action)
        For i = 1 To 50
            If New FileInfo(log).Length > 0 Then Threading.Thread.Sleep(200) : Return File.ReadAllText(log)
            Threading.Thread.Sleep(100)
        Next
        Return ""
    End Function

    <Fact>
    Public Sub ExportWritesDimensionsMatricesAndAutoCADScript()
        Dim main = Project()
        ClickOn(main.LabelExport)
        Dim export = main.SplitContainer1.Panel2.Controls.OfType(Of VIPExport)().Single()
        For Each b In {export.ButtonExportModule, export.ButtonFlowMatrix, export.ButtonUnitCostMatrix, export.ButtonCostMatrix}
            Answering(Sub() ClickOn(b))
        Next
        Assert.Equal("1 8 8 2 4 12 3 12 4", Numbers("P3_Dims.CSV"))
        Assert.Equal("0 0 5 0 0 7 5 7 0", Numbers("P3-FlowMatrix.CSV"))
        Assert.Equal("1 1 2 1 1 1 2 1 1", Numbers("P3-UnitCostMatrix.CSV"))
        Assert.Equal("0 0 10 0 0 7 10 7 0", Numbers("P3-CostMatrix.CSV"))

        ' An optimized layout: module 1 centred at (4,4), 2 at (10,6), 3 at (6,10).
        PlotFileHeader = "PLOT"
        XYcen(1, 1) = 4 : XYcen(1, 2) = 4 : XYcen(2, 1) = 10 : XYcen(2, 2) = 6 : XYcen(3, 1) = 6 : XYcen(3, 2) = 10
        For i = 1 To 3 : XYdim(i, 1) = BlocksDat(i, 3) : XYdim(i, 2) = BlocksDat(i, 4) : Next
        export.CheckModuleID.Checked = False
        Answering(Sub() ClickOn(export.ButtonGenerate))
        Assert.Equal("0,0 0,8 8,8 8,0 0,0 8,0 8,12 12,12 12,0 8,0 0,8 0,12 12,12 12,8 0,8",
                     String.Join(" ", File.ReadAllLines(Folder & "/P3.SCR").Where(Function(l) l.Contains(","))))
    End Sub

    <Fact>
    Public Sub PrintModuleDataPrintsEachModule()
        Dim main = Project()
        For i = 4 To 25 : AddModule(5, 4) : Next
        Dim text = Printed(Sub() ClickOn(main.LabelPrintModuleProperties))
        Assert.Contains("Plant three (Module Data)", text)
        ' ID, type, mobility, orientation, area, length, width, X, Y, AR-LB, AR-UB, AR-Set
        Assert.Matches("AR-LB +AR-UB +AR-Set", text)
        Assert.Matches("3 +Hard +Movable +Fixed +48 +12 +4 +0 +0 +0.333 +0.333 +0", text)
        ' 22 modules a page: page 1 holds 1-22, page 2 23-25.
        Assert.Equal({String.Join(" ", Enumerable.Range(1, 22)), "23 24 25"}, text.Split(vbFormFeed).Take(2).Select(
                     Function(p) String.Join(" ", Regex.Matches(p, "(?m)^ *([0-9]+) +(Hard|Soft)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value))))
    End Sub

    <Fact>
    Public Sub DisplayLayoutDataShowsTheOutFile()
        Dim main = Project()
        File.WriteAllText(Folder & "/P3.OUT", "Layout cost 123.5" & vbLf & "Module 2 at 10 6" & vbLf)
        Assert.Equal(File.ReadAllText(Folder & "/P3.OUT"), Logged("VIP18_NOTEPAD_LOG", Sub() ClickOn(main.LabelPrintOutputData)))
    End Sub

    <Fact>
    Public Sub PrintLayoutDataPrintsEveryLineOfTheOutFile()
        Dim main = Project()
        ' Three pages, the last line as long as the stand-in engine's first.
        File.WriteAllLines(Folder & "/P3.OUT", Enumerable.Range(1, 150).Select(Function(i) "Layout line " & i &
                           If(i = 150, ": movable modules are packed in rows, anchored ones are kept where they are (end)", "")))
        Dim text = Printed(Sub() ClickOn(main.LabelPrintLayout), Sub(f) CType(f.AcceptButton, Button).PerformClick())
        Assert.Equal(String.Join(" ", Enumerable.Range(1, 150)),
                     String.Join(" ", Regex.Matches(text, "Layout line ([0-9]+)").Cast(Of Match)().Select(Function(m) m.Groups(1).Value)))
        Assert.Contains("kept where they are (end)", text)
    End Sub

    <Fact>
    Public Sub PrintLayoutDataWithoutOptimizedLayoutSaysSo()
        Dim main = Project()
        ' A saved project not yet optimized has no P3.OUT.
        Assert.Contains("Unable to Print. Optimized Layout not found.", Answering(Sub() ClickOn(main.LabelPrintLayout)).Single())
        FileInVIP = ""
        Assert.Contains("Unable to Print. Optimized Layout not found.", Answering(Sub() ClickOn(main.LabelPrintLayout)).Single())
    End Sub

    <Fact>
    Public Sub BannerOpensTheWebPage()
        StartMain()
        Assert.Equal("www.layoutvendor.example", Logged("VIP18_BROWSER_LOG", Sub() ClickOn(Forms.VIPMainForm.PictureBoxBanner)).Trim())
    End Sub

End Class
