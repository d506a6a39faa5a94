Module RALBEVOCore
#Region "Global Variables"

    ''' <summary>
    ''' VBFixedString fixes Name at 70 characters when the structure is written or read with
    ''' FileGet/FilePut, so every record has the same length on disk.
    ''' </summary>
    Public Structure Record
        Public ID As Short
        Public N As Short
        Public D1 As Single
        <VBFixedString(70)> Public Name As String
    End Structure

    Public ToolStripMainHeight As Integer

    Private Declare Function SearchTreeForFile Lib "ImageHlp.dll" (ByVal lpRoot As String, _
                                                                       ByVal lpInPath As String, _
                                                                       ByVal lpOutPath As String) As Long

    Public I As Integer, J As Integer, K As Integer, L As Integer
    Public II As Integer, JJ As Integer, KK As Integer, LL As Integer

    ''' <summary>
    ''' Read once, when the module is first touched, from the primary screen's working area (taskbar
    ''' excluded). The values are not refreshed if the display changes later.
    ''' </summary>
    Public UserScreenWidth As Integer = Screen.PrimaryScreen.WorkingArea.Width
    Public UserScreenHeight As Integer = Screen.PrimaryScreen.WorkingArea.Height
    Public ScrollBarSpace As Integer = 30

    Public UserPrimaryScreenWidth As Integer
    Public UserPrimaryScreenHeight As Integer
    Public UserFormDockScreenWidth As Integer

    Public IPDFLAG As Integer        'pick-and-drop flag
    Public Nblocks As Integer        'number of modules
    Public maxLengthOfModule As Integer        'maximum module length
    Public NPaddable As Integer        'number of paddable modules
    Public NumberOfAnchoredModules As Integer        'number of anchored modules
    Public NBoundaryBlocks As Integer        'number of boundary blocks
    Public NVBoundary As Integer        'number of virtual blocks
    Public NColumnsExisting As Integer        'number of existing columns
    Public NColumnsAdditional As Integer        'number of additional columns
    Public NUsersColumn As Integer      'number of columns drawn by user
    Public NMaxBoundaryPoints As Integer        'maximum points of the boundary
    Public ConEntries As Integer        'constraint entries
    Public RalbeVoIOBJ As Integer 'distance metric: 1 = Manhattan, 2 = Euclidean, 3 = squared Euclidean
    Public RalbeVoBoundary As Integer 'boundary (0 or 1)
    Public LoopSeedFlag As Integer
    Public LoopAllowClicks As Integer

    Public RalbeVoNBounds As Integer 'number of boundary constraint pairs
    Public RalbeVoOrder As Integer 'seed
    Public RalbeVoFunction As Integer 'cost function
    Public RalbeVoWeight As Single 'cost/area ratio
    Public RalbeVoEnclosure As Single 'enclosing rectangle aspect ratio
    Public RalbeVoBoundValue(501) As Single 'optimal boundary values
    Public RalbeVoPointX As Single 'Designated point X
    Public RalbeVoPointY As Single 'Designated point Y
    Public BoundaryClosedStatus As Boolean
    Public PaddingPresent As Boolean
    Public ConSym As Boolean 'symmetry constraint

    ''' <summary>
    ''' The value is the orientation code that XYPD takes: 0 uses the module center for both points,
    ''' and 1 to 4 turn the XYPICK/XYDROP offsets. OBJCAL treats a pair with both codes 0 as
    ''' center-to-center.
    ''' </summary>
    Public IPD(501) As Integer 'Pick and drop flags
    Public ForbiddenAreaModules(501) As Short
    Public OKGO As Boolean

    Public PlotFileOK As Boolean
    Public RalbeVoBoundPair(501, 2) As Integer 'optimal boundary constraint pairs

    Public SnapIncrement As Single

    Public idCurrentModuleMainForm As Integer
    Public CurrentDiscreteSetID As Integer
    Public LabelClicked As Label

    Public XMin As Single 'minimum x
    Public XMax As Single 'maximum x
    Public YMin As Single 'minimum y
    Public YMax As Single 'maximum y

    Public MinTOL As Single 'minimum tolerance
    Public ColumnSize As Single

    Public BoundaryXMin As Single
    Public BoundaryXMax As Single
    Public BoundaryYMin As Single
    Public BoundaryYMax As Single

    Public DrawPD As Boolean

    Public NewProject As Boolean
    Public ProjectSaved As Boolean
    Public OptimizationFinished As Boolean
    Public PDHasBeenModified As Boolean
    Public AnchorHasBeenModified As Boolean
    Public ModuleHasBeenModified As Boolean
    Public MatrixHasBeenModified As Boolean
    Public BoundaryHasBeenModified As Boolean

    Public AreaAllModules As Single
    Public AreaEnclosure As Single
    Public ModifiedArea As Single
    Public ModifiedOBJ As Single
    Public ModifiedAR As Single
    Public RALBEVOArea As Single
    Public RALBEVOAsp As Single
    Public RALBEVOLayoutBoundaryXLength As Single
    Public RALBEVOLayoutBoundaryYWidth As Single

    Public GeomInpType As Integer
    Public HardLength As Single
    Public HardWidth As Single

    Public AllFormsWidth As Integer
    Public AllFormsHeight As Integer
    Public AllFormsTop As Integer
    Public AllFormsLeft As Integer
    Public AllFormsBorderStyle As Integer
    Public AllFormsWindowState As Integer

    Public VIPDir As String
    Public VIPTempFolder As String
    Public LicenseFileName As String
    Public FullLicenseFileName As String
    Public PlotFileHeader As String
    Public PlotFileError As Boolean

    Public CurrentProject As String
    Public FileInVIP As String
    Public FileRALBEVO As String
    Public FileInSpiral As String
    Public Title As String

    Public UnloadWithoutSave As Boolean
    Public DefaultSetAlready As Integer
    Public ResettingDefaults As Boolean

    Public AuthorizationFlag As Boolean
    Public AuthorizationFileFound As Boolean

    Public ARGenInitialSets As Integer = 14
    Public ARGenInitialRows As Integer = 50
    Public ARGenMaxSets As Integer = 40
    Public ARGenMaxRows As Integer = 50

    ''' <summary>
    ''' The bounds are read from ARGenMaxSets and ARGenMaxRows when the module initializes, which
    ''' gives a 41 by 51 Discrete table. Changing those fields later does not resize these arrays.
    ''' </summary>
    Public NDiscI(ARGenMaxSets) As Integer

    Public Discrete(ARGenMaxSets, ARGenMaxRows) As Single
    Public MatrixFlow(501, 501) As Single 'FLOW MATRIX
    Public MatrixUnit(501, 501) As Single 'UNIT COST MATRIX
    ''' <summary>
    ''' OBJCAL multiplies distances by this matrix, and GenRALBEVOInp writes it (not MatrixFlow or
    ''' MatrixUnit) to the problem file. SavePL0120517 stores MatrixFlow and MatrixUnit instead.
    ''' </summary>
    Public MatrixCost(501, 501) As Single 'COST MATRIX

    ''' <summary>
    ''' Columns used here are 1 and 2 for the lower-left x and y, 3 and 4 for width and height, and
    ''' 9, which is summed per cluster. Column 17 is a code in which values of 2 or more are
    ''' clustered and rewritten to 3 or 4. Column 18 holds the row index after defaults and is
    ''' reused as the cluster label by TagContinuousScattered.
    ''' </summary>
    Public BlocksDat(501, 18) As Single
    Public BlocksDatTmp(501, 18) As Single
    ''' <summary>
    ''' GetULCBRC reads column 1 as the right inset, 2 as the top, 3 as the left and 4 as the
    ''' bottom.
    ''' </summary>
    Public BlocksPadding(501, 4) As Single

    ''' <summary>
    ''' These are pick and drop offsets relative to a module center. XYPD adds, negates or swaps
    ''' them according to the module's IPD code.
    ''' </summary>
    Public XYPICK(501, 2) As Single
    Public XYDROP(501, 2) As Single

    Public BoundaryBlocksDat(50, 4) As Single
    Public ColumnsXY(50, 2) As Single

    Public ProductText(30) As String

    ''' <summary>
    ''' Row 0 holds the bounding rectangle written by AreaP, and rows 1 to Nblocks hold the modules.
    ''' Column 1 is x and column 2 is y; XYcen stores centers and XYdim stores full widths and
    ''' heights.
    ''' </summary>
    Public XYcen(501, 2), XYdim(501, 2) As Single

    Public BUSDefaults(11) As Single

    Public RALBEVOOBJ(4) As Single

    Public tooSmall As Single = 0.001
    ''' <summary>
    ''' This is only a starting value. CalcTolForOverlap replaces it with one percent of the
    ''' smallest module dimension, and OverlappingModuleID requires overlap beyond it on both axes.
    ''' </summary>
    Public TolForOverlap As Single = 0.001

    Public BuildNameAndNumber As String = "J517-1"

    Public UserRoamingApplicationDataFolderPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
    Public UserLocalApplicationDataFolderPath As String = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
    ''' <summary>
    ''' This is a subfolder of the user's roaming application-data folder, built from the path that
    ''' was resolved above when the module initialized.
    ''' </summary>
    Public VIPAppDir As String = UserRoamingApplicationDataFolderPath & "\VIP-RALBEVO"

    Public ColorBPanelHeader As Color = Color.FromArgb(100, 137, 252)
    Public ColorFPanelHeader As Color = Color.DarkBlue
    Public ColorBNotSelectedLabel As Color = Color.FromArgb(150, 200, 252)
    Public ColorFNotSelectedLabel As Color = Color.Black
    Public ColorBSelectedLabel As Color = Color.Blue
    Public ColorFSelectedLabel As Color = Color.White
    Public IBUS As Integer
    Public IOVR As Integer
    Public Disjoint As Integer
    Public Tmp1 As Single, Tmp2 As Single, Tmp3 As Single
    Public Str1 As String, Str2 As String, Str3 As String

    Public NDiscreteSets As Integer
    Public MinAspect As Single
    Public MaxAspect As Single
    Public AuthorizationIssue As String = "None"

    Public ICancel As Integer = 0

    Public ComingFromOtherForm As Boolean = False
    Public VIPHardDimensionsCancelled As Boolean = False

    Public FileStatus As String
    Public SpiralUpperBound As Single
    Public SpiralLowerBound As Single
    Public SpiralHardSoftOption As Integer
    Public LayoutImportFormat As Integer
#End Region

    ''' <summary>
    ''' A new project's matrices, also taken by imported module dimensions.
    ''' </summary>
    Public Sub DefaultMatrices()
        ' The loops start at 1, so row 0 and column 0 of the three matrices are left as they were.
        Dim I As Short, J As Short
        For I = 1 To 501
            For J = 1 To 501
                MatrixFlow(I, J) = 0
                MatrixUnit(I, J) = 1
                MatrixCost(I, J) = 0
            Next J
        Next I
    End Sub

    ''' <summary>
    ''' Returns the project state to a new, unsaved one. It clears every block row from 0 to 501,
    ''' the padding, the pick/drop data and the forbidden flags, resets the matrices, and restores
    ''' the optimizer options and the defaults used by the forms.
    ''' </summary>
    Public Sub DefaultGlobalValues()

        Dim I As Short, J As Short

        LicenseFileName = "RALBEVO18.LIC"

        DefaultSetAlready = 1111
        NewProject = True
        OptimizationFinished = False
        ResettingDefaults = False

        ProjectSaved = False
        ConEntries = 0      'clear constraints
        MinTOL = 0.0000001  'RALBEVO minimum tolerance between dimensions
        AllFormsWidth = 9500
        AllFormsHeight = 7300
        AllFormsTop = 95
        AllFormsLeft = 95
        AllFormsBorderStyle = 1
        AllFormsWindowState = 2  'STATE 2 = Window Maximized

        ' Rows run from 0 to 501, so row 0, which also stands for the bounding box in other
        ' arrays, is cleared too. Padding is cleared only in columns 1 to 4, because column 0 is
        ' not used.
        For I = 0 To 501
            For J = 0 To 17
                BlocksDat(I, J) = 0
            Next J
            BlocksDat(I, 18) = I    'SO THAT NEXT SORT CAN PUT THEM BACK IN THEIR ORIGINAL ORDER
            For J = 1 To 4
                BlocksPadding(I, J) = 0
            Next J
            'For part synthesis module
            XYPICK(I, 1) = 0
            XYPICK(I, 2) = 0
            XYDROP(I, 1) = 0
            XYDROP(I, 2) = 0
            IPD(I) = 0
            ForbiddenAreaModules(I) = 0

        Next I

        ' Runs after the block loop so that flow and cost start at zero and unit cost at 1 for all
        ' 501 by 501 entries.
        DefaultMatrices()

        RalbeVoIOBJ = 1 'default to rectilinear metric
        RalbeVoOrder = 0 'default to user sequential placement
        RalbeVoWeight = 0 'default to frame weight of 0
        RalbeVoNBounds = 0
        RalbeVoEnclosure = 0

        RalbeVoFunction = 1
        NDiscreteSets = 0

        RalbeVoPointX = 0
        RalbeVoPointY = 0

        NColumnsExisting = 0
        BoundaryClosedStatus = False
        NBoundaryBlocks = 0
        NVBoundary = 0
        ConSym = True
        CurrentDiscreteSetID = 0
        PaddingPresent = False
        NMaxBoundaryPoints = 30
        SnapIncrement = 1

        BUSDefaults(1) = 5
        BUSDefaults(2) = 4
        BUSDefaults(3) = 20
        BUSDefaults(4) = 0.5
        BUSDefaults(5) = 2
        BUSDefaults(6) = 1
        BUSDefaults(7) = 1
        BUSDefaults(8) = 1
        BUSDefaults(9) = 1
        BUSDefaults(10) = 1
        BUSDefaults(11) = 0

    End Sub

    ''' <summary>
    ''' Replaces everything from the first "." in the file name with EXT, which must carry its own
    ''' dot; a dot in a folder name is kept. For example, "proj.v1.vip" with ".PLT" gives
    ''' "proj.PLT". Without a dot in the file name, EXT is appended.
    ''' </summary>
    Public Sub SetFileName(EXT As String, fname1 As String, ByRef fname2 As String)

        Dim lf As String, L1 As String, Lrev As String

        lf = Len(fname1)
        ' The last separator is found in a copy where "/" has become "\", and the dot search
        ' starts just after it. For "C:\a.b\proj.v1.vip" the last backslash is at 7, the first dot
        ' after it is at 12, and Left keeps 11 characters. Replace swaps one character for one
        ' character, so the positions still match fname1.
        L1 = InStr(InStrRev(Replace(fname1, "/", "\"), "\") + 1, fname1, ".", vbTextCompare)
        Lrev = CDbl(L1) - 1

        If L1 > 0 Then
            fname2 = Left(fname1, CInt(Lrev)) & EXT
        Else
            fname2 = fname1 & EXT
        End If

    End Sub
    ''' <summary>
    ''' Returns the text before the first backslash of the current directory, e.g. "C:" for
    ''' "C:\Work", or "" when it holds none.
    ''' </summary>
    Public Function CurrentDrive() As String

        Dim CurrentDir As String, DrivePos As Integer

        CurrentDir = CurDir()
        DrivePos = InStr(1, CurrentDir, "\", vbTextCompare) - 1
        ' InStr returns 0 when there is no backslash, which leaves -1 after the subtraction.
        ' Clamping it to 0 lets Left return an empty string instead of raising an error.
        If DrivePos < 0 Then DrivePos = 0
        CurrentDrive = Left(CurrentDir, DrivePos)

    End Function

    Public Sub FindOverlap(I As Integer, J As Integer, ByRef XOVRLP As Single, ByRef YOVRLP As Single)

        If I <> J Then
            Dim ZBAR1X As Single, ZBAR1Y As Single
            ZBAR1X = Math.Abs(XYcen(I, 1) - XYcen(J, 1))
            ZBAR1Y = Math.Abs(XYcen(I, 2) - XYcen(J, 2))
            XOVRLP = (XYdim(I, 1) + XYdim(J, 1)) / 2.0 - ZBAR1X
            YOVRLP = (XYdim(I, 2) + XYdim(J, 2)) / 2.0 - ZBAR1Y
        End If
    End Sub

    ''' <summary>
    ''' Applies the same test as FindOverlap, but to two rectangles given by their lower-left
    ''' corners and sizes rather than by the shared center arrays. Each center is found first as
    ''' corner plus half the size.
    ''' </summary>
    Public Sub FindOverlapNew(xLLC1 As Single, ByVal yLLC1 As Single, xDim1 As Single, yDim1 As Single, _
                              xLLC2 As Single, yLLC2 As Single, xDim2 As Single, yDim2 As Single, _
                                ByRef XOVRLP As Single, ByRef YOVRLP As Single)

        Dim ZBAR1X As Single, ZBAR1Y As Single
        Dim xCen1 As Single, yCen1 As Single, xCen2 As Single, yCen2 As Single
        xCen1 = xLLC1 + (xDim1 / 2)
        yCen1 = yLLC1 + (yDim1 / 2)
        xCen2 = xLLC2 + (xDim2 / 2)
        yCen2 = yLLC2 + (yDim2 / 2)
        ZBAR1X = Math.Abs(xCen1 - xCen2)
        ZBAR1Y = Math.Abs(yCen1 - yCen2)
        XOVRLP = (xDim1 + xDim2) / 2.0 - ZBAR1X
        YOVRLP = (yDim1 + yDim2) / 2.0 - ZBAR1Y

    End Sub
    ''' <summary>
    ''' Scans modules in index order and returns the first one whose overlap with IModule exceeds
    ''' TolForOverlap on both axes. It returns 0 when none does, so modules that only touch along an
    ''' edge or at a corner are not reported.
    ''' </summary>
    Public Function OverlappingModuleID(ByVal IModule As Integer) As Integer
        Dim OverlapModule As Integer = 0
        Dim XOVRLP As Single, YOVRLP As Single
        Dim J As Integer

        For J = 1 To Nblocks
            If J <> IModule Then
                FindOverlap(J, IModule, XOVRLP, YOVRLP)
                If XOVRLP > TolForOverlap And YOVRLP > TolForOverlap Then ' overlap is not due to tangency
                    OverlapModule = J
                    Exit For
                End If
            End If
        Next

        Return OverlapModule

    End Function
    Public Sub CalcTolForOverlap()
        Dim TOL1 As Single
        TolForOverlap = XYdim(1, 1) / 100
        TOL1 = XYdim(1, 2) / 100
        If TOL1 < TolForOverlap Then TolForOverlap = TOL1
        For I = 2 To Nblocks
            TOL1 = XYdim(I, 1) / 100
            If TOL1 < TolForOverlap Then TolForOverlap = TOL1
            TOL1 = XYdim(I, 2) / 100
            If TOL1 < TolForOverlap Then TolForOverlap = TOL1
        Next

    End Sub
    Public Sub CalcMINMAX()

        ' The box starts from slot 0's size, which AreaP sets, and from a minimum of 0. The
        ' minimum can therefore only fall to 0 or below, and the maximum can only rise from slot
        ' 0's width and height. Slot 0 is also scanned in the loop.
        XMax = XYdim(0, 1) : XMin = 0 : YMax = XYdim(0, 2) : YMin = 0

        Dim I As Short

        For I = 0 To Nblocks
            If XYcen(I, 1) + XYdim(I, 1) / 2 > XMax Then XMax = XYcen(I, 1) + XYdim(I, 1) / 2
            If XYcen(I, 1) - XYdim(I, 1) / 2 < XMin Then XMin = XYcen(I, 1) - XYdim(I, 1) / 2
            If XYcen(I, 2) + XYdim(I, 2) / 2 > YMax Then YMax = XYcen(I, 2) + XYdim(I, 2) / 2
            If XYcen(I, 2) - XYdim(I, 2) / 2 < YMin Then YMin = XYcen(I, 2) - XYdim(I, 2) / 2
        Next I

        ' MinTOL is the smaller of the x and y spans divided by 100000; spans of 200 and 50 give
        ' 0.0005. ClusterBlocks uses it to decide when two edges coincide.
        MinTOL = System.Math.Abs((XMax - XMin) / 100000)

        Dim TOL1 As Single

        TOL1 = System.Math.Abs((YMax - YMin) / 100000)
        If TOL1 < MinTOL Then MinTOL = TOL1

    End Sub
    ''' <summary>
    ''' Turns each module's lower-left corner and size in BlocksDat into a center and size. Corner
    ''' (2,3) with size (4,6) gives center (4,6). This must run before the overlap, tolerance and
    ''' objective routines, because they read only XYcen and XYdim.
    ''' </summary>
    Public Sub XYCenDim()

        Dim I As Short

        For I = 1 To Nblocks
            XYdim(I, 1) = BlocksDat(I, 3)
            XYdim(I, 2) = BlocksDat(I, 4)
            XYcen(I, 1) = BlocksDat(I, 1) + XYdim(I, 1) / 2.0
            XYcen(I, 2) = BlocksDat(I, 2) + XYdim(I, 2) / 2.0
        Next I

    End Sub

    Public Sub XYCenDIM1(I As Integer)

        XYdim(I, 1) = BlocksDat(I, 3)
        XYdim(I, 2) = BlocksDat(I, 4)
        XYcen(I, 1) = BlocksDat(I, 1) + XYdim(I, 1) / 2.0
        XYcen(I, 2) = BlocksDat(I, 2) + XYdim(I, 2) / 2.0

    End Sub
    Public Sub XYCenLLURDat(I As Integer, XLL As Single, YLL As Single, XUR As Single, YUR As Single)

        XYdim(I, 1) = XUR - XLL
        XYdim(I, 2) = YUR - YLL
        XYcen(I, 1) = XLL + XYdim(I, 1) / 2.0
        XYcen(I, 2) = YLL + XYdim(I, 2) / 2.0

    End Sub

    ''' <summary>
    ''' This is the inverse of XYCenLLURDat: it turns module I's center and size back into
    ''' lower-left and upper-right corners.
    ''' </summary>
    Public Sub LLURXYCenDim(I As Integer, ByRef XLL As Single, ByRef YLL As Single, ByRef XUR As Single, ByRef YUR As Single)

        XLL = XYcen(I, 1) - XYdim(I, 1) / 2.0
        YLL = XYcen(I, 2) - XYdim(I, 2) / 2.0
        XUR = XLL + XYdim(I, 1)
        YUR = YLL + XYdim(I, 2)

    End Sub
    Public Sub XYCenFromLLC(I As Integer, XLL As Single, YLL As Single)

        XYcen(I, 1) = XLL + XYdim(I, 1) / 2.0
        XYcen(I, 2) = YLL + XYdim(I, 2) / 2.0

    End Sub

    ''' <summary>
    ''' Accepts partial entries such as "", "-", "-.", "." and " ." besides complete numbers, so a
    ''' text box can accept a value while it is still being typed.
    ''' </summary>
    Public Function ValidateNumeric(ByVal strText As String) As Boolean

        Return (strText = "" Or strText = "-" Or strText = "-." Or strText = "." Or strText = " ." Or IsNumeric(strText))

    End Function

    ''' <summary>
    ''' This is the unsigned variant: a leading minus sign is not accepted as a partial entry,
    ''' although IsNumeric still passes a complete negative number.
    ''' </summary>
    Public Function ValidateNumericP(ByVal strText As String) As Boolean

        Return (strText = "" Or strText = "." Or IsNumeric(strText))

    End Function

    Public Function SNAP(X As Single) As Single

        Dim XSNAPLONG As Long

        ' Assigning the quotient to a Long rounds it to the nearest whole number, with halves
        ' going to the even one. With SnapIncrement 0.5, X = 1.3 gives 2.6, then 3, then 1.5.
        ' SnapIncrement must not be 0.
        XSNAPLONG = X / SnapIncrement
        SNAP = XSNAPLONG * SnapIncrement

    End Function
    Public Function SNAPN(ByVal X As Single, ByVal Inc As Single) As Single

        Dim XDouble As Double
        Dim IncDouble As Double

        Dim XSNAPDOUBLE As Double

        XDouble = X
        IncDouble = Inc
        ' Works in Double and uses Math.Round, which also sends halves to the even number. With
        ' Inc 0.25, X = 1.1 gives 4.4, then 4, then 1.0.
        XSNAPDOUBLE = Math.Round(XDouble / IncDouble)
        SNAPN = XSNAPDOUBLE * IncDouble

    End Function

    'AREAP finds the bounding rectangle of all placed modules and its area,
    'and stores its center and dimensions as module 0

    Public Sub AreaP(ByRef AreaRec As Single, ByRef XMn As Single, ByRef YMn As Single, ByRef XMx As Single, ByRef YMx As Single)

        Dim I As Integer

        ' The extents start at plus and minus 10^30 so that the first module replaces them. For
        ' modules covering x 0 to 10 and y 2 to 8, the area is 60, slot 0 gets center (5,5) and
        ' size (10,6).
        XMn = 10 ^ 30
        YMn = 10 ^ 30
        XMx = -XMn
        YMx = -YMn

        For I = 1 To Nblocks
            If XYcen(I, 1) - XYdim(I, 1) / 2 < XMn Then XMn = XYcen(I, 1) - XYdim(I, 1) / 2
            If XYcen(I, 2) - XYdim(I, 2) / 2 < YMn Then YMn = XYcen(I, 2) - XYdim(I, 2) / 2
            If XYcen(I, 1) + XYdim(I, 1) / 2 > XMx Then XMx = XYcen(I, 1) + XYdim(I, 1) / 2
            If XYcen(I, 2) + XYdim(I, 2) / 2 > YMx Then YMx = XYcen(I, 2) + XYdim(I, 2) / 2
        Next I

        AreaRec = Math.Abs(XMx - XMn) * Math.Abs(YMx - YMn)

        ' Writing the box into slot 0 is what CalcMINMAX later starts from, and it overwrites
        ' whatever slot 0 held before.
        XYcen(0, 1) = (XMx + XMn) / 2
        XYcen(0, 2) = (YMx + YMn) / 2
        XYdim(0, 1) = XMx - XMn
        XYdim(0, 2) = YMx - YMn

    End Sub
    ''' <summary>
    ''' Material-handling cost of the current layout plus RalbeVoWeight times the bounding area from
    ''' AreaP. Each pair I &lt; J is visited once.
    ''' </summary>
    Public Sub OBJCAL(ByRef OBJ As Single)

        Dim IOBJ As Single

        OBJ = 0
        IOBJ = RalbeVoIOBJ

        Dim xPickI As Single
        Dim yPickI As Single
        Dim xPickJ As Single
        Dim yPickJ As Single
        Dim xDropI As Single
        Dim yDropI As Single
        Dim xDropJ As Single
        Dim yDropJ As Single


        Dim OBJIJ As Single
        Dim OBJJI As Single
        Dim FLOWCOST As Single
        Dim OBJO As Single, PAREA As Single, PWEIGHT As Single, X0 As Single, Y0 As Single, XDim As Single, YDim As Single
        Dim I As Short, J As Short


        ' The outer loop stops at Nblocks - 1 and the inner one starts at I + 1, so with 4 modules
        ' the six pairs (1,2) to (3,4) are each scored once.
        For I = 1 To Nblocks - 1
            For J = I + 1 To Nblocks
                xPickI = XYcen(I, 1)
                yPickI = XYcen(I, 2)
                xPickJ = XYcen(J, 1)
                yPickJ = XYcen(J, 2)
                ' When both modules use their centers, the distance is the same in both
                ' directions, so the reverse term reuses it. For centers (0,0) and (3,4) it is 7
                ' with metric 1, 5 with metric 2 and 25 with metric 3.
                If IPD(I) = 0 And IPD(J) = 0 Then
                    OBJSUB00(xPickI, yPickI, xPickJ, yPickJ, IOBJ, OBJIJ)
                    OBJJI = OBJIJ
                Else
                    ' XYPD writes the turned pick point back over xPickI and yPickI. Each
                    ' direction is then measured from one module's drop point to the other
                    ' module's pick point.
                    XYPD(I, xPickI, yPickI, xPickI, yPickI, xDropI, yDropI, IPD(I))
                    XYPD(J, xPickJ, yPickJ, xPickJ, yPickJ, xDropJ, yDropJ, IPD(J))
                    OBJSUB00(xDropI, yDropI, xPickJ, yPickJ, IOBJ, OBJIJ)
                    OBJSUB00(xDropJ, yDropJ, xPickI, yPickI, IOBJ, OBJJI)
                End If
                FLOWCOST = OBJIJ * MatrixCost(I, J)
                ' The reverse cost MatrixCost(J, I) counts only when symmetry is off or the layout
                ' has pick/drop data. Otherwise the (I, J) entry alone stands for both directions.
                ' With distance 7 and costs 2 and 3, the pair adds 14, or 14 + 21 when the reverse
                ' term counts.
                If ConSym = False Or IPDFLAG > 0 Then FLOWCOST = FLOWCOST + OBJJI * MatrixCost(J, I)
                OBJ = OBJ + FLOWCOST
            Next
        Next

        ' AreaP also refreshes slot 0 of XYcen and XYdim. The final value is the flow cost plus
        ' RalbeVoWeight times the bounding area, so a weight of 0 scores flow alone.
        AreaP(PAREA, X0, Y0, XDim, YDim)
        OBJO = OBJ
        Dim FW As Single = 1 ' weight of the interchange cost
        PWEIGHT = RalbeVoWeight
        OBJ = OBJ * FW + PAREA * PWEIGHT

    End Sub
    ''' <summary>
    ''' Maps the metric code to rectilinear, straight-line or squared straight-line distance. Any
    ''' other code leaves TOV as the caller passed it in.
    ''' </summary>
    Public Sub OBJSUB00(X1 As Single, Y1 As Single, X2 As Single, Y2 As Single, IOBJ As Integer, ByRef TOV As Single)

        Dim DX As Single, DY As Single

        DX = Math.Abs(X1 - X2)
        DY = Math.Abs(Y1 - Y2)
        If IOBJ = 1 Then TOV = DX + DY
        If IOBJ = 2 Then TOV = System.Math.Sqrt(DX * DX + DY * DY)
        If IOBJ = 3 Then TOV = DX * DX + DY * DY

    End Sub
    Public Sub LoadOptimalLayout()

        PlotFileOK = True
        PlotFileHeader = ""
        Dim Id As Single
        Dim I As Short, J As Short

        Dim AsciiFilePLT As String = ""
        SetFileName(".PLT", FileInVIP, AsciiFilePLT)          ' read in modified data
        ' Dir with the Directory attribute returns a name when the path exists as a file or
        ' folder. An empty result means the .PLT is missing, and PlotFileINVALID then creates one
        ' containing INVALID.
        If Dir(AsciiFilePLT, FileAttribute.Directory) = "" Then
            PlotFileOK = False
            PlotFileINVALID()
            Exit Sub
        End If

        ' Channel 3 is shared with PlotFileINVALID, so any earlier open on it is closed before
        ' reading. An open failure only clears PlotFileOK, without rewriting the file.
        FileClose(3)
        Try
            FileOpen(3, AsciiFilePLT, OpenMode.Input, OpenAccess.Default, OpenShare.Default)
        Catch ex As Exception
            PlotFileOK = False
            Exit Sub
        End Try
        Try
            Input(3, PlotFileHeader)
        Catch ex As Exception
            PlotFileOK = False
            PlotFileINVALID()
            Exit Sub
        End Try
        ' A file that an earlier failure has already marked INVALID stops here. It is closed
        ' without being rewritten again.
        If PlotFileHeader <> "PLOT" Then
            PlotFileOK = False
            FileClose(3)
            Exit Sub
        End If

        Try
            ' Both branches read four objective values, the area and a number that is kept only in
            ' the local Id. When boundary blocks exist, the file carries one more value, which
            ' goes to NVBoundary.
            If NBoundaryBlocks = 0 Then
                Input(3, RALBEVOOBJ(1))
                Input(3, RALBEVOOBJ(2))
                Input(3, RALBEVOOBJ(3))
                Input(3, RALBEVOOBJ(4))
                Input(3, RALBEVOArea)
                Input(3, Id)
            Else
                Input(3, RALBEVOOBJ(1))
                Input(3, RALBEVOOBJ(2))
                Input(3, RALBEVOOBJ(3))
                Input(3, RALBEVOOBJ(4))
                Input(3, RALBEVOArea)
                Input(3, Id)
                Input(3, NVBoundary)
            End If
        Catch ex As Exception
            PlotFileOK = False
            PlotFileINVALID()
            Exit Sub
        End Try

        ' The first block of records gives index, width and height for each module in order, and a
        ' second block gives index and center.
        For J = 1 To Nblocks
            Try
                Input(3, I)
                Input(3, XYdim(J, 1))
                Input(3, XYdim(J, 2))
                ' On an index mismatch, PlotFileINVALID closes channel 3. The next Input then
                ' throws, and the Catch ends the load with PlotFileOK False.
                If I <> J Then PlotFileINVALID()
            Catch ex As Exception
                PlotFileOK = False
                PlotFileINVALID()
                Exit Sub
            End Try
        Next J
        Try
            For J = 1 To Nblocks
                Input(3, I)
                Input(3, XYcen(J, 1))
                Input(3, XYcen(J, 2))
                If I <> J Then PlotFileINVALID()
            Next J
            ' Pick/drop offsets and codes follow only when the flag read here is 1, five values
            ' per module. With any other flag, the existing XYPICK, XYDROP and IPD values stay in
            ' place.
            Input(3, IPDFLAG)
            If IPDFLAG = 1 Then
                For J = 1 To Nblocks
                    Input(3, XYPICK(J, 1))
                    Input(3, XYPICK(J, 2))
                    Input(3, XYDROP(J, 1))
                    Input(3, XYDROP(J, 2))
                    Input(3, IPD(J))
                Next J
            End If
        Catch ex As Exception
            PlotFileOK = False
            PlotFileINVALID()
            Exit Sub
        End Try

        FileClose(3)

    End Sub

    Public Sub XYPD(I As Integer, X1 As Single, Y1 As Single, ByRef xx1 As Single, ByRef yy1 As Single, ByRef xx2 As Single, ByRef yy2 As Single, IPDTYPE As Integer)

        'FOR SPECIFIED MODULE I WITH LOC X1 and Y1 this finds the
        'pick & drop locations relative to the center of the module

        'Used for material handling distances

        Select Case IPDTYPE
            Case 0
                xx1 = X1 : yy1 = Y1
                xx2 = X1 : yy2 = Y1
            ' Codes 1 to 4 apply the stored offsets unturned, turned half a turn, a quarter turn
            ' counterclockwise (x, y becomes -y, x) and a quarter turn clockwise. For center
            ' (10,10) and pick offset (2,1), code 3 gives the pick point (9,12). Any other code
            ' leaves the outputs untouched.
            Case 1
                xx1 = X1 + XYPICK(I, 1)
                yy1 = Y1 + XYPICK(I, 2)
                xx2 = X1 + XYDROP(I, 1)
                yy2 = Y1 + XYDROP(I, 2)
            Case 2
                xx1 = X1 - XYPICK(I, 1)
                yy1 = Y1 - XYPICK(I, 2)
                xx2 = X1 - XYDROP(I, 1)
                yy2 = Y1 - XYDROP(I, 2)
            Case 3
                xx1 = X1 - XYPICK(I, 2)
                yy1 = Y1 + XYPICK(I, 1)
                xx2 = X1 - XYDROP(I, 2)
                yy2 = Y1 + XYDROP(I, 1)
            Case 4
                xx1 = X1 + XYPICK(I, 2)
                yy1 = Y1 - XYPICK(I, 1)
                xx2 = X1 + XYDROP(I, 2)
                yy2 = Y1 - XYDROP(I, 1)
        End Select

    End Sub

    Public Sub PlotFileINVALID()

        Dim AsciiFilePLT As String = ""
        ' VB compares Nothing equal to an empty string, so no file is written when FileInVIP is
        ' empty. The flags are still set below.
        If FileInVIP <> Nothing Then
            FileClose(3)
            SetFileName(".PLT", FileInVIP, AsciiFilePLT)      ' write to file
            FileOpen(3, AsciiFilePLT, OpenMode.Output, OpenAccess.Write, OpenShare.LockReadWrite)
            Print(3, "INVALID")
            FileClose(3)
        End If
        PlotFileHeader = "INVALID"
        PlotFileOK = False

    End Sub
    Public Sub KillFile(FN As String)

        Dim fln As String = ""
        ' Kill raises an error when a file is missing. A missing FN, .ROB or .ERR therefore stops
        ' the remaining deletions and passes the error to the caller. The .ROB file is kept while
        ' LoopSeedFlag is not 0.
        Kill(FN)
        SetFileName(".ROB", FileInVIP, fln)
        If LoopSeedFlag = 0 Then Kill(fln)
        SetFileName(".ERR", FileInVIP, fln)
        Kill(fln)

    End Sub

    Public Sub TagContinuousScattered()

        Dim ClusterIDOfLargest As Single
        Dim AreaOfLargest As Single
        Dim ClusterArea As Single

        Dim I As Short
        Dim ClusterCount As Short

        ' Nothing is tagged when no anchored modules are counted, so column 17 keeps its values.
        If NumberOfAnchoredModules = 0 Then Exit Sub

        ' Column 18 is cleared here and then reused as the cluster label. This discards the row
        ' index that DefaultGlobalValues stored there.
        For I = 1 To Nblocks
            BlocksDat(I, 18) = 0
        Next I

        ' Each unlabeled module with a column 17 code of 2 or more starts a new cluster, whose ID
        ' is that module's own index.
        For I = 1 To Nblocks
            If BlocksDat(I, 18) = 0 And BlocksDat(I, 17) >= 2 Then
                ClusterBlocks(I)
            End If
        Next I

        ' ClusterBlocks leaves expanded members negative, so flipping every sign turns the labels
        ' back into positive cluster IDs.
        For I = 1 To Nblocks
            BlocksDat(I, 18) = -BlocksDat(I, 18)
        Next I

        ClusterIDOfLargest = 1
        AreaOfLargest = 0

        ' Cluster IDs are module indexes, so every value from 1 to Nblocks is tried. Each
        ' cluster's size is the sum of column 9 over its members. A later cluster must be strictly
        ' larger to win, so on a tie the lower ID is kept.
        For ClusterCount = 1 To Nblocks
            ClusterArea = 0
            For I = 1 To Nblocks
                If BlocksDat(I, 18) = ClusterCount Then
                    ClusterArea = ClusterArea + BlocksDat(I, 9)
                End If
            Next I

            If ClusterArea > AreaOfLargest Then
                ClusterIDOfLargest = ClusterCount
                AreaOfLargest = ClusterArea
            End If
        Next ClusterCount

        ' Every clustered module becomes 3 if it belongs to the winning cluster and 4 otherwise.
        ' Modules with codes below 2 are left alone.
        For I = 1 To Nblocks
            If BlocksDat(I, 17) >= 2 Then
                If BlocksDat(I, 18) = ClusterIDOfLargest Then
                    BlocksDat(I, 17) = 3   ' Contiguous and largest
                Else
                    BlocksDat(I, 17) = 4   ' scattered
                End If
            End If
        Next I

    End Sub
    ''' <summary>
    ''' Grows one cluster breadth-first. It repeatedly takes the first member still labeled
    ''' +ClusterID, labels its touching unlabeled neighbours +ClusterID, then marks the member
    ''' itself -ClusterID as expanded. The outer loop bounds the number of passes.
    ''' </summary>
    Private Sub ClusterBlocks(ClusterID As Single)

        Dim BlockToExpand As Integer
        Dim BlockOne As Short
        Dim OverlapX As Single
        Dim OverlapY As Single

        BlocksDat(ClusterID, 18) = ClusterID
        For BlockOne = 1 To Nblocks

            If BlocksDat(BlockOne, 17) >= 2 Then
                BlockToExpand = 0
                Dim BlockCtr As Short
                For BlockCtr = 1 To Nblocks
                    If BlocksDat(BlockCtr, 17) >= 2 Then
                        If BlocksDat(BlockCtr, 18) = ClusterID Then
                            BlockToExpand = BlockCtr
                            Exit For
                        End If
                    End If
                Next BlockCtr

                If BlockToExpand > 0 Then
                    Dim BlockTwo As Short
                    ' Neighbour candidates run from module 2 upward and must also carry a code of
                    ' 2 or more.
                    For BlockTwo = 2 To Nblocks
                        If BlockToExpand <> BlockTwo And BlocksDat(BlockTwo, 17) >= 2 Then
                            FindOverlap(BlockToExpand, BlockTwo, OverlapX, OverlapY)
                            If BlocksDat(BlockTwo, 18) = 0 Then

                                ' Two modules join when they touch within MinTOL along one axis
                                ' while overlapping along the other, or meet at a corner. For x
                                ' spans 0 to 4 and 4 to 6 with the same y span 0 to 2, the x
                                ' overlap is 0 and the y overlap is 2, so they join.
                                If (Math.Abs(OverlapX) < MinTOL And OverlapY > MinTOL) Or (Math.Abs(OverlapX) < MinTOL And Math.Abs(OverlapY) < MinTOL) Or (Math.Abs(OverlapY) < MinTOL And OverlapX > MinTOL) Then
                                    BlocksDat(BlockTwo, 18) = ClusterID
                                End If

                            End If
                        End If
                    Next BlockTwo
                    ' The negative label keeps this module from being picked again in the frontier
                    ' search above. TagContinuousScattered later flips the sign back.
                    BlocksDat(BlockToExpand, 18) = -ClusterID
                End If
            End If
        Next BlockOne
    End Sub

    Public Sub GenRALBEVOInp(FileName1 As String, ByRef ErrorType As String)

        Dim ICON As Integer
        Dim I As Short, J As Short

        Try
            ' File.Delete does not fail when the file is absent. Only errors such as a bad path or
            ' denied access reach the message box and set ErrorType to "File".
            IO.File.Delete(FileName1)
        Catch ex As Exception
            MsgBox(ex.ToString)
            ErrorType = "File"
            Exit Sub
        End Try

        FileClose(1)                            'CLOSE AND THEN OPEN UP THE PROBLEM FILE FOR WRITING
        Try
            FileOpen(1, FileName1, OpenMode.Output, OpenAccess.Write, OpenShare.LockReadWrite)
        Catch ex As Exception
            MsgBox(ex.ToString)
            ErrorType = "File"
            Exit Sub
        End Try
        ' An empty title is replaced in the shared Title itself, not only in the file.
        If Title = "" Then Title = "No title has been specified for this problem."
        If Title = "786786786 786786786" Then Title = "BRIRARIA custom title"
        PrintLine(1, Title)                     '                                TITLE
        PrintLine(1, Nblocks)                   '                                NBLOCKS     (# BLOCKS)
        PrintLine(1, RalbeVoIOBJ)               '                                IOBJ (DISTANCE OPTION)
        PrintLine(1, RalbeVoOrder)              '                                IORDER (SEED)
        ' Sets the cost function code: 1 for no area weight with symmetric flow, 2 for no weight
        ' with asymmetric flow, 3 for weight with symmetric flow and 4 for weight with asymmetric
        ' flow. Padding then forces the asymmetric code, so weight 0.5 with ConSym True and
        ' padding gives 4. Weights below 0.000001 are written as 0.
        If RalbeVoWeight < 0.000001 And ConSym = True Then RalbeVoFunction = 1
        If RalbeVoWeight < 0.000001 And ConSym = False Then RalbeVoFunction = 2
        If RalbeVoWeight > 0.000001 And ConSym = True Then RalbeVoFunction = 3
        If RalbeVoWeight > 0.000001 And ConSym = False Then RalbeVoFunction = 4
        If RalbeVoWeight < 0.000001 And PaddingPresent = True Then RalbeVoFunction = 2
        If RalbeVoWeight > 0.000001 And PaddingPresent = True Then RalbeVoFunction = 4
        PrintLine(1, RalbeVoFunction)           'IFNC
        If RalbeVoWeight < 0.000001 Then RalbeVoWeight = 0.0
        PrintLine(1, RalbeVoWeight)
        PrintLine(1, RalbeVoEnclosure)

        ' Each module takes two lines: its index with the four paddings, then columns 0 to 17 of
        ' BlocksDat. Write separates the values with commas and WriteLine ends the line after the
        ' last one.
        For I = 1 To Nblocks
            WriteLine(1, I, BlocksPadding(I, 1), BlocksPadding(I, 2), BlocksPadding(I, 3), BlocksPadding(I, 4))
            For J = 0 To 16
                Write(1, BlocksDat(I, J))
            Next J
            WriteLine(1, BlocksDat(I, 17))        '18TH COLUMN
        Next I

        Dim Symmetric1Y0N As Integer
        If ConSym = True Then Symmetric1Y0N = 1
        If ConSym = False Then Symmetric1Y0N = 0
        ICON = 0
        PrintLine(1, Symmetric1Y0N)
        For I = 1 To Nblocks
            For J = 1 To Nblocks - 1
                ' Rows and columns of forbidden modules are set to zero in MatrixCost and
                ' MatrixFlow themselves before being written, so the change remains in memory
                ' after the file is closed. The last column is handled separately because it ends
                ' the line.
                If ForbiddenAreaModules(I) = 1 Or ForbiddenAreaModules(J) = 1 Then
                    MatrixCost(I, J) = ICON 'zero flow to and from forbidden modules
                    MatrixFlow(I, J) = ICON
                End If
                Write(1, MatrixCost(I, J))
            Next J
            If ForbiddenAreaModules(I) = 1 Or ForbiddenAreaModules(Nblocks) = 1 Then
                MatrixCost(I, Nblocks) = ICON
                MatrixFlow(I, Nblocks) = ICON
            End If
            WriteLine(1, MatrixCost(I, Nblocks))
        Next I

        PrintLine(1, RalbeVoNBounds) '               '    NO. BOUNDARY CONSTRAINT PAIRS
        For I = 1 To RalbeVoNBounds
            WriteLine(1, RalbeVoBoundPair(I, 1), RalbeVoBoundPair(I, 2), RalbeVoBoundValue(I))
        Next I

        ' Each discrete set takes a line with its index and count, then a line with its values. If
        ' a set has a count of 0, the value loop is skipped and only Discrete(I, 0) is written.
        PrintLine(1, NDiscreteSets)
        For I = 1 To NDiscreteSets
            WriteLine(1, I, NDiscI(I)) '                              I & NM1 DISCRETE COLUMNS
            For J = 1 To NDiscI(I) - 1
                Write(1, Discrete(I, J)) '                              (NM1-1) IN EACH ROW OF OUTPUT FILE
            Next J
            WriteLine(1, Discrete(I, NDiscI(I)))
        Next I

        ' PrintLine puts the boundary count and the designated point on one line. Each boundary
        ' block then takes one line of four values.
        PrintLine(1, NBoundaryBlocks, RalbeVoPointX, RalbeVoPointY)
        For I = 1 To NBoundaryBlocks
            WriteLine(1, BoundaryBlocksDat(I, 1), BoundaryBlocksDat(I, 2), BoundaryBlocksDat(I, 3), BoundaryBlocksDat(I, 4))
        Next I
        FileClose(1)    ' File is output RALBEVO File

    End Sub
    Public Sub CheckRestrictionsOnThisVersion()

        OKGO = False
        ' Val returns 0 for text without a leading number, so the module limit in ProductText(10)
        ' passes nothing in that case. Authorization is required as well.
        If Nblocks <= Val(ProductText(10)) And AuthorizationFlag = True Then OKGO = True
        If OKGO = False Then 'not OK to go; only the built-in example problems are allowed
            ' Without the license check, only three fixed problems pass. They are recognized by
            ' module count, a zero enclosure ratio, and the widths and heights in BlocksDat
            ' columns 3 and 4. For the eight-module problem, modules 1 to 7 are compared.
            If Nblocks = 8 And RalbeVoEnclosure = 0 And BlocksDat(1, 3) = 2 And BlocksDat(1, 4) = 3 And BlocksDat(2, 3) = 4 And
                BlocksDat(2, 4) = 5 And BlocksDat(3, 3) = 2 And BlocksDat(3, 4) = 2 And BlocksDat(4, 3) = 3 And BlocksDat(4, 4) = 3 And
                BlocksDat(5, 3) = 2 And BlocksDat(5, 4) = 4 And BlocksDat(6, 3) = 4 And BlocksDat(6, 4) = 4 And BlocksDat(7, 3) = 4 And
                BlocksDat(7, 4) = 4 Then
                OKGO = True
            ElseIf Nblocks = 3 And RalbeVoEnclosure = 0 And BlocksDat(1, 3) = 8 And BlocksDat(1, 4) = 8 And BlocksDat(2, 3) = 4 And
                BlocksDat(2, 4) = 12 And BlocksDat(3, 3) = 12 And BlocksDat(3, 4) = 4 Then
                OKGO = True
            ElseIf Nblocks = 4 And RalbeVoEnclosure = 0 And BlocksDat(1, 3) = 200 And BlocksDat(1, 4) = 200 And BlocksDat(2, 3) = 400 And
                BlocksDat(2, 4) = 400 And BlocksDat(3, 3) = 600 And BlocksDat(3, 4) = 600 And BlocksDat(4, 3) = 200 And
                BlocksDat(4, 4) = 200 Then
                OKGO = True
            End If
        End If
    End Sub

    Public Sub SavePL0120517(FN As String)

        Dim FSPL As IO.FileStream
        Dim WriterPL As IO.BinaryWriter

        FSPL = New IO.FileStream(FN, IO.FileMode.Create)
        WriterPL = New IO.BinaryWriter(FSPL)

        Dim I As Integer, J As Integer

        ' The title, distance metric, seed and weight are copied from the form controls into the
        ' shared fields before writing. Saving therefore also updates these fields.
        Title = VIPMainForm.ProjectTitleText.Text

        If VIPSplitContainer.DistanceNorm.SelectedIndex = 0 Then RalbeVoIOBJ = 1
        If VIPSplitContainer.DistanceNorm.SelectedIndex = 1 Then RalbeVoIOBJ = 2
        If VIPSplitContainer.DistanceNorm.SelectedIndex = 2 Then RalbeVoIOBJ = 3

        RalbeVoOrder = VIPSplitContainer.ComboBoxSeed.SelectedIndex
        ' When LoopSeedFlag is 1, the seed is saved as -1 instead of the combo box position.
        ' Unlike GenRALBEVOInp, padding does not change the function code here.
        If LoopSeedFlag = 1 Then RalbeVoOrder = -1

        If VIPSplitContainer.ComboBoxCostType.SelectedIndex = 0 Then RalbeVoWeight = 0
        If VIPSplitContainer.ComboBoxCostType.SelectedIndex = 1 Then RalbeVoWeight = Val(VIPSplitContainer.TextWeight.Text)

        If RalbeVoWeight < 0.000001 And ConSym = True Then RalbeVoFunction = 1
        If RalbeVoWeight < 0.000001 And ConSym = False Then RalbeVoFunction = 2
        If RalbeVoWeight > 0.000001 And ConSym = True Then RalbeVoFunction = 3
        If RalbeVoWeight > 0.000001 And ConSym = False Then RalbeVoFunction = 4

        ' The file starts with a 4-byte integer version number, followed by the title, which
        ' BinaryWriter writes with a length prefix.
        J = 120517 'file version
        WriterPL.Write(J)
        WriterPL.Write(Title)

        ' The sign of the module count records PaddingPresent, so five padded modules are stored
        ' as -5.
        If PaddingPresent = True Then
            WriterPL.Write(-Nblocks)
        Else
            WriterPL.Write(Nblocks)
        End If

        WriterPL.Write(RalbeVoIOBJ)
        WriterPL.Write(RalbeVoOrder)
        WriterPL.Write(RalbeVoWeight)
        WriterPL.Write(RalbeVoEnclosure)
        WriterPL.Write(RalbeVoFunction)

        For I = 1 To Nblocks
            For J = 0 To 16
                WriterPL.Write(BlocksDat(I, J))
            Next J
            ' The forbidden flag is packed into column 17 as code plus ten times the flag, so code
            ' 2 on a forbidden module is stored as 12.
            WriterPL.Write(BlocksDat(I, 17) + ForbiddenAreaModules(I) * 10)
        Next I

        WriterPL.Write(ConSym)

        ' MatrixFlow and MatrixUnit are stored row by row for the first Nblocks rows and columns.
        ' MatrixCost is not stored.
        For I = 1 To Nblocks
            For J = 1 To Nblocks - 1
                WriterPL.Write(MatrixFlow(I, J))
            Next J
            WriterPL.Write(MatrixFlow(I, Nblocks))
        Next I

        For I = 1 To Nblocks
            For J = 1 To Nblocks - 1
                WriterPL.Write(MatrixUnit(I, J))
            Next J
            WriterPL.Write(MatrixUnit(I, Nblocks))
        Next I

        WriterPL.Write(RalbeVoNBounds)

        For I = 1 To RalbeVoNBounds
            WriterPL.Write(RalbeVoBoundPair(I, 1))
            WriterPL.Write(RalbeVoBoundPair(I, 2))
            WriterPL.Write(RalbeVoBoundValue(I))
        Next I

        WriterPL.Write(NDiscreteSets)

        For I = 1 To NDiscreteSets
            WriterPL.Write(NDiscI(I))
            For J = 1 To NDiscI(I) - 1
                WriterPL.Write(Discrete(I, J))
            Next J
            WriterPL.Write(Discrete(I, NDiscI(I)))
        Next I

        WriterPL.Write(NColumnsExisting)
        WriterPL.Write(RalbeVoPointX)
        WriterPL.Write(RalbeVoPointY)

        ' Only modules with at least one positive padding are written, each as its index and four
        ' values. The list ends with a record of index 0 that carries row 0 of BlocksPadding.
        If PaddingPresent = True Then 'i.e., this project has at least one padded module
            For I = 1 To Nblocks
                If BlocksPadding(I, 1) > 0 Or BlocksPadding(I, 2) > 0 Or BlocksPadding(I, 3) > 0 Or BlocksPadding(I, 4) > 0 Then
                    WriterPL.Write(I)
                    WriterPL.Write(BlocksPadding(I, 1))
                    WriterPL.Write(BlocksPadding(I, 2))
                    WriterPL.Write(BlocksPadding(I, 3))
                    WriterPL.Write(BlocksPadding(I, 4))
                End If
            Next I
            I = 0
            WriterPL.Write(I)
            WriterPL.Write(BlocksPadding(I, 1))
            WriterPL.Write(BlocksPadding(I, 2))
            WriterPL.Write(BlocksPadding(I, 3))
            WriterPL.Write(BlocksPadding(I, 4))

        End If

        ' Column points, and boundary blocks when the boundary is closed, are written only when
        ' columns exist. A closed boundary with no columns is therefore not saved.
        If NColumnsExisting > 0 Then
            WriterPL.Write(NUsersColumn)
            WriterPL.Write(BoundaryClosedStatus)
            For I = 1 To NColumnsExisting
                WriterPL.Write(ColumnsXY(I, 1))
                WriterPL.Write(ColumnsXY(I, 2))
            Next I

            If BoundaryClosedStatus = True Then
                WriterPL.Write(NBoundaryBlocks)
                For I = 1 To NBoundaryBlocks
                    WriterPL.Write(BoundaryBlocksDat(I, 1))
                    WriterPL.Write(BoundaryBlocksDat(I, 2))
                    WriterPL.Write(BoundaryBlocksDat(I, 3))
                    WriterPL.Write(BoundaryBlocksDat(I, 4))
                Next I
            End If

        End If

        FSPL.Close()

        ProjectSaved = True

    End Sub
    ''' <summary>
    ''' Returns the upper-left and bottom-right corners of module IB twice: first the outer box from
    ''' center and size, then that box shrunk by the module's paddings. Center (10,10), size (6,4)
    ''' and all paddings 1 give outer corners (7,12) and (13,8), and inner corners (8,11) and
    ''' (12,9). Up is positive y.
    ''' </summary>
    Public Sub GetULCBRC(IB As Single, ByRef xulp As Single, ByRef yulp As Single, ByRef xbrp As Single, ByRef ybrp As Single,
                                    ByRef xul As Single, ByRef yul As Single, ByRef xbr As Single, ByRef ybr As Single)

        Dim xc As Single, yc As Single, xd As Single, yd As Single

        xc = XYcen(IB, 1)
        yc = XYcen(IB, 2)
        xd = XYdim(IB, 1)
        yd = XYdim(IB, 2)
        xulp = xc - xd / 2
        yulp = yc + yd / 2
        xbrp = xc + xd / 2
        ybrp = yc - yd / 2
        xul = xulp + BlocksPadding(IB, 3)
        yul = yulp - BlocksPadding(IB, 2)
        xbr = xbrp - BlocksPadding(IB, 1)
        ybr = ybrp + BlocksPadding(IB, 4)

    End Sub

    ''' <summary>
    ''' Removes the first element equal to TermToDelete from the first NArray entries and shifts the
    ''' rest left. Deleting 5 from 3, 5, 7 leaves 3, 7 with NArray 2, while the old last slot keeps
    ''' its 7. A missing term leaves the array and count unchanged.
    ''' </summary>
    Public Sub DeleteSort(Array1() As Single, ByRef NArray As Integer, TermToDelete As Integer)

        If NArray = 0 Then Exit Sub
        Dim ID As Integer
        For K = 1 To NArray
            If Array1(K) = TermToDelete Then
                ID = K
                Exit For
            End If
        Next
        If ID = 0 Then Exit Sub
        For K = ID To NArray - 1
            Array1(K) = Array1(K + 1)
        Next
        NArray = NArray - 1

    End Sub

    ''' <summary>
    ''' Counts matches at every start position, so overlapping ones count: "aaa" holds "aa" twice.
    ''' The default compare ignores case. An empty OrigString returns 0, and a search string longer
    ''' than OrigString leaves the loop empty.
    ''' </summary>
    Public Function CharCount(ByVal OrigString As String, ByVal Chars As String, _
                              Optional ByVal CaseSensitive As Boolean = False) As Long

        Dim Length As Long          'OrigString length
        Dim SearchLength As Long
        Dim SearchSpace As Long
        Dim MatchCount As Long
        Dim I As Long
        Dim Search As String
        Dim Compare As Byte

        'Exit the function if no string was passed.
        If OrigString = "" Then Exit Function

        Length = Len(OrigString)            '** Length of original string.
        SearchLength = Len(Chars)           '** Length of search criteria.
        SearchSpace = Length - SearchLength + 1     '** Determine search motion area.
        Compare = IIf(CaseSensitive, vbBinaryCompare, vbTextCompare)

        ' SearchSpace is the last position where a full-length match can still start. For length 5
        ' and a pattern of 2, positions 1 to 4 are tried.
        For I = 1 To SearchSpace

            Search = Mid(OrigString, I, SearchLength)

            If StrComp(Search, Chars, Compare) = 0 Then MatchCount = MatchCount + 1

        Next I

        Return MatchCount

    End Function
    ''' <summary>
    ''' Measures the control's text in its own font, using a Graphics object taken from the main
    ''' form and disposed straight after, then rounds the height to the nearest whole pixel.
    ''' </summary>
    Public Function TextHeightOnControl(ByVal C As Control) As Integer

        Dim ControlFont As Font
        Dim TextSize As New SizeF
        Dim g As Graphics

        g = VIPMainForm.CreateGraphics()

        ControlFont = C.Font
        TextSize = g.MeasureString(C.Text, ControlFont)
        g.Dispose()
        Return (CInt(TextSize.Height))

    End Function

End Module
