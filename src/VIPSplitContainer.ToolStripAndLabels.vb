' Handles the clicks and mouse movement on the navigation labels, picture boxes, tool strip
' buttons and combo boxes of the split-container form. Several click handlers run the same steps
' in order: close every other form, reset all label colours, highlight the chosen label, store the
' label in LabelClicked and show a form through OpenDockedForm. Mouse-move handlers swap the
' banner image on VIPMainForm. Other handlers load benchmark project files, write a PC
' identification file, keep RalbeVoOrder in step with the seed combo box, and print the optimized
' output text page by page through the shared reader field.
Imports System
Imports System.IO
Imports Microsoft.Win32
Partial Public Class VIPSplitContainer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Opens the analysis form only when no part of the problem has changed since optimizing and
    ''' the stored layout loads with a "PLOT" header. Unlike the other label handlers, it does not
    ''' highlight its own label after ResetAllLabels.
    ''' </summary>
    Sub LabelAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAnalyze.Click
        Dim VIPOptimalOutputForm As Form

        Call CloseAllExceptMainForm()
        Call ResetAllLabels()

        ' A single set flag among the five stops the handler before LoadOptimalLayout runs, so a
        ' layout that is out of date is never plotted.
        If PDHasBeenModified Or MatrixHasBeenModified Or AnchorHasBeenModified Or ModuleHasBeenModified Or BoundaryHasBeenModified Then
            MsgBox("To analyse, first obtain an optimal layout for the modified problem.")
            Exit Sub
        End If

        Call LoadOptimalLayout()
        ' Any header other than "PLOT" counts as a missing layout, and FileClose is called before
        ' returning.
        If PlotFileHeader <> "PLOT" Then
            MsgBox("Unable to plot. Optimized layout not found.")
            Call FileClose()
            Exit Sub
        End If
        VIPOptimalOutputForm = New VIPOptimalOutput
        ' LabelClicked gets the label itself rather than sender, so the stored control does not
        ' depend on how the event was raised.
        LabelClicked = LabelAnalyze
        Call OpenDockedForm(VIPOptimalOutputForm)
    End Sub

    ''' <summary>
    ''' Runs ResetAllLabels before setting the highlight colours, because calling it afterwards
    ''' would clear them.
    ''' </summary>
    Private Sub LabelCopyRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCopyRight.Click
        Dim AboutForm As Form
        Call CloseAllExceptMainForm()
        Call ResetAllLabels()
        LabelCopyRight.BackColor = ColorBSelectedLabel
        LabelCopyRight.ForeColor = ColorFSelectedLabel
        AboutForm = New VIPAbout
        LabelClicked = sender
        Call OpenDockedForm(AboutForm)
    End Sub

    ''' <summary>
    ''' An authorized install opens the license form at once. Otherwise AuthorizationIssue chooses
    ''' the message. Only "Expired" still opens the form after its message, and a value not listed
    ''' shows nothing beyond the highlighted label.
    ''' </summary>
    Private Sub LabelLicenseInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelLicenseInfo.Click
        Dim LicenseForm As Form

        Call CloseAllExceptMainForm()
        Call ResetAllLabels()
        LabelLicenseInfo.BackColor = ColorBSelectedLabel
        LabelLicenseInfo.ForeColor = ColorFSelectedLabel
        LicenseForm = New VIPLicense
        If AuthorizationFlag = True Then
            LabelClicked = sender
            Call OpenDockedForm(LicenseForm)
            Exit Sub
        End If
        Select Case AuthorizationIssue
            Case "NoLicenseFile"
                MsgBox("License file not found.")
            Case "Expired"
                MsgBox("License has expired.")
                LabelClicked = sender
                Call OpenDockedForm(LicenseForm)
            Case "Invalid"
                MsgBox("Authorization file is corrupted.")
            Case "CPUID"
                MsgBox("Single PC license CPU ID does not match.")
            Case "HDSerial"
                MsgBox("Single PC license Hard Disk Serial No. does not match.")
        End Select
    End Sub

    ''' <summary>
    ''' Writes the CPU ID, disk serial and MAC address, one per line and in that order, to
    ''' "&lt;CPUID&gt;.TXT" in a folder the user picks. Cancelling the folder dialog writes nothing
    ''' and clears the highlight.
    ''' </summary>
    Private Sub LabelPCIdentification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPCIdentification.Click
        Dim CPUID As String
        Dim HDSerial As String
        Dim MACAddress As String
        Dim FileSystemHandle As FileStream
        Dim StreamWriterHandle As StreamWriter

        Call CloseAllExceptMainForm()
        Call ResetAllLabels()
        LabelPCIdentification.BackColor = ColorBSelectedLabel
        LabelPCIdentification.ForeColor = ColorFSelectedLabel
        ' All three identifiers are read before the folder dialog, so they are gathered even when
        ' the user then cancels.
        CPUID = GetCPUId()
        HDSerial = GetHDSerial()
        MACAddress = GetMAC()
        If VIPMainForm.FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.Cancel Then
            Call ResetAllLabels()
            Exit Sub
        End If
        ' File.Create replaces any earlier file of the same name in that folder, so running this
        ' twice keeps only the latest values.
        FileSystemHandle = File.Create(VIPMainForm.FolderBrowserDialog1.SelectedPath & "\" & CPUID & ".TXT")
        StreamWriterHandle = New StreamWriter(FileSystemHandle)
        StreamWriterHandle.WriteLine(CPUID)
        StreamWriterHandle.WriteLine(HDSerial)
        StreamWriterHandle.WriteLine(MACAddress)
        ' Closing the writer flushes the buffered lines into the file and also closes the stream
        ' beneath it.
        StreamWriterHandle.Close()
        FileSystemHandle.Close()
        Call ResetAllLabels()
        MsgBox("Your PC Identification file has been created by the name " & CPUID & ".TXT in Folder " & VIPMainForm.FolderBrowserDialog1.SelectedPath)
    End Sub

    ''' <summary>
    ''' Follows the same close, reset, highlight and open-docked steps as the other label handlers.
    ''' </summary>
    Private Sub LabelAuthorize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelAuthorize.Click
        Dim AuthorizeForm As Form

        Call CloseAllExceptMainForm()
        Call ResetAllLabels()
        ' This label uses fixed colours instead of ColorBSelectedLabel and ColorFSelectedLabel.
        LabelAuthorize.BackColor = Color.FromArgb(100, 237, 252)
        LabelAuthorize.ForeColor = Color.Blue
        AuthorizeForm = New VIPAuthorize
        LabelClicked = sender
        Call OpenDockedForm(AuthorizeForm)
    End Sub

    ''' <summary>
    ''' Returns the whole side panel to its base look: every navigation label gets the not-selected
    ''' foreground and a transparent background, and headings get the panel header colour. Callers
    ''' set their own highlight only after this runs.
    ''' </summary>
    Sub ResetAllLabels()
        LabelDistanceNorm.ForeColor = ColorFNotSelectedLabel
        LabelExport.ForeColor = ColorFNotSelectedLabel
        LabelPreference.ForeColor = ColorFNotSelectedLabel
        LabelGenerateAR.ForeColor = ColorFNotSelectedLabel
        LabelAnchor.ForeColor = ColorFNotSelectedLabel
        LabelPDPoints.ForeColor = ColorFNotSelectedLabel
        LabelPadding.ForeColor = ColorFNotSelectedLabel
        LabelMatrices.ForeColor = ColorFNotSelectedLabel
        LabelBoundaryConstraints.ForeColor = ColorFNotSelectedLabel
        LabelEnclosureAspectRatios.ForeColor = ColorFNotSelectedLabel
        LabelDistanceBounds.ForeColor = ColorFNotSelectedLabel
        LabelImport.ForeColor = ColorFNotSelectedLabel
        LabelCostType.ForeColor = ColorFNotSelectedLabel
        LabelDistanceNorm.ForeColor = ColorFNotSelectedLabel
        LabelAreaWeight.ForeColor = ColorFNotSelectedLabel
        LabelSeed.ForeColor = ColorFNotSelectedLabel
        LabelOptimize.ForeColor = ColorFNotSelectedLabel
        LabelAnalyze.ForeColor = ColorFNotSelectedLabel
        LabelPrintModuleProperties.ForeColor = ColorFNotSelectedLabel
        LabelPrintOutputData.ForeColor = ColorFNotSelectedLabel
        LabelPrintLayout.ForeColor = ColorFNotSelectedLabel
        LabelCopyRight.ForeColor = ColorFNotSelectedLabel
        LabelLicenseInfo.ForeColor = ColorFNotSelectedLabel
        LabelAuthorize.ForeColor = ColorFNotSelectedLabel
        LabelPCIdentification.ForeColor = ColorFNotSelectedLabel
        LabelHeadingModuleAttributes.ForeColor = ColorFPanelHeader
        LabelHeadingConstraints.ForeColor = ColorFPanelHeader
        LabelHeadingOptimization.ForeColor = ColorFPanelHeader
        LabelHeadingOutput.ForeColor = ColorFPanelHeader
        LabelHeadingLicense.ForeColor = ColorFPanelHeader
        LabelHeadingBenchmarks.ForeColor = ColorFPanelHeader
        ' Home is the one heading drawn as selected, in both foreground and background (see the
        ' last line of this method), so it shows as chosen until a handler highlights another
        ' label.
        LabelHeadingHome.ForeColor = ColorFSelectedLabel

        ' The panel behind the transparent labels sets the colour that unselected labels appear to
        ' have.
        FlowLayoutPanel1.BackColor = ColorBNotSelectedLabel
        SplitContainer1.Panel1.BackColor = ColorBNotSelectedLabel

        LabelHeadingBenchmarks.BackColor = Color.Transparent
        LabelPreference.BackColor = Color.Transparent
        LabelGenerateAR.BackColor = Color.Transparent
        LabelAnchor.BackColor = Color.Transparent
        LabelPDPoints.BackColor = Color.Transparent
        LabelPadding.BackColor = Color.Transparent
        LabelMatrices.BackColor = Color.Transparent
        LabelBoundaryConstraints.BackColor = Color.Transparent
        LabelEnclosureAspectRatios.BackColor = Color.Transparent
        LabelDistanceBounds.BackColor = Color.Transparent
        LabelImport.BackColor = Color.Transparent
        LabelCostType.BackColor = Color.Transparent
        LabelDistanceNorm.BackColor = Color.Transparent
        LabelAreaWeight.BackColor = Color.Transparent
        LabelSeed.BackColor = Color.Transparent
        LabelOptimize.BackColor = Color.Transparent
        LabelAnalyze.BackColor = Color.Transparent
        LabelExport.BackColor = Color.Transparent
        LabelPrintModuleProperties.BackColor = Color.Transparent
        LabelPrintOutputData.BackColor = Color.Transparent
        LabelPrintLayout.BackColor = Color.Transparent
        LabelCopyRight.BackColor = Color.Transparent
        LabelLicenseInfo.BackColor = Color.Transparent
        LabelAuthorize.BackColor = Color.Transparent
        LabelPCIdentification.BackColor = Color.Transparent
        LabelHeadingModuleAttributes.BackColor = Color.Transparent
        LabelHeadingConstraints.BackColor = Color.Transparent
        LabelHeadingOptimization.BackColor = Color.Transparent
        LabelHeadingOutput.BackColor = Color.Transparent
        LabelHeadingLicense.BackColor = Color.Transparent
        LabelHeadingHome.BackColor = ColorBSelectedLabel
    End Sub

    ''' <summary>
    ''' Counts down because closing a form removes it from Application.OpenForms. Walking upward
    ''' would shift later forms into indices already passed and skip them. Forms are matched by
    ''' their Name property, not by their type.
    ''' </summary>
    Sub CloseAllExceptMainForm()
        Dim fm As Form
        For i As Integer = System.Windows.Forms.Application.OpenForms.Count - 1 To 0 Step -1
            fm = System.Windows.Forms.Application.OpenForms.Item(i)
            If fm.Name <> "VIPMainForm" And fm.Name <> "VIPSplitContainer" Then fm.Close()
        Next
    End Sub

    ''' <summary>
    ''' The save action runs first, then the panel is reset and the other forms are closed, leaving
    ''' Home highlighted.
    ''' </summary>
    Private Sub ToolStripButtonSaveAs_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonSaveAs.Click
        Call SaveAsIconClicked()
        Call ResetAllLabels()
        Call CloseAllExceptMainForm()
        LabelHeadingHome.BackColor = ColorBSelectedLabel
        LabelHeadingHome.ForeColor = ColorFSelectedLabel
    End Sub

    ''' <summary>
    ''' Unlike Save As and Open, this does not close the docked forms.
    ''' </summary>
    Private Sub ToolStripButtonNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonNew.Click
        Call NewIconClicked()
        Call ResetAllLabels()
        LabelHeadingHome.BackColor = ColorBSelectedLabel
        LabelHeadingHome.ForeColor = ColorFSelectedLabel
    End Sub

    ''' <summary>
    ''' Other forms are closed only after the open action has finished.
    ''' </summary>
    Private Sub ToolStripButtonOpen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonOpen.Click
        Call OpenIconClicked()
        Call ResetAllLabels()
        Call CloseAllExceptMainForm()
    End Sub

    Private Sub ToolStripButtonSave_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonSave.Click
        Call SaveIconClicked()
        Call ResetAllLabels()
    End Sub

    Private Sub ToolStripButtonImportModuleData_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonImportModuleData.Click
        Call ImportModuleDataIconClicked()
        Call ResetAllLabels()
    End Sub

    ''' <summary>
    ''' Loads one of 13 benchmark projects. The matching file in VIPDir is copied into VIPAppDir and
    ''' opened from there. The previous project is saved first, and a cancel during that save stops
    ''' everything.
    ''' </summary>
    Private Sub ComboBoxBenchmark_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxBenchmark.SelectedIndexChanged
        Dim FileInVIPCurrent As String
        Dim BenchmarkSelected As Integer

        ' This default is always replaced, because the range check below lets only indices 1 to 13
        ' reach the Select Case, and each of those sets both paths.
        FileInVIPCurrent = VIPDir & "\L003.VIP"
        BenchmarkSelected = ComboBoxBenchmark.SelectedIndex
        ' An index of -1 or 0 returns before any forms close or labels reset, so picking that
        ' entry has no effect.
        If BenchmarkSelected <= 0 Or BenchmarkSelected > 13 Then
            Exit Sub
        End If
        Call CloseAllExceptMainForm()
        Call ResetAllLabels()

        VIPMainForm.SavePreviousProject()
        ' BenchmarkChosen is set only once the save of the previous project was not cancelled.
        If ICancel = 1 Then Exit Sub
        BenchmarkChosen = True
        ' An existing folder is left as it is. If it cannot be created, the handler stops before
        ' FileInVIP is changed.
        If Directory.Exists(VIPAppDir) Then
        Else
            Try
                Directory.CreateDirectory(VIPAppDir)
            Catch
                MsgBox("VIP-RALBEVO application data folder not found. An attempt to create it failed." & vbLf & "Benchmark problem cannot be run")
                Exit Sub
            End Try
        End If

        ' Each case gives the application-data copy and the installed source the same file name.
        ' For example, index 5 gives FileInVIP = VIPAppDir & "\L011-KEA91-11.VIP".
        Select Case BenchmarkSelected
            Case 1
                FileInVIP = VIPAppDir & "\L003.VIP"
                FileInVIPCurrent = VIPDir & "\L003.VIP"
            Case 2
                FileInVIP = VIPAppDir & "\L004B.VIP"
                FileInVIPCurrent = VIPDir & "\L004B.VIP"
            Case 3
                FileInVIP = VIPAppDir & "\L008.VIP"
                FileInVIPCurrent = VIPDir & "\L008.VIP"
            Case 4
                FileInVIP = VIPAppDir & "\L008FX.VIP"
                FileInVIPCurrent = VIPDir & "\L008FX.VIP"
            Case 5
                FileInVIP = VIPAppDir & "\L011-KEA91-11.VIP"
                FileInVIPCurrent = VIPDir & "\L011-KEA91-11.VIP"
            Case 6
                FileInVIP = VIPAppDir & "\L012PD.VIP"
                FileInVIPCurrent = VIPDir & "\L012PD.VIP"
            Case 7
                FileInVIP = VIPAppDir & "\L020.VIP"
                FileInVIPCurrent = VIPDir & "\L020.VIP"
            Case 8
                FileInVIP = VIPAppDir & "\L028.VIP"
                FileInVIPCurrent = VIPDir & "\L028.VIP"
            Case 9
                FileInVIP = VIPAppDir & "\L050.VIP"
                FileInVIPCurrent = VIPDir & "\L050.VIP"
            Case 10
                FileInVIP = VIPAppDir & "\L075.VIP"
                FileInVIPCurrent = VIPDir & "\L075.VIP"
            Case 11
                FileInVIP = VIPAppDir & "\L100.VIP"
                FileInVIPCurrent = VIPDir & "\L100.VIP"
            Case 12
                FileInVIP = VIPAppDir & "\L125A.VIP"
                FileInVIPCurrent = VIPDir & "\L125A.VIP"
            Case 13
                FileInVIP = VIPAppDir & "\L125B.VIP"
                FileInVIPCurrent = VIPDir & "\L125B.VIP"
        End Select
        ' FileInVIP already names the copy at this point, even when the source turns out to be
        ' missing and nothing is opened.
        If File.Exists(FileInVIPCurrent) Then
            ' Copy errors appear in the shell's dialog, and a user cancel raises no exception. The
            ' project is then opened straight away from FileInVIP.
            My.Computer.FileSystem.CopyFile(FileInVIPCurrent, FileInVIP, FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            Call VIPMainForm.OpenVIPFile120517()
        Else
            MsgBox("Benchmark problem data file not found in the application folder." & vbLf & "Repair or re-install VP-RALBEVO or restore the following file:" & vbLf & vbLf & FileInVIPCurrent)
        End If
        LabelHeadingHome.Select()
    End Sub

    Private Sub ComboBoxSeed_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxSeed.SelectedIndexChanged
        ' An index of -1 means nothing is selected; falling back to 0 keeps RalbeVoOrder
        ' non-negative here.
        If ComboBoxSeed.SelectedIndex < 0 Then
            ComboBoxSeed.SelectedIndex = 0
        End If
        ' RalbeVoOrder is the item index itself, so item i must stand for seed order i.
        RalbeVoOrder = ComboBoxSeed.SelectedIndex
    End Sub
    ''' <summary>
    ''' A lone "-" returns early. Otherwise it would fail the numeric check below and reset the
    ''' selection to 0 before "-1" could be finished.
    ''' </summary>
    Private Sub ComboBoxSeed_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxSeed.TextChanged
        If ComboBoxSeed.Text = "-" Then Exit Sub
        ' -1 is stored directly in RalbeVoOrder without changing the selected item.
        If ComboBoxSeed.Text = "-1" Then
            RalbeVoOrder = -1
            Exit Sub
        End If
        ' Only whole values from 1 to 2 * Nblocks select an item, and setting SelectedIndex
        ' updates RalbeVoOrder through SelectedIndexChanged. For example, with Nblocks = 10, "20"
        ' selects index 20 while "21" reverts to 0.
        If ValidateNumeric(ComboBoxSeed.Text) = True And Val(ComboBoxSeed.Text) > 0 And Val(ComboBoxSeed.Text) <= 2 * Nblocks Then
            ComboBoxSeed.SelectedIndex = CInt(Val(ComboBoxSeed.Text))
        Else
            ComboBoxSeed.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Resizes the item list to hold exactly the integers 0 to 2 * Nblocks, matching the upper
    ''' bound that TextChanged accepts. With Nblocks = 10 and only item 0 present, the first loop
    ''' adds 1 to 21 (22 items), and the second removes 22 (absent) and 21, leaving 0 to 20.
    ''' </summary>
    Private Sub ComboBoxSeed_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBoxSeed.MouseMove
        If ComboBoxSeed.Items.Count < 2 * Nblocks + 1 Then
            For I = ComboBoxSeed.Items.Count To 2 * Nblocks + 1
                ComboBoxSeed.Items.Add(I)
            Next
        End If
        ' Items are removed by value, not by position. With 31 items (0 to 30) and Nblocks = 10,
        ' the loop removes 31 (absent) and then 30 down to 21.
        If ComboBoxSeed.Items.Count > 2 * Nblocks + 1 Then
            For I = ComboBoxSeed.Items.Count To 2 * Nblocks + 1 Step -1
                ComboBoxSeed.Items.Remove(I)
            Next
        End If
        ' Puts back the stored default banner while the pointer is over the seed box.
        VIPMainForm.PictureBoxBanner.Image = VIPMainForm.PictureBoxStoreVIPBanner.Image
    End Sub
    Private Sub BoundaryConstraints_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        VIPMainForm.PictureBoxBanner.Image = My.Resources.BannerBoundaryShape
    End Sub

    Private Sub EnclosureAspectRatios_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        VIPMainForm.PictureBoxBanner.Image = My.Resources.BannerEnclosure
    End Sub
    Private Sub DistanceBounds_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        VIPMainForm.PictureBoxBanner.Image = My.Resources.BannerDistance
    End Sub
    Private Sub Anchor_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        VIPMainForm.PictureBoxBanner.Image = My.Resources.BannerAnchor
    End Sub
    Private Sub PDPoints_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        VIPMainForm.PictureBoxBanner.Image = My.Resources.BannerPD
    End Sub
    Private Sub PAD_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        VIPMainForm.PictureBoxBanner.Image = My.Resources.BannerPadding
    End Sub

    Private Sub Optimize_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        VIPMainForm.PictureBoxBanner.Image = My.Resources.BannerOptimize
    End Sub
    Private Sub AnalyzeOptimizeParameters_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        VIPMainForm.PictureBoxBanner.Image = My.Resources.BannerAnalyse
    End Sub

    ''' <summary>
    ''' Passes LabelOptimize as sender, so the optimize handler runs exactly as it would for a click
    ''' on that label.
    ''' </summary>
    Private Sub ToolStripButtonRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonRun.Click
        Call LabelOptimize_Click(LabelOptimize, e)
    End Sub

    ''' <summary>
    ''' Choosing index 0 turns the weight off and fixes it at "0.0". Index 1 turns it on and resets
    ''' it to "1.0", so any weight typed earlier is overwritten. Other indices leave TextWeight
    ''' unchanged.
    ''' </summary>
    Private Sub ComboBoxCostType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxCostType.SelectedIndexChanged
        Select Case ComboBoxCostType.SelectedIndex
            Case 0
                TextWeight.Enabled = False
                TextWeight.Text = "0.0"
            Case 1
                TextWeight.Enabled = True
                TextWeight.Text = "1.0"
        End Select
    End Sub
    Private Sub LabelSeed_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelSeed.MouseMove
        VIPMainForm.PictureBoxBanner.Image = My.Resources.BannerSeed
    End Sub

    Private Sub LabelCostType_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelCostType.MouseMove
        VIPMainForm.PictureBoxBanner.BackgroundImageLayout = ImageLayout.Center
        VIPMainForm.PictureBoxBanner.Image = My.Resources.CostFunctions
    End Sub

    Private Sub ComboBoxCostType_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ComboBoxCostType.MouseMove
        VIPMainForm.PictureBoxBanner.BackgroundImageLayout = ImageLayout.Center
        VIPMainForm.PictureBoxBanner.Image = My.Resources.CostFunctions
    End Sub

    Private Sub TextWeight_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TextWeight.MouseMove
        VIPMainForm.PictureBoxBanner.BackgroundImageLayout = ImageLayout.Center
        VIPMainForm.PictureBoxBanner.Image = My.Resources.CostFunctions
    End Sub

    Private Sub CostFunction_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        VIPMainForm.PictureBoxBanner.Image = My.Resources.RALBEVO_2006_Banner_Distance_Norms
    End Sub

    Private Sub DistanceNorm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DistanceNorm.MouseMove
        VIPMainForm.PictureBoxBanner.Image = My.Resources.RALBEVO_2006_Banner_Distance_Norms
    End Sub

    ''' <summary>
    ''' Prints the text output file that belongs to the current project. The PrintPage handler is
    ''' attached before any checks, and the shared reader is opened only once the file is known to
    ''' exist.
    ''' </summary>
    Private Sub LabelPrintLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPrintLayout.Click
        Dim LayoutPrintDocument As New System.Drawing.Printing.PrintDocument()
        AddHandler LayoutPrintDocument.PrintPage, AddressOf Me.PrintTextFileHandler
        Dim Vfilename As String

        Call ResetAllLabels()
        If FileInVIP = "" Then
            MsgBox("Unable to Print. Optimized Layout not found.")
            Call ResetAllLabels()
            Exit Sub
        End If
        ' Removes the last four characters of FileInVIP and appends ".OUT". For example,
        ' "C:\P\L003.VIP" becomes "C:\P\L003.OUT", so FileInVIP is expected to end in a
        ' four-character extension.
        Vfilename = FileInVIP.Substring(0, FileInVIP.Length - 4) & ".OUT"
        ' A project that has not been optimized yet has no output file.
        If Not File.Exists(Vfilename) Then
            MsgBox("Unable to Print. Optimized Layout not found.")
            Call ResetAllLabels()
            Exit Sub
        End If
        ' PrintTextFileHandler reads from this field, so the reader must be open before Print and
        ' closed only after it. Print returns once every page has been raised, and the reader is
        ' closed even if the dialog is cancelled.
        reader = New StreamReader(Vfilename)
        Dim LayoutPrintDialog As New PrintDialog()
        LayoutPrintDialog.UseEXDialog = True
        If DialogResult.OK = LayoutPrintDialog.ShowDialog() Then
            LayoutPrintDocument.Print()
        End If
        reader.Close()
    End Sub

    'userdefined functions
    Private Sub PrintTextFileHandler(ByVal sender As Object, ByVal ppeArgs As System.Drawing.Printing.PrintPageEventArgs)
        ' Called once per page during Print. It draws lines read from the shared reader until the
        ' page is full or the file ends. HasMorePages stays true whenever the page filled, so the
        ' next call resumes at the following line.
        Dim printFont As New System.Drawing.Font("Arial", 10)
        Dim g As Graphics = ppeArgs.Graphics
        ' On Mono, detected by the presence of the Mono.Runtime type, a uniform 0.72 scale is
        ' applied to both axes before any line positions are worked out.
        If Type.GetType("Mono.Runtime") IsNot Nothing Then g.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)

        Dim linesPerPage As Single
        Dim yPos As Single
        Dim count As Integer = 0
        Dim leftMargin As Single = ppeArgs.MarginBounds.Left
        Dim topMargin As Single = ppeArgs.MarginBounds.Top
        Dim line As String = Nothing
        ' This is a fractional count. With a margin height of 900 and a line height of 15,
        ' linesPerPage is 60 and count runs from 0 to 59; a height of 890 gives 59.33 and still
        ' allows 60 lines.
        linesPerPage = ppeArgs.MarginBounds.Height / printFont.GetHeight(g)
        While count < linesPerPage
            line = reader.ReadLine()
            If Not line Is Nothing Then
                yPos = topMargin + _
                    (count * printFont.GetHeight(g))
                g.DrawString(line, printFont, Brushes.Black, leftMargin, _
                   yPos, New StringFormat())
                count += 1
            Else
                Exit While
            End If
        End While

        ' A non-null last line means the loop stopped because the page was full. If the file ends
        ' exactly on a page boundary, one more page is requested, and it draws nothing.
        If Not line Is Nothing Then
            ppeArgs.HasMorePages = True
        Else
            ppeArgs.HasMorePages = False
        End If
    End Sub

    Private Sub LabelAreaWeight_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelAreaWeight.MouseMove
        VIPMainForm.PictureBoxBanner.BackgroundImageLayout = ImageLayout.Center
        VIPMainForm.PictureBoxBanner.Image = My.Resources.CostFunctions
    End Sub

    ''' <summary>
    ''' Opening the preferences form marks the project unsaved straight away, whether or not
    ''' anything is later changed.
    ''' </summary>
    Private Sub LabelPreference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPreference.Click
        Dim ModulePreferencesForm As Form

        Call CloseAllExceptMainForm()
        Call ResetAllLabels()
        LabelPreference.BackColor = ColorBSelectedLabel
        LabelPreference.ForeColor = ColorFSelectedLabel
        ModulePreferencesForm = New VIPModulePreferences
        LabelClicked = sender
        Call OpenDockedForm(ModulePreferencesForm)
        ProjectSaved = False
    End Sub

    ''' <summary>
    ''' The picture box handlers pass the matching label as sender, so LabelClicked stores the label
    ''' and not the picture box.
    ''' </summary>
    Private Sub PictureBoxPreference_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxPreference.Click
        Call LabelPreference_Click(LabelPreference, e)
    End Sub

    Private Sub PictureBoxAnchor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxAnchor.Click
        Call LabelAnchor_Click(LabelAnchor, e)
    End Sub

    ''' <summary>
    ''' Both the anchor and the preference picture boxes show the anchor banner.
    ''' </summary>
    Private Sub PictureBoxAnchor_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxAnchor.MouseMove, PictureBoxPreference.MouseMove
        VIPMainForm.PictureBoxBanner.Image = My.Resources.BannerAnchor
    End Sub

    Private Sub PictureBoxPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxPD.Click
        Call LabelPDPoints_Click(LabelPDPoints, e)
    End Sub

    Private Sub PictureBoxPD_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxPD.MouseMove
        VIPMainForm.PictureBoxBanner.Image = My.Resources.BannerPD
    End Sub

    Private Sub PictureBoxPadding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxPadding.Click
        Call LabelPadding_Click(LabelPadding, e)
    End Sub

    ''' <summary>
    ''' Both the padding and the matrices picture boxes show the padding banner.
    ''' </summary>
    Private Sub PictureBoxPadding_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxPadding.MouseMove, PictureBoxMatrices.MouseMove
        VIPMainForm.PictureBoxBanner.Image = My.Resources.BannerPadding
    End Sub

    Private Sub PictureBoxBoundary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxBoundary.Click
        Call LabelBoundaryConstraints_Click(LabelBoundaryConstraints, e)
    End Sub

    Private Sub PictureBoxBoundary_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxBoundary.MouseMove
        VIPMainForm.PictureBoxBanner.Image = My.Resources.BannerBoundaryShape
    End Sub

    ''' <summary>
    ''' After the label handler returns, this path also clears ProjectSaved.
    ''' </summary>
    Private Sub PictureBoxEnclosure_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxEnclosure.Click
        Call LabelEnclosureAspectRatios_Click(LabelEnclosureAspectRatios, e)
        ProjectSaved = False
    End Sub

End Class
