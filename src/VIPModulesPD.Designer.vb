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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PickCombo = New System.Windows.Forms.ComboBox()
        Me.DropCombo = New System.Windows.Forms.ComboBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GridText = New System.Windows.Forms.TextBox()
        Me.ButtonPrev = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.DisplayCombo = New System.Windows.Forms.ComboBox()
        Me.ButtonNext = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.PictureBoxP = New System.Windows.Forms.PictureBox()
        Me.PictureBoxD = New System.Windows.Forms.PictureBox()
        Me.P = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBoxP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBoxD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.P, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(974, 506)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(226, 30)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Y-Coordinate"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(974, 318)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(226, 35)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "X-Coordinate"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FloralWhite
        Me.GroupBox4.Controls.Add(Me.Label8)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(24, 969)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBox4.Size = New System.Drawing.Size(1240, 233)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Tips"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FloralWhite
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(12, 31)
        Me.Label8.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(1198, 183)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Label8"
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
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Cursor = System.Windows.Forms.Cursors.No
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Indigo
        Me.Label7.Location = New System.Drawing.Point(1002, 610)
        Me.Label7.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(154, 27)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Grid/Snap Size"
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
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.LightCyan
        Me.Label9.Location = New System.Drawing.Point(532, 31)
        Me.Label9.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(77, 25)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Label9"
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
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.LightCyan
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(12, 25)
        Me.Label10.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(136, 25)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Snapped x,y"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.GridText)
        Me.GroupBox6.Controls.Add(Me.Label7)
        Me.GroupBox6.Controls.Add(Me.PictureBoxP)
        Me.GroupBox6.Controls.Add(Me.ButtonPrev)
        Me.GroupBox6.Controls.Add(Me.PictureBoxD)
        Me.GroupBox6.Controls.Add(Me.DropCombo)
        Me.GroupBox6.Controls.Add(Me.ButtonNext)
        Me.GroupBox6.Controls.Add(Me.DisplayCombo)
        Me.GroupBox6.Controls.Add(Me.Label2)
        Me.GroupBox6.Controls.Add(Me.Label10)
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.P)
        Me.GroupBox6.Controls.Add(Me.PickCombo)
        Me.GroupBox6.Controls.Add(Me.Label3)
        Me.GroupBox6.Controls.Add(Me.Label12)
        Me.GroupBox6.Controls.Add(Me.Label9)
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
        'PictureBoxP
        '
        Me.PictureBoxP.BackColor = System.Drawing.Color.LightCyan
        Me.PictureBoxP.Image = My.Resources.Resources.Drop_off_exact
        Me.PictureBoxP.Location = New System.Drawing.Point(612, 885)
        Me.PictureBoxP.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxP.Name = "PictureBoxP"
        Me.PictureBoxP.Size = New System.Drawing.Size(32, 31)
        Me.PictureBoxP.TabIndex = 17
        Me.PictureBoxP.TabStop = False
        '
        'PictureBoxD
        '
        Me.PictureBoxD.BackColor = System.Drawing.SystemColors.Control
        Me.PictureBoxD.Image = My.Resources.Resources.Pick_up_exact
        Me.PictureBoxD.Location = New System.Drawing.Point(136, 885)
        Me.PictureBoxD.Margin = New System.Windows.Forms.Padding(6)
        Me.PictureBoxD.Name = "PictureBoxD"
        Me.PictureBoxD.Size = New System.Drawing.Size(32, 31)
        Me.PictureBoxD.TabIndex = 15
        Me.PictureBoxD.TabStop = False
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
        Me.Controls.Add(Me.GroupBox4)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VIPModulesPD"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "VIP-RALBEVO 18 - Pick-up and Drop-off Points"
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.PictureBoxP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBoxD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.P, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PickCombo As System.Windows.Forms.ComboBox
    Friend WithEvents DropCombo As System.Windows.Forms.ComboBox
    Friend WithEvents DisplayCombo As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ButtonPrev As System.Windows.Forms.Button
    Friend WithEvents ButtonNext As System.Windows.Forms.Button
    Friend WithEvents GridText As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents P As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents PictureBoxD As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxP As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
