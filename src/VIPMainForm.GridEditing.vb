' Keeps the module table DataGridViewModules, the BlocksDat array and the module drawing in step
' while the user edits modules in input mode. Hovering over a cell sets a banner image and a hint;
' the hint depends on the column and on the row's Hard/Soft, Movable/Anchored and orientation
' values. A typed edit is checked for a number, and then CellValueChanged recomputes a hard
' module's area, copies the row into BlocksDat through TransferDataGridRowToBlocksDat and redraws.
' Dragging an edge of a hard module in PictureBoxModule writes the new length and width back
' through ModifyCell, and those cell writes raise CellValueChanged again, so the grid, the array
' and the drawing share one commit path. The shared CurRow and idCurrentModuleMainForm, and the
' ReturnFromDataChange and ComingFromOtherForm flags, decide which handlers act.
Partial Public Class VIPMainForm
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on every mouse move over the grid and only rewrites the hint label and the banner; it
    ''' never changes cell data.
    ''' </summary>
    Private Sub DataGridViewModules_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewModules.CellMouseMove
        ' With no modules there are no data rows to describe, so nothing is updated.
        If Nblocks = 0 Then Exit Sub
        Dim Row, Col As Integer
        Dim currentCell As DataGridViewCell

        ' Both indices are shifted by one so that the header cells become 0: Row 0 is the
        ' column-header row (RowIndex -1) and Col 0 is the row-header column holding module IDs.
        ' Col N then means grid column N-1. For example, Col 1 describes the type held in column
        ' 0, which is why the checks below read Item(col, Row - 1).
        Row = e.RowIndex + 1
        Col = e.ColumnIndex + 1
        currentCell = DataGridViewModules.CurrentCell

        ' In input mode each Case pairs a column with a banner and a hint that matches what the
        ' row's settings allow. The hints follow the rules that TransferDataGridRowToBlocksDat
        ' applies: hard area comes from length times width, soft length and width come from area,
        ' and coordinates are taken for Anchored rows.
        If RadioButtonInputMode.Checked Then
            Select Case Col
                Case 0
                    PictureBoxBanner.Image = My.Resources.BannerModuleGeometry
                    If Row = 0 Then
                        LabelToolTipDataGrid.Text = "Module ID: Click module ID listed in this column to display and edit a module"
                    Else
                        ' Row is the 1-based module number here, so it compares directly with
                        ' idCurrentModuleMainForm.
                        If idCurrentModuleMainForm <> Row Then
                            LabelToolTipDataGrid.Text = "Module " & Row & ": Click to edit it."
                        Else
                            LabelToolTipDataGrid.Text = "Module: " & Row & _
                            ": has been slected for editing." & _
                            " Click any of the properties to modify"
                        End If
                    End If
                Case 1
                    PictureBoxBanner.Image = My.Resources.BannerHardSoft
                    If Row = 0 Then
                        LabelToolTipDataGrid.Text = "Type: Click cells in this column to toggle between ""Hard"" and ""Soft""."
                    Else
                        If DataGridViewModules.Item(0, Row - 1).Value = "Hard" Then
                            LabelToolTipDataGrid.Text = "Module " & Row & " is Hard." & _
                                " Click this cell to change it to a Soft module." & _
                                " Note: Changing from Hard to Soft results in a module of the same area with variable dimensions."
                        Else
                            LabelToolTipDataGrid.Text = "Module " & Row & " is Soft." & _
                                " Click this cell to change it to a Hard module."
                        End If
                    End If
                Case 2
                    PictureBoxBanner.Image = My.Resources.BannerAnchor
                    If Row = 0 Then
                        LabelToolTipDataGrid.Text = "Mobility: Click cells in this column to toggle between ""Movable"" and ""Anchored"". Anchored modules remain at user-specified locations during optimization."
                    Else
                        ' This hint reads two columns: column 1 for Movable/Anchored and column 0
                        ' for Hard/Soft, because anchoring is offered only to a Movable Hard row.
                        If DataGridViewModules.Item(1, Row - 1).Value = "Movable" Then
                            If DataGridViewModules.Item(0, Row - 1).Value = "Hard" Then
                                LabelToolTipDataGrid.Text = "Module " & Row & " is Movable." & _
                                    " Click this cell to convert it to an ""Anchored"" module."
                            Else
                                LabelToolTipDataGrid.Text = "Module " & Row & " is Movable but Soft." & _
                                " It cannot be converted to ""Anchored""."
                            End If
                        Else
                            LabelToolTipDataGrid.Text = "Module " & Row & " is Anchored." & _
                                " Click this cell to convert it to a ""Movable"" module."
                        End If
                    End If
                Case 3
                    PictureBoxBanner.Image = My.Resources.BannerOrientation
                    If Row = 0 Then
                        LabelToolTipDataGrid.Text = "Orientation: Click cells in this column to toggle the Orientaion of" & _
                            " Hard modules between ""Fixed"" and ""Variable"". "
                    Else
                        ' Variable orientation is offered only when the row is both Movable and
                        ' Hard; every other combination gets the refusal text, whatever column 2
                        ' holds.
                        If DataGridViewModules.Item(1, Row - 1).Value = "Movable" And _
                        DataGridViewModules.Item(0, Row - 1).Value = "Hard" Then
                            If DataGridViewModules.Item(2, Row - 1).Value = "Fixed" Then
                                LabelToolTipDataGrid.Text = "Module " & Row & " is of ""Fixed"" orientation." & _
                                " Click this cell to convert its orientation to ""Variable"" to allow it to rotate by 90 degrees during optimization."
                            Else
                                LabelToolTipDataGrid.Text = "Module " & Row & " has ""Variable"" orientaion." & _
                                " Click this cell to convert its orientation to ""Fixed"" so it is not allowed to rotate during optimization."
                            End If
                        Else
                            LabelToolTipDataGrid.Text = "Module " & Row & " cannot be converted to ""Variable"" orientation." & _
                                " Only Hard modules that are Movable may have variable orientation."
                        End If
                    End If
                Case 4
                    PictureBoxBanner.Image = My.Resources.BannerModuleGeometry
                    If Row = 0 Then
                        LabelToolTipDataGrid.Text = "Area: Click cells in this column to edit areas of Soft modules." & _
                            " Areas of Hard modules are based on user-specified Length and Width of modules."
                    Else
                        If DataGridViewModules.Item(0, Row - 1).Value = "Hard" Then
                            LabelToolTipDataGrid.Text = "Area of a hard module is based on user-specified Length and Width of" & _
                                " the module. It cannot be modified by the user."
                        Else
                            LabelToolTipDataGrid.Text = "Click this cell and type in the desired area of Module " & Row & "."
                        End If
                    End If
                Case 5
                    PictureBoxBanner.Image = My.Resources.BannerModuleGeometry
                    If Row = 0 Then
                        LabelToolTipDataGrid.Text = "Length: Length of a Hard module may be modified by the user. Length of a Soft module is based on the optimal aspect ratio determiend by RALBEVO."
                    Else
                        If DataGridViewModules.Item(0, Row - 1).Value = "Soft" Then
                            LabelToolTipDataGrid.Text = "Length of a Soft module is based on the optimal aspect ratio determiend by RALBEVO and cannot be specified by the user."
                        Else
                            LabelToolTipDataGrid.Text = "Click this cell to specify the desired Length of Module " & Row & "."
                        End If
                    End If
                Case 6
                    PictureBoxBanner.Image = My.Resources.BannerModuleGeometry
                    If Row = 0 Then
                        LabelToolTipDataGrid.Text = "Width: Width of a Hard module may be modified by the user. Width of a Soft module is based on the optimal aspect ratio determiend by RALBEVO."
                    Else
                        If DataGridViewModules.Item(0, Row - 1).Value = "Soft" Then
                            LabelToolTipDataGrid.Text = "Width of a Soft module is based on the optimal aspect ratio determiend by RALBEVO and cannot be specified by the user."
                        Else
                            LabelToolTipDataGrid.Text = "Click this cell to specify the desired Width of Module " & Row & "."
                        End If
                    End If
                Case 7
                    PictureBoxBanner.Image = My.Resources.BannerModuleGeometry
                    If Row = 0 Then
                        LabelToolTipDataGrid.Text = "X-LLC: X-coordinate of the LLC (Lower Left Corner) of Anchored modules are to be specified by the user."
                    Else
                        If DataGridViewModules.Item(1, Row - 1).Value = "Anchored" Then
                            LabelToolTipDataGrid.Text = "Click this cell to type in the X-coordinate of the LLC" & _
                                                    " of Module " & Row & "."
                        Else
                            LabelToolTipDataGrid.Text = "X-coordinate of the LLC of this module will" & _
                                                    " be determined by VIP-RALBEVO."
                        End If
                    End If
                Case 8
                    PictureBoxBanner.Image = My.Resources.BannerModuleGeometry
                    If Row = 0 Then
                        LabelToolTipDataGrid.Text = "Y-LLC: Y-coordinate of the LLC (Lower Left Corner) of Anchored modules are to be specified by the user."
                    Else
                        If DataGridViewModules.Item(1, Row - 1).Value = "Anchored" Then
                            LabelToolTipDataGrid.Text = "Click this cell to type in the Y-coordinate of the LLC" & _
                                                " of Module " & Row & "."
                        Else
                            LabelToolTipDataGrid.Text = "Y-coordinate of the LLC of this module will" & _
                                                    " be determined by VIP-RALBEVO."
                        End If
                    End If
                Case 9
                    ' The aspect-ratio columns show the stored default banner instead of a
                    ' resource image.
                    PictureBoxBanner.Image = PictureBoxStoreVIPBanner.Image
                    If Row = 0 Then
                        LabelToolTipDataGrid.Text = "AR-LB: Lower Bound on the aspect ratios of Soft modules are to be specified by the user."
                    Else
                        If DataGridViewModules.Item(0, Row - 1).Value = "Soft" Then
                            LabelToolTipDataGrid.Text = "Click this cell to type in the desired value" & _
                                " of the lower bound on the aspect ratio of Module " & Row & "."
                        Else
                            LabelToolTipDataGrid.Text = "Aspect ratio is the ratio of user-specified width (along y) and length (along x). For Hard modules, AR-LB = AR-UB."
                        End If
                    End If
                Case 10
                    PictureBoxBanner.Image = PictureBoxStoreVIPBanner.Image
                    If Row = 0 Then
                        LabelToolTipDataGrid.Text = "AR-UB: Upper Bound on the aspect ratios of Soft modules are to be specified by the user."
                    Else
                        If DataGridViewModules.Item(0, Row - 1).Value = "Soft" Then
                            LabelToolTipDataGrid.Text = "Click this cell to type in the desired value" & _
                            " of the upper bound on the aspect ratio of Module " & Row & "."
                        Else
                            LabelToolTipDataGrid.Text = "Aspect ratio is the ratio of user-specified width (along y) and length (along x). For Hard modules, AR-LB = AR-UB."
                        End If

                    End If
                Case 11
                    PictureBoxBanner.Image = PictureBoxStoreVIPBanner.Image
                    If Row = 0 Then
                        LabelToolTipDataGrid.Text = "AR-Set: The user may specify a set of discrete aspect ratios for Soft modules. ID = 0, means the module has no Discrete Aspect Ratio Set."
                    Else
                        If DataGridViewModules.Item(0, Row - 1).Value = "Soft" Then
                            LabelToolTipDataGrid.Text = "Left-click or right-click this cell to specify " & _
                            "the Discrete Aspect Ratio set ID for Module " & Row & "."
                        Else
                            LabelToolTipDataGrid.Text = "Discrete Aspect Ratio set ID does not apply to Hard Modules."
                        End If
                    End If
            End Select

        Else
            ' In output mode the grid holds the optimized layout, so every cell gets the same hint
            ' and only the banner changes with the column. Col 0 has no Case here, so hovering
            ' over the row header leaves the previous banner in place.
            LabelToolTipDataGrid.Text = "Output Mode: All the data displayed in the above table is for the optimized layout."

            Select Case Col
                Case 1
                    PictureBoxBanner.Image = My.Resources.BannerModuleGeometry
                Case 2
                    PictureBoxBanner.Image = My.Resources.BannerHardSoft
                Case 3
                    PictureBoxBanner.Image = My.Resources.BannerAnchor
                Case 4
                    PictureBoxBanner.Image = My.Resources.BannerOrientation
                Case 5
                    PictureBoxBanner.Image = My.Resources.BannerModuleGeometry
                Case 6
                    PictureBoxBanner.Image = My.Resources.BannerModuleGeometry
                Case 7
                    PictureBoxBanner.Image = My.Resources.BannerModuleGeometry
                Case 8
                    PictureBoxBanner.Image = My.Resources.BannerModuleGeometry
                Case 9
                    PictureBoxBanner.Image = My.Resources.BannerModuleGeometry
                Case 10
                    PictureBoxBanner.Image = PictureBoxStoreVIPBanner.Image
                Case 11
                    PictureBoxBanner.Image = PictureBoxStoreVIPBanner.Image
                Case 12
                    PictureBoxBanner.Image = PictureBoxStoreVIPBanner.Image
            End Select

        End If
    End Sub

    ''' <summary>
    ''' Checks typed values before they are committed. Columns 0 to 3 (type, mobility, orientation
    ''' and area) pass without the numeric test. Columns 4 and above are tested only while the cell
    ''' is in edit mode, which is when EditingControl holds the typed text.
    ''' </summary>
    Private Sub DataGridViewModules_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles DataGridViewModules.CellValidating
        ' While ReturnFromDataChange is set, no validation is done.
        If ReturnFromDataChange Then Exit Sub
        Dim MC As DataGridViewCell
        Dim EC As System.Windows.Forms.Control
        MC = DataGridViewModules.Item(e.ColumnIndex, e.RowIndex)
        EC = DataGridViewModules.EditingControl

        If e.ColumnIndex < 4 Then Exit Sub
        If MC.IsInEditMode = True Then
            ' A non-numeric edit is refused and cancelled, so the cell comes back to the value
            ' held in BlocksDat for module e.RowIndex + 1.
            If ValidateNumeric(EC.Text) = False Then
                e.Cancel = True
                DataGridViewModules.CancelEdit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Commits a finished cell edit: it recomputes a hard module's area, copies the row into
    ''' BlocksDat, refreshes the flow matrix column and redraws. The area write and the transfer
    ''' both target the shared CurRow rather than e.RowIndex, so CurRow must already name the edited
    ''' row.
    ''' </summary>
    Private Sub DataGridViewModules_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewModules.CellValueChanged
        ' Output mode shows optimized data, which must not flow back into BlocksDat. While
        ' ComingFromOtherForm or ReturnFromDataChange is set, cell writes are not committed, so
        ' code can fill the grid without each write running the whole commit path.
        If RadioButtonOutputMode.Checked Then Exit Sub
        If ComingFromOtherForm Then Exit Sub
        If ReturnFromDataChange Then Exit Sub
        ' Edits are ignored until DataGridViewFlows has a row for every module.
        If DataGridViewFlows.RowCount < Nblocks Then Exit Sub
        If Nblocks = 0 Then Exit Sub
        Dim xxx As Single
        Dim yyy As Single
        Dim aaa As Single


        ' For a Hard module, editing length (column 4) or width (column 5) rewrites the area in
        ' column 3. For example, 2.5 and 4 give 10, which Str writes as " 10". That write raises
        ' CellValueChanged again; column 3 is neither 4 nor 5, so the nested call only repeats the
        ' transfer and the redraw.
        If DataGridViewModules.Item(0, e.RowIndex).Value = "Hard" Then
            If e.RowIndex >= 0 Then
                If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Then
                    xxx = Val(DataGridViewModules.Item(4, e.RowIndex).Value)
                    yyy = Val(DataGridViewModules.Item(5, e.RowIndex).Value)
                    aaa = xxx * yyy
                    ModifyCell(3, CurRow, Str(Math.Round(aaa, 3)))
                End If
            End If
        End If
        'Notice e.Row winds up in a zero-based array. In BlocksDat we have
        'the modules running 1 to Nblocks
        TransferDataGridRowToBlocksDat(CurRow + 1)
        'For this one module TransferDataGridRowToBlocksDat, LoadFlowMatrixColumn
        'and DrawModule. Note if we TransferDataGridToBlocksDat (without row parameter)
        'that calls TransferDataGridRowToBlocksDat for all rows (modules).
        LoadFlowMatrixColumn()

        Draw.DrawGrid()
        DrawModule()

        ' This is one of the five flags checked by buttonOptimalDisplay_Click, so any committed
        ' edit blocks analysis until a new optimal layout exists.
        ModuleHasBeenModified = True
    End Sub

    Public Sub TransferDataGridToBlocksDat()
        If RadioButtonOutputMode.Checked Then Exit Sub

        Title = ProjectTitleText.Text

        For I = 1 To Nblocks
            TransferDataGridRowToBlocksDat(I)
        Next
    End Sub

    Public Sub TransferDataGridRowToBlocksDat(ByVal I As Integer)
        Dim VTemp(17) As Single
        Dim K As Integer = 4
        Dim Val2 As String

        If RadioButtonOutputMode.Checked Then Exit Sub

        DataRowModified = False
        For J = 0 To 17 'Store old values to determine if the module was modified to toggle modified status
            VTemp(J) = BlocksDat(I, J)
        Next

        ' Slot 0 keeps the module number and is left out of the change test below.
        BlocksDat(I, 0) = I

        ' Grid columns 4 and 5 (length and width) go to slots 3 and 4; a cell that is not numeric
        ' stores 0 instead of failing.
        For K = 3 To 4
            Val2 = DataGridViewModules.Item(K + 1, I - 1).Value
            If IsNumeric(Val2) = True Then
                BlocksDat(I, K) = Val(Val2)
            Else
                BlocksDat(I, K) = 0
            End If

        Next
        ' Grid columns 6 and 7 (X-LLC and Y-LLC) go to slots 1 and 2, with the same numeric check.
        For K = 1 To 2
            Val2 = DataGridViewModules.Item(K + 5, I - 1).Value
            If IsNumeric(Val2) = True Then
                BlocksDat(I, K) = Val(Val2)
            Else
                BlocksDat(I, K) = 0
            End If
        Next

        ' The aspect-ratio values go through Val alone, which yields 0 for text that does not
        ' start with a number.
        BlocksDat(I, 10) = Val(DataGridViewModules.Item(8, I - 1).Value) 'ARLB
        BlocksDat(I, 11) = Val(DataGridViewModules.Item(9, I - 1).Value) 'ARUB
        BlocksDat(I, 12) = Val(DataGridViewModules.Item(10, I - 1).Value) 'ARSet
        ' Slot 13 holds orientation as a flag: 1 for Variable and 0 for anything else.
        If DataGridViewModules.Item(2, I - 1).Value = "Variable" Then
            BlocksDat(I, 13) = 1
        Else
            BlocksDat(I, 13) = 0
        End If

        ' Hard: slot 16 is 0 and the area is length times width, so 3 by 5 gives 15. Soft: slot 16
        ' is 1, the area comes from grid column 3, and length and width both become its square
        ' root. For example, area 16 gives a 4 by 4 square.
        If DataGridViewModules.Item(0, I - 1).Value = "Hard" Then
            BlocksDat(I, 16) = 0
            BlocksDat(I, 9) = BlocksDat(I, 3) * BlocksDat(I, 4)
        Else
            BlocksDat(I, 16) = 1
            BlocksDat(I, 9) = Val(DataGridViewModules.Item(3, I - 1).Value)
            BlocksDat(I, 3) = Math.Sqrt(BlocksDat(I, 9))
            BlocksDat(I, 4) = Math.Sqrt(BlocksDat(I, 9))
        End If

        ' Slot 17 is 0 for Movable. For Anchored, a value of 1 or more already in the slot is kept
        ' and anything lower becomes 1, so the slot is at least 1 for every anchored module.
        If DataGridViewModules.Item(1, I - 1).Value = "Movable" Then
            BlocksDat(I, 17) = 0
        Else
            If BlocksDat(I, 17) < 1 Then
                BlocksDat(I, 17) = 1
            End If
        End If

        ' Slot 0 is skipped. Slots this method never writes (5 to 8, 14 and 15) still equal their
        ' snapshot. The first difference above TolForOverlap sets the flag and stops the scan.
        For J = 1 To 17
            If Math.Abs(VTemp(J) - BlocksDat(I, J)) > TolForOverlap Then
                DataRowModified = True
                Exit For
            End If

        Next

    End Sub

    ''' <summary>
    ''' Starts a drag on the current module's drawing. Soft modules are skipped because their length
    ''' and width are derived from area.
    ''' </summary>
    Private Sub PictureBoxModule_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxModule.MouseDown
        If Nblocks <= 0 Then Exit Sub
        ' idCurrentModuleMainForm is 1-based and CurRow is a 0-based grid row, so a value of 0 (no
        ' module chosen) gives -1 and the method ends here.
        CurRow = idCurrentModuleMainForm - 1
        If CurRow < 0 Then Exit Sub
        If DataGridViewModules.Item(0, CurRow).Value = "Soft" Then Exit Sub

        ' PmouseDown marks a drag in progress; MouseUp ignores any release that comes without it.
        PmouseDown = True
        XMouse0 = Draw.XCoord(e.X)
        YMouse0 = Draw.YCoord(e.Y)
        X2 = x
        Y2 = y

        ' XMd and YMd start at the row's current length and width; MouseUp snaps whatever values
        ' they hold at release and writes them back.
        XMd = Val(DataGridViewModules.Item(4, CurRow).Value)
        YMd = Val(DataGridViewModules.Item(5, CurRow).Value)

    End Sub

    ''' <summary>
    ''' Ends a drag. The cursor shape at release decides which dimension changed, and the snapped
    ''' values go into the grid. Area and both aspect-ratio bounds are then recomputed before the
    ''' row is copied to BlocksDat and redrawn.
    ''' </summary>
    Private Sub PictureBoxModule_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBoxModule.MouseUp
        'Notice e.Row winds up in a zero-based array. In BlocksDat we have
        'the modules running 1 to Nblocks
        CurRow = idCurrentModuleMainForm - 1
        If Nblocks <= 0 Or CurRow < 0 Then Exit Sub

        CurCol = DataGridViewModules.CurrentCell.ColumnIndex
        Dim CurrentCell As DataGridViewCell = DataGridViewModules.CurrentCell

        If DataGridViewModules.Item(0, CurRow).Value = "Soft" Then Exit Sub

        ' PmouseDown is cleared before the work, so a second release without a new press does
        ' nothing.
        If PmouseDown = False Then Exit Sub

        PmouseDown = False

        Dim xxa As Single
        Dim yya As Single

        With PictureBoxModule
            ' SizeNS changes only width (column 5), SizeWE changes only length (column 4), and
            ' SizeNESW changes both. Any other cursor leaves the dimensions as they are, and only
            ' the derived columns below are refreshed.
            Select Case .Cursor
                Case System.Windows.Forms.Cursors.SizeNS
                    YMd = SNAP(YMd)
                    ' After SNAP, a value below SnapIncrement is raised to it, so a drag can never
                    ' shrink a side to zero.
                    If YMd < SnapIncrement Then YMd = SnapIncrement
                    ModifyCell(5, CurRow, Str(YMd))
                Case System.Windows.Forms.Cursors.SizeWE
                    XMd = SNAP(XMd)
                    If XMd < SnapIncrement Then XMd = SnapIncrement
                    ModifyCell(4, CurRow, Str(XMd))
                    Draw.DrawGrid()
                    NoDraw = False
                    NoDraw = True
                Case System.Windows.Forms.Cursors.SizeNESW
                    XMd = SNAP(XMd)
                    YMd = SNAP(YMd)
                    If XMd < SnapIncrement Then XMd = SnapIncrement
                    If YMd < SnapIncrement Then YMd = SnapIncrement
                    ModifyCell(4, CurRow, Str(XMd))
                    ModifyCell(5, CurRow, Str(YMd))
            End Select
        End With

        ' Length and width are read back from the grid, so the derived values use what was
        ' actually stored, whichever case ran.
        xxa = Val(DataGridViewModules.Item(4, CurRow).Value)
        yya = Val(DataGridViewModules.Item(5, CurRow).Value)

        ' Area is length times width, and both aspect-ratio bounds get length divided by width.
        ' For example, 6 by 4 gives an area of 24 and 1.5 for both bounds. Each ModifyCell raises
        ' CellValueChanged, which uses the CurRow set above.
        ModifyCell(3, CurRow, Str(Math.Round(xxa * yya, 3)))
        ModifyCell(8, CurRow, Str(Math.Round(xxa / yya, 3)))
        ModifyCell(9, CurRow, Str(Math.Round(xxa / yya, 3)))

        ' idCurrentModuleMainForm is the 1-based module number for row CurRow.
        TransferDataGridRowToBlocksDat(idCurrentModuleMainForm)
        Draw.DrawGrid()
        ' NoDraw is cleared only for the DrawModule call and is set again afterwards.
        NoDraw = False

        DrawModule()

        NoDraw = True

        PictureBoxModule.Cursor = System.Windows.Forms.Cursors.Cross
        ' DataRowModified comes from the most recent row transfer; when it is set,
        ' ProjectStatusReset runs.
        If DataRowModified = True Then ProjectStatusReset()
    End Sub

    ''' <summary>
    ''' Writes NewValue into column ItemID of 0-based row RowID. Setting Value on a DataGridView
    ''' cell raises CellValueChanged, so a write made here goes through the same commit path as a
    ''' typed edit unless a guard flag is set.
    ''' </summary>
    Public Sub ModifyCell(ByVal ItemID As Integer, ByVal RowID As Integer, _
    ByVal NewValue As String)

        Dim DC As DataGridViewCell
        DC = DataGridViewModules.Item(ItemID, RowID)
        DC.Value = NewValue
    End Sub

    ''' <summary>
    ''' Fires only while the pointer is over the form itself rather than over a child control, and
    ''' it puts back the default banner after the grid hover handler has changed it.
    ''' </summary>
    Private Sub MainForm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If Nblocks > 0 Then
            labelToolTipPictureBox.Text = "To re-size, move mouse pointer to right/top edge."
        End If

        PictureBoxBanner.Image = PictureBoxStoreVIPBanner.Image

    End Sub

    ''' <summary>
    ''' Opens the optimized-layout view in Panel2 of VIPSplitContainer.SplitContainer1.
    ''' </summary>
    Private Sub buttonOptimalDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        VIPSplitContainer.CloseAllExceptMainForm()
        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelAnalyze.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelAnalyze.ForeColor = Color.Yellow

        ' Any of the five modified flags means the stored optimal layout no longer matches the
        ' problem, so analysis is refused.
        If PDHasBeenModified = True Or _
        MatrixHasBeenModified = True Or _
        AnchorHasBeenModified = True Or _
        ModuleHasBeenModified = True Or _
        BoundaryHasBeenModified = True Then
            MsgBox("To analyse, first obtain an optimal layout for the modified problem.")
            Exit Sub
        End If

        LoadOptimalLayout()
        ' Anything other than PLOT in PlotFileHeader after LoadOptimalLayout ends the display;
        ' FileClose with no arguments closes every file opened with FileOpen.
        If PlotFileHeader <> "PLOT" Then
            MsgBox("Unable to plot. Optimized layout not found.")
            FileClose()
            Exit Sub
        End If


        ' The labels are reset and highlighted again after loading, before the child form appears.
        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelAnalyze.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelAnalyze.ForeColor = Color.Yellow
        Dim VIPOptimalOutputChildForm As New VIPOptimalOutput
        ' A Form needs TopLevel = False before it can be parented inside another control; docked
        ' and maximized, it then fills Panel2.
        VIPOptimalOutputChildForm.TopLevel = False
        VIPOptimalOutputChildForm.Dock = DockStyle.Fill

        VIPOptimalOutputChildForm.Parent = VIPSplitContainer.SplitContainer1.Panel2
        VIPOptimalOutputChildForm.WindowState = FormWindowState.Maximized

        VIPOptimalOutputChildForm.Show()
    End Sub

End Class
