Imports System.Math
Imports System.Threading.Thread
Partial Public Class VIPMainForm
	Inherits System.Windows.Forms.Form

#Region " Declare Module Level Variables to Form"

#End Region

#Region " OpenVIPFile"
	Private Sub OpenVIPFile()
		ToolStripProgressBar1.Value = 0
		buttonDelete.Enabled = True
        'Carry out the below codes when no file-open error occures

        'Checks if a file name exist in a directory relevant to the hard drive
        FileStatus = Dir(FileInVIP, FileAttribute.Directory)
		If FileInVIP = "" Or FileStatus = "" Then
			MsgBox("Input data file: " & FileInVIP & " not found.")
			FileOpenError = True
			Exit Sub
		End If


		FileOpenError = False
		StartProject()
		ToolStripProgressBar1.Value += 2

        PictureBoxModule.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor

		' FileClose with no arguments closes every file opened with FileOpen, so file number 1 is
		' free for the open below.
		FileClose()
		FileOpen(1, FileInVIP, OpenMode.Input)
		Dim Dummy1 As String = "" 'Dummy1 is a placeholder and is not a local variable from Other Subs
		SetFileName(".PLT", FileInVIP, Dummy1)
		ToolStripProgressBar1.Value += 2

		DefaultGlobalValues()
		ToolStripProgressBar1.Value += 2

		ToolStripProgressBar1.Value += 15

		'Input all the global variables and start-up parameters. The "J" counter enumerates through blocks
		'The "I" counter enumerates through Coordinate pairs and Dimension pairs
		Input(1, Title)

		Input(1, Nblocks)
		' A negative module count is the file's marker that a padding section follows the column
		' data; the sign is removed before the count is used.
		If Nblocks < 0 Then
			PaddingPresent = True
			Nblocks = -Nblocks
		End If

		ToolStripProgressBar1.Value += 2
		CreateModulesGridRows()
		ToolStripProgressBar1.Value += 2

		Input(1, RalbeVoIOBJ)
		' Only objective codes 1 to 3 change the distance selection, mapping to indexes 0 to 2.
		If RalbeVoIOBJ = 1 Then VIPSplitContainer.DistanceNorm.SelectedIndex = 0
		If RalbeVoIOBJ = 2 Then VIPSplitContainer.DistanceNorm.SelectedIndex = 1
		If RalbeVoIOBJ = 3 Then VIPSplitContainer.DistanceNorm.SelectedIndex = 2
		ToolStripProgressBar1.Value += 2
		Input(1, RalbeVoOrder)
		Dim I, J As Int16
		If VIPSplitContainer.ComboBoxSeed.Items.Count < 2 * Nblocks + 1 Then
			' Adds seed entries up to 2*Nblocks+1 so that SelectedIndex = RalbeVoOrder below has
			' an entry to select.
			For I = VIPSplitContainer.ComboBoxSeed.Items.Count To 2 * Nblocks + 1 'Populate the list of possible seed blocks if the current number of modules is higher than the current number in the list
				VIPSplitContainer.ComboBoxSeed.Items.Add(I)
			Next I
		End If

		If VIPSplitContainer.ComboBoxSeed.Items.Count > 2 * Nblocks + 1 Then
			For I = VIPSplitContainer.ComboBoxSeed.Items.Count To 2 * Nblocks + 1 Step -1 'Remove excess if the number of modules is lower than the current number in the list
				VIPSplitContainer.ComboBoxSeed.Items.Remove(I)
			Next
		End If
		VIPSplitContainer.ComboBoxSeed.SelectedIndex = RalbeVoOrder

		Input(1, RalbeVoWeight)
		Input(1, RalbeVoEnclosure)
		Input(1, RalbeVoFunction)
		ToolStripProgressBar1.Value += 2
		' A weight of 0 selects the first cost type instead of showing a weight.
		If RalbeVoWeight = 0 Then
			VIPSplitContainer.ComboBoxCostType.SelectedIndex = 0
		Else
			VIPSplitContainer.TextWeight.Text = RalbeVoWeight
		End If

        'Input WSBuffer Data frpm each line and populate the global BlocksDat() array.
        maxLengthOfModule = 0
        NumberOfAnchoredModules = 0
        For I = 1 To Nblocks
            For J = 0 To 16
                Input(1, BlocksDat(I, J))
            Next J
            Input(1, BlocksDat(I, 17)) 'Flag variable to denote if it is a forbidden Area
            ' Values above 10 mark a forbidden area. Subtracting 10 keeps the remaining flag, so
            ' 11 is stored as 1 with the module flagged forbidden.
            If BlocksDat(I, 17) > 10 Then
                BlocksDat(I, 17) = BlocksDat(I, 17) - 10
                ForbiddenAreaModules(I) = 1 'True
            End If
            ' Counted here, as StartProject ran before the modules were read.
            If BlocksDat(I, 17) > 0 Then NumberOfAnchoredModules += 1

            XYCenDIM1(I) 'This sub. takes the upper left BlocksDat coords for a block and finds its XYCen coords.

            ' The largest side over all modules sets the initial drawing bounds below.
            If BlocksDat(I, 3) > maxLengthOfModule Then maxLengthOfModule = BlocksDat(I, 3)
            If BlocksDat(I, 4) > maxLengthOfModule Then maxLengthOfModule = BlocksDat(I, 4)

        Next I
		ToolStripProgressBar1.Value += 15

		Input(1, ConSym)
		For I = 1 To Nblocks
			For J = 1 To Nblocks
				Input(1, MatrixFlow(I, J))
			Next J
		Next I
		If I = 9999 Then Exit Sub
		For I = 1 To Nblocks
			For J = 1 To Nblocks
				Input(1, MatrixUnit(I, J))
				' Cost is flow times unit cost. Example: flow 4 and unit 2.5 give 10.
				MatrixCost(I, J) = MatrixFlow(I, J) * MatrixUnit(I, J) 'Compute Cost Matrix
			Next J
		Next I
		ToolStripProgressBar1.Value += 5

		Input(1, RalbeVoNBounds)
		For I = 1 To RalbeVoNBounds
			Input(1, RalbeVoBoundPair(I, 1))
			Input(1, RalbeVoBoundPair(I, 2))
			Input(1, RalbeVoBoundValue(I))
		Next I
		ToolStripProgressBar1.Value += 2

		Input(1, NDiscreteSets)
		For I = 1 To NDiscreteSets
			Input(1, NDiscI(I))
			' A set holds NDiscI(I) values in total: the first NDiscI-1 are read in the loop and
			' the last after it.
			For J = 1 To NDiscI(I) - 1
				Input(1, Discrete(I, J))
			Next J
			Input(1, Discrete(I, NDiscI(I)))
		Next I
		ToolStripProgressBar1.Value += 5

		Input(1, NColumnsExisting)
		Input(1, RalbeVoPointX)
		Input(1, RalbeVoPointY)

		FileOpenError = False
        PictureBoxModule.Cursor = Cursors.SizeAll 'Restore cursor status
        Me.Cursor = Cursors.Default



        'Input Padding Parameters
        If PaddingPresent Then
            For I = 1 To Nblocks
                ' Each padding record starts with its module number, and the four values are
                ' stored under that number, not under the loop counter. A module number of 0 ends
                ' the section after its four values are read into row 0.
                Input(1, J)
                Input(1, BlocksPadding(J, 1)) 'Left
                Input(1, BlocksPadding(J, 2)) 'Bottom
                Input(1, BlocksPadding(J, 3)) 'Right 
                Input(1, BlocksPadding(J, 4)) 'Top
                If J = 0 Then Exit For
            Next
        End If
        ToolStripProgressBar1.Value += 10

        ' Boundary data is present in the file only when columns exist. Otherwise the counts are
        ' zeroed so the drawing code skips the boundary.
        If NColumnsExisting > 0 Then
            Input(1, NUsersColumn)
            Input(1, BoundaryClosedStatus)

            For I = 1 To NColumnsExisting
                Input(1, ColumnsXY(I, 1))
                Input(1, ColumnsXY(I, 2))
            Next I

            ' Boundary blocks follow only when the closed status is nonzero.
            If BoundaryClosedStatus Then
                Input(1, NBoundaryBlocks)
                For I = 1 To NBoundaryBlocks
                    Input(1, BoundaryBlocksDat(I, 1))
                    Input(1, BoundaryBlocksDat(I, 2))
                    Input(1, BoundaryBlocksDat(I, 3))
                    Input(1, BoundaryBlocksDat(I, 4))
                Next I
            End If
        Else
            NColumnsExisting = 0
            NUsersColumn = 0
            NBoundaryBlocks = 0
            NVBoundary = 0
        End If
        ToolStripProgressBar1.Value += 10

        ToolStripProgressBar1.Invalidate()

        PlotFileHeader = ""

        '------- ADDED FOR RalbeVo Safe checks---------
        Draw.xMin = 0
        ' The view is a square from 0 to the largest module side, so any single module fits.
        ' Example: modules 10x4 and 6x12 give 0 to 12 on both axes.
        Draw.xMax = maxLengthOfModule
        Draw.yMin = 0
        Draw.yMax = maxLengthOfModule
        Draw.SetMinMaxForPictureBox()
		DrawModule()
        ModuleHasBeenModified = False
        LoadOptimalLayout()
        If PlotFileOK Then
            LabelYellowStatusBar.Text = "Optimized layout is available."
            LabelToolTipDataGrid.Text = "Project with " & Str(Nblocks) & " modules " &
                                    "successfully opened. Click ""Analyse"" to review or modify the " &
                                    "project and Optimize."
        Else
            LabelYellowStatusBar.Text = "Optimized layout has not been generated yet."
            LabelToolTipDataGrid.Text = "Project with " & Str(Nblocks) & " modules " &
                                    "successfully opened. "
        End If


        'not commented add the existing module data values to the dataGrid
        For I = 1 To Nblocks

            LoadDataGridRow(I - 1) '<----- loop to add all the grid rows from stored variable values to the dataGrid

            If ToolStripProgressBar1.Value <= ToolStripProgressBar1.Maximum Then
                ' Each row adds the remaining gap divided by Nblocks, so the bar approaches
                ' Maximum without passing it. Example: Maximum 1000, Value 200, Nblocks 4 gives
                ' +200, then +150 from 400. The loop does not run when Nblocks is 0, so there is
                ' no division by zero.
                ToolStripProgressBar1.Value += (ToolStripProgressBar1.Maximum - ToolStripProgressBar1.Value) / Nblocks
                ToolStripProgressBar1.Invalidate()
            End If
        Next I

        'Increment progressbar1 value to maximum
        ToolStripProgressBar1.Value += (ToolStripProgressBar1.Maximum - ToolStripProgressBar1.Value)
        ToolStripProgressBar1.Invalidate()
        ' Setting 800 requires Maximum to be at least 800, or the assignment throws; the values
        ' step the bar back down to zero for the next load.
        ToolStripProgressBar1.Value = 800
        ToolStripProgressBar1.Value = 500
        ToolStripProgressBar1.Value = 300
        ToolStripProgressBar1.Value = 0
        ' In VB, comparing a String to Nothing is also true for an empty string, so an empty title
        ' shows the prompt text, as StartProject does.
        If Not Title = Nothing Then
            ProjectTitleText.ForeColor = Color.Black
            ProjectTitleText.Text = Title
        Else
            ProjectTitleText.ForeColor = Color.Gray
            ProjectTitleText.Text = "Type in a title to identify the project."
            NoTitle = True
        End If
        FileClose(1)
        ProjectSaved = True
    End Sub
#End Region


#Region "Draw and Display Module  "
    Public Sub DrawModule()

        If Nblocks <= 0 Then Exit Sub
        CloseOptimizedLayout()

        ' Column 16 equal to 0 draws a fixed rectangle. Any other value goes to the soft display,
        ' which needs both aspect ratio bounds (columns 10 and 11) to be at least 0.001.
        If BlocksDat(idCurrentModuleMainForm, 16) = 0 Then
            TimerSoftModule.Enabled = False
            Draw.Clear()
            PictureBoxModule.Invalidate()
            Draw.penColor = Color.RosyBrown
            Draw.gridSpacing = RALBEVOCore.SnapIncrement
            Draw.DrawGrid()
            Draw.penColor = Color.Black
            Draw.lineWidth = 3
            Dim lx As Single = BlocksDat(idCurrentModuleMainForm, 3)
            Dim ly As Single = BlocksDat(idCurrentModuleMainForm, 4)
            Draw.Rectangle(0, 0, lx, ly)
            Draw.Text(idCurrentModuleMainForm, lx / 2, ly / 2)

        Else
            If BlocksDat(idCurrentModuleMainForm, 10) < 0.001 Then
                MsgBox("Soft module display not possible. Lower bound on the Aspect Ratio of " +
                          "Module " & Str(idCurrentModuleMainForm) & " is not specified correctly. " +
                           "It must be a reasonable positive value.")
                Exit Sub
            ElseIf BlocksDat(idCurrentModuleMainForm, 11) < 0.001 Then
                MsgBox("Soft module display not possible. Upper bound on the Aspect Ratio of " +
                    "Module " & Str(idCurrentModuleMainForm) & " is not specified correctly. " +
                     "It must be a reasonable positive value.")
                Exit Sub
            Else
                SoftModuleDisplay()
            End If
        End If
	End Sub
#End Region

	'''''@ Displays the current matrix in an array format (a datagrid)
	Private Sub buttonDisplayFullMatrix_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
		Handles buttonDisplayFullMatrix.Click
		' The matrix view needs at least two modules.
		If Nblocks < 2 Then
			MsgBox("You need at least 2 modules to display the matrix")
			Exit Sub
		End If
		'-------------------
		LabelConSym.Text = ConSym ' (1 or 0) Since the message label may sometimes get changed in subroutine
		VIPSplitContainer.CloseAllExceptMainForm()
		VIPSplitContainer.ResetAllLabels()
		Dim myMatrixForm As New VIPMatrix
		' A form must stop being top-level before it can be placed inside a panel; setting Parent
		' on a top-level form throws.
		myMatrixForm.TopLevel = False
		myMatrixForm.Dock = DockStyle.Fill
		myMatrixForm.Parent = VIPSplitContainer.SplitContainer1.Panel2
		myMatrixForm.WindowState = FormWindowState.Maximized
		myMatrixForm.Show()
		LoadFlowMatrixColumn()
		'-------------------
	End Sub

#Region "OPTIMAL DRAW LAYOUT SUB"
	Public Sub DrawOptimalLayout(ByVal PictureBoxInstance As WelsalioDrawLine)

        Dim ULCBOUPX, ULCBOUPY, BRCLOWX, BRCLOWY As Single

        Dim ULCKX, ULCKY, BRCKX, BRCKY As Single
        Dim V, W, Z As String
        Dim LeftXCenPW As Single
        Dim TopYCenPW As Single
        Dim BotYCenPW As Single
        Dim RightXCenPW As Single
        Dim IndexNum As Integer
        Dim XLngth As Single
        Dim YWdth As Single
        Dim LBYCen, RBYCen, DE, XLENGTHP2, AreaValue As Single
        Dim NoPoint As Boolean
        Dim NoHighlight As Boolean

        NoPoint = True
        NoHighlight = True
        If PmouseDown Then Exit Sub

        If NoPoint Then

            AreaP(AreaValue, DE, LBYCen, XLENGTHP2, RBYCen) 'Take only X-stuff from Areap
            XYCenLLURDat(0, DE, LBYCen, XLENGTHP2, RBYCen)
            XLngth = XLENGTHP2 - DE 'Zero width boundary added to enclosing rectangle for display purposes
            YWdth = RBYCen - LBYCen 'Zero width boundary added to enclosing rectangle for display purposes

            ' Each side gets a margin of one fifth of the layout extent. Example: x from 10 to 60
            ' gives a view from 0 to 70.
            PictureBoxInstance.xMin = DE - (XLENGTHP2 - DE) / 5
            PictureBoxInstance.xMax = XLENGTHP2 + (XLENGTHP2 - DE) / 5
            PictureBoxInstance.yMin = LBYCen - (RBYCen - LBYCen) / 5
            PictureBoxInstance.yMax = RBYCen + (RBYCen - LBYCen) / 5

            ' A zero extent on either axis would give an empty view, so a fixed 0 to 50 view is
            ' used instead.
            If PictureBoxInstance.xMin = PictureBoxInstance.xMax Or PictureBoxInstance.yMin = PictureBoxInstance.yMax Then
                PictureBoxInstance.xMin = 0
                PictureBoxInstance.xMax = 50
                PictureBoxInstance.yMin = 0
                PictureBoxInstance.yMax = 50
            End If

            If NBoundaryBlocks > 0 Then
                ' The view is widened so every boundary corner stays visible.
                For I = 1 To NUsersColumn
                    If ColumnsXY(I, 1) < PictureBoxInstance.xMin Then PictureBoxInstance.xMin = ColumnsXY(I, 1)
                    If ColumnsXY(I, 2) < PictureBoxInstance.yMin Then PictureBoxInstance.yMin = ColumnsXY(I, 2)
                    If ColumnsXY(I, 1) > PictureBoxInstance.xMax Then PictureBoxInstance.xMax = ColumnsXY(I, 1)
                    If ColumnsXY(I, 2) > PictureBoxInstance.yMax Then PictureBoxInstance.yMax = ColumnsXY(I, 2)
                Next I
            End If
            PictureBoxInstance.SetMinMaxForPictureBox()
        End If


        'Draws the Grid
        PictureBoxInstance.penColor = System.Drawing.Color.Red
        PictureBoxInstance.gridSpacing = Val(textGridsize.Text)
        PictureBoxInstance.DrawGrid()


        '  DRAW BLOCKSDAT RECTANGLES at OPTIMAL LOCATIONS
        For I = 1 To Nblocks
            GetULCBRC(I, ULCBOUPX, ULCBOUPY, BRCLOWX, BRCLOWY, ULCKX, ULCKY, BRCKX, BRCKY) ' PLAN OPT USE
            ' Modules with column 17 equal to 0 get a dotted outer bound and a grey fill. The rest
            ' are filled pink with no outer bound.
            If BlocksDat(I, 17) = 0 Then 'NON FORBIDEN AREAS
                PictureBoxInstance.penColor = System.Drawing.Color.Black
                PictureBoxInstance.Style = System.Drawing.Drawing2D.DashStyle.Dot
                PictureBoxInstance.Rectangle(ULCBOUPX, ULCBOUPY, BRCLOWX, BRCLOWY)
                PictureBoxInstance.Style = System.Drawing.Drawing2D.DashStyle.Solid
                PictureBoxInstance.fillBrush = System.Drawing.Brushes.Gainsboro
                PictureBoxInstance.RectangleF(ULCKX, ULCKY, BRCKX, BRCKY)
            Else
                PictureBoxInstance.fillBrush = System.Drawing.Brushes.LightPink
                PictureBoxInstance.RectangleF(ULCKX, ULCKY, BRCKX, BRCKY)
            End If
            PictureBoxInstance.lineWidth = 1
            PictureBoxInstance.penColor = System.Drawing.Color.Black
            PictureBoxInstance.Rectangle(ULCKX, ULCKY, BRCKX, BRCKY)
        Next I

        'Write the current module number in the center of the rectangle.
        For I = 1 To Nblocks
            GetULCBRC(I, ULCBOUPX, ULCBOUPY, BRCLOWX, BRCLOWY, ULCKX, ULCKY, BRCKX, BRCKY) ' PLAN OPT USE
            V = I
            W = (ULCKX + BRCKX) / 2
            Z = (ULCKY + BRCKY) / 2
            PictureBoxInstance.Text(V, W, Z)
        Next I


        '  DRAWS THE HIGHLIGHTED SELECTED RECTANGLE MODULE
        If IndexNum > 0 And Not NoHighlight Then
            GetULCBRC(IndexNum, ULCBOUPX, ULCBOUPY, BRCLOWX, BRCLOWY, ULCKX, ULCKY, BRCKX, BRCKY) ' PLAN OPT USE
            PictureBoxInstance.penColor = System.Drawing.Color.Blue
            PictureBoxInstance.Rectangle(ULCKX, ULCKY, BRCKX, BRCKY)
        End If


        '  DRAWS THE INNER ENCLOSING RECTANGLE
        LeftXCenPW = XYcen(0, 1) - XYdim(0, 1) / 2
        TopYCenPW = XYcen(0, 2) + XYdim(0, 2) / 2
        RightXCenPW = XYcen(0, 1) + XYdim(0, 1) / 2
        BotYCenPW = XYcen(0, 2) - XYdim(0, 2) / 2
        PictureBoxInstance.penColor = System.Drawing.Color.Black
        PictureBoxInstance.lineWidth = 2
        PictureBoxInstance.Style = System.Drawing.Drawing2D.DashStyle.Dash
        PictureBoxInstance.Rectangle(LeftXCenPW, TopYCenPW, RightXCenPW, BotYCenPW)

        If NBoundaryBlocks > 0 Then
            PictureBoxInstance.penColor = System.Drawing.Color.DarkRed
            PictureBoxInstance.lineWidth = 3
            For I = 1 To NUsersColumn
                Dim xColPrev, yColPrev, xColCurr, yColCurr, nextCornerIndex As Single
                xColPrev = ColumnsXY(I, 1)
                yColPrev = ColumnsXY(I, 2)
                nextCornerIndex = I + 1
                ' The last corner joins back to the first, which closes the boundary polygon.
                If I = NUsersColumn Then
                    nextCornerIndex = 1
                End If
                xColCurr = ColumnsXY(nextCornerIndex, 1)
                yColCurr = ColumnsXY(nextCornerIndex, 2)
                PictureBoxInstance.Line(xColPrev, yColPrev, xColCurr, yColCurr)
            Next I
        End If

        'Close the Frame, also make sure the PrintDocPlotLayout procedure is called only once for each mode
        If Not RadioButtonOutputMode.Checked Then
            RadioButtonOutputMode.Checked = True
        Else
            labelToolTipPictureBox.Visible = False
            LabelToolTipDataGridViewFlows.Visible = False
        End If
    End Sub

#End Region

#Region " OPTIMAL DISPLAY TEXT VALUES"
    Public Sub OptimalDisplayTextValues()

        Dim de, LBYCen, RBYCen, XLENGTHP2, AreaValue As Single

        AreaP(AreaValue, de, LBYCen, XLENGTHP2, RBYCen) 'Take only X-stuff from Areap
        XYCenLLURDat(0, de, LBYCen, XLENGTHP2, RBYCen)

        RALBEVOLayoutBoundaryXLength = XLENGTHP2 - de 'Zero width boundary added to enclosing rectangle for display purposes
        RALBEVOLayoutBoundaryYWidth = RBYCen - LBYCen 'Zero width boundary added to enclosing rectangle for display purposes

        ' Str puts a leading space before non-negative numbers.
        textOptimizedCost.Text = Str(SNAPN(RALBEVOOBJ(RalbeVoFunction), 0.0001))
        textEnclosingArea.Text = Str(SNAPN(RALBEVOArea, 0.0001))
        ' Aspect ratio is width over length. Example: 20 / 40 gives 0.5. A zero length gives
        ' Infinity or NaN for Single rather than an error.
        RALBEVOAsp = RALBEVOLayoutBoundaryYWidth / RALBEVOLayoutBoundaryXLength
        textEnclosingLength.Text = Str(SNAPN(RALBEVOLayoutBoundaryXLength, 0.0001))
        textEnclosingWidth.Text = Str(SNAPN(RALBEVOLayoutBoundaryYWidth, 0.0001))
        textEnclosingAR.Text = Str(SNAPN(RALBEVOAsp, 0.0001))

    End Sub
#End Region

#Region "START PROJECT Btn subroutine"
    ''' <summary>
    ''' When called from OpenVIPFile, this runs before the new file is read, so Nblocks, Title and
    ''' BlocksDat still hold the earlier values here; the open routines set the title and the
    ''' anchored-module count again from the file.
    ''' </summary>
    Public Sub StartProject()
        ReturnFromDataChange = False
        IBUS = 0
        LoopSeedFlag = 0
        NoDraw = True
        ' A snap increment of 1 gives the grid a nonzero spacing before a project sets its own.
        SnapIncrement = 1  'Set default snap increment to avoid errors at start
        VIPModulePreferences.comboSameSize.Enabled = False
        VIPModulePreferences.comboSameSize.Text = ""
        ' UserClick must be set before the combo box and grid changes below run, so the change
        ' handlers do not act on them.
        UserClick = True 'Set UserClick to True to prevent Change_Click subroutine from being entered

        If Nblocks > 0 Then
            IBUS = 0
        Else
            Nblocks = 0
        End If

        If FileInVIP = "" Then
            LabelProjectFileName.Text = "New Project. Data file not saved."
            LabelProjectFileDate.Text = "File date: None"
        Else
			LabelProjectFileName.Text = "Project File: " & FileInVIP
            LabelProjectFileDate.Text = "File Date: " & FileDateTime(FileInVIP)
        End If
        If Not Title = Nothing Then
            ProjectTitleText.ForeColor = Color.Black
            ProjectTitleText.Text = Title
        Else
            ProjectTitleText.ForeColor = Color.Gray
            ProjectTitleText.Text = "Type in a title to identify the project."
            NoTitle = True
        End If

        'Reset the number of anchored modules here
        NumberOfAnchoredModules = 0
        Dim I As Int16
        ' Any module with column 17 greater than 0 counts as anchored.
        For I = 1 To Nblocks
            Dim AnchorFlag As Short = BlocksDat(I, 17)
            If AnchorFlag > 0 Then NumberOfAnchoredModules += 1
        Next


        labelToolTipPictureBox.Text = "No modules exist. Create modules or open a previously saved project."
        VIPSplitContainer.ComboBoxSeed.SelectedIndex = RalbeVoOrder
        ' The tooltip names the next module number, one past the current count.
        toolTipMain.SetToolTip(ButtonCreate, "Create new (Module:" & Str(Nblocks + 1) & ")")
        LabelYellowStatusBar.ForeColor = Color.Black

        ClearDataGrid()

        If Nblocks > 0 Then
            labelToolTipPictureBox.Text = "Total Modules: " & Str(Nblocks)
        End If
        ClearSoftModuleDisplay()

    End Sub

#End Region


End Class
