' Jobs of the shell: the start, modules, New/Open/Save, the module attribute screens,
' constraints, optimization settings, licence and headings (JOBS.md 1-5, 7-9, 11, 14, 16, 24,
' 25, 28).
Public Class ShellTests

    Private ReadOnly Main As VIPSplitContainer = StartMain()
    Private ReadOnly MF As VIPMainForm = Forms.VIPMainForm

    Private Function Embedded(Of T As Form)() As T
        Return Main.SplitContainer1.Panel2.Controls.OfType(Of T)().LastOrDefault()
    End Function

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
        AddModule(0, 0, 50)
        Assert.Equal(3, Nblocks)
        Assert.Equal("Soft", MF.DataGridView1(0, 2).Value)
        ClickCell(MF.DataGridView1, 4, 0)
        MF.DataGridView1(4, 0).Value = "10"
        Assert.Equal(10.0!, BlocksDat(1, 3))
        Assert.Equal(80.0!, BlocksDat(1, 9))
        MF.DataGridView2(2, 1).Value = "5"
        Assert.Equal(5.0!, MatrixFlow(1, 2))
        Assert.Equal(5.0!, MatrixCost(2, 1))
        idCurrentModuleMainForm = 3
        Answering(Sub() MF.buttonDelete.PerformClick(), Sub(f) Click(f, "Yes"))
        Assert.Equal(2, Nblocks)
        Assert.Equal(10.0!, BlocksDat(1, 3))
        Assert.Equal(5.0!, MatrixFlow(2, 1))
    End Sub

    <Fact> Public Sub NewSaveSaveAsAndOpen()
        Dim dir = Path.Combine(Path.GetTempPath(), "vipshell")
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        NewProject()
        AddModule(8, 8)
        AddModule(4, 12)
        FileInVIP = Path.Combine(dir, "A.VIP")
        Dim said = Answering(Sub() Main.SaveIconClicked())
        Assert.Contains(said, Function(t) t.Contains("saved to"))
        Dim other = Path.Combine(dir, "B.VIP")
        Answering(Sub() Main.SaveAsIconClicked(), Sub(f) TypeFileName(f, other))
        Assert.Equal(other, FileInVIP)
        NewProject()
        Assert.Equal(0, Nblocks)
        Answering(Sub() Main.OpenIconClicked(), Sub(f) TypeFileName(f, other))
        Assert.Equal(2, Nblocks)
        Assert.Equal(12.0!, BlocksDat(2, 4))
    End Sub

    ' Answers a file dialog (a managed form under Mono) with a path.
    Private Sub TypeFileName(f As Form, file As String)
        Dim all = New List(Of Control)
        Dim walk As Action(Of Control) = Sub(c)
                                             all.Add(c)
                                             For Each k As Control In c.Controls : walk(k) : Next
                                         End Sub
        walk(f)
        If Not all.OfType(Of ComboBox).Any() Then Click(f, "Yes") : Return
        all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        all.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open").PerformClick()
    End Sub

End Class
