Imports System.IO

Partial Public Class VIPMainForm
    Inherits System.Windows.Forms.Form

#Region "Global Variable ====================================================================================="
#End Region

#Region "Open Project File - Format VIP 11.2.5.17 ======================================================================="
    Public Sub OpenVIPFile120517()

        Dim ABlock, AnObs As Integer
        Dim iref, jref As Single
        Dim i, j, m As Integer
        Dim AFile As String
        Dim c As Integer
        Dim FileDes As Integer
        Dim maxLx, maxLy, maxL As Single

        ToolStripProgressBar1.Value = 0
        buttonDelete.Enabled = True
        FileStatus = Dir(FileInVIP, FileAttribute.Directory)

        ' An empty or missing path stops here, before StartProject, so the current project is left
        ' as it is.
        If Trim(FileInVIP) = "" Or FileIO.FileSystem.FileExists(FileInVIP) = False Then
            MsgBox("Input data file: " & FileInVIP & " not found.")
            FileOpenError = True
            Exit Sub
        Else
            FileOpenError = False
        End If

        StartProject()
        ToolStripProgressBar1.Value += 2

        PictureBoxModule.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor

        'Read the Project Data File
        Dim streamIn As New FileStream(FileInVIP, FileMode.Open)
        Dim reader As New BinaryReader(streamIn)

        ABlock = 0
        AFile = ""
        SetFileName(".PLT", FileInVIP, AFile)

        ToolStripProgressBar1.Value += 2
        DefaultGlobalValues()
        ToolStripProgressBar1.Value += 2


        ToolStripProgressBar1.Value += 15

        'Data file current version 120517
        Dim iVersion As Integer
        Const Iver As Integer = 120517
        iVersion = reader.ReadInt32

        ' Any other format stamp is handed to OpenVIPFile. The stream is closed first so that
        ' routine can open the same file again.
        If iVersion <> Iver Then
            streamIn.Close()
            OpenVIPFile()
            Exit Sub
        End If

        Title = reader.ReadString 'Title
        Nblocks = reader.ReadInt32  'Number of Modules

        'Negative Nblock is assigned if there are modules obstructed by a padding and this option is selected
        '===================================================================================================
        If Nblocks < 0 Then
            ' The padding records near the end of the file are read only when this flag is set.
            PaddingPresent = True
            Nblocks = -Nblocks
        End If

        ToolStripProgressBar1.Value += 2

        CreateModulesGridRows()
        ' Every array indexed 1..Nblocks below is checked here, before any loop writes to it, so a
        ' bad count stops input instead of overrunning an array.
        If Not (CountFits(Nblocks, BlocksDat, 0) AndAlso CountFits(Nblocks, ForbiddenAreaModules, 0) AndAlso _
                CountFits(Nblocks, MatrixFlow, 0) AndAlso CountFits(Nblocks, MatrixFlow, 1) AndAlso _
                CountFits(Nblocks, MatrixUnit, 0) AndAlso CountFits(Nblocks, MatrixUnit, 1) AndAlso _
                CountFits(Nblocks, MatrixCost, 0) AndAlso CountFits(Nblocks, MatrixCost, 1)) Then
            AbortProjectInput(reader)
            Exit Sub
        End If
        ToolStripProgressBar1.Value += 2

        RalbeVoIOBJ = reader.ReadInt32  'Objective "Function" in the modidfied optimization statement
        ' Only values 1 to 3 change DistanceNorm. Any other value keeps the previous selection.
        If RalbeVoIOBJ = 1 Then VIPSplitContainer.DistanceNorm.SelectedIndex = 0
        If RalbeVoIOBJ = 2 Then VIPSplitContainer.DistanceNorm.SelectedIndex = 1
        If RalbeVoIOBJ = 3 Then VIPSplitContainer.DistanceNorm.SelectedIndex = 2
        ToolStripProgressBar1.Value += 2


        RalbeVoOrder = reader.ReadInt32  'Order in Ralbevo

        Dim ic, ika As Integer
        'To keep max seed size in combo box just in case the collapsedmodules, obtained during optimaztion and reprsenting a lot
        'modules are written directly in the file and referred in the pop-up report
        If VIPSplitContainer.ComboBoxSeed.Items.Count < 2 * Nblocks + 1 Then
            For ic = VIPSplitContainer.ComboBoxSeed.Items.Count To (2 * Nblocks + 1)
                VIPSplitContainer.ComboBoxSeed.Items.Add(ic)
            Next ic
        End If
        If VIPSplitContainer.ComboBoxSeed.Items.Count > 2 * Nblocks + 1 Then
            For ic = VIPSplitContainer.ComboBoxSeed.Items.Count To (2 * Nblocks + 1) Step -1
                VIPSplitContainer.ComboBoxSeed.Items.Remove(ic)
            Next ic
        End If
        ' Item values equal their indices, so RalbeVoOrder picks seed size RalbeVoOrder. It must
        ' be below the item count, or setting SelectedIndex throws.
        VIPSplitContainer.ComboBoxSeed.SelectedIndex = RalbeVoOrder


        RalbeVoWeight = reader.ReadSingle 'Weight
        RalbeVoEnclosure = reader.ReadSingle 'Enclosure of Topology
        RalbeVoFunction = reader.ReadInt32  'Objective Function Type

        ToolStripProgressBar1.Value += 2

        If RalbeVoWeight = 0 Then
            VIPSplitContainer.ComboBoxCostType.SelectedIndex = 0
            VIPSplitContainer.TextWeight.Text = "0"
        Else
            VIPSplitContainer.ComboBoxCostType.SelectedIndex = 1
            VIPSplitContainer.TextWeight.Text = RalbeVoWeight
        End If

        maxLengthOfModule = 0
        NumberOfAnchoredModules = 0
        ' Each module record is 18 singles: columns 0 to 16 here and column 17 read separately
        ' below.
        For i = 1 To Nblocks         'CMS,CMX,CMY,FMS,FMX,FMY,AMS,AMX,AMY,XM,YM,AL,AM,TM,TL,SM,FOB,IROT
            For j = 0 To 16             'j = 0 is now X-Center coordinate of the block
                BlocksDat(i, j) = reader.ReadSingle
            Next j

            'Aspect Ratio Boundaries are the same and Block is SOFT
            If BlocksDat(i, 16) = 1 And BlocksDat(i, 10) = BlocksDat(i, 11) Then
                MsgBox("Error: For Soft Module " & Str(i) & ":" & vbLf & _
                       "Lower and upper bounds on the aspect ratio are the same." & vbLf & _
                       "Input from " & FileInVIP & " aborted.")
                DefaultSetAlready = 1111
                NewProject = False
                FileOpenError = True
                FileClose(1)
                reader.Close()

                PictureBoxModule.Cursor = Cursors.SizeAll
                Me.Cursor = Cursors.Default
                ProjectSaved = False

                Exit Sub
            End If

            BlocksDat(i, 17) = reader.ReadSingle  'not scaled to dimensionless units yet - (BlocksDat(i,17) and BlocksDat(i,j++1) contain the point (x,y) coordinates AND flag 10 for the module inadmissiblee placement module
            ' A stored value above 10 carries the forbidden-area flag plus 10. For example, 13
            ' becomes 3 and the module is marked in ForbiddenAreaModules.
            If BlocksDat(i, 17) > 10 Then
                BlocksDat(i, 17) = BlocksDat(i, 17) - 10
                ForbiddenAreaModules(i) = 1
            End If
            ' Counted here, as StartProject ran before the modules were read.
            If BlocksDat(i, 17) > 0 Then NumberOfAnchoredModules += 1

            XYCenDIM1(i)


            'Analize Modules' dimensions to evaluate the Max Length for setting the image and the scale for drawing
            '======================================================================================================
            If BlocksDat(i, 16) = 0 Then   'Hard Module
                ' Columns 3 and 4 are the fixed side lengths of a hard module.
                If BlocksDat(i, 3) > maxLengthOfModule Then maxLengthOfModule = BlocksDat(i, 3)
                If BlocksDat(i, 4) > maxLengthOfModule Then maxLengthOfModule = BlocksDat(i, 4)
            Else
                ' The longest side of a soft module occurs at one of the aspect-ratio bounds, so
                ' both bounds are tried. For example, area 100 with ratio 4 gives sides 5 and 20,
                ' so 20 becomes the candidate.
                maxLx = Math.Sqrt(BlocksDat(i, 9) / BlocksDat(i, 10))
                maxLy = BlocksDat(i, 9) / maxLx
                If Math.Max(maxLx, maxLy) > maxLengthOfModule Then maxLengthOfModule = Math.Max(maxLx, maxLy)
                maxLx = Math.Sqrt(BlocksDat(i, 9) / BlocksDat(i, 11))
                maxLy = BlocksDat(i, 9) / maxLx
                If Math.Max(maxLx, maxLy) > maxLengthOfModule Then maxLengthOfModule = Math.Max(maxLx, maxLy)
            End If
        Next i
        LabelNoDataToDisplay.Visible = False

        ToolStripProgressBar1.Value += 15

        ConSym = reader.ReadBoolean

        For i = 1 To Nblocks
            For j = 1 To Nblocks
                MatrixFlow(i, j) = reader.ReadSingle
            Next j
        Next i
        If i = 9999 Then Exit Sub

        For i = 1 To Nblocks
            For j = 1 To Nblocks
                MatrixUnit(i, j) = reader.ReadSingle  'Unit Cost Matrix
                ' The cost matrix is not stored in the file. It is always flow times unit cost,
                ' for example 5 × 2 = 10, so the flow matrix must be read first.
                MatrixCost(i, j) = MatrixFlow(i, j) * MatrixUnit(i, j)  'Material Handling Cost - product of Matrix Flow and the cost of material movement per unit of length
            Next j
        Next i

        ToolStripProgressBar1.Value += 5

        RalbeVoNBounds = reader.ReadInt32 'Number of RalbeVo Lower and Upper Boundaries
        If Not (CountFits(RalbeVoNBounds, RalbeVoBoundPair, 0) AndAlso CountFits(RalbeVoNBounds, RalbeVoBoundValue, 0)) Then
            AbortProjectInput(reader)
            Exit Sub
        End If

        For j = 1 To RalbeVoNBounds   'RalbeVo Boundaries
            RalbeVoBoundPair(j, 1) = reader.ReadInt32
            RalbeVoBoundPair(j, 2) = reader.ReadInt32
            RalbeVoBoundValue(j) = reader.ReadSingle
        Next j

        ToolStripProgressBar1.Value += 2

        NDiscreteSets = reader.ReadInt32    'Number of Discrete Sets of Aspect Ratios
        If Not (CountFits(NDiscreteSets, NDiscI, 0) AndAlso CountFits(NDiscreteSets, Discrete, 0)) Then
            AbortProjectInput(reader)
            Exit Sub
        End If
        For i = 1 To NDiscreteSets       'Existing Discrete Sets of Aspect Ratios
            NDiscI(i) = reader.ReadInt32    'Number of aspect ratios in ith Set
            ' The element count of each set is checked against the second dimension of Discrete.
            If Not CountFits(NDiscI(i), Discrete, 1) Then
                AbortProjectInput(reader)
                Exit Sub
            End If
            ' The last ratio of each set is read separately. A set with a count of 0 still uses up
            ' one value, and that value is stored at index 0.
            For j = 1 To NDiscI(i) - 1         'ordered Aspect Ratios in the ith set
                Discrete(i, j) = reader.ReadSingle
            Next j
            Discrete(i, NDiscI(i)) = reader.ReadSingle   'Naxij  Maximum Possible Set Aspect ratio
        Next i

        ToolStripProgressBar1.Value += 5

        NColumnsExisting = reader.ReadInt32    'Current existing number of Columns in the layout
        RalbeVoPointX = reader.ReadSingle 'RalbeVoCoordinateX
        RalbeVoPointY = reader.ReadSingle 'RalbeVoCoordinateY
        FileOpenError = False


        PictureBoxModule.Cursor = Cursors.SizeAll
        Me.Cursor = Cursors.Default


        'Read Padding status and dimensions
        If PaddingPresent = True Then
            For i = 1 To Nblocks
                ' Each record is an index followed by four singles. Index 0 ends the list after
                ' its four values are read, so there are at most Nblocks records.
                j = reader.ReadInt32
                If Not CountFits(j, BlocksPadding, 0) Then
                    AbortProjectInput(reader)
                    Exit Sub
                End If
                BlocksPadding(j, 1) = reader.ReadSingle
                BlocksPadding(j, 2) = reader.ReadSingle
                BlocksPadding(j, 3) = reader.ReadSingle
                BlocksPadding(j, 4) = reader.ReadSingle
                If j = 0 Then Exit For
            Next i
        End If


        ToolStripProgressBar1.Value += 10

        'All existing columns' position and dimensions
        If NColumnsExisting > 0 Then
            NUsersColumn = reader.ReadInt32    'Current existing number of user provided Fixed Columns
            BoundaryClosedStatus = reader.ReadBoolean  'Boundary is CLOSED or OPEN polygon
            If Not CountFits(NColumnsExisting, ColumnsXY, 0) Then
                AbortProjectInput(reader)
                Exit Sub
            End If

            For i = 1 To NColumnsExisting
                ColumnsXY(i, 1) = reader.ReadSingle
                ColumnsXY(i, 2) = reader.ReadSingle
            Next i

            ' Boundary blocks are stored only for a closed boundary.
            If BoundaryClosedStatus = True Then   'closed boundary
                NBoundaryBlocks = reader.ReadInt32
                If Not CountFits(NBoundaryBlocks, BoundaryBlocksDat, 0) Then
                    AbortProjectInput(reader)
                    Exit Sub
                End If
                For i = 1 To NBoundaryBlocks
                    BoundaryBlocksDat(i, 1) = reader.ReadSingle
                    BoundaryBlocksDat(i, 2) = reader.ReadSingle
                    BoundaryBlocksDat(i, 3) = reader.ReadSingle
                    BoundaryBlocksDat(i, 4) = reader.ReadSingle
                Next i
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


        ' A square extent of side maxLengthOfModule lets the longest module fit in either
        ' orientation.
        Draw.xMin = 0
        Draw.xMax = maxLengthOfModule
        Draw.yMin = 0
        Draw.yMax = maxLengthOfModule

        Draw.SetMinMaxForPictureBox()

        DrawModule()

        ModuleHasBeenModified = False

        LoadOptimalLayout()
        If PlotFileOK = True Then
            LabelYellowStatusBar.Text = "Optimized layout is available."
            LabelToolTipDataGrid.Text = "Project with " & Str(Nblocks) & " modules successfully opened. Click ""Analyse"" to review " & _
            "or modify the project and Optimize."
        Else
            LabelYellowStatusBar.Text = "Optimized layout has not been geneated yet."
            LabelToolTipDataGrid.Text = "Project with " & Str(Nblocks) & " modules successfully opened. "
        End If

        For c = 1 To Nblocks
            LoadDataGridRow(c - 1)
            If ToolStripProgressBar1.Value <= ToolStripProgressBar1.Maximum Then 'not reached the end
                ' Each row advances the bar by a share of what remains. For example, with Maximum
                ' 1000, Value 100 and 9 modules, the first step adds 100.
                ToolStripProgressBar1.Value += (ToolStripProgressBar1.Maximum - ToolStripProgressBar1.Value) / Nblocks
                ToolStripProgressBar1.Invalidate()
            End If
        Next c

        ' This fills the bar to Maximum in case the rounded steps fell short.
        ToolStripProgressBar1.Value += (ToolStripProgressBar1.Maximum - ToolStripProgressBar1.Value)
        ToolStripProgressBar1.Invalidate()

        ' Maximum must be at least 800, or these assignments throw.
        ToolStripProgressBar1.Value = 800
        ToolStripProgressBar1.Value = 500
        ToolStripProgressBar1.Value = 300
        ToolStripProgressBar1.Value = 0

        ' Nothing compares equal to an empty string here, so an empty title shows the prompt text,
        ' as StartProject does.
        If Title <> Nothing Then
            ProjectTitleText.ForeColor = Color.Black 'Changed from Blue
            ProjectTitleText.Text = Title
        Else
            ProjectTitleText.ForeColor = Color.Gray
            ProjectTitleText.Text = "Type in a title to identify the project."
            NoTitle = True
        End If

        FileClose(1)
        ' Closing the BinaryReader also closes streamIn.
        reader.Close()
        ProjectSaved = True

    End Sub

    ''' <summary>
    ''' The arrays are used from index 1, so a count may equal the upper bound but not exceed it.
    ''' For example, BlocksDat declared (50, 17) accepts Nblocks from 0 to 50.
    ''' </summary>
    Private Shared Function CountFits(ByVal count As Integer, ByVal arr As Array, ByVal dimension As Integer) As Boolean
        Return count >= 0 AndAlso count <= arr.GetUpperBound(dimension)
    End Function

    ''' <summary>
    ''' Shared exit for bad counts or indices: it closes the reader and its stream, leaves values
    ''' already read in place, and marks the project unsaved.
    ''' </summary>
    Private Sub AbortProjectInput(ByVal reader As BinaryReader)
        MsgBox("Error: Counts or indices in the project file are out of range." & vbLf & _
               "Input from " & FileInVIP & " aborted.")
        DefaultSetAlready = 1111
        NewProject = False
        FileOpenError = True
        FileClose(1)
        reader.Close()

        PictureBoxModule.Cursor = Cursors.SizeAll
        Me.Cursor = Cursors.Default
        ProjectSaved = False
    End Sub

#End Region

End Class
