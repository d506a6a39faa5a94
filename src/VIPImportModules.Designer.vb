<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VIPImportModules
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
        Me.LabelHeading = New System.Windows.Forms.Label()
        Me.ButtonImportModules = New System.Windows.Forms.Button()
        Me.ButtonImportFlowMatrix = New System.Windows.Forms.Button()
        Me.ButtonImportUnitCostMatrix = New System.Windows.Forms.Button()
        Me.LabelTip = New System.Windows.Forms.Label()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.SuspendLayout()
        '
        'LabelHeading
        '
        Me.LabelHeading.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LabelHeading.Dock = System.Windows.Forms.DockStyle.Top
        Me.LabelHeading.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelHeading.Location = New System.Drawing.Point(0, 0)
        Me.LabelHeading.Name = "LabelHeading"
        Me.LabelHeading.Size = New System.Drawing.Size(1300, 70)
        Me.LabelHeading.TabIndex = 0
        Me.LabelHeading.Text = "VIP-RALBEVO Module Data Import"
        Me.LabelHeading.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonImportModules
        '
        Me.ButtonImportModules.Location = New System.Drawing.Point(40, 110)
        Me.ButtonImportModules.Name = "ButtonImportModules"
        Me.ButtonImportModules.Size = New System.Drawing.Size(560, 70)
        Me.ButtonImportModules.TabIndex = 1
        Me.ButtonImportModules.Text = "Module Dimensions (_Dims.CSV)"
        Me.ButtonImportModules.UseVisualStyleBackColor = True
        '
        'ButtonImportFlowMatrix
        '
        Me.ButtonImportFlowMatrix.Location = New System.Drawing.Point(40, 200)
        Me.ButtonImportFlowMatrix.Name = "ButtonImportFlowMatrix"
        Me.ButtonImportFlowMatrix.Size = New System.Drawing.Size(560, 70)
        Me.ButtonImportFlowMatrix.TabIndex = 2
        Me.ButtonImportFlowMatrix.Text = "Flow Matrix (-FlowMatrix.CSV)"
        Me.ButtonImportFlowMatrix.UseVisualStyleBackColor = True
        '
        'ButtonImportUnitCostMatrix
        '
        Me.ButtonImportUnitCostMatrix.Location = New System.Drawing.Point(40, 290)
        Me.ButtonImportUnitCostMatrix.Name = "ButtonImportUnitCostMatrix"
        Me.ButtonImportUnitCostMatrix.Size = New System.Drawing.Size(560, 70)
        Me.ButtonImportUnitCostMatrix.TabIndex = 3
        Me.ButtonImportUnitCostMatrix.Text = "Unit-cost Matrix (-UnitCostMatrix.CSV)"
        Me.ButtonImportUnitCostMatrix.UseVisualStyleBackColor = True
        '
        'LabelTip
        '
        Me.LabelTip.BackColor = System.Drawing.Color.FloralWhite
        Me.LabelTip.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.LabelTip.ForeColor = System.Drawing.Color.Blue
        Me.LabelTip.Location = New System.Drawing.Point(640, 110)
        Me.LabelTip.Name = "LabelTip"
        Me.LabelTip.Size = New System.Drawing.Size(620, 440)
        Me.LabelTip.TabIndex = 4
        Me.LabelTip.Text = "Module dimensions: one line per module, as Export writes it. Hard module: ID, length, width. " & _
            "Soft module: ID, area, minimum and maximum aspect ratios. The modules read replace those of the project " & _
            "and take mobility, orientation and aspect-ratio set from the module preferences." & vbLf & vbLf & _
            "Flow and unit-cost matrices: one line of N values for each of the N modules. Import the module dimensions first."
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Module Data Import File(*.CSV) |*.CSV"
        '
        'VIPImportModules
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(192.0!, 192.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1300, 600)
        Me.Controls.Add(Me.LabelTip)
        Me.Controls.Add(Me.ButtonImportUnitCostMatrix)
        Me.Controls.Add(Me.ButtonImportFlowMatrix)
        Me.Controls.Add(Me.ButtonImportModules)
        Me.Controls.Add(Me.LabelHeading)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VIPImportModules"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "VIP-RALBEVO Import Module Data and Matrices"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LabelHeading As System.Windows.Forms.Label
    Friend WithEvents ButtonImportModules As System.Windows.Forms.Button
    Friend WithEvents ButtonImportFlowMatrix As System.Windows.Forms.Button
    Friend WithEvents ButtonImportUnitCostMatrix As System.Windows.Forms.Button
    Friend WithEvents LabelTip As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
