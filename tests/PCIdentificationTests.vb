' PC Identification writes <CPU id>.TXT (CPU id, disk serial, MAC) into the picked folder.
Public Class PCIdentificationTests

    <Fact>
    Public Sub PCIdentificationWritesTheIdentifiersFileInThePickedFolder()
        Dim main = StartMain()
        Dim folder = Directory.CreateDirectory("/tmp/vippcid").FullName
        For Each f In Directory.GetFiles(folder) : File.Delete(f) : Next
        ' The preset path makes OK in the folder dialog pick this emptied folder.
        Forms.VIPMainForm.FolderBrowserDialog1.SelectedPath = folder
        Dim clickLabel = Sub() ClickOn(main.LabelPCIdentification)

        ' Cancel must leave the folder empty.
        Answering(clickLabel, Sub(f) Click(f, "Cancel"))
        Assert.Empty(Directory.GetFiles(folder))

        Dim seen = Answering(clickLabel, Sub(f) Click(f, "OK"))
        Dim written = Directory.GetFiles(folder).Single()
        Dim lines = File.ReadAllLines(written)
        ' The file is named after its first line. It has three non-empty lines, and the third must
        ' match some interface's address in /sys/class/net with the colons removed and
        ' upper-cased.
        Assert.Equal(lines(0) & ".TXT", Path.GetFileName(written))
        Assert.Equal(3, lines.Count(Function(l) l <> ""))
        Assert.Contains(lines(2), Directory.GetDirectories("/sys/class/net").Select(
            Function(d) File.ReadAllText(d & "/address").Trim().Replace(":", "").ToUpperInvariant()))
        ' One message must name both the file and the folder.
        Assert.Contains(seen, Function(s) s.Contains(lines(0) & ".TXT in Folder " & folder))
    End Sub

End Class
