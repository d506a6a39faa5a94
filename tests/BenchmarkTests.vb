' The Benchmarks combo copies a shipped problem into VIPAppDir and opens it.
Public Class BenchmarkTests

    ''' <summary>
    ''' Opens benchmark problems from the combo box and checks both a loaded problem and a missing
    ''' one.
    ''' </summary>
    <Fact> Public Sub Benchmark_OpensShippedProblemAndReportsMissingOne()
        NewProject()
        Dim main = StartMain()
        ' Index 1 loads a three-module problem: BlocksDat columns 3 and 4 give 8x8, 4x12 and 12x4.
        main.ComboBoxBenchmark.SelectedIndex = 1
        Assert.Equal(3, Nblocks)
        Assert.Equal({8.0!, 4.0!, 12.0!}, {BlocksDat(1, 3), BlocksDat(2, 3), BlocksDat(3, 3)})
        Assert.Equal({8.0!, 12.0!, 4.0!}, {BlocksDat(1, 4), BlocksDat(2, 4), BlocksDat(3, 4)})
        Assert.True(File.Exists(FileInVIP) And FileInVIP.StartsWith(VIPAppDir))
        ' Index 13 asks for L125B.VIP, which is absent. The collected message texts must call it
        ' not found, and answering No dismisses the message.
        Dim said = Answering(Sub() main.ComboBoxBenchmark.SelectedIndex = 13, Sub(f) Click(f, "No"))
        Assert.Contains(said, Function(t) t.Contains("not found") And t.Contains("L125B.VIP"))
    End Sub

End Class
