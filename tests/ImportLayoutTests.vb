' Job 18, import of a layout in Analyze (VIPImportLayout).
Public Class ImportLayoutTests

    ' Two hard modules, 4x2 and 2x2, side by side with flow 5 between them; the .PLT holds the
    ' layout the engine would have written (cost 5 x rectilinear distance 3 = 15).
    Private Function Analyze() As VIPOptimalOutput
        Dim main = StartMain()
        NewProject()
        AddModule(4, 2)
        AddModule(2, 2)
        MatrixCost(1, 2) = 5 : MatrixCost(2, 1) = 5
        FileInVIP = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "vipimport")).FullName, "L.VIP")
        File.WriteAllText(Path.ChangeExtension(FileInVIP, ".PLT"), "PLOT" & vbLf & "15,15,15,15,12,0" & vbLf &
            "1,4,2" & vbLf & "2,2,2" & vbLf & "1,2,1" & vbLf & "2,5,1" & vbLf & "0" & vbLf)
        ModuleHasBeenModified = False : MatrixHasBeenModified = False
        main.LabelAnalyze_Click(main.LabelAnalyze, EventArgs.Empty)
        Return main.SplitContainer1.Panel2.Controls.OfType(Of VIPOptimalOutput)().Single()
    End Function

    ' Import in Analyze: the dialog gets the file and OK (Cancel if it stays open); message boxes
    ' are closed and their texts returned.
    Private Function Import(analyzed As VIPOptimalOutput, rows As String) As List(Of String)
        Dim file = Path.Combine(Path.GetTempPath(), "vipimport", "Layout.CSV")
        IO.File.WriteAllText(file, "Module ID, X-Coordinate of LLC, Y-Coordinate of LLC, Length(along X), Width (along Y), " & vbLf & rows)
        Forms.VIPImportLayout = Nothing
        Return Answering(Sub() analyzed.buttonImportLayout.PerformClick(),
            Sub(f)
                Dim il = TryCast(f, VIPImportLayout)
                If il Is Nothing Then f.Close() : Return
                il.textLayoutFile.Text = file
                il.BeginInvoke(Sub()
                                   il.ButtonSave.PerformClick()
                                   If il.Visible Then il.ButtonCancel.PerformClick()
                               End Sub)
            End Sub)
    End Function

    <Fact> Public Sub ImportSetsModulesAndRecomputesCostRejectsForeignIds()
        Dim analyzed = Analyze()
        Dim said = Import(analyzed, "2,8,0,2,2" & vbLf & "3,8,4,2,2" & vbLf)
        Assert.Contains(said, Function(t) t.Contains("do not fit"))
        Assert.Equal(5.0!, XYcen(2, 1))
        Import(analyzed, "1,0,0,4,2" & vbLf & "2,8,0,2,2" & vbLf & vbLf & " Layout Parameters" & vbLf)
        Assert.Equal(9.0!, XYcen(2, 1))
        Assert.Equal(35.0, Val(analyzed.ListOptimal.Items(4).SubItems(2).Text))
        analyzed.buttonRestore.PerformClick()
        Assert.Equal(5.0!, XYcen(2, 1))
        analyzed.Close()
    End Sub

End Class
