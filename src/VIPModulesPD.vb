''' <summary>
''' Lets the user place a pick-up point and a drop-off point on each block, either by choosing a
''' preset position from a combo box or by dragging a green or red triangle on the picture box P.
''' Load copies the shared BlocksDat array into BlocksDatTmp, and all editing works on that copy
''' through the current block index IBUSPD; columns 3 and 4 hold the block's size, 5 to 8 the two
''' points, and 14 and 15 the combo indices. ModuleSave writes the on-screen values back into the
''' copy before any block switch or after a drag. FormClosing then copies BlocksDatTmp back into
''' BlocksDat, or discards it. Redraws always call DrawGrid and then Draw.
''' </summary>
Public Class VIPModulesPD
    Dim FormLoading As Boolean
    Dim PMouseDown As Boolean
    Dim ReturnFromDataChange As Boolean
    Dim NoDraw As Boolean
    Dim PDIconNotDragged As Boolean
    Dim PickComboClicked, DropComboClicked, PickSelected, DropSelected As Boolean
    Dim ChangesOccurredInThisForm As Boolean = False
    Dim Canceled As Boolean = False
    Dim ProjectSavedTmp, PDHasBeenModifiedTmp As Boolean

    Dim ColorRect, drawcolor As Long
    Dim SnapSize, _
        XminP, YminP, XmaxP, YmaxP As Single
    Dim ModuleXLength, ModuleYWidth, _
        PUXValue, PUYValue, DUXValue, DUYValue, _
        XMouseD, YMouseD, DxTri, XMouse0, YMouse0, XTriDDrawn, YTriDDrawn, XTriPDrawn, YTriPDrawn As Single
    Dim I, IBUSPD, ZoomFactor As Integer
    Dim Dx, Dy, X, Y As Single
    Dim DrawPD As WelsalioDrawLine

    Private Sub VIPModulesPD_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Handles FormClosing event to check for data save
        Dim Response As String
        Dim Message = "Save changes to PD points?"
        Dim Style As String = MsgBoxStyle.YesNoCancel
        ' The prompt appears only after a combo change, a module switch that changes a combo
        ' index, or a triangle click. Closing without any of these skips both the copy-back and
        ' the flag restore.
        If ChangesOccurredInThisForm Then
            Response = MsgBox(Message, Style)
            ' On Yes, the visible block is saved into the working copy first, so its last edits
            ' are included when all 18 columns of every block are copied back.
            If Response = MsgBoxResult.Yes Then
                If IBUSPD > 0 Then Call ModuleSave()
                For I = 1 To Nblocks
                    For J = 1 To 18
                        BlocksDat(I, J) = BlocksDatTmp(I, J)
                    Next J
                Next I
                VIPSplitContainer.ResetAllLabels()
                VIPSplitContainer.LabelHeadingHome.BackColor = Color.BlueViolet
                VIPSplitContainer.LabelHeadingHome.ForeColor = Color.Yellow
            End If
            ' On No, the working copy is dropped and the two project flags are put back to their
            ' values from Load. ModuleSave may have changed those flags during the session.
            If Response = MsgBoxResult.No Then
                Canceled = True
                ProjectSaved = ProjectSavedTmp
                PDHasBeenModified = PDHasBeenModifiedTmp
                VIPSplitContainer.ResetAllLabels()
                VIPSplitContainer.LabelHeadingHome.BackColor = Color.BlueViolet
                VIPSplitContainer.LabelHeadingHome.ForeColor = Color.Yellow
                Me.Dispose()
            End If
            If Response = MsgBoxResult.Cancel Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Reached on Yes, or when nothing changed. Cancel returns above, so the form stays open.
        ChangesOccurredInThisForm = False
        Me.Dispose()
    End Sub

    Private Sub VIPModulesPD_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Handles Load event

        FormLoading = True
        Canceled = False
        DrawPD = New WelsalioDrawLine(P)
        ' The working copy is taken before anything reads BlocksDatTmp. ModuleLoad and the Custom
        ' Location cases depend on it.
        For I = 1 To Nblocks
            For J = 1 To 18
                BlocksDatTmp(I, J) = BlocksDat(I, J)
            Next J
        Next I
        ProjectSavedTmp = ProjectSaved
        PDHasBeenModifiedTmp = PDHasBeenModified
        PDIconNotDragged = True
        ' Stops PComboUpdate and DComboUpdate while the items are added. PComboUpdate itself does
        ' not check FormLoading.
        ReturnFromDataChange = True
        ' The item order must match the Select Case indices in PComboUpdate and DComboUpdate, and
        ' the indices stored in columns 14 and 15. Index 9 is always Custom Location.
        If PickCombo.Items.Count = 0 Then
            PickCombo.Items.Add("Centroid (Default)")
            PickCombo.Items.Add("Lower Left Corner")
            PickCombo.Items.Add("Lower Right Corner")
            PickCombo.Items.Add("Upper Right Corner")
            PickCombo.Items.Add("Upper Left Corner")
            PickCombo.Items.Add("Bottom Side Middle")
            PickCombo.Items.Add("Right Side Middle")
            PickCombo.Items.Add("Top Side Middle")
            PickCombo.Items.Add("Left Side Middle")
            PickCombo.Items.Add("Custom Location")
        End If

        If DropCombo.Items.Count = 0 Then
            DropCombo.Items.Add("Centroid (Default)")
            DropCombo.Items.Add("Lower Left Corner")
            DropCombo.Items.Add("Lower Right Corner")
            DropCombo.Items.Add("Upper Right Corner")
            DropCombo.Items.Add("Upper Left Corner")
            DropCombo.Items.Add("Bottom Side Middle")
            DropCombo.Items.Add("Right Side Middle")
            DropCombo.Items.Add("Top Side Middle")
            DropCombo.Items.Add("Left Side Middle")
            DropCombo.Items.Add("Custom Location")
        End If
        ReturnFromDataChange = False
        ' ********************************************************
        ' Set up a Display combo box for blocks 1,2, ...nblocks
        ' ********************************************************

        If DisplayCombo.Items.Count < Nblocks Then
            ' The list is rebuilt only when it has fewer entries than Nblocks. Removing item 0
            ' once per existing entry empties it.
            For I = 1 To DisplayCombo.Items.Count
                DisplayCombo.Items.RemoveAt(0)
            Next I
            For I = 1 To Nblocks
                ' Str gives a leading space, for example " 3". Val strips it again when the item
                ' is read back as a block number.
                DisplayCombo.Items.Add(Str(I))
            Next I
        End If

        Dim Msg1 = ""
        Msg1 += "     (1)  Set a proper Grid/Snap size. Pick-up and drop-off points always snap to the nearest grid point." & vbLf & vbLf
        Msg1 += "     (2)  Pre-assigned pick-up and drop-off points like LLC, Centroid, etc may be selected using the drop down menu." & vbLf & vbLf
        Msg1 += "     (3)  User may specify custom pick-up and drop-off locations graphically using mouse pointer follows:" & vbLf
        Msg1 += "           Click pick-up or drop-off icon (green or red triangle) and then drag it to any desired location."

        LabelTips.Text = Msg1

        P.Cursor = Cursors.Cross

        IBUSPD = IBUS
        ' DrawGrid reads the grid spacing from this text box, so it must be filled before
        ' ModuleLoad draws.
        GridText.Text = Str(SnapIncrement)
        ' ModuleLoad runs while FormLoading is still True, so its Draw returns at once. The first
        ' full drawing happens in Activated.
        ModuleLoad()
        ' Combo index is IBUSPD - 1, because blocks are numbered from 1.
        DisplayCombo.SelectedIndex = IBUSPD - 1
        FormLoading = False
    End Sub

    Private Sub VIPModulesPD_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Handles Activated event

        If Not FormLoading Then
            DComboUpdate()
            PComboUpdate()
            DrawGrid()
            Draw()
        End If

    End Sub

    ''' <summary>
    ''' Loads block IBUSPD from the working copy into the form fields and sets a square drawing
    ''' window.
    ''' </summary>
    Private Sub ModuleLoad()
        ' Load the display for the pick-up and drop-off form

        ModuleXLength = BlocksDatTmp(IBUSPD, 3)
        ModuleYWidth = BlocksDatTmp(IBUSPD, 4)
        Dim PickIndex = CInt(BlocksDatTmp(IBUSPD, 14))
        Dim DropIndex = CInt(BlocksDatTmp(IBUSPD, 15))
        ' When FormLoading is False, these assignments fire the combo handlers. Those handlers
        ' recompute the points and set ChangesOccurredInThisForm.
        PickCombo.SelectedIndex = PickIndex
        DropCombo.SelectedIndex = DropIndex
        ' Read after the combo indices are set, so the stored coordinates overwrite whatever the
        ' combo handlers just computed.
        PUXValue = BlocksDatTmp(IBUSPD, 5)
        PUYValue = BlocksDatTmp(IBUSPD, 6)
        DUXValue = BlocksDatTmp(IBUSPD, 7)
        DUYValue = BlocksDatTmp(IBUSPD, 8)

        Dim xym As Single
        ' Both axes span 0 to the larger dimension, so the block keeps its shape. For a 40 x 25
        ' block, both run from 0 to 40.
        If ModuleXLength > ModuleYWidth Then
            xym = ModuleXLength
        Else
            xym = ModuleYWidth
        End If
        DrawPD.xMin = 0.0!
        DrawPD.xMax = xym
        DrawPD.yMin = 0.0!
        DrawPD.yMax = xym
        DrawPD.topMargin = 20 ' pixels
        DrawPD.SetMinMaxForPictureBox()

        DrawGrid()
        Draw()
    End Sub

    ''' <summary>
    ''' Writes back only when one of the four coordinates differs from the working copy. The combo
    ''' indices in columns 14 and 15 are stored only in that case.
    ''' </summary>
    Private Sub ModuleSave()
        ' Save data records before proceeding to change data point

        If PUXValue <> BlocksDatTmp(IBUSPD, 5) Or _
            PUYValue <> BlocksDatTmp(IBUSPD, 6) Or _
            DUXValue <> BlocksDatTmp(IBUSPD, 7) Or _
            DUYValue <> BlocksDatTmp(IBUSPD, 8) Then
            BlocksDatTmp(IBUSPD, 5) = PUXValue
            BlocksDatTmp(IBUSPD, 6) = PUYValue
            BlocksDatTmp(IBUSPD, 7) = DUXValue
            BlocksDatTmp(IBUSPD, 8) = DUYValue
            ' Modify the area data to zero because PD change may affect the DIFZ contraint
            BlocksDatTmp(IBUSPD, 16) = 0
            ' Stored so that ModuleLoad can restore the same preset, or Custom Location, when the
            ' block is shown again.
            BlocksDatTmp(IBUSPD, 14) = PickCombo.SelectedIndex
            BlocksDatTmp(IBUSPD, 15) = DropCombo.SelectedIndex
            ProjectSaved = False
            PDHasBeenModified = True
        End If

    End Sub


    ''' <summary>
    ''' Also handles SelectedIndexChanged, so setting SelectedIndex in code marks the form as
    ''' changed.
    ''' </summary>
    Private Sub PickCombo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PickCombo.Click, PickCombo.SelectedIndexChanged, PickCombo.SelectedValueChanged
        ' Handles the Pick up point combobox
        If FormLoading Then Exit Sub
        PComboUpdate()
        ChangesOccurredInThisForm = True
    End Sub

    ''' <summary>
    ''' Sets the pick-up coordinates from the preset chosen in PickCombo. The block size must
    ''' already be loaded, and a non-positive size leaves the values untouched. For a 40 x 25 block,
    ''' Centroid gives (20, 12.5) and Right Side Middle gives (40, 12.5).
    ''' </summary>
    Private Sub PComboUpdate()
        If ReturnFromDataChange Then Exit Sub
        Dim ModuleXLen = ModuleXLength
        Dim ModuleYWid = ModuleYWidth
        If ModuleXLen <= 0 Or ModuleYWid <= 0 Then Exit Sub
        Select Case PickCombo.SelectedIndex
            Case 0 ' Centroid (Default)
                PUXValue = ModuleXLen / 2.0!
                PUYValue = ModuleYWid / 2.0!
            Case 1 ' Lower Left Corner
                PUXValue = 0.0
                PUYValue = 0.0
            Case 2 ' Lower Right Corner
                PUXValue = ModuleXLen
                PUYValue = 0.0
            Case 3 ' Upper Right Corner
                PUXValue = ModuleXLen
                PUYValue = ModuleYWid
            Case 4 ' Upper Left Corner
                PUXValue = 0.0
                PUYValue = ModuleYWid
            Case 5 ' Bottom Side Middle
                PUXValue = ModuleXLen / 2.0!
                PUYValue = 0.0
            Case 6 ' Right Side Middle
                PUXValue = ModuleXLen
                PUYValue = ModuleYWid / 2.0!
            Case 7 ' Top Side Middle
                PUXValue = ModuleXLen / 2.0!
                PUYValue = ModuleYWid
            Case 8 ' Left Side Middle
                PUXValue = 0.0
                PUYValue = ModuleYWid / 2.0!
            ' Custom reloads the saved coordinates from the working copy, where P_MouseUp saves
            ' each dragged position.
            Case 9 ' Custom Location
                PUXValue = BlocksDatTmp(IBUSPD, 5)
                PUYValue = BlocksDatTmp(IBUSPD, 6)
        End Select
        DrawGrid()
        Draw()
    End Sub

    ''' <summary>
    ''' PickComboClicked and DropComboClicked record which of the two combos last received focus.
    ''' </summary>
    Private Sub PickCombo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles PickCombo.GotFocus
        DropComboClicked = False
        PickComboClicked = True
    End Sub

    Private Sub DropCombo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DropCombo.Click, DropCombo.SelectedIndexChanged
        If FormLoading Then Exit Sub
        DComboUpdate()
        ChangesOccurredInThisForm = True
    End Sub
    ''' <summary>
    ''' Mirror of PComboUpdate for the drop-off point. It also returns while FormLoading is True.
    ''' </summary>
    Private Sub DComboUpdate()
        If FormLoading Then Exit Sub
        If ReturnFromDataChange Then Exit Sub
        Dim ModuleXLen = ModuleXLength
        Dim ModuleYWid = ModuleYWidth
        If ModuleXLen <= 0 Or ModuleYWid <= 0 Then Exit Sub
        Select Case DropCombo.SelectedIndex
            Case 0 ' Centroid (Default)
                DUXValue = ModuleXLen / 2.0!
                DUYValue = ModuleYWid / 2.0!
            Case 1 ' Lower Left Corner
                DUXValue = 0.0
                DUYValue = 0.0
            Case 2 ' Lower Right Corner
                DUXValue = ModuleXLen
                DUYValue = 0.0
            Case 3 ' Upper Right Corner
                DUXValue = ModuleXLen
                DUYValue = ModuleYWid
            Case 4 ' Upper Left Corner
                DUXValue = 0.0
                DUYValue = ModuleYWid
            Case 5 ' Bottom Side Middle
                DUXValue = ModuleXLen / 2.0!
                DUYValue = 0.0
            Case 6 ' Right Side Middle
                DUXValue = ModuleXLen
                DUYValue = ModuleYWid / 2.0!
            Case 7 ' Top Side Middle
                DUXValue = ModuleXLen / 2.0!
                DUYValue = ModuleYWid
            Case 8 ' Left Side Middle
                DUXValue = 0.0
                DUYValue = ModuleYWid / 2.0!
            Case 9 ' Custom Location
                DUXValue = BlocksDatTmp(IBUSPD, 7)
                DUYValue = BlocksDatTmp(IBUSPD, 8)
        End Select
        DrawGrid()
        Draw()
    End Sub

    Private Sub DropCombo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles DropCombo.GotFocus
        DropComboClicked = True
        PickComboClicked = False
    End Sub

    ''' <summary>
    ''' Saves the block being left before IBUSPD changes. Otherwise its on-screen values would be
    ''' lost when ModuleLoad overwrites them.
    ''' </summary>
    Private Sub DisplayCombo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayCombo.SelectedIndexChanged

        If FormLoading Then Exit Sub
        If IBUSPD > 0 Then ModuleSave()
        ' The block number is parsed from the combo text, which holds the Str form of the number.
        IBUSPD = CInt(Val(DisplayCombo.Text))
        Call ModuleLoad()
    End Sub

    ''' <summary>
    ''' Widens the shared maxLengthOfModule to cover the main form's current module,
    ''' idCurrentModuleMainForm, not IBUSPD. It then uses that length for a square drawing window.
    ''' </summary>
    Private Sub Fit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Handles the size change for the picture box

        If BlocksDatTmp(idCurrentModuleMainForm, 3) > maxLengthOfModule Then maxLengthOfModule = CInt(BlocksDatTmp(idCurrentModuleMainForm, 3))
        If BlocksDatTmp(idCurrentModuleMainForm, 4) > maxLengthOfModule Then maxLengthOfModule = CInt(BlocksDatTmp(idCurrentModuleMainForm, 4))
        DrawPD.xMin = 0.0!
        DrawPD.xMax = maxLengthOfModule
        DrawPD.yMin = 0.0!
        DrawPD.yMax = maxLengthOfModule
        DrawPD.SetMinMaxForPictureBox()
        DrawGrid()
        Draw()
    End Sub

    Private Sub ButtonNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNext.Click
        ' Handles the Next Button - shows next block data

        ModuleSave()
        Dim Index As Integer = DisplayCombo.SelectedIndex
        ' Indices run from 0 to Nblocks - 1. With Nblocks = 5, index 4 is the last, so Next does
        ' nothing there.
        If Index + 1 >= Nblocks Then Exit Sub
        Index += 1
        ' Setting SelectedIndex fires DisplayCombo_SelectedIndexChanged, which saves and loads the
        ' new block. Its own save finds no differences, because ModuleSave above already ran.
        DisplayCombo.SelectedIndex = Index
        DisplayCombo.Text = Index + 1
    End Sub

    Private Sub ButtonPrev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonPrev.Click
        ' Handles the Prev Button - shows previous block data

        ModuleSave()
        Dim Index As Integer = DisplayCombo.SelectedIndex

        ' Index 0 is block 1, so Prev stops there.
        If Index <= 0 Then Exit Sub
        Index -= 1
        DisplayCombo.SelectedIndex = Index
        DisplayCombo.Text = Index + 1
    End Sub

    ' ******************************************************************************
    ' SubProgram Name: P_MouseDown, P_MouseMove and P_MouseUp event handlers
    ' Purpose:
    '       Interactively establishes the Pick-up and Drop-off Point coordinates of 
    '       a given module.
    ' ******************************************************************************
    '
    Private Sub P_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P.MouseDown
        ' Handles the Mouse Down event - Saves the current mouse coordinates
        NoDraw = True
        PMouseDown = True
        ' Pixel position converted to drawing units. These are the units used for the stored
        ' coordinates and the triangle apexes.
        XMouse0 = DrawPD.XCoord(e.X)
        YMouse0 = DrawPD.YCoord(e.Y)
        XMouseD = XMouse0
        YMouseD = YMouse0
        PickSelected = False
        DropSelected = False
        ' Check whether user clicked on PD icon(s)
        If Math.Abs(XMouseD - XTriPDrawn) < DxTri _
          And (YTriPDrawn - YMouseD) > 0 _
          And (Math.Abs(YTriPDrawn - YMouseD) < 2.0! * DxTri) _
          Then
            PickSelected = True
            ChangesOccurredInThisForm = True
        End If

        ' The drop-off box lies above its apex, matching DrawTriangleD, which draws its base 2 *
        ' DxTri higher.
        If Math.Abs(XMouseD - XTriDDrawn) < DxTri _
          And (YMouseD - YTriDDrawn) > 0 _
          And (Math.Abs(YTriDDrawn - YMouseD) < 2.0! * DxTri) _
          Then
            DropSelected = True
            ChangesOccurredInThisForm = True
        End If
    End Sub

    Private Sub P_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P.MouseMove
        ' Handles the Mouse Move event
        ' Purpose:
        '       If the pointer is within 90% of the picture box area, new coordinates are
        '       displayed interactively.  
        '       The currect pointer coordinates is then saved right away

        LabelSnappedXY.Visible = True
        ' The label shows the snapped position, but during a drag the triangle follows the raw
        ' pointer position. Snapping is applied only in P_MouseUp.
        Dim Xraw, Yraw, Xsnapped, Ysnapped As Single
        Xraw = DrawPD.XCoord(e.X)
        Yraw = DrawPD.YCoord(e.Y)
        Xsnapped = DrawPD.SNAP(Xraw, DrawPD.gridSpacing)
        Ysnapped = DrawPD.SNAP(Yraw, DrawPD.gridSpacing)
        LabelSnappedXY.Text = CStr(Xsnapped) & ", " & CStr(Ysnapped)
        ' Hidden outside 90% of the window. With xMin = 0 and xMax = 40, it shows only for x from
        ' 0 to 36.
        If Xraw > 0.9 * DrawPD.xMax Or Xraw < 0.9 * DrawPD.xMin Or Yraw > 0.9 * DrawPD.yMax Or Yraw < 0.9 * DrawPD.yMin Then LabelSnappedXY.Visible = False

        If PMouseDown Then
            ' Draw skips the triangles while PDIconNotDragged is False, so this handler draws them
            ' itself after the redraw.
            PDIconNotDragged = False
            DrawGrid()
            Draw()
            If PickSelected Then
                ' Dx, Dy, X and Y are class fields. Draw reuses Dx and Dy for the block size on
                ' every call.
                Dx = Xraw - XMouseD
                Dy = Yraw - YMouseD
                P.Invalidate()
                XMouseD = Xraw
                YMouseD = Yraw
                X = DUXValue
                Y = DUYValue
                ' The drop-off triangle is redrawn at its current values, and the pick-up triangle
                ' follows the pointer.
                DrawTriangleD(X, Y, DxTri, Color.Red)
                DrawTriangleP(Xraw, Yraw, DxTri, Color.Green)
            End If
            If DropSelected Then
                Dx = Xraw - XMouseD
                Dy = Yraw - YMouseD
                P.Invalidate()
                XMouseD = Xraw
                YMouseD = Yraw
                X = PUXValue
                Y = PUYValue
                DrawTriangleP(X, Y, DxTri, Color.Green)
                DrawTriangleD(Xraw, Yraw, DxTri, Color.Red)
            End If
            P.Invalidate()

        End If
    End Sub

    Private Sub P_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles P.MouseUp
        ' Handles the Mouse Up event - snaps the dragged pick-up or drop-off point to the grid.

        Dim toolTip1 As New ToolTip()
        PMouseDown = False
        PDIconNotDragged = True
        Dim Xraw, Yraw, Xsnapped, Ysnapped As Single
        Xraw = DrawPD.XCoord(e.X)
        Yraw = DrawPD.YCoord(e.Y)
        Xsnapped = DrawPD.SNAP(Xraw, DrawPD.gridSpacing)
        Ysnapped = DrawPD.SNAP(Yraw, DrawPD.gridSpacing)

        If PickSelected Then
            ' Switched to Custom first. The resulting PComboUpdate reloads the old saved point,
            ' and the next two lines then replace it with the snapped point.
            If PickCombo.SelectedIndex <> 9 Then PickCombo.SelectedIndex = 9
            PUXValue = Xsnapped
            PUYValue = Ysnapped
            ' Selects a preset instead if the snapped point lands exactly on one.
            PComboUpdateConditional()
        End If
        If DropSelected Then
            If DropCombo.SelectedIndex <> 9 Then DropCombo.SelectedIndex = 9
            DUXValue = Xsnapped
            DUYValue = Ysnapped
            DComboUpdateConditional()
        End If
        ' The dragged point goes into the working copy, so a later Custom Location update (a combo
        ' click, Activated) reloads it rather than the point saved before the drag.
        If PickSelected Or DropSelected Then ModuleSave()
        DrawGrid()
        Draw()
    End Sub

    ''' <summary>
    ''' Compares the snapped pick-up point with each preset for the current block size. It uses
    ''' exact Single equality, so only an exact match leaves Custom Location. If several presets
    ''' match, the last one wins. A change of index fires PComboUpdate, which recomputes the same
    ''' point.
    ''' </summary>
    Private Sub PComboUpdateConditional()
        Dim ModuleXLen = ModuleXLength
        Dim ModuleYWid = ModuleYWidth
        If PUXValue = ModuleXLen / 2.0! And PUYValue = ModuleYWid / 2.0! Then PickCombo.SelectedIndex = 0 ' Centroid (default)
        If PUXValue = 0.0 And PUYValue = 0.0 Then PickCombo.SelectedIndex = 1 ' Lower Left Corner
        If PUXValue = ModuleXLen And PUYValue = 0.0 Then PickCombo.SelectedIndex = 2 ' Lower Right Corner
        If PUXValue = ModuleXLen And PUYValue = ModuleYWid Then PickCombo.SelectedIndex = 3 ' Upper Right Corner
        If PUXValue = 0.0 And PUYValue = ModuleYWid Then PickCombo.SelectedIndex = 4 ' Upper Left Corner
        If PUXValue = ModuleXLen / 2.0! And PUYValue = 0.0 Then PickCombo.SelectedIndex = 5 ' Bottom Side Middle
        If PUXValue = ModuleXLen And PUYValue = ModuleYWid / 2.0! Then PickCombo.SelectedIndex = 6 ' Right Side Middle
        If PUXValue = ModuleXLen / 2.0! And PUYValue = ModuleYWid Then PickCombo.SelectedIndex = 7 ' Top Side Middle
        If PUXValue = 0.0 And PUYValue = ModuleYWid / 2.0! Then PickCombo.SelectedIndex = 8 ' Left Side Middle
    End Sub

    ''' <summary>
    ''' Drop-off counterpart of PComboUpdateConditional, with the same exact-equality and last-match
    ''' rules.
    ''' </summary>
    Private Sub DComboUpdateConditional()
        Dim ModuleXLen = ModuleXLength
        Dim ModuleYWid = ModuleYWidth
        If DUXValue = ModuleXLen / 2.0! And DUYValue = ModuleYWid / 2.0! Then DropCombo.SelectedIndex = 0 ' Centroid (default)
        If DUXValue = 0.0 And DUYValue = 0.0 Then DropCombo.SelectedIndex = 1 ' Lower Left Corner
        If DUXValue = ModuleXLen And DUYValue = 0.0 Then DropCombo.SelectedIndex = 2 ' Lower Right Corner
        If DUXValue = ModuleXLen And DUYValue = ModuleYWid Then DropCombo.SelectedIndex = 3 ' Upper Right Corner
        If DUXValue = 0.0 And DUYValue = ModuleYWid Then DropCombo.SelectedIndex = 4 ' Upper Left Corner
        If DUXValue = ModuleXLen / 2.0! And DUYValue = 0.0 Then DropCombo.SelectedIndex = 5 ' Bottom Side Middle
        If DUXValue = ModuleXLen And DUYValue = ModuleYWid / 2.0! Then DropCombo.SelectedIndex = 6 ' Right Side Middle
        If DUXValue = ModuleXLen / 2.0! And DUYValue = ModuleYWid Then DropCombo.SelectedIndex = 7 ' Top Side Middle
        If DUXValue = 0.0 And DUYValue = ModuleYWid / 2.0! Then DropCombo.SelectedIndex = 8 ' Left Side Middle
    End Sub


    Private Sub GridText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridText.TextChanged
        ' Handles Grid Size change
        If FormLoading Then Exit Sub
        ' Val returns 0 for non-numeric text, so the check below ignores it along with any size of
        ' 0.001 or less, and leaves the previous grid in place.
        Dim SnapSizeLocal = CSng(Val(GridText.Text))
        If SnapSizeLocal <= 0.001 Then Exit Sub
        ' Writes the shared SnapIncrement that Load shows in GridText the next time the form
        ' opens.
        SnapIncrement = SnapSizeLocal
        DrawGrid()
        Draw()
    End Sub

    ''' <summary>
    ''' Draws the block outline and, unless a drag is in progress, both triangles and their
    ''' coordinate labels. DrawGrid must run first, because its Refresh repaints P.
    ''' </summary>
    Private Sub Draw()
        ' Draw the given module
        If FormLoading Then Exit Sub
        XminP = DrawPD.xMin
        XmaxP = DrawPD.xMax
        YminP = DrawPD.yMin
        YmaxP = DrawPD.yMax
        Dim Xrange = XmaxP - XminP
        Dim Yrange = YmaxP - YminP

        Dim Text1 As String
        DrawPD.penColor = Color.Black
        DrawPD.lineWidth = 2

        ' The block number for the labels is taken from the displayed combo item, not from IBUSPD.
        I = CInt(Val(DisplayCombo.SelectedItem))
        Dx = ModuleXLength
        Dy = ModuleYWidth

        If Dx <= 0 Or Dy <= 0 Then
            'Invalid data
            Text1 = "Enter valid data for module " & CStr(I)
            DrawPD.Text(Text1, (XmaxP + XminP) / 2.0!, (YmaxP + YminP) / 2.0!)
            Exit Sub
        End If

        ' Module number
        Text1 = "Module " & CStr(I)
        LabelModule.Text = Text1

        ' Draw the module
        DrawPD.Rectangle(0.0!, 0.0!, Dx, Dy)
        DrawPD.lineWidth = 1

        If Yrange <= Xrange Then DxTri = Xrange
        If Yrange > Xrange Then DxTri = Yrange
        ' The triangle half-width is 1/60 of the larger window span. A 40-unit window gives about
        ' 0.667, and P_MouseDown's hit test reuses this value.
        DxTri /= 60.0!

        If PDIconNotDragged Then
            X = PUXValue
            Y = PUYValue
            DrawTriangleP(X, Y, DxTri, Color.Green)
            LabelPickUpXY.Text = "(" & Str(X) & " , " & Str(Y) & ")"
            X = DUXValue
            Y = DUYValue
            DrawTriangleD(X, Y, DxTri, Color.Red)
            LabelDropOffXY.Text = "(" & Str(X) & " , " & Str(Y) & ")"
        End If

    End Sub

    ''' <summary>
    ''' Fills the triangle by drawing 20 nested outlines from the apex, each scaled by J / 20. The
    ''' apex is at (X, Y) and the base is 2 * Dx below it, with half-width Dx.
    ''' </summary>
    Private Sub DrawTriangleP(ByVal X As Single, ByVal Y As Single, ByVal Dx As Single, ByVal Color As Color)
        ' Draw triangle for Pick-up Point at X,Y

        DrawPD.penColor = Color
        ' J is not declared in this method. The same name also serves as the loop variable in
        ' FormClosing and Load.
        For J = 1 To 20
            Dim DxLocal = CSng(J / 20.0 * Dx)
            DrawPD.Line(X, Y, X - DxLocal, Y - 2.0! * DxLocal)
            DrawPD.Line(X - DxLocal, Y - 2.0! * DxLocal, X + DxLocal, Y - 2.0! * DxLocal)
            DrawPD.Line(X + DxLocal, Y - 2.0! * DxLocal, X, Y)
        Next J
        ' The apex is recorded for the hit test in P_MouseDown.
        XTriPDrawn = X
        YTriPDrawn = Y
    End Sub

    ''' <summary>
    ''' Same fill as DrawTriangleP, but the base is 2 * Dx above the apex. A pick-up and a drop-off
    ''' point at the same position therefore do not cover each other.
    ''' </summary>
    Private Sub DrawTriangleD(ByVal X As Single, ByVal Y As Single, ByVal Dx As Single, ByVal Color As Color)
        ' Draw triangle for Drop-off Point at X,Y

        DrawPD.penColor = Color
        For J = 1 To 20
            Dim DxLocal = CSng(J / 20.0 * Dx)
            DrawPD.Line(X, Y, X + DxLocal, Y + 2.0! * DxLocal)
            DrawPD.Line(X + DxLocal, Y + 2.0! * DxLocal, X - DxLocal, Y + 2.0! * DxLocal)
            DrawPD.Line(X - DxLocal, Y + 2.0! * DxLocal, X, Y)
        Next J
        ' The apex is recorded for the drop-off hit test in P_MouseDown.
        XTriDDrawn = X
        YTriDDrawn = Y
    End Sub

    ''' <summary>
    ''' Refresh clears P before the grid is drawn, which is why every caller runs DrawGrid before
    ''' Draw. The spacing is re-read from GridText on each call, and P_MouseMove and P_MouseUp snap
    ''' to it.
    ''' </summary>
    Private Sub DrawGrid()
        ' Draw the Grid
        DrawPD.lineWidth = 1
        DrawPD.penColor = Color.LightPink
        P.Refresh()
        DrawPD.gridSpacing = CSng(Val(GridText.Text))
        DrawPD.DrawGrid()
    End Sub

End Class
