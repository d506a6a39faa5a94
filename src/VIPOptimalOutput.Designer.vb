<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPOptimalOutput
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VIPOptimalOutput))
        Me.buttonImportLayout = New System.Windows.Forms.Button()
        Me.buttonRestore = New System.Windows.Forms.Button()
        Me.buttonExit = New System.Windows.Forms.Button()
        Me.ListOptimal = New System.Windows.Forms.ListView()
        Me.LabelCostFunction = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ListViewParameters = New System.Windows.Forms.ListView()
        Me.PictureBoxCostFunction = New System.Windows.Forms.PictureBox()
        Me.pictureP = New System.Windows.Forms.PictureBox()
        Me.ButtonExportDisplayedLayout = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PanelView = New System.Windows.Forms.Panel()
        Me.ButtonZoomOut = New System.Windows.Forms.Button()
        Me.ButtonHideSideDataPanels = New System.Windows.Forms.Button()
        Me.ButtonPD = New System.Windows.Forms.Button()
        Me.ButtonZoomAll = New System.Windows.Forms.Button()
        Me.ButtonZoomIn = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextBoxMove = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ButtonMoveLeft = New System.Windows.Forms.Button()
        Me.ButtonMoveDown = New System.Windows.Forms.Button()
        Me.ButtonMoveUp = New System.Windows.Forms.Button()
        Me.ButtonMoveRight = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelRestoreImportExport = New System.Windows.Forms.Panel()
        Me.PanelModuleToMove = New System.Windows.Forms.Panel()
        Me.ToolStripTextBoxGridSize = New System.Windows.Forms.TextBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.LabelTipForUserOnMouseMove = New System.Windows.Forms.Label()
        Me.LabelSelectedModuleIDSize = New System.Windows.Forms.Label()
        Me.ToolStripLabelXY = New System.Windows.Forms.Label()
        CType(Me.PictureBoxCostFunction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelView.SuspendLayout()
        Me.PanelRestoreImportExport.SuspendLayout()
        Me.PanelModuleToMove.SuspendLayout()
        Me.SuspendLayout()
        '
        'buttonImportLayout
        '
        Me.buttonImportLayout.Location = New System.Drawing.Point(172, 16)
        Me.buttonImportLayout.Margin = New System.Windows.Forms.Padding(6)
        Me.buttonImportLayout.Name = "buttonImportLayout"
        Me.buttonImportLayout.Size = New System.Drawing.Size(124, 45)
        Me.buttonImportLayout.TabIndex = 93
        Me.buttonImportLayout.Text = "Import"
        Me.ToolTip1.SetToolTip(Me.buttonImportLayout, "Import user's layout")
        Me.buttonImportLayout.UseVisualStyleBackColor = True
        '
        'buttonRestore
        '
        Me.buttonRestore.Image = CType(resources.GetObject("buttonRestore.Image"), System.Drawing.Image)
        Me.buttonRestore.Location = New System.Drawing.Point(28, 16)
        Me.buttonRestore.Margin = New System.Windows.Forms.Padding(6)
        Me.buttonRestore.Name = "buttonRestore"
        Me.buttonRestore.Size = New System.Drawing.Size(124, 45)
        Me.buttonRestore.TabIndex = 92
        Me.buttonRestore.Text = "Restore"
        Me.buttonRestore.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.ToolTip1.SetToolTip(Me.buttonRestore, "Restore RALBEVO optimized layout")
        Me.buttonRestore.UseVisualStyleBackColor = True
        '
        'buttonExit
        '
        Me.buttonExit.Location = New System.Drawing.Point(1632, 1440)
        Me.buttonExit.Margin = New System.Windows.Forms.Padding(6)
        Me.buttonExit.Name = "buttonExit"
        Me.buttonExit.Size = New System.Drawing.Size(192, 45)
        Me.buttonExit.TabIndex = 14
        Me.buttonExit.Text = "Exit"
        Me.buttonExit.UseVisualStyleBackColor = True
        '
        'ListOptimal
        '
        Me.ListOptimal.GridLines = True
        Me.ListOptimal.Location = New System.Drawing.Point(1464, 572)
        Me.ListOptimal.Margin = New System.Windows.Forms.Padding(6)
        Me.ListOptimal.Name = "ListOptimal"
        Me.ListOptimal.Size = New System.Drawing.Size(484, 240)
        Me.ListOptimal.TabIndex = 18
        Me.ListOptimal.UseCompatibleStateImageBehavior = False
        Me.ListOptimal.View = System.Windows.Forms.View.Details
        '
        'LabelCostFunction
        '
        Me.LabelCostFunction.AutoSize = True
        Me.LabelCostFunction.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCostFunction.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.LabelCostFunction.Location = New System.Drawing.Point(1450, 31)
        Me.LabelCostFunction.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelCostFunction.Name = "LabelCostFunction"
        Me.LabelCostFunction.Size = New System.Drawing.Size(253, 27)
        Me.LabelCostFunction.TabIndex = 2
        Me.LabelCostFunction.Text = "Cost Function Minimized:"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(1456, 1487)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(544, 48)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "Modified Layout Cost: 999999.9999"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label3.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Label4.Location = New System.Drawing.Point(1456, 1536)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(544, 25)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Optimized Layout Cost: 99999.999"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label4.Visible = False
        '
        'ListViewParameters
        '
        Me.ListViewParameters.GridLines = True
        Me.ListViewParameters.Location = New System.Drawing.Point(1464, 169)
        Me.ListViewParameters.Margin = New System.Windows.Forms.Padding(6)
        Me.ListViewParameters.Name = "ListViewParameters"
        Me.ListViewParameters.Scrollable = False
        Me.ListViewParameters.Size = New System.Drawing.Size(484, 381)
        Me.ListViewParameters.TabIndex = 18
        Me.ListViewParameters.UseCompatibleStateImageBehavior = False
        Me.ListViewParameters.View = System.Windows.Forms.View.Details
        '
        'PictureBoxCostFunction
        '
        Me.PictureBoxCostFunction.Image = My.Resources.Resources.CostFunctionF4
        Me.PictureBoxCostFunction.Location = New System.Drawing.Point(1460, 62)
        Me.PictureBoxCostFunction.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxCostFunction.Name = "PictureBoxCostFunction"
        Me.PictureBoxCostFunction.Size = New System.Drawing.Size(484, 50)
        Me.PictureBoxCostFunction.TabIndex = 31
        Me.PictureBoxCostFunction.TabStop = False
        '
        'pictureP
        '
        Me.pictureP.BackColor = System.Drawing.Color.LightCyan
        Me.pictureP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pictureP.Cursor = System.Windows.Forms.Cursors.Cross
        Me.pictureP.Location = New System.Drawing.Point(136, 123)
        Me.pictureP.Margin = New System.Windows.Forms.Padding(6)
        Me.pictureP.Name = "pictureP"
        Me.pictureP.Size = New System.Drawing.Size(1212, 1200)
        Me.pictureP.TabIndex = 4
        Me.pictureP.TabStop = False
        '
        'ButtonExportDisplayedLayout
        '
        Me.ButtonExportDisplayedLayout.Location = New System.Drawing.Point(332, 16)
        Me.ButtonExportDisplayedLayout.Margin = New System.Windows.Forms.Padding(6)
        Me.ButtonExportDisplayedLayout.Name = "ButtonExportDisplayedLayout"
        Me.ButtonExportDisplayedLayout.Size = New System.Drawing.Size(124, 45)
        Me.ButtonExportDisplayedLayout.TabIndex = 94
        Me.ButtonExportDisplayedLayout.Text = "Export"
        Me.ToolTip1.SetToolTip(Me.ButtonExportDisplayedLayout, "Export the layout on display")
        Me.ButtonExportDisplayedLayout.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'PanelView
        '
        Me.PanelView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelView.Controls.Add(Me.ButtonZoomOut)
        Me.PanelView.Controls.Add(Me.ButtonHideSideDataPanels)
        Me.PanelView.Controls.Add(Me.ButtonPD)
        Me.PanelView.Controls.Add(Me.ButtonZoomAll)
        Me.PanelView.Controls.Add(Me.ButtonZoomIn)
        Me.PanelView.Location = New System.Drawing.Point(1464, 1333)
        Me.PanelView.Name = "PanelView"
        Me.PanelView.Size = New System.Drawing.Size(484, 80)
        Me.PanelView.TabIndex = 33
        '
        'ButtonZoomOut
        '
        Me.ButtonZoomOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonZoomOut.Image = CType(resources.GetObject("ButtonZoomOut.Image"), System.Drawing.Image)
        Me.ButtonZoomOut.Location = New System.Drawing.Point(206, 16)
        Me.ButtonZoomOut.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonZoomOut.Name = "ButtonZoomOut"
        Me.ButtonZoomOut.Size = New System.Drawing.Size(64, 50)
        Me.ButtonZoomOut.TabIndex = 83
        Me.ToolTip1.SetToolTip(Me.ButtonZoomOut, "Zoom out")
        Me.ButtonZoomOut.UseVisualStyleBackColor = True
        '
        'ButtonHideSideDataPanels
        '
        Me.ButtonHideSideDataPanels.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonHideSideDataPanels.Image = My.Resources.Resources.Hide_Sidebar
        Me.ButtonHideSideDataPanels.Location = New System.Drawing.Point(388, 16)
        Me.ButtonHideSideDataPanels.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonHideSideDataPanels.Name = "ButtonHideSideDataPanels"
        Me.ButtonHideSideDataPanels.Size = New System.Drawing.Size(64, 50)
        Me.ButtonHideSideDataPanels.TabIndex = 85
        Me.ToolTip1.SetToolTip(Me.ButtonHideSideDataPanels, "Wider graphic display")
        Me.ButtonHideSideDataPanels.UseVisualStyleBackColor = True
        '
        'ButtonPD
        '
        Me.ButtonPD.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPD.Image = CType(resources.GetObject("ButtonPD.Image"), System.Drawing.Image)
        Me.ButtonPD.Location = New System.Drawing.Point(24, 16)
        Me.ButtonPD.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonPD.Name = "ButtonPD"
        Me.ButtonPD.Size = New System.Drawing.Size(64, 50)
        Me.ButtonPD.TabIndex = 81
        Me.ToolTip1.SetToolTip(Me.ButtonPD, "Hide/Show PD points")
        Me.ButtonPD.UseVisualStyleBackColor = True
        '
        'ButtonZoomAll
        '
        Me.ButtonZoomAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonZoomAll.Image = CType(resources.GetObject("ButtonZoomAll.Image"), System.Drawing.Image)
        Me.ButtonZoomAll.Location = New System.Drawing.Point(297, 16)
        Me.ButtonZoomAll.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonZoomAll.Name = "ButtonZoomAll"
        Me.ButtonZoomAll.Size = New System.Drawing.Size(64, 50)
        Me.ButtonZoomAll.TabIndex = 84
        Me.ToolTip1.SetToolTip(Me.ButtonZoomAll, "Zoom all")
        Me.ButtonZoomAll.UseVisualStyleBackColor = True
        '
        'ButtonZoomIn
        '
        Me.ButtonZoomIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonZoomIn.Image = CType(resources.GetObject("ButtonZoomIn.Image"), System.Drawing.Image)
        Me.ButtonZoomIn.Location = New System.Drawing.Point(115, 16)
        Me.ButtonZoomIn.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonZoomIn.Name = "ButtonZoomIn"
        Me.ButtonZoomIn.Size = New System.Drawing.Size(64, 50)
        Me.ButtonZoomIn.TabIndex = 82
        Me.ToolTip1.SetToolTip(Me.ButtonZoomIn, "Zoom in")
        Me.ButtonZoomIn.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(264, 6)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(157, 25)
        Me.Label5.TabIndex = 80
        Me.Label5.Text = "Move per click:"
        '
        'TextBoxMove
        '
        Me.TextBoxMove.Location = New System.Drawing.Point(264, 31)
        Me.TextBoxMove.Name = "TextBoxMove"
        Me.TextBoxMove.Size = New System.Drawing.Size(192, 31)
        Me.TextBoxMove.TabIndex = 87
        Me.TextBoxMove.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTip1.SetToolTip(Me.TextBoxMove, "Move distance per click")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(171, 25)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Module to move:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBox1
        '
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(16, 31)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(192, 33)
        Me.ComboBox1.TabIndex = 86
        '
        'ButtonMoveLeft
        '
        Me.ButtonMoveLeft.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonMoveLeft.Image = CType(resources.GetObject("ButtonMoveLeft.Image"), System.Drawing.Image)
        Me.ButtonMoveLeft.Location = New System.Drawing.Point(392, 208)
        Me.ButtonMoveLeft.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMoveLeft.Name = "ButtonMoveLeft"
        Me.ButtonMoveLeft.Size = New System.Drawing.Size(64, 50)
        Me.ButtonMoveLeft.TabIndex = 91
        Me.ToolTip1.SetToolTip(Me.ButtonMoveLeft, "Move the selected module to left")
        Me.ButtonMoveLeft.UseVisualStyleBackColor = True
        '
        'ButtonMoveDown
        '
        Me.ButtonMoveDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonMoveDown.Image = CType(resources.GetObject("ButtonMoveDown.Image"), System.Drawing.Image)
        Me.ButtonMoveDown.Location = New System.Drawing.Point(128, 208)
        Me.ButtonMoveDown.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMoveDown.Name = "ButtonMoveDown"
        Me.ButtonMoveDown.Size = New System.Drawing.Size(64, 50)
        Me.ButtonMoveDown.TabIndex = 89
        Me.ToolTip1.SetToolTip(Me.ButtonMoveDown, "Move down the selected module")
        Me.ButtonMoveDown.UseVisualStyleBackColor = True
        '
        'ButtonMoveUp
        '
        Me.ButtonMoveUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonMoveUp.Image = CType(resources.GetObject("ButtonMoveUp.Image"), System.Drawing.Image)
        Me.ButtonMoveUp.Location = New System.Drawing.Point(16, 208)
        Me.ButtonMoveUp.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMoveUp.Name = "ButtonMoveUp"
        Me.ButtonMoveUp.Size = New System.Drawing.Size(64, 50)
        Me.ButtonMoveUp.TabIndex = 88
        Me.ToolTip1.SetToolTip(Me.ButtonMoveUp, "Move up the selected module")
        Me.ButtonMoveUp.UseVisualStyleBackColor = True
        '
        'ButtonMoveRight
        '
        Me.ButtonMoveRight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonMoveRight.Image = CType(resources.GetObject("ButtonMoveRight.Image"), System.Drawing.Image)
        Me.ButtonMoveRight.Location = New System.Drawing.Point(266, 208)
        Me.ButtonMoveRight.Margin = New System.Windows.Forms.Padding(4)
        Me.ButtonMoveRight.Name = "ButtonMoveRight"
        Me.ButtonMoveRight.Size = New System.Drawing.Size(64, 50)
        Me.ButtonMoveRight.TabIndex = 90
        Me.ToolTip1.SetToolTip(Me.ButtonMoveRight, "Move the selected module to right")
        Me.ButtonMoveRight.UseVisualStyleBackColor = True
        '
        'PanelRestoreImportExport
        '
        Me.PanelRestoreImportExport.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelRestoreImportExport.Controls.Add(Me.ButtonExportDisplayedLayout)
        Me.PanelRestoreImportExport.Controls.Add(Me.buttonImportLayout)
        Me.PanelRestoreImportExport.Controls.Add(Me.buttonRestore)
        Me.PanelRestoreImportExport.Location = New System.Drawing.Point(1464, 821)
        Me.PanelRestoreImportExport.Name = "PanelRestoreImportExport"
        Me.PanelRestoreImportExport.Size = New System.Drawing.Size(484, 80)
        Me.PanelRestoreImportExport.TabIndex = 95
        '
        'PanelModuleToMove
        '
        Me.PanelModuleToMove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelModuleToMove.Controls.Add(Me.ToolStripTextBoxGridSize)
        Me.PanelModuleToMove.Controls.Add(Me.ComboBox2)
        Me.PanelModuleToMove.Controls.Add(Me.Label5)
        Me.PanelModuleToMove.Controls.Add(Me.TextBoxMove)
        Me.PanelModuleToMove.Controls.Add(Me.Label7)
        Me.PanelModuleToMove.Controls.Add(Me.ComboBox1)
        Me.PanelModuleToMove.Controls.Add(Me.Label6)
        Me.PanelModuleToMove.Controls.Add(Me.Label2)
        Me.PanelModuleToMove.Controls.Add(Me.ButtonMoveLeft)
        Me.PanelModuleToMove.Controls.Add(Me.ButtonMoveDown)
        Me.PanelModuleToMove.Controls.Add(Me.ButtonMoveRight)
        Me.PanelModuleToMove.Controls.Add(Me.ButtonMoveUp)
        Me.PanelModuleToMove.Location = New System.Drawing.Point(1464, 1028)
        Me.PanelModuleToMove.Name = "PanelModuleToMove"
        Me.PanelModuleToMove.Size = New System.Drawing.Size(484, 272)
        Me.PanelModuleToMove.TabIndex = 96
        '
        'ToolStripTextBoxGridSize
        '
        Me.ToolStripTextBoxGridSize.Location = New System.Drawing.Point(16, 129)
        Me.ToolStripTextBoxGridSize.Name = "ToolStripTextBoxGridSize"
        Me.ToolStripTextBoxGridSize.Size = New System.Drawing.Size(192, 31)
        Me.ToolStripTextBoxGridSize.TabIndex = 86
        '
        'ComboBox2
        '
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(264, 128)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(192, 33)
        Me.ComboBox2.TabIndex = 92
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 104)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(144, 25)
        Me.Label7.TabIndex = 80
        Me.Label7.Text = "Grid Size:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(266, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 25)
        Me.Label6.TabIndex = 80
        Me.Label6.Text = "Snap to:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelTipForUserOnMouseMove
        '
        Me.LabelTipForUserOnMouseMove.BackColor = System.Drawing.Color.FloralWhite
        Me.LabelTipForUserOnMouseMove.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelTipForUserOnMouseMove.ForeColor = System.Drawing.Color.Blue
        Me.LabelTipForUserOnMouseMove.Location = New System.Drawing.Point(712, 1320)
        Me.LabelTipForUserOnMouseMove.Name = "LabelTipForUserOnMouseMove"
        Me.LabelTipForUserOnMouseMove.Size = New System.Drawing.Size(640, 32)
        Me.LabelTipForUserOnMouseMove.TabIndex = 97
        Me.LabelTipForUserOnMouseMove.Text = "LabelTipForUserOnMouseMove"
        Me.LabelTipForUserOnMouseMove.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelSelectedModuleIDSize
        '
        Me.LabelSelectedModuleIDSize.BackColor = System.Drawing.Color.FloralWhite
        Me.LabelSelectedModuleIDSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelSelectedModuleIDSize.ForeColor = System.Drawing.Color.Blue
        Me.LabelSelectedModuleIDSize.Location = New System.Drawing.Point(136, 1320)
        Me.LabelSelectedModuleIDSize.Name = "LabelSelectedModuleIDSize"
        Me.LabelSelectedModuleIDSize.Size = New System.Drawing.Size(544, 32)
        Me.LabelSelectedModuleIDSize.TabIndex = 97
        Me.LabelSelectedModuleIDSize.Text = "LabelSelectedModuleIDSIze"
        Me.LabelSelectedModuleIDSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStripLabelXY
        '
        Me.ToolStripLabelXY.BackColor = System.Drawing.Color.LightCyan
        Me.ToolStripLabelXY.Location = New System.Drawing.Point(536, 88)
        Me.ToolStripLabelXY.Name = "ToolStripLabelXY"
        Me.ToolStripLabelXY.Size = New System.Drawing.Size(408, 31)
        Me.ToolStripLabelXY.TabIndex = 97
        Me.ToolStripLabelXY.Text = "X,Y"
        Me.ToolStripLabelXY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VIPOptimalOutput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Linen
        Me.ClientSize = New System.Drawing.Size(2016, 1577)
        Me.Controls.Add(Me.ToolStripLabelXY)
        Me.Controls.Add(Me.LabelSelectedModuleIDSize)
        Me.Controls.Add(Me.LabelTipForUserOnMouseMove)
        Me.Controls.Add(Me.PanelModuleToMove)
        Me.Controls.Add(Me.PanelRestoreImportExport)
        Me.Controls.Add(Me.buttonExit)
        Me.Controls.Add(Me.PanelView)
        Me.Controls.Add(Me.LabelCostFunction)
        Me.Controls.Add(Me.PictureBoxCostFunction)
        Me.Controls.Add(Me.ListViewParameters)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.pictureP)
        Me.Controls.Add(Me.ListOptimal)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VIPOptimalOutput"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "VIP-RALBEVO Optimized Layout Analysis"
        CType(Me.PictureBoxCostFunction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelView.ResumeLayout(False)
        Me.PanelRestoreImportExport.ResumeLayout(False)
        Me.PanelModuleToMove.ResumeLayout(False)
        Me.PanelModuleToMove.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pictureP As System.Windows.Forms.PictureBox
    Friend WithEvents buttonRestore As System.Windows.Forms.Button
    Friend WithEvents buttonImportLayout As System.Windows.Forms.Button
    Friend WithEvents buttonExit As System.Windows.Forms.Button
    Friend WithEvents ListOptimal As System.Windows.Forms.ListView
    Friend WithEvents LabelCostFunction As System.Windows.Forms.Label
    Friend WithEvents PictureBoxCostFunction As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ListViewParameters As System.Windows.Forms.ListView
    Friend WithEvents ButtonExportDisplayedLayout As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PanelView As System.Windows.Forms.Panel
    Friend WithEvents ButtonMoveDown As System.Windows.Forms.Button
    Friend WithEvents ButtonZoomOut As System.Windows.Forms.Button
    Friend WithEvents ButtonMoveUp As System.Windows.Forms.Button
    Friend WithEvents ButtonZoomIn As System.Windows.Forms.Button
    Friend WithEvents ButtonZoomAll As System.Windows.Forms.Button
    Friend WithEvents ButtonPD As System.Windows.Forms.Button
    Friend WithEvents ButtonMoveLeft As System.Windows.Forms.Button
    Friend WithEvents ButtonMoveRight As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextBoxMove As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonHideSideDataPanels As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PanelRestoreImportExport As System.Windows.Forms.Panel
    Friend WithEvents PanelModuleToMove As System.Windows.Forms.Panel
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ToolStripTextBoxGridSize As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LabelTipForUserOnMouseMove As System.Windows.Forms.Label
    Friend WithEvents LabelSelectedModuleIDSize As System.Windows.Forms.Label
    Friend WithEvents ToolStripLabelXY As System.Windows.Forms.Label
End Class
