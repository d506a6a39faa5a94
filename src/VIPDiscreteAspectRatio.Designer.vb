<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPDiscreteAspectRatio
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VIPDiscreteAspectRatio))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.buttonOK = New System.Windows.Forms.Button()
        Me.buttonCancel = New System.Windows.Forms.Button()
        Me.groupGenerationParameters = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.buttonGenerate = New System.Windows.Forms.Button()
        Me.textIncrement = New System.Windows.Forms.TextBox()
        Me.textMaximumValue = New System.Windows.Forms.TextBox()
        Me.textMinimumValue = New System.Windows.Forms.TextBox()
        Me.labelIncrement = New System.Windows.Forms.Label()
        Me.labelMaximumValue = New System.Windows.Forms.Label()
        Me.labelMinimumValue = New System.Windows.Forms.Label()
        Me.upDownSetID = New System.Windows.Forms.NumericUpDown()
        Me.labelSetID = New System.Windows.Forms.Label()
        Me.groupAspectRatioSets = New System.Windows.Forms.GroupBox()
        Me.dataGridViewAspectRatio = New System.Windows.Forms.DataGridView()
        Me.GroupBoxTip = New System.Windows.Forms.GroupBox()
        Me.LabelTip = New System.Windows.Forms.Label()
        Me.groupGenerationParameters.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.upDownSetID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupAspectRatioSets.SuspendLayout()
        CType(Me.dataGridViewAspectRatio, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxTip.SuspendLayout()
        Me.SuspendLayout()
        '
        'buttonOK
        '
        Me.buttonOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.buttonOK.Location = New System.Drawing.Point(1664, 952)
        Me.buttonOK.Margin = New System.Windows.Forms.Padding(6)
        Me.buttonOK.Name = "buttonOK"
        Me.buttonOK.Size = New System.Drawing.Size(220, 48)
        Me.buttonOK.TabIndex = 0
        Me.buttonOK.Text = "OK"
        Me.buttonOK.UseVisualStyleBackColor = True
        Me.buttonOK.Visible = False
        '
        'buttonCancel
        '
        Me.buttonCancel.Location = New System.Drawing.Point(1664, 867)
        Me.buttonCancel.Margin = New System.Windows.Forms.Padding(6)
        Me.buttonCancel.Name = "buttonCancel"
        Me.buttonCancel.Size = New System.Drawing.Size(220, 48)
        Me.buttonCancel.TabIndex = 1
        Me.buttonCancel.Text = "Cancel"
        Me.buttonCancel.UseVisualStyleBackColor = True
        Me.buttonCancel.Visible = False
        '
        'groupGenerationParameters
        '
        Me.groupGenerationParameters.Controls.Add(Me.PictureBox1)
        Me.groupGenerationParameters.Controls.Add(Me.buttonGenerate)
        Me.groupGenerationParameters.Controls.Add(Me.textIncrement)
        Me.groupGenerationParameters.Controls.Add(Me.textMaximumValue)
        Me.groupGenerationParameters.Controls.Add(Me.textMinimumValue)
        Me.groupGenerationParameters.Controls.Add(Me.labelIncrement)
        Me.groupGenerationParameters.Controls.Add(Me.labelMaximumValue)
        Me.groupGenerationParameters.Controls.Add(Me.labelMinimumValue)
        Me.groupGenerationParameters.Controls.Add(Me.upDownSetID)
        Me.groupGenerationParameters.Controls.Add(Me.labelSetID)
        Me.groupGenerationParameters.Location = New System.Drawing.Point(1558, 33)
        Me.groupGenerationParameters.Margin = New System.Windows.Forms.Padding(6)
        Me.groupGenerationParameters.Name = "groupGenerationParameters"
        Me.groupGenerationParameters.Padding = New System.Windows.Forms.Padding(6)
        Me.groupGenerationParameters.Size = New System.Drawing.Size(424, 1028)
        Me.groupGenerationParameters.TabIndex = 2
        Me.groupGenerationParameters.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(30, 37)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(357, 346)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 5
        Me.PictureBox1.TabStop = False
        '
        'buttonGenerate
        '
        Me.buttonGenerate.Location = New System.Drawing.Point(103, 945)
        Me.buttonGenerate.Margin = New System.Windows.Forms.Padding(6)
        Me.buttonGenerate.Name = "buttonGenerate"
        Me.buttonGenerate.Size = New System.Drawing.Size(220, 48)
        Me.buttonGenerate.TabIndex = 8
        Me.buttonGenerate.Text = "Generate"
        Me.buttonGenerate.UseVisualStyleBackColor = True
        '
        'textIncrement
        '
        Me.textIncrement.Location = New System.Drawing.Point(263, 820)
        Me.textIncrement.Margin = New System.Windows.Forms.Padding(6)
        Me.textIncrement.Name = "textIncrement"
        Me.textIncrement.Size = New System.Drawing.Size(142, 31)
        Me.textIncrement.TabIndex = 7
        '
        'textMaximumValue
        '
        Me.textMaximumValue.Location = New System.Drawing.Point(263, 729)
        Me.textMaximumValue.Margin = New System.Windows.Forms.Padding(6)
        Me.textMaximumValue.Name = "textMaximumValue"
        Me.textMaximumValue.Size = New System.Drawing.Size(142, 31)
        Me.textMaximumValue.TabIndex = 6
        '
        'textMinimumValue
        '
        Me.textMinimumValue.Location = New System.Drawing.Point(263, 639)
        Me.textMinimumValue.Margin = New System.Windows.Forms.Padding(6)
        Me.textMinimumValue.Name = "textMinimumValue"
        Me.textMinimumValue.Size = New System.Drawing.Size(142, 31)
        Me.textMinimumValue.TabIndex = 5
        '
        'labelIncrement
        '
        Me.labelIncrement.AutoSize = True
        Me.labelIncrement.Location = New System.Drawing.Point(21, 825)
        Me.labelIncrement.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelIncrement.Name = "labelIncrement"
        Me.labelIncrement.Size = New System.Drawing.Size(106, 25)
        Me.labelIncrement.TabIndex = 4
        Me.labelIncrement.Text = "Increment"
        '
        'labelMaximumValue
        '
        Me.labelMaximumValue.AutoSize = True
        Me.labelMaximumValue.Location = New System.Drawing.Point(21, 737)
        Me.labelMaximumValue.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelMaximumValue.Name = "labelMaximumValue"
        Me.labelMaximumValue.Size = New System.Drawing.Size(143, 25)
        Me.labelMaximumValue.TabIndex = 3
        Me.labelMaximumValue.Text = "Highest value"
        '
        'labelMinimumValue
        '
        Me.labelMinimumValue.AutoSize = True
        Me.labelMinimumValue.Location = New System.Drawing.Point(21, 650)
        Me.labelMinimumValue.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelMinimumValue.Name = "labelMinimumValue"
        Me.labelMinimumValue.Size = New System.Drawing.Size(138, 25)
        Me.labelMinimumValue.TabIndex = 2
        Me.labelMinimumValue.Text = "Lowest value"
        '
        'upDownSetID
        '
        Me.upDownSetID.Location = New System.Drawing.Point(263, 549)
        Me.upDownSetID.Margin = New System.Windows.Forms.Padding(6)
        Me.upDownSetID.Name = "upDownSetID"
        Me.upDownSetID.Size = New System.Drawing.Size(146, 31)
        Me.upDownSetID.TabIndex = 1
        '
        'labelSetID
        '
        Me.labelSetID.AutoSize = True
        Me.labelSetID.Location = New System.Drawing.Point(21, 552)
        Me.labelSetID.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelSetID.Name = "labelSetID"
        Me.labelSetID.Size = New System.Drawing.Size(227, 25)
        Me.labelSetID.TabIndex = 0
        Me.labelSetID.Text = "Set ID to be generated"
        '
        'groupAspectRatioSets
        '
        Me.groupAspectRatioSets.Controls.Add(Me.dataGridViewAspectRatio)
        Me.groupAspectRatioSets.Location = New System.Drawing.Point(20, 33)
        Me.groupAspectRatioSets.Margin = New System.Windows.Forms.Padding(6)
        Me.groupAspectRatioSets.Name = "groupAspectRatioSets"
        Me.groupAspectRatioSets.Padding = New System.Windows.Forms.Padding(6)
        Me.groupAspectRatioSets.Size = New System.Drawing.Size(1526, 1028)
        Me.groupAspectRatioSets.TabIndex = 3
        Me.groupAspectRatioSets.TabStop = False
        Me.groupAspectRatioSets.Text = "Discrete Aspect Ratio Sets"
        '
        'dataGridViewAspectRatio
        '
        Me.dataGridViewAspectRatio.AllowUserToAddRows = False
        Me.dataGridViewAspectRatio.AllowUserToDeleteRows = False
        Me.dataGridViewAspectRatio.AllowUserToResizeColumns = False
        Me.dataGridViewAspectRatio.AllowUserToResizeRows = False
        Me.dataGridViewAspectRatio.ColumnHeadersHeight = 22
        Me.dataGridViewAspectRatio.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.875!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dataGridViewAspectRatio.DefaultCellStyle = DataGridViewCellStyle1
        Me.dataGridViewAspectRatio.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dataGridViewAspectRatio.Location = New System.Drawing.Point(12, 37)
        Me.dataGridViewAspectRatio.Margin = New System.Windows.Forms.Padding(6)
        Me.dataGridViewAspectRatio.Name = "dataGridViewAspectRatio"
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dataGridViewAspectRatio.RowHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dataGridViewAspectRatio.RowHeadersWidth = 55
        Me.dataGridViewAspectRatio.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dataGridViewAspectRatio.Size = New System.Drawing.Size(1502, 964)
        Me.dataGridViewAspectRatio.TabIndex = 2
        '
        'GroupBoxTip
        '
        Me.GroupBoxTip.Controls.Add(Me.LabelTip)
        Me.GroupBoxTip.Location = New System.Drawing.Point(20, 1088)
        Me.GroupBoxTip.Margin = New System.Windows.Forms.Padding(6)
        Me.GroupBoxTip.Name = "GroupBoxTip"
        Me.GroupBoxTip.Padding = New System.Windows.Forms.Padding(6)
        Me.GroupBoxTip.Size = New System.Drawing.Size(1526, 200)
        Me.GroupBoxTip.TabIndex = 4
        Me.GroupBoxTip.TabStop = False
        Me.GroupBoxTip.Text = "Tips"
        '
        'LabelTip
        '
        Me.LabelTip.BackColor = System.Drawing.Color.FloralWhite
        Me.LabelTip.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelTip.ForeColor = System.Drawing.Color.Blue
        Me.LabelTip.Location = New System.Drawing.Point(12, 31)
        Me.LabelTip.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelTip.Name = "LabelTip"
        Me.LabelTip.Size = New System.Drawing.Size(1502, 154)
        Me.LabelTip.TabIndex = 0
        Me.LabelTip.Text = "Label1"
        '
        'VIPDiscreteAspectRatio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(2068, 1356)
        Me.Controls.Add(Me.GroupBoxTip)
        Me.Controls.Add(Me.groupAspectRatioSets)
        Me.Controls.Add(Me.groupGenerationParameters)
        Me.Controls.Add(Me.buttonCancel)
        Me.Controls.Add(Me.buttonOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VIPDiscreteAspectRatio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "VIP-RALBEVO 18 Discrete Aspect Ratio Set Generator"
        Me.groupGenerationParameters.ResumeLayout(False)
        Me.groupGenerationParameters.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.upDownSetID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupAspectRatioSets.ResumeLayout(False)
        CType(Me.dataGridViewAspectRatio, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTip.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents buttonOK As System.Windows.Forms.Button
    Friend WithEvents buttonCancel As System.Windows.Forms.Button
    Friend WithEvents groupGenerationParameters As System.Windows.Forms.GroupBox
    Friend WithEvents labelSetID As System.Windows.Forms.Label
    Friend WithEvents labelIncrement As System.Windows.Forms.Label
    Friend WithEvents labelMaximumValue As System.Windows.Forms.Label
    Friend WithEvents labelMinimumValue As System.Windows.Forms.Label
    Friend WithEvents upDownSetID As System.Windows.Forms.NumericUpDown
    Friend WithEvents buttonGenerate As System.Windows.Forms.Button
    Friend WithEvents textIncrement As System.Windows.Forms.TextBox
    Friend WithEvents textMaximumValue As System.Windows.Forms.TextBox
    Friend WithEvents textMinimumValue As System.Windows.Forms.TextBox
    Friend WithEvents groupAspectRatioSets As System.Windows.Forms.GroupBox
    Friend WithEvents dataGridViewAspectRatio As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBoxTip As System.Windows.Forms.GroupBox
    Friend WithEvents LabelTip As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
