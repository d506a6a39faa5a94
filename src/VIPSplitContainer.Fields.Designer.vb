Partial Class VIPSplitContainer
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelCostType As System.Windows.Forms.Label
    Friend WithEvents TextWeight As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxCostType As System.Windows.Forms.ComboBox
    Friend WithEvents DistanceNorm As System.Windows.Forms.ComboBox
    Friend WithEvents LabelAreaWeight As System.Windows.Forms.Label
    Friend WithEvents PictureBoxAnchor As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPadding As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPD As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBoundary As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxEnclosure As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxDistanceBounds As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxAnalyze As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxCopyRight As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPrintModuleProperties As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxOptimize As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxHome As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPCIdentification As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxAuthorize As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxLicenseInfo As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxSeed As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxAreaWeight As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxDistanceNorm As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxCostType As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxExport As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPrintOutputData As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPrintLayout As System.Windows.Forms.PictureBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PanelHome As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelPreference As System.Windows.Forms.Label
    Friend WithEvents PictureBoxPreference As System.Windows.Forms.PictureBox
    Friend WithEvents LabelPrintLayout As System.Windows.Forms.Label
    Friend WithEvents ToolStripButtonAnalyze As System.Windows.Forms.ToolStripButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PanelBenchmark As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxGenerateARSet As System.Windows.Forms.PictureBox
    Friend WithEvents LabelGenerateAR As System.Windows.Forms.Label
    Friend WithEvents PictureBoxMatrices As System.Windows.Forms.PictureBox
    Friend WithEvents LabelMatrices As System.Windows.Forms.Label
    Friend WithEvents PictureBoxImport As System.Windows.Forms.PictureBox
    Friend WithEvents LabelImport As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
End Class
