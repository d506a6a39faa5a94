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
        Me.LabelModifiedLayoutCost = New System.Windows.Forms.Label()
        Me.LabelOptimalLayoutCost = New System.Windows.Forms.Label()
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
        Me.LabelMovePerClick = New System.Windows.Forms.Label()
        Me.TextBoxMove = New System.Windows.Forms.TextBox()
        Me.LabelModuleToMove = New System.Windows.Forms.Label()
        Me.ComboBoxModule = New System.Windows.Forms.ComboBox()
        Me.ButtonMoveLeft = New System.Windows.Forms.Button()
        Me.ButtonMoveDown = New System.Windows.Forms.Button()
        Me.ButtonMoveUp = New System.Windows.Forms.Button()
        Me.ButtonMoveRight = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PanelRestoreImportExport = New System.Windows.Forms.Panel()
        Me.PanelModuleToMove = New System.Windows.Forms.Panel()
        Me.TextBoxGridSize = New System.Windows.Forms.TextBox()
        Me.ComboBoxSnap = New System.Windows.Forms.ComboBox()
        Me.LabelGridSize = New System.Windows.Forms.Label()
        Me.LabelSnapTo = New System.Windows.Forms.Label()
        Me.LabelTipForUserOnMouseMove = New System.Windows.Forms.Label()
        Me.LabelSelectedModuleIDSize = New System.Windows.Forms.Label()
        Me.LabelCursorPosition = New System.Windows.Forms.Label()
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
        'LabelModifiedLayoutCost
        '
        Me.LabelModifiedLayoutCost.BackColor = System.Drawing.SystemColors.ControlDark
        Me.LabelModifiedLayoutCost.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LabelModifiedLayoutCost.ForeColor = System.Drawing.Color.White
        Me.LabelModifiedLayoutCost.Location = New System.Drawing.Point(1456, 1487)
        Me.LabelModifiedLayoutCost.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelModifiedLayoutCost.Name = "LabelModifiedLayoutCost"
        Me.LabelModifiedLayoutCost.Size = New System.Drawing.Size(544, 48)
        Me.LabelModifiedLayoutCost.TabIndex = 30
        Me.LabelModifiedLayoutCost.Text = "Modified Layout Cost: 999999.9999"
        Me.LabelModifiedLayoutCost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelModifiedLayoutCost.Visible = False
        '
        'LabelOptimalLayoutCost
        '
        Me.LabelOptimalLayoutCost.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.LabelOptimalLayoutCost.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.LabelOptimalLayoutCost.Location = New System.Drawing.Point(1456, 1536)
        Me.LabelOptimalLayoutCost.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelOptimalLayoutCost.Name = "LabelOptimalLayoutCost"
        Me.LabelOptimalLayoutCost.Size = New System.Drawing.Size(544, 25)
        Me.LabelOptimalLayoutCost.TabIndex = 30
        Me.LabelOptimalLayoutCost.Text = "Optimized Layout Cost: 99999.999"
        Me.LabelOptimalLayoutCost.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LabelOptimalLayoutCost.Visible = False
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
        'LabelMovePerClick
        '
        Me.LabelMovePerClick.AutoSize = True
        Me.LabelMovePerClick.Location = New System.Drawing.Point(264, 6)
        Me.LabelMovePerClick.Name = "LabelMovePerClick"
        Me.LabelMovePerClick.Size = New System.Drawing.Size(157, 25)
        Me.LabelMovePerClick.TabIndex = 80
        Me.LabelMovePerClick.Text = "Move per click:"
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
        'LabelModuleToMove
        '
        Me.LabelModuleToMove.AutoSize = True
        Me.LabelModuleToMove.Location = New System.Drawing.Point(16, 6)
        Me.LabelModuleToMove.Name = "LabelModuleToMove"
        Me.LabelModuleToMove.Size = New System.Drawing.Size(171, 25)
        Me.LabelModuleToMove.TabIndex = 80
        Me.LabelModuleToMove.Text = "Module to move:"
        Me.LabelModuleToMove.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ComboBoxModule
        '
        Me.ComboBoxModule.FormattingEnabled = True
        Me.ComboBoxModule.Location = New System.Drawing.Point(16, 31)
        Me.ComboBoxModule.Name = "ComboBoxModule"
        Me.ComboBoxModule.Size = New System.Drawing.Size(192, 33)
        Me.ComboBoxModule.TabIndex = 86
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
        Me.PanelModuleToMove.Controls.Add(Me.TextBoxGridSize)
        Me.PanelModuleToMove.Controls.Add(Me.ComboBoxSnap)
        Me.PanelModuleToMove.Controls.Add(Me.LabelMovePerClick)
        Me.PanelModuleToMove.Controls.Add(Me.TextBoxMove)
        Me.PanelModuleToMove.Controls.Add(Me.LabelGridSize)
        Me.PanelModuleToMove.Controls.Add(Me.ComboBoxModule)
        Me.PanelModuleToMove.Controls.Add(Me.LabelSnapTo)
        Me.PanelModuleToMove.Controls.Add(Me.LabelModuleToMove)
        Me.PanelModuleToMove.Controls.Add(Me.ButtonMoveLeft)
        Me.PanelModuleToMove.Controls.Add(Me.ButtonMoveDown)
        Me.PanelModuleToMove.Controls.Add(Me.ButtonMoveRight)
        Me.PanelModuleToMove.Controls.Add(Me.ButtonMoveUp)
        Me.PanelModuleToMove.Location = New System.Drawing.Point(1464, 1028)
        Me.PanelModuleToMove.Name = "PanelModuleToMove"
        Me.PanelModuleToMove.Size = New System.Drawing.Size(484, 272)
        Me.PanelModuleToMove.TabIndex = 96
        '
        'TextBoxGridSize
        '
        Me.TextBoxGridSize.Location = New System.Drawing.Point(16, 129)
        Me.TextBoxGridSize.Name = "TextBoxGridSize"
        Me.TextBoxGridSize.Size = New System.Drawing.Size(192, 31)
        Me.TextBoxGridSize.TabIndex = 86
        '
        'ComboBoxSnap
        '
        Me.ComboBoxSnap.FormattingEnabled = True
        Me.ComboBoxSnap.Location = New System.Drawing.Point(264, 128)
        Me.ComboBoxSnap.Name = "ComboBoxSnap"
        Me.ComboBoxSnap.Size = New System.Drawing.Size(192, 33)
        Me.ComboBoxSnap.TabIndex = 92
        '
        'LabelGridSize
        '
        Me.LabelGridSize.Location = New System.Drawing.Point(16, 104)
        Me.LabelGridSize.Name = "LabelGridSize"
        Me.LabelGridSize.Size = New System.Drawing.Size(144, 25)
        Me.LabelGridSize.TabIndex = 80
        Me.LabelGridSize.Text = "Grid Size:"
        Me.LabelGridSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelSnapTo
        '
        Me.LabelSnapTo.Location = New System.Drawing.Point(266, 104)
        Me.LabelSnapTo.Name = "LabelSnapTo"
        Me.LabelSnapTo.Size = New System.Drawing.Size(96, 25)
        Me.LabelSnapTo.TabIndex = 80
        Me.LabelSnapTo.Text = "Snap to:"
        Me.LabelSnapTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'LabelCursorPosition
        '
        Me.LabelCursorPosition.BackColor = System.Drawing.Color.LightCyan
        Me.LabelCursorPosition.Location = New System.Drawing.Point(536, 88)
        Me.LabelCursorPosition.Name = "LabelCursorPosition"
        Me.LabelCursorPosition.Size = New System.Drawing.Size(408, 31)
        Me.LabelCursorPosition.TabIndex = 97
        Me.LabelCursorPosition.Text = "X,Y"
        Me.LabelCursorPosition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VIPOptimalOutput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Linen
        Me.ClientSize = New System.Drawing.Size(2016, 1577)
        Me.Controls.Add(Me.LabelCursorPosition)
        Me.Controls.Add(Me.LabelSelectedModuleIDSize)
        Me.Controls.Add(Me.LabelTipForUserOnMouseMove)
        Me.Controls.Add(Me.PanelModuleToMove)
        Me.Controls.Add(Me.PanelRestoreImportExport)
        Me.Controls.Add(Me.buttonExit)
        Me.Controls.Add(Me.PanelView)
        Me.Controls.Add(Me.LabelCostFunction)
        Me.Controls.Add(Me.PictureBoxCostFunction)
        Me.Controls.Add(Me.ListViewParameters)
        Me.Controls.Add(Me.LabelOptimalLayoutCost)
        Me.Controls.Add(Me.LabelModifiedLayoutCost)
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
    Friend WithEvents LabelModifiedLayoutCost As System.Windows.Forms.Label
    Friend WithEvents LabelOptimalLayoutCost As System.Windows.Forms.Label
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
    Friend WithEvents LabelMovePerClick As System.Windows.Forms.Label
    Friend WithEvents TextBoxMove As System.Windows.Forms.TextBox
    Friend WithEvents LabelModuleToMove As System.Windows.Forms.Label
    Friend WithEvents ComboBoxModule As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonHideSideDataPanels As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PanelRestoreImportExport As System.Windows.Forms.Panel
    Friend WithEvents PanelModuleToMove As System.Windows.Forms.Panel
    Friend WithEvents ComboBoxSnap As System.Windows.Forms.ComboBox
    Friend WithEvents LabelSnapTo As System.Windows.Forms.Label
    Friend WithEvents TextBoxGridSize As System.Windows.Forms.TextBox
    Friend WithEvents LabelGridSize As System.Windows.Forms.Label
    Friend WithEvents LabelTipForUserOnMouseMove As System.Windows.Forms.Label
    Friend WithEvents LabelSelectedModuleIDSize As System.Windows.Forms.Label
    Friend WithEvents LabelCursorPosition As System.Windows.Forms.Label
End Class
