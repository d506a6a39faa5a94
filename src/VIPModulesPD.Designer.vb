<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPModulesPD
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VIPModulesPD))
        Me.LabelDropOffXY = New System.Windows.Forms.Label()
        Me.LabelPickUpXY = New System.Windows.Forms.Label()
        Me.PickCombo = New System.Windows.Forms.ComboBox()
        Me.DropCombo = New System.Windows.Forms.ComboBox()
        Me.GroupBoxTips = New System.Windows.Forms.GroupBox()
        Me.LabelTips = New System.Windows.Forms.Label()
        Me.GridText = New System.Windows.Forms.TextBox()
        Me.ButtonPrev = New System.Windows.Forms.Button()
        Me.LabelGridSize = New System.Windows.Forms.Label()
        Me.DisplayCombo = New System.Windows.Forms.ComboBox()
        Me.ButtonNext = New System.Windows.Forms.Button()
        Me.LabelModule = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.LabelSnappedXY = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.PictureBoxDropOff = New System.Windows.Forms.PictureBox()
        Me.PictureBoxPickUp = New System.Windows.Forms.PictureBox()
        Me.P = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBoxTips.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBoxDropOff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxPickUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelDropOffXY
        '
        Me.LabelDropOffXY.Location = New System.Drawing.Point(974, 506)
        Me.LabelDropOffXY.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelDropOffXY.Name = "LabelDropOffXY"
        Me.LabelDropOffXY.Size = New System.Drawing.Size(226, 30)
        Me.LabelDropOffXY.TabIndex = 2
        Me.LabelDropOffXY.Text = "Y-Coordinate"
        Me.LabelDropOffXY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelPickUpXY
        '
        Me.LabelPickUpXY.Location = New System.Drawing.Point(974, 318)
        Me.LabelPickUpXY.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelPickUpXY.Name = "LabelPickUpXY"
        Me.LabelPickUpXY.Size = New System.Drawing.Size(226, 35)
        Me.LabelPickUpXY.TabIndex = 1
        Me.LabelPickUpXY.Text = "X-Coordinate"
        Me.LabelPickUpXY.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PickCombo
        '
        Me.PickCombo.BackColor = System.Drawing.Color.White
        Me.PickCombo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PickCombo.FormattingEnabled = True
        Me.PickCombo.Location = New System.Drawing.Point(974, 275)
        Me.PickCombo.Margin = New System.Windows.Forms.Padding(6)
        Me.PickCombo.Name = "PickCombo"
        Me.PickCombo.Size = New System.Drawing.Size(220, 33)
        Me.PickCombo.TabIndex = 0
        '
        'DropCombo
        '
        Me.DropCombo.BackColor = System.Drawing.Color.White
        Me.DropCombo.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DropCombo.FormattingEnabled = True
        Me.DropCombo.Location = New System.Drawing.Point(974, 465)
        Me.DropCombo.Margin = New System.Windows.Forms.Padding(6)
        Me.DropCombo.Name = "DropCombo"
        Me.DropCombo.Size = New System.Drawing.Size(220, 33)
        Me.DropCombo.TabIndex = 0
        '
        'GroupBoxTips
        '
        Me.GroupBoxTips.BackColor = System.Drawing.Color.FloralWhite
        Me.GroupBoxTips.Controls.Add(Me.LabelTips)
        Me.GroupBoxTips.ForeColor = System.Drawing.Color.Blue
        Me.GroupBoxTips.Location = New System.Drawing.Point(24, 969)
        Me.GroupBoxTips.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBoxTips.Name = "GroupBoxTips"
        Me.GroupBoxTips.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBoxTips.Size = New System.Drawing.Size(1240, 233)
        Me.GroupBoxTips.TabIndex = 2
        Me.GroupBoxTips.TabStop = False
        Me.GroupBoxTips.Text = "Tips"
        '
        'LabelTips
        '
        Me.LabelTips.BackColor = System.Drawing.Color.FloralWhite
        Me.LabelTips.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelTips.ForeColor = System.Drawing.Color.Blue
        Me.LabelTips.Location = New System.Drawing.Point(12, 31)
        Me.LabelTips.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelTips.Name = "LabelTips"
        Me.LabelTips.Size = New System.Drawing.Size(1198, 183)
        Me.LabelTips.TabIndex = 0
        Me.LabelTips.Text = "Label8"
        '
        'GridText
        '
        Me.GridText.Location = New System.Drawing.Point(974, 640)
        Me.GridText.Margin = New System.Windows.Forms.Padding(6)
        Me.GridText.Name = "GridText"
        Me.GridText.Size = New System.Drawing.Size(220, 31)
        Me.GridText.TabIndex = 8
        Me.GridText.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ButtonPrev
        '
        Me.ButtonPrev.Location = New System.Drawing.Point(1112, 112)
        Me.ButtonPrev.Margin = New System.Windows.Forms.Padding(6)
        Me.ButtonPrev.Name = "ButtonPrev"
        Me.ButtonPrev.Size = New System.Drawing.Size(88, 45)
        Me.ButtonPrev.TabIndex = 9
        Me.ButtonPrev.Text = "Prev"
        Me.ButtonPrev.UseVisualStyleBackColor = True
        '
        'LabelGridSize
        '
        Me.LabelGridSize.AutoSize = True
        Me.LabelGridSize.Cursor = System.Windows.Forms.Cursors.No
        Me.LabelGridSize.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelGridSize.ForeColor = System.Drawing.Color.Indigo
        Me.LabelGridSize.Location = New System.Drawing.Point(1002, 610)
        Me.LabelGridSize.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelGridSize.Name = "LabelGridSize"
        Me.LabelGridSize.Size = New System.Drawing.Size(154, 27)
        Me.LabelGridSize.TabIndex = 7
        Me.LabelGridSize.Text = "Grid/Snap Size"
        '
        'DisplayCombo
        '
        Me.DisplayCombo.FormattingEnabled = True
        Me.DisplayCombo.Location = New System.Drawing.Point(974, 60)
        Me.DisplayCombo.Margin = New System.Windows.Forms.Padding(6)
        Me.DisplayCombo.Name = "DisplayCombo"
        Me.DisplayCombo.Size = New System.Drawing.Size(220, 33)
        Me.DisplayCombo.TabIndex = 0
        '
        'ButtonNext
        '
        Me.ButtonNext.Location = New System.Drawing.Point(974, 112)
        Me.ButtonNext.Margin = New System.Windows.Forms.Padding(6)
        Me.ButtonNext.Name = "ButtonNext"
        Me.ButtonNext.Size = New System.Drawing.Size(88, 45)
        Me.ButtonNext.TabIndex = 5
        Me.ButtonNext.Text = "Next"
        Me.ButtonNext.UseVisualStyleBackColor = True
        '
        'LabelModule
        '
        Me.LabelModule.AutoSize = True
        Me.LabelModule.BackColor = System.Drawing.Color.LightCyan
        Me.LabelModule.Location = New System.Drawing.Point(532, 31)
        Me.LabelModule.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelModule.Name = "LabelModule"
        Me.LabelModule.Size = New System.Drawing.Size(77, 25)
        Me.LabelModule.TabIndex = 6
        Me.LabelModule.Text = "Label9"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.SystemColors.Control
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Indigo
        Me.Label12.Location = New System.Drawing.Point(1016, 250)
        Me.Label12.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(144, 27)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Pick-up point "
        '
        'LabelSnappedXY
        '
        Me.LabelSnappedXY.BackColor = System.Drawing.Color.LightCyan
        Me.LabelSnappedXY.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelSnappedXY.Location = New System.Drawing.Point(12, 25)
        Me.LabelSnappedXY.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelSnappedXY.Name = "LabelSnappedXY"
        Me.LabelSnappedXY.Size = New System.Drawing.Size(136, 25)
        Me.LabelSnappedXY.TabIndex = 14
        Me.LabelSnappedXY.Text = "Snapped x,y"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.GridText)
        Me.GroupBox6.Controls.Add(Me.LabelGridSize)
        Me.GroupBox6.Controls.Add(Me.PictureBoxDropOff)
        Me.GroupBox6.Controls.Add(Me.ButtonPrev)
        Me.GroupBox6.Controls.Add(Me.PictureBoxPickUp)
        Me.GroupBox6.Controls.Add(Me.DropCombo)
        Me.GroupBox6.Controls.Add(Me.ButtonNext)
        Me.GroupBox6.Controls.Add(Me.DisplayCombo)
        Me.GroupBox6.Controls.Add(Me.LabelDropOffXY)
        Me.GroupBox6.Controls.Add(Me.LabelSnappedXY)
        Me.GroupBox6.Controls.Add(Me.LabelPickUpXY)
        Me.GroupBox6.Controls.Add(Me.P)
        Me.GroupBox6.Controls.Add(Me.PickCombo)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.LabelModule)
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.Label11)
        Me.GroupBox6.Location = New System.Drawing.Point(24, 6)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox6.Size = New System.Drawing.Size(1240, 931)
        Me.GroupBox6.TabIndex = 15
        Me.GroupBox6.TabStop = False
        '
        'PictureBoxDropOff
        '
        Me.PictureBoxDropOff.BackColor = System.Drawing.Color.LightCyan
        Me.PictureBoxDropOff.Image = My.Resources.Resources.Drop_off_exact
        Me.PictureBoxDropOff.Location = New System.Drawing.Point(612, 885)
        Me.PictureBoxDropOff.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxDropOff.Name = "PictureBoxDropOff"
        Me.PictureBoxDropOff.Size = New System.Drawing.Size(32, 31)
        Me.PictureBoxDropOff.TabIndex = 17
        Me.PictureBoxDropOff.TabStop = False
        '
        'PictureBoxPickUp
        '
        Me.PictureBoxPickUp.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxPickUp.Image = My.Resources.Resources.Pick_up_exact
        Me.PictureBoxPickUp.Location = New System.Drawing.Point(136, 885)
        Me.PictureBoxPickUp.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxPickUp.Name = "PictureBoxPickUp"
        Me.PictureBoxPickUp.Size = New System.Drawing.Size(32, 31)
        Me.PictureBoxPickUp.TabIndex = 15
        Me.PictureBoxPickUp.TabStop = False
        '
        'P
        '
        Me.P.BackColor = System.Drawing.Color.LightCyan
        Me.P.Location = New System.Drawing.Point(12, 25)
        Me.P.Margin = New System.Windows.Forms.Padding(6)
        Me.P.Name = "P"
        Me.P.Size = New System.Drawing.Size(916, 858)
        Me.P.TabIndex = 13
        Me.P.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.SystemColors.Control
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Indigo
        Me.Label3.Location = New System.Drawing.Point(180, 888)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(144, 27)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "Pick-up point "
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.SystemColors.Control
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Indigo
        Me.Label4.Location = New System.Drawing.Point(656, 888)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(155, 27)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Drop-off point "
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.SystemColors.Control
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Indigo
        Me.Label11.Location = New System.Drawing.Point(1008, 440)
        Me.Label11.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(155, 27)
        Me.Label11.TabIndex = 8
        Me.Label11.Text = "Drop-off point "
        '
        'VIPModulesPD
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.ClientSize = New System.Drawing.Size(1310, 1208)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBoxTips)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VIPModulesPD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "VIP-RALBEVO 18 - Pick-up and Drop-off Points"
        Me.GroupBoxTips.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBoxDropOff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxPickUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxTips As System.Windows.Forms.GroupBox
    Friend WithEvents PickCombo As System.Windows.Forms.ComboBox
    Friend WithEvents DropCombo As System.Windows.Forms.ComboBox
    Friend WithEvents DisplayCombo As System.Windows.Forms.ComboBox
    Friend WithEvents LabelDropOffXY As System.Windows.Forms.Label
    Friend WithEvents LabelPickUpXY As System.Windows.Forms.Label
    Friend WithEvents ButtonPrev As System.Windows.Forms.Button
    Friend WithEvents ButtonNext As System.Windows.Forms.Button
    Friend WithEvents GridText As System.Windows.Forms.TextBox
    Friend WithEvents LabelGridSize As System.Windows.Forms.Label
    Friend WithEvents LabelTips As System.Windows.Forms.Label
    Friend WithEvents LabelModule As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents LabelSnappedXY As System.Windows.Forms.Label
    Friend WithEvents P As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxPickUp As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxDropOff As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
