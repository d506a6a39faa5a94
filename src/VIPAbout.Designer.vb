<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPAbout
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
        Me.PictureBoxBanner = New System.Windows.Forms.PictureBox()
        Me.LabelProgramName = New System.Windows.Forms.Label()
        Me.LabelBuild = New System.Windows.Forms.Label()
        Me.LabelLicensee = New System.Windows.Forms.Label()
        Me.LabelCopyright = New System.Windows.Forms.Label()
        CType(Me.PictureBoxBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBoxBanner
        '
        Me.PictureBoxBanner.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBoxBanner.Image = Global.VIP18.My.Resources.Resources.VIPRALBEVO18Banner
        Me.PictureBoxBanner.Location = New System.Drawing.Point(0, 0)
        Me.PictureBoxBanner.Name = "PictureBoxBanner"
        Me.PictureBoxBanner.Size = New System.Drawing.Size(660, 90)
        Me.PictureBoxBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBoxBanner.TabIndex = 0
        Me.PictureBoxBanner.TabStop = False
        '
        'LabelProgramName
        '
        Me.LabelProgramName.AutoSize = True
        Me.LabelProgramName.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelProgramName.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelProgramName.Location = New System.Drawing.Point(30, 110)
        Me.LabelProgramName.Name = "LabelProgramName"
        Me.LabelProgramName.TabIndex = 1
        Me.LabelProgramName.Text = "VIP-RALBEVO 18"
        '
        'LabelBuild
        '
        Me.LabelBuild.AutoSize = True
        Me.LabelBuild.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBuild.Location = New System.Drawing.Point(32, 145)
        Me.LabelBuild.Name = "LabelBuild"
        Me.LabelBuild.TabIndex = 2
        Me.LabelBuild.Text = "Build"
        '
        'LabelLicensee
        '
        Me.LabelLicensee.AutoSize = True
        Me.LabelLicensee.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLicensee.ForeColor = System.Drawing.Color.Blue
        Me.LabelLicensee.Location = New System.Drawing.Point(32, 175)
        Me.LabelLicensee.Name = "LabelLicensee"
        Me.LabelLicensee.TabIndex = 3
        Me.LabelLicensee.Text = "Evaluation version"
        '
        'LabelCopyright
        '
        Me.LabelCopyright.AutoSize = True
        Me.LabelCopyright.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelCopyright.Location = New System.Drawing.Point(32, 215)
        Me.LabelCopyright.Name = "LabelCopyright"
        Me.LabelCopyright.TabIndex = 4
        Me.LabelCopyright.Text = "This program is protected by copyright law. All rights reserved."
        '
        'VIPAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(660, 260)
        Me.Controls.Add(Me.LabelCopyright)
        Me.Controls.Add(Me.LabelLicensee)
        Me.Controls.Add(Me.LabelBuild)
        Me.Controls.Add(Me.LabelProgramName)
        Me.Controls.Add(Me.PictureBoxBanner)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VIPAbout"
        Me.Text = "About VIP-RALBEVO"
        CType(Me.PictureBoxBanner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBoxBanner As System.Windows.Forms.PictureBox
    Friend WithEvents LabelProgramName As System.Windows.Forms.Label
    Friend WithEvents LabelBuild As System.Windows.Forms.Label
    Friend WithEvents LabelLicensee As System.Windows.Forms.Label
    Friend WithEvents LabelCopyright As System.Windows.Forms.Label
End Class
