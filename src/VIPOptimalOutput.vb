''' <summary>
''' Shows the optimized layout of modules in pictureP and compares its area, aspect ratio, length,
''' width and cost with a user-modified version in ListOptimal. It also lets the user move movable
''' modules by dragging them with the mouse or by arrow buttons and keys, and lets them pan, zoom,
''' import, restore and export layouts. Every move changes the shared XYcen centre array. The move
''' is then checked with OverlappingModuleID, which reverses it on overlap. Otherwise
''' ReDisplayOptimalLayoutData recomputes the User column. Draw then repaints through the
''' DrawOptimalOutput helper, refitting the view only when ReScaleRequired is set. Load must lay out
''' the controls first, then bind the helper, fill the list rows and draw, before mouse handlers are
''' enabled through FormLoading.
''' </summary>
Public Class VIPOptimalOutput

    ''' <summary>
    ''' World coordinates of the mouse press. These stay fixed for the whole drag, so MouseUp
    ''' measures the total displacement from here, while x0 and y0 are advanced on every MouseMove.
    ''' </summary>
    Private XMouse0 As Single, YMouse0 As Single
    Private x0 As Single, y0 As Single
    ''' <summary>
    ''' Lower-left corner of the outline drawn during a drag, set at MouseDown and moved on each
    ''' MouseMove. ReDisplayOptimalLayoutData also overwrites it with the enclosing rectangle's
    ''' corner.
    ''' </summary>
    Private Xllc As Single, Yllc As Single
    Private Xllcn As Single, Yllcn As Single
    ''' <summary>
    ''' Length and width of the selected module, captured at MouseDown so the drag outline keeps the
    ''' module's size.
    ''' </summary>
    Private xMd As Single, yMd As Single
    ''' <summary>
    ''' Upper-right corner, written by AreaP in Load and SetWELSALIODrawLineInstanceParameter and by
    ''' LLURXYCenDim at MouseDown.
    ''' </summary>
    Private xUR As Single, yUR As Single
    ''' <summary>
    ''' SnapIncrement as it was when the form opened, written back in FormClosing so grid-size edits
    ''' made here are undone on close.
    ''' </summary>
    Private GridSizeSave As Single
    ''' <summary>
    ''' One-based number of the selected module. GetBUSPlacedID sets it to 0 when the press lands on
    ''' empty space, and a drag then pans the view instead of moving a module.
    ''' </summary>
    Private IBUSOptDisplay As Integer
    Private KOP As Integer, KIP As Integer
    Private ColorRect As Long, drawcolor As Long
    ''' <summary>
    ''' Set only by a MouseDown with at least one module and cleared by MouseUp. MouseMove drags or
    ''' pans only while it is true.
    ''' </summary>
    Private PMouseDown As Boolean
    Private SaveAsClicked As Boolean, ListClickedByUser As Boolean
    Private ReturnFromDataChange As Boolean, FormLoading As Boolean
    Private ModifiedLayoutXLL As Single, ModifiedLayoutYLL As Single
    Private ModifiedLayoutObj As Single, ModifiedLayoutArea As Single
    Private ModifiedLayoutAsp As Single, ModifiedLayoutXLength As Single
    Private ModifiedLayoutYWidth As Single
    Private OptimizationSpaceArea As Single, TotalModulesArea As Single
    Private SnapSize As Single, XDataSaved As Single
    Private XminP, YminP, XmaxP, YmaxP As Single
    ''' <summary>
    ''' When true, Draw refits the view limits to the layout. Moves, pans and zooms clear it so the
    ''' user's current view is kept.
    ''' </summary>
    Private ReScaleRequired As Boolean, ZoomClicked As Boolean
    ''' <summary>
    ''' Keeps Draw from outlining the selected module in blue during the draws made while loading.
    ''' Draw clears it at its end.
    ''' </summary>
    Private SkipChange As Boolean, FirstDraw As Boolean
    Private ZoomFactor As Integer, NPlaced As Integer
    ''' <summary>
    ''' Counts MouseMove calls during a drag. Each fourth call repaints the saved bitmap over the
    ''' screen and resets the count.
    ''' </summary>
    Private DrawMovingCounter As Integer
    ''' <summary>
    ''' Drawing helper bound to pictureP. HideShowSideBar replaces it whenever the picture width
    ''' changes.
    ''' </summary>
    Private DrawOptimalOutput As WelsalioDrawLine
    ''' <summary>
    ''' Pick and drop points for one module, filled by XYPD, plus the world position of that
    ''' module's number label.
    ''' </summary>
    Private xpick, ypick, xdrop, ydrop As Single, xStr, yStr As Single
    Private AStr As String
    Private SavedToolStripButtonShowPDChecked As Boolean
    ''' <summary>
    ''' Toggled by ButtonPD. While true, Draw shows the pick and drop triangles and offsets labels
    ''' away from them.
    ''' </summary>
    Private PDDraw As Boolean = True
    ''' <summary>
    ''' True while the side panels are hidden and pictureP has been widened by ListOptimal's width.
    ''' </summary>
    Private WiderPlot As Boolean = False

    ''' <summary>
    ''' Must run in this order: size the controls, bind the drawing helper to the resized picture
    ''' box, create every list row before its SubItems are indexed, then draw while FirstDraw is
    ''' still set.
    ''' </summary>
    Private Sub VIPOptimalOutput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim AreaO, Xllc, Yllc As Single
        Dim xll, yll As Integer
        Dim ModifiedOBJ As Single
        '
        xll = pictureP.Location.X : yll = pictureP.Location.Y
        SetControlLocationForVIPOptimalOutput()
        xll = pictureP.Location.X : yll = pictureP.Location.Y
        FormLoading = True
        ' Created after SetControlLocationForVIPOptimalOutput so the helper works with the picture
        ' box's final size.
        DrawOptimalOutput = New WelsalioDrawLine(pictureP)
        xll = pictureP.Location.X : yll = pictureP.Location.Y
        'Display optimal results
        ListOptimal.Columns.Add("Parameters")
        ' Column headers: parameter name, optimizer value and the user's value. Each row later
        ' gets SubItems(1) and SubItems(2) in that order.
        ListOptimal.Columns.Add("RALBEVO")
        ListOptimal.Columns.Add("User")
        ListOptimal.Columns(0).Width = 95
        ListOptimal.Columns(1).Width = 70
        ListOptimal.Columns(2).Width = 70
        ' Rows are addressed by position (0 Area to 4 Cost) throughout this form. Column 1 is
        ' RALBEVO and SubItem 2 is User, so the order must not change.
        ListOptimal.Items.Add("Area")
        ListOptimal.Items.Add("Aspect Ratio")
        ListOptimal.Items.Add("Length (along x)")
        ListOptimal.Items.Add("Width (along y)")
        ListOptimal.Items.Add("Cost")
        '
        AreaP(AreaO, Xllc, Yllc, xUR, yUR)
        RALBEVOCore.RALBEVOAsp = (yUR - Yllc) / (xUR - Xllc)
        ' Str puts a leading space before non-negative numbers, so every numeric cell text starts
        ' with a blank. Val reads such text back without trouble.
        ListOptimal.Items(0).SubItems.Add(Str(SNAPN(RALBEVOArea, 0.0001)))
        ListOptimal.Items(1).SubItems.Add(Str(SNAPN(RALBEVOAsp, 0.0001)))
        ListOptimal.Items(2).SubItems.Add(Str(SNAPN(xUR - Xllc, 0.0001)))
        ListOptimal.Items(3).SubItems.Add(Str(SNAPN(yUR - Yllc, 0.0001)))
        ' The optimal cost is RALBEVOOBJ indexed by the chosen cost function. The user figures
        ' start from this same value, so an untouched layout reports identical costs.
        ModifiedOBJ = RALBEVOOBJ(RalbeVoFunction)   'Set modified(user) obj = optimized OBJ
        ListOptimal.Items(4).SubItems.Add(Str(SNAPN(ModifiedOBJ, 0.0001)))
        ListOptimal.Items(4).ForeColor = Color.DeepPink
        LabelOptimalLayoutCost.Text = "VIP-RALBEVO optimal layout cost: " & Str(SNAPN(ModifiedOBJ, 0.0001))
        LabelModifiedLayoutCost.Text = "User's modified layout cost:  Not mdified"
        LabelCursorPosition.Text = "Cursor Position: N/A"
        ' The ModifiedLayout fields start as the optimal layout's figures. An export made before
        ' any move therefore reports the optimal area, aspect ratio and cost.
        ModifiedLayoutArea = RALBEVOArea
        ModifiedLayoutObj = ModifiedOBJ
        ModifiedLayoutXLL = Xllc
        ModifiedLayoutYLL = Yllc
        ModifiedLayoutXLength = xUR - Xllc
        ModifiedLayoutYWidth = yUR - Yllc
        ModifiedLayoutAsp = RALBEVOAsp
        ' Adds the User cell to each row. ReDisplayOptimalLayoutData and buttonRestore_Click write
        ' SubItems(2), which exists only after these adds.
        ListOptimal.Items(0).SubItems.Add("None")
        ListOptimal.Items(1).SubItems.Add("None")
        ListOptimal.Items(2).SubItems.Add("None")
        ListOptimal.Items(3).SubItems.Add("None")
        ListOptimal.Items(4).SubItems.Add("None")
        ListOptimal.Items(0).SubItems(1).BackColor = Color.AliceBlue
        ListOptimal.Items(0).SubItems(2).BackColor = Color.AliceBlue
        ListOptimal.Items(1).SubItems(1).BackColor = Color.AliceBlue
        ListOptimal.Items(1).SubItems(2).BackColor = Color.AliceBlue
        '
        DisplayOptimizationParameters()
        buttonRestore.Enabled = False
        '***************************************
        'USER OPTIMIZATION PARAMETERS
        'Set up module selection combo box
        If ComboBoxModule.Items.Count = 0 Then
            For I = 1 To Nblocks
                ComboBoxModule.Items.Add(I)
            Next
        End If
        '
        If ComboBoxSnap.Items.Count = 0 Then
            ComboBoxSnap.Items.Add("Snap LLC")          'Item = 0
            ComboBoxSnap.Items.Add("Snap centroid")     'Item = 1
            ComboBoxSnap.Items.Add("Don't Snap")        'Item = 2
        End If
        ComboBoxSnap.SelectedIndex = 0                  'Set snap LLC by default
        '
        LabelModifiedLayoutCost.Visible = False
        LabelOptimalLayoutCost.Visible = False
        '
        FirstDraw = True
        ReScaleRequired = True
        GridSizeSave = SnapIncrement
        ' Setting this text raises TextBoxMove_TextChanged, which accepts the value unless it is
        ' non-numeric or negative.
        TextBoxMove.Text = SnapIncrement 'Load box displaying amount moved.
        ' Raises ComboBoxModule_SelectedIndexChanged, which selects module 1 and draws with the
        ' view refit because ReScaleRequired is still true.
        ComboBoxModule.SelectedIndex = 0   'Set up combo box for module selection
        IBUSOptDisplay = 1
        Draw()
        DisplayModuleData()
        ' FormLoading is still true, so TextBoxGridSize_TextChanged returns without touching
        ' SnapIncrement or redrawing.
        TextBoxGridSize.Text = SnapIncrement   'Display grid size
        FirstDraw = False
        ' From here on the mouse handlers respond, since they return early while FormLoading is
        ' set.
        FormLoading = False
        CalcTolForOverlap()
    End Sub
    ''' <summary>
    ''' Sizes pictureP to fill the space right of the splitter minus the side column. It then stacks
    ''' the side-panel controls down the right edge, spreading the leftover height into equal gaps.
    ''' </summary>
    Private Sub SetControlLocationForVIPOptimalOutput()
        Dim ht As Integer
        Dim DscrX, DscrY As Integer, loc As Point
        Dim a As Integer, b As Integer
        Dim Dscr1W As Integer
        Dim PanelCount As Integer
        '
        a = VIPSplitContainer.SplitContainer1.SplitterDistance
        PanelView.BorderStyle = BorderStyle.FixedSingle
        pictureP.BorderStyle = BorderStyle.FixedSingle
        '
        b = UserScreenWidth - a - ScrollBarSpace : Dscr1W = UserScreenHeight - SystemInformation.ToolWindowCaptionHeight
        DscrX = 0 : DscrY = ToolStripMainHeight
        loc.X = DscrX : loc.Y = DscrY
        LabelCursorPosition.Location = loc
        ' The side column is as wide as PictureBoxCostFunction, so the picture takes the rest.
        pictureP.Width = b - PictureBoxCostFunction.Width
        pictureP.Height = Dscr1W - LabelTipForUserOnMouseMove.Height - ScrollBarSpace - LabelCursorPosition.Height
        LabelCursorPosition.Width = pictureP.Width
        '
        loc.X = LabelCursorPosition.Location.X
        loc.Y = LabelCursorPosition.Location.Y + LabelCursorPosition.Height
        pictureP.Location = loc
        '
        PictureBoxCostFunction.SizeMode = PictureBoxSizeMode.Zoom
        PictureBoxCostFunction.Height = 1.2 * PanelRestoreImportExport.Height
        '
        'Layout VIPOptimalOutput...
        PanelCount = 5
        ' Leftover height after the stacked controls' heights are subtracted. Because ht is an
        ' Integer, the division rounds: 402 / 4 = 100.5 is stored as 100.
        ht = pictureP.Height + LabelCursorPosition.Height - (LabelCostFunction.Height + PictureBoxCostFunction.Height + ListViewParameters.Height _
                + PanelModuleToMove.Height + ListOptimal.Height + PanelRestoreImportExport.Height + PanelView.Height)
        ht = ht / (PanelCount - 1) 'Assumes that PanelRestoreImportExport and PanelModuleToMove could be of same size, 4 gaps
        loc.X = LabelCursorPosition.Location.X + pictureP.Width + 1 : loc.Y = LabelCursorPosition.Location.Y
        LabelCostFunction.Location = loc
        loc.X = LabelCursorPosition.Location.X + pictureP.Width + 1 : loc.Y = LabelCostFunction.Location.Y + LabelCostFunction.Height
        PictureBoxCostFunction.Location = loc
        ' The gap ht is inserted after the cost-function picture, after the parameter list and
        ' after the restore panel. ListOptimal and the restore panel touch with no gap.
        loc.Y = PictureBoxCostFunction.Location.Y + PictureBoxCostFunction.Height + ht
        ListViewParameters.Location = loc
        loc.Y = ListViewParameters.Location.Y + ListViewParameters.Height + ht
        ListOptimal.Location = loc
        loc.X = ListOptimal.Location.X : loc.Y = ListOptimal.Location.Y + ListOptimal.Height
        PanelRestoreImportExport.Location = loc
        loc.Y = PanelRestoreImportExport.Location.Y + PanelRestoreImportExport.Height + ht
        PanelModuleToMove.Location = loc
        PanelView.Width = PanelRestoreImportExport.Width
        ' PanelView is not stacked. Its bottom edge is aligned with pictureP's bottom edge.
        loc.Y = pictureP.Location.Y + pictureP.Height - PanelView.Height
        PanelView.Location = loc
        PanelView.BackColor = pictureP.BackColor
        PanelRestoreImportExport.BackColor = PanelModuleToMove.BackColor
        '
        'User tip label placement
        LabelTipForUserOnMouseMove.Width = pictureP.Width
        LabelTipForUserOnMouseMove.Height = buttonExit.Height
        ' A height of 0 hides this label, but DisplayModuleData still writes its text.
        LabelSelectedModuleIDSize.Height = 0 'hide this
        loc.X = pictureP.Location.X
        loc.Y = pictureP.Location.Y + pictureP.Height + 5
        LabelTipForUserOnMouseMove.Location = loc
        '
        loc.X = PanelView.Location.X + PanelView.Width / 2 - buttonExit.Width / 2
        loc.Y = LabelTipForUserOnMouseMove.Location.Y
        buttonExit.Location = loc
        '***********************************************
        '
        TextBoxGridSize.Height = 15 * 1
        LabelModifiedLayoutCost.Visible = False : LabelOptimalLayoutCost.Visible = False
    End Sub
    Private Sub VIPOptimalOutput_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Undoes grid-size edits made on this form by restoring the value saved at load.
        SnapIncrement = GridSizeSave
        Dispose()
    End Sub
    Private Sub ComboBoxModule_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxModule.SelectedIndexChanged
        ' The combo index is zero-based and module numbers are one-based, so index 0 selects
        ' module 1.
        IBUSOptDisplay = ComboBoxModule.SelectedIndex + 1
        DisplayModuleData()
        Draw()
        If ComboBoxModule.SelectedIndex = 0 Then
        Else
        End If
    End Sub
    Private Sub TextBoxMove_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxMove.TextChanged
        Dim a As String = TextBoxMove.Text
        ' Empty text fails IsNumeric and is reset too. The reset raises this handler again, this
        ' time with valid text, so it does not loop.
        If Not IsNumeric(a) Or Val(a) < 0.0 Then
            TextBoxMove.Text = Str(SnapIncrement)
        End If
    End Sub
    Private Sub ButtonZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonZoomIn.Click
        ' InOut = -1 narrows the view around the selected module's centre. With no module
        ' selected, row 0 of XYcen is used as the centre.
        ZoomDraw(XYcen(IBUSOptDisplay, 1), XYcen(IBUSOptDisplay, 2), -1)
    End Sub
    Private Sub ButtonMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMoveUp.Click
        MoveUp()
    End Sub
    Private Sub ButtonMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMoveDown.Click
        MoveDown()
    End Sub
    Private Sub PanelModuleToMove_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelModuleToMove.Paint
    End Sub
    Private Sub ButtonMoveLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMoveLeft.Click
        MoveLeft()
    End Sub
    Private Sub ButtonMoveRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonMoveRight.Click
        MoveRight()
    End Sub
    Private Sub ButtonZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonZoomOut.Click
        ' InOut = 1 widens the view around the selected module's centre.
        ZoomDraw(XYcen(IBUSOptDisplay, 1), XYcen(IBUSOptDisplay, 2), 1)
    End Sub

    Private Sub ButtonZoomAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonZoomAll.Click
        ' Forces Draw to refit the limits around the whole layout and boundary.
        ReScaleRequired = True
        Draw()
    End Sub

    Private Sub ButtonHideSideDataPanels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHideSideDataPanels.Click
        If WiderPlot Then
            WiderPlot = False
        Else
            WiderPlot = True
        End If
        ' Applies the toggled state: widens or narrows the picture, shows or hides the panels and
        ' refits the drawing.
        HideShowSideBar()
    End Sub
    Private Sub ButtonHideSideDataPanels_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonHideSideDataPanels.MouseMove
        ' Sets the tooltip only when it differs, so repeated mouse moves do not reset it.
        Dim a As String = ToolTip1.GetToolTip(ButtonHideSideDataPanels)
        If WiderPlot Then
            If a <> "Squeeze to display side bar." Then ToolTip1.SetToolTip(ButtonHideSideDataPanels, "Squeeze to display side bar.")
        Else
            If a <> "Expand for wider graphic display." Then ToolTip1.SetToolTip(ButtonHideSideDataPanels, "Expand for wider graphic display.")
        End If
    End Sub

    Private Sub VIPOptimalOutput_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' The form receives these keys only after pictureP_Click turns KeyPreview on.
        If e.KeyValue = Keys.Left Then MoveLeft() 'Left arrow key
        If e.KeyValue = Keys.Up Then MoveUp() 'Up arrow key
        If e.KeyValue = Keys.Right Then MoveRight() 'Right arrow key
        If e.KeyValue = Keys.Down Then MoveDown() 'Down arrow key
    End Sub

    '***************************************
    Private Sub DisplayOptimizationParameters()
        ' Defaults to "." so an unknown distance norm shows a dot. It is reused below for the
        ' function type.
        Dim NormType As String = "."
        ' A cost function of 0 is written back to the shared setting as 1, so later code sees F1.
        ' A value outside 1 to 4 leaves the cost-function image unchanged.
        If RalbeVoFunction = 0 Then RalbeVoFunction = 1
        Select Case RalbeVoFunction 'display cost function image
            Case Is = 1
                PictureBoxCostFunction.Image = My.Resources.CostFunctionF1
            Case Is = 2
                PictureBoxCostFunction.Image = My.Resources.CostFunctionF2
            Case Is = 3
                PictureBoxCostFunction.Image = My.Resources.CostFunctionF3
            Case Is = 4
                PictureBoxCostFunction.Image = My.Resources.CostFunctionF4
        End Select
        ' Rows are added unconditionally, so calling this a second time would duplicate them.
        ListViewParameters.Columns.Add("")
        ListViewParameters.Columns.Add("Parameter")
        ListViewParameters.Columns.Add("Value")
        ListViewParameters.Columns(0).Width = 35
        ListViewParameters.Columns(1).Width = 100
        ListViewParameters.Columns(2).Width = 100
        ListViewParameters.Items.Add("1")
        ListViewParameters.Items.Add("2")
        ListViewParameters.Items.Add("3")
        ListViewParameters.Items.Add("4")
        ListViewParameters.Items.Add("5")
        ListViewParameters.Items.Add("6")
        ListViewParameters.Items.Add("7")
        ListViewParameters.Items.Add("8")
        ListViewParameters.Items.Add("9")
        ListViewParameters.Items(0).SubItems.Add("Cost Function")
        ListViewParameters.Items(1).SubItems.Add("Distance Norm")
        ListViewParameters.Items(2).SubItems.Add("Function Type")
        ListViewParameters.Items(3).SubItems.Add("Area Weight")
        ListViewParameters.Items(4).SubItems.Add("Seed")
        ListViewParameters.Items(5).SubItems.Add("Boundary")
        ListViewParameters.Items(6).SubItems.Add("Padding")
        ListViewParameters.Items(7).SubItems.Add("Distance Constraints")
        ListViewParameters.Items(8).SubItems.Add("Enclosure AR")
        ' The norm shows "." when RalbeVoIOBJ is outside 1..3.
        Select Case RalbeVoIOBJ 'Distance norm : RalbeVoIOBJ
            Case Is = 1
                NormType = "Rectilinear"
            Case Is = 2
                NormType = "Eucledian"
            Case Is = 3
                NormType = "Squared Eucledian"
        End Select
        ListViewParameters.Items(0).SubItems.Add("F" & Str(RalbeVoFunction))
        ListViewParameters.Items(1).SubItems.Add(NormType)
        ' F1 and F2 are labelled Simple and F3 and F4 Composite. Any other value leaves the norm
        ' text in NormType.
        Select Case RalbeVoFunction
            Case Is = 1
                NormType = "Simple"
            Case Is = 2
                NormType = "Simple"
            Case Is = 3
                NormType = "Composite"
            Case Is = 4
                NormType = "Composite"
        End Select
        ListViewParameters.Items(2).SubItems.Add(NormType)
        ListViewParameters.Items(3).SubItems.Add(Str(RalbeVoWeight))
        ListViewParameters.Items(4).SubItems.Add(Str(RalbeVoOrder))
        If BoundaryClosedStatus Then
            ListViewParameters.Items(5).SubItems.Add("Present")
        Else
            ListViewParameters.Items(5).SubItems.Add("None")
        End If
        If PaddingPresent Then
            ListViewParameters.Items(6).SubItems.Add("Exists")
        Else
            ListViewParameters.Items(6).SubItems.Add("None")
        End If
        ' Only positive counts are shown. Zero or negative shows "None".
        If RalbeVoNBounds > 0 Then
            ListViewParameters.Items(7).SubItems.Add(Str(RalbeVoNBounds))
        Else
            ListViewParameters.Items(7).SubItems.Add("None")
        End If
        If RalbeVoEnclosure > 0 Then
            ListViewParameters.Items(8).SubItems.Add(Str(RalbeVoEnclosure))
        Else
            ListViewParameters.Items(8).SubItems.Add("Not specified")
        End If
        ListViewParameters.Items(0).SubItems(1).BackColor = Color.AliceBlue
        ListViewParameters.Items(0).SubItems(2).BackColor = Color.AliceBlue
        ListViewParameters.Items(1).SubItems(1).BackColor = Color.AliceBlue
        ListViewParameters.Items(1).SubItems(2).BackColor = Color.AliceBlue
    End Sub
    '***************************************
    Private Sub ReDisplayOptimalLayoutData()
        'Populates the optimal layout table : if "User" is modifying then, automatically display the layout transformed.
        '
        Dim I1, I2 As Integer
        ' A pair of overlapping movable modules blocks any cost figures, and every User cell reads
        ' "Overlap" instead.
        OverlappedMovableModule(I1, I2)
        If I1 > 0 And I2 > 0 Then
            ListOptimal.Items(0).SubItems(2).Text = "Overlap"
            ListOptimal.Items(1).SubItems(2).Text = "Overlap"
            ListOptimal.Items(2).SubItems(2).Text = "Overlap"
            ListOptimal.Items(3).SubItems(2).Text = "Overlap"
            ListOptimal.Items(4).SubItems(2).Text = "Overlap"
        Else
            Dim TempObj As Single
            Dim AreaM, XurCM, YurCM As Single
            '
            'Get cost and compute change transactions
            '
            OBJCAL(TempObj)
            AreaP(AreaM, Xllc, Yllc, XurCM, YurCM)
            '
            ModifiedLayoutArea = AreaM
            ModifiedLayoutObj = TempObj
            ModifiedLayoutXLL = Xllc
            ModifiedLayoutYLL = Yllc
            ModifiedLayoutXLength = XurCM - Xllc
            ModifiedLayoutYWidth = YurCM - Yllc
            ' Aspect ratio is width along y over length along x. A length of 25 and a width of 10
            ' give 0.4.
            ModifiedLayoutAsp = ModifiedLayoutYWidth / ModifiedLayoutXLength
            ListOptimal.Items(0).SubItems(2).Text = Str(SNAPN(ModifiedLayoutArea, 0.0001))
            ListOptimal.Items(1).SubItems(2).Text = Str(SNAPN(ModifiedLayoutAsp, 0.0001))
            ListOptimal.Items(2).SubItems(2).Text = Str(SNAPN(ModifiedLayoutXLength, 0.0001))
            ListOptimal.Items(3).SubItems(2).Text = Str(SNAPN(ModifiedLayoutYWidth, 0.0001))
            ListOptimal.Items(4).SubItems(2).Text = Str(SNAPN(ModifiedLayoutObj, 0.0001))
            LabelModifiedLayoutCost.Text = "User's modified layout cost: " & TempObj
            buttonRestore.Enabled = True
            ' Compares the User and optimal cost cells as numbers, so only differences that
            ' survive the displayed formatting count. On a match, or when the optimal cell holds
            ' the marker text, the User column reverts to "Not Modified" and Restore is disabled.
            If Val(ListOptimal.Items(4).SubItems(2).Text) = Val(ListOptimal.Items(4).SubItems(1).Text) Or ListOptimal.Items(4).SubItems(1).Text = "Not modified" Then
                ListOptimal.Items(0).SubItems(2).Text = "Not Modified"
                ListOptimal.Items(1).SubItems(2).Text = "Not Modified"
                ListOptimal.Items(2).SubItems(2).Text = "Not Modified"
                ListOptimal.Items(3).SubItems(2).Text = "Not Modified"
                ListOptimal.Items(4).SubItems(2).Text = "Not Modified"
                LabelModifiedLayoutCost.Text = "Layout not modified by the user."
                buttonRestore.Enabled = False
            Else
            End If
        End If 'Overlap test
    End Sub

    Private Sub buttonRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonRestore.Click
        ' LoadOptimalLayout runs first so the recomputed figures describe the restored positions.
        ' The User cost cell is then overwritten with the marker text.
        LoadOptimalLayout()
        ReDisplayOptimalLayoutData()
        ListOptimal.Items(4).SubItems(2).Text = "Not modified"
        Draw()
        buttonRestore.Enabled = False
    End Sub
    Private Sub buttonImportLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonImportLayout.Click
        ' The import dialog is modal, so the layout is recomputed and refit only after it closes.
        VIPImportLayout.ShowDialog()
        ReDisplayOptimalLayoutData()
        ReScaleRequired = True
        Draw()
        DisplayModuleData()
        Dim I1, I2 As Integer
        ' An overlapping import is reported but not reversed. Restore is enabled either way.
        OverlappedMovableModule(I1, I2)
        If I1 > 0 And I2 > 0 Then
            MsgBox("Imported layout: Module " & Str(I1) & " is overlapping with Module " & Str(I2) & ".")
        End If
        buttonRestore.Enabled = True
    End Sub
    Private Sub buttonExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonExit.Click
        ' Gives the main window's home heading its highlight colours before this form closes.
        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelHeadingHome.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelHeadingHome.ForeColor = Color.Yellow
        Close()
    End Sub

    '***************************************
    '* Draw
    Private Sub SetWELSALIODrawLineInstanceParameter()
        'Sets the drawing limits of DrawOptimalOutput around the layout and the boundary.
        Dim DelX, DelY, AreaM, XllcM, YllcM As Single

        ' The view spans the enclosing rectangle plus one fifth of its size on each side. For x
        ' from 0 to 20 the limits become -4 to 24.
        AreaP(AreaM, XllcM, YllcM, xUR, yUR)
        ' Row 0 receives the enclosing corners. Draw later reads row 0 of XYcen and XYdim for the
        ' dashed rectangle.
        XYCenLLURDat(0, XllcM, YllcM, xUR, yUR)
        DelX = xUR - XllcM
        DelY = yUR - YllcM
        DrawOptimalOutput.xMin = XllcM - (xUR - XllcM) / 5
        DrawOptimalOutput.xMax = xUR + (xUR - XllcM) / 5
        DrawOptimalOutput.yMin = YllcM - (yUR - YllcM) / 5
        DrawOptimalOutput.yMax = yUR + (yUR - YllcM) / 5
        ' A zero-width or zero-height span would leave no scale, so a fixed 0 to 50 window is used
        ' instead.
        If DrawOptimalOutput.xMin = DrawOptimalOutput.xMax Or DrawOptimalOutput.yMin = DrawOptimalOutput.yMax Then
            DrawOptimalOutput.xMin = 0.000
            DrawOptimalOutput.xMax = 50
            DrawOptimalOutput.yMin = 0.00
            DrawOptimalOutput.yMax = 50
        Else
        End If
        ' Boundary column points outside the padded window stretch the limits to include them.
        If NBoundaryBlocks > 0 Then
            With DrawOptimalOutput
                For I = 1 To NUsersColumn
                    If ColumnsXY(I, 1) < .xMin Then .xMin = ColumnsXY(I, 1)
                    If ColumnsXY(I, 2) < .yMin Then .yMin = ColumnsXY(I, 2)
                    If ColumnsXY(I, 1) > .xMax Then .xMax = ColumnsXY(I, 1)
                    If ColumnsXY(I, 2) > .yMax Then .yMax = ColumnsXY(I, 2)
                Next I
            End With
        End If
        ' Grid spacing follows SnapIncrement, so grid lines match the snap positions.
        DrawOptimalOutput.gridSpacing = SnapIncrement
        DrawOptimalOutput.SetMinMaxForPictureBox()
    End Sub

    ''' <summary>
    ''' Draw order matters because later shapes paint over earlier ones: the grid, the module fills
    ''' and outlines, the blue outline of the selection, the dashed row-0 rectangle, the boundary,
    ''' and the labels last.
    ''' </summary>
    Private Sub Draw()
        'F: functions called
        ' GetULCBRC, XYPD
        '
        Dim xllM, yllM, xurM, yurM, dy, XC1, YC1, XC2, YC2 As Single
        '
        If ReScaleRequired Then SetWELSALIODrawLineInstanceParameter()
        ' ReScaleRequired is read but not cleared here, so it stays true until another caller
        ' clears it.
        DrawOptimalOutput.penColor = Color.Red
        DrawOptimalOutput.DrawGrid()
        ' Show Modules
        Dim X1, Y1, X2, Y2, dx1 As Single
        For I = 1 To Nblocks
            ' The first four outputs give the dotted circumscribing rectangle, drawn for movable
            ' modules. The last four give the module's own rectangle, which is filled and
            ' outlined.
            GetULCBRC(I, XC1, YC1, XC2, YC2, xllM, yllM, xurM, yurM) '** use a call to circumscribed rectangle
            ' Show Modules as Fixed or Placed
            If BlocksDat(I, 17) = 0 Then
                ' A zero in column 17 marks a movable module, which is filled grey. Anchored
                ' modules are filled pink.
                DrawOptimalOutput.penColor = Color.Black
                DrawOptimalOutput.Style = Drawing2D.DashStyle.Dot
                DrawOptimalOutput.Rectangle(XC1, YC1, XC2, YC2)
                DrawOptimalOutput.Style = Drawing2D.DashStyle.Solid
                DrawOptimalOutput.fillBrush = Brushes.Gainsboro
                DrawOptimalOutput.RectangleF(xllM, yllM, xurM, yurM)
            Else 'fixed module
                DrawOptimalOutput.fillBrush = Brushes.LightPink
                DrawOptimalOutput.RectangleF(xllM, yllM, xurM, yurM)
            End If
            DrawOptimalOutput.lineWidth = 1
            DrawOptimalOutput.penColor = Color.Black
            DrawOptimalOutput.Rectangle(xllM, yllM, xurM, yurM)
        Next
        ' Show composition for BUS selected, not the circumscribing rectangle
        If IBUSOptDisplay > 0 And Not FirstDraw Then
            ' Skipped while FirstDraw is set, so the load-time drawing shows no selection.
            GetULCBRC(IBUSOptDisplay, XC1, YC1, XC2, YC2, xllM, yllM, xurM, yurM) '** use a call to circumscribed rectangle
            DrawOptimalOutput.penColor = Color.Blue
            DrawOptimalOutput.lineWidth = 3
            DrawOptimalOutput.Rectangle(xllM, yllM, xurM, yurM)
        End If
        ' V-1.92: draw a dashed rectangle for original center of the picture
        XC1 = XYcen(0, 1) - XYdim(0, 1) / 2 : YC1 = XYcen(0, 2) + XYdim(0, 2) / 2
        XC2 = XYcen(0, 1) + XYdim(0, 1) / 2 : YC2 = XYcen(0, 2) - XYdim(0, 2) / 2
        DrawOptimalOutput.penColor = Color.Black
        DrawOptimalOutput.lineWidth = 2
        DrawOptimalOutput.Style = Drawing2D.DashStyle.Dash
        DrawOptimalOutput.Rectangle(XC1, YC1, XC2, YC2)
        '
        If NBoundaryBlocks > 0 Then
            DrawOptimalOutput.penColor = Color.DarkRed
            DrawOptimalOutput.lineWidth = 3
            With DrawOptimalOutput
                For I = 1 To NUsersColumn
                    X1 = ColumnsXY(I, 1) : Y1 = ColumnsXY(I, 2)
                    ' The boundary is closed by linking the last point back to point 1. With four
                    ' points the edges are 1-2, 2-3, 3-4 and 4-1.
                    dx1 = I + 1 : If I = NUsersColumn Then dx1 = 1
                    X2 = ColumnsXY(dx1, 1) : Y2 = ColumnsXY(dx1, 2)
                    .Line(X1, Y1, X2, Y2)
                Next I
            End With
        Else
        End If
        For I = 1 To Nblocks
            GetULCBRC(I, XC1, YC1, XC2, YC2, xllM, yllM, xurM, yurM)
            AStr = CStr(I)
            xStr = (xllM + xurM) / 2 : yStr = (yllM + yurM) / 2
            If PDDraw Then
                XYPD(I, XYcen(I, 1), XYcen(I, 2), xpick, ypick, xdrop, ydrop, IPD(I))
                DrawOptimalOutput.TriangleP(xpick, ypick, 4.0, Color.Green)
                DrawOptimalOutput.TriangleD(xdrop, ydrop, 4.0, Color.Red)
                ' When the pick or drop point lies within 0.01 of the label centre, the label is
                ' shifted right by 0.6 of its text width. The width is divided by PictureBoxScale
                ' to turn it into world units. A width of 12 at scale 4 shifts it by 1.8.
                If ((Math.Abs(xpick - xStr) < 0.01) And (Math.Abs(ypick - yStr) < 0.01)) Or ((Math.Abs(xdrop - xStr) < 0.01) And (Math.Abs(ydrop - yStr) < 0.01)) Then
                    dy = DrawOptimalOutput.TextWidth(AStr)
                Else
                    dy = 0
                End If
                DrawOptimalOutput.Text(AStr, xStr + 0.6 * dy / DrawOptimalOutput.PictureBoxScale, yStr)
            Else
                DrawOptimalOutput.Text(AStr, xStr, yStr)
            End If
        Next
        FirstDraw = False
    End Sub
    ''' <summary>
    ''' Repaints the grid and every module except the selected one, using khaki instead of pink for
    ''' anchored modules.
    ''' </summary>
    Private Sub DrawMoving()
        Dim XC1, YC1, XC2, YC2 As Single
        Dim Xll, Yll, XurM, YurM As Single
        Dim Ctr(4) As Single
        '
        DrawOptimalOutput.penColor = Color.Beige
        DrawOptimalOutput.DrawGrid()
        ' Show Modules
        For I = 1 To Nblocks
            ' The selected module is left out so a drag outline can be drawn in its place.
            If I <> IBUSOptDisplay Then
                GetULCBRC(I, XC1, YC1, XC2, YC2, Xll, Yll, XurM, YurM)
                ' Show Modules as Fixed or Placed
                If BlocksDat(I, 17) = 0 Then
                    DrawOptimalOutput.penColor = Color.Black
                    DrawOptimalOutput.Style = Drawing2D.DashStyle.Dot
                    DrawOptimalOutput.Rectangle(XC1, YC1, XC2, YC2)
                    DrawOptimalOutput.Style = Drawing2D.DashStyle.Solid
                    DrawOptimalOutput.penColor = Color.Black
                    DrawOptimalOutput.RectangleF(Xll, Yll, XurM, YurM)
                Else
                    DrawOptimalOutput.penColor = Color.Black
                    DrawOptimalOutput.fillBrush = Brushes.Khaki
                    DrawOptimalOutput.RectangleF(Xll, Yll, XurM, YurM)
                    DrawOptimalOutput.fillBrush = Brushes.Gainsboro
                End If
                DrawOptimalOutput.penColor = Color.Black
                DrawOptimalOutput.Rectangle(Xll, Yll, XurM, YurM)
                GetULCBRC(I, XC1, YC1, XC2, YC2, Xll, Yll, XurM, YurM)
                AStr = CStr(I)
                xStr = (Xll + XurM) / 2
                yStr = (Yll + YurM) / 2
                DrawOptimalOutput.Text(AStr, xStr, yStr)
            End If
        Next I
    End Sub
    ''' <summary>
    ''' Returns through ID the first module, in index order, whose rectangle contains the point.
    ''' Edges count as inside, and ID is 0 when none does.
    ''' </summary>
    Private Sub GetBUSPlacedID(ByVal XP As Single, ByVal YP As Single, ByRef ID As Integer, ByVal PercentRegionAround As Single)
        'O: trace flow: input: XP,YP user selected coordinates; (e.g. mouse up event).
        'VV: variable dictionary
        '       XC,YC, center of module [I]
        '       XP,YP, corrdinate used to test overlaps
        ' Searches for module to display
        Dim Xc, Yc, dx As Single, Xll, Y1, X2, Y2, margin1, margin2 As Single
        ' Where rectangles overlap, the lower module number wins because the loop exits at the
        ' first hit.
        ID = 0
        For I = 1 To Nblocks
            Xc = XYcen(I, 1)
            Yc = XYcen(I, 2)
            Xll = XYcen(I, 1) - XYdim(I, 1) / 2
            X2 = XYcen(I, 1) + XYdim(I, 1) / 2
            Y2 = XYcen(I, 2) + XYdim(I, 2) / 2
            Y1 = XYcen(I, 2) - XYdim(I, 2) / 2
            dx = PercentRegionAround / 100
            margin1 = 0 '** use these to Offset clicking region.
            margin2 = 0
            ' Check if click within the rectangle
            If XP <= X2 + margin1 And XP >= Xll - margin1 And YP <= Y2 + margin2 And YP >= Y1 - margin2 Then
                ' For example, a centre of (10,5) and a size of (4,2) cover x from 8 to 12 and y
                ' from 4 to 6, so the point (12,4) is a hit.
                ID = I
                Exit Sub
            End If
        Next I
    End Sub
    Private Sub DisplayModuleData()
        Dim Xll, Yll, xurM, yurM As Single
        ' The label shows the lower-left corner and size of the selection rounded to three
        ' decimals.
        LLURXYCenDim(IBUSOptDisplay, Xll, Yll, xurM, yurM)
        LabelSelectedModuleIDSize.Text = "Module " & Str(IBUSOptDisplay) & "; " & "LLC(" & Str(Math.Round(Xll, 3)) & "," & Str(Math.Round(Yll, 3)) & "); " _
                & "Size:(" & Str(Math.Round(XYdim(IBUSOptDisplay, 1), 3)) & "," & Str(Math.Round(XYdim(IBUSOptDisplay, 2), 3)) & ")"
    End Sub

    '***************************************
    Private Sub pictureP_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictureP.MouseDown
        'V186: mouse down repositions current station:
        If Nblocks = 0 Then Exit Sub
        PMouseDown = True
        ' A reversed move's red warning (MouseUp) lasts until the next press.
        LabelTipForUserOnMouseMove.ForeColor = Color.Black
        ' Pixel positions are converted to world coordinates before hit-testing. The press point
        ' is kept twice: x0 and y0 advance during the drag, while XMouse0 and YMouse0 stay fixed.
        x0 = DrawOptimalOutput.XCoord(e.X)
        y0 = DrawOptimalOutput.YCoord(e.Y)
        XMouse0 = x0
        YMouse0 = y0
        '***** selected BUS ID
        GetBUSPlacedID(x0, y0, IBUSOptDisplay, 1.0)
        '******
        If IBUSOptDisplay > 0 Then  'use an IF for only placement of block
            ' For an anchored module the selection and combo are updated, which redraws through
            ' SelectedIndexChanged. The sub returns before graFix is switched to the screen.
            If BlocksDat(IBUSOptDisplay, 17) > 0 Then
                LabelTipForUserOnMouseMove.Text = "Module " & Str(IBUSOptDisplay) & " is anchored. Anchored module cannot be moved."
                pictureP.Cursor = Cursors.NoMove2D
                LLURXYCenDim(IBUSOptDisplay, Xllc, Yllc, xUR, yUR)
                xMd = XYdim(IBUSOptDisplay, 1) : yMd = XYdim(IBUSOptDisplay, 2)
                ComboBoxModule.SelectedIndex = IBUSOptDisplay - 1
                Exit Sub
            End If
            ' Changing the combo raises its handler, which redraws the layout with the new
            ' selection.
            ComboBoxModule.SelectedIndex = IBUSOptDisplay - 1
            pictureP.Cursor = Cursors.SizeAll
            LLURXYCenDim(IBUSOptDisplay, Xllc, Yllc, xUR, yUR)
            xMd = XYdim(IBUSOptDisplay, 1) : yMd = XYdim(IBUSOptDisplay, 2)
            'Set up Graphic window to enable PMouse move event to change the display object
            'with symbol until mouse up.
            '*********************
            ' WelsalioDrawLine Class
            DrawOptimalOutput.graFix = pictureP.CreateGraphics()
            DrawMovingCounter = 0
        End If ' End IF for line selection
    End Sub

    Private Sub pictureP_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictureP.MouseMove
        Dim XCur, YCur, dx, dy As Single
        Dim ID As Integer
        Dim pp(2) As Single
        ' Ignored during load because the drawing helper and lists are not ready yet.
        If FormLoading Then Exit Sub
        XCur = DrawOptimalOutput.XCoord(e.X)
        ' World position under the cursor. The label also shows where SNAP would put it.
        YCur = DrawOptimalOutput.YCoord(e.Y)
        '
        LabelCursorPosition.Text = "Cursor Position: " & Str(Math.Round(XCur, 3)) & "," & Str(Math.Round(YCur, 3)) _
            & "      Snaps to:" & Str(SNAP(XCur)) & "," & Str(SNAP(YCur))
        '***** selected BUS ID
        GetBUSPlacedID(XCur, YCur, ID, 1.0)
        '******
        If BlocksDat(ID, 17) > 0 Then
            ' With no module under the cursor ID is 0, so this reads row 0 of BlocksDat.
            LabelTipForUserOnMouseMove.Text = "Module " & Str(ID) & " is anchored. Anchored module cannot be moved."
            pictureP.Cursor = Cursors.NoMove2D
        Else
            ' we are over an empty space
            If ID = 0 Then 'could have used Else but split to enhance readability
                ' An empty spot means a press here would pan the view.
                pictureP.Cursor = Cursors.PanNorth
                LabelTipForUserOnMouseMove.Text = "Click and drag to pan through the display."
            Else
                ' we are over an object
                If BlocksDat(ID, 17) = 0 Then
                    LabelTipForUserOnMouseMove.Text = "To relocate Module " _
                        & Str(ID) & ", click and drag it or use arrows in the right side panel. See how it affects the cost."
                    pictureP.Cursor = Cursors.Cross
                Else
                    LabelTipForUserOnMouseMove.Text = "Module " & Str(ID) _
                        & " is anchored. Anchored modules cannot be moved."
                End If
            End If
            '
            If Not PMouseDown Then Exit Sub 'and we have not moved one yet, wait for move horizontal or vertical
            '
            If BlocksDat(IBUSOptDisplay, 17) > 0 Then
                ' A press on an anchored module keeps PMouseDown set but never starts a drag.
                LabelTipForUserOnMouseMove.Text = "Module " & Str(IBUSOptDisplay) & " is anchored. Anchored module cannot be moved."
                pictureP.Cursor = Cursors.NoMove2D
                Exit Sub
            End If
            ' Sets graphic to display image using pan or movement (Drawline class)
            If IBUSOptDisplay = 0 Then
                ' The shift is measured from the press point rather than the last move, and its
                ' negative is applied so the drawing follows the cursor.
                dx = XCur - XMouse0
                dy = YCur - YMouse0
                PanDraw(-dx, -dy)
                x0 = XCur
                y0 = YCur
                Exit Sub
            End If
            ''*********************
            ''DRAG FULL MODULE VIP
            ''Rectangular dragging
            If IBUSOptDisplay > 0 Then
                ' dx and dy are per-move steps, since x0 and y0 advance after each move.
                pictureP.Cursor = Cursors.SizeAll
                dx = XCur - x0
                dy = YCur - y0
                ' Draw Rectangle
                DrawOptimalOutput.penColor = pictureP.BackColor
                ' The old outline is erased by redrawing it in the background colour, then the
                ' outline is drawn at the new corner.
                DrawOptimalOutput.Rectangle(Xllc, Yllc, Xllc + xMd, Yllc + yMd)
                DrawOptimalOutput.penColor = Color.Black
                Xllcn = Xllc + dx : Yllcn = Yllc + dy
                DrawOptimalOutput.Rectangle(Xllcn, Yllcn, Xllcn + xMd, Yllcn + yMd)
                ' Every fourth move the saved bitmap is painted over the screen to wipe leftover
                ' outline marks. The counter runs 0 to 3 and then resets.
                If DrawMovingCounter >= 3 Then
                    ' Draw Saved image
                    ReScaleRequired = False
                    DrawOptimalOutput.graFix.DrawImage(DrawOptimalOutput.bmp, New System.Drawing.Point(0, 0))
                    DrawMovingCounter = 0
                Else
                    DrawMovingCounter = DrawMovingCounter + 1
                End If
                ' Advancing the corner and reference point keeps the next step incremental.
                Xllc = Xllcn : Yllc = Yllcn
                x0 = XCur : y0 = YCur
            End If
        End If
    End Sub

    ''' <summary>
    ''' Finishes a drag: applies the total displacement with the chosen snap mode, then keeps the
    ''' move or reverses it on overlap.
    ''' </summary>
    Private Sub pictureP_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pictureP.MouseUp
        Dim cc(4) As Single
        Dim X00, Y00, dx, dy As Single
        Dim XllL, YllL, XurL, YurL As Single
        ' Stop if no module are present.
        If FormLoading Then Exit Sub
        ' A release without a matching press on this control does nothing.
        If Not PMouseDown Then Exit Sub
        PMouseDown = False
        If Not (IBUSOptDisplay > 0) Then Exit Sub '12-16-12
        ' With MouseDown, mouse can be at same location and we need to give a message there
        If BlocksDat(IBUSOptDisplay, 17) > 0 Then
            LabelTipForUserOnMouseMove.Text = "Module " & Str(IBUSOptDisplay) & " is anchored. Anchored module cannot be moved."
        Else
            ' Drawing goes back to the off-screen bitmap so the following Draw calls render
            ' normally.
            DrawOptimalOutput.graFix = System.Drawing.Graphics.FromImage(DrawOptimalOutput.bmp)
            X00 = DrawOptimalOutput.XCoord(e.X)
            Y00 = DrawOptimalOutput.YCoord(e.Y)
            ' Total displacement from the press point, independent of the per-move steps used for
            ' the outline.
            dx = X00 - XMouse0
            dy = Y00 - YMouse0
            ' The old centre is saved so an overlapping move can be undone.
            cc(1) = XYcen(IBUSOptDisplay, 1)
            cc(2) = XYcen(IBUSOptDisplay, 2)
            Dim NOverlapped As Integer
            Select Case ComboBoxSnap.SelectedIndex
                Case Is = 0 'snap LLC
                    Dim YNew, XNew As Single
                    ' Snap LLC moves the lower-left corner, snaps each coordinate and rebuilds the
                    ' centre from it. A corner at (3,2) dragged by (2.4,0.7) passes 5.4 and 2.7 to
                    ' SNAP.
                    LLURXYCenDim(IBUSOptDisplay, XllL, YllL, XurL, YurL)
                    XNew = XllL + dx : YNew = YllL + dy
                    XNew = SNAP(XNew) : YNew = SNAP(YNew)
                    'Recompute center based on location of snapped LLC
                    XYCenFromLLC(IBUSOptDisplay, XNew, YNew)
                Case Is = 1 '"Snap centroid"
                    ' Snap centroid moves the centre by the displacement and then snaps each
                    ' coordinate of the centre.
                    XYcen(IBUSOptDisplay, 1) = dx + XYcen(IBUSOptDisplay, 1)
                    XYcen(IBUSOptDisplay, 2) = dy + XYcen(IBUSOptDisplay, 2)
                    XYcen(IBUSOptDisplay, 1) = SNAP(XYcen(IBUSOptDisplay, 1))
                    XYcen(IBUSOptDisplay, 2) = SNAP(XYcen(IBUSOptDisplay, 2))
                Case Is = 2 '"Don't Snap"
                    ' Don't Snap applies the raw displacement to the centre.
                    XYcen(IBUSOptDisplay, 1) = dx + XYcen(IBUSOptDisplay, 1)
                    XYcen(IBUSOptDisplay, 2) = dy + XYcen(IBUSOptDisplay, 2)
            End Select
            ' A non-zero result means the new position overlaps another module, and the saved
            ' centre is put back.
            NOverlapped = OverlappingModuleID(IBUSOptDisplay)
            If NOverlapped = 0 Then
                ReDisplayOptimalLayoutData()
                ReScaleRequired = False
                Draw()
                DisplayModuleData()
            Else
                XYcen(IBUSOptDisplay, 1) = cc(1)
                XYcen(IBUSOptDisplay, 2) = cc(2)
                KIP = IBUSOptDisplay
            End If
            Draw()
            DisplayModuleData()
            pictureP.Cursor = Cursors.Cross 'Default Cursors

            ' The warning stays red until the next MouseDown resets the colour.
            If NOverlapped > 0 Then
                LabelTipForUserOnMouseMove.ForeColor = Color.Red
                LabelTipForUserOnMouseMove.Text = "Move to place Module " & Str(IBUSOptDisplay) & " in overlapped position has been reversed."
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shifts all four limits by the same amounts, so the scale is unchanged. Limits from 0 to 50
    ''' with ax = -5 become -5 to 45.
    ''' </summary>
    Private Sub PanDraw(ByVal ax As Single, ByVal ay As Single)
        With DrawOptimalOutput
            .xMin = .xMin + ax
            .xMax = .xMax + ax
            .yMin = .yMin + ay
            .yMax = .yMax + ay
            Dim PBymin As Integer = pictureP.Height
            Dim PBxmin As Integer = pictureP.Width
            .SetMinMaxForPictureBox()
            'Zoom coding for panning
            If .xMin = .xMax Or .yMin = .yMax Then
                ' A degenerate window is left undrawn.
                Exit Sub
            Else
            End If
            ReScaleRequired = False
            Draw() 'step to select module to draw.
        End With
    End Sub

    Private Sub ZoomDraw(ByVal ax As Single, ByVal ay As Single, ByVal InOut As Integer)
        With DrawOptimalOutput
            Dim XWideM As Single = .xMax - .xMin
            Dim YWideM As Single = .yMax - .yMin
            ' The half-width becomes W/2 + InOut × W/20, centred on (ax, ay). A width of 50
            ' becomes 45 for InOut = -1 and 55 for InOut = 1, so each click changes the view by
            ' 10%.
            .xMin = ax - (XWideM / 2 + InOut * XWideM / 20)
            .xMax = .xMin + 2 * (XWideM / 2 + InOut * XWideM / 20)
            .yMin = ay - (YWideM / 2 + InOut * YWideM / 20)
            .yMax = .yMin + 2 * (YWideM / 2 + InOut * YWideM / 20)
            Dim PBymin As Integer = pictureP.Height
            Dim PBxmin As Integer = pictureP.Width
            .SetMinMaxForPictureBox()
            'Zoom coding
            If .xMin = .xMax Or .yMin = .yMax Then
                Exit Sub
            Else
            End If
            ReScaleRequired = False
            Draw() 'step to select module to draw.
        End With
    End Sub

    Private Sub ZoomAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ReScaleRequired = True
        Draw()
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub pictureP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pictureP.Click
        ' Moves focus off the picture and turns KeyPreview on, so the arrow keys reach
        ' VIPOptimalOutput_KeyDown from then on.
        TextBoxGridSize.Focus()
        KeyPreview = True
    End Sub
    ''' <summary>
    ''' Moves the selected movable module left by the step in TextBoxMove, applied to its centre
    ''' with no snapping. The move is undone with a message if it causes overlap.
    ''' </summary>
    Private Sub MoveLeft()
        Dim cc As Single
        If Not (IBUSOptDisplay > 0) Then
            MsgBox("No module has been selected. Click a module to select.")
            Exit Sub
        End If
        If BlocksDat(IBUSOptDisplay, 17) > 0 Then
            MsgBox("Anchored module cannot be moved.")
            Exit Sub
        End If
        cc = XYcen(IBUSOptDisplay, 1)
        ' The step is parsed with Val, so "2.0" moves the centre by 2 world units.
        XYcen(IBUSOptDisplay, 1) = XYcen(IBUSOptDisplay, 1) - Val(TextBoxMove.Text)
        If OverlappingModuleID(IBUSOptDisplay) = 0 Then
            ReDisplayOptimalLayoutData()
        Else
            MsgBox("This move is not feasible. It will cause overlap of modules.")
            XYcen(IBUSOptDisplay, 1) = cc
        End If
        ' The current view is kept rather than refit after the move.
        ReScaleRequired = False
        Draw()
        DisplayModuleData()
    End Sub
    ''' <summary>
    ''' Up adds to the y centre, so world y grows upward on screen.
    ''' </summary>
    Private Sub MoveUp()
        Dim cc, OvLap As Single
        If Not (IBUSOptDisplay > 0) Then
            MsgBox("No module has been selected. Click a module to select.")
            Exit Sub
        End If
        If BlocksDat(IBUSOptDisplay, 17) > 0 Then
            MsgBox("Anchored module cannot be moved.")
            Exit Sub
        End If
        cc = XYcen(IBUSOptDisplay, 2)
        XYcen(IBUSOptDisplay, 2) = XYcen(IBUSOptDisplay, 2) + Val(TextBoxMove.Text)
        OvLap = OverlappingModuleID(IBUSOptDisplay)
        If OverlappingModuleID(IBUSOptDisplay) = 0 Then
            ReDisplayOptimalLayoutData()
        Else
            MsgBox("This move is not feasible. It will cause overlap of modules.")
            XYcen(IBUSOptDisplay, 2) = cc
        End If
        ReScaleRequired = False
        Draw()
        DisplayModuleData()
    End Sub
    ''' <summary>
    ''' Same as MoveLeft but adds the step to the x centre.
    ''' </summary>
    Private Sub MoveRight()
        Dim cc As Single
        If Not (IBUSOptDisplay > 0) Then
            MsgBox("No module has been selected. Click a module to select.")
            Exit Sub
        End If
        If BlocksDat(IBUSOptDisplay, 17) > 0 Then
            MsgBox("Anchored module cannot be moved.")
            Exit Sub
        End If
        cc = XYcen(IBUSOptDisplay, 1)
        XYcen(IBUSOptDisplay, 1) = XYcen(IBUSOptDisplay, 1) + Val(TextBoxMove.Text)
        If OverlappingModuleID(IBUSOptDisplay) = 0 Then
            ReDisplayOptimalLayoutData()
        Else
            MsgBox("This move is not feasible. It will cause overlap of modules.")
            XYcen(IBUSOptDisplay, 1) = cc
        End If
        ReScaleRequired = False
        Draw()
        DisplayModuleData()
    End Sub
    ''' <summary>
    ''' Same as MoveUp but subtracts the step from the y centre.
    ''' </summary>
    Private Sub MoveDown()
        Dim cc As Single
        If Not (IBUSOptDisplay > 0) Then
            MsgBox("No module has been selected. Click a module to select.")
            Exit Sub
        End If
        If BlocksDat(IBUSOptDisplay, 17) > 0 Then
            MsgBox("Anchored module cannot be moved.")
            Exit Sub
        End If
        cc = XYcen(IBUSOptDisplay, 2)
        XYcen(IBUSOptDisplay, 2) = XYcen(IBUSOptDisplay, 2) - Val(TextBoxMove.Text)
        If OverlappingModuleID(IBUSOptDisplay) = 0 Then
            ReDisplayOptimalLayoutData()
        Else
            MsgBox("This move is not feasible. It will cause overlap of modules.")
            XYcen(IBUSOptDisplay, 2) = cc
        End If
        ReScaleRequired = False
        Draw()
        DisplayModuleData()
    End Sub

    Private Sub ToolStripButtonHideSidebar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        HideShowSideBar()
    End Sub
    ''' <summary>
    ''' Hiding the panels widens pictureP by ListOptimal's width plus 1, and showing them narrows it
    ''' by the same amount. A new drawing helper is made for the new size and the view is refit.
    ''' </summary>
    Private Sub HideShowSideBar()
        If WiderPlot Then

            pictureP.Width = pictureP.Width + ListOptimal.Width + 1
            ListOptimal.Visible = False
            ListViewParameters.Visible = False
            PanelModuleToMove.Visible = False
            PanelRestoreImportExport.Visible = False
            LabelCostFunction.Visible = False
            PictureBoxCostFunction.Visible = False
            'End of sidepanel visible = false
        Else ' it is false
            pictureP.Width = pictureP.Width - ListOptimal.Width - 1
            ListOptimal.Visible = True
            ButtonExportDisplayedLayout.Visible = True
            PanelRestoreImportExport.Visible = True
            PanelModuleToMove.Visible = True
            ListViewParameters.Visible = True
            LabelCostFunction.Visible = True
            PictureBoxCostFunction.Visible = True
            'End of sidepanel visible = true 
        End If
        ' The helper is rebuilt because the picture box size has changed.
        DrawOptimalOutput = New WelsalioDrawLine(pictureP)
        ReScaleRequired = True
        Draw()
    End Sub
    Private Sub TextBoxGridSize_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxGridSize.TextChanged
        If FormLoading Then Exit Sub
        ' Val is applied before validation, so "abc" first gives 0. The text is then reset to "1",
        ' which raises this handler again and sets 1.
        SnapIncrement = Val(TextBoxGridSize.Text)
        If Not ValidateNumeric(TextBoxGridSize.Text) Or SnapIncrement < 0 Then
            TextBoxGridSize.Text = "1"
        End If
        ' A grid size of 0 is replaced with 1.
        If SnapIncrement = 0 Then SnapIncrement = 1
        DrawOptimalOutput.gridSpacing = SnapIncrement
        Draw()
    End Sub

    Private Sub ButtonPD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPD.Click
        ' Toggles the pick and drop markers and redraws.
        If PDDraw Then
            PDDraw = False
        Else
            PDDraw = True
        End If
        Draw()
    End Sub
    Private Sub ButtonPD_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ButtonPD.MouseMove
        Dim a As String = ToolTip1.GetToolTip(ButtonPD)
        If PDDraw Then
            If a <> "Hide PD points" Then ToolTip1.SetToolTip(ButtonPD, "Hide PD points")
        Else
            If a <> "Show PD points" Then ToolTip1.SetToolTip(ButtonPD, "Show PD points")
        End If
    End Sub
    ''' <summary>
    ''' Scans movable modules in index order and returns the first one that overlaps another, with
    ''' OverlappingModuleID's answer as the partner. The partner may be anchored. Both outputs are 0
    ''' when no overlap is found.
    ''' </summary>
    Private Sub OverlappedMovableModule(ByRef I1 As Integer, ByRef I2 As Integer)
        'Finds movable modules overlapping each other - returns their ID
        For I = 1 To Nblocks
            I1 = I
            If BlocksDat(I1, 17) > 0 Then Continue For
            I2 = OverlappingModuleID(I1)
            If I2 > 0 Then
                Exit Sub
            End If
        Next
        ' Reached only when no overlap was found, so I1 is cleared and does not keep the last
        ' index scanned.
        I1 = 0 : I2 = 0
    End Sub
    Private Sub ButtonExportDisplayedLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExportDisplayedLayout.Click
        SaveFileDialog1.Filter = "Layout Export(*.CSV) |*.CSV"
        ' Cancelling the dialog or leaving the name empty writes nothing.
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.Cancel Then Exit Sub
        If SaveFileDialog1.FileName = "" Then Exit Sub 'No file name selected
        ' V- 5.x36 Close file if it is opened
        FileClose(1)
        '** create a file in windows
        FileOpen(1, SaveFileDialog1.FileName, OpenMode.Output)
        'V-5.x27
        PrintLine(1, "Module ID, X-Coordinate of LLC, Y-Coordinate of LLC, Length(along X), Width (along Y), ")
        ' Each row gives the module number, its lower-left corner computed as centre minus half
        ' size, and its size. A centre of 10 with a length of 4 gives an x corner of 8.
        For I = 1 To Nblocks
            WriteLine(1, I, XYcen(I, 1) - XYdim(I, 1) / 2, XYcen(I, 2) - XYdim(I, 2) / 2, XYdim(I, 1), XYdim(I, 2))
        Next
        PrintLine(1, "")
        PrintLine(1, " Layout Parameters")
        ' The summary uses the ModifiedLayout fields, which hold the optimal figures until
        ' ReDisplayOptimalLayoutData recomputes them.
        PrintLine(1, " Area of enclosing rectangle =        ", ModifiedLayoutArea)
        PrintLine(1, " Aspect Ratio (W-along y/L-along x) = ", ModifiedLayoutAsp)
        PrintLine(1, " Cost =                               ", ModifiedLayoutObj)
        FileClose(1)
        MsgBox("The displayed layout exported for EXCEL" & vbLf & "File name: " & SaveFileDialog1.FileName)
    End Sub
    Private Sub ToolStripComboBox2_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        LabelTipForUserOnMouseMove.Text = "Select ""All"" from list then click an arrow to pan through the display."
    End Sub
    Private Sub TextBoxMove_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxMove.Leave
        Dim a As String = TextBoxMove.Text, Count As Integer
        ' A whole number gets ".0" appended on leaving the box, so "2" becomes "2.0". This raises
        ' TextChanged, which accepts the new text.
        Count = CharCount(a, ".", False)
        '
        If Count = 0 Then
            TextBoxMove.Text = a & ".0"
        End If
    End Sub

    Private Sub ButtonHideSideDataPanels_MouseHover(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonHideSideDataPanels.MouseHover
        ' Tooltip text for the hide/show button, chosen from WiderPlot's current state.
        If WiderPlot Then
            ToolTip1.SetToolTip(ButtonHideSideDataPanels, "Show optimization parameters and comparison.")
        Else
            ToolTip1.SetToolTip(ButtonHideSideDataPanels, "Click for wider graphic display ")
        End If
    End Sub

    Private Sub ListViewParameters_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, ListViewParameters.MouseMove, LabelTipForUserOnMouseMove.MouseMove, LabelSelectedModuleIDSize.MouseMove, PictureBoxCostFunction.MouseMove, PanelRestoreImportExport.MouseMove, PanelModuleToMove.MouseMove, PanelView.MouseMove, ListOptimal.MouseMove
        ' Moving over the form or any side-panel control marks the cursor position as not
        ' applicable, since only pictureP has world coordinates.
        LabelCursorPosition.Text = "Cursor Position: N/A"
    End Sub
End Class
