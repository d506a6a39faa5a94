Option Strict Off

Imports System.Math
Imports VIP18.RALBEVOCore

Partial Public Class VIPMainForm
    Inherits System.Windows.Forms.Form

    'global varaiables
  
#Region "Toolbar and Menu Update Routines"

    'This code is to reset all labels on menu toolbar
    Friend Sub mnuNew_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs)

        Dim msg As String, style As String, Response As String

        VIPSplitContainer.ResetAllLabels()
        '
        '   Save project data?  If so, do that first.
        If (Nblocks > 0 And (Not ProjectSaved)) Then
            msg = "Save previous project?" '   define message.
            style = vbYesNoCancel ' Defines Yes, No, Cancel buttons.
            Response = MsgBox(msg, style)
            If Response = vbYes Then   ' User chose Yes.
                menuSave()
                'save project; this routine includes a file dialog box
                ' A cancelled file dialog saves nothing, so the project is kept.
                If Not ProjectSaved Then Exit Sub
            End If

            If Response = vbCancel Then    ' User chose Cancel.
                ' Insert exit code to terminate calling procedure.
                Exit Sub
            End If
        End If

        'keep going if NO was chosen, not if CANCEL
        '
        'close any open windows of the ControlPanel only
        Call CloseOptimizedLayout()

        '   Initialize moudule and project parameters.
        DefaultSetAlready = 0
        Nblocks = 0
        FileInVIP = ""
        StartProject()
        '
        PictureBoxModule.Cursor = Cursors.Arrow
        NColumnsExisting = 0
        NUsersColumn = 0

        NBoundaryBlocks = 0
        NVBoundary = 0

        VIPSplitContainer.ComboBoxSeed.SelectedIndex = 0

        '   Initialize module data.
        For I = 0 To 501
            For J = 0 To 17
                BlocksDat(I, J) = 0.0
            Next
            ' Column 18 holds each slot's own index. Rows 0 to 501 are cleared here, while the
            ' flow, unit and cost matrices below are cleared from index 1 only.
            BlocksDat(I, 18) = I
            '   Initialize BlocksDat(I,18) to the current index of this module.
            '   This number will never need to change.
            For J = 1 To 4
                BlocksPadding(I, J) = 0.0
            Next

            XYPICK(I, 1) = 0.0
            XYPICK(I, 2) = 0.0
            XYDROP(I, 1) = 0.0
            XYDROP(I, 2) = 0.0
            IPD(I) = 0
            ForbiddenAreaModules(I) = 0
        Next

        'Default ALL Flows to Zero
        'Default ALL Utility Cost Coefficients to One
        DefaultMatrices()

        'Initialize module layout parameters.
        RalbeVoIOBJ = 1
        RalbeVoOrder = 0
        RalbeVoWeight = 0.0
        RalbeVoNBounds = 0
        RalbeVoEnclosure = 0.0
        RalbeVoFunction = 1
        NDiscreteSets = 0
        '
        RalbeVoPointX = 0.0
        RalbeVoPointY = 0.0
        NColumnsExisting = 0

        '   Initialize Boundary parameters.
        BoundaryClosedStatus = False
        NBoundaryBlocks = 0
        NVBoundary = 0
        ConSym = True

        '   Initialize ID parameters.
        CurrentDiscreteSetID = 0

        'Initialize Padding parameters.
        PaddingPresent = False

        Title = "New Project "
        ProjectTitleText.Text = Title
        Draw.Clear()
        PictureBoxModule.Invalidate()

    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        End
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs)

        VIPSplitContainer.ResetAllLabels()

        menuSave()

    End Sub

    Public Sub menuSave()
        Dim FN As String
        Dim OldDrive As String

        FN = ""

        OldDrive = CurrentDrive()

        '   Save project data.  If a file has already been opened
        '   use that file.
        If (FileInVIP = "" Or SaveAsClicked = True) Then
            SaveFileDialog1.Filter = "VIP-RALBEVO input(*.VIP) |*.VIP"
            ' A cancelled dialog (its FileName may still hold an earlier choice) or an empty name
            ' goes to FileSaveErrorExit, so FileSaveError is True and nothing is written.
            If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Or SaveFileDialog1.FileName = "" Then
                GoTo FileSaveErrorExit
            Else
                FN = SaveFileDialog1.FileName
            End If
            FileSaveError = False
            If FN = "" Then
                Exit Sub
            Else
                FileInVIP = FN
            End If
            '
        End If
        '
        SavePL0120517(FileInVIP)
        LabelProjectFileName.Text = "Project File: " & FileInVIP
        ' FileDateTime reads the file's last write time, so this shows the time of the save just
        ' done.
        LabelProjectFileDate.Text = "Saved: " & FileDateTime(FileInVIP)
        MsgBox("VIP-RALBEVO project data saved to:" & Chr(10) & FileInVIP)

        PictureBoxModule.Cursor = Cursors.SizeAll
        Me.Cursor = Cursors.Default

        Exit Sub

FileSaveErrorExit:

        ' FileSaveError is set here only. A save to an already named file leaves the earlier value
        ' in place.
        FileSaveError = True
    End Sub


#End Region

#Region "Toolbar Buttons Click Events"
    Private Sub buttonPrev_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles buttonPrev.Click

        If Nblocks = 0 Then Exit Sub

        ' The index is kept within 1 to Nblocks: at the first module, Prev stays put and redraws
        ' it.
        If idCurrentModuleMainForm > 1 Then
            idCurrentModuleMainForm = idCurrentModuleMainForm - 1
        End If

        ' idCurrentModuleMainForm is 1-based and grid rows are 0-based, hence the - 1. The Nblocks
        ' = 0 check above keeps the row index from becoming -1.
        LoadDataGridRow(idCurrentModuleMainForm - 1)

        DrawModule()
        'set the the corresponding row to idCurrentModuleMainForm to highlighted
        DataGridViewModules.Rows(idCurrentModuleMainForm - 1).Selected = True

    End Sub

    Private Sub buttonNext_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles buttonNext.Click

        If Nblocks = 0 Then Exit Sub

        If idCurrentModuleMainForm < Nblocks Then
            idCurrentModuleMainForm = idCurrentModuleMainForm + 1
        End If
        LoadDataGridRow(idCurrentModuleMainForm - 1)

        DrawModule()
        'set the the corresponding row to idCurrentModuleMainForm to highlighted
        DataGridViewModules.Rows(idCurrentModuleMainForm - 1).Selected = True

    End Sub

    Private Sub TimerSoftModule_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerSoftModule.Tick
        '
        Dim L, W, ar, LB, UB, A As Single

        If firstSoft = True Then 'from L to U
            If I = 0 Then
                System.Threading.Thread.Sleep(500)
                I = 1
            End If
            'WRITE ONE FRAME FOR EACH KK  (I has been used initially)
            'for a given K, size = s
            'define w = function(ar,s)

            'show progress at all frames
            A = BlocksDat(idCurrentModuleMainForm, 9)
            ' A wrong bound stops the animation first, so the message is shown once.
            If BlocksDat(idCurrentModuleMainForm, 10) < 0.001 Then ClearSoftModuleDisplay() : MsgBox("Lower bound on the Aspect Ratio of Module " & Str(idCurrentModuleMainForm) & " is not specified correctly. It must be a reasonable positive value.") : Exit Sub
            If BlocksDat(idCurrentModuleMainForm, 11) < 0.001 Then ClearSoftModuleDisplay() : MsgBox("Upper bound on the Aspect Ratio of Module " & Str(idCurrentModuleMainForm) & " is not specified correctly. It must be a reasonable positive value.") : Exit Sub
            LB = BlocksDat(idCurrentModuleMainForm, 10)
            UB = BlocksDat(idCurrentModuleMainForm, 11)
            ' Linear step through the range. For example, LB = 0.5, UB = 2 and KK = 50 give ar =
            ' 0.5 + 50 * 1.5 / 100 = 1.25.
            ar = LB + KK * (UB - LB) / 100.0F
            If ar > UB Then ar = UB
            If ar <= MinTOL Then ar = LB

            ' L = Sqrt(A / ar) and W = A / L, so L * W = A and W / L = ar. For example, A = 100
            ' and ar = 4 give L = 5 and W = 20.
            L = Sqrt(A / ar)
            ' Leaving here does not advance KK, so every later tick redraws this same frame until
            ' the data changes.
            If L < MinTOL Then Exit Sub
            W = A / L

            Draw.Clear()
            PictureBoxModule.Invalidate()
            Draw.penColor = Color.RosyBrown
            Draw.lineWidth = 1
            Draw.DrawGrid()
            Draw.penColor = Color.Black

            Draw.lineWidth = 3
            Draw.Rectangle(0.0, 0.0, L, W)
            Draw.Text(CStr(idCurrentModuleMainForm), L / 2, W / 2)
            PictureBoxModule.Invalidate()


            'decide to go to next point or to end frame generation
            KK = KK + 1
            If KK > 100 Then
                firstSoft = False
                I = 0
            End If
        End If

        ' This is a separate If rather than an Else. The tick that ends the upward sweep therefore
        ' also runs this block: it pauses and draws with KK = 101, which is clamped to UB, before
        ' counting down.
        If firstSoft = False Then
            'WRITE ONE FRAME FOR EACH KK  (I has been used initially)
            'for a given K, size = s
            'define w = function(ar,s)

            'show progress at all frames
            If I = 0 Then
                System.Threading.Thread.Sleep(500)
                I = 1
            End If

            A = BlocksDat(idCurrentModuleMainForm, 9)
            LB = BlocksDat(idCurrentModuleMainForm, 10)
            UB = BlocksDat(idCurrentModuleMainForm, 11)
            ar = LB + KK * (UB - LB) / 100.0F
            If ar > UB Then ar = UB
            If ar < MinTOL Then ar = LB
            L = Sqrt(A / ar)
            If L < MinTOL Then Exit Sub
            W = A / L

            Draw.Clear()
            PictureBoxModule.Invalidate()
            Draw.penColor = Color.RosyBrown
            Draw.lineWidth = 1
            Draw.DrawGrid()
            Draw.penColor = Color.Black
            Draw.lineWidth = 3
            Draw.Rectangle(0.0, 0.0, L, W)
            Draw.Text(CStr(idCurrentModuleMainForm), L / 2, W / 2)
            PictureBoxModule.Invalidate()

            'decide to go to next point or to end frame generation
            KK = KK - 1
            If KK < 0 Then
                firstSoft = True
                I = 0
            End If
        End If

    End Sub

    Private Sub SoftModuleDisplay()
        TimerSoftModule.Enabled = True
        TimerSoftModule.Start()
        ' KK can be reset after Start because WinForms timer ticks run on this UI thread, and only
        ' after this handler returns.
        KK = 0
    End Sub

    Private Sub ClearSoftModuleDisplay()
        TimerSoftModule.Stop()
        TimerSoftModule.Enabled = False
        KK = 0
    End Sub
#End Region


#Region "Event Handlers"
    Private Sub textGridsize_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles textGridsize.TextChanged

        If ValidateNumeric(textGridsize.Text) = False Then
            ' Assigning Text raises TextChanged again. The nested call handles "1" before this
            ' call goes on with the same value.
            textGridsize.Text = "1"
        End If

        ' During form load, the value is checked but nothing is drawn or stored in SnapIncrement.
        If formLoading = True Then
            Exit Sub
        End If

        SnapIncrement = Val(textGridsize.Text)

        If RadioButtonInputMode.Checked Then
            'clean the grid and redraw
            Draw.Clear()
            PictureBoxModule.Invalidate()

            Draw.penColor = Color.RosyBrown
            'draw grid will redraw the grid base gridSpacing
            Draw.gridSpacing = Val(textGridsize.Text)
            Draw.DrawGrid()

            DrawModule()

        Else
            ' While ReturnFromDataChange is True, the optimal layout display is not redrawn for
            ' grid changes.
            If ReturnFromDataChange = True Then
                Exit Sub
            End If

            DrawOptimalDisplay.gridSpacing = Val(textGridsize.Text)
            DrawOptimalLayout(DrawOptimalDisplay)

            OptimalDisplayTextValues()

        End If

    End Sub

    'THIS IS THE ZOOM ALL (EVERY) DOTS
    Private Sub buttonZoomAll_Click(sender As Object, e As EventArgs) Handles buttonZoomAll.Click

        Dim L0, W0, zzz As Single

        L0 = BlocksDat(idCurrentModuleMainForm, 3)
        W0 = BlocksDat(idCurrentModuleMainForm, 4)

        ' The view is a square sized by the longer of columns 3 and 4, so the module keeps its
        ' proportions. A module with no size gets twice BUSDefaults(1).
        zzz = L0
        If W0 > L0 Then zzz = W0
        If zzz = 0.0 Then zzz = 2 * BUSDefaults(1)

        Draw.xMin = 0.0 : Draw.yMin = 0.0
        Draw.yMax = zzz
        Draw.xMax = zzz
        Draw.SetMinMaxForPictureBox()
        DrawModule()

    End Sub

#End Region

    Private Sub mnuGenerateAspectRatio_Click(sender As Object, e As EventArgs)

        ' These bounds are read from the VIPModulePreferences text boxes before the aspect ratio
        ' form opens.
        MinAspect = Val(VIPModulePreferences.textMinAR.Text)
        MaxAspect = Val(VIPModulePreferences.textMaxAR.Text)

        VIPSplitContainer.ResetAllLabels()

        Dim frm = New VIPDiscreteAspectRatio
        ' A form must have TopLevel set to False before it can be given a panel as Parent;
        ' otherwise WinForms rejects it. The same order is kept wherever a form is embedded below.
        frm.TopLevel = False
        frm.Dock = DockStyle.Fill
        frm.Parent = VIPSplitContainer.SplitContainer1.Panel2
        frm.WindowState = FormWindowState.Maximized
        frm.Show()

    End Sub

    Friend Sub buttonPDPoints_Click(sender As Object, e As EventArgs)

        Dim msg As String

        If RadioButtonOutputMode.Checked = True Then
            msg = "The data display is in ""Output Mode"". " &
                "To specify PD points, turn on the ""Input Mode""."
            MsgBox(msg)
            Exit Sub
        End If

        If Nblocks = 0 Then Exit Sub

        'PD points of module idCurrentModuleMainForm is being edited~
        IBUS = idCurrentModuleMainForm

        VIPSplitContainer.CloseAllExceptMainForm()

        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelPDPoints.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelPDPoints.ForeColor = Color.Yellow

        Dim frm = New VIPModulesPD
        frm.TopLevel = False
        frm.Dock = DockStyle.Fill
        frm.Parent = VIPSplitContainer.SplitContainer1.Panel2
        frm.WindowState = FormWindowState.Maximized
        frm.Show()

    End Sub

    Private Sub buttonModPad_Click(sender As Object, e As EventArgs)
        Dim msg As String

        If RadioButtonOutputMode.Checked = True Then
            msg = "The data display is in ""Output Mode"". " &
                "To apply padding to the modules, turn on the ""Input Mode""."
            MsgBox(msg)
            Exit Sub
        End If

        '   Check Number of Eligible Modules in at least one (1)
        If Nblocks = 0 Then
            MsgBox("There is no module to pad. Create a module first.")
            Exit Sub
        End If

        Dim frm As VIPModulePadding
        'number of modules that are eligible for padding
        NPaddable = 0
        For I = 1 To Nblocks
            'counts number of modules that are eligible for padding
            If BlocksDat(I, 16) = 0.0 And BlocksDat(I, 13) = 0.0 Then NPaddable = NPaddable + 1
        Next

        If NPaddable = 0 Then
            MsgBox("Padding can be applied only to hard modules " & _
                "that don't flip." & Chr(10) & "No such modules exist.")
            Exit Sub
        End If

        VIPSplitContainer.CloseAllExceptMainForm()

        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelPadding.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelPadding.ForeColor = Color.Yellow

        frm = New VIPModulePadding
        frm.TopLevel = False
        frm.Dock = DockStyle.Fill
        frm.Parent = VIPSplitContainer.SplitContainer1.Panel2
        frm.WindowState = FormWindowState.Maximized
        frm.Show()


    End Sub

    Friend Sub buttonBoundary_Click(sender As Object, e As EventArgs)

        If Nblocks <= 0 Then
            MsgBox("No modules found. Enter module properties before sketching the boundary.")
            Exit Sub
        End If

        VIPSplitContainer.CloseAllExceptMainForm()

        VIPSplitContainer.ResetAllLabels()

        VIPSplitContainer.LabelBoundaryConstraints.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelBoundaryConstraints.ForeColor = Color.Yellow

        Dim frm = New VIPBoundary
        frm.TopLevel = False
        frm.Dock = DockStyle.Fill
        frm.Parent = VIPSplitContainer.SplitContainer1.Panel2
        frm.WindowState = FormWindowState.Maximized
        frm.Show()

    End Sub

    Friend Sub buttonPlacement_Click(sender As Object, e As EventArgs)
        Dim msg As String

        If RadioButtonOutputMode.Checked = True Then
            msg = "The data display is in ""Output Mode"". " &
                "To specify position of anchored modules, turn on the ""Input Mode""."
            MsgBox(msg)
            Exit Sub
        End If

        If Nblocks <= 0 Then
            MsgBox("No modules found. Enter module properties before placement of Anchored modules.")
            Exit Sub
        End If

        NumberOfAnchoredModules = 0

        For I = 1 To Nblocks
            ' A module counts as anchored when BlocksDat column 17 is positive.
            K = CInt(BlocksDat(I, 17))
            If K > 0 Then
                NumberOfAnchoredModules = NumberOfAnchoredModules + 1
            End If
        Next

        If NumberOfAnchoredModules <= 0 Then
            MsgBox("All modules are movable. For this operation " & _
               "at least one module must be specified as ""Anchored"".")
            Exit Sub
        End If

        ' XYCenDim runs before the anchor form opens, only after at least one anchored module has
        ' been found.
        Call XYCenDim()

        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelAnchor.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelAnchor.ForeColor = Color.Yellow

        Dim frm = New VIPAnchor
        frm.TopLevel = False
        frm.Dock = DockStyle.Fill
        frm.Parent = VIPSplitContainer.SplitContainer1.Panel2
        frm.WindowState = FormWindowState.Maximized
        frm.Show()

        ' Opening this editor marks the project unsaved, so a later New will ask to save it.
        ProjectSaved = False

    End Sub
    Friend Sub buttonConstraints_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs)

        ' The constraints in this form relate modules to each other, so at least two are required.
        If Nblocks < 2 Then
            MsgBox("Enter module properties for at least two modules " & _
               "before specifying the constraints.")
            Exit Sub
        End If

        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelEnclosureAspectRatios.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelEnclosureAspectRatios.ForeColor = Color.Yellow

        Dim frm = New VIPEnclosure
        frm.TopLevel = False
        frm.Dock = DockStyle.Fill
        frm.Parent = VIPSplitContainer.SplitContainer1.Panel2
        frm.WindowState = FormWindowState.Maximized
        frm.Show()

        ProjectSaved = False

    End Sub

    Private Sub mnuResetDefaultSize_Click(sender As Object, e As EventArgs)
        VIPSplitContainer.ResetAllLabels()
        Dim VIPModulePreferences = New VIPModulePreferences
        VIPModulePreferences.TopLevel = False
        VIPModulePreferences.Dock = DockStyle.Fill
        VIPModulePreferences.Parent = VIPSplitContainer.SplitContainer1.Panel2
        VIPModulePreferences.WindowState = FormWindowState.Maximized
        VIPModulePreferences.Show()

    End Sub

End Class
