' Hosts the main window in a split container and links its side labels and toolbar icons to
' VIPMainForm; its main job is launching an optimization. On Load the combo lists are filled,
' VIPMainForm is docked into the right panel by OpenDockedForm, and the authorization check runs.
' LabelOptimize_Click copies the UI choices into shared settings and validates module, cost,
' anchor and boundary data. It then writes an input file, calls the engine through
' VIPMainForm.RALBEVOfort, deletes the work files, and loads and draws the result. Most other
' label handlers record LabelClicked and forward to a VIPMainForm method.
Imports System.IO


Partial Public Class VIPSplitContainer
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelOptimize As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSeed As System.Windows.Forms.ComboBox
    Friend WithEvents LabelHeadingHome As System.Windows.Forms.Label


    ''' <summary>
    ''' Runs one optimization in a fixed order: UI settings, validation prompts, authorization gate,
    ''' input file generation, the engine call, file clean-up, then result handling chosen by
    ''' PlotFileHeader. Every early Exit Sub leaves the data and files as they were, because nothing
    ''' is written before GenRALBEVOInp. Several of the exits also restore labels and cursors.
    ''' </summary>
    Public Sub LabelOptimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelOptimize.Click

        Dim j, ipos As Integer
        Dim k As Short
        Dim WaitEstimate As Single
        Dim TempString, TempString2 As String
        Dim num, num2 As Short
        Dim N As Integer

        Dim StringSeed As String

        Dim IntervalTime As Double
        Dim ErrorSpecfile As String

        Dim flagno As Short
        Dim TempStringAE As String = "None"
        ErrorSpecfile = ""
        Dim CountNoFlowWarnings As Integer = 0

        CloseAllExceptMainForm()
        ResetAllLabels()

        LabelOptimize.BackColor = ColorBSelectedLabel
        LabelOptimize.ForeColor = ColorFSelectedLabel

        Dim TimerOptimizationClock As New System.Windows.Forms.Timer
        Dim TimeStart As Date = Nothing
        Dim TimeEnd As Date = Nothing
        ' TimeStart is taken before any prompt, so the reported duration also includes the time
        ' the user spends answering the message boxes below.
        TimeStart = System.DateTime.Now

        ' An empty FileInVIP means the project has never been saved. Nblocks then only chooses the
        ' message: with modules present the user is asked to save, otherwise to enter data.
        If FileInVIP = "" Then

            ResetAllLabels()
            If Nblocks > 0 Then
                MsgBox("Please save before optimization." & vbLf & "Choose ""Save"" from the ""File"" menu.")
            Else
                MsgBox("No data exists. Enter data or open an existing *.VIP data file.")
            End If

            VIPMainForm.PictureBoxModule.Cursor = Cursors.SizeAll
            Me.Cursor = Cursors.Default

            Exit Sub
        End If


        Title = VIPMainForm.ProjectTitleText.Text
        ' With no selection (index -1) RalbeVoIOBJ keeps its previous value.
        If DistanceNorm.SelectedIndex = 0 Then RalbeVoIOBJ = 1
        If DistanceNorm.SelectedIndex = 1 Then RalbeVoIOBJ = 2
        If DistanceNorm.SelectedIndex = 2 Then RalbeVoIOBJ = 3

        ' SelectedIndex is -1 when no seed is chosen. That value is stored in RalbeVoOrder as well
        ' as driving LoopSeedFlag.
        RalbeVoOrder = ComboBoxSeed.SelectedIndex
        If RalbeVoOrder = -1 Then LoopSeedFlag = 1 Else LoopSeedFlag = 0 ' loop with all seeds only when none is selected

        If ComboBoxCostType.SelectedIndex = 0 Then RalbeVoWeight = 0.0!
        ' Val returns 0 for text that does not start with a number, so a blank or non-numeric
        ' weight gives the zero-weight functions.
        If ComboBoxCostType.SelectedIndex = 1 Then RalbeVoWeight = Val(TextWeight.Text)
        ' A weight at or below 0.000001 is treated as zero. With ConSym this gives functions 1 to
        ' 4; a weight of exactly 0.000001 matches none of the four lines and leaves
        ' RalbeVoFunction as it was.
        If RalbeVoWeight < 0.000001 And ConSym = True Then RalbeVoFunction = 1
        If RalbeVoWeight < 0.000001 And ConSym = False Then RalbeVoFunction = 2
        If RalbeVoWeight > 0.000001 And ConSym = True Then RalbeVoFunction = 3
        If RalbeVoWeight > 0.000001 And ConSym = False Then RalbeVoFunction = 4

        FileClose() ' close any files that may be open

        ' NDiscreteSets becomes the highest discrete set number used by any module whose column 16
        ' is 1. For example, modules using sets 1 and 3 give NDiscreteSets = 3. Sets 1, 2 and 3
        ' are then all checked, so an empty set 2 stops the run.
        NDiscreteSets = 0
        For num = 1 To Nblocks
            If BlocksDat(num, 16) = 1 And BlocksDat(num, 12) > 0 Then
                If NDiscreteSets < BlocksDat(num, 12) Then NDiscreteSets = BlocksDat(num, 12)
            End If
        Next num
        If NDiscreteSets > 0 Then ' determine Number of discrete aspect ratio sets
            For num = 1 To NDiscreteSets
                If NDiscI(num) <= 0 Then
                    ResetAllLabels()
                    MsgBox("Optimization Not possible." & vbLf & "Discret Aspect Ratio Set" & Str(num) & " Not specified.")
                    Exit Sub
                End If
            Next num
        End If

        For num = 1 To Nblocks ' check that lower bound of aspect ratio < upper bound
            ' The bounds are compared only for modules whose column 16 is 1. The two loops after
            ' it check for a positive lower bound and a positive upper bound on every module.
            If BlocksDat(num, 16) = 1 And BlocksDat(num, 10) >= BlocksDat(num, 11) Then
                MsgBox("Error: For Soft Module " & Str(num) & ":" & vbLf & "The lower bound on aspect ratio is equal to or greater than the upper bound." & vbLf & "Optmization not possible.")
                Exit Sub
            End If

        Next
        For num = 1 To Nblocks
            If BlocksDat(num, 10) < 0.001 Then
                MsgBox("Lower bound on the Aspect Ratio of Module " & Str(num) & " is not specified correctly. It must be a reasonable positive value.")
                Exit Sub
            End If
        Next
        For num = 1 To Nblocks
            If BlocksDat(num, 11) < 0.001 Then
                MsgBox("Upper bound on the Aspect Ratio of Module " & Str(num) & " is not specified correctly. It must be a reasonable positive value.")
                Exit Sub
            End If
        Next

        ' Only the row of each module is scanned, so cost from the module to others counts but
        ' cost from others to it does not. The diagonal entry is included.
        For num = 1 To Nblocks ' check that no module has zero cost with other modules
            flagno = 0
            For num2 = 1 To Nblocks
                If MatrixCost(num, num2) > 0.001 Then
                    flagno = 1
                    Exit For
                End If
            Next num2
            ' A module counts as having no flow only when none of its costs to other modules
            ' exceeds 0.001 and it is not a forbidden area.
            If flagno = 0 And ForbiddenAreaModules(num) = 0 Then
                CountNoFlowWarnings = CountNoFlowWarnings + 1
                VIPMainForm.msg = "Module " & Str(num) & " has no flow."
                VIPMainForm.msg = VIPMainForm.msg & vbLf & "Continue checking flow for other modules?"

                VIPMainForm.style = MsgBoxStyle.YesNoCancel
                VIPMainForm.response = MsgBox(VIPMainForm.msg, VIPMainForm.style)
                ' No stops asking about further modules but keeps the count so far for the summary
                ' prompt. Cancel aborts the whole run.
                If VIPMainForm.response = vbNo Then
                    Exit For
                End If
                If VIPMainForm.response = vbCancel Then
                    ResetAllLabels()
                    Exit Sub
                End If
            End If
        Next num

        ' A run continues silently when no module lacks flow. Otherwise the user must confirm once
        ' more, even after answering Yes to each module prompt.
        If CountNoFlowWarnings > 0 Then
            VIPMainForm.msg = "Warning: " & CountNoFlowWarnings & " module(s)  found without any flow."
            VIPMainForm.msg = VIPMainForm.msg & vbLf & "Prceed with optimization?"
            VIPMainForm.style = MsgBoxStyle.YesNo
            VIPMainForm.response = MsgBox(VIPMainForm.msg, VIPMainForm.style)
            If VIPMainForm.response = vbNo Then
                ResetAllLabels()
                Exit Sub
            End If
        End If

        N = IBUS


        ' This check comes after the per-module loops; with zero modules those loops do nothing,
        ' so the user reaches this message.
        If Nblocks < 2 Then
            ResetAllLabels()
            MsgBox("Optimization not possible." & vbLf & "Number of modules < 2.")
            Exit Sub
        End If

        For k = 1 To Nblocks
            ' The first module with column 17 set to 1 stops the run. LabelHeadingHome is
            ' highlighted to point the user at the place where positions are entered.
            If BlocksDat(k, 17) = 1 Then
                ResetAllLabels()
                LabelHeadingHome.BackColor = Color.FromArgb(100, 237, 252)
                LabelHeadingHome.ForeColor = Color.Blue
                MsgBox("Optimization not possible." & vbLf & "Position of anchored module " & Str(k) & " not specified.")

                VIPMainForm.PictureBoxModule.Cursor = Cursors.SizeAll
                Me.Cursor = Cursors.Default

                Exit Sub
            End If
        Next k


        TagContinuousScattered()

        '***************** New section for closed boundary

        If BoundaryClosedStatus = True And NBoundaryBlocks > 0 Then


            ' Both areas are sums of column 3 times column 4. With modules totalling 100, an
            ' enclosure of 100 gives the "too restrictive" prompt and 110 gives "too tight", since
            ' it is below 1.2 × 100 = 120. An enclosure of 120 or more gives no prompt.
            AreaAllModules = 0
            For k = 1 To Nblocks
                AreaAllModules = AreaAllModules + BlocksDat(k, 3) * BlocksDat(k, 4)
            Next k
            AreaEnclosure = 0
            For k = 1 To NBoundaryBlocks
                AreaEnclosure = AreaEnclosure + BoundaryBlocksDat(k, 3) * BoundaryBlocksDat(k, 4)
            Next k

            If AreaEnclosure <= AreaAllModules Then
                TempString = "The boundary constraint is too restrictive. Optimization may not work correctly." & vbLf & "Enclosure area is less than or equal to the total area of all modules." & vbLf & vbLf & "Are you sure you want to continue?"

                VIPMainForm.style = MsgBoxStyle.YesNo
                VIPMainForm.response = MsgBox(TempString, VIPMainForm.style)
                If VIPMainForm.response = vbNo Then
                    ResetAllLabels()
                    Exit Sub
                End If
            ElseIf AreaEnclosure < 1.2 * AreaAllModules Then
                TempString = "The boundary constraint is too tight. Optimization may not work correctly." & vbLf & "Enclosure area is close to the total area of all modules." & vbLf & vbLf & "Are you sure you want to continue?"
                VIPMainForm.style = MsgBoxStyle.YesNo
                VIPMainForm.response = MsgBox(TempString, VIPMainForm.style)
                If VIPMainForm.response = vbNo Then
                    ResetAllLabels()
                    Exit Sub
                End If
            End If
        End If
        '****************************** End new section for closed boundary


        CheckRestrictionsOnThisVersion()

        ' OKGO is read after CheckRestrictionsOnThisVersion. A non-positive Val(ProductText(10))
        ' gives the general restriction message. Otherwise AuthorizationIssue picks the message,
        ' and values outside the listed cases show none. Either way the run stops with cursors and
        ' labels restored.
        If OKGO = False Then
            If Val(ProductText(10)) <= 0 Then
                MsgBox("With this evaluation version, you may optimize the first 4 benchmark problems without modifying the dimensions of modules." & vbLf & "You may modify any other parameters of these bench mark problems including matrices." & vbLf & "The problem you are trying to solve needs a license." & vbLf & "Please contact us for a license: sales@vendor.example.")
            Else
                Select Case AuthorizationIssue
                    Case "NoLicenseFile"
                        MsgBox("License file not found.")
                    Case "Expired"
                        MsgBox("License has expired.")
                    Case "Invalid"
                        MsgBox("Authorization file is corrupted.")
                    Case "CPUID"
                        MsgBox("Single PC license CPU ID does not match.")
                    Case "HDSerial"
                        MsgBox("Single PC license Hard Disk Serial No. does not match.")
                    Case "None"
                        MsgBox("This problem has " & Nblocks & " modules but your license is limited to " & Val(ProductText(10)) & " modules." & vbLf & vbLf & "Please contact sales@vendor.example for a license upgrade.")
                End Select

            End If

            VIPMainForm.PictureBoxModule.Cursor = Cursors.SizeAll
            Me.Cursor = Cursors.Default
            ResetAllLabels()
            Exit Sub

        End If ' OKGO = False

        ' Grid edits are copied into BlocksDat here so that the generated input file includes
        ' them.
        VIPMainForm.TransferDataGridToBlocksDat()

        ' FileRALBEVO receives the name derived from FileInVIP with the .INP extension. The
        ' generator, the engine call and both clean-up blocks all use that one name.
        SetFileName(".INP", FileInVIP, FileRALBEVO)

        ' TempStringAE starts as "None" and is compared with that value afterwards; any other text
        ' is shown as the error kind and ends the run before the engine is called.
        GenRALBEVOInp(FileRALBEVO, TempStringAE)

        If TempStringAE <> "None" Then
            MsgBox("Unable to continue. " & TempStringAE & " error occurred in generating data for RALBEVO.")
            Exit Sub
        End If


        ' WaitEstimate is in seconds and is only used in the status text. Module counts outside 3
        ' to 500 match no case and keep 0.
        Select Case Nblocks
            Case 3 To 8
                WaitEstimate = 0.2
            Case 9 To 12
                WaitEstimate = 0.4
            Case 13 To 20
                WaitEstimate = 0.6
            Case 21 To 28
                WaitEstimate = 1
            Case 29 To 40
                WaitEstimate = 10
            Case 41 To 60
                WaitEstimate = 15
            Case 61 To 75
                WaitEstimate = 25
            Case 76 To 100
                WaitEstimate = 30
            Case 101 To 125
                WaitEstimate = 120
            Case 126 To 200
                WaitEstimate = 600
            Case 201 To 500
                WaitEstimate = 3000
        End Select

        ' Pickup/drop-off data or boundary blocks add half again. For example, 30 modules with a
        ' boundary give 10 × 1.5 = 15 seconds.
        If IPDFLAG = 1 Or NBoundaryBlocks > 0 Then
            WaitEstimate = 1.5 * WaitEstimate
        End If

        VIPMainForm.labelUnderRALBEVOBanner.ForeColor = Color.Blue

        VIPMainForm.ToolStripProgressBar1.Minimum = 0
        VIPMainForm.ToolStripProgressBar1.Maximum = 1000
        VIPMainForm.ToolStripProgressBar1.Value = VIPMainForm.ToolStripProgressBar1.Minimum
        Dim i As Integer = Nothing
        ' The loop fills the bar to its maximum at once. The engine call below runs on this
        ' thread, so the bar stays full until it returns and is then reset to 0.
        For i = 0 To VIPMainForm.ToolStripProgressBar1.Maximum
            VIPMainForm.ToolStripProgressBar1.Value = i
        Next i

        TempString = "Optimization in progress. Please wait............On a 2.5 GHz CPU it may take about " & WaitEstimate & " seconds."
        VIPMainForm.labelUnderRALBEVOBanner.Text = TempString

        Me.Cursor = Cursors.WaitCursor
        VIPMainForm.PictureBoxModule.Cursor = Cursors.WaitCursor


        ' The elapsed time reported at the end comes from TimeStart and TimeEnd, not from this
        ' timer.
        TimerOptimizationClock.Start()


        ' The file name is passed as a fixed 256-character array. Mid returns the text from
        ' position k+1, and only its first character is stored. Positions past the end of the name
        ' get the null character, and a longer name keeps only its first 256 characters.
        Static TempStringPF(0 To 255) As Char
        For k = 0 To 255
            TempStringPF(k) = Mid(FileRALBEVO, k + 1)
        Next

        ' If the engine throws, the full exception text is shown and the UI is restored. The same
        ' work files as on success are removed: the input file, the .ERR file, and the .ROB file
        ' only when a single seed was chosen (LoopSeedFlag 0).
        Try
            VIPMainForm.RALBEVOfort(TempStringPF) ' Call RALBEVO
        Catch ex As Exception
            MsgBox(ex.ToString)
            VIPMainForm.ToolStripProgressBar1.Value = 0
            Me.Cursor = Cursors.Default
            VIPMainForm.PictureBoxModule.Cursor = Cursors.SizeAll
            TimerOptimizationClock.Stop()
            TimerOptimizationClock.Dispose()
            VIPMainForm.labelUnderRALBEVOBanner.Text = "Optimization failed due to an error in the RALBEVO engine."
            FileClose()
            Try
                File.Delete(FileRALBEVO)
                SetFileName(".ROB", FileInVIP, ErrorSpecfile)
                If LoopSeedFlag = 0 Then File.Delete(ErrorSpecfile)
                SetFileName(".ERR", FileInVIP, ErrorSpecfile)
                File.Delete(ErrorSpecfile)
                FileClose()
            Catch errobj2 As Exception
                MsgBox(errobj2.ToString)
            End Try
            Exit Sub
        End Try

        ' Files opened through the VB file functions are closed first so that the deletions below
        ' are not blocked by open handles.
        FileClose()

        ' Clean-up after a normal return. Failures here are reported by message only, and the
        ' result is still loaded.
        Try
            File.Delete(FileRALBEVO)
            SetFileName(".ROB", FileInVIP, ErrorSpecfile)
            If LoopSeedFlag = 0 Then File.Delete(ErrorSpecfile)
            SetFileName(".ERR", FileInVIP, ErrorSpecfile)
            File.Delete(ErrorSpecfile)
        Catch errobj2 As Exception
            MsgBox(errobj2.Message)
        End Try


        ' Reset after a run that gets this far; each click sets it again from the seed selection.
        LoopSeedFlag = 0

        VIPMainForm.ToolStripProgressBar1.Value = 0

        Me.Cursor = Cursors.Default
        VIPMainForm.PictureBoxModule.Cursor = Cursors.SizeAll

        TimerOptimizationClock.Stop()

        TimeEnd = System.DateTime.Now
        IntervalTime = TimerOptimizationClock.Interval
        TimerOptimizationClock.Dispose()

        ' TotalSeconds of the Date difference gives a fractional count, so the banner shows a
        ' decimal value rather than whole seconds.
        VIPMainForm.labelUnderRALBEVOBanner.Text = "Optimization finished.  With the available resources of your system, the optimization algorithm took " & (TimeEnd - TimeStart).TotalSeconds & " seconds."
        VIPMainForm.LabelToolTipDataGrid.Text = "Optimal layout has been created. Click ""Analyse"" to review."
        VIPMainForm.LabelYellowStatusBar.Text = "Optimal layout plot is available."

        ' The Select below branches on PlotFileHeader as left by LoadOptimalLayout. Each failure
        ' header closes file number 3 and reports a reason. Only "PLOT" draws the layout, and any
        ' other value leaves just the status texts set above.
        LoadOptimalLayout()

        Select Case PlotFileHeader


            Case "DISJOINT"
                ResetAllLabels()
                MsgBox("Optimization failed." & vbLf & _
                "The cost matrix indicates disjoint (unconnected) clusters of modules." & vbLf & _
                "Trying with a different seed may resolve the problem.")
                VIPMainForm.labelUnderRALBEVOBanner.Text = "Optimization failed due to disjoint clusters."
                FileClose(3)

            Case "ERRUBDIST"
                ResetAllLabels()
                LabelHeadingHome.BackColor = Color.FromArgb(100, 237, 252)
                LabelHeadingHome.ForeColor = Color.Blue
                MsgBox("Optimization failed." & vbLf & _
                "Unable to satisfy the constarints on distance betwen modules." & vbLf & _
                "Trying with a different seed may resolve the problem.")
                VIPMainForm.labelUnderRALBEVOBanner.Text = "Optimization failed due to constarints on distance betwen modules."
                FileClose(3)

            Case "ERRPOINTOVERLAP"
                ResetAllLabels()
                LabelHeadingHome.BackColor = Color.FromArgb(100, 237, 252)
                LabelHeadingHome.ForeColor = Color.Blue
                MsgBox("Optimization failed." & vbLf & _
                "The specified starting point overlaps with an anchored module.")
                VIPMainForm.labelUnderRALBEVOBanner.Text = "Optimization failed. start point overlaps with anchored module."
                FileClose(3)

            Case "ERRCBRARE"

                ResetAllLabels()
                LabelHeadingHome.BackColor = Color.FromArgb(100, 237, 252)
                LabelHeadingHome.ForeColor = Color.Blue
                MsgBox("Optimization failed." & vbLf & "A rare aisle type problem has been detected.")
                VIPMainForm.labelUnderRALBEVOBanner.Text = "Optimization failed due to too many modules in an aisle."
                FileClose(3)

            Case "UBDISTTOOTIGHT"
                ResetAllLabels()
                LabelHeadingHome.BackColor = Color.FromArgb(100, 237, 252)
                LabelHeadingHome.ForeColor = Color.Blue
                MsgBox("Optimization not possible." & vbLf & _
                "The Upper bound on distance between modules is too tight.")
                VIPMainForm.labelUnderRALBEVOBanner.Text = "Optimization failed due to error in distance constraint."
                FileClose(3)

            Case "PLOT"
                FileClose()

                VIPMainForm.groupOptimizationDetails.Visible = True
                VIPMainForm.pictureOptimized.Visible = True
                VIPMainForm.labelToolTipPictureBox.Visible = False
                VIPMainForm.LabelToolTipDataGridViewFlows.Visible = False

                VIPMainForm.DrawOptimalLayout(VIPMainForm.DrawOptimalDisplay)

                VIPMainForm.OptimalDisplayTextValues()

                ' NVBoundary counts movable modules outside the boundary. The layout is still
                ' drawn and kept, and this message is only a warning.
                If NVBoundary > 0 Then
                    TempString = "The number of movable modules violating the boundary constraint is: " & Str(NVBoundary) & vbLf & vbLf
                    TempString = TempString & "Trying a different optimization seed may help." & vbLf
                    TempString = TempString & "For most problems, optimal layout can be obtained only with plenty of free space inside the boundary." & vbLf & vbLf
                    TempString = TempString & "Note: VIP-RALBEVO does not attempt to solve the bin-packing problem. It optimizes to reduce the cost."
                    MsgBox(TempString)
                End If

                VIPMainForm.RadioButtonOutputMode.Checked = True

                ' After a drawn result, all five modified flags are cleared, so the shown layout
                ' counts as matching the current data until the next edit.
                PDHasBeenModified = False
                AnchorHasBeenModified = False
                BoundaryHasBeenModified = False
                ModuleHasBeenModified = False
                MatrixHasBeenModified = False

                LabelHeadingHome.BackColor = Color.Transparent
                LabelHeadingHome.ForeColor = ColorFNotSelectedLabel

        End Select

    End Sub 'LabelOptimize_Click
    
    Friend BenchmarkChosen As Boolean
    Private reader As StreamReader

    ''' <summary>
    ''' The start: VIPDir is the program's folder, VIPAppDir is created, the combos get their items
    ''' before VIPMainForm loads (its Load selects them), VIPMainForm is docked, and the licence is
    ''' checked after DefaultGlobalValues has named the licence file.
    ''' </summary>
    Private Sub VIPSplitContainer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        VIPDir = Application.StartupPath
        If Not Directory.Exists(VIPAppDir) Then Directory.CreateDirectory(VIPAppDir)
        DistanceNorm.Items.AddRange(New Object() {"Rectilinear", "Euclidean", "Squared Euclidean"})
        ComboBoxCostType.Items.AddRange(New Object() {"Cost", "Cost with Area Weight"})
        ' Index 0 is a prompt entry and is the one selected on start; the benchmark names follow
        ' from index 1.
        ComboBoxBenchmark.Items.AddRange(New Object() {"Select a benchmark problem", "L003", "L004B", "L008", "L008FX", "L011-KEA91-11", "L012PD", "L020", "L028", "L050", "L075", "L100", "L125A", "L125B"})
        ComboBoxBenchmark.SelectedIndex = 0
        DistanceNorm.SelectedIndex = 0
        ComboBoxCostType.SelectedIndex = 0
        OpenDockedForm(VIPMainForm)
        RALBEVOAuthorizationCheck()
    End Sub

    ''' <summary>
    ''' Embeds a form as a child filling Panel2. TopLevel must be False before Parent is set,
    ''' because a top-level form cannot be given a control as parent.
    ''' </summary>
    Sub OpenDockedForm(ByVal frm As Form)
        frm.TopLevel = False
        ' A form that sizes itself to its contents (VIPModulePreferences) would fight the dock.
        frm.AutoSize = False
        frm.Dock = DockStyle.Fill
        frm.Parent = SplitContainer1.Panel2
        ' Maximized together with Dock Fill keeps the embedded form at the panel size when the
        ' split container is resized.
        frm.WindowState = FormWindowState.Maximized
        frm.Show()
    End Sub

    Sub NewIconClicked()
        ' Reuses the New menu handler, passing the toolbar button as sender.
        VIPMainForm.mnuNew_Click(ToolStripButtonNew, EventArgs.Empty)
    End Sub

    Sub OpenIconClicked()
        ' SavePreviousProject may set ICancel to 1, which abandons the open. The file dialog is
        ' then never shown.
        VIPMainForm.SavePreviousProject()
        If ICancel = 1 Then Exit Sub
        OpenFileDialog1.Filter = "VIP-RALBEVO input(*.VIP) |*.VIP"
        ' Clearing FileName stops the dialog from proposing the previous file. On Cancel,
        ' FileInVIP keeps the current project's name.
        OpenFileDialog1.FileName = ""
        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        FileInVIP = OpenFileDialog1.FileName
        VIPMainForm.OpenVIPFile120517()
    End Sub

    Sub SaveIconClicked()
        VIPMainForm.menuSave()
    End Sub

    Sub SaveAsIconClicked()
        ' SaveAsClicked is set only for the duration of menuSave and cleared right after, so a
        ' later plain Save is not treated as Save As.
        VIPMainForm.SaveAsClicked = True
        VIPMainForm.menuSave()
        VIPMainForm.SaveAsClicked = False
    End Sub

    Sub ImportModuleDataIconClicked()
        LabelImport_Click(LabelImport, EventArgs.Empty)
    End Sub

    Public Sub LabelAnchor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelAnchor.Click
        ' Other docked forms are closed first, as LabelEnclosureAspectRatios also does;
        ' LabelPDPoints and LabelBoundaryConstraints forward without closing them.
        CloseAllExceptMainForm()
        LabelClicked = LabelAnchor
        VIPMainForm.buttonPlacement_Click(sender, e)
    End Sub

    Private Sub LabelPDPoints_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelPDPoints.Click
        LabelClicked = LabelPDPoints
        VIPMainForm.buttonPDPoints_Click(sender, e)
    End Sub

    Private Sub LabelBoundaryConstraints_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelBoundaryConstraints.Click
        LabelClicked = LabelBoundaryConstraints
        VIPMainForm.buttonBoundary_Click(sender, e)
    End Sub

    Private Sub LabelEnclosureAspectRatios_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelEnclosureAspectRatios.Click
        CloseAllExceptMainForm()
        LabelClicked = LabelEnclosureAspectRatios
        VIPMainForm.buttonConstraints_Click(sender, e)
    End Sub

    Private Sub LabelExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelExport.Click
        CloseAllExceptMainForm()
        ResetAllLabels()
        LabelExport.BackColor = ColorBSelectedLabel
        LabelExport.ForeColor = ColorFSelectedLabel
        LabelClicked = LabelExport
        ' A new VIPExport is created and docked on each click.
        OpenDockedForm(New VIPExport)
    End Sub

    Private Sub LabelPrintOutputData_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelPrintOutputData.Click
        ' Clears the label highlighting before forwarding, and sets no LabelClicked.
        ResetAllLabels()
        VIPMainForm.mnuDisplayLayoutData_Click(sender, e)
    End Sub

    Private Sub LabelPrintModuleProperties_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelPrintModuleProperties.Click
        VIPMainForm.PrintToolStripButton_Click(sender, e)
    End Sub

    Private Sub LabelMatrices_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelMatrices.Click
        LabelClicked = LabelMatrices
        VIPMainForm.LabelToolTipDataGridViewFlows_Click(sender, e)
    End Sub

End Class 'VIPSplitContainer
