Option Explicit On


Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing


Partial Public Class VIPMainForm
    Inherits System.Windows.Forms.Form

    ' BUS Project File
    ' Script Window Variables

    ' Module Size DataGridView (PictureBoxModule) Variables

    ' Picture Box and Paint Variables
    ' MsgBox variables

    ' Banner and graphic display area placement variables
    ' for StoreVIPBanner PictureBox

    Private Sub buttonDelete_Click(sender As Object, e As EventArgs) Handles buttonDelete.Click

        ' With no modules there is nothing to shift, and RemoveAt below would fail on an empty
        ' grid.
        If (Nblocks = 0) Then
            MsgBox("There is no module to delete.")
            Exit Sub
        End If

        ' *** Delete highlighted module             ' ************ Confirmation Dialog window *********
        If (Nblocks > 1) Then
            ' The renumbering warning is shown only when other modules exist that could be
            ' renumbered.
            msg = "Confirm deletion of module " & Str(idCurrentModuleMainForm) _
                    & "." & Chr(10) & "The modules in sequence after " _
                    & "the deleted module will be renumberd."    ' Define message.
        Else
            msg = "Confirm deletion of module " & Str(idCurrentModuleMainForm) _
                    & "."
        End If

        style = vbYesNo    ' Define buttons.

        response = MsgBox(msg, style)

        ' Any answer other than No proceeds with the deletion.
        If response = vbNo Then ' Don't delete module and exit
            Exit Sub
        Else
            ' User chose Yes.
            ' ******************************************************

            ' *** Delete row (module) and renumber rows after targeted row
            For I = idCurrentModuleMainForm + 1 To Nblocks
                For J = 1 To 17
                    BlocksDat(I - 1, J) = BlocksDat(I, J)
                Next
                BlocksPadding(I - 1, 1) = BlocksPadding(I, 1)
                BlocksPadding(I - 1, 2) = BlocksPadding(I, 2)
                BlocksPadding(I - 1, 3) = BlocksPadding(I, 3)
                BlocksPadding(I - 1, 4) = BlocksPadding(I, 4)
                XYPICK(I - 1, 1) = XYPICK(I, 1)
                XYPICK(I - 1, 2) = XYPICK(I, 2)
                XYDROP(I - 1, 1) = XYDROP(I, 1)
                XYDROP(I - 1, 2) = XYDROP(I, 2)
                RalbeVoBoundValue(I - 1) = RalbeVoBoundValue(I)
                ' IPD is shifted only when IPDFLAG is 1; otherwise it is left untouched.
                If IPDFLAG = 1 Then
                    IPD(I - 1) = IPD(I)
                End If
                ForbiddenAreaModules(I - 1) = ForbiddenAreaModules(I)

                ' *** Renumber below module
                ' *** Renumber Boundary Constraints
                RalbeVoBoundPair(I - 1, 1) = RalbeVoBoundPair(I, 1)
                RalbeVoBoundPair(I - 1, 2) = RalbeVoBoundPair(I, 2)
            Next

            ' The matrices shrink in two passes: rows below the deleted one move up, then columns
            ' to its right move left in every row. For example, with 4 modules and module 2
            ' deleted, rows 3 and 4 become rows 2 and 3, then columns 3 and 4 become 2 and 3. The
            ' upper-left 3x3 block is the result.
            For I = idCurrentModuleMainForm + 1 To Nblocks  ' Row deleted
                ' *** Renumber row (module)
                For J = 1 To Nblocks  ' Column AKA To Nblocks - 1
                    MatrixUnit(I - 1, J) = MatrixUnit(I, J)
                    MatrixCost(I - 1, J) = MatrixCost(I, J)
                    MatrixFlow(I - 1, J) = MatrixFlow(I, J)
                Next
            Next

            ' *** Delete data from all modules' row after column of module
            For I = 1 To Nblocks
                For J = idCurrentModuleMainForm + 1 To Nblocks
                    MatrixUnit(I, J - 1) = MatrixUnit(I, J)
                    MatrixCost(I, J - 1) = MatrixCost(I, J)
                    MatrixFlow(I, J - 1) = MatrixFlow(I, J)
                Next
            Next

            ' The decrement must come after all the shifting loops, because they index up to the
            ' old last module. That slot keeps its old values but falls outside 1..Nblocks
            ' afterwards.
            Nblocks = Nblocks - 1
            ' *** If highlight number is higher than number of modules, set
            ' highlight number to last module
            If idCurrentModuleMainForm > Nblocks Then
                idCurrentModuleMainForm = idCurrentModuleMainForm - 1
            End If

            ' *** Remove module row from table
            DataGridViewModules.Rows.RemoveAt(Nblocks)
            DataGridViewFlows.Rows.RemoveAt(Nblocks)

            ' *** If number of modules is 0, clear display area
            If Nblocks <= 0 Then
                Draw.Clear()
                PictureBoxModule.Invalidate()
            Else
                ' *** Correct module row numbering after row deleted
                For I = idCurrentModuleMainForm To Nblocks
                    LoadDataGridRow(I - 1)
                Next

                ' *** Correct the remaining data after deleting the module
                If Nblocks > 0 Then
                    If idCurrentModuleMainForm > Nblocks Then
                        idCurrentModuleMainForm = idCurrentModuleMainForm - 1
                    End If

                    LoadDataGridRow(idCurrentModuleMainForm - 1)

                    ' *******************
                    DrawModule()
                    ' *** Highlight deleted module's row in DataGridViewModules
                    DataGridViewModules.Rows(idCurrentModuleMainForm - 1).Selected = True
                    ' *******************
                End If
            End If

            ' The tooltip shows the id the next created module will get, one past the current
            ' count.
            toolTipMain.SetToolTip(ButtonCreate, _
                "Create new (Module:" + Str(Nblocks + 1) + ")")

            labelToolTipPictureBox.Text = "Total Modules:" + Str(Nblocks)
            ProjectSaved = False
        End If
    End Sub

    Private Sub ProjectTitleText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProjectTitleText.Click
        ' NoTitle marks the box as showing placeholder text. Only the first click clears it, so
        ' later clicks keep the user's title.
        If NoTitle Then
            ProjectTitleText.Text = ""
            ProjectTitleText.ForeColor = Drawing.Color.Black
            NoTitle = False
        End If
    End Sub

    Private Sub groupCostFunc_MouseMove(sender As Object, e As MouseEventArgs)
        ' *** Load banner picture for cost functions control panel
        PictureBoxBanner.BackgroundImageLayout = ImageLayout.Center
        PictureBoxBanner.Image = My.Resources.CostFunctions
    End Sub

    Private Sub groupOptSeed_MouseMove(sender As Object, e As MouseEventArgs)
        PictureBoxBanner.Image = My.Resources.BannerSeed
    End Sub

    Private Sub groupDistNorm_MouseMove(sender As Object, e As MouseEventArgs)
        PictureBoxBanner.Image = My.Resources.RALBEVO_2006_Banner_Distance_Norms
    End Sub

    Private Sub buttonBoundary_MouseMove(sender As Object, e As MouseEventArgs)
        PictureBoxBanner.Image = My.Resources.BannerBoundaryShape
    End Sub

    Private Sub buttonConstraints_MouseMove(sender As Object, e As MouseEventArgs)
        PictureBoxBanner.Image = My.Resources.BannerEnclosure
    End Sub

    Private Sub buttonModPad_MouseMove(sender As Object, e As MouseEventArgs)
        PictureBoxBanner.Image = My.Resources.BannerPadding
    End Sub

    Private Sub FinishButton_MouseMove(sender As Object, e As MouseEventArgs)
        PictureBoxBanner.Image = My.Resources.BannerOptimize
    End Sub

    Private Sub buttonOptimalDisplay_MouseMove(sender As Object, e As MouseEventArgs)
        PictureBoxBanner.Image = My.Resources.BannerAnalyse
    End Sub

    ' This code came from INPUTLINE.FORM
    Private Sub buttonClose_Click(sender As Object, e As EventArgs)
        ' ************** This subroutine closes optimized layout (after RUN) and display the input graphic display 
        CloseOptimizedLayout()
    End Sub

    Public Sub CloseOptimizedLayout()

        groupOptimizationDetails.Visible = False
        pictureOptimized.Visible = False
        DataGridViewFlows.Visible = True

        PictureBoxModule.Visible = True
        DataGridViewFlows.Visible = True
        labelToolTipPictureBox.Visible = True
        LabelToolTipDataGridViewFlows.Visible = True

        ' Val returns 0 for text that does not start with a number.
        SnapIncrement = Val(textGridsize.Text)
        ' Checking this radio button returns the form to input mode.
        RadioButtonInputMode.Checked = True


        ' *** Assign value to text string in LabelToolTipDataGridViewFlows
        LabelToolTipDataGridViewFlows.Text = "Cost/Flow Matrix Elements Input: To display full matrix click here .... "
    End Sub


    ' Added for tutorial reorganization
    Private Sub MenuModulePad_Click(sender As Object, e As EventArgs)
        Dim frm As New VIPModulePadding

        If Nblocks = 0 Then
            MsgBox("There is no module to pad. Create a module first.")
            Exit Sub
        End If

        ' Only modules with zero in BlocksDat columns 13 and 16 count as paddable. If there are
        ' none, the panel is not opened.
        NPaddable = 0
        For I = 1 To Nblocks
            If BlocksDat(I, 16) = 0.0 And BlocksDat(I, 13) = 0.0 Then
                NPaddable = NPaddable + 1
            End If
        Next
        If NPaddable = 0 Then
            MsgBox("Padding can be applied only to hard modules that don't flip." + vbLf + _
                        "No such modules exist.")
            Exit Sub
        End If

        With VIPSplitContainer
            ' Other panels are closed and all labels reset before the new panel is embedded. The
            ' highlighted label marks the active panel.
            VIPSplitContainer.CloseAllExceptMainForm()
            VIPSplitContainer.ResetAllLabels()

            VIPSplitContainer.LabelPadding.BackColor = Color.BlueViolet
            VIPSplitContainer.LabelPadding.ForeColor = Color.Yellow
            
            ' A form must have TopLevel set to False before it can be given a control as Parent;
            ' otherwise Windows Forms throws.
            frm = New VIPModulePadding
            ' Set the child form to... a child form
            frm.TopLevel = False

            ' Give it a dock
            frm.Dock = DockStyle.Fill

            ' Parent is a panel
            frm.Parent = VIPSplitContainer.SplitContainer1.Panel2

            ' Set maximized
            frm.WindowState = FormWindowState.Maximized

            ' Show the child form
            frm.Show()

            ' Opening the padding panel marks the project as unsaved.
            ProjectSaved = False
        End With

    End Sub

    Private Sub MenuBoundaryConstr_Click(sender As Object, e As EventArgs)
        With VIPSplitContainer
            VIPSplitContainer.CloseAllExceptMainForm()
            VIPSplitContainer.ResetAllLabels()

            VIPSplitContainer.LabelBoundaryConstraints.BackColor = Color.BlueViolet
            VIPSplitContainer.LabelBoundaryConstraints.ForeColor = Color.Yellow

            ' TopLevel must be False before Parent is set to the panel.
            Dim frm As New VIPBoundary
            ' Set the child form to... a child form
            frm.TopLevel = False

            ' Give it a dock
            frm.Dock = DockStyle.Fill

            ' Parent is a panel
            frm.Parent = VIPSplitContainer.SplitContainer1.Panel2

            ' Set maximized
            frm.WindowState = FormWindowState.Maximized

            ' Show the child form
            frm.Show()
        End With
    End Sub


    Private Sub pictureOptimized_MouseDown(sender As Object, e As MouseEventArgs) Handles pictureOptimized.MouseDown
        ' ========================================================
        ' *** RESTORE & PLOT Optimal Modules Layout from .plo file ...
        '
        ' ========================================================

        ' Restore modules from file
        LoadOptimalLayout()

        ' Plot modules from file
        If PlotFileHeader <> "PLOT" Then
            ' LoadOptimalLayout is expected to have read the header. Any value other than "PLOT"
            ' stops the plot.
            MsgBox("Unable to plot. Optimized layout not found.")
            ' FileClose with no arguments closes every file opened with FileOpen.
            FileClose()
            Exit Sub
        End If

        ' On success the Analyze panel is opened through its label's click handler.
        VIPSplitContainer.LabelAnalyze_Click(sender, e)
    End Sub

    Private Sub pictureOptimized_MouseMove(sender As Object, e As MouseEventArgs) Handles pictureOptimized.MouseMove
        ' *************************************************************
        ' *** Mousemove event logic used to display X and Y coordinates
        ' *** (*disabled this function at different location)
        ' *************************************************************

        Dim x As Single = DrawOptimalDisplay.XCoord(e.X)
        Dim y As Single = DrawOptimalDisplay.YCoord(e.Y)
        Dim xx As Single = DrawOptimalDisplay.SNAP(x, SnapIncrement)
        Dim yy As Single = DrawOptimalDisplay.SNAP(y, SnapIncrement)

    End Sub


    ' This code came from NEWLINE.form
    Private Sub DataGridViewModules_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridViewModules.KeyUp

        ' With no modules the grid has no current cell to read.
        If Nblocks = 0 Then
            Exit Sub
        End If
        ' *** Get the current row being displayed 
        If DataGridViewModules.CurrentCell.RowIndex <> CurRow Then
            CurRow = DataGridViewModules.CurrentCell.RowIndex
        End If
        CurCol = DataGridViewModules.CurrentCell.ColumnIndex

        Dim CurrentCell As DataGridViewCell = DataGridViewModules.CurrentCell

        ' *** Assign the currently selected module's row number 
        idCurrentModuleMainForm = CurRow + 1

        ' *** Update display of modules when modules parameters are changed
        Draw.DrawGrid()     ' Redraw grid
        DrawModule()
    End Sub

    Private Sub DataGridViewModules_MouseLeave(sender As Object, e As EventArgs) Handles DataGridViewModules.MouseLeave
        ' *** Inform user so/he can change the data if needed.
        If RadioButtonInputMode.Checked Then
            LabelToolTipDataGrid.Text = "Edit the properties of modules in this table. " + _
                            "To delete a module, select it in this table and then click Delete button above in the graphic display area."
        End If
    End Sub


    ' This code came from Input_Line Form
    Private Sub ButtonResetDefaultSize_Click(sender As Object, e As EventArgs)
        With VIPSplitContainer

            VIPSplitContainer.CloseAllExceptMainForm()

            VIPSplitContainer.ResetAllLabels()

            Dim frm As New VIPModulePreferences
            ' Set the child form to... a child form
            frm.TopLevel = False

            ' Give it a dock
            frm.Dock = DockStyle.Fill

            ' Parent is a panel
            frm.Parent = VIPSplitContainer.SplitContainer1.Panel2

            ' Set maximized
            frm.WindowState = FormWindowState.Maximized

            ' Show the child form
            frm.Show()

            ' The defaults go to the form shown, after its Load has filled it.
            ' BUSDefaults entries 1 to 5 fill length, width, area and the minimum and maximum
            ' aspect ratio. Str adds a leading space for positive numbers.
            frm.textHardModuleLength.Text = Str(BUSDefaults(1))
            frm.textHardModuleWidth.Text = Str(BUSDefaults(2))
            frm.textModuleArea.Text = Str(BUSDefaults(3))
            frm.textMinAR.Text = Str(BUSDefaults(4))
            frm.textMaxAR.Text = Str(BUSDefaults(5))

            ' Add item to combo box, if needed
            If frm.comboSameSize.Items.Count < Nblocks Then
                For I = frm.comboSameSize.Items.Count + 1 To Nblocks
                    frm.comboSameSize.Items.Add(I)
                Next
            End If
        End With
    End Sub

    ' This code was in HModulePreferences_Form.vb
    Private Sub ButtonCreate_Click(sender As Object, e As EventArgs) Handles ButtonCreate.Click
        TimerSoftModule.Enabled = False
        CreateModule()
        ' The new module is the last one and becomes the current module.
        idCurrentModuleMainForm = Nblocks

        CreateModulesGridRow() ' Creates and calls LoadDataGridRow
        ' *** Highlight module in DataGridViewModules being created
        LoadDataGridRow(Nblocks - 1)
        DrawModule()
        ' The distance norm is set back to its first entry on every creation.
        VIPSplitContainer.DistanceNorm.SelectedIndex = 0

        toolTipMain.SetToolTip(ButtonCreate, _
                                "Create new (Module:" + Str(Nblocks + 1) + ")")

        labelToolTipPictureBox.Text = "Module " + Str(Nblocks) + " has been created"

        ' *** Enable Delete button 
        If Nblocks >= 1 Then
            buttonDelete.Enabled = True
        End If

        LabelNoDataToDisplay.Visible = False
    End Sub


    Private Sub CreateHardAsSpec()
        ' In the hard-as-spec mode the same-size combo is disabled and cleared, and length and
        ' width go back to BUSDefaults 1 and 2.
        If VIPModulePreferences.radioCreateHardAsSpec.Checked Then
            VIPModulePreferences.comboSameSize.Enabled = False
            VIPModulePreferences.comboSameSize.Text = ""
            VIPModulePreferences.textHardModuleLength.Enabled = True
            VIPModulePreferences.textHardModuleWidth.Enabled = True
            VIPModulePreferences.radioAnchored.Enabled = True
            VIPModulePreferences.radioMovable.Enabled = True
            VIPModulePreferences.radioMayRotate.Enabled = True
            VIPModulePreferences.radioFixed.Enabled = True
            VIPModulePreferences.textHardModuleLength.Text = Str(BUSDefaults(1))
            VIPModulePreferences.textHardModuleWidth.Text = Str(BUSDefaults(2))
        End If
    End Sub

    Private Sub CreateSoftAsSpec()
        ' In the soft-as-spec mode the area goes back to BUSDefaults(3).
        If VIPModulePreferences.radioCreateSoftAsSpec.Checked Then
            VIPModulePreferences.GroupBoxSoftModuleDefaults.Text = "Input data for new module to be created:"
            VIPModulePreferences.comboSameSize.Enabled = False
            VIPModulePreferences.comboSameSize.Text = ""
            VIPModulePreferences.textModuleArea.Enabled = True
            VIPModulePreferences.textModuleArea.Text = Str(BUSDefaults(3))
            VIPModulePreferences.RadioContinuousAr.Enabled = True
            VIPModulePreferences.RadioDiscreteAR.Enabled = True
            VIPModulePreferences.RadioDiscreteAR.Checked = True
            VIPModulePreferences.RadioContinuousAr.Checked = True
        End If
    End Sub

    ' Currently, this code comes from HelpFloorplanDisplayDialogueBox_DoNotDelete.vb
    ' Resize DataGridViewModules to expand the display area of the modules
    Private Sub ButtonExpandDataGrid_Click(sender As Object, e As EventArgs) Handles ButtonExpandDataGrid.Click
        ' *** Enlarges the viewing window of the Modules DataGridView
        ' *** Adjust DataGridViewModules and the labels below it
        ' *** Hide Banner PictureBox

        If ButtonExpandDataGrid.Text = "Hide Banner" Then
            ' *** Resize DataGridViewModules so it expands 
            ' *** Re-layout DataGridViewModules, PictureBoxBanner & its related parts

            ' *** Set a Flag to indicate that table is enlarged
            TableSqueezed = True

            MySize.Width = DataGridViewModules.Width
            ' *** Add banner picture box height and underline height to DataGridViewModules
            DataGridViewModules.Height = DataGridViewModules.Height + _
                                   PictureBoxBanner.Height + 5 + _
                                   labelUnderRALBEVOBanner.Height + 5

            ' *** Relocate the labels under DataGridViewModules
            P.X = DataGridViewModules.Location.X
            ' The labels are stacked 5 pixels under the grid, each from the previous label's new
            ' position, so the grid must be resized first. For example, a grid at Y = 10 with
            ' height 300 puts the tooltip label at Y = 315.
            P.Y = DataGridViewModules.Location.Y + DataGridViewModules.Height + 5
            LabelToolTipDataGrid.Location = P
            P.X = LabelToolTipDataGrid.Location.X
            P.Y = LabelToolTipDataGrid.Location.Y + LabelToolTipDataGrid.Height + 5
            LabelProjectFileName.Location = P
            ' The date label sits to the right of the file-name label on the same line.
            P.X = LabelProjectFileName.Location.X + LabelProjectFileName.Width
            P.Y = LabelProjectFileName.Location.Y
            LabelProjectFileDate.Location = P
            labelUnderRALBEVOBanner.Visible = False
            PictureBoxBanner.Visible = False
            PictureBoxVIPLogo.Visible = False

            ButtonExpandDataGrid.Text = "Show Banner"

        Else
            ' *** Restore DataGridViewModules size and location
            ' *** if it was earlier expanded

            TableSqueezed = False
            labelUnderRALBEVOBanner.Visible = True
            PictureBoxBanner.Visible = True
            PictureBoxVIPLogo.Visible = True

            MySize.Width = DataGridViewModules.Width
            ' *** Subtract banner picture box height and underline height from DataGridViewModules, as
            ' *** added when the banner was hidden
            MySize.Height = DataGridViewModules.Height - _
                                   (PictureBoxBanner.Height + 5 + _
                                   labelUnderRALBEVOBanner.Height + 5)

            DataGridViewModules.Size = MySize

            ' *** Relocate the labels under DataGridViewModules
            P.X = DataGridViewModules.Location.X
            P.Y = DataGridViewModules.Location.Y + _
                  DataGridViewModules.Height + 5

            LabelToolTipDataGrid.Location = P
            P.X = LabelToolTipDataGrid.Location.X
            P.Y = LabelToolTipDataGrid.Location.Y + LabelToolTipDataGrid.Height + 5
            LabelProjectFileName.Location = P
            P.X = LabelProjectFileName.Location.X + LabelProjectFileName.Width
            P.Y = LabelProjectFileName.Location.Y
            LabelProjectFileDate.Location = P

            ButtonExpandDataGrid.Text = "Hide Banner"
        End If
    End Sub

    ' This code was in HelpModulePreferencesDialogueBox
    Private Sub PictureBoxModule_MouseMove(sender As Object, e As MouseEventArgs) Handles PictureBoxModule.MouseMove
        ' *** See picturebox1 mousedown and MouseUp events on which this code
        ' *** functions.

        If Nblocks <= 0 Then Exit Sub
        ' Restores the banner image from the stored copy after hover handlers have replaced it.
        PictureBoxBanner.Image = PictureBoxStoreVIPBanner.Image

        x = Draw.XCoord(e.X)
        y = Draw.YCoord(e.Y)

        Dim xx As Single = Draw.SNAP(x, SnapIncrement)
        Dim yy As Single = Draw.SNAP(y, SnapIncrement)

        LabelGrid.Text = xx & "," & yy

        LabelGrid.Visible = True

        Dim tolerance As Single

        ' Module ids are 1-based, so id 0 gives -1 here and stops the handler.
        CurRow = idCurrentModuleMainForm - 1
        ' *** To prevent error, If DataGridViewModules is empty and module not created by module list
        ' *** Don't execute the remaining codes in this Subroutine
        If CurRow < 0 Then Exit Sub

        Dim Ty As String
        ' Reading a row that does not exist in DataGridViewModules throws, so the handler leaves quietly
        ' in that case.
        Try
            Ty = DataGridViewModules(0, CurRow).Value
        Catch
            Exit Sub
        End Try

        ' Column 0 holds the module type. Soft modules are never resized with the mouse.
        If DataGridViewModules(0, CurRow).Value = "Soft" Then
            ' *** Disable clicks on soft modules
            PictureBoxModule.Cursor = Cursors.Default
            labelToolTipPictureBox.Text = "Soft module: only area can be specified. Aspect ratio is variable."
            Timer1.Enabled = True
            Exit Sub
        End If

        If PmouseDown = False Then
            ' *** Change cursors to double arrows when mouse is near
            ' *** module's edges, to re-size the module.
            PictureBoxModule.Cursor = Cursors.Cross
            labelToolTipPictureBox.Text = "To re-size, move mouse pointer to right/top edge."
            Timer1.Enabled = True

            Dim ModuleLength, ModuleWidth As Single
            ModuleLength = Val(DataGridViewModules(4, CurRow).Value)
            ModuleWidth = Val(DataGridViewModules(5, CurRow).Value)
            tolerance = ModuleLength / 20.0
            If ModuleWidth > ModuleLength Then
                tolerance = ModuleWidth / 20.0
            End If
            ' The grab tolerance is one twentieth of the larger side. For example, with length 40
            ' and width 60 the tolerance is 3, so the east zone is x between 37 and 43 and y
            ' between 3 and 63. The module is drawn from the origin, so its east edge is x =
            ' ModuleLength and its north edge is y = ModuleWidth.
            If (y < ModuleWidth + tolerance And y > tolerance) And x < ModuleLength + tolerance And x > ModuleLength - tolerance Then
                ' *** Cursor over EAST edge
                PictureBoxModule.Cursor = Cursors.SizeWE
                labelToolTipPictureBox.Text = "Click and drag to re-size."
                Timer1.Enabled = True
            End If

            If (x < ModuleLength + tolerance And x > tolerance) And y < ModuleWidth + tolerance And y > ModuleWidth - tolerance Then
                ' *** Cursor over NORTH edge
                PictureBoxModule.Cursor = Cursors.SizeNS
                labelToolTipPictureBox.Text = "Click and drag to re-size."
                Timer1.Enabled = True
            End If

            ' The corner zone overlaps both edge zones. Because this check runs last, its diagonal
            ' cursor overrides the edge cursors at the corner.
            If (y < ModuleWidth + tolerance And y > ModuleWidth - tolerance) And x < ModuleLength + tolerance And x > ModuleLength - tolerance Then
                ' *** Cursor over NE edge
                PictureBoxModule.Cursor = Cursors.SizeNESW
                labelToolTipPictureBox.Text = "Click and drag to re-size."
                Timer1.Enabled = True
            End If
        End If

        If PmouseDown = True Then

            ' *** Clear and redisplay grid
            Draw.DrawGrid()

            ' *** Draw a rectangle to represent the new size of the module
            Select Case PictureBoxModule.Cursor
                Case Cursors.Cross
                    Exit Sub

                Case Cursors.SizeNS   'NORTH edge module sizing
                    ' *** Re-size DataGridViewModules, NORTH Edge
                    Dim dy As Single
                    ' X2 and Y2 hold the previous pointer position, so each move adds only the
                    ' increment. For example, with Y2 = 50 and y = 52, YMd grows by 2.
                    dy = y - Y2

                    ' *** Erase the original module 
                    Draw.lineWidth = 3
                    Draw.penColor = PictureBoxModule.BackColor
                    Draw.Rectangle(0, 0, XMd, YMd)

                    ' *** Re-draw the re-sized module
                    YMd = YMd + dy
                    Draw.lineWidth = 3
                    Draw.penColor = PictureBoxModule.ForeColor
                    Draw.Rectangle(0, 0, XMd, YMd)
                    X2 = x
                    Y2 = y

                Case Cursors.SizeWE 'EAST Edge module sizing
                    ' *** Re-size modules in picturebox1, EAST Edge
                    Dim dx As Single
                    dx = x - X2

                    ' *** Erase the original module
                    Draw.lineWidth = 3
                    Draw.penColor = PictureBoxModule.BackColor
                    Draw.Rectangle(0, 0, XMd, YMd)

                    ' *** Re-draw the re-sized module
                    XMd = XMd + dx
                    Draw.lineWidth = 3
                    Draw.penColor = PictureBoxModule.ForeColor
                    Draw.Rectangle(0, 0, XMd, YMd)
                    X2 = x
                    Y2 = y

                Case Cursors.SizeNESW   'EAST Edge, command to re-size module in picturebox1,
                    ' *** Re-size modules in picturebox1, EAST edge & NORTH
                    ' *** edge concurrently
                    Dim dx, dy As Single
                    dx = x - X2
                    dy = y - Y2

                    ' *** Erase the original module
                    Draw.lineWidth = 3
                    Draw.penColor = PictureBoxModule.BackColor
                    Draw.Rectangle(0, 0, XMd, YMd)

                    ' *** Re-draw the re-sized module
                    XMd = XMd + dx
                    YMd = YMd + dy
                    Draw.lineWidth = 3
                    Draw.penColor = PictureBoxModule.ForeColor
                    Draw.Rectangle(0, 0, XMd, YMd)

                    X2 = x
                    Y2 = y
            End Select
        End If
    End Sub

    ' This code came from INPUTLINE.FORM
    Private Sub DataGridViewFlows_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewFlows.CellMouseDown

        '
        ' *** GET ROW INDEX AND COLUMN INDEX FOR data in the m.DatagridView1
        '
        ' *** Exit from this Sub is event is fired outside of the data part
        ' *** i.e. ColumnHeaderText or RowHeader etc. etc. 
        If e.RowIndex < 0 Then
            ' A click on a column header reports RowIndex -1.
            Exit Sub
        End If

        ' *** Set the mode of the DataGridViewFlows Editable cells
        ' *** Columns hockey sticking to diagonal entries, flow(2) & cost(3) needs to be checked
        ' *** to prevent changing the flow or cost values of diagonal entries in matrix.
        ' IF IT'S CELL ON DIAGONAL AND COLUMNS ARE COST OR FLOW, DISABLE EDITING
        ' *** (Column -1 - because column 0 is sequence number)
        ' *** (Row R0w -1 -  because header is row 0 
        Dim currentCell As DataGridViewCell = DataGridViewFlows(0, e.RowIndex)

        ' *** Rows (second entery of RowHeader) need to be checked
        '     to make sure it does not match the same row number
        '     to prevent changing the flow or cost values of diagonal entries in matrix
        Dim currentCellHead As DataGridViewCell = DataGridViewFlows(1, e.RowIndex)

        ' Columns 0 and 1 hold the row/column pair of a matrix element. When they are equal the
        ' element is on the diagonal, and its cost and flow columns (2 and 3) are locked.
        If (e.ColumnIndex = 2 Or e.ColumnIndex = 3) And _
                (currentCell.Value = currentCellHead.Value) Then

            ' *** Disable editing mode
            ' VIP DatagridView2 editing
            DataGridViewFlows.EditMode = DataGridViewEditMode.EditProgrammatically
        Else
            ' *** Enable editing mode if column -1 is 2 or 3, flow or cost column
            ' See m.DatagridView1
            '         0    = S. No.
            '         1    = Row Type
            '         2    = X Determinant
            '         3    = Y Det.
            '        6,7    = Flip Code  
            If e.ColumnIndex = 2 Or e.ColumnIndex = 3 Then
                ' *** Start editing cell programatically
                DataGridViewFlows.BeginEdit(True)
            Else
                ' *** Disable editing cell programmatically for other columns
                If e.ColumnIndex < 2 Then
                    DataGridViewFlows.EditMode = DataGridViewEditMode.EditProgrammatically
                End If
            End If
        End If
    End Sub

End Class
