<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPModulePadding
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
        Me.LabelDatagridviewTips = New System.Windows.Forms.Label()
        Me.DataGridViewPadding = New System.Windows.Forms.DataGridView()
        CType(Me.DataGridViewPadding, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelDatagridviewTips
        '
        Me.LabelDatagridviewTips.BackColor = System.Drawing.SystemColors.Info
        Me.LabelDatagridviewTips.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDatagridviewTips.Location = New System.Drawing.Point(24, 17)
        Me.LabelDatagridviewTips.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelDatagridviewTips.Name = "LabelDatagridviewTips"
        Me.LabelDatagridviewTips.Size = New System.Drawing.Size(1100, 37)
        Me.LabelDatagridviewTips.TabIndex = 1
        Me.LabelDatagridviewTips.Text = "Padding of hard modules that don't flip. Click and type in."
        Me.LabelDatagridviewTips.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridViewPadding
        '
        Me.DataGridViewPadding.AllowUserToAddRows = False
        Me.DataGridViewPadding.AllowUserToDeleteRows = False
        Me.DataGridViewPadding.AllowUserToResizeRows = False
        Me.DataGridViewPadding.BackgroundColor = System.Drawing.Color.Ivory
        Me.DataGridViewPadding.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewPadding.Location = New System.Drawing.Point(24, 60)
        Me.DataGridViewPadding.Margin = New System.Windows.Forms.Padding(6)
        Me.DataGridViewPadding.MultiSelect = False
        Me.DataGridViewPadding.Name = "DataGridViewPadding"
        Me.DataGridViewPadding.RowHeadersVisible = False
        Me.DataGridViewPadding.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridViewPadding.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewPadding.Size = New System.Drawing.Size(1100, 744)
        Me.DataGridViewPadding.TabIndex = 2
        '
        'VIPModulePadding
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(1160, 830)
        Me.Controls.Add(Me.LabelDatagridviewTips)
        Me.Controls.Add(Me.DataGridViewPadding)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VIPModulePadding"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "VIP-RALBEVO 18 - Module Padding"
        CType(Me.DataGridViewPadding, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelDatagridviewTips As System.Windows.Forms.Label
    Friend WithEvents DataGridViewPadding As System.Windows.Forms.DataGridView
End Class
