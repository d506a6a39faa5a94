<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPEnclosure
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VIPEnclosure))
        Me.groupEnclosureAR = New System.Windows.Forms.GroupBox()
        Me.textEnclosureAR = New System.Windows.Forms.TextBox()
        Me.radioEnclosureAR = New System.Windows.Forms.RadioButton()
        Me.radioNone = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.groupEnclosureAR.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'groupEnclosureAR
        '
        Me.groupEnclosureAR.Controls.Add(Me.textEnclosureAR)
        Me.groupEnclosureAR.Controls.Add(Me.radioEnclosureAR)
        Me.groupEnclosureAR.Controls.Add(Me.radioNone)
        Me.groupEnclosureAR.Location = New System.Drawing.Point(24, 46)
        Me.groupEnclosureAR.Margin = New System.Windows.Forms.Padding(6)
        Me.groupEnclosureAR.Name = "groupEnclosureAR"
        Me.groupEnclosureAR.Padding = New System.Windows.Forms.Padding(6)
        Me.groupEnclosureAR.Size = New System.Drawing.Size(582, 288)
        Me.groupEnclosureAR.TabIndex = 0
        Me.groupEnclosureAR.TabStop = False
        Me.groupEnclosureAR.Text = "Enclosure Aspect Ratio (Desired Value)"
        '
        'textEnclosureAR
        '
        Me.textEnclosureAR.Location = New System.Drawing.Point(388, 188)
        Me.textEnclosureAR.Margin = New System.Windows.Forms.Padding(6)
        Me.textEnclosureAR.Name = "textEnclosureAR"
        Me.textEnclosureAR.Size = New System.Drawing.Size(158, 31)
        Me.textEnclosureAR.TabIndex = 2
        '
        'radioEnclosureAR
        '
        Me.radioEnclosureAR.AutoSize = True
        Me.radioEnclosureAR.Location = New System.Drawing.Point(66, 188)
        Me.radioEnclosureAR.Margin = New System.Windows.Forms.Padding(6)
        Me.radioEnclosureAR.Name = "radioEnclosureAR"
        Me.radioEnclosureAR.Size = New System.Drawing.Size(267, 29)
        Me.radioEnclosureAR.TabIndex = 1
        Me.radioEnclosureAR.TabStop = True
        Me.radioEnclosureAR.Text = "Enclosure Aspect Ratio"
        Me.radioEnclosureAR.UseVisualStyleBackColor = True
        '
        'radioNone
        '
        Me.radioNone.AutoSize = True
        Me.radioNone.Location = New System.Drawing.Point(66, 79)
        Me.radioNone.Margin = New System.Windows.Forms.Padding(6)
        Me.radioNone.Name = "radioNone"
        Me.radioNone.Size = New System.Drawing.Size(342, 29)
        Me.radioNone.TabIndex = 0
        Me.radioNone.TabStop = True
        Me.radioNone.Text = "None ( Default for best results )"
        Me.radioNone.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(99, 365)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(432, 488)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'VIPEnclosure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(974, 1011)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.groupEnclosureAR)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VIPEnclosure"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "VIP-RALBEVO Enclosure"
        Me.groupEnclosureAR.ResumeLayout(False)
        Me.groupEnclosureAR.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents groupEnclosureAR As System.Windows.Forms.GroupBox
    Friend WithEvents textEnclosureAR As System.Windows.Forms.TextBox
    Friend WithEvents radioEnclosureAR As System.Windows.Forms.RadioButton
    Friend WithEvents radioNone As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
