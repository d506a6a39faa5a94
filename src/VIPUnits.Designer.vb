<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPUnits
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VIPUnits))
        Me.groupModuleDef = New System.Windows.Forms.GroupBox()
        Me.textMaxAR = New System.Windows.Forms.TextBox()
        Me.textMinAR = New System.Windows.Forms.TextBox()
        Me.textArea = New System.Windows.Forms.TextBox()
        Me.textWidth = New System.Windows.Forms.TextBox()
        Me.textLength = New System.Windows.Forms.TextBox()
        Me.labelMaxAR = New System.Windows.Forms.Label()
        Me.labelMinAR = New System.Windows.Forms.Label()
        Me.labelArea = New System.Windows.Forms.Label()
        Me.labelWidth = New System.Windows.Forms.Label()
        Me.labelLength = New System.Windows.Forms.Label()
        Me.buttonOK = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.groupModuleDef.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupModuleDef
        '
        Me.groupModuleDef.Controls.Add(Me.textMaxAR)
        Me.groupModuleDef.Controls.Add(Me.textMinAR)
        Me.groupModuleDef.Controls.Add(Me.textArea)
        Me.groupModuleDef.Controls.Add(Me.textWidth)
        Me.groupModuleDef.Controls.Add(Me.textLength)
        Me.groupModuleDef.Controls.Add(Me.labelMaxAR)
        Me.groupModuleDef.Controls.Add(Me.labelMinAR)
        Me.groupModuleDef.Controls.Add(Me.labelArea)
        Me.groupModuleDef.Controls.Add(Me.labelWidth)
        Me.groupModuleDef.Controls.Add(Me.labelLength)
        Me.groupModuleDef.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.groupModuleDef.Location = New System.Drawing.Point(19, 18)
        Me.groupModuleDef.Name = "groupModuleDef"
        Me.groupModuleDef.Size = New System.Drawing.Size(349, 215)
        Me.groupModuleDef.TabIndex = 0
        Me.groupModuleDef.TabStop = False
        Me.groupModuleDef.Text = "Module Defaults"
        '
        'textMaxAR
        '
        Me.textMaxAR.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textMaxAR.Location = New System.Drawing.Point(225, 175)
        Me.textMaxAR.Name = "textMaxAR"
        Me.textMaxAR.Size = New System.Drawing.Size(100, 20)
        Me.textMaxAR.TabIndex = 9
        '
        'textMinAR
        '
        Me.textMinAR.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textMinAR.Location = New System.Drawing.Point(225, 139)
        Me.textMinAR.Name = "textMinAR"
        Me.textMinAR.Size = New System.Drawing.Size(100, 20)
        Me.textMinAR.TabIndex = 8
        '
        'textArea
        '
        Me.textArea.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textArea.Location = New System.Drawing.Point(225, 103)
        Me.textArea.Name = "textArea"
        Me.textArea.Size = New System.Drawing.Size(100, 20)
        Me.textArea.TabIndex = 7
        '
        'textWidth
        '
        Me.textWidth.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textWidth.Location = New System.Drawing.Point(225, 67)
        Me.textWidth.Name = "textWidth"
        Me.textWidth.Size = New System.Drawing.Size(100, 20)
        Me.textWidth.TabIndex = 6
        '
        'textLength
        '
        Me.textLength.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textLength.Location = New System.Drawing.Point(225, 31)
        Me.textLength.Name = "textLength"
        Me.textLength.Size = New System.Drawing.Size(100, 20)
        Me.textLength.TabIndex = 5
        '
        'labelMaxAR
        '
        Me.labelMaxAR.AutoSize = True
        Me.labelMaxAR.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMaxAR.Location = New System.Drawing.Point(25, 179)
        Me.labelMaxAR.Name = "labelMaxAR"
        Me.labelMaxAR.Size = New System.Drawing.Size(175, 13)
        Me.labelMaxAR.TabIndex = 4
        Me.labelMaxAR.Text = "Soft Module Maximum Aspect Ratio"
        '
        'labelMinAR
        '
        Me.labelMinAR.AutoSize = True
        Me.labelMinAR.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMinAR.Location = New System.Drawing.Point(25, 143)
        Me.labelMinAR.Name = "labelMinAR"
        Me.labelMinAR.Size = New System.Drawing.Size(171, 13)
        Me.labelMinAR.TabIndex = 3
        Me.labelMinAR.Text = "Soft Module Minimum Aspect Ratio"
        '
        'labelArea
        '
        Me.labelArea.AutoSize = True
        Me.labelArea.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelArea.Location = New System.Drawing.Point(25, 107)
        Me.labelArea.Name = "labelArea"
        Me.labelArea.Size = New System.Drawing.Size(90, 13)
        Me.labelArea.TabIndex = 2
        Me.labelArea.Text = "Soft Module Area"
        '
        'labelWidth
        '
        Me.labelWidth.AutoSize = True
        Me.labelWidth.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelWidth.Location = New System.Drawing.Point(25, 71)
        Me.labelWidth.Name = "labelWidth"
        Me.labelWidth.Size = New System.Drawing.Size(167, 13)
        Me.labelWidth.TabIndex = 1
        Me.labelWidth.Text = "Hard Module Width (along Y-axis)"
        '
        'labelLength
        '
        Me.labelLength.AutoSize = True
        Me.labelLength.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLength.Location = New System.Drawing.Point(25, 35)
        Me.labelLength.Name = "labelLength"
        Me.labelLength.Size = New System.Drawing.Size(172, 13)
        Me.labelLength.TabIndex = 0
        Me.labelLength.Text = "Hard Module Length (along X-axis)"
        '
        'buttonOK
        '
        Me.buttonOK.Location = New System.Drawing.Point(140, 245)
        Me.buttonOK.Name = "buttonOK"
        Me.buttonOK.Size = New System.Drawing.Size(75, 23)
        Me.buttonOK.TabIndex = 1
        Me.buttonOK.Text = "OK"
        Me.buttonOK.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.SystemColors.Info
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 281)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(356, 120)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'VIPUnits
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(377, 421)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.buttonOK)
        Me.Controls.Add(Me.groupModuleDef)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimizeBox = False
        Me.Name = "VIPUnits"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Module Defaults"
        Me.groupModuleDef.ResumeLayout(False)
        Me.groupModuleDef.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupModuleDef As System.Windows.Forms.GroupBox
    Friend WithEvents labelMaxAR As System.Windows.Forms.Label
    Friend WithEvents labelMinAR As System.Windows.Forms.Label
    Friend WithEvents labelArea As System.Windows.Forms.Label
    Friend WithEvents labelWidth As System.Windows.Forms.Label
    Friend WithEvents labelLength As System.Windows.Forms.Label
    Friend WithEvents textMaxAR As System.Windows.Forms.TextBox
    Friend WithEvents textMinAR As System.Windows.Forms.TextBox
    Friend WithEvents textArea As System.Windows.Forms.TextBox
    Friend WithEvents textWidth As System.Windows.Forms.TextBox
    Friend WithEvents textLength As System.Windows.Forms.TextBox
    Friend WithEvents buttonOK As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
