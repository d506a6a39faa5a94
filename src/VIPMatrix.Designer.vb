<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPMatrix
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VIPMatrix))
        Me.DataGridViewMatrix = New System.Windows.Forms.DataGridView()
        Me.CheckSymmetry = New System.Windows.Forms.CheckBox()
        Me.ConnIncr = New System.Windows.Forms.TextBox()
        Me.CheckAutoIncrement = New System.Windows.Forms.CheckBox()
        Me.OptionCost = New System.Windows.Forms.RadioButton()
        Me.OptionUnitCost = New System.Windows.Forms.RadioButton()
        Me.OptionFlow = New System.Windows.Forms.RadioButton()
        Me.GroupBoxBanner = New System.Windows.Forms.GroupBox()
        Me.PictureBanner = New System.Windows.Forms.PictureBox()
        Me.PictureElementByElement = New System.Windows.Forms.PictureBox()
        Me.PictureLowerTriangle = New System.Windows.Forms.PictureBox()
        Me.PictureUpperTriangle = New System.Windows.Forms.PictureBox()
        Me.PictureUnitCostMatrix = New System.Windows.Forms.PictureBox()
        Me.PictureFlowMatrix = New System.Windows.Forms.PictureBox()
        Me.PictureCostMatrix = New System.Windows.Forms.PictureBox()
        Me.PictureFullMatrix = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox3Import = New System.Windows.Forms.GroupBox()
        Me.ButtonImport = New System.Windows.Forms.Button()
        Me.OptionImportElementByElement = New System.Windows.Forms.RadioButton()
        Me.OptionImportLowerTriangle = New System.Windows.Forms.RadioButton()
        Me.OptionImportUpperTriangle = New System.Windows.Forms.RadioButton()
        Me.OptionImportFullMatrix = New System.Windows.Forms.RadioButton()
        Me.GroupBox1MatrixType = New System.Windows.Forms.GroupBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2InputOptions = New System.Windows.Forms.GroupBox()
        Me.LabelZoomOut = New System.Windows.Forms.Label()
        Me.PictureBoxZoomOut = New System.Windows.Forms.PictureBox()
        Me.LabelZoomIn = New System.Windows.Forms.Label()
        Me.PictureBoxZoomIn = New System.Windows.Forms.PictureBox()
        Me.LabelIncrement = New System.Windows.Forms.Label()
        Me.LabelIncrementTip = New System.Windows.Forms.Label()
        Me.GroupBoxGrid = New System.Windows.Forms.GroupBox()
        CType(Me.DataGridViewMatrix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxBanner.SuspendLayout()
        CType(Me.PictureBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureElementByElement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureLowerTriangle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureUpperTriangle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureUnitCostMatrix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureFlowMatrix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureCostMatrix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureFullMatrix, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3Import.SuspendLayout()
        Me.GroupBox1MatrixType.SuspendLayout()
        Me.GroupBox2InputOptions.SuspendLayout()
        CType(Me.PictureBoxZoomOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxZoomIn, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxGrid.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridViewMatrix
        '
        Me.DataGridViewMatrix.AllowUserToAddRows = False
        Me.DataGridViewMatrix.AllowUserToDeleteRows = False
        Me.DataGridViewMatrix.BackgroundColor = System.Drawing.SystemColors.ControlLightLight
        Me.DataGridViewMatrix.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewMatrix.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewMatrix.EnableHeadersVisualStyles = False
        Me.DataGridViewMatrix.Location = New System.Drawing.Point(9, 33)
        Me.DataGridViewMatrix.Margin = New System.Windows.Forms.Padding(6)
        Me.DataGridViewMatrix.Name = "DataGridViewMatrix"
        Me.DataGridViewMatrix.RowHeadersWidth = 65
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewMatrix.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridViewMatrix.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewMatrix.ShowCellErrors = False
        Me.DataGridViewMatrix.ShowRowErrors = False
        Me.DataGridViewMatrix.Size = New System.Drawing.Size(1422, 865)
        Me.DataGridViewMatrix.TabIndex = 8
        '
        'CheckSymmetry
        '
        Me.CheckSymmetry.AutoSize = True
        Me.CheckSymmetry.Location = New System.Drawing.Point(15, 54)
        Me.CheckSymmetry.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckSymmetry.Name = "CheckSymmetry"
        Me.CheckSymmetry.Size = New System.Drawing.Size(211, 29)
        Me.CheckSymmetry.TabIndex = 9
        Me.CheckSymmetry.Text = "Impose symmetry"
        Me.CheckSymmetry.UseVisualStyleBackColor = True
        '
        'ConnIncr
        '
        Me.ConnIncr.Location = New System.Drawing.Point(190, 176)
        Me.ConnIncr.Margin = New System.Windows.Forms.Padding(6)
        Me.ConnIncr.Name = "ConnIncr"
        Me.ConnIncr.Size = New System.Drawing.Size(60, 31)
        Me.ConnIncr.TabIndex = 1
        Me.ConnIncr.Text = "1"
        Me.ConnIncr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'CheckAutoIncrement
        '
        Me.CheckAutoIncrement.AutoSize = True
        Me.CheckAutoIncrement.Location = New System.Drawing.Point(15, 132)
        Me.CheckAutoIncrement.Margin = New System.Windows.Forms.Padding(6)
        Me.CheckAutoIncrement.Name = "CheckAutoIncrement"
        Me.CheckAutoIncrement.Size = New System.Drawing.Size(231, 29)
        Me.CheckAutoIncrement.TabIndex = 2
        Me.CheckAutoIncrement.Text = "Cell Auto Increment"
        Me.CheckAutoIncrement.UseVisualStyleBackColor = True
        '
        'OptionCost
        '
        Me.OptionCost.AutoSize = True
        Me.OptionCost.Checked = True
        Me.OptionCost.Location = New System.Drawing.Point(32, 187)
        Me.OptionCost.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionCost.Name = "OptionCost"
        Me.OptionCost.Size = New System.Drawing.Size(166, 29)
        Me.OptionCost.TabIndex = 2
        Me.OptionCost.TabStop = True
        Me.OptionCost.Text = "Cost  (ALFA)"
        Me.OptionCost.UseVisualStyleBackColor = True
        '
        'OptionUnitCost
        '
        Me.OptionUnitCost.AutoSize = True
        Me.OptionUnitCost.Location = New System.Drawing.Point(32, 110)
        Me.OptionUnitCost.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionUnitCost.Name = "OptionUnitCost"
        Me.OptionUnitCost.Size = New System.Drawing.Size(166, 29)
        Me.OptionUnitCost.TabIndex = 1
        Me.OptionUnitCost.Text = "Unit Cost (U)"
        Me.OptionUnitCost.UseVisualStyleBackColor = True
        '
        'OptionFlow
        '
        Me.OptionFlow.AutoSize = True
        Me.OptionFlow.Location = New System.Drawing.Point(32, 40)
        Me.OptionFlow.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionFlow.Name = "OptionFlow"
        Me.OptionFlow.Size = New System.Drawing.Size(127, 29)
        Me.OptionFlow.TabIndex = 0
        Me.OptionFlow.Text = "Flow  (F)"
        Me.OptionFlow.UseVisualStyleBackColor = True
        '
        'GroupBoxBanner
        '
        Me.GroupBoxBanner.BackColor = System.Drawing.SystemColors.Control
        Me.GroupBoxBanner.Controls.Add(Me.PictureBanner)
        Me.GroupBoxBanner.Controls.Add(Me.PictureElementByElement)
        Me.GroupBoxBanner.Controls.Add(Me.PictureLowerTriangle)
        Me.GroupBoxBanner.Controls.Add(Me.PictureUpperTriangle)
        Me.GroupBoxBanner.Controls.Add(Me.PictureUnitCostMatrix)
        Me.GroupBoxBanner.Controls.Add(Me.PictureFlowMatrix)
        Me.GroupBoxBanner.Controls.Add(Me.PictureCostMatrix)
        Me.GroupBoxBanner.Controls.Add(Me.PictureFullMatrix)
        Me.GroupBoxBanner.Location = New System.Drawing.Point(24, 1048)
        Me.GroupBoxBanner.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBoxBanner.Name = "GroupBoxBanner"
        Me.GroupBoxBanner.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBoxBanner.Size = New System.Drawing.Size(1448, 250)
        Me.GroupBoxBanner.TabIndex = 6
        Me.GroupBoxBanner.TabStop = False
        Me.GroupBoxBanner.Text = "Cost Matrix"
        '
        'PictureBanner
        '
        Me.PictureBanner.BackColor = System.Drawing.Color.White
        Me.PictureBanner.Location = New System.Drawing.Point(16, 37)
        Me.PictureBanner.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBanner.Name = "PictureBanner"
        Me.PictureBanner.Size = New System.Drawing.Size(1420, 206)
        Me.PictureBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBanner.TabIndex = 7
        Me.PictureBanner.TabStop = False
        '
        'PictureElementByElement
        '
        Me.PictureElementByElement.Image = CType(resources.GetObject("PictureElementByElement.Image"), System.Drawing.Image)
        Me.PictureElementByElement.Location = New System.Drawing.Point(470, 73)
        Me.PictureElementByElement.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureElementByElement.Name = "PictureElementByElement"
        Me.PictureElementByElement.Size = New System.Drawing.Size(104, 112)
        Me.PictureElementByElement.TabIndex = 6
        Me.PictureElementByElement.TabStop = False
        '
        'PictureLowerTriangle
        '
        Me.PictureLowerTriangle.Image = CType(resources.GetObject("PictureLowerTriangle.Image"), System.Drawing.Image)
        Me.PictureLowerTriangle.Location = New System.Drawing.Point(586, 102)
        Me.PictureLowerTriangle.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureLowerTriangle.Name = "PictureLowerTriangle"
        Me.PictureLowerTriangle.Size = New System.Drawing.Size(104, 112)
        Me.PictureLowerTriangle.TabIndex = 5
        Me.PictureLowerTriangle.TabStop = False
        '
        'PictureUpperTriangle
        '
        Me.PictureUpperTriangle.Image = CType(resources.GetObject("PictureUpperTriangle.Image"), System.Drawing.Image)
        Me.PictureUpperTriangle.Location = New System.Drawing.Point(340, 50)
        Me.PictureUpperTriangle.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureUpperTriangle.Name = "PictureUpperTriangle"
        Me.PictureUpperTriangle.Size = New System.Drawing.Size(104, 112)
        Me.PictureUpperTriangle.TabIndex = 4
        Me.PictureUpperTriangle.TabStop = False
        '
        'PictureUnitCostMatrix
        '
        Me.PictureUnitCostMatrix.Image = CType(resources.GetObject("PictureUnitCostMatrix.Image"), System.Drawing.Image)
        Me.PictureUnitCostMatrix.Location = New System.Drawing.Point(974, 102)
        Me.PictureUnitCostMatrix.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureUnitCostMatrix.Name = "PictureUnitCostMatrix"
        Me.PictureUnitCostMatrix.Size = New System.Drawing.Size(142, 112)
        Me.PictureUnitCostMatrix.TabIndex = 1
        Me.PictureUnitCostMatrix.TabStop = False
        '
        'PictureFlowMatrix
        '
        Me.PictureFlowMatrix.Image = CType(resources.GetObject("PictureFlowMatrix.Image"), System.Drawing.Image)
        Me.PictureFlowMatrix.Location = New System.Drawing.Point(762, 102)
        Me.PictureFlowMatrix.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureFlowMatrix.Name = "PictureFlowMatrix"
        Me.PictureFlowMatrix.Size = New System.Drawing.Size(150, 112)
        Me.PictureFlowMatrix.TabIndex = 2
        Me.PictureFlowMatrix.TabStop = False
        '
        'PictureCostMatrix
        '
        Me.PictureCostMatrix.Image = CType(resources.GetObject("PictureCostMatrix.Image"), System.Drawing.Image)
        Me.PictureCostMatrix.Location = New System.Drawing.Point(166, 37)
        Me.PictureCostMatrix.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureCostMatrix.Name = "PictureCostMatrix"
        Me.PictureCostMatrix.Size = New System.Drawing.Size(136, 112)
        Me.PictureCostMatrix.TabIndex = 0
        Me.PictureCostMatrix.TabStop = False
        '
        'PictureFullMatrix
        '
        Me.PictureFullMatrix.Image = CType(resources.GetObject("PictureFullMatrix.Image"), System.Drawing.Image)
        Me.PictureFullMatrix.Location = New System.Drawing.Point(24, 37)
        Me.PictureFullMatrix.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureFullMatrix.Name = "PictureFullMatrix"
        Me.PictureFullMatrix.Size = New System.Drawing.Size(104, 112)
        Me.PictureFullMatrix.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureFullMatrix.TabIndex = 3
        Me.PictureFullMatrix.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'GroupBox3Import
        '
        Me.GroupBox3Import.Controls.Add(Me.ButtonImport)
        Me.GroupBox3Import.Controls.Add(Me.OptionImportElementByElement)
        Me.GroupBox3Import.Controls.Add(Me.OptionImportLowerTriangle)
        Me.GroupBox3Import.Controls.Add(Me.OptionImportUpperTriangle)
        Me.GroupBox3Import.Controls.Add(Me.OptionImportFullMatrix)
        Me.GroupBox3Import.Location = New System.Drawing.Point(1479, 759)
        Me.GroupBox3Import.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox3Import.Name = "GroupBox3Import"
        Me.GroupBox3Import.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox3Import.Size = New System.Drawing.Size(328, 532)
        Me.GroupBox3Import.TabIndex = 9
        Me.GroupBox3Import.TabStop = False
        Me.GroupBox3Import.Text = "Import"
        '
        'ButtonImport
        '
        Me.ButtonImport.Location = New System.Drawing.Point(32, 470)
        Me.ButtonImport.Margin = New System.Windows.Forms.Padding(6)
        Me.ButtonImport.Name = "ButtonImport"
        Me.ButtonImport.Size = New System.Drawing.Size(242, 50)
        Me.ButtonImport.TabIndex = 7
        Me.ButtonImport.Text = "Import"
        Me.ButtonImport.UseVisualStyleBackColor = True
        '
        'OptionImportElementByElement
        '
        Me.OptionImportElementByElement.AutoSize = True
        Me.OptionImportElementByElement.Location = New System.Drawing.Point(16, 359)
        Me.OptionImportElementByElement.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionImportElementByElement.Name = "OptionImportElementByElement"
        Me.OptionImportElementByElement.Size = New System.Drawing.Size(232, 29)
        Me.OptionImportElementByElement.TabIndex = 6
        Me.OptionImportElementByElement.TabStop = True
        Me.OptionImportElementByElement.Text = "Element by element"
        Me.OptionImportElementByElement.UseVisualStyleBackColor = True
        '
        'OptionImportLowerTriangle
        '
        Me.OptionImportLowerTriangle.AutoSize = True
        Me.OptionImportLowerTriangle.Location = New System.Drawing.Point(16, 266)
        Me.OptionImportLowerTriangle.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionImportLowerTriangle.Name = "OptionImportLowerTriangle"
        Me.OptionImportLowerTriangle.Size = New System.Drawing.Size(185, 29)
        Me.OptionImportLowerTriangle.TabIndex = 5
        Me.OptionImportLowerTriangle.TabStop = True
        Me.OptionImportLowerTriangle.Text = "Lower Triangle"
        Me.OptionImportLowerTriangle.UseVisualStyleBackColor = True
        '
        'OptionImportUpperTriangle
        '
        Me.OptionImportUpperTriangle.AutoSize = True
        Me.OptionImportUpperTriangle.Location = New System.Drawing.Point(16, 173)
        Me.OptionImportUpperTriangle.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionImportUpperTriangle.Name = "OptionImportUpperTriangle"
        Me.OptionImportUpperTriangle.Size = New System.Drawing.Size(185, 29)
        Me.OptionImportUpperTriangle.TabIndex = 4
        Me.OptionImportUpperTriangle.TabStop = True
        Me.OptionImportUpperTriangle.Text = "Upper Triangle"
        Me.OptionImportUpperTriangle.UseVisualStyleBackColor = True
        '
        'OptionImportFullMatrix
        '
        Me.OptionImportFullMatrix.AutoSize = True
        Me.OptionImportFullMatrix.Location = New System.Drawing.Point(16, 80)
        Me.OptionImportFullMatrix.Margin = New System.Windows.Forms.Padding(6)
        Me.OptionImportFullMatrix.Name = "OptionImportFullMatrix"
        Me.OptionImportFullMatrix.Size = New System.Drawing.Size(149, 29)
        Me.OptionImportFullMatrix.TabIndex = 3
        Me.OptionImportFullMatrix.TabStop = True
        Me.OptionImportFullMatrix.Text = "Full Matrix "
        Me.OptionImportFullMatrix.UseVisualStyleBackColor = True
        '
        'GroupBox1MatrixType
        '
        Me.GroupBox1MatrixType.Controls.Add(Me.OptionFlow)
        Me.GroupBox1MatrixType.Controls.Add(Me.OptionUnitCost)
        Me.GroupBox1MatrixType.Controls.Add(Me.OptionCost)
        Me.GroupBox1MatrixType.Location = New System.Drawing.Point(1479, 16)
        Me.GroupBox1MatrixType.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox1MatrixType.Name = "GroupBox1MatrixType"
        Me.GroupBox1MatrixType.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox1MatrixType.Size = New System.Drawing.Size(328, 261)
        Me.GroupBox1MatrixType.TabIndex = 10
        Me.GroupBox1MatrixType.TabStop = False
        Me.GroupBox1MatrixType.Text = "Matrix Type "
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 50
        Me.ToolTip1.AutoPopDelay = 50
        Me.ToolTip1.InitialDelay = 50
        Me.ToolTip1.ReshowDelay = 10
        '
        'GroupBox2InputOptions
        '
        Me.GroupBox2InputOptions.Controls.Add(Me.LabelZoomOut)
        Me.GroupBox2InputOptions.Controls.Add(Me.PictureBoxZoomOut)
        Me.GroupBox2InputOptions.Controls.Add(Me.LabelZoomIn)
        Me.GroupBox2InputOptions.Controls.Add(Me.PictureBoxZoomIn)
        Me.GroupBox2InputOptions.Controls.Add(Me.CheckSymmetry)
        Me.GroupBox2InputOptions.Controls.Add(Me.LabelIncrement)
        Me.GroupBox2InputOptions.Controls.Add(Me.ConnIncr)
        Me.GroupBox2InputOptions.Controls.Add(Me.CheckAutoIncrement)
        Me.GroupBox2InputOptions.Location = New System.Drawing.Point(1479, 346)
        Me.GroupBox2InputOptions.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox2InputOptions.Name = "GroupBox2InputOptions"
        Me.GroupBox2InputOptions.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox2InputOptions.Size = New System.Drawing.Size(328, 344)
        Me.GroupBox2InputOptions.TabIndex = 12
        Me.GroupBox2InputOptions.TabStop = False
        Me.GroupBox2InputOptions.Text = "Input Options"
        '
        'LabelZoomOut
        '
        Me.LabelZoomOut.AutoSize = True
        Me.LabelZoomOut.Location = New System.Drawing.Point(56, 298)
        Me.LabelZoomOut.Name = "LabelZoomOut"
        Me.LabelZoomOut.Size = New System.Drawing.Size(102, 25)
        Me.LabelZoomOut.TabIndex = 11
        Me.LabelZoomOut.Text = "Zoom out"
        '
        'PictureBoxZoomOut
        '
        Me.PictureBoxZoomOut.Image = CType(resources.GetObject("PictureBoxZoomOut.Image"), System.Drawing.Image)
        Me.PictureBoxZoomOut.Location = New System.Drawing.Point(15, 292)
        Me.PictureBoxZoomOut.Name = "PictureBoxZoomOut"
        Me.PictureBoxZoomOut.Size = New System.Drawing.Size(41, 36)
        Me.PictureBoxZoomOut.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxZoomOut.TabIndex = 10
        Me.PictureBoxZoomOut.TabStop = False
        '
        'LabelZoomIn
        '
        Me.LabelZoomIn.AutoSize = True
        Me.LabelZoomIn.Location = New System.Drawing.Point(56, 250)
        Me.LabelZoomIn.Name = "LabelZoomIn"
        Me.LabelZoomIn.Size = New System.Drawing.Size(89, 25)
        Me.LabelZoomIn.TabIndex = 11
        Me.LabelZoomIn.Text = "Zoom in"
        '
        'PictureBoxZoomIn
        '
        Me.PictureBoxZoomIn.Image = CType(resources.GetObject("PictureBoxZoomIn.Image"), System.Drawing.Image)
        Me.PictureBoxZoomIn.Location = New System.Drawing.Point(15, 244)
        Me.PictureBoxZoomIn.Name = "PictureBoxZoomIn"
        Me.PictureBoxZoomIn.Size = New System.Drawing.Size(41, 36)
        Me.PictureBoxZoomIn.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxZoomIn.TabIndex = 10
        Me.PictureBoxZoomIn.TabStop = False
        '
        'LabelIncrement
        '
        Me.LabelIncrement.AutoSize = True
        Me.LabelIncrement.Location = New System.Drawing.Point(10, 182)
        Me.LabelIncrement.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelIncrement.Name = "LabelIncrement"
        Me.LabelIncrement.Size = New System.Drawing.Size(173, 25)
        Me.LabelIncrement.TabIndex = 3
        Me.LabelIncrement.Text = "Increment/click ="
        '
        'LabelIncrementTip
        '
        Me.LabelIncrementTip.BackColor = System.Drawing.Color.FloralWhite
        Me.LabelIncrementTip.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelIncrementTip.ForeColor = System.Drawing.Color.Blue
        Me.LabelIncrementTip.Location = New System.Drawing.Point(32, 904)
        Me.LabelIncrementTip.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelIncrementTip.Name = "LabelIncrementTip"
        Me.LabelIncrementTip.Size = New System.Drawing.Size(1400, 30)
        Me.LabelIncrementTip.TabIndex = 3
        Me.LabelIncrementTip.Text = "Left-click increments the cell value. Right-click decrements the cell value."
        Me.LabelIncrementTip.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBoxGrid
        '
        Me.GroupBoxGrid.Controls.Add(Me.DataGridViewMatrix)
        Me.GroupBoxGrid.Controls.Add(Me.LabelIncrementTip)
        Me.GroupBoxGrid.Location = New System.Drawing.Point(16, 16)
        Me.GroupBoxGrid.Name = "GroupBoxGrid"
        Me.GroupBoxGrid.Size = New System.Drawing.Size(1440, 952)
        Me.GroupBoxGrid.TabIndex = 12
        Me.GroupBoxGrid.TabStop = False
        Me.GroupBoxGrid.Text = "GroupBox1"
        '
        'VIPMatrix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(2724, 1783)
        Me.Controls.Add(Me.GroupBox3Import)
        Me.Controls.Add(Me.GroupBoxGrid)
        Me.Controls.Add(Me.GroupBox2InputOptions)
        Me.Controls.Add(Me.GroupBox1MatrixType)
        Me.Controls.Add(Me.GroupBoxBanner)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VIPMatrix"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VIP-RALBEVO Matrices Input and Import"
        CType(Me.DataGridViewMatrix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxBanner.ResumeLayout(False)
        CType(Me.PictureBanner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureElementByElement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureLowerTriangle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureUpperTriangle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureUnitCostMatrix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureFlowMatrix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureCostMatrix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureFullMatrix, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3Import.ResumeLayout(False)
        Me.GroupBox3Import.PerformLayout()
        Me.GroupBox1MatrixType.ResumeLayout(False)
        Me.GroupBox1MatrixType.PerformLayout()
        Me.GroupBox2InputOptions.ResumeLayout(False)
        Me.GroupBox2InputOptions.PerformLayout()
        CType(Me.PictureBoxZoomOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxZoomIn, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxGrid.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents OptionFlow As System.Windows.Forms.RadioButton
    Friend WithEvents OptionCost As System.Windows.Forms.RadioButton
    Friend WithEvents OptionUnitCost As System.Windows.Forms.RadioButton
    Friend WithEvents ConnIncr As System.Windows.Forms.TextBox
    Friend WithEvents CheckAutoIncrement As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxBanner As System.Windows.Forms.GroupBox
    Friend WithEvents PictureElementByElement As System.Windows.Forms.PictureBox
    Friend WithEvents PictureLowerTriangle As System.Windows.Forms.PictureBox
    Friend WithEvents PictureUpperTriangle As System.Windows.Forms.PictureBox
    Friend WithEvents PictureFullMatrix As System.Windows.Forms.PictureBox
    Friend WithEvents PictureFlowMatrix As System.Windows.Forms.PictureBox
    Friend WithEvents PictureUnitCostMatrix As System.Windows.Forms.PictureBox
    Friend WithEvents PictureCostMatrix As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBanner As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents DataGridViewMatrix As System.Windows.Forms.DataGridView
    Friend WithEvents CheckSymmetry As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3Import As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonImport As System.Windows.Forms.Button
    Friend WithEvents OptionImportElementByElement As System.Windows.Forms.RadioButton
    Friend WithEvents OptionImportLowerTriangle As System.Windows.Forms.RadioButton
    Friend WithEvents OptionImportUpperTriangle As System.Windows.Forms.RadioButton
    Friend WithEvents OptionImportFullMatrix As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1MatrixType As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox2InputOptions As System.Windows.Forms.GroupBox
    Friend WithEvents LabelIncrement As System.Windows.Forms.Label
    Friend WithEvents LabelIncrementTip As System.Windows.Forms.Label
    Friend WithEvents GroupBoxGrid As System.Windows.Forms.GroupBox
    Friend WithEvents LabelZoomOut As System.Windows.Forms.Label
    Friend WithEvents PictureBoxZoomOut As System.Windows.Forms.PictureBox
    Friend WithEvents LabelZoomIn As System.Windows.Forms.Label
    Friend WithEvents PictureBoxZoomIn As System.Windows.Forms.PictureBox
End Class
