<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPDistance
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
        Me.DataGridViewDistance = New System.Windows.Forms.DataGridView()
        Me.buttonAdd = New System.Windows.Forms.Button()
        Me.buttonDelete = New System.Windows.Forms.Button()
        CType(Me.DataGridViewDistance, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LabelDatagridviewTips
        '
        Me.LabelDatagridviewTips.BackColor = System.Drawing.SystemColors.Info
        Me.LabelDatagridviewTips.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDatagridviewTips.Location = New System.Drawing.Point(24, 17)
        Me.LabelDatagridviewTips.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.LabelDatagridviewTips.Name = "LabelDatagridviewTips"
        Me.LabelDatagridviewTips.Size = New System.Drawing.Size(900, 37)
        Me.LabelDatagridviewTips.TabIndex = 1
        Me.LabelDatagridviewTips.Text = "Upper bounds on the distance between pairs of modules. Click and type in."
        Me.LabelDatagridviewTips.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DataGridViewDistance
        '
        Me.DataGridViewDistance.AllowUserToAddRows = False
        Me.DataGridViewDistance.AllowUserToDeleteRows = False
        Me.DataGridViewDistance.AllowUserToResizeRows = False
        Me.DataGridViewDistance.BackgroundColor = System.Drawing.Color.Ivory
        Me.DataGridViewDistance.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewDistance.Location = New System.Drawing.Point(24, 60)
        Me.DataGridViewDistance.Margin = New System.Windows.Forms.Padding(6)
        Me.DataGridViewDistance.MultiSelect = False
        Me.DataGridViewDistance.Name = "DataGridViewDistance"
        Me.DataGridViewDistance.RowHeadersVisible = False
        Me.DataGridViewDistance.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.DataGridViewDistance.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.DataGridViewDistance.Size = New System.Drawing.Size(900, 744)
        Me.DataGridViewDistance.TabIndex = 2
        '
        'buttonAdd
        '
        Me.buttonAdd.Location = New System.Drawing.Point(24, 820)
        Me.buttonAdd.Margin = New System.Windows.Forms.Padding(6)
        Me.buttonAdd.Name = "buttonAdd"
        Me.buttonAdd.Size = New System.Drawing.Size(200, 50)
        Me.buttonAdd.TabIndex = 3
        Me.buttonAdd.Text = "Add Pair"
        Me.buttonAdd.UseVisualStyleBackColor = True
        '
        'buttonDelete
        '
        Me.buttonDelete.Location = New System.Drawing.Point(240, 820)
        Me.buttonDelete.Margin = New System.Windows.Forms.Padding(6)
        Me.buttonDelete.Name = "buttonDelete"
        Me.buttonDelete.Size = New System.Drawing.Size(200, 50)
        Me.buttonDelete.TabIndex = 4
        Me.buttonDelete.Text = "Delete Pair"
        Me.buttonDelete.UseVisualStyleBackColor = True
        '
        'VIPDistance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(960, 900)
        Me.Controls.Add(Me.LabelDatagridviewTips)
        Me.Controls.Add(Me.DataGridViewDistance)
        Me.Controls.Add(Me.buttonAdd)
        Me.Controls.Add(Me.buttonDelete)
        Me.Margin = New System.Windows.Forms.Padding(6)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VIPDistance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "VIP-RALBEVO 18 - Upper Bounds on Distance between Modules"
        CType(Me.DataGridViewDistance, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelDatagridviewTips As System.Windows.Forms.Label
    Friend WithEvents DataGridViewDistance As System.Windows.Forms.DataGridView
    Friend WithEvents buttonAdd As System.Windows.Forms.Button
    Friend WithEvents buttonDelete As System.Windows.Forms.Button
End Class
