' Import of a layout in Analyze (VIPImportLayout).
Public Class ImportLayoutTests

    ' Two hard modules, 4x2 and 2x2, side by side with flow 5 between them; the .PLT holds the
    ' layout the engine would have written (cost 5 x rectilinear distance 3 = 15).
    Private Function Analyze() As VIPOptimalOutput
        Dim main = StartMain()
        NewProject()
        AddModule(4, 2)
        AddModule(2, 2)
        ' Flow cost is set both ways between modules 1 and 2, so either direction costs 5 per unit
        ' of distance.
        MatrixCost(1, 2) = 5 : MatrixCost(2, 1) = 5
        FileInVIP = Path.Combine(Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "vipimport")).FullName, "L.VIP")
        ' The .PLT has the same folder and base name as L.VIP, so opening Analyze reads this
        ' layout as the project's optimized one.
        File.WriteAllText(Path.ChangeExtension(FileInVIP, ".PLT"), "PLOT" & vbLf & "15,15,15,15,12,0" & vbLf &
            "1,4,2" & vbLf & "2,2,2" & vbLf & "1,2,1" & vbLf & "2,5,1" & vbLf & "0" & vbLf)
        ' All five modified flags are cleared, so the project counts as unchanged when Analyze
        ' opens.
        ModuleHasBeenModified = False : MatrixHasBeenModified = False : PDHasBeenModified = False
        AnchorHasBeenModified = False : BoundaryHasBeenModified = False
        main.LabelAnalyze_Click(main.LabelAnalyze, EventArgs.Empty)
        Return main.SplitContainer1.Panel2.Controls.OfType(Of VIPOptimalOutput)().Single()
    End Function

    ''' <summary>
    ''' Writes Layout.CSV with the import's header row, followed by the given rows of ID, lower-left
    ''' X, lower-left Y, length and width.
    ''' </summary>
    Private Function LayoutFile(rows As String) As String
        Dim file = Path.Combine(Path.GetTempPath(), "vipimport", "Layout.CSV")
        IO.File.WriteAllText(file, "Module ID, X-Coordinate of LLC, Y-Coordinate of LLC, Length(along X), Width (along Y), " & vbLf & rows)
        Return file
    End Function

    <Fact> Public Sub ImportSetsModulesAndRecomputesCostRejectsForeignIds()
        Dim analyzed = Analyze()
        Dim dialog As New VIPImportLayout
        ' Module 3 is not in the project, so the file is refused as not fitting. Module 2's centre
        ' X stays at 5, as the .PLT placed it.
        dialog.textLayoutFile.Text = LayoutFile("2,8,0,2,2" & vbLf & "3,8,4,2,2" & vbLf)
        Assert.Contains(Answering(Sub() ClickOn(dialog.ButtonSave)), Function(t) t.Contains("do not fit"))
        Assert.Equal(5.0!, XYcen(2, 1))
        ' Module 2 at lower-left X 8 with length 2 gets centre 8 + 2/2 = 9. The blank line and the
        ' parameters heading after the rows are accepted.
        Dim file = LayoutFile("1,0,0,4,2" & vbLf & "2,8,0,2,2" & vbLf & vbLf & " Layout Parameters" & vbLf)
        ' The dialog is shown from the button, so its fields are filled in the callback. Any other
        ' form that appears is closed.
        Answering(Sub() analyzed.buttonImportLayout.PerformClick(),
                  Sub(f)
                      Dim il = TryCast(f, VIPImportLayout)
                      If il Is Nothing Then f.Close() : Return
                      il.textLayoutFile.Text = file
                      il.ButtonSave.PerformClick()
                  End Sub)
        Assert.Equal(9.0!, XYcen(2, 1))
        ' Centres at X 2 and 9 with equal Y are 7 apart, so the cost is 5 x 7 = 35.
        Assert.Equal(35.0, Val(analyzed.ListOptimal.Items(4).SubItems(2).Text))
        ' Restore returns to the layout read from the .PLT, with module 2's centre X back at 5.
        analyzed.buttonRestore.PerformClick()
        Assert.Equal(5.0!, XYcen(2, 1))
        analyzed.Close()
    End Sub

End Class
