Partial Class VIPSplitContainer
    Inherits System.Windows.Forms.Form

    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LabelCostType As System.Windows.Forms.Label
    Friend WithEvents TextWeight As System.Windows.Forms.TextBox
    Friend WithEvents ComboBoxCostType As System.Windows.Forms.ComboBox
    Friend WithEvents DistanceNorm As System.Windows.Forms.ComboBox
    Friend WithEvents LabelAreaWeight As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPadding As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxPD As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox14 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox13 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox21 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents PanelHome As System.Windows.Forms.Panel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents LabelPreference As System.Windows.Forms.Label
    Friend WithEvents PictureBox0 As System.Windows.Forms.PictureBox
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
