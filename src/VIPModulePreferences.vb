' Edits the defaults used when new modules are created, held in the shared BUSDefaults array, and
' can copy an existing module's values from BlocksDat rows instead. Load fills the controls
' according to the mode in BUSDefaults(6): 1 for hard, 2 for soft, 3 for the same size as an
' existing module. It then clears FormLoading, after which the change handlers stop returning
' early and start mutually adjusting controls and marking changes. On closing, a changed form must
' have its five text fields filled, and the user picks save (FinalizeChanges writes the controls
' back into BUSDefaults), discard, or cancel.
Imports VIP18.RALBEVOCore
Public Class VIPModulePreferences

    ''' <summary>
    ''' Stays True until Load has set every control. Assigning Checked, Text or SelectedIndex there
    ''' raises the handlers below, and this flag keeps them from overwriting fields or marking
    ''' changes. Nothing sets it back to True.
    ''' </summary>
    Dim FormLoading As Boolean = True
    ''' <summary>
    ''' Set by the change handlers once loading is over. It is the only gate for the closing
    ''' validation and the save prompt.
    ''' </summary>
    Dim ChangesOccurredInThisForm As Boolean = False

    ''' <summary>
    ''' The fields are checked in a fixed order and the first empty one cancels the close, so only
    ''' one error shows per attempt. The hard-module fields are checked even in soft mode, which is
    ''' why Load fills them in every mode.
    ''' </summary>
    Private Sub VIPModulePreferences_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        'Insure that all fields are populated if any changes occurred in this form:

        If ChangesOccurredInThisForm = True Then
            If textHardModuleLength.Text = "" Then
                MsgBox("Error:Hard Module Length not specified")
                e.Cancel = True
                Exit Sub
            End If
            If textHardModuleWidth.Text = "" Then
                MsgBox("Error:Hard Module Width not specified")
                e.Cancel = True
                Exit Sub
            End If
            If textModuleArea.Text = "" Then
                MsgBox("Error:Module Area not specified")
                e.Cancel = True
                Exit Sub
            End If
            If textMinAR.Text = "" Then
                MsgBox("Error:Aspect Ratio Lower Bound not specified")
                e.Cancel = True
                Exit Sub
            End If
            If textMaxAR.Text = "" Then
                MsgBox("Error:Aspect Ratio Upper Bound not specified")
                e.Cancel = True
                Exit Sub
            End If

            ' The three-way answer decides whether the defaults are saved, discarded, or the form
            ' stays open.
            Dim Ans, Msg, Style As String
            Msg = "Save changes to Module Preferences (Defaults)?"
            Style = MsgBoxStyle.YesNoCancel

            Ans = MsgBox(Msg, Style)

            ' Yes resets the main container's labels, highlights its Home heading, and then copies
            ' the controls into BUSDefaults.
            If Ans = vbYes Then
                'If user hits the YES button, reset the main form labels and save the changes
                VIPSplitContainer.ResetAllLabels()
                VIPSplitContainer.LabelHeadingHome.BackColor = Color.BlueViolet
                VIPSplitContainer.LabelHeadingHome.ForeColor = Color.Yellow

                FinalizeChanges()  'Write form variables to workspace memory arrays

            End If

            ' No does the same label reset but leaves BUSDefaults untouched, so the edits are
            ' lost.
            If Ans = vbNo Then
                'Reset the main form labels without saving
                VIPSplitContainer.ResetAllLabels()
                VIPSplitContainer.LabelHeadingHome.BackColor = Color.BlueViolet
                VIPSplitContainer.LabelHeadingHome.ForeColor = Color.Yellow

            End If

            ' Cancel keeps the form open with the change flag still True, so the next close
            ' attempt prompts again.
            If Ans = vbCancel Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' Reached with no changes (close without any prompt) or after Yes or No.
        ChangesOccurredInThisForm = False

        Dispose()
        Return

    End Sub

    ''' <summary>
    ''' The combo gets one entry per module from 1 to Nblocks, so SelectedIndex k always means
    ''' module k+1. When Nblocks is 0, the index Nblocks-1 is -1, which leaves nothing selected.
    ''' </summary>
    Private Sub VIPModulePreferences_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        SetControlSizePositions()

        'Initialize soft module combobox to list available modules. Place cursor on
        'last module entered. There must be a way to select a module for copying.

        For I = 1 To Nblocks

            ' Str puts a leading space before positive numbers, so module 3 is listed as " 3".
            comboSameSize.Items.Add(Str(I))

        Next I

        ' Mode 1 uses the same encoding that FinalizeChanges writes. BUSDefaults(7) = 1 means
        ' movable and any other value means anchored; BUSDefaults(8) = 1 means fixed and any other
        ' value means may rotate.
        If BUSDefaults(6) = 1 Then  'Defaults to Create Hard Module

            radioCreateHardAsSpec.Checked = True

            comboSameSize.Enabled = False

            ' The selection is only a placeholder while the combo is disabled. FinalizeChanges
            ' stores the index only in mode 3.
            comboSameSize.SelectedIndex = (Nblocks - 1)

            'Initialize hard module fields:

            GroupBoxHardModuleDefaults.Visible = True

            GroupBoxSoftModuleDefaults.Visible = False

            textHardModuleLength.Enabled = True

            textHardModuleWidth.Enabled = True

            radioAnchored.Enabled = True

            radioMovable.Enabled = True

            radioMayRotate.Enabled = True

            radioFixed.Enabled = True

            textHardModuleLength.Text = BUSDefaults(1)

            textHardModuleWidth.Text = BUSDefaults(2)

            ' Str adds a leading space, e.g. 100 shows as " 100". Val skips that space when the
            ' value is saved back, so the round trip keeps the number.
            textModuleArea.Text = Str(BUSDefaults(3))

            textMinAR.Text = BUSDefaults(4)

            textMaxAR.Text = BUSDefaults(5)

            If BUSDefaults(7) = 1 Then

                radioMovable.Checked = True

                radioAnchored.Checked = False

            Else

                radioMovable.Checked = False

                radioAnchored.Checked = True

            End If

            If BUSDefaults(8) = 1 Then

                radioFixed.Checked = True

                radioMayRotate.Checked = False

            Else

                radioFixed.Checked = False

                radioMayRotate.Checked = True

            End If

        End If

        ' In mode 2, BUSDefaults(9) = 1 selects a continuous aspect ratio. Any other value selects
        ' a discrete set, whose id comes from BUSDefaults(10) and must lie inside upDownAspect's
        ' Minimum to Maximum range or the assignment throws.
        If BUSDefaults(6) = 2 Then  'Defaults to Create Soft Module

            radioCreateSoftAsSpec.Checked = True

            GroupBoxHardModuleDefaults.Visible = False

            GroupBoxSoftModuleDefaults.Visible = True

            comboSameSize.Enabled = False

            comboSameSize.SelectedIndex = (Nblocks - 1)

            textModuleArea.Enabled = True

            RadioContinuousAr.Enabled = True

            RadioDiscreteAR.Enabled = True

            If BUSDefaults(9) = 1 Then

                RadioDiscreteAR.Checked = False

                RadioContinuousAr.Checked = True

                upDownAspect.Enabled = False

                labelDiscreteSetID.Enabled = False

            Else

                RadioDiscreteAR.Checked = True

                RadioContinuousAr.Checked = False

                upDownAspect.Value = BUSDefaults(10)

                upDownAspect.Enabled = True

                labelDiscreteSetID.Enabled = True

            End If

            ' The hard fields are filled in soft mode too, so the closing check on all five text
            ' fields passes.
            textHardModuleLength.Text = BUSDefaults(1)

            textHardModuleWidth.Text = BUSDefaults(2)

            textModuleArea.Text = Str(BUSDefaults(3))

            textMinAR.Text = BUSDefaults(4)

            textMaxAR.Text = BUSDefaults(5)

        End If

        ' In mode 3, BUSDefaults(11) is the 1-based module number, so module 4 selects index 3.
        ' Its BlocksDat row supplies length (column 3), width (4), area (9) and the AR bounds (10,
        ' 11).
        If BUSDefaults(6) = 3 Then  'Initialize for create same size as module

            radioCreateSameSize.Checked = True

            comboSameSize.SelectedIndex = (BUSDefaults(11) - 1)

            textHardModuleLength.Text = BlocksDat(BUSDefaults(11), 3)

            textHardModuleWidth.Text = BlocksDat(BUSDefaults(11), 4)

            textModuleArea.Text = BlocksDat(BUSDefaults(11), 9)

            textMinAR.Text = BlocksDat(BUSDefaults(11), 10)

            textMaxAR.Text = BlocksDat(BUSDefaults(11), 11)

            ' A zero in column 16 marks a hard module, the same test comboSameSize_TextChanged
            ' uses. The matching group is shown disabled so the copied values are read-only.
            If BlocksDat(BUSDefaults(11), 16) = 0 Then

                'Then the soft module parent is a hard module

                GroupBoxHardModuleDefaults.Visible = True

                GroupBoxHardModuleDefaults.Enabled = False

            Else

                'Then the soft module parent is a soft module

                GroupBoxSoftModuleDefaults.Visible = True

                GroupBoxSoftModuleDefaults.Enabled = False

                textModuleArea.Enabled = False

                textMinAR.Enabled = False

                textMaxAR.Enabled = False

                upDownAspect.Enabled = False

            End If

        End If

        ' Cleared only after every control above is set, so none of those assignments triggered
        ' handler logic or marked a change.
        FormLoading = False

        'Populate form variables with current module view file data:


        Dim ARMin, ARMax As Single

        ARMin = BlocksDat(2, 3)
        ARMax = BlocksDat(2, 4)

    End Sub

    ''' <summary>
    ''' Stacks the group boxes at x = 10 with 20-pixel gaps. Each height is twice the inner
    ''' control's top offset plus its height, giving equal top and bottom margins: a combo at Y = 40
    ''' with height 21 gives 101.
    ''' </summary>
    Private Sub SetControlSizePositions()
        'Size module parameters groupbox

        Dim LocPt As New Point

        LocPt.X = 10

        LocPt.Y = 10

        GroupBoxModuleType.Location = LocPt

        ' The right margin is made equal to the radio's left margin: combo at X = 150, width 120,
        ' radio at X = 10 gives 280.
        GroupBoxModuleType.Width = comboSameSize.Location.X + comboSameSize.Width + radioCreateHardAsSpec.Location.X

        GroupBoxModuleType.Height = 2 * comboSameSize.Location.Y + comboSameSize.Height

        'Additional vertical offset is based on the label information to be displayed in the immediate vertical space

        LocPt.Y = GroupBoxModuleType.Location.Y + GroupBoxModuleType.Height + 20

        GroupBoxHardModuleDefaults.Location = LocPt

        GroupBoxHardModuleDefaults.Width = GroupBoxModuleType.Width

        GroupBoxHardModuleDefaults.Height = 2 * GroupBoxHardModuleSize.Location.Y + GroupBoxHardModuleSize.Height

        ' This gives the same Y as the hard group, so the soft group sits exactly on top of it.
        ' Only one of the two is shown at a time.
        LocPt.Y = GroupBoxModuleType.Location.Y + GroupBoxModuleType.Height + 20

        GroupBoxSoftModuleDefaults.Location = LocPt

        GroupBoxSoftModuleDefaults.Width = GroupBoxHardModuleDefaults.Width

        GroupBoxSoftModuleDefaults.Height = GroupBoxHardModuleDefaults.Height

        ' The tips box goes below the hard group, which has the same height as the soft group, so
        ' it fits under whichever is visible.
        LocPt.Y = GroupBoxHardModuleDefaults.Location.Y + GroupBoxHardModuleDefaults.Height + 20

        GroupBoxTips.Location = LocPt

        GroupBoxTips.Width = GroupBoxModuleType.Width

        GroupBoxTips.Height = 2 * labelTips.Location.Y + labelTips.Height

    End Sub
    ''' <summary>
    ''' Both groups are disabled so the copied module's values can be viewed but not edited. The
    ''' change flag is also set when this radio is being unchecked.
    ''' </summary>
    Private Sub radioCreateSameSize_CheckedChanged(sender As Object, e As EventArgs) Handles radioCreateSameSize.CheckedChanged

        If FormLoading = True Then Return

        If radioCreateSameSize.Checked = True Then
            GroupBoxHardModuleDefaults.Enabled = False

            GroupBoxSoftModuleDefaults.Enabled = False

            ' A value of 0 means the main form has no current module.
            If idCurrentModuleMainForm = 0 Then

                ' Checking the hard radio runs radioCreateHardAsSpec_CheckedChanged. That handler
                ' sets the change flag, which the Exit Sub below skips here.
                radioCreateHardAsSpec.Checked = True

                MsgBox("No modules have been created yet.")

                Exit Sub

            End If

            comboSameSize.Enabled = True

            ' Selecting the main form's current module raises comboSameSize_TextChanged, which
            ' loads that module's values. When it is already selected, the index does not change and
            ' nothing is raised, so the handler is called here.
            If comboSameSize.SelectedIndex = idCurrentModuleMainForm - 1 Then comboSameSize_TextChanged(comboSameSize, EventArgs.Empty)
            comboSameSize.SelectedIndex = (idCurrentModuleMainForm - 1)

        End If
        ChangesOccurredInThisForm = True

    End Sub
    Private Sub radioCreateHardAsSpec_CheckedChanged(sender As Object, e As EventArgs) Handles radioCreateHardAsSpec.CheckedChanged

        If FormLoading = True Then Return

        If radioCreateHardAsSpec.Checked = True Then
            GroupBoxHardModuleDefaults.Visible = True

            GroupBoxSoftModuleDefaults.Visible = False

            comboSameSize.Enabled = False

            ' Changing the index raises comboSameSize_TextChanged, which can hide, disable and
            ' overwrite the hard-module fields. The lines below show and re-enable them and reset
            ' length, width, mobility and orientation, so they must stay after this line.
            comboSameSize.SelectedIndex = (Nblocks - 1) ' Just need a placeholder for a value

            GroupBoxHardModuleDefaults.Visible = True

            GroupBoxSoftModuleDefaults.Visible = False

            GroupBoxHardModuleDefaults.Enabled = True

            GroupBoxSoftModuleDefaults.Enabled = False

            textHardModuleLength.Enabled = True

            textHardModuleWidth.Enabled = True

            radioAnchored.Enabled = True

            radioMovable.Enabled = True

            radioMovable.Checked = True

            radioMayRotate.Enabled = True

            radioFixed.Enabled = True

            radioFixed.Checked = True

            textHardModuleLength.Text = BUSDefaults(1)

            textHardModuleWidth.Text = BUSDefaults(2)

        End If
        ChangesOccurredInThisForm = True

    End Sub

    ''' <summary>
    ''' Restores the editable soft controls and reloads the area from BUSDefaults(3).
    ''' </summary>
    Private Sub radioCreateSoftAsSpec_CheckedChanged(sender As Object, e As EventArgs) Handles radioCreateSoftAsSpec.CheckedChanged

        If FormLoading = True Then Return

        If radioCreateSoftAsSpec.Checked = True Then
            GroupBoxHardModuleDefaults.Visible = False

            GroupBoxSoftModuleDefaults.Visible = True

            GroupBoxHardModuleDefaults.Enabled = False

            GroupBoxSoftModuleDefaults.Enabled = True

            comboSameSize.Enabled = False

            textModuleArea.Enabled = True

            textModuleArea.Text = Str(BUSDefaults(3))

            RadioContinuousAr.Enabled = True

            RadioDiscreteAR.Enabled = True

            ' If RadioContinuousAr is already checked, checking it again raises nothing. Checking
            ' the exclusive RadioDiscreteAR first clears it, so the next line raises
            ' RadioContinuousAr_CheckedChanged, which enables the AR bounds and refills them from
            ' BUSDefaults(4) and (5).
            RadioDiscreteAR.Checked = True  'Just need this as a placeholder.
            'Any value will do

            RadioContinuousAr.Checked = True
        End If

        ChangesOccurredInThisForm = True


    End Sub

    ''' <summary>
    ''' Copies the chosen module's BlocksDat row into read-only controls. ModuleID is SelectedIndex
    ''' + 1; any index past the last module falls back to hard mode.
    ''' </summary>
    Private Sub comboSameSize_TextChanged(sender As Object, e As EventArgs) Handles comboSameSize.TextChanged
        Dim ModuleID As Integer

        If FormLoading = True Then Return

        ModuleID = comboSameSize.SelectedIndex + 1

        If ModuleID > Nblocks Then

            radioCreateHardAsSpec.Checked = True

            Exit Sub

        End If

        If BlocksDat(ModuleID, 16) = 0 Then

            GroupBoxSoftModuleDefaults.Visible = False

            GroupBoxHardModuleDefaults.Visible = True

            textHardModuleLength.Enabled = False

            textHardModuleWidth.Enabled = False

            radioMovable.Enabled = False

            radioAnchored.Enabled = False

            radioFixed.Enabled = False

            radioMayRotate.Enabled = False

            ' Column 17 zero means movable. Because radioAnchored is disabled at this point, its
            ' handler does not force fixed orientation.
            If BlocksDat(ModuleID, 17) = 0 Then

                radioMovable.Checked = True

            Else

                radioAnchored.Checked = True

            End If

            ' Column 13 zero means fixed. Checking radioMayRotate while anchored is checked still
            ' runs radioMayRotate_CheckedChanged, which switches back to fixed and shows its
            ' message.
            If BlocksDat(ModuleID, 13) = 0 Then

                radioFixed.Checked = True

            Else

                radioMayRotate.Checked = True

            End If

            textHardModuleLength.Text = BlocksDat(ModuleID, 3)

            textHardModuleWidth.Text = BlocksDat(ModuleID, 4)

        Else

            GroupBoxHardModuleDefaults.Visible = False

            GroupBoxSoftModuleDefaults.Visible = True

            textModuleArea.Enabled = False

            textModuleArea.Text = BlocksDat(ModuleID, 9)

            RadioContinuousAr.Enabled = False

            RadioDiscreteAR.Enabled = False

            Dim ds As Integer = BlocksDat(ModuleID, 12)

            ' A positive column 12 is the module's discrete AR set id; zero or less means
            ' continuous bounds.
            If ds > 0 Then
                'Then the target spec soft module uses a discrete AR set

                RadioDiscreteAR.Checked = True

                ButtonGenerateARSet.Enabled = True

                textMinAR.Enabled = False

                textMaxAR.Enabled = False

                labelMinAR.Enabled = False

                labelMaxAR.Enabled = False

                upDownAspect.Enabled = True

                upDownAspect.Enabled = False

                ' The set id must lie inside upDownAspect's range or the assignment throws.
                upDownAspect.Value = BlocksDat(ModuleID, 12)

                labelDiscreteSetID.Visible = True

                upDownAspect.Value = BlocksDat(ModuleID, 12)

                upDownAspect.Enabled = True

            Else
                'Then the spec module's AR is continuous

                RadioContinuousAr.Checked = True

                upDownAspect.Enabled = False

                labelDiscreteSetID.Enabled = False

                ButtonGenerateARSet.Enabled = False

                labelMinAR.Enabled = True

                labelMaxAR.Enabled = True

                textMinAR.Enabled = True

                textMaxAR.Enabled = True

                textMinAR.Enabled = False

                textMaxAR.Enabled = False

                textMinAR.Text = BlocksDat(ModuleID, 10)

                textMaxAR.Text = BlocksDat(ModuleID, 11)

                upDownAspect.Enabled = False

            End If

        End If
        ChangesOccurredInThisForm = True

    End Sub

    ''' <summary>
    ''' Anchored forces fixed orientation, but only when the user chooses it while the radio is
    ''' enabled. When comboSameSize_TextChanged copies an anchored module, the controls are disabled
    ''' and the stored orientation is kept.
    ''' </summary>
    Private Sub radioAnchored_CheckedChanged(sender As Object, e As EventArgs) Handles radioAnchored.CheckedChanged
        If FormLoading = True Then Return


        If radioAnchored.Checked = True And radioAnchored.Enabled = True Then
            radioFixed.Checked = True
        End If
        ChangesOccurredInThisForm = True

    End Sub


    ''' <summary>
    ''' Rejects rotation for an anchored module. Setting radioFixed re-raises this handler with
    ''' radioMayRotate unchecked, so it does not loop.
    ''' </summary>
    Private Sub radioMayRotate_CheckedChanged(sender As Object, e As EventArgs) Handles radioMayRotate.CheckedChanged
        If FormLoading = True Then Return

        If radioAnchored.Checked = True Then
            If radioMayRotate.Checked = True Then
                'Then user is attempting to enable flipping of an anchored module
                radioFixed.Checked = True
                MsgBox("Anchored modules may not have variable orientation")
            End If
        End If

        ChangesOccurredInThisForm = True

    End Sub
    ''' <summary>
    ''' Switching to continuous discards any typed bounds and reloads them from BUSDefaults(4) and
    ''' (5). It also disables the discrete-set controls.
    ''' </summary>
    Private Sub RadioContinuousAr_CheckedChanged(sender As Object, e As EventArgs) Handles RadioContinuousAr.CheckedChanged
        If FormLoading = True Then Return


        If RadioContinuousAr.Checked = True Then

            textMinAR.Enabled = True

            textMaxAR.Enabled = True

            labelMinAR.Enabled = True

            labelMaxAR.Enabled = True

            textMinAR.Text = BUSDefaults(4)

            textMaxAR.Text = BUSDefaults(5)

            upDownAspect.Enabled = False

            labelDiscreteSetID.Enabled = False

            ButtonGenerateARSet.Enabled = False

            upDownAspect.Enabled = False

        End If
        ChangesOccurredInThisForm = True

    End Sub

    ''' <summary>
    ''' The bound fields are disabled but keep their text, and FinalizeChanges still writes that
    ''' text into BUSDefaults(4) and (5).
    ''' </summary>
    Private Sub RadioDiscreteAR_CheckedChanged(sender As Object, e As EventArgs) Handles RadioDiscreteAR.CheckedChanged
        If FormLoading = True Then Return


        If RadioDiscreteAR.Checked = True Then

            textMinAR.Enabled = False

            textMaxAR.Enabled = False

            labelMinAR.Enabled = False

            labelMaxAR.Enabled = False

            upDownAspect.Enabled = True

            ButtonGenerateARSet.Enabled = True

            labelDiscreteSetID.Enabled = True

            upDownAspect.Enabled = True


        End If

        ChangesOccurredInThisForm = True

    End Sub

    Private Sub ButtonGenerateARSet_Click(sender As Object, e As EventArgs) Handles ButtonGenerateARSet.Click
        If FormLoading = True Then Return

        ' Copies the bounds into the shared MinAspect and MaxAspect so the set generator sees
        ' unsaved edits. Val gives 0 for an empty field and 1.5 for "1.5x".
        MinAspect = Val(textMinAR.Text) 'In case changes occurred in this window
        MaxAspect = Val(textMaxAR.Text)

        Dim YForm As New VIPDiscreteAspectRatio

        ' A form must stop being top-level before it can be parented to another control. Here it
        ' is embedded, filling the main container's right panel.
        YForm.TopLevel = False
        YForm.Dock = DockStyle.Fill
        YForm.Parent = VIPSplitContainer.SplitContainer1.Panel2

        YForm.WindowState = FormWindowState.Maximized

        YForm.Show()
    End Sub

    ''' <summary>
    ''' Val converts the text fields; for example, an area of " 100" is stored as 100. For each
    ''' radio pair, only the checked radio writes its code, so if neither is checked the old value
    ''' stays. BUSDefaults(10) is always written, and BUSDefaults(11) only in mode 3.
    ''' </summary>
    Private Sub FinalizeChanges()
        BUSDefaults(1) = Val(textHardModuleLength.Text)

        BUSDefaults(2) = Val(textHardModuleWidth.Text)

        BUSDefaults(3) = Val(textModuleArea.Text)

        BUSDefaults(4) = Val(textMinAR.Text)

        BUSDefaults(5) = Val(textMaxAR.Text)

        If radioCreateHardAsSpec.Checked = True Then

            BUSDefaults(6) = 1    'Default to create birthed spec module as "Hard" modules

        End If

        If radioCreateSoftAsSpec.Checked = True Then

            BUSDefaults(6) = 2    'default to create birthed specs as "Soft" modules

        End If

        If radioCreateSameSize.Checked = True Then

            BUSDefaults(6) = 3    'Default to create module birthed basis to be same as
            'userdefined parent.

        End If

        If radioMovable.Checked = True Then

            BUSDefaults(7) = 1

        End If

        If radioAnchored.Checked = True Then

            BUSDefaults(7) = 2  'Default to create hard spec module as Anchored

        End If

        If radioFixed.Checked = True Then

            BUSDefaults(8) = 1 'Default to create hard spec module created as Rigid

        End If

        If radioMayRotate.Checked = True Then

            BUSDefaults(8) = 2    'Default to create hard spec module as variable

        End If

        If RadioContinuousAr.Checked = True Then

            BUSDefaults(9) = 1   'Shape is continuous

        End If

        If RadioDiscreteAR.Checked = True Then

            BUSDefaults(9) = 2   'Shape is discrete

        End If

        BUSDefaults(10) = Val(upDownAspect.Text)

        If radioCreateSameSize.Checked = True Then

            BUSDefaults(11) = comboSameSize.SelectedIndex + 1 'Default module to create same size as.


        End If
    End Sub

    ''' <summary>
    ''' The change flag is set before validation, so clearing a field still counts as a change. An
    ''' empty field is allowed here and caught at closing. Invalid text is replaced by the stored
    ''' default, which raises this handler again.
    ''' </summary>
    Private Sub textHardModuleLength_TextChanged(sender As Object, e As EventArgs) Handles textHardModuleLength.TextChanged
        If FormLoading = True Then Exit Sub

        ChangesOccurredInThisForm = True

        Dim txt As String

        txt = textHardModuleLength.Text

        If txt = "" Then Exit Sub

        If ValidateNumericP(txt) = False Then

            textHardModuleLength.Text = BUSDefaults(1)

            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the length field, falling back to BUSDefaults(2).
    ''' </summary>
    Private Sub textHardModuleWidth_TextChanged(sender As Object, e As EventArgs) Handles textHardModuleWidth.TextChanged

        If FormLoading = True Then Exit Sub

        ChangesOccurredInThisForm = True

        Dim txt As String

        txt = textHardModuleWidth.Text

        If txt = "" Then Exit Sub

        If ValidateNumericP(txt) = False Then

            textHardModuleWidth.Text = BUSDefaults(2)

            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Same pattern, falling back to BUSDefaults(3). Unlike Load, this does not pass the value
    ''' through Str.
    ''' </summary>
    Private Sub textModuleArea_TextChanged(sender As Object, e As EventArgs) Handles textModuleArea.TextChanged
        If FormLoading = True Then Exit Sub

        ChangesOccurredInThisForm = True

        Dim txt As String

        txt = textModuleArea.Text

        If txt = "" Then Exit Sub

        If ValidateNumericP(txt) = False Then

            textModuleArea.Text = BUSDefaults(3)

            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the lower AR bound, falling back to BUSDefaults(4).
    ''' </summary>
    Private Sub textMinAR_TextChanged(sender As Object, e As EventArgs) Handles textMinAR.TextChanged
        If FormLoading = True Then Exit Sub

        ChangesOccurredInThisForm = True

        Dim txt As String

        txt = textMinAR.Text

        If txt = "" Then Exit Sub

        If ValidateNumericP(txt) = False Then

            textMinAR.Text = BUSDefaults(4)

            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the upper AR bound, falling back to BUSDefaults(5).
    ''' </summary>
    Private Sub textMaxAR_TextChanged(sender As Object, e As EventArgs) Handles textMaxAR.TextChanged
        If FormLoading = True Then Exit Sub

        ChangesOccurredInThisForm = True

        Dim txt As String

        txt = textMaxAR.Text

        If txt = "" Then Exit Sub

        If ValidateNumericP(txt) = False Then

            textMaxAR.Text = BUSDefaults(5)

            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Only marks a change. FinalizeChanges reads the set id from the control's Text through Val.
    ''' </summary>
    Private Sub upDownAspect_ValueChanged(sender As Object, e As EventArgs) Handles upDownAspect.ValueChanged
        If FormLoading = True Then Exit Sub


        ChangesOccurredInThisForm = True

    End Sub

End Class
