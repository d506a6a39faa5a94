<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class VIPMainForm
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        CurCol = -1
        CurRow = -1
        prCount = 0
        formLoading = True
        firstSoft = True
        DataRowModified = False
        TableSqueezed = False
        dt = New System.Data.DataTable()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Application.EnableVisualStyles()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents labelEnclosingArea As System.Windows.Forms.Label
    Friend WithEvents labelOptimizedCost As System.Windows.Forms.Label
    Friend WithEvents pictureOptimized As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonCreate As System.Windows.Forms.Button
    Friend WithEvents DataGridViewModules As System.Windows.Forms.DataGridView
    Friend WithEvents LabelToolTipDataGrid As System.Windows.Forms.Label
    Friend WithEvents LabelProjectFileName As System.Windows.Forms.Label
    Friend WithEvents LabelProjectFileDate As System.Windows.Forms.Label
    Friend WithEvents ButtonExpandDataGrid As System.Windows.Forms.Button
    Friend WithEvents LabelYellowStatusBar As System.Windows.Forms.Label
    Friend WithEvents LabelGridSize As System.Windows.Forms.Label
    Friend WithEvents textGridsize As System.Windows.Forms.TextBox
    Friend WithEvents buttonZoomAll As System.Windows.Forms.Button
    Friend WithEvents buttonPrev As System.Windows.Forms.Button
    Friend WithEvents buttonNext As System.Windows.Forms.Button
    Friend WithEvents buttonDelete As System.Windows.Forms.Button
    Friend WithEvents buttonDisplayFullMatrix As System.Windows.Forms.Button
    Friend WithEvents LabelGrid As System.Windows.Forms.Label
    Friend WithEvents PictureBoxModule As System.Windows.Forms.PictureBox
    Friend WithEvents labelToolTipPictureBox As System.Windows.Forms.Label
    Friend WithEvents DataGridViewFlows As System.Windows.Forms.DataGridView
    Friend WithEvents LabelNoDataToDisplay As System.Windows.Forms.Label
    Friend WithEvents ButtonModuleZoomIn As System.Windows.Forms.Button
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ButtonModuleZoomOut As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents RadioButtonOutputMode As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonInputMode As System.Windows.Forms.RadioButton
    Friend WithEvents LabelConSym As System.Windows.Forms.Label
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PictureBoxVIPLogo As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBoxModuleControl As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PanelOptimizationDetails As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxStoreVIPBanner As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBannerMatrices As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxGenerateARSet As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxStoreVIPPreference As System.Windows.Forms.PictureBox
    Friend WithEvents PanelModeSnapsizeEtc As System.Windows.Forms.Panel
    Friend WithEvents LabelToolTipDataGridViewFlows As System.Windows.Forms.Label

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    'Positions and sizes of most controls are set at run time by SetControlPosition.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.MainMenu1 = New System.Windows.Forms.MainMenu(Me.components)
        Me.ProjectTitleText = New System.Windows.Forms.TextBox()
        Me.LabelProjectTitleCaption = New System.Windows.Forms.Label()
        Me.labelToolTipPictureBox = New System.Windows.Forms.Label()
        Me.GroupBoxModuleControl = New System.Windows.Forms.GroupBox()
        Me.buttonNext = New System.Windows.Forms.Button()
        Me.buttonPrev = New System.Windows.Forms.Button()
        Me.ButtonModuleZoomIn = New System.Windows.Forms.Button()
        Me.ButtonModuleZoomOut = New System.Windows.Forms.Button()
        Me.buttonZoomAll = New System.Windows.Forms.Button()
        Me.buttonDelete = New System.Windows.Forms.Button()
        Me.ButtonCreate = New System.Windows.Forms.Button()
        Me.LabelGrid = New System.Windows.Forms.Label()
        Me.LabelNoDataToDisplay = New System.Windows.Forms.Label()
        Me.groupOptimizationDetails = New System.Windows.Forms.GroupBox()
        Me.PanelOptimizationDetails = New System.Windows.Forms.Panel()
        Me.labelOptimizedCost = New System.Windows.Forms.Label()
        Me.textOptimizedCost = New System.Windows.Forms.Label()
        Me.labelEnclosingArea = New System.Windows.Forms.Label()
        Me.textEnclosingArea = New System.Windows.Forms.Label()
        Me.labelEnclosingLength = New System.Windows.Forms.Label()
        Me.textEnclosingLength = New System.Windows.Forms.Label()
        Me.labelEnclosingWidth = New System.Windows.Forms.Label()
        Me.textEnclosingWidth = New System.Windows.Forms.Label()
        Me.labelEnclosingAR = New System.Windows.Forms.Label()
        Me.textEnclosingAR = New System.Windows.Forms.Label()
        Me.PictureBoxModule = New System.Windows.Forms.PictureBox()
        Me.PanelModeSnapsizeEtc = New System.Windows.Forms.Panel()
        Me.RadioButtonInputMode = New System.Windows.Forms.RadioButton()
        Me.RadioButtonOutputMode = New System.Windows.Forms.RadioButton()
        Me.LabelGridSize = New System.Windows.Forms.Label()
        Me.textGridsize = New System.Windows.Forms.TextBox()
        Me.ButtonExpandDataGrid = New System.Windows.Forms.Button()
        Me.LabelYellowStatusBar = New System.Windows.Forms.Label()
        Me.LabelConSym = New System.Windows.Forms.Label()
        Me.buttonDisplayFullMatrix = New System.Windows.Forms.Button()
        Me.LabelToolTipDataGridViewFlows = New System.Windows.Forms.Label()
        Me.pictureOptimized = New System.Windows.Forms.PictureBox()
        Me.DataGridViewFlows = New System.Windows.Forms.DataGridView()
        Me.DataGridViewModules = New System.Windows.Forms.DataGridView()
        Me.LabelToolTipDataGrid = New System.Windows.Forms.Label()
        Me.LabelProjectFileName = New System.Windows.Forms.Label()
        Me.LabelProjectFileDate = New System.Windows.Forms.Label()
        Me.PictureBoxVIPLogo = New System.Windows.Forms.PictureBox()
        Me.PictureBoxBanner = New System.Windows.Forms.PictureBox()
        Me.labelUnderRALBEVOBanner = New System.Windows.Forms.Label()
        Me.PictureBoxStoreVIPBanner = New System.Windows.Forms.PictureBox()
        Me.PictureBoxStoreVIPPreference = New System.Windows.Forms.PictureBox()
        Me.PictureBoxGenerateARSet = New System.Windows.Forms.PictureBox()
        Me.PictureBoxBannerMatrices = New System.Windows.Forms.PictureBox()
        Me.ToolStrip = New System.Windows.Forms.ToolStrip()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerSoftModule = New System.Windows.Forms.Timer(Me.components)
        Me.toolTipMain = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBoxModuleControl.SuspendLayout()
        Me.groupOptimizationDetails.SuspendLayout()
        Me.PanelOptimizationDetails.SuspendLayout()
        CType(Me.PictureBoxModule, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelModeSnapsizeEtc.SuspendLayout()
        CType(Me.pictureOptimized, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewFlows, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewModules, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxVIPLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxStoreVIPBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxStoreVIPPreference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxGenerateARSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBannerMatrices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'ProjectTitleText
        '
        Me.ProjectTitleText.Name = "ProjectTitleText"
        '
        'LabelProjectTitleCaption
        '
        Me.LabelProjectTitleCaption.Name = "LabelProjectTitleCaption"
        Me.LabelProjectTitleCaption.Text = "Project Title:"
        '
        'labelToolTipPictureBox
        '
        Me.labelToolTipPictureBox.Name = "labelToolTipPictureBox"
        '
        'GroupBoxModuleControl
        '
        Me.GroupBoxModuleControl.Controls.Add(Me.buttonNext)
        Me.GroupBoxModuleControl.Controls.Add(Me.buttonPrev)
        Me.GroupBoxModuleControl.Controls.Add(Me.ButtonModuleZoomIn)
        Me.GroupBoxModuleControl.Controls.Add(Me.ButtonModuleZoomOut)
        Me.GroupBoxModuleControl.Controls.Add(Me.buttonZoomAll)
        Me.GroupBoxModuleControl.Controls.Add(Me.buttonDelete)
        Me.GroupBoxModuleControl.Controls.Add(Me.ButtonCreate)
        Me.GroupBoxModuleControl.Name = "GroupBoxModuleControl"
        Me.GroupBoxModuleControl.Size = New System.Drawing.Size(50, 250)
        '
        'buttonNext
        '
        Me.buttonNext.Location = New System.Drawing.Point(5, 15)
        Me.buttonNext.Name = "buttonNext"
        Me.buttonNext.Size = New System.Drawing.Size(40, 23)
        Me.buttonNext.Text = ">"
        '
        'buttonPrev
        '
        Me.buttonPrev.Location = New System.Drawing.Point(5, 45)
        Me.buttonPrev.Name = "buttonPrev"
        Me.buttonPrev.Size = New System.Drawing.Size(40, 23)
        Me.buttonPrev.Text = "<"
        '
        'ButtonModuleZoomIn
        '
        Me.ButtonModuleZoomIn.Location = New System.Drawing.Point(5, 75)
        Me.ButtonModuleZoomIn.Name = "ButtonModuleZoomIn"
        Me.ButtonModuleZoomIn.Size = New System.Drawing.Size(40, 23)
        Me.ButtonModuleZoomIn.Text = "Z+"
        '
        'ButtonModuleZoomOut
        '
        Me.ButtonModuleZoomOut.Location = New System.Drawing.Point(5, 105)
        Me.ButtonModuleZoomOut.Name = "ButtonModuleZoomOut"
        Me.ButtonModuleZoomOut.Size = New System.Drawing.Size(40, 23)
        Me.ButtonModuleZoomOut.Text = "Z-"
        '
        'buttonZoomAll
        '
        Me.buttonZoomAll.Location = New System.Drawing.Point(5, 135)
        Me.buttonZoomAll.Name = "buttonZoomAll"
        Me.buttonZoomAll.Size = New System.Drawing.Size(40, 23)
        Me.buttonZoomAll.Text = "All"
        '
        'buttonDelete
        '
        Me.buttonDelete.Location = New System.Drawing.Point(5, 165)
        Me.buttonDelete.Name = "buttonDelete"
        Me.buttonDelete.Size = New System.Drawing.Size(40, 23)
        Me.buttonDelete.Text = "Del"
        '
        'ButtonCreate
        '
        Me.ButtonCreate.Location = New System.Drawing.Point(5, 195)
        Me.ButtonCreate.Name = "ButtonCreate"
        Me.ButtonCreate.Size = New System.Drawing.Size(40, 23)
        Me.ButtonCreate.Text = "+"
        '
        'LabelGrid
        '
        Me.LabelGrid.AutoSize = True
        Me.LabelGrid.Name = "LabelGrid"
        Me.LabelGrid.Text = "x,y"
        '
        'LabelNoDataToDisplay
        '
        Me.LabelNoDataToDisplay.Name = "LabelNoDataToDisplay"
        Me.LabelNoDataToDisplay.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'groupOptimizationDetails
        '
        Me.groupOptimizationDetails.Controls.Add(Me.PanelOptimizationDetails)
        Me.groupOptimizationDetails.Name = "groupOptimizationDetails"
        Me.groupOptimizationDetails.Text = "Optimization Details"
        '
        'PanelOptimizationDetails
        '
        Me.PanelOptimizationDetails.Controls.Add(Me.labelOptimizedCost)
        Me.PanelOptimizationDetails.Controls.Add(Me.textOptimizedCost)
        Me.PanelOptimizationDetails.Controls.Add(Me.labelEnclosingArea)
        Me.PanelOptimizationDetails.Controls.Add(Me.textEnclosingArea)
        Me.PanelOptimizationDetails.Controls.Add(Me.labelEnclosingLength)
        Me.PanelOptimizationDetails.Controls.Add(Me.textEnclosingLength)
        Me.PanelOptimizationDetails.Controls.Add(Me.labelEnclosingWidth)
        Me.PanelOptimizationDetails.Controls.Add(Me.textEnclosingWidth)
        Me.PanelOptimizationDetails.Controls.Add(Me.labelEnclosingAR)
        Me.PanelOptimizationDetails.Controls.Add(Me.textEnclosingAR)
        Me.PanelOptimizationDetails.Name = "PanelOptimizationDetails"
        Me.PanelOptimizationDetails.Size = New System.Drawing.Size(300, 140)
        '
        'labelOptimizedCost
        '
        Me.labelOptimizedCost.Location = New System.Drawing.Point(10, 10)
        Me.labelOptimizedCost.Name = "labelOptimizedCost"
        Me.labelOptimizedCost.Size = New System.Drawing.Size(150, 20)
        Me.labelOptimizedCost.Text = "Optimized cost:"
        '
        'textOptimizedCost
        '
        Me.textOptimizedCost.Location = New System.Drawing.Point(170, 10)
        Me.textOptimizedCost.Name = "textOptimizedCost"
        Me.textOptimizedCost.Size = New System.Drawing.Size(120, 20)
        '
        'labelEnclosingArea
        '
        Me.labelEnclosingArea.Location = New System.Drawing.Point(10, 35)
        Me.labelEnclosingArea.Name = "labelEnclosingArea"
        Me.labelEnclosingArea.Size = New System.Drawing.Size(150, 20)
        Me.labelEnclosingArea.Text = "Enclosing area:"
        '
        'textEnclosingArea
        '
        Me.textEnclosingArea.Location = New System.Drawing.Point(170, 35)
        Me.textEnclosingArea.Name = "textEnclosingArea"
        Me.textEnclosingArea.Size = New System.Drawing.Size(120, 20)
        '
        'labelEnclosingLength
        '
        Me.labelEnclosingLength.Location = New System.Drawing.Point(10, 60)
        Me.labelEnclosingLength.Name = "labelEnclosingLength"
        Me.labelEnclosingLength.Size = New System.Drawing.Size(150, 20)
        Me.labelEnclosingLength.Text = "Enclosing length:"
        '
        'textEnclosingLength
        '
        Me.textEnclosingLength.Location = New System.Drawing.Point(170, 60)
        Me.textEnclosingLength.Name = "textEnclosingLength"
        Me.textEnclosingLength.Size = New System.Drawing.Size(120, 20)
        '
        'labelEnclosingWidth
        '
        Me.labelEnclosingWidth.Location = New System.Drawing.Point(10, 85)
        Me.labelEnclosingWidth.Name = "labelEnclosingWidth"
        Me.labelEnclosingWidth.Size = New System.Drawing.Size(150, 20)
        Me.labelEnclosingWidth.Text = "Enclosing width:"
        '
        'textEnclosingWidth
        '
        Me.textEnclosingWidth.Location = New System.Drawing.Point(170, 85)
        Me.textEnclosingWidth.Name = "textEnclosingWidth"
        Me.textEnclosingWidth.Size = New System.Drawing.Size(120, 20)
        '
        'labelEnclosingAR
        '
        Me.labelEnclosingAR.Location = New System.Drawing.Point(10, 110)
        Me.labelEnclosingAR.Name = "labelEnclosingAR"
        Me.labelEnclosingAR.Size = New System.Drawing.Size(150, 20)
        Me.labelEnclosingAR.Text = "Enclosing aspect ratio:"
        '
        'textEnclosingAR
        '
        Me.textEnclosingAR.Location = New System.Drawing.Point(170, 110)
        Me.textEnclosingAR.Name = "textEnclosingAR"
        Me.textEnclosingAR.Size = New System.Drawing.Size(120, 20)
        '
        'PictureBoxModule
        '
        Me.PictureBoxModule.BackColor = System.Drawing.Color.White
        Me.PictureBoxModule.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBoxModule.Name = "PictureBoxModule"
        '
        'PanelModeSnapsizeEtc
        '
        Me.PanelModeSnapsizeEtc.Controls.Add(Me.RadioButtonInputMode)
        Me.PanelModeSnapsizeEtc.Controls.Add(Me.RadioButtonOutputMode)
        Me.PanelModeSnapsizeEtc.Controls.Add(Me.LabelGridSize)
        Me.PanelModeSnapsizeEtc.Controls.Add(Me.textGridsize)
        Me.PanelModeSnapsizeEtc.Controls.Add(Me.ButtonExpandDataGrid)
        Me.PanelModeSnapsizeEtc.Controls.Add(Me.LabelYellowStatusBar)
        Me.PanelModeSnapsizeEtc.Controls.Add(Me.LabelConSym)
        Me.PanelModeSnapsizeEtc.Name = "PanelModeSnapsizeEtc"
        Me.PanelModeSnapsizeEtc.Size = New System.Drawing.Size(200, 250)
        '
        'RadioButtonInputMode
        '
        Me.RadioButtonInputMode.Checked = True
        Me.RadioButtonInputMode.Location = New System.Drawing.Point(10, 10)
        Me.RadioButtonInputMode.Name = "RadioButtonInputMode"
        Me.RadioButtonInputMode.Size = New System.Drawing.Size(180, 24)
        Me.RadioButtonInputMode.TabStop = True
        Me.RadioButtonInputMode.Text = "Input Mode"
        '
        'RadioButtonOutputMode
        '
        Me.RadioButtonOutputMode.Location = New System.Drawing.Point(10, 35)
        Me.RadioButtonOutputMode.Name = "RadioButtonOutputMode"
        Me.RadioButtonOutputMode.Size = New System.Drawing.Size(180, 24)
        Me.RadioButtonOutputMode.Text = "Output Mode"
        '
        'LabelGridSize
        '
        Me.LabelGridSize.Location = New System.Drawing.Point(10, 73)
        Me.LabelGridSize.Name = "LabelGridSize"
        Me.LabelGridSize.Size = New System.Drawing.Size(80, 20)
        Me.LabelGridSize.Text = "Grid size:"
        '
        'textGridsize
        '
        Me.textGridsize.Location = New System.Drawing.Point(95, 70)
        Me.textGridsize.Name = "textGridsize"
        Me.textGridsize.Size = New System.Drawing.Size(60, 20)
        Me.textGridsize.Text = "1"
        '
        'ButtonExpandDataGrid
        '
        Me.ButtonExpandDataGrid.Location = New System.Drawing.Point(10, 105)
        Me.ButtonExpandDataGrid.Name = "ButtonExpandDataGrid"
        Me.ButtonExpandDataGrid.Size = New System.Drawing.Size(145, 23)
        Me.ButtonExpandDataGrid.Text = "Hide Banner"
        '
        'LabelYellowStatusBar
        '
        Me.LabelYellowStatusBar.BackColor = System.Drawing.Color.Yellow
        Me.LabelYellowStatusBar.Location = New System.Drawing.Point(10, 140)
        Me.LabelYellowStatusBar.Name = "LabelYellowStatusBar"
        Me.LabelYellowStatusBar.Size = New System.Drawing.Size(180, 40)
        '
        'LabelConSym
        '
        Me.LabelConSym.Location = New System.Drawing.Point(10, 185)
        Me.LabelConSym.Name = "LabelConSym"
        Me.LabelConSym.Size = New System.Drawing.Size(40, 20)
        Me.LabelConSym.Visible = False
        '
        'buttonDisplayFullMatrix
        '
        Me.buttonDisplayFullMatrix.Name = "buttonDisplayFullMatrix"
        Me.buttonDisplayFullMatrix.Size = New System.Drawing.Size(23, 23)
        '
        'LabelToolTipDataGridViewFlows
        '
        Me.LabelToolTipDataGridViewFlows.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelToolTipDataGridViewFlows.Name = "LabelToolTipDataGridViewFlows"
        Me.LabelToolTipDataGridViewFlows.Text = "Cost/Flow Matrix Elements Input: To display full matrix click here .... "
        '
        'pictureOptimized
        '
        Me.pictureOptimized.BackColor = System.Drawing.Color.White
        Me.pictureOptimized.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pictureOptimized.Name = "pictureOptimized"
        '
        'DataGridViewFlows
        '
        Me.DataGridViewFlows.AllowUserToAddRows = False
        Me.DataGridViewFlows.AllowUserToDeleteRows = False
        Me.DataGridViewFlows.Name = "DataGridViewFlows"
        '
        'DataGridViewModules
        '
        Me.DataGridViewModules.AllowUserToAddRows = False
        Me.DataGridViewModules.AllowUserToDeleteRows = False
        Me.DataGridViewModules.Name = "DataGridViewModules"
        '
        'LabelToolTipDataGrid
        '
        Me.LabelToolTipDataGrid.Name = "LabelToolTipDataGrid"
        '
        'LabelProjectFileName
        '
        Me.LabelProjectFileName.Name = "LabelProjectFileName"
        '
        'LabelProjectFileDate
        '
        Me.LabelProjectFileDate.Name = "LabelProjectFileDate"
        Me.LabelProjectFileDate.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PictureBoxVIPLogo
        '
        Me.PictureBoxVIPLogo.Image = My.Resources.Resources.RALBEVO_2010_Large_c
        Me.PictureBoxVIPLogo.Name = "PictureBoxVIPLogo"
        '
        'PictureBoxBanner
        '
        Me.PictureBoxBanner.Image = My.Resources.Resources.VIPRALBEVO18Banner
        Me.PictureBoxBanner.Name = "PictureBoxBanner"
        '
        'labelUnderRALBEVOBanner
        '
        Me.labelUnderRALBEVOBanner.Name = "labelUnderRALBEVOBanner"
        Me.labelUnderRALBEVOBanner.Text = "RALBEVO Guarantee"
        '
        'PictureBoxStoreVIPBanner
        '
        Me.PictureBoxStoreVIPBanner.Image = My.Resources.Resources.VIPRALBEVO18Banner
        Me.PictureBoxStoreVIPBanner.Name = "PictureBoxStoreVIPBanner"
        Me.PictureBoxStoreVIPBanner.Size = New System.Drawing.Size(20, 20)
        Me.PictureBoxStoreVIPBanner.Visible = False
        '
        'PictureBoxStoreVIPPreference
        '
        Me.PictureBoxStoreVIPPreference.Image = My.Resources.Resources.BannerHardSoft
        Me.PictureBoxStoreVIPPreference.Name = "PictureBoxStoreVIPPreference"
        Me.PictureBoxStoreVIPPreference.Size = New System.Drawing.Size(20, 20)
        Me.PictureBoxStoreVIPPreference.Visible = False
        '
        'PictureBoxGenerateARSet
        '
        Me.PictureBoxGenerateARSet.Image = My.Resources.Resources.BannerModuleGeometry
        Me.PictureBoxGenerateARSet.Name = "PictureBoxGenerateARSet"
        Me.PictureBoxGenerateARSet.Size = New System.Drawing.Size(20, 20)
        Me.PictureBoxGenerateARSet.Visible = False
        '
        'PictureBoxBannerMatrices
        '
        Me.PictureBoxBannerMatrices.Image = My.Resources.Resources.BannerFlowCostMatrices
        Me.PictureBoxBannerMatrices.Name = "PictureBoxBannerMatrices"
        Me.PictureBoxBannerMatrices.Size = New System.Drawing.Size(20, 20)
        Me.PictureBoxBannerMatrices.Visible = False
        '
        'ToolStrip
        '
        Me.ToolStrip.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.toolStripSeparator, Me.ToolStripProgressBar1, Me.ToolStripSeparator5})
        Me.ToolStrip.Name = "ToolStrip"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Maximum = 1000
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(200, 16)
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        '
        'VIPMainForm
        '
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1200, 800)
        Me.ControlBox = False
        Me.Controls.Add(Me.GroupBoxModuleControl)
        Me.Controls.Add(Me.LabelGrid)
        Me.Controls.Add(Me.LabelNoDataToDisplay)
        Me.Controls.Add(Me.groupOptimizationDetails)
        Me.Controls.Add(Me.PictureBoxModule)
        Me.Controls.Add(Me.buttonDisplayFullMatrix)
        Me.Controls.Add(Me.LabelToolTipDataGridViewFlows)
        Me.Controls.Add(Me.pictureOptimized)
        Me.Controls.Add(Me.DataGridViewFlows)
        Me.Controls.Add(Me.PanelModeSnapsizeEtc)
        Me.Controls.Add(Me.labelToolTipPictureBox)
        Me.Controls.Add(Me.ProjectTitleText)
        Me.Controls.Add(Me.LabelProjectTitleCaption)
        Me.Controls.Add(Me.ToolStrip)
        Me.Controls.Add(Me.DataGridViewModules)
        Me.Controls.Add(Me.LabelToolTipDataGrid)
        Me.Controls.Add(Me.LabelProjectFileName)
        Me.Controls.Add(Me.LabelProjectFileDate)
        Me.Controls.Add(Me.PictureBoxVIPLogo)
        Me.Controls.Add(Me.PictureBoxBanner)
        Me.Controls.Add(Me.labelUnderRALBEVOBanner)
        Me.Controls.Add(Me.PictureBoxStoreVIPBanner)
        Me.Controls.Add(Me.PictureBoxStoreVIPPreference)
        Me.Controls.Add(Me.PictureBoxGenerateARSet)
        Me.Controls.Add(Me.PictureBoxBannerMatrices)
        Me.Name = "VIPMainForm"
        Me.Text = "VIP-RALBEVO 18"
        Me.GroupBoxModuleControl.ResumeLayout(False)
        Me.groupOptimizationDetails.ResumeLayout(False)
        Me.PanelOptimizationDetails.ResumeLayout(False)
        CType(Me.PictureBoxModule, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelModeSnapsizeEtc.ResumeLayout(False)
        Me.PanelModeSnapsizeEtc.PerformLayout()
        CType(Me.pictureOptimized, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewFlows, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewModules, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxVIPLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBanner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxStoreVIPBanner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxStoreVIPPreference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxGenerateARSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBannerMatrices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStrip.ResumeLayout(False)
        Me.ToolStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region

End Class
