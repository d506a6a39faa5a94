<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPAnchor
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VIPAnchor))
        Me.groupZoom = New System.Windows.Forms.GroupBox()
        Me.labelSnap = New System.Windows.Forms.Label()
        Me.checkSnapOn = New System.Windows.Forms.CheckBox()
        Me.labelGridSize = New System.Windows.Forms.Label()
        Me.ButtonZoomOutAnchor = New System.Windows.Forms.Button()
        Me.ButtonZoomInAnchor = New System.Windows.Forms.Button()
        Me.ButtonZoomAllAnchor = New System.Windows.Forms.Button()
        Me.textGridSize = New System.Windows.Forms.TextBox()
        Me.buttonUndo = New System.Windows.Forms.Button()
        Me.labelGrid = New System.Windows.Forms.Label()
        Me.LabelDatagridviewTips = New System.Windows.Forms.Label()
        Me.LabelPictureBoxTips = New System.Windows.Forms.Label()
        Me.DataGridViewAnchor = New System.Windows.Forms.DataGridView()
        Me.LabelTipZoom = New System.Windows.Forms.Label()
        Me.groupBanner = New System.Windows.Forms.GroupBox()
        Me.pictureBanner = New System.Windows.Forms.PictureBox()
        Me.pictureAnchor = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.groupZoom.SuspendLayout()
        CType(Me.DataGridViewAnchor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupBanner.SuspendLayout()
        CType(Me.pictureBanner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pictureAnchor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'groupZoom
        '
        Me.groupZoom.Controls.Add(Me.labelSnap)
        Me.groupZoom.Controls.Add(Me.checkSnapOn)
        Me.groupZoom.Controls.Add(Me.labelGridSize)
        Me.groupZoom.Controls.Add(Me.ButtonZoomOutAnchor)
        Me.groupZoom.Controls.Add(Me.ButtonZoomInAnchor)
        Me.groupZoom.Controls.Add(Me.ButtonZoomAllAnchor)
        Me.groupZoom.Controls.Add(Me.textGridSize)
        Me.groupZoom.Location = New System.Drawing.Point(1272, 827)
        Me.groupZoom.Margin = New System.Windows.Forms.Padding(6)
        Me.groupZoom.Name = "groupZoom"
        Me.groupZoom.Padding = New System.Windows.Forms.Padding(6)
        Me.groupZoom.Size = New System.Drawing.Size(613, 111)
        Me.groupZoom.TabIndex = 0
        Me.groupZoom.TabStop = False
        '
        'labelSnap
        '
        Me.labelSnap.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelSnap.Location = New System.Drawing.Point(491, 21)
        Me.labelSnap.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelSnap.Name = "labelSnap"
        Me.labelSnap.Size = New System.Drawing.Size(106, 29)
        Me.labelSnap.TabIndex = 13
        Me.labelSnap.Text = "Snap"
        Me.labelSnap.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'checkSnapOn
        '
        Me.checkSnapOn.AutoSize = True
        Me.checkSnapOn.Location = New System.Drawing.Point(489, 59)
        Me.checkSnapOn.Margin = New System.Windows.Forms.Padding(6)
        Me.checkSnapOn.Name = "checkSnapOn"
        Me.checkSnapOn.Size = New System.Drawing.Size(106, 29)
        Me.checkSnapOn.TabIndex = 0
        Me.checkSnapOn.Text = "On/Off"
        Me.checkSnapOn.UseVisualStyleBackColor = True
        '
        'labelGridSize
        '
        Me.labelGridSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelGridSize.Location = New System.Drawing.Point(309, 21)
        Me.labelGridSize.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelGridSize.Name = "labelGridSize"
        Me.labelGridSize.Size = New System.Drawing.Size(161, 25)
        Me.labelGridSize.TabIndex = 13
        Me.labelGridSize.Text = "Grid/Snap Size"
        '
        'ButtonZoomOutAnchor
        '
        Me.ButtonZoomOutAnchor.Image = CType(resources.GetObject("ButtonZoomOutAnchor.Image"), System.Drawing.Image)
        Me.ButtonZoomOutAnchor.Location = New System.Drawing.Point(210, 21)
        Me.ButtonZoomOutAnchor.Margin = New System.Windows.Forms.Padding(6)
        Me.ButtonZoomOutAnchor.Name = "ButtonZoomOutAnchor"
        Me.ButtonZoomOutAnchor.Size = New System.Drawing.Size(80, 81)
        Me.ButtonZoomOutAnchor.TabIndex = 80
        Me.ButtonZoomOutAnchor.UseVisualStyleBackColor = True
        '
        'ButtonZoomInAnchor
        '
        Me.ButtonZoomInAnchor.Image = CType(resources.GetObject("ButtonZoomInAnchor.Image"), System.Drawing.Image)
        Me.ButtonZoomInAnchor.Location = New System.Drawing.Point(111, 21)
        Me.ButtonZoomInAnchor.Margin = New System.Windows.Forms.Padding(6)
        Me.ButtonZoomInAnchor.Name = "ButtonZoomInAnchor"
        Me.ButtonZoomInAnchor.Size = New System.Drawing.Size(80, 81)
        Me.ButtonZoomInAnchor.TabIndex = 79
        Me.ButtonZoomInAnchor.UseVisualStyleBackColor = True
        '
        'ButtonZoomAllAnchor
        '
        Me.ButtonZoomAllAnchor.Image = CType(resources.GetObject("ButtonZoomAllAnchor.Image"), System.Drawing.Image)
        Me.ButtonZoomAllAnchor.Location = New System.Drawing.Point(12, 21)
        Me.ButtonZoomAllAnchor.Margin = New System.Windows.Forms.Padding(6)
        Me.ButtonZoomAllAnchor.Name = "ButtonZoomAllAnchor"
        Me.ButtonZoomAllAnchor.Size = New System.Drawing.Size(80, 81)
        Me.ButtonZoomAllAnchor.TabIndex = 78
        Me.ButtonZoomAllAnchor.UseVisualStyleBackColor = True
        '
        'textGridSize
        '
        Me.textGridSize.BackColor = System.Drawing.SystemColors.Window
        Me.textGridSize.Location = New System.Drawing.Point(309, 57)
        Me.textGridSize.Margin = New System.Windows.Forms.Padding(6)
        Me.textGridSize.Name = "textGridSize"
        Me.textGridSize.Size = New System.Drawing.Size(161, 31)
        Me.textGridSize.TabIndex = 0
        '
        'buttonUndo
        '
        Me.buttonUndo.Location = New System.Drawing.Point(1448, 1200)
        Me.buttonUndo.Margin = New System.Windows.Forms.Padding(6)
        Me.buttonUndo.Name = "buttonUndo"
        Me.buttonUndo.Size = New System.Drawing.Size(268, 40)
        Me.buttonUndo.TabIndex = 2
        Me.buttonUndo.Text = "Undo Previous Operation"
        Me.buttonUndo.UseVisualStyleBackColor = True
        Me.buttonUndo.Visible = False
        '
        'labelGrid
        '
        Me.labelGrid.AutoSize = True
        Me.labelGrid.BackColor = System.Drawing.Color.White
        Me.labelGrid.Location = New System.Drawing.Point(60, 29)
        Me.labelGrid.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.labelGrid.Name = "labelGrid"
        Me.labelGrid.Size = New System.Drawing.Size(42, 25)
        Me.labelGrid.TabIndex = 9
        Me.labelGrid.Text = "0,0"
        '
        'LabelDatagridviewTips
        '
        Me.LabelDatagridviewTips.BackColor = System.Drawing.SystemColors.Info
        Me.LabelDatagridviewTips.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDatagridviewTips.Location = New System.Drawing.Point(1272, 17)
        Me.LabelDatagridviewTips.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelDatagridviewTips.Name = "LabelDatagridviewTips"
        Me.LabelDatagridviewTips.Size = New System.Drawing.Size(613, 37)
        Me.LabelDatagridviewTips.TabIndex = 1
        Me.LabelDatagridviewTips.Text = "You may modify the valuse in the cells. Click and type in."
        Me.LabelDatagridviewTips.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelPictureBoxTips
        '
        Me.LabelPictureBoxTips.BackColor = System.Drawing.SystemColors.Info
        Me.LabelPictureBoxTips.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelPictureBoxTips.Location = New System.Drawing.Point(0, 948)
        Me.LabelPictureBoxTips.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelPictureBoxTips.Name = "LabelPictureBoxTips"
        Me.LabelPictureBoxTips.Size = New System.Drawing.Size(1254, 37)
        Me.LabelPictureBoxTips.TabIndex = 0
        Me.LabelPictureBoxTips.Text = "Click at the point desired to place LLC of the selected module."
        Me.LabelPictureBoxTips.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridViewAnchor
        '
        Me.DataGridViewAnchor.AllowUserToAddRows = False
        Me.DataGridViewAnchor.AllowUserToDeleteRows = False
        Me.DataGridViewAnchor.AllowUserToResizeRows = False
        Me.DataGridViewAnchor.BackgroundColor = System.Drawing.Color.Ivory
        Me.DataGridViewAnchor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewAnchor.Location = New System.Drawing.Point(1272, 60)
        Me.DataGridViewAnchor.Margin = New System.Windows.Forms.Padding(6)
        Me.DataGridViewAnchor.MultiSelect = False
        Me.DataGridViewAnchor.Name = "DataGridViewAnchor"
        Me.DataGridViewAnchor.RowHeadersVisible = False
        Me.DataGridViewAnchor.RowHeadersWidth = 25
        Me.DataGridViewAnchor.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.DataGridViewAnchor.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridViewAnchor.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewAnchor.Size = New System.Drawing.Size(613, 744)
        Me.DataGridViewAnchor.TabIndex = 26
        '
        'LabelTipZoom
        '
        Me.LabelTipZoom.BackColor = System.Drawing.SystemColors.Info
        Me.LabelTipZoom.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelTipZoom.Location = New System.Drawing.Point(1272, 948)
        Me.LabelTipZoom.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelTipZoom.Name = "LabelTipZoom"
        Me.LabelTipZoom.Size = New System.Drawing.Size(613, 37)
        Me.LabelTipZoom.TabIndex = 1
        Me.LabelTipZoom.Text = "Grid/Snap on: module is placed at a grid location."
        Me.LabelTipZoom.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'groupBanner
        '
        Me.groupBanner.Controls.Add(Me.pictureBanner)
        Me.groupBanner.Location = New System.Drawing.Point(0, 992)
        Me.groupBanner.Margin = New System.Windows.Forms.Padding(6)
        Me.groupBanner.Name = "groupBanner"
        Me.groupBanner.Padding = New System.Windows.Forms.Padding(6)
        Me.groupBanner.Size = New System.Drawing.Size(1885, 258)
        Me.groupBanner.TabIndex = 27
        Me.groupBanner.TabStop = False
        '
        'pictureBanner
        '
        Me.pictureBanner.Image = Global.VIP18.My.Resources.Resources.BannerFAMForFormAnchor
        Me.pictureBanner.Location = New System.Drawing.Point(15, 0)
        Me.pictureBanner.Margin = New System.Windows.Forms.Padding(6)
        Me.pictureBanner.Name = "pictureBanner"
        Me.pictureBanner.Size = New System.Drawing.Size(1861, 280)
        Me.pictureBanner.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pictureBanner.TabIndex = 0
        Me.pictureBanner.TabStop = False
        '
        'pictureAnchor
        '
        Me.pictureAnchor.BackColor = System.Drawing.Color.White
        Me.pictureAnchor.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pictureAnchor.Location = New System.Drawing.Point(12, 17)
        Me.pictureAnchor.Margin = New System.Windows.Forms.Padding(6)
        Me.pictureAnchor.Name = "pictureAnchor"
        Me.pictureAnchor.Size = New System.Drawing.Size(1240, 921)
        Me.pictureAnchor.TabIndex = 3
        Me.pictureAnchor.TabStop = False
        '
        'VIPAnchor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(1888, 1273)
        Me.Controls.Add(Me.groupBanner)
        Me.Controls.Add(Me.LabelTipZoom)
        Me.Controls.Add(Me.LabelDatagridviewTips)
        Me.Controls.Add(Me.DataGridViewAnchor)
        Me.Controls.Add(Me.LabelPictureBoxTips)
        Me.Controls.Add(Me.labelGrid)
        Me.Controls.Add(Me.buttonUndo)
        Me.Controls.Add(Me.pictureAnchor)
        Me.Controls.Add(Me.groupZoom)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VIPAnchor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VIP-RALBEVO Module Anchor"
        Me.groupZoom.ResumeLayout(False)
        Me.groupZoom.PerformLayout()
        CType(Me.DataGridViewAnchor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupBanner.ResumeLayout(False)
        CType(Me.pictureBanner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pictureAnchor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents groupZoom As System.Windows.Forms.GroupBox
    Friend WithEvents textGridSize As System.Windows.Forms.TextBox
    Friend WithEvents checkSnapOn As System.Windows.Forms.CheckBox
    Friend WithEvents pictureAnchor As System.Windows.Forms.PictureBox
    Friend WithEvents buttonUndo As System.Windows.Forms.Button
    Friend WithEvents labelGrid As System.Windows.Forms.Label
    Friend WithEvents LabelDatagridviewTips As System.Windows.Forms.Label
    Friend WithEvents LabelPictureBoxTips As System.Windows.Forms.Label
    Friend WithEvents ButtonZoomOutAnchor As System.Windows.Forms.Button
    Friend WithEvents ButtonZoomInAnchor As System.Windows.Forms.Button
    Friend WithEvents ButtonZoomAllAnchor As System.Windows.Forms.Button
    Friend WithEvents labelGridSize As System.Windows.Forms.Label
    Friend WithEvents DataGridViewAnchor As System.Windows.Forms.DataGridView
    Friend WithEvents LabelTipZoom As System.Windows.Forms.Label
    Friend WithEvents groupBanner As System.Windows.Forms.GroupBox
    Friend WithEvents pictureBanner As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents labelSnap As System.Windows.Forms.Label
End Class
