Public Class VIPImportModules
    ''' <summary>
    ''' Reads back the CSV files VIPExport writes. Every file is checked as a whole first, so a file
    ''' that is not in the format gets a message and changes nothing.
    ''' </summary>
    Private Sub VIPImportModules_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        VIPSplitContainer.ResetAllLabels()
    End Sub

    ''' <summary>
    ''' Line K holds ID K, then length and width for a hard module or area and the aspect-ratio
    ''' bounds (lower below upper, as the project loader requires) for a soft one. The modules
    ''' replace those of the project and are made by CreateModule from defaults that hold each
    ''' line's values, so mobility, orientation and the ratio set follow the module preferences.
    ''' </summary>
    Private Sub ButtonImportModules_Click(sender As Object, e As EventArgs) Handles ButtonImportModules.Click
        Dim Rows As List(Of Single()) = ReadCSV("Module Dimensions")
        If Rows Is Nothing Then Exit Sub
        Dim K, J As Integer
        Dim OK As Boolean = Rows.Count > 0 And Rows.Count <= UBound(BlocksDat, 1)
        For K = 1 To Rows.Count
            Dim R As Single() = Rows(K - 1)
            If R.Length < 3 OrElse R.Length > 4 OrElse R(0) <> K OrElse R.Min <= 0 OrElse (R.Length = 4 AndAlso R(2) >= R(3)) Then OK = False
        Next
        If Not OK Then
            MsgBox("File " & OpenFileDialog1.FileName & " is not a module dimension file." & vbLf & _
                   "Each line must hold: ID, length, width (hard module) or ID, area, minimum and maximum aspect ratio (soft module)." & vbLf & _
                   "No module has been imported.")
            Exit Sub
        End If

        Dim SavedDefaults As Single() = BUSDefaults.Clone
        Nblocks = 0
        ' The imported modules start from a new project's matrices until a flow or unit-cost
        ' file is imported.
        DefaultMatrices()
        For K = 1 To Rows.Count
            For J = 0 To 17
                BlocksDat(K, J) = 0.0
            Next
            If Rows(K - 1).Length = 3 Then
                BUSDefaults(6) = 1
                BUSDefaults(1) = Rows(K - 1)(1)
                BUSDefaults(2) = Rows(K - 1)(2)
            Else
                BUSDefaults(6) = 2
                BUSDefaults(3) = Rows(K - 1)(1)
                BUSDefaults(4) = Rows(K - 1)(2)
                BUSDefaults(5) = Rows(K - 1)(3)
            End If
            VIPMainForm.CreateModule()
        Next
        BUSDefaults = SavedDefaults

        ' Grids and drawing are refreshed as OpenVIPFile120517 does after reading a project; the
        ' view is a square of the longest side any module can take.
        maxLengthOfModule = 0
        For K = 1 To Nblocks
            If BlocksDat(K, 16) = 0 Then
                maxLengthOfModule = Math.Max(maxLengthOfModule, Math.Max(BlocksDat(K, 3), BlocksDat(K, 4)))
            Else
                For Each AR As Single In {BlocksDat(K, 10), BlocksDat(K, 11)}
                    maxLengthOfModule = Math.Max(maxLengthOfModule, Math.Sqrt(BlocksDat(K, 9) * Math.Max(AR, 1 / AR)))
                Next
            End If
        Next
        With VIPMainForm
            .StartProject()
            .CreateModulesGridRows()
            .LabelNoDataToDisplay.Visible = False
            .buttonDelete.Enabled = True
            .Draw.xMin = 0
            .Draw.xMax = maxLengthOfModule
            .Draw.yMin = 0
            .Draw.yMax = maxLengthOfModule
            .Draw.SetMinMaxForPictureBox()
            .DrawModule()
            ' The modules changed, so any optimized layout of the project no longer applies.
            PlotFileINVALID()
            .LabelYellowStatusBar.Text = "Optimized layout has not been generated yet."
            .LabelToolTipDataGrid.Text = "Project with " & Str(Nblocks) & " modules successfully imported. "
            For K = 0 To Nblocks - 1
                .LoadDataGridRow(K)
            Next
        End With
        ModuleHasBeenModified = True
        ProjectSaved = False
        MsgBox("All " & Str(Nblocks) & " modules have been imported." + vbLf + "File name: " + OpenFileDialog1.FileName)
    End Sub

    Private Sub ButtonImportFlowMatrix_Click(sender As Object, e As EventArgs) Handles ButtonImportFlowMatrix.Click
        ImportMatrix(MatrixFlow, "Flow")
    End Sub

    Private Sub ButtonImportUnitCostMatrix_Click(sender As Object, e As EventArgs) Handles ButtonImportUnitCostMatrix.Click
        ImportMatrix(MatrixUnit, "Unit Cost")
    End Sub

    ''' <summary>
    ''' The file must hold one line of Nblocks values per module. Matrix is the shared array itself,
    ''' and the cost matrix is rebuilt as flow times unit cost, as the project loader does.
    ''' </summary>
    Private Sub ImportMatrix(ByVal Matrix(,) As Single, ByVal MatrixType As String)
        If Nblocks = 0 Then
            MsgBox("Import the module dimensions before the matrices.")
            Exit Sub
        End If
        Dim Rows As List(Of Single()) = ReadCSV(MatrixType & " Matrix")
        If Rows Is Nothing Then Exit Sub
        If Rows.Count <> Nblocks OrElse Rows.Exists(Function(R) R.Length <> Nblocks) Then
            MsgBox("File " & OpenFileDialog1.FileName & " is not a """ & MatrixType & """ matrix of this project." & vbLf & _
                   "It must hold " & Str(Nblocks) & " lines of " & Str(Nblocks) & " values. Nothing has been imported.")
            Exit Sub
        End If
        Dim I, J As Integer
        For I = 1 To Nblocks
            For J = 1 To Nblocks
                Matrix(I, J) = Rows(I - 1)(J - 1)
                MatrixCost(I, J) = MatrixFlow(I, J) * MatrixUnit(I, J)
            Next
        Next
        VIPMainForm.LoadFlowMatrixColumn()
        MatrixHasBeenModified = True
        ProjectSaved = False
        MsgBox("All " & Str(Nblocks) & " rows of """ & MatrixType & """ matrix have been imported." + vbLf + "File name: " + OpenFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' Reads the chosen file as VIPMatrix.ButtonImport_Click does: every character but digits,
    ''' comma and period becomes a space and Val reads each field. Blank fields are dropped, since
    ''' VIPExport writes a quoted "," between matrix values; blank lines are skipped. Returns
    ''' Nothing when no file is chosen or it cannot be opened.
    ''' </summary>
    Private Function ReadCSV(ByVal FileKind As String) As List(Of Single())
        OpenFileDialog1.Title = "Import " & FileKind
        OpenFileDialog1.FileName = "*.CSV"
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Return Nothing
        FileClose(1)
        Try
            FileOpen(1, OpenFileDialog1.FileName, OpenMode.Input, OpenAccess.Read)
        Catch
            MsgBox("The system cannot access the file:  " + vbLf + OpenFileDialog1.FileName + vbLf + "It may be open in another application.")
            Return Nothing
        End Try
        Dim Rows As New List(Of Single())
        Do Until EOF(1)
            Dim InputLine As String = LineInput(1)
            Dim Data As String = System.Text.RegularExpressions.Regex.Replace(InputLine, "[^\d,.]", " ")
            If Trim(InputLine) <> "" Then Rows.Add(Data.Split(","c).Where(Function(F) Trim(F) <> "").Select(Function(F) CSng(Val(F))).ToArray())
        Loop
        FileClose(1)
        Return Rows
    End Function
End Class
