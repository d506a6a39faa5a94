<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPBoundary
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
        Me.pictureBoundary = New System.Windows.Forms.PictureBox()
        Me.DataGridViewBoundary = New System.Windows.Forms.DataGridView()
        Me.ColumnNo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnX = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColumnY = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.buttonCloseBoundary = New System.Windows.Forms.Button()
        Me.buttonUndo = New System.Windows.Forms.Button()
        Me.buttonClear = New System.Windows.Forms.Button()
        Me.labelGridSize = New System.Windows.Forms.Label()
        Me.textGridSize = New System.Windows.Forms.TextBox()
        Me.labelGrid = New System.Windows.Forms.Label()
        Me.LabelPictureBoxTips = New System.Windows.Forms.Label()
        CType(Me.pictureBoundary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewBoundary, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pictureBoundary
        '
        Me.pictureBoundary.BackColor = System.Drawing.Color.White
        Me.pictureBoundary.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pictureBoundary.Cursor = System.Windows.Forms.Cursors.Cross
        Me.pictureBoundary.Location = New System.Drawing.Point(6, 6)
        Me.pictureBoundary.Name = "pictureBoundary"
        Me.pictureBoundary.Size = New System.Drawing.Size(600, 420)
        Me.pictureBoundary.TabIndex = 0
        Me.pictureBoundary.TabStop = False
        '
        'DataGridViewBoundary
        '
        Me.DataGridViewBoundary.AllowUserToDeleteRows = False
        Me.DataGridViewBoundary.AllowUserToResizeRows = False
        Me.DataGridViewBoundary.BackgroundColor = System.Drawing.Color.Ivory
        Me.DataGridViewBoundary.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnNo, Me.ColumnX, Me.ColumnY})
        Me.DataGridViewBoundary.Location = New System.Drawing.Point(6, 464)
        Me.DataGridViewBoundary.Name = "DataGridViewBoundary"
        Me.DataGridViewBoundary.RowHeadersVisible = False
        Me.DataGridViewBoundary.Size = New System.Drawing.Size(250, 170)
        Me.DataGridViewBoundary.TabIndex = 1
        '
        'ColumnNo
        '
        Me.ColumnNo.HeaderText = "Vertex"
        Me.ColumnNo.Name = "ColumnNo"
        Me.ColumnNo.ReadOnly = True
        Me.ColumnNo.Width = 60
        '
        'ColumnX
        '
        Me.ColumnX.HeaderText = "X"
        Me.ColumnX.Name = "ColumnX"
        Me.ColumnX.Width = 85
        '
        'ColumnY
        '
        Me.ColumnY.HeaderText = "Y"
        Me.ColumnY.Name = "ColumnY"
        Me.ColumnY.Width = 85
        '
        'buttonCloseBoundary
        '
        Me.buttonCloseBoundary.Location = New System.Drawing.Point(266, 464)
        Me.buttonCloseBoundary.Name = "buttonCloseBoundary"
        Me.buttonCloseBoundary.Size = New System.Drawing.Size(160, 30)
        Me.buttonCloseBoundary.TabIndex = 2
        Me.buttonCloseBoundary.Text = "Close Boundary"
        Me.buttonCloseBoundary.UseVisualStyleBackColor = True
        '
        'buttonUndo
        '
        Me.buttonUndo.Location = New System.Drawing.Point(266, 500)
        Me.buttonUndo.Name = "buttonUndo"
        Me.buttonUndo.Size = New System.Drawing.Size(77, 30)
        Me.buttonUndo.TabIndex = 3
        Me.buttonUndo.Text = "Undo"
        Me.buttonUndo.UseVisualStyleBackColor = True
        '
        'buttonClear
        '
        Me.buttonClear.Location = New System.Drawing.Point(349, 500)
        Me.buttonClear.Name = "buttonClear"
        Me.buttonClear.Size = New System.Drawing.Size(77, 30)
        Me.buttonClear.TabIndex = 4
        Me.buttonClear.Text = "Clear"
        Me.buttonClear.UseVisualStyleBackColor = True
        '
        'labelGridSize
        '
        Me.labelGridSize.Location = New System.Drawing.Point(266, 540)
        Me.labelGridSize.Name = "labelGridSize"
        Me.labelGridSize.Size = New System.Drawing.Size(100, 22)
        Me.labelGridSize.TabIndex = 5
        Me.labelGridSize.Text = "Grid/Snap Size"
        '
        'textGridSize
        '
        Me.textGridSize.Location = New System.Drawing.Point(370, 537)
        Me.textGridSize.Name = "textGridSize"
        Me.textGridSize.Size = New System.Drawing.Size(56, 22)
        Me.textGridSize.TabIndex = 6
        '
        'labelGrid
        '
        Me.labelGrid.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelGrid.Location = New System.Drawing.Point(266, 570)
        Me.labelGrid.Name = "labelGrid"
        Me.labelGrid.Size = New System.Drawing.Size(160, 22)
        Me.labelGrid.TabIndex = 7
        Me.labelGrid.Text = "0, 0"
        Me.labelGrid.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelPictureBoxTips
        '
        Me.LabelPictureBoxTips.BackColor = System.Drawing.SystemColors.Info
        Me.LabelPictureBoxTips.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelPictureBoxTips.Location = New System.Drawing.Point(6, 432)
        Me.LabelPictureBoxTips.Name = "LabelPictureBoxTips"
        Me.LabelPictureBoxTips.Size = New System.Drawing.Size(600, 26)
        Me.LabelPictureBoxTips.TabIndex = 8
        Me.LabelPictureBoxTips.Text = "Click the vertices of the boundary; click the first vertex or Close Boundary to close it."
        Me.LabelPictureBoxTips.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VIPBoundary
        '
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Gainsboro
        Me.ClientSize = New System.Drawing.Size(612, 640)
        Me.Controls.Add(Me.LabelPictureBoxTips)
        Me.Controls.Add(Me.labelGrid)
        Me.Controls.Add(Me.textGridSize)
        Me.Controls.Add(Me.labelGridSize)
        Me.Controls.Add(Me.buttonClear)
        Me.Controls.Add(Me.buttonUndo)
        Me.Controls.Add(Me.buttonCloseBoundary)
        Me.Controls.Add(Me.DataGridViewBoundary)
        Me.Controls.Add(Me.pictureBoundary)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VIPBoundary"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "VIP-RALBEVO Boundary"
        CType(Me.pictureBoundary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewBoundary, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents pictureBoundary As System.Windows.Forms.PictureBox
    Friend WithEvents DataGridViewBoundary As System.Windows.Forms.DataGridView
    Friend WithEvents ColumnNo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnX As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnY As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents buttonCloseBoundary As System.Windows.Forms.Button
    Friend WithEvents buttonUndo As System.Windows.Forms.Button
    Friend WithEvents buttonClear As System.Windows.Forms.Button
    Friend WithEvents labelGridSize As System.Windows.Forms.Label
    Friend WithEvents textGridSize As System.Windows.Forms.TextBox
    Friend WithEvents labelGrid As System.Windows.Forms.Label
    Friend WithEvents LabelPictureBoxTips As System.Windows.Forms.Label
End Class
