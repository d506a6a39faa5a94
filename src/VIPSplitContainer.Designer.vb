<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPSplitContainer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VIPSplitContainer))
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.LabelHeadingModuleAttributes = New System.Windows.Forms.Label()
        Me.PanelAttributes = New System.Windows.Forms.Panel()
        Me.PictureBoxGenerateARSet = New System.Windows.Forms.PictureBox()
        Me.LabelGenerateAR = New System.Windows.Forms.Label()
        Me.PictureBoxMatrices = New System.Windows.Forms.PictureBox()
        Me.PictureBoxPadding = New System.Windows.Forms.PictureBox()
        Me.PictureBoxPD = New System.Windows.Forms.PictureBox()
        Me.PictureBoxPreference = New System.Windows.Forms.PictureBox()
        Me.PictureBoxAnchor = New System.Windows.Forms.PictureBox()
        Me.LabelMatrices = New System.Windows.Forms.Label()
        Me.LabelPadding = New System.Windows.Forms.Label()
        Me.LabelPDPoints = New System.Windows.Forms.Label()
        Me.LabelPreference = New System.Windows.Forms.Label()
        Me.LabelAnchor = New System.Windows.Forms.Label()
        Me.LabelHeadingConstraints = New System.Windows.Forms.Label()
        Me.PanelConstraints = New System.Windows.Forms.Panel()
        Me.PictureBoxDistanceBounds = New System.Windows.Forms.PictureBox()
        Me.PictureBoxEnclosure = New System.Windows.Forms.PictureBox()
        Me.PictureBoxBoundary = New System.Windows.Forms.PictureBox()
        Me.LabelDistanceBounds = New System.Windows.Forms.Label()
        Me.LabelEnclosureAspectRatios = New System.Windows.Forms.Label()
        Me.LabelBoundaryConstraints = New System.Windows.Forms.Label()
        Me.LabelHeadingOptimization = New System.Windows.Forms.Label()
        Me.PanelOptimization = New System.Windows.Forms.Panel()
        Me.PictureBoxSeed = New System.Windows.Forms.PictureBox()
        Me.PictureBoxAreaWeight = New System.Windows.Forms.PictureBox()
        Me.PictureBoxDistanceNorm = New System.Windows.Forms.PictureBox()
        Me.PictureBoxCostType = New System.Windows.Forms.PictureBox()
        Me.PictureBoxOptimize = New System.Windows.Forms.PictureBox()
        Me.PictureBoxAnalyze = New System.Windows.Forms.PictureBox()
        Me.TextWeight = New System.Windows.Forms.TextBox()
        Me.ComboBoxCostType = New System.Windows.Forms.ComboBox()
        Me.DistanceNorm = New System.Windows.Forms.ComboBox()
        Me.ComboBoxSeed = New System.Windows.Forms.ComboBox()
        Me.LabelSeed = New System.Windows.Forms.Label()
        Me.LabelAnalyze = New System.Windows.Forms.Label()
        Me.LabelAreaWeight = New System.Windows.Forms.Label()
        Me.LabelCostType = New System.Windows.Forms.Label()
        Me.LabelDistanceNorm = New System.Windows.Forms.Label()
        Me.LabelOptimize = New System.Windows.Forms.Label()
        Me.LabelHeadingOutput = New System.Windows.Forms.Label()
        Me.PanelFile = New System.Windows.Forms.Panel()
        Me.PictureBoxImport = New System.Windows.Forms.PictureBox()
        Me.LabelImport = New System.Windows.Forms.Label()
        Me.PictureBoxExport = New System.Windows.Forms.PictureBox()
        Me.PictureBoxPrintOutputData = New System.Windows.Forms.PictureBox()
        Me.PictureBoxPrintLayout = New System.Windows.Forms.PictureBox()
        Me.PictureBoxPrintModuleProperties = New System.Windows.Forms.PictureBox()
        Me.LabelPrintLayout = New System.Windows.Forms.Label()
        Me.LabelPrintModuleProperties = New System.Windows.Forms.Label()
        Me.LabelPrintOutputData = New System.Windows.Forms.Label()
        Me.LabelExport = New System.Windows.Forms.Label()
        Me.LabelHeadingLicense = New System.Windows.Forms.Label()
        Me.PanelHelp = New System.Windows.Forms.Panel()
        Me.PictureBoxPCIdentification = New System.Windows.Forms.PictureBox()
        Me.PictureBoxAuthorize = New System.Windows.Forms.PictureBox()
        Me.PictureBoxLicenseInfo = New System.Windows.Forms.PictureBox()
        Me.PictureBoxCopyRight = New System.Windows.Forms.PictureBox()
        Me.LabelPCIdentification = New System.Windows.Forms.Label()
        Me.LabelAuthorize = New System.Windows.Forms.Label()
        Me.LabelLicenseInfo = New System.Windows.Forms.Label()
        Me.LabelCopyRight = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.LabelHeadingBenchmarks = New System.Windows.Forms.Label()
        Me.PanelBenchmark = New System.Windows.Forms.Panel()
        Me.ComboBoxBenchmark = New System.Windows.Forms.ComboBox()
        Me.PanelHome = New System.Windows.Forms.Panel()
        Me.LabelHeadingHome = New System.Windows.Forms.Label()
        Me.PictureBoxHome = New System.Windows.Forms.PictureBox()
        Me.ToolStripTop = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonNew = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonOpen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonSave = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonImportModuleData = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonRun = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonAnalyze = New System.Windows.Forms.ToolStripButton()
        Me.File1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.FlowLayoutPanel1.SuspendLayout()
        Me.PanelAttributes.SuspendLayout()
        CType(Me.PictureBoxGenerateARSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxMatrices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPadding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPreference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAnchor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelConstraints.SuspendLayout()
        CType(Me.PictureBoxDistanceBounds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxEnclosure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxBoundary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelOptimization.SuspendLayout()
        CType(Me.PictureBoxSeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAreaWeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxDistanceNorm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCostType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxOptimize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAnalyze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFile.SuspendLayout()
        CType(Me.PictureBoxImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPrintOutputData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPrintLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPrintModuleProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelHelp.SuspendLayout()
        CType(Me.PictureBoxPCIdentification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxAuthorize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxLicenseInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxCopyRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.PanelBenchmark.SuspendLayout()
        Me.PanelHome.SuspendLayout()
        CType(Me.PictureBoxHome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ToolStripTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(6)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.AutoScroll = True
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.LightBlue
        Me.SplitContainer1.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.ToolStripTop)
        Me.SplitContainer1.Panel1.Controls.Add(Me.File1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.White
        Me.SplitContainer1.Size = New System.Drawing.Size(2040, 1783)
        Me.SplitContainer1.SplitterDistance = 510
        Me.SplitContainer1.SplitterWidth = 8
        Me.SplitContainer1.TabIndex = 0
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.AutoScroll = True
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.LightSteelBlue
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelHeadingModuleAttributes)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelAttributes)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelHeadingConstraints)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelConstraints)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelHeadingOptimization)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelOptimization)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelHeadingOutput)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelFile)
        Me.FlowLayoutPanel1.Controls.Add(Me.LabelHeadingLicense)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelHelp)
        Me.FlowLayoutPanel1.Controls.Add(Me.Panel1)
        Me.FlowLayoutPanel1.Controls.Add(Me.PanelHome)
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 54)
        Me.FlowLayoutPanel1.Margin = New System.Windows.Forms.Padding(6)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(504, 2278)
        Me.FlowLayoutPanel1.TabIndex = 0
        '
        'LabelHeadingModuleAttributes
        '
        Me.LabelHeadingModuleAttributes.BackColor = System.Drawing.Color.Transparent
        Me.LabelHeadingModuleAttributes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelHeadingModuleAttributes.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeadingModuleAttributes.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelHeadingModuleAttributes.Location = New System.Drawing.Point(6, 0)
        Me.LabelHeadingModuleAttributes.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelHeadingModuleAttributes.Name = "LabelHeadingModuleAttributes"
        Me.LabelHeadingModuleAttributes.Size = New System.Drawing.Size(428, 77)
        Me.LabelHeadingModuleAttributes.TabIndex = 7
        Me.LabelHeadingModuleAttributes.Text = "Module"
        Me.LabelHeadingModuleAttributes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelAttributes
        '
        Me.PanelAttributes.Controls.Add(Me.PictureBoxGenerateARSet)
        Me.PanelAttributes.Controls.Add(Me.LabelGenerateAR)
        Me.PanelAttributes.Controls.Add(Me.PictureBoxMatrices)
        Me.PanelAttributes.Controls.Add(Me.PictureBoxPadding)
        Me.PanelAttributes.Controls.Add(Me.PictureBoxPD)
        Me.PanelAttributes.Controls.Add(Me.PictureBoxPreference)
        Me.PanelAttributes.Controls.Add(Me.PictureBoxAnchor)
        Me.PanelAttributes.Controls.Add(Me.LabelMatrices)
        Me.PanelAttributes.Controls.Add(Me.LabelPadding)
        Me.PanelAttributes.Controls.Add(Me.LabelPDPoints)
        Me.PanelAttributes.Controls.Add(Me.LabelPreference)
        Me.PanelAttributes.Controls.Add(Me.LabelAnchor)
        Me.PanelAttributes.Location = New System.Drawing.Point(6, 83)
        Me.PanelAttributes.Margin = New System.Windows.Forms.Padding(6)
        Me.PanelAttributes.Name = "PanelAttributes"
        Me.PanelAttributes.Size = New System.Drawing.Size(428, 368)
        Me.PanelAttributes.TabIndex = 6
        '
        'PictureBoxGenerateARSet
        '
        Me.PictureBoxGenerateARSet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxGenerateARSet.Image = CType(resources.GetObject("PictureBoxGenerateARSet.Image"), System.Drawing.Image)
        Me.PictureBoxGenerateARSet.Location = New System.Drawing.Point(6, 68)
        Me.PictureBoxGenerateARSet.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxGenerateARSet.Name = "PictureBoxGenerateARSet"
        Me.PictureBoxGenerateARSet.Size = New System.Drawing.Size(23, 23)
        Me.PictureBoxGenerateARSet.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxGenerateARSet.TabIndex = 10
        Me.PictureBoxGenerateARSet.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxGenerateARSet, "Generate sets of discrete aspect ratios")
        '
        'LabelGenerateAR
        '
        Me.LabelGenerateAR.BackColor = System.Drawing.Color.Transparent
        Me.LabelGenerateAR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelGenerateAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGenerateAR.ForeColor = System.Drawing.Color.Black
        Me.LabelGenerateAR.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelGenerateAR.Location = New System.Drawing.Point(60, 71)
        Me.LabelGenerateAR.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelGenerateAR.Name = "LabelGenerateAR"
        Me.LabelGenerateAR.Size = New System.Drawing.Size(358, 38)
        Me.LabelGenerateAR.TabIndex = 11
        Me.LabelGenerateAR.Text = "Generate AR"
        Me.LabelGenerateAR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelGenerateAR, "Generate sets of discrete aspect ratios")
        '
        'PictureBoxMatrices
        '
        Me.PictureBoxMatrices.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxMatrices.Image = CType(resources.GetObject("PictureBoxMatrices.Image"), System.Drawing.Image)
        Me.PictureBoxMatrices.Location = New System.Drawing.Point(6, 310)
        Me.PictureBoxMatrices.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxMatrices.Name = "PictureBoxMatrices"
        Me.PictureBoxMatrices.Size = New System.Drawing.Size(23, 23)
        Me.PictureBoxMatrices.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxMatrices.TabIndex = 0
        Me.PictureBoxMatrices.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxMatrices, "Input or import flow and cost matrices")
        '
        'PictureBoxPadding
        '
        Me.PictureBoxPadding.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxPadding.Image = My.Resources.Resources.padding
        Me.PictureBoxPadding.Location = New System.Drawing.Point(6, 250)
        Me.PictureBoxPadding.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxPadding.Name = "PictureBoxPadding"
        Me.PictureBoxPadding.Size = New System.Drawing.Size(23, 23)
        Me.PictureBoxPadding.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxPadding.TabIndex = 0
        Me.PictureBoxPadding.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxPadding, "Specify padding (empty space around modules)")
        '
        'PictureBoxPD
        '
        Me.PictureBoxPD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxPD.Image = CType(resources.GetObject("PictureBoxPD.Image"), System.Drawing.Image)
        Me.PictureBoxPD.Location = New System.Drawing.Point(6, 187)
        Me.PictureBoxPD.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxPD.Name = "PictureBoxPD"
        Me.PictureBoxPD.Size = New System.Drawing.Size(23, 23)
        Me.PictureBoxPD.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxPD.TabIndex = 0
        Me.PictureBoxPD.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxPD, "Specify Pick-up and Drop-off points")
        '
        'PictureBoxPreference
        '
        Me.PictureBoxPreference.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxPreference.Image = CType(resources.GetObject("PictureBoxPreference.Image"), System.Drawing.Image)
        Me.PictureBoxPreference.Location = New System.Drawing.Point(6, 7)
        Me.PictureBoxPreference.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxPreference.Name = "PictureBoxPreference"
        Me.PictureBoxPreference.Size = New System.Drawing.Size(23, 21)
        Me.PictureBoxPreference.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxPreference.TabIndex = 0
        Me.PictureBoxPreference.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxPreference, "Default values fro module properties")
        '
        'PictureBoxAnchor
        '
        Me.PictureBoxAnchor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxAnchor.Image = CType(resources.GetObject("PictureBoxAnchor.Image"), System.Drawing.Image)
        Me.PictureBoxAnchor.Location = New System.Drawing.Point(6, 124)
        Me.PictureBoxAnchor.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxAnchor.Name = "PictureBoxAnchor"
        Me.PictureBoxAnchor.Size = New System.Drawing.Size(23, 23)
        Me.PictureBoxAnchor.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxAnchor.TabIndex = 0
        Me.PictureBoxAnchor.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxAnchor, "Specify position of anchored modules")
        '
        'LabelMatrices
        '
        Me.LabelMatrices.BackColor = System.Drawing.Color.Transparent
        Me.LabelMatrices.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelMatrices.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelMatrices.ForeColor = System.Drawing.Color.Black
        Me.LabelMatrices.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelMatrices.Location = New System.Drawing.Point(60, 314)
        Me.LabelMatrices.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelMatrices.Name = "LabelMatrices"
        Me.LabelMatrices.Size = New System.Drawing.Size(358, 38)
        Me.LabelMatrices.TabIndex = 9
        Me.LabelMatrices.Text = "Matrices"
        Me.LabelMatrices.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelMatrices, "Input or import flow and cost matrices")
        '
        'LabelPadding
        '
        Me.LabelPadding.BackColor = System.Drawing.Color.Transparent
        Me.LabelPadding.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPadding.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPadding.ForeColor = System.Drawing.Color.Black
        Me.LabelPadding.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelPadding.Location = New System.Drawing.Point(60, 254)
        Me.LabelPadding.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelPadding.Name = "LabelPadding"
        Me.LabelPadding.Size = New System.Drawing.Size(358, 38)
        Me.LabelPadding.TabIndex = 9
        Me.LabelPadding.Text = "Padding"
        Me.LabelPadding.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelPadding, "Specify padding (empty space around modules)")
        '
        'LabelPDPoints
        '
        Me.LabelPDPoints.BackColor = System.Drawing.Color.Transparent
        Me.LabelPDPoints.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPDPoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPDPoints.ForeColor = System.Drawing.Color.Black
        Me.LabelPDPoints.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelPDPoints.Location = New System.Drawing.Point(60, 193)
        Me.LabelPDPoints.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelPDPoints.Name = "LabelPDPoints"
        Me.LabelPDPoints.Size = New System.Drawing.Size(358, 38)
        Me.LabelPDPoints.TabIndex = 8
        Me.LabelPDPoints.Text = "PD Points"
        Me.LabelPDPoints.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelPDPoints, "Specify Pick-up and Drop-off points")
        '
        'LabelPreference
        '
        Me.LabelPreference.BackColor = System.Drawing.Color.Transparent
        Me.LabelPreference.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPreference.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPreference.ForeColor = System.Drawing.Color.Black
        Me.LabelPreference.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelPreference.Location = New System.Drawing.Point(60, 10)
        Me.LabelPreference.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelPreference.Name = "LabelPreference"
        Me.LabelPreference.Size = New System.Drawing.Size(358, 38)
        Me.LabelPreference.TabIndex = 7
        Me.LabelPreference.Text = "Preferences"
        Me.LabelPreference.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelPreference, "Default values fro module properties")
        '
        'LabelAnchor
        '
        Me.LabelAnchor.BackColor = System.Drawing.Color.Transparent
        Me.LabelAnchor.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelAnchor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnchor.ForeColor = System.Drawing.Color.Black
        Me.LabelAnchor.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelAnchor.Location = New System.Drawing.Point(60, 132)
        Me.LabelAnchor.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelAnchor.Name = "LabelAnchor"
        Me.LabelAnchor.Size = New System.Drawing.Size(358, 38)
        Me.LabelAnchor.TabIndex = 7
        Me.LabelAnchor.Text = "Anchor "
        Me.LabelAnchor.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelAnchor, "Specify position of anchored modules")
        '
        'LabelHeadingConstraints
        '
        Me.LabelHeadingConstraints.BackColor = System.Drawing.Color.Transparent
        Me.LabelHeadingConstraints.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelHeadingConstraints.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeadingConstraints.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelHeadingConstraints.Location = New System.Drawing.Point(6, 457)
        Me.LabelHeadingConstraints.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelHeadingConstraints.Name = "LabelHeadingConstraints"
        Me.LabelHeadingConstraints.Size = New System.Drawing.Size(428, 77)
        Me.LabelHeadingConstraints.TabIndex = 8
        Me.LabelHeadingConstraints.Text = "Constraints"
        Me.LabelHeadingConstraints.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelConstraints
        '
        Me.PanelConstraints.Controls.Add(Me.PictureBoxDistanceBounds)
        Me.PanelConstraints.Controls.Add(Me.PictureBoxEnclosure)
        Me.PanelConstraints.Controls.Add(Me.PictureBoxBoundary)
        Me.PanelConstraints.Controls.Add(Me.LabelDistanceBounds)
        Me.PanelConstraints.Controls.Add(Me.LabelEnclosureAspectRatios)
        Me.PanelConstraints.Controls.Add(Me.LabelBoundaryConstraints)
        Me.PanelConstraints.Location = New System.Drawing.Point(6, 540)
        Me.PanelConstraints.Margin = New System.Windows.Forms.Padding(6)
        Me.PanelConstraints.Name = "PanelConstraints"
        Me.PanelConstraints.Size = New System.Drawing.Size(428, 200)
        Me.PanelConstraints.TabIndex = 9
        '
        'PictureBoxDistanceBounds
        '
        Me.PictureBoxDistanceBounds.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxDistanceBounds.Image = CType(resources.GetObject("PictureBoxDistanceBounds.Image"), System.Drawing.Image)
        Me.PictureBoxDistanceBounds.Location = New System.Drawing.Point(6, 140)
        Me.PictureBoxDistanceBounds.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxDistanceBounds.Name = "PictureBoxDistanceBounds"
        Me.PictureBoxDistanceBounds.Size = New System.Drawing.Size(23, 23)
        Me.PictureBoxDistanceBounds.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxDistanceBounds.TabIndex = 11
        Me.PictureBoxDistanceBounds.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxDistanceBounds, "Specify upper bound on inter-module distances in optimized layout")
        '
        'PictureBoxEnclosure
        '
        Me.PictureBoxEnclosure.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxEnclosure.Image = CType(resources.GetObject("PictureBoxEnclosure.Image"), System.Drawing.Image)
        Me.PictureBoxEnclosure.Location = New System.Drawing.Point(6, 73)
        Me.PictureBoxEnclosure.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxEnclosure.Name = "PictureBoxEnclosure"
        Me.PictureBoxEnclosure.Size = New System.Drawing.Size(22, 23)
        Me.PictureBoxEnclosure.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxEnclosure.TabIndex = 10
        Me.PictureBoxEnclosure.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxEnclosure, "Specify preferred aspect ratio for rectangular enclosing boundary")
        '
        'PictureBoxBoundary
        '
        Me.PictureBoxBoundary.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxBoundary.Image = CType(resources.GetObject("PictureBoxBoundary.Image"), System.Drawing.Image)
        Me.PictureBoxBoundary.Location = New System.Drawing.Point(6, 6)
        Me.PictureBoxBoundary.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxBoundary.Name = "PictureBoxBoundary"
        Me.PictureBoxBoundary.Size = New System.Drawing.Size(23, 23)
        Me.PictureBoxBoundary.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxBoundary.TabIndex = 9
        Me.PictureBoxBoundary.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxBoundary, "Specify a bounadry shape for optimized layout")
        '
        'LabelDistanceBounds
        '
        Me.LabelDistanceBounds.BackColor = System.Drawing.Color.Transparent
        Me.LabelDistanceBounds.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelDistanceBounds.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDistanceBounds.ForeColor = System.Drawing.Color.Black
        Me.LabelDistanceBounds.Location = New System.Drawing.Point(60, 146)
        Me.LabelDistanceBounds.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelDistanceBounds.Name = "LabelDistanceBounds"
        Me.LabelDistanceBounds.Size = New System.Drawing.Size(358, 38)
        Me.LabelDistanceBounds.TabIndex = 7
        Me.LabelDistanceBounds.Text = "Distance Bounds"
        Me.LabelDistanceBounds.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelDistanceBounds, "Specify upper bound on inter-module distances in optimized layout")
        '
        'LabelEnclosureAspectRatios
        '
        Me.LabelEnclosureAspectRatios.BackColor = System.Drawing.Color.Transparent
        Me.LabelEnclosureAspectRatios.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelEnclosureAspectRatios.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEnclosureAspectRatios.ForeColor = System.Drawing.Color.Black
        Me.LabelEnclosureAspectRatios.Location = New System.Drawing.Point(60, 79)
        Me.LabelEnclosureAspectRatios.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelEnclosureAspectRatios.Name = "LabelEnclosureAspectRatios"
        Me.LabelEnclosureAspectRatios.Size = New System.Drawing.Size(358, 38)
        Me.LabelEnclosureAspectRatios.TabIndex = 6
        Me.LabelEnclosureAspectRatios.Text = "Enclosure Aspect Ratio"
        Me.LabelEnclosureAspectRatios.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelEnclosureAspectRatios, "Specify preferred aspect ratio for rectangular enclosing boundary")
        '
        'LabelBoundaryConstraints
        '
        Me.LabelBoundaryConstraints.BackColor = System.Drawing.Color.Transparent
        Me.LabelBoundaryConstraints.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelBoundaryConstraints.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBoundaryConstraints.ForeColor = System.Drawing.Color.Black
        Me.LabelBoundaryConstraints.Location = New System.Drawing.Point(60, 12)
        Me.LabelBoundaryConstraints.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelBoundaryConstraints.Name = "LabelBoundaryConstraints"
        Me.LabelBoundaryConstraints.Size = New System.Drawing.Size(358, 38)
        Me.LabelBoundaryConstraints.TabIndex = 5
        Me.LabelBoundaryConstraints.Text = "Boundary"
        Me.LabelBoundaryConstraints.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelBoundaryConstraints, "Specify a bounadry shape for optimized layout")
        '
        'LabelHeadingOptimization
        '
        Me.LabelHeadingOptimization.BackColor = System.Drawing.Color.Transparent
        Me.LabelHeadingOptimization.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelHeadingOptimization.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeadingOptimization.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelHeadingOptimization.Location = New System.Drawing.Point(6, 746)
        Me.LabelHeadingOptimization.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelHeadingOptimization.Name = "LabelHeadingOptimization"
        Me.LabelHeadingOptimization.Size = New System.Drawing.Size(428, 77)
        Me.LabelHeadingOptimization.TabIndex = 10
        Me.LabelHeadingOptimization.Text = "Optimization"
        Me.LabelHeadingOptimization.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelOptimization
        '
        Me.PanelOptimization.Controls.Add(Me.PictureBoxSeed)
        Me.PanelOptimization.Controls.Add(Me.PictureBoxAreaWeight)
        Me.PanelOptimization.Controls.Add(Me.PictureBoxDistanceNorm)
        Me.PanelOptimization.Controls.Add(Me.PictureBoxCostType)
        Me.PanelOptimization.Controls.Add(Me.PictureBoxOptimize)
        Me.PanelOptimization.Controls.Add(Me.PictureBoxAnalyze)
        Me.PanelOptimization.Controls.Add(Me.TextWeight)
        Me.PanelOptimization.Controls.Add(Me.ComboBoxCostType)
        Me.PanelOptimization.Controls.Add(Me.DistanceNorm)
        Me.PanelOptimization.Controls.Add(Me.ComboBoxSeed)
        Me.PanelOptimization.Controls.Add(Me.LabelSeed)
        Me.PanelOptimization.Controls.Add(Me.LabelAnalyze)
        Me.PanelOptimization.Controls.Add(Me.LabelAreaWeight)
        Me.PanelOptimization.Controls.Add(Me.LabelCostType)
        Me.PanelOptimization.Controls.Add(Me.LabelDistanceNorm)
        Me.PanelOptimization.Controls.Add(Me.LabelOptimize)
        Me.PanelOptimization.ForeColor = System.Drawing.Color.Blue
        Me.PanelOptimization.Location = New System.Drawing.Point(6, 829)
        Me.PanelOptimization.Margin = New System.Windows.Forms.Padding(6)
        Me.PanelOptimization.Name = "PanelOptimization"
        Me.PanelOptimization.Size = New System.Drawing.Size(428, 383)
        Me.PanelOptimization.TabIndex = 11
        '
        'PictureBoxSeed
        '
        Me.PictureBoxSeed.Cursor = System.Windows.Forms.Cursors.No
        Me.PictureBoxSeed.Image = CType(resources.GetObject("PictureBoxSeed.Image"), System.Drawing.Image)
        Me.PictureBoxSeed.Location = New System.Drawing.Point(7, 195)
        Me.PictureBoxSeed.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxSeed.Name = "PictureBoxSeed"
        Me.PictureBoxSeed.Size = New System.Drawing.Size(24, 24)
        Me.PictureBoxSeed.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxSeed.TabIndex = 55
        Me.PictureBoxSeed.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxSeed, "Specify a seed for the optimization algorithm")
        '
        'PictureBoxAreaWeight
        '
        Me.PictureBoxAreaWeight.Cursor = System.Windows.Forms.Cursors.No
        Me.PictureBoxAreaWeight.Image = CType(resources.GetObject("PictureBoxAreaWeight.Image"), System.Drawing.Image)
        Me.PictureBoxAreaWeight.Location = New System.Drawing.Point(7, 69)
        Me.PictureBoxAreaWeight.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxAreaWeight.Name = "PictureBoxAreaWeight"
        Me.PictureBoxAreaWeight.Size = New System.Drawing.Size(22, 23)
        Me.PictureBoxAreaWeight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxAreaWeight.TabIndex = 54
        Me.PictureBoxAreaWeight.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxAreaWeight, "Specify a weight on the area of the rectangle enclosing the optimized layout")
        '
        'PictureBoxDistanceNorm
        '
        Me.PictureBoxDistanceNorm.Cursor = System.Windows.Forms.Cursors.No
        Me.PictureBoxDistanceNorm.Image = CType(resources.GetObject("PictureBoxDistanceNorm.Image"), System.Drawing.Image)
        Me.PictureBoxDistanceNorm.Location = New System.Drawing.Point(7, 132)
        Me.PictureBoxDistanceNorm.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxDistanceNorm.Name = "PictureBoxDistanceNorm"
        Me.PictureBoxDistanceNorm.Size = New System.Drawing.Size(24, 23)
        Me.PictureBoxDistanceNorm.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxDistanceNorm.TabIndex = 53
        Me.PictureBoxDistanceNorm.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxDistanceNorm, "Specify a distance norm for cost function calculation")
        '
        'PictureBoxCostType
        '
        Me.PictureBoxCostType.Cursor = System.Windows.Forms.Cursors.No
        Me.PictureBoxCostType.Image = CType(resources.GetObject("PictureBoxCostType.Image"), System.Drawing.Image)
        Me.PictureBoxCostType.Location = New System.Drawing.Point(7, 6)
        Me.PictureBoxCostType.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxCostType.Name = "PictureBoxCostType"
        Me.PictureBoxCostType.Size = New System.Drawing.Size(22, 23)
        Me.PictureBoxCostType.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxCostType.TabIndex = 52
        Me.PictureBoxCostType.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxCostType, "Choose between a simple cost function or composite with weight on the area")
        '
        'PictureBoxOptimize
        '
        Me.PictureBoxOptimize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxOptimize.Image = CType(resources.GetObject("PictureBoxOptimize.Image"), System.Drawing.Image)
        Me.PictureBoxOptimize.Location = New System.Drawing.Point(7, 259)
        Me.PictureBoxOptimize.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxOptimize.Name = "PictureBoxOptimize"
        Me.PictureBoxOptimize.Size = New System.Drawing.Size(23, 23)
        Me.PictureBoxOptimize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxOptimize.TabIndex = 51
        Me.PictureBoxOptimize.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxOptimize, "Start optimization")
        '
        'PictureBoxAnalyze
        '
        Me.PictureBoxAnalyze.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxAnalyze.Image = CType(resources.GetObject("PictureBoxAnalyze.Image"), System.Drawing.Image)
        Me.PictureBoxAnalyze.Location = New System.Drawing.Point(6, 322)
        Me.PictureBoxAnalyze.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxAnalyze.Name = "PictureBoxAnalyze"
        Me.PictureBoxAnalyze.Size = New System.Drawing.Size(21, 21)
        Me.PictureBoxAnalyze.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxAnalyze.TabIndex = 50
        Me.PictureBoxAnalyze.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxAnalyze, "Compare and analyse the optimized layout fpr optimality")
        '
        'TextWeight
        '
        Me.TextWeight.Location = New System.Drawing.Point(258, 79)
        Me.TextWeight.Margin = New System.Windows.Forms.Padding(6)
        Me.TextWeight.Name = "TextWeight"
        Me.TextWeight.Size = New System.Drawing.Size(156, 31)
        Me.TextWeight.TabIndex = 0
        '
        'ComboBoxCostType
        '
        Me.ComboBoxCostType.FormattingEnabled = True
        Me.ComboBoxCostType.Location = New System.Drawing.Point(258, 15)
        Me.ComboBoxCostType.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBoxCostType.Name = "ComboBoxCostType"
        Me.ComboBoxCostType.Size = New System.Drawing.Size(156, 33)
        Me.ComboBoxCostType.TabIndex = 0
        '
        'DistanceNorm
        '
        Me.DistanceNorm.FormattingEnabled = True
        Me.DistanceNorm.Location = New System.Drawing.Point(258, 141)
        Me.DistanceNorm.Margin = New System.Windows.Forms.Padding(6)
        Me.DistanceNorm.Name = "DistanceNorm"
        Me.DistanceNorm.Size = New System.Drawing.Size(156, 33)
        Me.DistanceNorm.TabIndex = 0
        '
        'ComboBoxSeed
        '
        Me.ComboBoxSeed.BackColor = System.Drawing.Color.White
        Me.ComboBoxSeed.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxSeed.FormattingEnabled = True
        Me.ComboBoxSeed.Location = New System.Drawing.Point(258, 204)
        Me.ComboBoxSeed.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBoxSeed.Name = "ComboBoxSeed"
        Me.ComboBoxSeed.Size = New System.Drawing.Size(156, 33)
        Me.ComboBoxSeed.TabIndex = 48
        '
        'LabelSeed
        '
        Me.LabelSeed.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSeed.ForeColor = System.Drawing.Color.Black
        Me.LabelSeed.Location = New System.Drawing.Point(60, 201)
        Me.LabelSeed.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelSeed.Name = "LabelSeed"
        Me.LabelSeed.Size = New System.Drawing.Size(186, 38)
        Me.LabelSeed.TabIndex = 47
        Me.LabelSeed.Text = "Seed"
        Me.LabelSeed.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelSeed, "Specify a seed for the optimization algorithm")
        '
        'LabelAnalyze
        '
        Me.LabelAnalyze.BackColor = System.Drawing.Color.Transparent
        Me.LabelAnalyze.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelAnalyze.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAnalyze.ForeColor = System.Drawing.Color.Black
        Me.LabelAnalyze.Location = New System.Drawing.Point(60, 327)
        Me.LabelAnalyze.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelAnalyze.Name = "LabelAnalyze"
        Me.LabelAnalyze.Size = New System.Drawing.Size(358, 38)
        Me.LabelAnalyze.TabIndex = 6
        Me.LabelAnalyze.Text = "Analyze"
        Me.LabelAnalyze.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelAnalyze, "Compare and analyse the optimized layout fpr optimality")
        '
        'LabelAreaWeight
        '
        Me.LabelAreaWeight.BackColor = System.Drawing.Color.Transparent
        Me.LabelAreaWeight.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelAreaWeight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAreaWeight.ForeColor = System.Drawing.Color.Black
        Me.LabelAreaWeight.Location = New System.Drawing.Point(60, 75)
        Me.LabelAreaWeight.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelAreaWeight.Name = "LabelAreaWeight"
        Me.LabelAreaWeight.Size = New System.Drawing.Size(186, 38)
        Me.LabelAreaWeight.TabIndex = 5
        Me.LabelAreaWeight.Text = "Area Weight"
        Me.LabelAreaWeight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelAreaWeight, "Specify a weight on the area of the rectangle enclosing the optimized layout")
        '
        'LabelCostType
        '
        Me.LabelCostType.BackColor = System.Drawing.Color.Transparent
        Me.LabelCostType.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelCostType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCostType.ForeColor = System.Drawing.Color.Black
        Me.LabelCostType.Location = New System.Drawing.Point(60, 12)
        Me.LabelCostType.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelCostType.Name = "LabelCostType"
        Me.LabelCostType.Size = New System.Drawing.Size(186, 38)
        Me.LabelCostType.TabIndex = 5
        Me.LabelCostType.Text = "Cost Type"
        Me.LabelCostType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelCostType, "Choose between a simple cost function or composite with weight on the area")
        '
        'LabelDistanceNorm
        '
        Me.LabelDistanceNorm.BackColor = System.Drawing.Color.Transparent
        Me.LabelDistanceNorm.Cursor = System.Windows.Forms.Cursors.Default
        Me.LabelDistanceNorm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDistanceNorm.ForeColor = System.Drawing.Color.Black
        Me.LabelDistanceNorm.Location = New System.Drawing.Point(60, 138)
        Me.LabelDistanceNorm.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelDistanceNorm.Name = "LabelDistanceNorm"
        Me.LabelDistanceNorm.Size = New System.Drawing.Size(186, 38)
        Me.LabelDistanceNorm.TabIndex = 5
        Me.LabelDistanceNorm.Text = "Distance Norm"
        Me.LabelDistanceNorm.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelDistanceNorm, "Specify a distance norm for cost function calculation")
        '
        'LabelOptimize
        '
        Me.LabelOptimize.BackColor = System.Drawing.Color.Transparent
        Me.LabelOptimize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelOptimize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOptimize.ForeColor = System.Drawing.Color.Black
        Me.LabelOptimize.Location = New System.Drawing.Point(60, 264)
        Me.LabelOptimize.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelOptimize.Name = "LabelOptimize"
        Me.LabelOptimize.Size = New System.Drawing.Size(358, 38)
        Me.LabelOptimize.TabIndex = 5
        Me.LabelOptimize.Text = "Optimize"
        Me.LabelOptimize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelOptimize, "Start optimization")
        '
        'LabelHeadingOutput
        '
        Me.LabelHeadingOutput.BackColor = System.Drawing.Color.Transparent
        Me.LabelHeadingOutput.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelHeadingOutput.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeadingOutput.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelHeadingOutput.Location = New System.Drawing.Point(6, 1218)
        Me.LabelHeadingOutput.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelHeadingOutput.Name = "LabelHeadingOutput"
        Me.LabelHeadingOutput.Size = New System.Drawing.Size(428, 77)
        Me.LabelHeadingOutput.TabIndex = 7
        Me.LabelHeadingOutput.Text = "Import/Export"
        Me.LabelHeadingOutput.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelFile
        '
        Me.PanelFile.Controls.Add(Me.PictureBoxImport)
        Me.PanelFile.Controls.Add(Me.LabelImport)
        Me.PanelFile.Controls.Add(Me.PictureBoxExport)
        Me.PanelFile.Controls.Add(Me.PictureBoxPrintOutputData)
        Me.PanelFile.Controls.Add(Me.PictureBoxPrintLayout)
        Me.PanelFile.Controls.Add(Me.PictureBoxPrintModuleProperties)
        Me.PanelFile.Controls.Add(Me.LabelPrintLayout)
        Me.PanelFile.Controls.Add(Me.LabelPrintModuleProperties)
        Me.PanelFile.Controls.Add(Me.LabelPrintOutputData)
        Me.PanelFile.Controls.Add(Me.LabelExport)
        Me.PanelFile.Location = New System.Drawing.Point(6, 1301)
        Me.PanelFile.Margin = New System.Windows.Forms.Padding(6)
        Me.PanelFile.Name = "PanelFile"
        Me.PanelFile.Size = New System.Drawing.Size(428, 342)
        Me.PanelFile.TabIndex = 5
        '
        'PictureBoxImport
        '
        Me.PictureBoxImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxImport.Image = CType(resources.GetObject("PictureBoxImport.Image"), System.Drawing.Image)
        Me.PictureBoxImport.Location = New System.Drawing.Point(8, 23)
        Me.PictureBoxImport.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxImport.Name = "PictureBoxImport"
        Me.PictureBoxImport.Size = New System.Drawing.Size(23, 23)
        Me.PictureBoxImport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxImport.TabIndex = 55
        Me.PictureBoxImport.TabStop = False
        '
        'LabelImport
        '
        Me.LabelImport.BackColor = System.Drawing.Color.Transparent
        Me.LabelImport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelImport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelImport.ForeColor = System.Drawing.Color.Black
        Me.LabelImport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LabelImport.Location = New System.Drawing.Point(62, 27)
        Me.LabelImport.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelImport.Name = "LabelImport"
        Me.LabelImport.Size = New System.Drawing.Size(358, 38)
        Me.LabelImport.TabIndex = 56
        Me.LabelImport.Text = "Import"
        Me.LabelImport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelImport, "Import module data and matrices")
        '
        'PictureBoxExport
        '
        Me.PictureBoxExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxExport.Image = CType(resources.GetObject("PictureBoxExport.Image"), System.Drawing.Image)
        Me.PictureBoxExport.Location = New System.Drawing.Point(6, 81)
        Me.PictureBoxExport.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxExport.Name = "PictureBoxExport"
        Me.PictureBoxExport.Size = New System.Drawing.Size(22, 23)
        Me.PictureBoxExport.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxExport.TabIndex = 54
        Me.PictureBoxExport.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxExport, "Export module dimensions, matrices and AutoCAD script")
        '
        'PictureBoxPrintOutputData
        '
        Me.PictureBoxPrintOutputData.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxPrintOutputData.Image = CType(resources.GetObject("PictureBoxPrintOutputData.Image"), System.Drawing.Image)
        Me.PictureBoxPrintOutputData.Location = New System.Drawing.Point(6, 212)
        Me.PictureBoxPrintOutputData.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxPrintOutputData.Name = "PictureBoxPrintOutputData"
        Me.PictureBoxPrintOutputData.Size = New System.Drawing.Size(22, 23)
        Me.PictureBoxPrintOutputData.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxPrintOutputData.TabIndex = 53
        Me.PictureBoxPrintOutputData.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxPrintOutputData, "Display optimized layout data on notepad")
        '
        'PictureBoxPrintLayout
        '
        Me.PictureBoxPrintLayout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxPrintLayout.Image = CType(resources.GetObject("PictureBoxPrintLayout.Image"), System.Drawing.Image)
        Me.PictureBoxPrintLayout.Location = New System.Drawing.Point(6, 277)
        Me.PictureBoxPrintLayout.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxPrintLayout.Name = "PictureBoxPrintLayout"
        Me.PictureBoxPrintLayout.Size = New System.Drawing.Size(22, 23)
        Me.PictureBoxPrintLayout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxPrintLayout.TabIndex = 52
        Me.PictureBoxPrintLayout.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxPrintLayout, "Print the optimized layout data")
        '
        'PictureBoxPrintModuleProperties
        '
        Me.PictureBoxPrintModuleProperties.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxPrintModuleProperties.Image = CType(resources.GetObject("PictureBoxPrintModuleProperties.Image"), System.Drawing.Image)
        Me.PictureBoxPrintModuleProperties.Location = New System.Drawing.Point(6, 146)
        Me.PictureBoxPrintModuleProperties.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxPrintModuleProperties.Name = "PictureBoxPrintModuleProperties"
        Me.PictureBoxPrintModuleProperties.Size = New System.Drawing.Size(22, 23)
        Me.PictureBoxPrintModuleProperties.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxPrintModuleProperties.TabIndex = 51
        Me.PictureBoxPrintModuleProperties.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxPrintModuleProperties, "Print module data on the default printer")
        '
        'LabelPrintLayout
        '
        Me.LabelPrintLayout.BackColor = System.Drawing.Color.Transparent
        Me.LabelPrintLayout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPrintLayout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPrintLayout.ForeColor = System.Drawing.Color.Black
        Me.LabelPrintLayout.Location = New System.Drawing.Point(60, 283)
        Me.LabelPrintLayout.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelPrintLayout.Name = "LabelPrintLayout"
        Me.LabelPrintLayout.Size = New System.Drawing.Size(358, 38)
        Me.LabelPrintLayout.TabIndex = 14
        Me.LabelPrintLayout.Text = "Print Layout Data"
        Me.LabelPrintLayout.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelPrintLayout, "Print the optimized layout data")
        '
        'LabelPrintModuleProperties
        '
        Me.LabelPrintModuleProperties.BackColor = System.Drawing.Color.Transparent
        Me.LabelPrintModuleProperties.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPrintModuleProperties.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPrintModuleProperties.ForeColor = System.Drawing.Color.Black
        Me.LabelPrintModuleProperties.Location = New System.Drawing.Point(60, 152)
        Me.LabelPrintModuleProperties.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelPrintModuleProperties.Name = "LabelPrintModuleProperties"
        Me.LabelPrintModuleProperties.Size = New System.Drawing.Size(358, 38)
        Me.LabelPrintModuleProperties.TabIndex = 13
        Me.LabelPrintModuleProperties.Text = "Print Module Data"
        Me.LabelPrintModuleProperties.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelPrintModuleProperties, "Print module data on the default printer")
        '
        'LabelPrintOutputData
        '
        Me.LabelPrintOutputData.BackColor = System.Drawing.Color.Transparent
        Me.LabelPrintOutputData.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPrintOutputData.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPrintOutputData.ForeColor = System.Drawing.Color.Black
        Me.LabelPrintOutputData.Location = New System.Drawing.Point(60, 217)
        Me.LabelPrintOutputData.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelPrintOutputData.Name = "LabelPrintOutputData"
        Me.LabelPrintOutputData.Size = New System.Drawing.Size(358, 38)
        Me.LabelPrintOutputData.TabIndex = 7
        Me.LabelPrintOutputData.Text = "Display Layout Data"
        Me.LabelPrintOutputData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelPrintOutputData, "Display optimized layout data on notepad")
        '
        'LabelExport
        '
        Me.LabelExport.BackColor = System.Drawing.Color.Transparent
        Me.LabelExport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelExport.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelExport.ForeColor = System.Drawing.Color.Black
        Me.LabelExport.Location = New System.Drawing.Point(60, 87)
        Me.LabelExport.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelExport.Name = "LabelExport"
        Me.LabelExport.Size = New System.Drawing.Size(358, 38)
        Me.LabelExport.TabIndex = 6
        Me.LabelExport.Text = "Export"
        Me.LabelExport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelExport, "Export module dimensions, matrices and AutoCAD script")
        '
        'LabelHeadingLicense
        '
        Me.LabelHeadingLicense.BackColor = System.Drawing.Color.Transparent
        Me.LabelHeadingLicense.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelHeadingLicense.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeadingLicense.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelHeadingLicense.Location = New System.Drawing.Point(6, 1649)
        Me.LabelHeadingLicense.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelHeadingLicense.Name = "LabelHeadingLicense"
        Me.LabelHeadingLicense.Size = New System.Drawing.Size(428, 77)
        Me.LabelHeadingLicense.TabIndex = 14
        Me.LabelHeadingLicense.Text = "License"
        Me.LabelHeadingLicense.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelHelp
        '
        Me.PanelHelp.Controls.Add(Me.PictureBoxPCIdentification)
        Me.PanelHelp.Controls.Add(Me.PictureBoxAuthorize)
        Me.PanelHelp.Controls.Add(Me.PictureBoxLicenseInfo)
        Me.PanelHelp.Controls.Add(Me.PictureBoxCopyRight)
        Me.PanelHelp.Controls.Add(Me.LabelPCIdentification)
        Me.PanelHelp.Controls.Add(Me.LabelAuthorize)
        Me.PanelHelp.Controls.Add(Me.LabelLicenseInfo)
        Me.PanelHelp.Controls.Add(Me.LabelCopyRight)
        Me.PanelHelp.Location = New System.Drawing.Point(6, 1732)
        Me.PanelHelp.Margin = New System.Windows.Forms.Padding(6)
        Me.PanelHelp.Name = "PanelHelp"
        Me.PanelHelp.Size = New System.Drawing.Size(428, 256)
        Me.PanelHelp.TabIndex = 15
        '
        'PictureBoxPCIdentification
        '
        Me.PictureBoxPCIdentification.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxPCIdentification.Image = CType(resources.GetObject("PictureBoxPCIdentification.Image"), System.Drawing.Image)
        Me.PictureBoxPCIdentification.Location = New System.Drawing.Point(6, 196)
        Me.PictureBoxPCIdentification.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxPCIdentification.Name = "PictureBoxPCIdentification"
        Me.PictureBoxPCIdentification.Size = New System.Drawing.Size(22, 23)
        Me.PictureBoxPCIdentification.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxPCIdentification.TabIndex = 56
        Me.PictureBoxPCIdentification.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxPCIdentification, "Generate PC identification file for obtaining single PC license")
        '
        'PictureBoxAuthorize
        '
        Me.PictureBoxAuthorize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxAuthorize.Image = CType(resources.GetObject("PictureBoxAuthorize.Image"), System.Drawing.Image)
        Me.PictureBoxAuthorize.Location = New System.Drawing.Point(6, 133)
        Me.PictureBoxAuthorize.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxAuthorize.Name = "PictureBoxAuthorize"
        Me.PictureBoxAuthorize.Size = New System.Drawing.Size(22, 23)
        Me.PictureBoxAuthorize.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxAuthorize.TabIndex = 55
        Me.PictureBoxAuthorize.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxAuthorize, "Actiavte VIP-RALBEVO license file")
        '
        'PictureBoxLicenseInfo
        '
        Me.PictureBoxLicenseInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxLicenseInfo.Image = CType(resources.GetObject("PictureBoxLicenseInfo.Image"), System.Drawing.Image)
        Me.PictureBoxLicenseInfo.Location = New System.Drawing.Point(6, 69)
        Me.PictureBoxLicenseInfo.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxLicenseInfo.Name = "PictureBoxLicenseInfo"
        Me.PictureBoxLicenseInfo.Size = New System.Drawing.Size(22, 23)
        Me.PictureBoxLicenseInfo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxLicenseInfo.TabIndex = 54
        Me.PictureBoxLicenseInfo.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxLicenseInfo, "Display license information")
        '
        'PictureBoxCopyRight
        '
        Me.PictureBoxCopyRight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxCopyRight.Image = CType(resources.GetObject("PictureBoxCopyRight.Image"), System.Drawing.Image)
        Me.PictureBoxCopyRight.Location = New System.Drawing.Point(6, 6)
        Me.PictureBoxCopyRight.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxCopyRight.Name = "PictureBoxCopyRight"
        Me.PictureBoxCopyRight.Size = New System.Drawing.Size(22, 23)
        Me.PictureBoxCopyRight.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxCopyRight.TabIndex = 52
        Me.PictureBoxCopyRight.TabStop = False
        Me.ToolTip1.SetToolTip(Me.PictureBoxCopyRight, "Display VIP-RALBEVO copyright information")
        '
        'LabelPCIdentification
        '
        Me.LabelPCIdentification.BackColor = System.Drawing.Color.Transparent
        Me.LabelPCIdentification.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelPCIdentification.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelPCIdentification.ForeColor = System.Drawing.Color.Black
        Me.LabelPCIdentification.Location = New System.Drawing.Point(60, 202)
        Me.LabelPCIdentification.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelPCIdentification.Name = "LabelPCIdentification"
        Me.LabelPCIdentification.Size = New System.Drawing.Size(358, 38)
        Me.LabelPCIdentification.TabIndex = 8
        Me.LabelPCIdentification.Text = "PC Identification"
        Me.LabelPCIdentification.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelPCIdentification, "Generate PC identification file for obtaining single PC license")
        '
        'LabelAuthorize
        '
        Me.LabelAuthorize.BackColor = System.Drawing.Color.Transparent
        Me.LabelAuthorize.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelAuthorize.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAuthorize.ForeColor = System.Drawing.Color.Black
        Me.LabelAuthorize.Location = New System.Drawing.Point(60, 138)
        Me.LabelAuthorize.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelAuthorize.Name = "LabelAuthorize"
        Me.LabelAuthorize.Size = New System.Drawing.Size(358, 38)
        Me.LabelAuthorize.TabIndex = 7
        Me.LabelAuthorize.Text = "Authorize"
        Me.LabelAuthorize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelAuthorize, "Actiavte VIP-RALBEVO license file")
        '
        'LabelLicenseInfo
        '
        Me.LabelLicenseInfo.BackColor = System.Drawing.Color.Transparent
        Me.LabelLicenseInfo.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelLicenseInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLicenseInfo.ForeColor = System.Drawing.Color.Black
        Me.LabelLicenseInfo.Location = New System.Drawing.Point(60, 75)
        Me.LabelLicenseInfo.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelLicenseInfo.Name = "LabelLicenseInfo"
        Me.LabelLicenseInfo.Size = New System.Drawing.Size(358, 38)
        Me.LabelLicenseInfo.TabIndex = 6
        Me.LabelLicenseInfo.Text = "License "
        Me.LabelLicenseInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelLicenseInfo, "Display license information")
        '
        'LabelCopyRight
        '
        Me.LabelCopyRight.BackColor = System.Drawing.Color.Transparent
        Me.LabelCopyRight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelCopyRight.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyRight.ForeColor = System.Drawing.Color.Black
        Me.LabelCopyRight.Location = New System.Drawing.Point(60, 12)
        Me.LabelCopyRight.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelCopyRight.Name = "LabelCopyRight"
        Me.LabelCopyRight.Size = New System.Drawing.Size(358, 38)
        Me.LabelCopyRight.TabIndex = 5
        Me.LabelCopyRight.Text = "Copyright"
        Me.LabelCopyRight.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ToolTip1.SetToolTip(Me.LabelCopyRight, "Display VIP-RALBEVO copyright information")
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.LabelHeadingBenchmarks)
        Me.Panel1.Controls.Add(Me.PanelBenchmark)
        Me.Panel1.Location = New System.Drawing.Point(3, 1997)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(428, 139)
        Me.Panel1.TabIndex = 0
        '
        'LabelHeadingBenchmarks
        '
        Me.LabelHeadingBenchmarks.BackColor = System.Drawing.Color.Transparent
        Me.LabelHeadingBenchmarks.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelHeadingBenchmarks.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeadingBenchmarks.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelHeadingBenchmarks.Location = New System.Drawing.Point(6, 8)
        Me.LabelHeadingBenchmarks.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelHeadingBenchmarks.Name = "LabelHeadingBenchmarks"
        Me.LabelHeadingBenchmarks.Size = New System.Drawing.Size(428, 58)
        Me.LabelHeadingBenchmarks.TabIndex = 12
        Me.LabelHeadingBenchmarks.Text = "Benchmarks"
        Me.LabelHeadingBenchmarks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PanelBenchmark
        '
        Me.PanelBenchmark.Controls.Add(Me.ComboBoxBenchmark)
        Me.PanelBenchmark.Location = New System.Drawing.Point(8, 72)
        Me.PanelBenchmark.Margin = New System.Windows.Forms.Padding(6)
        Me.PanelBenchmark.Name = "PanelBenchmark"
        Me.PanelBenchmark.Size = New System.Drawing.Size(428, 54)
        Me.PanelBenchmark.TabIndex = 0
        '
        'ComboBoxBenchmark
        '
        Me.ComboBoxBenchmark.BackColor = System.Drawing.Color.White
        Me.ComboBoxBenchmark.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBenchmark.ForeColor = System.Drawing.Color.Black
        Me.ComboBoxBenchmark.FormattingEnabled = True
        Me.ComboBoxBenchmark.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ComboBoxBenchmark.Location = New System.Drawing.Point(24, 8)
        Me.ComboBoxBenchmark.Margin = New System.Windows.Forms.Padding(6)
        Me.ComboBoxBenchmark.Name = "ComboBoxBenchmark"
        Me.ComboBoxBenchmark.Size = New System.Drawing.Size(368, 33)
        Me.ComboBoxBenchmark.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.ComboBoxBenchmark, "Select  to open a benchmark problem")
        '
        'PanelHome
        '
        Me.PanelHome.Controls.Add(Me.LabelHeadingHome)
        Me.PanelHome.Controls.Add(Me.PictureBoxHome)
        Me.PanelHome.Location = New System.Drawing.Point(6, 2145)
        Me.PanelHome.Margin = New System.Windows.Forms.Padding(6)
        Me.PanelHome.Name = "PanelHome"
        Me.PanelHome.Size = New System.Drawing.Size(428, 58)
        Me.PanelHome.TabIndex = 15
        '
        'LabelHeadingHome
        '
        Me.LabelHeadingHome.BackColor = System.Drawing.Color.Transparent
        Me.LabelHeadingHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelHeadingHome.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeadingHome.ForeColor = System.Drawing.Color.Black
        Me.LabelHeadingHome.Location = New System.Drawing.Point(60, 6)
        Me.LabelHeadingHome.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelHeadingHome.Name = "LabelHeadingHome"
        Me.LabelHeadingHome.Size = New System.Drawing.Size(358, 46)
        Me.LabelHeadingHome.TabIndex = 63
        Me.LabelHeadingHome.Text = "HOME"
        Me.LabelHeadingHome.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PictureBoxHome
        '
        Me.PictureBoxHome.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBoxHome.Image = CType(resources.GetObject("PictureBoxHome.Image"), System.Drawing.Image)
        Me.PictureBoxHome.Location = New System.Drawing.Point(6, 6)
        Me.PictureBoxHome.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxHome.Name = "PictureBoxHome"
        Me.PictureBoxHome.Size = New System.Drawing.Size(22, 23)
        Me.PictureBoxHome.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBoxHome.TabIndex = 57
        Me.PictureBoxHome.TabStop = False
        '
        'ToolStripTop
        '
        Me.ToolStripTop.ImageScalingSize = New System.Drawing.Size(32, 32)
        Me.ToolStripTop.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonNew, Me.ToolStripSeparator3, Me.ToolStripButtonOpen, Me.ToolStripSeparator1, Me.ToolStripButtonSave, Me.ToolStripSeparator6, Me.ToolStripButtonSaveAs, Me.toolStripSeparator, Me.ToolStripButtonImportModuleData, Me.ToolStripSeparator2, Me.ToolStripButtonRun, Me.ToolStripSeparator4, Me.ToolStripButtonAnalyze})
        Me.ToolStripTop.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.ToolStripTop.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripTop.Name = "ToolStripTop"
        Me.ToolStripTop.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.ToolStripTop.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.ToolStripTop.Size = New System.Drawing.Size(504, 39)
        Me.ToolStripTop.TabIndex = 62
        Me.ToolStripTop.Text = "ToolStrip"
        '
        'ToolStripButtonNew
        '
        Me.ToolStripButtonNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonNew.Image = CType(resources.GetObject("ToolStripButtonNew.Image"), System.Drawing.Image)
        Me.ToolStripButtonNew.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButtonNew.Name = "ToolStripButtonNew"
        Me.ToolStripButtonNew.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonNew.Text = "New"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButtonOpen
        '
        Me.ToolStripButtonOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonOpen.Image = CType(resources.GetObject("ToolStripButtonOpen.Image"), System.Drawing.Image)
        Me.ToolStripButtonOpen.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButtonOpen.Name = "ToolStripButtonOpen"
        Me.ToolStripButtonOpen.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonOpen.Text = "Open"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButtonSave
        '
        Me.ToolStripButtonSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSave.Image = CType(resources.GetObject("ToolStripButtonSave.Image"), System.Drawing.Image)
        Me.ToolStripButtonSave.ImageTransparentColor = System.Drawing.Color.Black
        Me.ToolStripButtonSave.Name = "ToolStripButtonSave"
        Me.ToolStripButtonSave.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonSave.Text = "Save"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButtonSaveAs
        '
        Me.ToolStripButtonSaveAs.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSaveAs.Image = CType(resources.GetObject("ToolStripButtonSaveAs.Image"), System.Drawing.Image)
        Me.ToolStripButtonSaveAs.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSaveAs.Name = "ToolStripButtonSaveAs"
        Me.ToolStripButtonSaveAs.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonSaveAs.Text = "Savs As"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButtonImportModuleData
        '
        Me.ToolStripButtonImportModuleData.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonImportModuleData.Image = CType(resources.GetObject("ToolStripButtonImportModuleData.Image"), System.Drawing.Image)
        Me.ToolStripButtonImportModuleData.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonImportModuleData.Name = "ToolStripButtonImportModuleData"
        Me.ToolStripButtonImportModuleData.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonImportModuleData.Text = "Import"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButtonRun
        '
        Me.ToolStripButtonRun.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonRun.Image = CType(resources.GetObject("ToolStripButtonRun.Image"), System.Drawing.Image)
        Me.ToolStripButtonRun.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonRun.Name = "ToolStripButtonRun"
        Me.ToolStripButtonRun.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonRun.Text = "Start Optimization"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 39)
        '
        'ToolStripButtonAnalyze
        '
        Me.ToolStripButtonAnalyze.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAnalyze.Image = CType(resources.GetObject("ToolStripButtonAnalyze.Image"), System.Drawing.Image)
        Me.ToolStripButtonAnalyze.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAnalyze.Name = "ToolStripButtonAnalyze"
        Me.ToolStripButtonAnalyze.Size = New System.Drawing.Size(36, 36)
        Me.ToolStripButtonAnalyze.Text = "Analyse the optimized layout"
        '
        'File1
        '
        Me.File1.BackColor = System.Drawing.Color.Transparent
        Me.File1.Cursor = System.Windows.Forms.Cursors.Default
        Me.File1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.File1.ForeColor = System.Drawing.Color.Lime
        Me.File1.Location = New System.Drawing.Point(6, -37)
        Me.File1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.File1.Name = "File1"
        Me.File1.Size = New System.Drawing.Size(82, 38)
        Me.File1.TabIndex = 1
        Me.File1.Text = "File"
        Me.File1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SaveFileDialog1
        '
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'VIPSplitContainer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(2040, 1783)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.Name = "VIPSplitContainer"
        Me.Text = "VIP-RALBEVO 10 Build 121218"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.FlowLayoutPanel1.ResumeLayout(False)
        Me.PanelAttributes.ResumeLayout(False)
        Me.PanelAttributes.PerformLayout()
        CType(Me.PictureBoxGenerateARSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxMatrices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPadding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPreference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAnchor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelConstraints.ResumeLayout(False)
        Me.PanelConstraints.PerformLayout()
        CType(Me.PictureBoxDistanceBounds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxEnclosure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxBoundary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelOptimization.ResumeLayout(False)
        Me.PanelOptimization.PerformLayout()
        CType(Me.PictureBoxSeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAreaWeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxDistanceNorm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCostType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxOptimize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAnalyze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFile.ResumeLayout(False)
        Me.PanelFile.PerformLayout()
        CType(Me.PictureBoxImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPrintOutputData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPrintLayout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPrintModuleProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelHelp.ResumeLayout(False)
        Me.PanelHelp.PerformLayout()
        CType(Me.PictureBoxPCIdentification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxAuthorize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxLicenseInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxCopyRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.PanelBenchmark.ResumeLayout(False)
        Me.PanelHome.ResumeLayout(False)
        Me.PanelHome.PerformLayout()
        CType(Me.PictureBoxHome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ToolStripTop.ResumeLayout(False)
        Me.ToolStripTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents ComboBoxBenchmark As System.Windows.Forms.ComboBox
    Friend WithEvents File1 As System.Windows.Forms.Label
    Friend WithEvents LabelAnchor As System.Windows.Forms.Label
    Friend WithEvents LabelBoundaryConstraints As System.Windows.Forms.Label
    Friend WithEvents LabelDistanceNorm As System.Windows.Forms.Label
    Friend WithEvents LabelEnclosureAspectRatios As System.Windows.Forms.Label
    Friend WithEvents LabelHeadingBenchmarks As System.Windows.Forms.Label
    Friend WithEvents LabelHeadingConstraints As System.Windows.Forms.Label
    Friend WithEvents LabelHeadingLicense As System.Windows.Forms.Label
    Friend WithEvents LabelHeadingModuleAttributes As System.Windows.Forms.Label
    Friend WithEvents LabelHeadingOptimization As System.Windows.Forms.Label
    Friend WithEvents LabelHeadingOutput As System.Windows.Forms.Label
    Friend WithEvents LabelPDPoints As System.Windows.Forms.Label
    Friend WithEvents LabelSeed As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStripButtonImportModuleData As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRun As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSaveAs As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripTop As System.Windows.Forms.ToolStrip
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
End Class
