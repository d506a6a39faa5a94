' Prepares the main window when it loads and guards unsaved work when it closes. MainForm_Load
' hides status controls, gives the secondary forms a common window style, sets default globals,
' starts a project and lays out the controls against the primary screen's working area. Only after
' that layout does it create the drawing objects over the sized picture boxes and load and draw
' the module table. On closing, FormClosing calls SavePreviousProject, which may prompt for a save
' and reports a cancel through the shared ICancel value. ReturnFromDataChange stays True for the
' whole load, and formLoading is cleared near its end.
Imports VIP18.RALBEVOCore
Imports VIP18.WelsalioDrawLine

Partial Public Class VIPMainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' SavePreviousProject sets ICancel to 1 when the user answers Cancel, cancels the file
    ''' dialog or the save fails, and only then the window stays open.
    ''' </summary>
    Private Sub VIPMainForm_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ICancel = 0
        Call SavePreviousProject()
        If ICancel = 1 Then
            ' Only this line keeps the form open. After a successful save, a No answer or a
            ' project with no blocks, ICancel stays 0 and the close goes ahead.
            e.Cancel = True
        End If
    End Sub

    Private Sub MainForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub

    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This stays True until the last steps of the load, so any code that reads it sees the
        ' form as still being filled in.
        ReturnFromDataChange = True

        LabelYellowStatusBar.Visible = False
        LabelGrid.Visible = False
        groupOptimizationDetails.Visible = False
        pictureOptimized.Visible = False
        buttonDelete.Enabled = True
        ' The seed list gets one item before it is selected, because setting SelectedIndex 0 on an
        ' empty list would throw.
        VIPSplitContainer.ComboBoxSeed.Items.Add(0)
        VIPSplitContainer.ComboBoxSeed.SelectedIndex = 0

        Call SetFormOutlook()

        ' Defaults are set first, then Initialization sets the dialog filters and ConSym and calls
        ' StartProject.
        Call DefaultGlobalValues()
        Call Initialization()
        TableSqueezed = False
        ' PictureBoxModule gets its final size here, so Draw is created after this call, over the sized
        ' control.
        Call SetControlPosition()
        Draw = New WelsalioDrawLine(PictureBoxModule)
        ' Draw must already exist at this point, because DrawModule draws through it right after
        ' the table is loaded.
        Call TableModulesLoad()
        Call DrawModule()
        ' The radio button is checked before CreateHardAsSpec and CreateSoftAsSpec run, so both
        ' see the hard-as-spec choice set.
        VIPModulePreferences.radioCreateHardAsSpec.Checked = True
        Call CreateHardAsSpec()
        Call CreateSoftAsSpec()

        ' formLoading is cleared before the title check and the status texts, while
        ' ReturnFromDataChange is still True.
        formLoading = False
        ' With no title, placeholder text goes into the title box and NoTitle records that this
        ' text is not a real title.
        If Title = "" Then
            ProjectTitleText.Text = "Type in a title to identify the project."
            NoTitle = True
        End If
        labelUnderRALBEVOBanner.Text = "RALBEVO Guarantee: If any other software generates lower cost solutions for recognized and published benchmarks, we guarantee you a full refund!"
        LabelYellowStatusBar.Text = "Optimized layout has not been generated yet."
        ReturnFromDataChange = False

        PictureBoxBanner.Cursor = Cursors.Hand
        PictureBoxVIPLogo.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Gives each of the eleven secondary forms the same frame: a close box, no minimize or
    ''' maximize box, and no taskbar entry.
    ''' </summary>
    Private Sub SetFormOutlook()

        Dim c As New VIPSplitContainer

        With VIPAbout
            .ControlBox = True
            .MinimizeBox = False
            .MaximizeBox = False
            .ShowInTaskbar = False
        End With

        With VIPAnchor
            .ControlBox = True
            .MinimizeBox = False
            .MaximizeBox = False
            .ShowInTaskbar = False
        End With

        With VIPBoundary
            .ControlBox = True
            .MinimizeBox = False
            .MaximizeBox = False
            .ShowInTaskbar = False
        End With

        With VIPDistance
            .ControlBox = True
            .MinimizeBox = False
            .MaximizeBox = False
            .ShowInTaskbar = False
        End With

        With VIPDiscreteAspectRatio
            .ControlBox = True
            .MinimizeBox = False
            .MaximizeBox = False
            .ShowInTaskbar = False
        End With

        With VIPExport
            .ControlBox = True
            .MinimizeBox = False
            .MaximizeBox = False
            .ShowInTaskbar = False
        End With

        With VIPImportLayout
            .ControlBox = True
            .MinimizeBox = False
            .MaximizeBox = False
            .ShowInTaskbar = False
        End With

        With VIPMatrix
            .ControlBox = True
            .MinimizeBox = False
            .MaximizeBox = False
            .ShowInTaskbar = False
        End With

        With VIPModulesPD
            .ControlBox = True
            .MinimizeBox = False
            .MaximizeBox = False
            .ShowInTaskbar = False
        End With

        With VIPModulePreferences
            .ControlBox = True
            .MinimizeBox = False
            .MaximizeBox = False
            .ShowInTaskbar = False
        End With

        With VIPUnits
            .ControlBox = True
            .MinimizeBox = False
            .MaximizeBox = False
            .ShowInTaskbar = False
        End With

    End Sub

    Private Sub Initialization()
        ' Both file dialogs are limited to *.VIP files. SavePreviousProject sets the same filter
        ' again before saving.
        OpenFileDialog1.Filter = ("VIP-RALBEVO input(*.VIP) |*.VIP")
        SaveFileDialog1.Filter = ("VIP-RALBEVO input(*.VIP) |*.VIP")

        ' ConSym is set before StartProject, so the new project starts with it True.
        ConSym = True
        Call StartProject()

    End Sub

    ''' <summary>
    ''' Builds the layout from the bottom up. The banner label, logo and banner picture go first,
    ''' then the file labels and grid caption above them, then the title row at the top and three
    ''' equal-height columns beneath it. Many positions are taken from controls placed earlier in
    ''' the method, so the order of steps matters.
    ''' </summary>
    Private Sub SetControlPosition()

        Dim p As Point
        Dim columnGap As Integer
        Dim buttonGap As Integer
        Dim mChildFormSizeX As Integer = 0
        Dim mNewFormWidth As Integer
        Dim mNewFormHeight As Integer
        Dim SplitContainerWidth As Integer
        Dim controlWidth As Integer

        ' The splitter distance of VIPSplitContainer is taken off the usable width, so this form's
        ' controls fit beside that panel.
        SplitContainerWidth = VIPSplitContainer.SplitContainer1.SplitterDistance
        mChildFormSizeX = 5
        controlWidth = 5
        mChildFormSizeX = UserScreenWidth
        ' For example, a working area 1920 wide, with a ScrollBarSpace of 20 and a splitter of
        ' 300, gives the width of 1600 used in the later examples.
        mNewFormWidth = Screen.PrimaryScreen.WorkingArea.Width - ScrollBarSpace - SplitContainerWidth
        mNewFormHeight = Screen.PrimaryScreen.WorkingArea.Height - SystemInformation.ToolWindowCaptionHeight - ScrollBarSpace

        ToolStrip.Visible = False
        labelToolTipPictureBox.Height = 25
        buttonDisplayFullMatrix.Height = 23

        ButtonExpandDataGrid.Text = "Hide Banner"
        labelUnderRALBEVOBanner.Visible = True


        labelUnderRALBEVOBanner.Width = mNewFormWidth
        ' The label's height comes from its measured text height at the width just set, plus 5 px
        ' of padding.
        mChildFormSizeX = TextHeightOnControl(labelUnderRALBEVOBanner)
        labelUnderRALBEVOBanner.Height = CType(Math.Round(mChildFormSizeX, 0) + 5, Integer)


        p.X = controlWidth
        ' The banner label sits on the bottom edge of the usable height, and everything else is
        ' stacked above it.
        p.Y = mNewFormHeight - labelUnderRALBEVOBanner.Height
        labelUnderRALBEVOBanner.Location = p


        ' The logo takes the size of its image, and the banner picture then fills the rest of the
        ' row to its right.
        PictureBoxVIPLogo.Width = PictureBoxVIPLogo.Image.Width
        PictureBoxVIPLogo.Height = PictureBoxVIPLogo.Image.Height


        p.X = labelUnderRALBEVOBanner.Location.X
        p.Y = labelUnderRALBEVOBanner.Location.Y - PictureBoxVIPLogo.Height
        PictureBoxVIPLogo.Location = p
        PictureBoxVIPLogo.Visible = True

        PictureBoxBanner.Width = mNewFormWidth - PictureBoxVIPLogo.Width
        PictureBoxBanner.Height = PictureBoxVIPLogo.Height

        p.X = PictureBoxVIPLogo.Location.X + PictureBoxVIPLogo.Width
        p.Y = PictureBoxVIPLogo.Location.Y
        PictureBoxBanner.Location = p
        PictureBoxBanner.Visible = True

        LabelProjectFileDate.Width = 300
        mChildFormSizeX = TextHeightOnControl(LabelProjectFileDate)
        LabelProjectFileDate.Height = CType(Math.Round(mChildFormSizeX, 0) + 5, Integer)

        ' The date label is right-aligned to the usable width. At 1600 it starts at 1600 + 5 - 300
        ' = 1305, and the file-name label takes the 1300 px to its left.
        p.X = mNewFormWidth + controlWidth - LabelProjectFileDate.Width
        p.Y = PictureBoxBanner.Location.Y - LabelProjectFileDate.Height - 5
        LabelProjectFileDate.Location = p

        LabelProjectFileName.Width = mNewFormWidth - LabelProjectFileDate.Width
        LabelProjectFileName.Height = LabelProjectFileDate.Height
        p.X = PictureBoxVIPLogo.Location.X
        p.Y = LabelProjectFileDate.Location.Y
        LabelProjectFileName.Location = p


        LabelToolTipDataGrid.Width = labelUnderRALBEVOBanner.Width
        LabelToolTipDataGrid.Height = labelUnderRALBEVOBanner.Height


        p.X = PictureBoxVIPLogo.Location.X
        p.Y = LabelProjectFileName.Location.Y - LabelToolTipDataGrid.Height
        LabelToolTipDataGrid.Location = p


        p.X = controlWidth
        p.Y = controlWidth
        LabelProjectTitleCaption.Location = p
        LabelProjectTitleCaption.Width = 130
        LabelProjectTitleCaption.Height = 30

        ProjectTitleText.Height = LabelProjectTitleCaption.Height
        ProjectTitleText.Width = mNewFormWidth - LabelProjectTitleCaption.Width

        p.X = LabelProjectTitleCaption.Location.X + LabelProjectTitleCaption.Width
        p.Y = LabelProjectTitleCaption.Location.Y - 3
        ProjectTitleText.Location = p


        ' The gap grows by 1 px for each 10 px of width above 800. At 800 it is 5, and at 1600 it
        ' is 85.
        columnGap = CInt(5 + (mNewFormWidth - 800) / 10)

        ' Width of each outer column: PictureBoxModule and DataGridViewFlows share what is left after the
        ' two gaps and the middle panel. With 1600, gap 85 and a panel 200 wide, this is 614.
        controlWidth = CInt(((mNewFormWidth - (2 * columnGap) - PanelModeSnapsizeEtc.Width) / 2) - 1)

        labelToolTipPictureBox.Width = controlWidth
        p.X = LabelProjectTitleCaption.Location.X
        p.Y = LabelProjectTitleCaption.Location.Y + LabelProjectTitleCaption.Height + 5
        labelToolTipPictureBox.Location = p

        p.X = labelToolTipPictureBox.Location.X
        p.Y = labelToolTipPictureBox.Location.Y + labelToolTipPictureBox.Height + 5
        PictureBoxModule.Location = p

        PictureBoxModule.Width = controlWidth
        ' The middle row's height is a third of the grid caption's Y, rounded. A caption at Y 900
        ' gives 300.
        PictureBoxModule.Height = CType(Math.Round(LabelToolTipDataGrid.Location.Y / 3, 0), Integer)

        ' The middle panel and the flows grid take the same height, so the three columns line up.
        PanelModeSnapsizeEtc.Height = PictureBoxModule.Height

        DataGridViewFlows.Width = controlWidth
        DataGridViewFlows.Height = PictureBoxModule.Height

        buttonGap = GroupBoxModuleControl.Height
        ' The group is 5 px taller than the picture box and starts 5 px higher (below).
        GroupBoxModuleControl.Height = PictureBoxModule.Height + 5
        ' The group sits flush with PictureBoxModule's right edge, inside the drawing area.
        p.X = PictureBoxModule.Location.X + PictureBoxModule.Width - GroupBoxModuleControl.Width
        p.Y = PictureBoxModule.Location.Y - 5
        GroupBoxModuleControl.Location = p

        ' Spreads seven buttons, each assumed as tall as buttonNext, with eight equal gaps.
        ' Example: group 305 high and buttons 23 high give a gap of 18. The value read into
        ' buttonGap just above is discarded.
        buttonGap = CType(((GroupBoxModuleControl.Height - (7 * buttonNext.Height)) / 8), Integer)
        buttonNext.Top = buttonGap + 5
        buttonPrev.Top = buttonNext.Top + buttonNext.Height + buttonGap
        ButtonModuleZoomIn.Top = buttonPrev.Top + buttonPrev.Height + buttonGap
        ButtonModuleZoomOut.Top = ButtonModuleZoomIn.Top + ButtonModuleZoomIn.Height + buttonGap
        buttonZoomAll.Top = ButtonModuleZoomOut.Top + ButtonModuleZoomOut.Height + buttonGap
        buttonDelete.Top = buttonZoomAll.Top + buttonZoomAll.Height + buttonGap
        ButtonCreate.Top = buttonDelete.Top + buttonDelete.Height + buttonGap

        ' The middle panel starts one column gap to the right of PictureBoxModule, and the flows
        ' grid starts one gap after that panel.
        p.X = PictureBoxModule.Location.X + PictureBoxModule.Width + columnGap
        p.Y = PictureBoxModule.Location.Y
        PanelModeSnapsizeEtc.Location = p


        ' LabelGrid is centred on the picture box's width and placed one and a half label heights
        ' above its bottom edge.
        p.X = CInt(PictureBoxModule.Location.X + (PictureBoxModule.Width / 2) - (LabelGrid.Width / 2))
        p.Y = CType((PictureBoxModule.Location.Y + PictureBoxModule.Height) - (1.5 * LabelGrid.Height), Integer)
        LabelGrid.Location = p
        LabelGrid.Text = "x,y"

        p.X = PanelModeSnapsizeEtc.Location.X + PanelModeSnapsizeEtc.Width + columnGap
        p.Y = PictureBoxModule.Location.Y
        DataGridViewFlows.Location = p


        p.X = labelToolTipPictureBox.Location.X
        p.Y = labelToolTipPictureBox.Location.Y - 7
        groupOptimizationDetails.Location = p
        groupOptimizationDetails.Width = PictureBoxModule.Width
        groupOptimizationDetails.Height = PictureBoxModule.Height
        ' This final Location replaces the one set a few lines up, so the group covers PictureBoxModule
        ' exactly.
        groupOptimizationDetails.Location = PictureBoxModule.Location

        ' Centres the details panel inside the group by halving the difference of their sizes.
        PanelOptimizationDetails.Top = CType(groupOptimizationDetails.Height / 2 - PanelOptimizationDetails.Height / 2, Integer)
        PanelOptimizationDetails.Left = CType(groupOptimizationDetails.Width / 2 - PanelOptimizationDetails.Width / 2, Integer)


        p.X = DataGridViewFlows.Location.X
        p.Y = labelToolTipPictureBox.Location.Y
        LabelToolTipDataGridViewFlows.Location = p
        LabelToolTipDataGridViewFlows.Width = DataGridViewFlows.Width
        LabelToolTipDataGridViewFlows.Height = labelToolTipPictureBox.Height

        ' pictureOptimized takes the right column at the same size as the group, covering
        ' DataGridViewFlows.
        p.X = DataGridViewFlows.Location.X
        p.Y = groupOptimizationDetails.Location.Y
        pictureOptimized.Location = p

        pictureOptimized.Width = groupOptimizationDetails.Width
        pictureOptimized.Height = groupOptimizationDetails.Height

        ' Uses ProjectTitleText's earlier width, so it must run before the next line widens the
        ' title box to end at DataGridViewFlows's right edge.
        ToolStrip.Width = DataGridViewFlows.Location.X + DataGridViewFlows.Width + 5 - ProjectTitleText.Width - 5
        ProjectTitleText.Width = (DataGridViewFlows.Location.X + DataGridViewFlows.Width) - ProjectTitleText.Location.X

        ' The label is 5 px narrower than the drawing area that GroupBoxModuleControl leaves free.
        LabelNoDataToDisplay.Width = (PictureBoxModule.Width - GroupBoxModuleControl.Width) - 5
        LabelNoDataToDisplay.Visible = True
        ' Centres the label within the part of PictureBoxModule left of GroupBoxModuleControl.
        p.X = CType(PictureBoxModule.Location.X + ((PictureBoxModule.Width - GroupBoxModuleControl.Width) / 2) - (LabelNoDataToDisplay.Width / 2), Integer)
        p.Y = CType(PictureBoxModule.Location.Y + (PictureBoxModule.Height / 2), Integer)

        LabelNoDataToDisplay.Location = p
        LabelNoDataToDisplay.Text = "No module exists. Click "" + "" button to create a module."

        buttonDisplayFullMatrix.Text = "!"

        DataGridViewModules.Width = labelUnderRALBEVOBanner.Width
        p.X = labelUnderRALBEVOBanner.Location.X

        ' The modules grid starts one ScrollBarSpace below the middle row and is as wide as the
        ' banner label.
        p.Y = PictureBoxModule.Location.Y + PictureBoxModule.Height + ScrollBarSpace
        DataGridViewModules.Location = p
        ' DataGridViewModules fills the space from below the middle row down to 5 px above
        ' LabelToolTipDataGrid.
        DataGridViewModules.Height = LabelToolTipDataGrid.Location.Y - DataGridViewModules.Location.Y - 5

        ' DrawOptimalDisplay is created only after pictureOptimized has its final size, as is done
        ' for Draw over PictureBoxModule.
        DrawOptimalDisplay = New WelsalioDrawLine(pictureOptimized)

        ButtonExpandDataGrid.Text = "Hide Banner"
        ' Places the button inside the right end of the DataGridViewFlows caption, 2 px from its edge.
        p.X = LabelToolTipDataGridViewFlows.Location.X + LabelToolTipDataGridViewFlows.Width - 2 - buttonDisplayFullMatrix.Width
        ' The button sits 1 px below the caption's top edge.
        p.Y = LabelToolTipDataGridViewFlows.Location.Y + 1
        buttonDisplayFullMatrix.Location = p


    End Sub
    ''' <summary>
    ''' Asks to save only when Nblocks is above 0 and the project is unsaved. Any runtime error sets
    ''' FileSaveError and ICancel to 1, so the caller stops before the unsaved data is lost.
    ''' </summary>
    Public Sub SavePreviousProject()
        ' Errors from the save dialog or from SavePL0120517 jump to the handler at the end, which
        ' marks the close as cancelled.
        On Error GoTo Err_SavePreviousProject
        '*************************************************
        'NAME : SavePreviousProject()
        'ATTRIBUTES: NONE()
        'PURPOSE: Save previous project
        '*************************************************
        Dim msg As String
        ICancel = 0
        ' VB's And evaluates both sides. A project that is already saved, or has no blocks,
        ' returns with ICancel 0 and no prompt.
        If Nblocks > 0 And ProjectSaved = False Then
            msg = "Save previous project?"  ' Define message.
            ' style and response are not declared in this method, so the answer stays in that
            ' shared state after the call.
            style = vbYesNoCancel + vbQuestion + vbDefaultButton1    ' Define buttons.
            response = MsgBox(msg, style)

            If response = vbYes Then
                ' A new file, or a request to Save As, goes through the dialog. Otherwise the
                ' project is saved again to the current FileInVIP.
                If FileInVIP = "" Or SaveAsClicked = True Then
                    SaveFileDialog1.Filter = ("VIP-RALBEVO input(*.VIP) |*.VIP")
                    ' A cancelled dialog (its FileName may still hold an earlier choice) or an empty
                    ' name saves nothing and sets ICancel to 1, as Cancel does.
                    If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Or SaveFileDialog1.FileName = "" Then
                        ICancel = 1
                        Exit Sub
                    End If
                    ' FileInVIP keeps the chosen path, so later saves reuse it without asking.
                    FileInVIP = SaveFileDialog1.FileName
                End If
                ' A save that returns normally leaves ICancel at 0. One that raises an error goes
                ' to the handler, which sets ICancel to 1.
                SavePL0120517(FileInVIP)

            ElseIf response = vbCancel Then
                ' With Cancel nothing is saved. A No answer falls through with ICancel still 0, so
                ' the caller goes ahead and the unsaved data is dropped.
                ICancel = 1
                VIPSplitContainer.ResetAllLabels()
            End If
        End If
        ' Exit Sub keeps the normal path from running into the error handler below it.
        Exit Sub
Err_SavePreviousProject:
        FileSaveError = True
        ICancel = 1
        MsgBox("Project not saved: " & Err.Description)
    End Sub

End Class
