<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPModulePreferences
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VIPModulePreferences))
        Me.GroupBoxModuleType = New System.Windows.Forms.GroupBox()
        Me.radioCreateHardAsSpec = New System.Windows.Forms.RadioButton()
        Me.radioCreateSameSize = New System.Windows.Forms.RadioButton()
        Me.radioCreateSoftAsSpec = New System.Windows.Forms.RadioButton()
        Me.comboSameSize = New System.Windows.Forms.ComboBox()
        Me.GroupBoxHardModuleDefaults = New System.Windows.Forms.GroupBox()
        Me.GroupBoxHardModuleSize = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.labelModWid = New System.Windows.Forms.Label()
        Me.textHardModuleLength = New System.Windows.Forms.TextBox()
        Me.textHardModuleWidth = New System.Windows.Forms.TextBox()
        Me.GroupBoxHardModuleOreintation = New System.Windows.Forms.GroupBox()
        Me.radioMayRotate = New System.Windows.Forms.RadioButton()
        Me.radioFixed = New System.Windows.Forms.RadioButton()
        Me.GroupBoxHardModuleMobility = New System.Windows.Forms.GroupBox()
        Me.radioMovable = New System.Windows.Forms.RadioButton()
        Me.radioAnchored = New System.Windows.Forms.RadioButton()
        Me.GroupBoxSoftModuleDefaults = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.textMaxAR = New System.Windows.Forms.TextBox()
        Me.labelMinAR = New System.Windows.Forms.Label()
        Me.textModuleArea = New System.Windows.Forms.TextBox()
        Me.textMinAR = New System.Windows.Forms.TextBox()
        Me.labelModArea = New System.Windows.Forms.Label()
        Me.labelMaxAR = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioContinuousAr = New System.Windows.Forms.RadioButton()
        Me.RadioDiscreteAR = New System.Windows.Forms.RadioButton()
        Me.labelDiscreteSetID = New System.Windows.Forms.Label()
        Me.upDownAspect = New System.Windows.Forms.NumericUpDown()
        Me.ButtonGenerateARSet = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBoxTips = New System.Windows.Forms.GroupBox()
        Me.GroupBoxModuleType.SuspendLayout()
        Me.GroupBoxHardModuleDefaults.SuspendLayout()
        Me.GroupBoxHardModuleSize.SuspendLayout()
        Me.GroupBoxHardModuleOreintation.SuspendLayout()
        Me.GroupBoxHardModuleMobility.SuspendLayout()
        Me.GroupBoxSoftModuleDefaults.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.upDownAspect, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxTips.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxModuleType
        '
        Me.GroupBoxModuleType.Controls.Add(Me.radioCreateHardAsSpec)
        Me.GroupBoxModuleType.Controls.Add(Me.radioCreateSameSize)
        Me.GroupBoxModuleType.Controls.Add(Me.radioCreateSoftAsSpec)
        Me.GroupBoxModuleType.Controls.Add(Me.comboSameSize)
        Me.GroupBoxModuleType.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxModuleType.Location = New System.Drawing.Point(21, 19)
        Me.GroupBoxModuleType.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBoxModuleType.Name = "GroupBoxModuleType"
        Me.GroupBoxModuleType.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBoxModuleType.Size = New System.Drawing.Size(1280, 157)
        Me.GroupBoxModuleType.TabIndex = 5
        Me.GroupBoxModuleType.TabStop = False
        Me.GroupBoxModuleType.Text = "Default Module Type"
        '
        'radioCreateHardAsSpec
        '
        Me.radioCreateHardAsSpec.AutoSize = True
        Me.radioCreateHardAsSpec.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioCreateHardAsSpec.Location = New System.Drawing.Point(26, 70)
        Me.radioCreateHardAsSpec.Margin = New System.Windows.Forms.Padding(6)
        Me.radioCreateHardAsSpec.Name = "radioCreateHardAsSpec"
        Me.radioCreateHardAsSpec.Size = New System.Drawing.Size(90, 31)
        Me.radioCreateHardAsSpec.TabIndex = 7
        Me.radioCreateHardAsSpec.Text = "Hard"
        Me.radioCreateHardAsSpec.UseVisualStyleBackColor = True
        '
        'radioCreateSameSize
        '
        Me.radioCreateSameSize.AutoSize = True
        Me.radioCreateSameSize.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioCreateSameSize.Location = New System.Drawing.Point(904, 70)
        Me.radioCreateSameSize.Margin = New System.Windows.Forms.Padding(6)
        Me.radioCreateSameSize.Name = "radioCreateSameSize"
        Me.radioCreateSameSize.Size = New System.Drawing.Size(211, 31)
        Me.radioCreateSameSize.TabIndex = 5
        Me.radioCreateSameSize.Text = "Same as Module:"
        Me.radioCreateSameSize.UseVisualStyleBackColor = True
        '
        'radioCreateSoftAsSpec
        '
        Me.radioCreateSoftAsSpec.AutoSize = True
        Me.radioCreateSoftAsSpec.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioCreateSoftAsSpec.Location = New System.Drawing.Point(466, 70)
        Me.radioCreateSoftAsSpec.Margin = New System.Windows.Forms.Padding(6)
        Me.radioCreateSoftAsSpec.Name = "radioCreateSoftAsSpec"
        Me.radioCreateSoftAsSpec.Size = New System.Drawing.Size(88, 31)
        Me.radioCreateSoftAsSpec.TabIndex = 51
        Me.radioCreateSoftAsSpec.Text = "Soft "
        Me.radioCreateSoftAsSpec.UseVisualStyleBackColor = True
        '
        'comboSameSize
        '
        Me.comboSameSize.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboSameSize.FormattingEnabled = True
        Me.comboSameSize.Location = New System.Drawing.Point(1134, 70)
        Me.comboSameSize.Margin = New System.Windows.Forms.Padding(6)
        Me.comboSameSize.Name = "comboSameSize"
        Me.comboSameSize.Size = New System.Drawing.Size(118, 33)
        Me.comboSameSize.TabIndex = 49
        '
        'GroupBoxHardModuleDefaults
        '
        Me.GroupBoxHardModuleDefaults.Controls.Add(Me.GroupBoxHardModuleSize)
        Me.GroupBoxHardModuleDefaults.Controls.Add(Me.GroupBoxHardModuleOreintation)
        Me.GroupBoxHardModuleDefaults.Controls.Add(Me.GroupBoxHardModuleMobility)
        Me.GroupBoxHardModuleDefaults.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxHardModuleDefaults.Location = New System.Drawing.Point(21, 227)
        Me.GroupBoxHardModuleDefaults.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBoxHardModuleDefaults.Name = "GroupBoxHardModuleDefaults"
        Me.GroupBoxHardModuleDefaults.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBoxHardModuleDefaults.Size = New System.Drawing.Size(1280, 357)
        Me.GroupBoxHardModuleDefaults.TabIndex = 53
        Me.GroupBoxHardModuleDefaults.TabStop = False
        Me.GroupBoxHardModuleDefaults.Text = "Hard Module Default Properties"
        '
        'GroupBoxHardModuleSize
        '
        Me.GroupBoxHardModuleSize.Controls.Add(Me.Label8)
        Me.GroupBoxHardModuleSize.Controls.Add(Me.labelModWid)
        Me.GroupBoxHardModuleSize.Controls.Add(Me.textHardModuleLength)
        Me.GroupBoxHardModuleSize.Controls.Add(Me.textHardModuleWidth)
        Me.GroupBoxHardModuleSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxHardModuleSize.Location = New System.Drawing.Point(19, 82)
        Me.GroupBoxHardModuleSize.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBoxHardModuleSize.Name = "GroupBoxHardModuleSize"
        Me.GroupBoxHardModuleSize.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBoxHardModuleSize.Size = New System.Drawing.Size(392, 267)
        Me.GroupBoxHardModuleSize.TabIndex = 51
        Me.GroupBoxHardModuleSize.TabStop = False
        Me.GroupBoxHardModuleSize.Text = "Size"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(13, 96)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(221, 27)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Length (Along X-axis)"
        '
        'labelModWid
        '
        Me.labelModWid.AutoSize = True
        Me.labelModWid.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelModWid.Location = New System.Drawing.Point(13, 162)
        Me.labelModWid.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelModWid.Name = "labelModWid"
        Me.labelModWid.Size = New System.Drawing.Size(211, 27)
        Me.labelModWid.TabIndex = 3
        Me.labelModWid.Text = "Width (Along Y-axis)"
        '
        'textHardModuleLength
        '
        Me.textHardModuleLength.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textHardModuleLength.Location = New System.Drawing.Point(261, 88)
        Me.textHardModuleLength.Margin = New System.Windows.Forms.Padding(6)
        Me.textHardModuleLength.Name = "textHardModuleLength"
        Me.textHardModuleLength.Size = New System.Drawing.Size(114, 33)
        Me.textHardModuleLength.TabIndex = 0
        Me.textHardModuleLength.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textHardModuleWidth
        '
        Me.textHardModuleWidth.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textHardModuleWidth.Location = New System.Drawing.Point(261, 154)
        Me.textHardModuleWidth.Margin = New System.Windows.Forms.Padding(6)
        Me.textHardModuleWidth.Name = "textHardModuleWidth"
        Me.textHardModuleWidth.Size = New System.Drawing.Size(114, 33)
        Me.textHardModuleWidth.TabIndex = 1
        Me.textHardModuleWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxHardModuleOreintation
        '
        Me.GroupBoxHardModuleOreintation.Controls.Add(Me.radioMayRotate)
        Me.GroupBoxHardModuleOreintation.Controls.Add(Me.radioFixed)
        Me.GroupBoxHardModuleOreintation.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxHardModuleOreintation.Location = New System.Drawing.Point(771, 82)
        Me.GroupBoxHardModuleOreintation.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBoxHardModuleOreintation.Name = "GroupBoxHardModuleOreintation"
        Me.GroupBoxHardModuleOreintation.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBoxHardModuleOreintation.Size = New System.Drawing.Size(485, 267)
        Me.GroupBoxHardModuleOreintation.TabIndex = 50
        Me.GroupBoxHardModuleOreintation.TabStop = False
        Me.GroupBoxHardModuleOreintation.Text = "Orientation"
        '
        'radioMayRotate
        '
        Me.radioMayRotate.AutoSize = True
        Me.radioMayRotate.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioMayRotate.Location = New System.Drawing.Point(40, 157)
        Me.radioMayRotate.Margin = New System.Windows.Forms.Padding(6)
        Me.radioMayRotate.Name = "radioMayRotate"
        Me.radioMayRotate.Size = New System.Drawing.Size(251, 31)
        Me.radioMayRotate.TabIndex = 1
        Me.radioMayRotate.Text = "Variable (may rotate)"
        Me.radioMayRotate.UseVisualStyleBackColor = True
        '
        'radioFixed
        '
        Me.radioFixed.AutoSize = True
        Me.radioFixed.Checked = True
        Me.radioFixed.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioFixed.Location = New System.Drawing.Point(40, 93)
        Me.radioFixed.Margin = New System.Windows.Forms.Padding(6)
        Me.radioFixed.Name = "radioFixed"
        Me.radioFixed.Size = New System.Drawing.Size(268, 31)
        Me.radioFixed.TabIndex = 0
        Me.radioFixed.TabStop = True
        Me.radioFixed.Text = "Fixed  (may not rotate)"
        Me.radioFixed.UseVisualStyleBackColor = True
        '
        'GroupBoxHardModuleMobility
        '
        Me.GroupBoxHardModuleMobility.Controls.Add(Me.radioMovable)
        Me.GroupBoxHardModuleMobility.Controls.Add(Me.radioAnchored)
        Me.GroupBoxHardModuleMobility.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxHardModuleMobility.Location = New System.Drawing.Point(442, 82)
        Me.GroupBoxHardModuleMobility.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBoxHardModuleMobility.Name = "GroupBoxHardModuleMobility"
        Me.GroupBoxHardModuleMobility.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBoxHardModuleMobility.Size = New System.Drawing.Size(392, 267)
        Me.GroupBoxHardModuleMobility.TabIndex = 11
        Me.GroupBoxHardModuleMobility.TabStop = False
        Me.GroupBoxHardModuleMobility.Text = "Mobility"
        '
        'radioMovable
        '
        Me.radioMovable.AutoSize = True
        Me.radioMovable.Checked = True
        Me.radioMovable.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioMovable.Location = New System.Drawing.Point(26, 93)
        Me.radioMovable.Margin = New System.Windows.Forms.Padding(6)
        Me.radioMovable.Name = "radioMovable"
        Me.radioMovable.Size = New System.Drawing.Size(124, 31)
        Me.radioMovable.TabIndex = 6
        Me.radioMovable.TabStop = True
        Me.radioMovable.Text = "Movable"
        Me.radioMovable.UseVisualStyleBackColor = True
        '
        'radioAnchored
        '
        Me.radioAnchored.AutoSize = True
        Me.radioAnchored.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.radioAnchored.Location = New System.Drawing.Point(26, 157)
        Me.radioAnchored.Margin = New System.Windows.Forms.Padding(6)
        Me.radioAnchored.Name = "radioAnchored"
        Me.radioAnchored.Size = New System.Drawing.Size(134, 31)
        Me.radioAnchored.TabIndex = 7
        Me.radioAnchored.Text = "Anchored"
        Me.radioAnchored.UseVisualStyleBackColor = True
        '
        'GroupBoxSoftModuleDefaults
        '
        Me.GroupBoxSoftModuleDefaults.Controls.Add(Me.GroupBox2)
        Me.GroupBoxSoftModuleDefaults.Controls.Add(Me.GroupBox1)
        Me.GroupBoxSoftModuleDefaults.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxSoftModuleDefaults.Location = New System.Drawing.Point(21, 1086)
        Me.GroupBoxSoftModuleDefaults.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBoxSoftModuleDefaults.Name = "GroupBoxSoftModuleDefaults"
        Me.GroupBoxSoftModuleDefaults.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBoxSoftModuleDefaults.Size = New System.Drawing.Size(1280, 357)
        Me.GroupBoxSoftModuleDefaults.TabIndex = 57
        Me.GroupBoxSoftModuleDefaults.TabStop = False
        Me.GroupBoxSoftModuleDefaults.Text = "Soft Module Preferences"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.textMaxAR)
        Me.GroupBox2.Controls.Add(Me.labelMinAR)
        Me.GroupBox2.Controls.Add(Me.textModuleArea)
        Me.GroupBox2.Controls.Add(Me.textMinAR)
        Me.GroupBox2.Controls.Add(Me.labelModArea)
        Me.GroupBox2.Controls.Add(Me.labelMaxAR)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 49)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(508, 266)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'textMaxAR
        '
        Me.textMaxAR.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textMaxAR.Location = New System.Drawing.Point(235, 189)
        Me.textMaxAR.Margin = New System.Windows.Forms.Padding(6)
        Me.textMaxAR.Name = "textMaxAR"
        Me.textMaxAR.Size = New System.Drawing.Size(204, 33)
        Me.textMaxAR.TabIndex = 1
        Me.textMaxAR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelMinAR
        '
        Me.labelMinAR.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMinAR.Location = New System.Drawing.Point(20, 120)
        Me.labelMinAR.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelMinAR.Name = "labelMinAR"
        Me.labelMinAR.Size = New System.Drawing.Size(184, 27)
        Me.labelMinAR.TabIndex = 2
        Me.labelMinAR.Text = "AR Lower Bound "
        '
        'textModuleArea
        '
        Me.textModuleArea.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textModuleArea.Location = New System.Drawing.Point(235, 45)
        Me.textModuleArea.Margin = New System.Windows.Forms.Padding(6)
        Me.textModuleArea.Name = "textModuleArea"
        Me.textModuleArea.Size = New System.Drawing.Size(204, 33)
        Me.textModuleArea.TabIndex = 4
        Me.textModuleArea.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textMinAR
        '
        Me.textMinAR.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textMinAR.Location = New System.Drawing.Point(235, 117)
        Me.textMinAR.Margin = New System.Windows.Forms.Padding(6)
        Me.textMinAR.Name = "textMinAR"
        Me.textMinAR.Size = New System.Drawing.Size(204, 33)
        Me.textMinAR.TabIndex = 0
        Me.textMinAR.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'labelModArea
        '
        Me.labelModArea.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelModArea.Location = New System.Drawing.Point(20, 48)
        Me.labelModArea.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelModArea.Name = "labelModArea"
        Me.labelModArea.Size = New System.Drawing.Size(184, 27)
        Me.labelModArea.TabIndex = 5
        Me.labelModArea.Text = "Module Area"
        '
        'labelMaxAR
        '
        Me.labelMaxAR.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMaxAR.Location = New System.Drawing.Point(20, 192)
        Me.labelMaxAR.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelMaxAR.Name = "labelMaxAR"
        Me.labelMaxAR.Size = New System.Drawing.Size(184, 27)
        Me.labelMaxAR.TabIndex = 3
        Me.labelMaxAR.Text = "AR Upper Bound"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioContinuousAr)
        Me.GroupBox1.Controls.Add(Me.RadioDiscreteAR)
        Me.GroupBox1.Controls.Add(Me.labelDiscreteSetID)
        Me.GroupBox1.Controls.Add(Me.upDownAspect)
        Me.GroupBox1.Location = New System.Drawing.Point(748, 49)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox1.Size = New System.Drawing.Size(508, 262)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'RadioContinuousAr
        '
        Me.RadioContinuousAr.AutoSize = True
        Me.RadioContinuousAr.Checked = True
        Me.RadioContinuousAr.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioContinuousAr.Location = New System.Drawing.Point(38, 46)
        Me.RadioContinuousAr.Margin = New System.Windows.Forms.Padding(6)
        Me.RadioContinuousAr.Name = "RadioContinuousAr"
        Me.RadioContinuousAr.Size = New System.Drawing.Size(184, 31)
        Me.RadioContinuousAr.TabIndex = 11
        Me.RadioContinuousAr.TabStop = True
        Me.RadioContinuousAr.Text = "Continuous AR"
        Me.RadioContinuousAr.UseVisualStyleBackColor = True
        '
        'RadioDiscreteAR
        '
        Me.RadioDiscreteAR.AutoSize = True
        Me.RadioDiscreteAR.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioDiscreteAR.Location = New System.Drawing.Point(38, 190)
        Me.RadioDiscreteAR.Margin = New System.Windows.Forms.Padding(6)
        Me.RadioDiscreteAR.Name = "RadioDiscreteAR"
        Me.RadioDiscreteAR.Size = New System.Drawing.Size(194, 31)
        Me.RadioDiscreteAR.TabIndex = 12
        Me.RadioDiscreteAR.Text = "Discrete AR Set"
        Me.RadioDiscreteAR.UseVisualStyleBackColor = True
        '
        'labelDiscreteSetID
        '
        Me.labelDiscreteSetID.AutoSize = True
        Me.labelDiscreteSetID.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelDiscreteSetID.Location = New System.Drawing.Point(262, 192)
        Me.labelDiscreteSetID.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelDiscreteSetID.Name = "labelDiscreteSetID"
        Me.labelDiscreteSetID.Size = New System.Drawing.Size(81, 27)
        Me.labelDiscreteSetID.TabIndex = 9
        Me.labelDiscreteSetID.Text = "Set ID:"
        '
        'upDownAspect
        '
        Me.upDownAspect.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.upDownAspect.Location = New System.Drawing.Point(350, 189)
        Me.upDownAspect.Margin = New System.Windows.Forms.Padding(6)
        Me.upDownAspect.Name = "upDownAspect"
        Me.upDownAspect.Size = New System.Drawing.Size(114, 33)
        Me.upDownAspect.TabIndex = 8
        Me.upDownAspect.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.upDownAspect.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ButtonGenerateARSet
        '
        Me.ButtonGenerateARSet.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonGenerateARSet.Location = New System.Drawing.Point(1495, 1267)
        Me.ButtonGenerateARSet.Margin = New System.Windows.Forms.Padding(6)
        Me.ButtonGenerateARSet.Name = "ButtonGenerateARSet"
        Me.ButtonGenerateARSet.Size = New System.Drawing.Size(220, 45)
        Me.ButtonGenerateARSet.TabIndex = 14
        Me.ButtonGenerateARSet.Text = "Generate ARs"
        Me.ButtonGenerateARSet.UseVisualStyleBackColor = True
        Me.ButtonGenerateARSet.Visible = False
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FloralWhite
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(18, 32)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(1261, 163)
        Me.Label1.TabIndex = 58
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'GroupBoxTips
        '
        Me.GroupBoxTips.BackColor = System.Drawing.Color.FloralWhite
        Me.GroupBoxTips.Controls.Add(Me.Label1)
        Me.GroupBoxTips.ForeColor = System.Drawing.Color.Blue
        Me.GroupBoxTips.Location = New System.Drawing.Point(21, 843)
        Me.GroupBoxTips.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBoxTips.Name = "GroupBoxTips"
        Me.GroupBoxTips.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBoxTips.Size = New System.Drawing.Size(1301, 208)
        Me.GroupBoxTips.TabIndex = 59
        Me.GroupBoxTips.TabStop = False
        Me.GroupBoxTips.Text = "Tips"
        '
        'VIPModulePreferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(1970, 1551)
        Me.Controls.Add(Me.GroupBoxTips)
        Me.Controls.Add(Me.ButtonGenerateARSet)
        Me.Controls.Add(Me.GroupBoxHardModuleDefaults)
        Me.Controls.Add(Me.GroupBoxSoftModuleDefaults)
        Me.Controls.Add(Me.GroupBoxModuleType)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VIPModulePreferences"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VIP-RALBEVO 18: Module Preferences (Defaults)"
        Me.GroupBoxModuleType.ResumeLayout(False)
        Me.GroupBoxModuleType.PerformLayout()
        Me.GroupBoxHardModuleDefaults.ResumeLayout(False)
        Me.GroupBoxHardModuleSize.ResumeLayout(False)
        Me.GroupBoxHardModuleSize.PerformLayout()
        Me.GroupBoxHardModuleOreintation.ResumeLayout(False)
        Me.GroupBoxHardModuleOreintation.PerformLayout()
        Me.GroupBoxHardModuleMobility.ResumeLayout(False)
        Me.GroupBoxHardModuleMobility.PerformLayout()
        Me.GroupBoxSoftModuleDefaults.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.upDownAspect, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTips.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxModuleType As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxSoftModuleDefaults As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonGenerateARSet As System.Windows.Forms.Button
    Friend WithEvents RadioDiscreteAR As System.Windows.Forms.RadioButton
    Friend WithEvents RadioContinuousAr As System.Windows.Forms.RadioButton
    Friend WithEvents labelDiscreteSetID As System.Windows.Forms.Label
    Friend WithEvents upDownAspect As System.Windows.Forms.NumericUpDown
    Friend WithEvents labelMaxAR As System.Windows.Forms.Label
    Friend WithEvents labelModArea As System.Windows.Forms.Label
    Friend WithEvents textModuleArea As System.Windows.Forms.TextBox
    Friend WithEvents textMinAR As System.Windows.Forms.TextBox
    Friend WithEvents textMaxAR As System.Windows.Forms.TextBox
    Friend WithEvents labelMinAR As System.Windows.Forms.Label
    Friend WithEvents GroupBoxHardModuleDefaults As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxHardModuleOreintation As System.Windows.Forms.GroupBox
    Friend WithEvents radioMayRotate As System.Windows.Forms.RadioButton
    Friend WithEvents radioFixed As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxHardModuleMobility As System.Windows.Forms.GroupBox
    Friend WithEvents radioMovable As System.Windows.Forms.RadioButton
    Friend WithEvents radioAnchored As System.Windows.Forms.RadioButton
    Friend WithEvents textHardModuleWidth As System.Windows.Forms.TextBox
    Friend WithEvents textHardModuleLength As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents labelModWid As System.Windows.Forms.Label
    Friend WithEvents radioCreateSoftAsSpec As System.Windows.Forms.RadioButton
    Friend WithEvents comboSameSize As System.Windows.Forms.ComboBox
    Friend WithEvents radioCreateHardAsSpec As System.Windows.Forms.RadioButton
    Friend WithEvents radioCreateSameSize As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBoxTips As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxHardModuleSize As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
End Class
