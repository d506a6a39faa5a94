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
        Me.labelModLen = New System.Windows.Forms.Label()
        Me.labelModWid = New System.Windows.Forms.Label()
        Me.textHardModuleLength = New System.Windows.Forms.TextBox()
        Me.textHardModuleWidth = New System.Windows.Forms.TextBox()
        Me.GroupBoxHardModuleOrientation = New System.Windows.Forms.GroupBox()
        Me.radioMayRotate = New System.Windows.Forms.RadioButton()
        Me.radioFixed = New System.Windows.Forms.RadioButton()
        Me.GroupBoxHardModuleMobility = New System.Windows.Forms.GroupBox()
        Me.radioMovable = New System.Windows.Forms.RadioButton()
        Me.radioAnchored = New System.Windows.Forms.RadioButton()
        Me.GroupBoxSoftModuleDefaults = New System.Windows.Forms.GroupBox()
        Me.GroupBoxSoftModuleAreaAndBounds = New System.Windows.Forms.GroupBox()
        Me.textMaxAR = New System.Windows.Forms.TextBox()
        Me.labelMinAR = New System.Windows.Forms.Label()
        Me.textModuleArea = New System.Windows.Forms.TextBox()
        Me.textMinAR = New System.Windows.Forms.TextBox()
        Me.labelModArea = New System.Windows.Forms.Label()
        Me.labelMaxAR = New System.Windows.Forms.Label()
        Me.GroupBoxSoftModuleARKind = New System.Windows.Forms.GroupBox()
        Me.RadioContinuousAr = New System.Windows.Forms.RadioButton()
        Me.RadioDiscreteAR = New System.Windows.Forms.RadioButton()
        Me.labelDiscreteSetID = New System.Windows.Forms.Label()
        Me.upDownAspect = New System.Windows.Forms.NumericUpDown()
        Me.ButtonGenerateARSet = New System.Windows.Forms.Button()
        Me.labelTips = New System.Windows.Forms.Label()
        Me.GroupBoxTips = New System.Windows.Forms.GroupBox()
        Me.GroupBoxModuleType.SuspendLayout()
        Me.GroupBoxHardModuleDefaults.SuspendLayout()
        Me.GroupBoxHardModuleSize.SuspendLayout()
        Me.GroupBoxHardModuleOrientation.SuspendLayout()
        Me.GroupBoxHardModuleMobility.SuspendLayout()
        Me.GroupBoxSoftModuleDefaults.SuspendLayout()
        Me.GroupBoxSoftModuleAreaAndBounds.SuspendLayout()
        Me.GroupBoxSoftModuleARKind.SuspendLayout()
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
        Me.GroupBoxHardModuleDefaults.Controls.Add(Me.GroupBoxHardModuleOrientation)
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
        Me.GroupBoxHardModuleSize.Controls.Add(Me.labelModLen)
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
        'labelModLen
        '
        Me.labelModLen.AutoSize = True
        Me.labelModLen.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelModLen.Location = New System.Drawing.Point(13, 96)
        Me.labelModLen.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelModLen.Name = "labelModLen"
        Me.labelModLen.Size = New System.Drawing.Size(221, 27)
        Me.labelModLen.TabIndex = 2
        Me.labelModLen.Text = "Length (Along X-axis)"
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
        'GroupBoxHardModuleOrientation
        '
        Me.GroupBoxHardModuleOrientation.Controls.Add(Me.radioMayRotate)
        Me.GroupBoxHardModuleOrientation.Controls.Add(Me.radioFixed)
        Me.GroupBoxHardModuleOrientation.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxHardModuleOrientation.Location = New System.Drawing.Point(771, 82)
        Me.GroupBoxHardModuleOrientation.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBoxHardModuleOrientation.Name = "GroupBoxHardModuleOrientation"
        Me.GroupBoxHardModuleOrientation.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBoxHardModuleOrientation.Size = New System.Drawing.Size(485, 267)
        Me.GroupBoxHardModuleOrientation.TabIndex = 50
        Me.GroupBoxHardModuleOrientation.TabStop = False
        Me.GroupBoxHardModuleOrientation.Text = "Orientation"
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
        Me.GroupBoxSoftModuleDefaults.Controls.Add(Me.GroupBoxSoftModuleAreaAndBounds)
        Me.GroupBoxSoftModuleDefaults.Controls.Add(Me.GroupBoxSoftModuleARKind)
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
        'GroupBoxSoftModuleAreaAndBounds
        '
        Me.GroupBoxSoftModuleAreaAndBounds.Controls.Add(Me.textMaxAR)
        Me.GroupBoxSoftModuleAreaAndBounds.Controls.Add(Me.labelMinAR)
        Me.GroupBoxSoftModuleAreaAndBounds.Controls.Add(Me.textModuleArea)
        Me.GroupBoxSoftModuleAreaAndBounds.Controls.Add(Me.textMinAR)
        Me.GroupBoxSoftModuleAreaAndBounds.Controls.Add(Me.labelModArea)
        Me.GroupBoxSoftModuleAreaAndBounds.Controls.Add(Me.labelMaxAR)
        Me.GroupBoxSoftModuleAreaAndBounds.Location = New System.Drawing.Point(19, 49)
        Me.GroupBoxSoftModuleAreaAndBounds.Name = "GroupBoxSoftModuleAreaAndBounds"
        Me.GroupBoxSoftModuleAreaAndBounds.Size = New System.Drawing.Size(508, 266)
        Me.GroupBoxSoftModuleAreaAndBounds.TabIndex = 16
        Me.GroupBoxSoftModuleAreaAndBounds.TabStop = False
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
        'GroupBoxSoftModuleARKind
        '
        Me.GroupBoxSoftModuleARKind.Controls.Add(Me.RadioContinuousAr)
        Me.GroupBoxSoftModuleARKind.Controls.Add(Me.RadioDiscreteAR)
        Me.GroupBoxSoftModuleARKind.Controls.Add(Me.labelDiscreteSetID)
        Me.GroupBoxSoftModuleARKind.Controls.Add(Me.upDownAspect)
        Me.GroupBoxSoftModuleARKind.Location = New System.Drawing.Point(748, 49)
        Me.GroupBoxSoftModuleARKind.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBoxSoftModuleARKind.Name = "GroupBoxSoftModuleARKind"
        Me.GroupBoxSoftModuleARKind.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBoxSoftModuleARKind.Size = New System.Drawing.Size(508, 262)
        Me.GroupBoxSoftModuleARKind.TabIndex = 15
        Me.GroupBoxSoftModuleARKind.TabStop = False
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
        'labelTips
        '
        Me.labelTips.BackColor = System.Drawing.Color.FloralWhite
        Me.labelTips.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelTips.Location = New System.Drawing.Point(18, 32)
        Me.labelTips.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelTips.Name = "labelTips"
        Me.labelTips.Size = New System.Drawing.Size(1261, 163)
        Me.labelTips.TabIndex = 58
        Me.labelTips.Text = resources.GetString("labelTips.Text")
        '
        'GroupBoxTips
        '
        Me.GroupBoxTips.BackColor = System.Drawing.Color.FloralWhite
        Me.GroupBoxTips.Controls.Add(Me.labelTips)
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
        Me.GroupBoxHardModuleOrientation.ResumeLayout(False)
        Me.GroupBoxHardModuleOrientation.PerformLayout()
        Me.GroupBoxHardModuleMobility.ResumeLayout(False)
        Me.GroupBoxHardModuleMobility.PerformLayout()
        Me.GroupBoxSoftModuleDefaults.ResumeLayout(False)
        Me.GroupBoxSoftModuleAreaAndBounds.ResumeLayout(False)
        Me.GroupBoxSoftModuleAreaAndBounds.PerformLayout()
        Me.GroupBoxSoftModuleARKind.ResumeLayout(False)
        Me.GroupBoxSoftModuleARKind.PerformLayout()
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
    Friend WithEvents GroupBoxHardModuleOrientation As System.Windows.Forms.GroupBox
    Friend WithEvents radioMayRotate As System.Windows.Forms.RadioButton
    Friend WithEvents radioFixed As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxHardModuleMobility As System.Windows.Forms.GroupBox
    Friend WithEvents radioMovable As System.Windows.Forms.RadioButton
    Friend WithEvents radioAnchored As System.Windows.Forms.RadioButton
    Friend WithEvents textHardModuleWidth As System.Windows.Forms.TextBox
    Friend WithEvents textHardModuleLength As System.Windows.Forms.TextBox
    Friend WithEvents labelModLen As System.Windows.Forms.Label
    Friend WithEvents labelModWid As System.Windows.Forms.Label
    Friend WithEvents radioCreateSoftAsSpec As System.Windows.Forms.RadioButton
    Friend WithEvents comboSameSize As System.Windows.Forms.ComboBox
    Friend WithEvents radioCreateHardAsSpec As System.Windows.Forms.RadioButton
    Friend WithEvents radioCreateSameSize As System.Windows.Forms.RadioButton
    Friend WithEvents labelTips As System.Windows.Forms.Label
    Friend WithEvents GroupBoxTips As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxHardModuleSize As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxSoftModuleARKind As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxSoftModuleAreaAndBounds As System.Windows.Forms.GroupBox
End Class
