Partial Public Class VIPMainForm
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        CurCol = -1
        CurRow = -1
        prCount = 0
        formLoading = True
        firstSoft = True
        DataRowModified = False
        TableSqueezed = False
        dt = New System.Data.DataTable()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Application.EnableVisualStyles()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents MainMenu1 As System.Windows.Forms.MainMenu
    Friend WithEvents labelEnclosingArea As System.Windows.Forms.Label
    Friend WithEvents labelOptimizedCost As System.Windows.Forms.Label
    Friend WithEvents pictureOptimized As System.Windows.Forms.PictureBox
    Friend WithEvents ButtonCreate As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents LabelToolTipDataGrid As System.Windows.Forms.Label
    Friend WithEvents LabelProjectFileName As System.Windows.Forms.Label
    Friend WithEvents LabelProjectFileDate As System.Windows.Forms.Label
    Friend WithEvents ButtonExpandDataGrid As System.Windows.Forms.Button
    Friend WithEvents LabelYellowStatusBar As System.Windows.Forms.Label
    Friend WithEvents LabelGridSize As System.Windows.Forms.Label
    Friend WithEvents textGridsize As System.Windows.Forms.TextBox
    Friend WithEvents buttonZoomAll As System.Windows.Forms.Button
    Friend WithEvents buttonPrev As System.Windows.Forms.Button
    Friend WithEvents buttonNext As System.Windows.Forms.Button
    Friend WithEvents buttonDelete As System.Windows.Forms.Button
    Friend WithEvents buttonDisplayFullMatrix As System.Windows.Forms.Button
    Friend WithEvents LabelGrid As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents labelToolTipPictureBox As System.Windows.Forms.Label
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents LabelNoDataToDisplay As System.Windows.Forms.Label
    Friend WithEvents ButtonModuleZoomOut As System.Windows.Forms.Button
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripProgressBar1 As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents RadioButtonOutputMode As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonInputMode As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PictureBoxVIPLogo As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBoxModuleControl As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PanelOptimizationDetails As System.Windows.Forms.Panel
    Friend WithEvents PictureBoxStoreVIPBanner As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxBannerMatrices As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxGenerateARSet As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBoxStoreVIPPreference As System.Windows.Forms.PictureBox
    Friend WithEvents PanelModeSnapsizeEtc As System.Windows.Forms.Panel
    Friend WithEvents LabelToolTipDatgridview2 As System.Windows.Forms.Label

#End Region

End Class
