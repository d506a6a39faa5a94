Imports System.Management
Imports System.Runtime.InteropServices

Partial Public Class VIPSplitContainer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These are declared WithEvents so the Handles clauses in this class can attach to them. The
    ''' heading handlers below show one panel at a time, and the label click handlers open docked
    ''' forms.
    ''' </summary>
    Friend WithEvents PanelFile As System.Windows.Forms.Panel
    Friend WithEvents PanelAttributes As System.Windows.Forms.Panel
    Friend WithEvents LabelPrintModuleProperties As System.Windows.Forms.Label
    Friend WithEvents LabelPrintOutputData As System.Windows.Forms.Label
    Friend WithEvents LabelExport As System.Windows.Forms.Label
    Friend WithEvents LabelPadding As System.Windows.Forms.Label
    Friend WithEvents PanelConstraints As System.Windows.Forms.Panel
    Friend WithEvents LabelDistanceBounds As System.Windows.Forms.Label
    Friend WithEvents PanelOptimization As System.Windows.Forms.Panel
    Friend WithEvents LabelAnalyze As System.Windows.Forms.Label
    Friend WithEvents PanelHelp As System.Windows.Forms.Panel
    Friend WithEvents LabelAuthorize As System.Windows.Forms.Label
    Friend WithEvents LabelLicenseInfo As System.Windows.Forms.Label
    Friend WithEvents LabelCopyRight As System.Windows.Forms.Label
    Friend WithEvents LabelPCIdentification As System.Windows.Forms.Label

#Region " Distance between centers  " 
    ''' <summary>
    ''' This follows the usual order for a panel label: close the docked forms, reset the
    ''' highlights, highlight this label, then open its form. Here the form opens only when at least
    ''' two modules exist.
    ''' </summary>
    Private Sub LabelDistanceBounds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelDistanceBounds.Click
        ' ****************************************************************************
        '
        ' PURPOSE:  Displays (VIPDistance.dlg)
        '
        ' ARGUMENTS:
        '     sender    Control clicked
        '     e         Click event
        CloseAllExceptMainForm()
        ' The reset must come before the highlight. ResetAllLabels puts every label back to the
        ' unselected colours and marks Home as selected, so in the other order the highlight below
        ' would be wiped at once.
        ResetAllLabels()
        ' These are the same back and fore colours that ResetAllLabels gives Home, so the clicked
        ' label looks like the current page.
        LabelDistanceBounds.BackColor = ColorBSelectedLabel
        LabelDistanceBounds.ForeColor = ColorFSelectedLabel
        ' For example, Nblocks = 1 shows the message and opens nothing, while Nblocks = 2 opens
        ' the distance form. Either way, the docked forms were already closed above.
        If Not (Nblocks > 1) Then
            MsgBox("Enter module properties for at least two modules before specifying the constraints.")
            ' A second reset clears the highlight set just above, so after the refusal Home shows
            ' as selected again.
            ResetAllLabels()
        Else
            ' The form object is created only after the module check has passed.
            Dim frm As New VIPDistance
            ' LabelClicked keeps the label that was clicked. A click on the picture box also
            ' stores LabelDistanceBounds here, because that handler passes the label in as sender.
            LabelClicked = sender
            OpenDockedForm(frm)
            ' Opening the form is enough to mark the project unsaved, even if nothing is changed
            ' in it.
            ProjectSaved = False
        End If
    End Sub

    ''' <summary>
    ''' Hovering over a picture box swaps the banner image on VIPMainForm to a hint for that item.
    ''' The other MouseMove handlers here do the same with their own images.
    ''' </summary>
    Private Sub PictureBoxEnclosure_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
       PictureBoxEnclosure.MouseMove
        With VIPMainForm
            .PictureBoxBanner.Image = My.Resources.BannerEnclosure
        End With
    End Sub

    Private Sub PictureBoxDistanceBounds_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        PictureBoxDistanceBounds.Click
        ' The label is passed as sender instead of the picture box, so LabelClicked, the highlight
        ' and the module check behave exactly as for a click on the label.
        LabelDistanceBounds_Click(LabelDistanceBounds, e)
    End Sub

    Private Sub PictureBoxDistanceBounds_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        PictureBoxDistanceBounds.MouseMove
        With VIPMainForm
            .PictureBoxBanner.Image = My.Resources.BannerDistance
        End With
    End Sub

    Private Sub PictureBoxAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        PictureBoxAnalyze.Click
        LabelAnalyze_Click(LabelAnalyze, e)
    End Sub

    Private Sub PictureBoxAnalyze_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
       PictureBoxAnalyze.MouseMove
        With VIPMainForm
            .PictureBoxBanner.Image = My.Resources.BannerAnalyse
        End With
    End Sub

    Private Sub PictureBoxPrintModuleProperties_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        PictureBoxPrintModuleProperties.Click
        LabelPrintModuleProperties_Click(LabelPrintModuleProperties, e)
    End Sub

    Private Sub PictureBoxCopyRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
         PictureBoxCopyRight.Click
        LabelCopyRight_Click(LabelCopyRight, e)
    End Sub

    Private Sub PictureBoxOptimize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        PictureBoxOptimize.Click
        LabelOptimize_Click(LabelOptimize, e)
    End Sub

    Private Sub PictureBoxOptimize_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
      PictureBoxOptimize.MouseMove
        With VIPMainForm
            .PictureBoxBanner.Image = My.Resources.BannerOptimize
        End With
    End Sub

    ''' <summary>
    ''' Any text that ValidateNumeric rejects is replaced by "1.0". Writing Text raises TextChanged
    ''' again, so the replacement goes through the same check once more. The "0.0" and "1.0" written
    ''' by the cost-type combo box also pass through here.
    ''' </summary>
    Private Sub TextWeight_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
TextWeight.TextChanged
        If Not ValidateNumeric(TextWeight.Text) Then
            TextWeight.Text = "1.0"
        End If
    End Sub


    ''' <summary>
    ''' The licence, authorise and PC-identification picture boxes forward to label handlers that
    ''' have their own checks and colours, so their clicks follow those rules too.
    ''' </summary>
    Private Sub PictureBoxLicenseInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        PictureBoxLicenseInfo.Click
        LabelLicenseInfo_Click(LabelLicenseInfo, e)
    End Sub

    Private Sub PictureBoxAuthorize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        PictureBoxAuthorize.Click
        LabelAuthorize_Click(LabelAuthorize, e)
    End Sub

    Private Sub PictureBoxPCIdentification_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        PictureBoxPCIdentification.Click
        LabelPCIdentification_Click(LabelPCIdentification, e)
    End Sub

    ''' <summary>
    ''' Clicking Home through its picture box gives the same reset as clicking the heading label.
    ''' </summary>
    Private Sub PictureBoxHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
    PictureBoxHome.Click
        LabelHeadingHome_Click(LabelHeadingHome, e)
    End Sub


    Private Sub PictureBoxExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxExport.Click
        LabelExport_Click(LabelExport, e)
    End Sub

    Private Sub PictureBoxPrintOutputData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxPrintOutputData.Click
        LabelPrintOutputData_Click(LabelPrintOutputData, e)
    End Sub

    Private Sub PictureBoxPrintLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxPrintLayout.Click
        LabelPrintLayout_Click(LabelPrintLayout, e)
    End Sub

    Private Sub PictureBoxSeed_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
    PictureBoxSeed.MouseMove
        With VIPMainForm
            .PictureBoxBanner.Image = My.Resources.BannerSeed
        End With
    End Sub

    ''' <summary>
    ''' Hovering over either the area-weight or the cost-type picture box shows the same
    ''' cost-function banner. So do the cost-type label, combo box, weight box and area-weight label
    ''' elsewhere in this class.
    ''' </summary>
    Private Sub PictureBoxAreaWeight_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        PictureBoxAreaWeight.MouseMove
        With VIPMainForm
            .PictureBoxBanner.BackgroundImageLayout = ImageLayout.Center
            .PictureBoxBanner.Image = My.Resources.CostFunctions
        End With
    End Sub

    Private Sub PictureBoxCostType_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
    PictureBoxCostType.MouseMove
        With VIPMainForm
            .PictureBoxBanner.BackgroundImageLayout = ImageLayout.Center
            .PictureBoxBanner.Image = My.Resources.CostFunctions
        End With
    End Sub

    Private Sub PictureBoxDistanceNorm_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
PictureBoxDistanceNorm.MouseMove
        With VIPMainForm
            .PictureBoxBanner.Image = My.Resources.RALBEVO_2006_Banner_Distance_Norms
        End With
    End Sub

#End Region

#Region " Constraints Headings  "

    'Display the header labels and their associated panel box labels

    Private Sub LabelHeadingHome_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelHeadingHome.Click
        '****************************************************************************
        '
        'PURPOSE: To go back to the original screen
        '
        'ARGUMENTS:
        '    sender    Control clicked
        '    e         Click event
        CloseAllExceptMainForm()
        ' CloseAllExceptMainForm keeps only the forms named VIPMainForm and VIPSplitContainer, so
        ' every docked input form is gone before Home is shown.
        ResetAllLabels()
        ' This selects input mode on VIPMainForm. ResetAllLabels has already made Home the
        ' highlighted heading.
        VIPMainForm.RadioButtonInputMode.Checked = True
    End Sub

    ''' <summary>
    ''' Each heading handler calls this before showing its own panel, so through these handlers at
    ''' most one of the six panels is visible at a time. A new panel must be added here as well, or
    ''' it stays open beside the others.
    ''' </summary>
    Public Sub HideAllPanels()
        PanelConstraints.Hide()
        PanelOptimization.Hide()
        PanelHelp.Hide()
        PanelFile.Hide()
        PanelAttributes.Hide()
        PanelBenchmark.Hide()
    End Sub

    ''' <summary>
    ''' Each heading acts as a toggle. Clicking the heading of the open panel only closes it and
    ''' leaves every panel hidden. Clicking it while another panel is open hides that panel and
    ''' shows this one.
    ''' </summary>
    Public Sub LabelHeadingModuleAttributes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelHeadingModuleAttributes.Click
        '****************************************************************************
        '
        'PURPOSE: To show (Attributes input) window when clicked on LabelHeadingModuleAttributes
        '
        'ARGUMENTS:
        '    sender    Control clicked
        '    e         Click event
        If PanelAttributes.Visible Then
            PanelAttributes.Visible = False
        Else
            HideAllPanels()
            PanelAttributes.Visible = True
        End If
    End Sub


    ''' <summary>
    ''' The same toggle applies here. Since HideAllPanels runs only on the opening branch, closing a
    ''' panel never affects the others.
    ''' </summary>
    Private Sub LabelHeadingConstraints_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelHeadingConstraints.Click
        '****************************************************************************
        '
        'PURPOSE: To show (Constraints control) window when clicked on LabelHeadingConstraints
        '
        'ARGUMENTS:
        '    sender    Control clicked
        '    e         Click event
        If PanelConstraints.Visible Then
            PanelConstraints.Visible = False
        Else
            HideAllPanels()
            PanelConstraints.Visible = True
        End If
    End Sub

    Private Sub LabelHeadingOptimization_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelHeadingOptimization.Click
        '****************************************************************************
        '
        'PURPOSE: To show (Optimization control) window when clicked on LabelHeadingOptimization
        '
        'ARGUMENTS:
        '    sender    Control clicked
        '    e         Click event
        If PanelOptimization.Visible Then
            PanelOptimization.Visible = False
        Else
            HideAllPanels()
            PanelOptimization.Visible = True
        End If
    End Sub

    Private Sub LabelHeadingOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelHeadingOutput.Click
        '****************************************************************************
        '
        'PURPOSE: To show (Output control) window when clicked on LabelHeadingOutput
        '
        'ARGUMENTS:
        '    sender    Control clicked
        '    e         Click event

        If PanelFile.Visible Then
            PanelFile.Visible = False
        Else
            HideAllPanels()
            PanelFile.Visible = True
        End If
    End Sub

    Private Sub LabelHeadingLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelHeadingLicense.Click
        '****************************************************************************
        '
        'PURPOSE: To show (license) window when clicked on license label
        '
        'ARGUMENTS:
        '    sender    Control clicked
        '    e         Click event
        If PanelHelp.Visible Then
            PanelHelp.Visible = False
        Else
            HideAllPanels()
            PanelHelp.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The benchmark panel is one of the six that HideAllPanels hides, so it takes part in the same
    ''' one-at-a-time rule.
    ''' </summary>
    Private Sub LabelHeadingBenchmarks_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelHeadingBenchmarks.Click
        '****************************************************************************
        '
        'PURPOSE: To show (Benchmark) window when clicked on LabelHeadingBenchmarks
        '
        'ARGUMENTS:
        '    sender    Control clicked
        '    e         Click event
        If PanelBenchmark.Visible Then
            PanelBenchmark.Visible = False
        Else
            HideAllPanels()
            PanelBenchmark.Visible = True
        End If
    End Sub

#End Region

#Region " Output menu "

    ''' <summary>
    ''' The output-menu hovers copy an image held by another picture box on VIPMainForm into the
    ''' banner, instead of loading a resource. This one uses the preference image.
    ''' </summary>
    Private Sub LabelPreference_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        LabelPreference.MouseMove
        VIPMainForm.PictureBoxBanner.Image = VIPMainForm.PictureBoxStoreVIPPreference.Image
    End Sub


    Private Sub LabelExport_MouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelExport.MouseMove
        VIPMainForm.PictureBoxBanner.Image = VIPMainForm.PictureBoxStoreVIPBanner.Image
    End Sub

    Private Sub LabelPrintLayout_MouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        LabelPrintLayout.MouseMove
        VIPMainForm.PictureBoxBanner.Image = VIPMainForm.PictureBoxStoreVIPBanner.Image
    End Sub

    Private Sub LabelCopyRight_MouseMove(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCopyRight.MouseMove
        VIPMainForm.PictureBoxBanner.Image = VIPMainForm.PictureBoxStoreVIPBanner.Image
    End Sub

    ''' <summary>
    ''' The toolbar button reuses the label handler. LabelAnalyze_Click records LabelAnalyze in
    ''' LabelClicked whatever sender it receives.
    ''' </summary>
    Private Sub ToolStripButtonAnalyze_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        ToolStripButtonAnalyze.Click
        LabelAnalyze_Click(LabelAnalyze, e)
    End Sub

#End Region

#Region " Generate AR Set "

    ''' <summary>
    ''' Unlike the distance-bounds and padding handlers, this one has no module-count check, so the
    ''' aspect-ratio form opens even when no modules exist.
    ''' </summary>
    Private Sub LabelGenerateAR_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        LabelGenerateAR.Click

        CloseAllExceptMainForm()
        ResetAllLabels()
        LabelGenerateAR.BackColor = ColorBSelectedLabel
        LabelGenerateAR.ForeColor = ColorFSelectedLabel
        Dim frm As New VIPDiscreteAspectRatio
        LabelClicked = sender
        OpenDockedForm(frm)
        ' As with the other input forms, opening it marks the project unsaved.
        ProjectSaved = False
    End Sub

    Private Sub PictureBoxGenerateARSet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        PictureBoxGenerateARSet.Click
        ' The label is passed as sender so that LabelClicked records the label rather than the
        ' picture box.
        LabelGenerateAR_Click(LabelGenerateAR, e)
    End Sub


#End Region

#Region "Import. Export -and matrices banners"

    ''' <summary>
    ''' Import follows the same order as the other input forms: close, reset, highlight, record the
    ''' sender, open docked, then mark the project unsaved.
    ''' </summary>
    Private Sub LabelImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        LabelImport.Click
        CloseAllExceptMainForm()
        ResetAllLabels()
        LabelImport.BackColor = ColorBSelectedLabel
        LabelImport.ForeColor = ColorFSelectedLabel
        Dim frm As New VIPImportModules
        LabelClicked = sender
        OpenDockedForm(frm)
        ProjectSaved = False

    End Sub
    Private Sub PictureBoxImport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        PictureBoxImport.Click
        LabelImport_Click(LabelImport, e)
    End Sub

    ''' <summary>
    ''' Here the module check runs before CloseAllExceptMainForm. With Nblocks of 0 or 1, the open
    ''' docked form and the current highlight stay as they were and only the message shows. Nblocks
    ''' = 2 passes and opens the padding form.
    ''' </summary>
    Private Sub LabelPadding_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelPadding.Click
        If Nblocks < 2 Then
            MsgBox("You need at least 2 modules to display the matrix")
        Else
            CloseAllExceptMainForm()
            ResetAllLabels()
            LabelPadding.BackColor = ColorBSelectedLabel
            LabelPadding.ForeColor = ColorFSelectedLabel
            Dim frm As New VIPModulePadding
            LabelClicked = sender
            ' OpenDockedForm runs after LabelClicked is set, in the same order as the other
            ' handlers that open forms.
            OpenDockedForm(frm)
            ProjectSaved = False
        End If
    End Sub

    Private Sub PictureBoxMatrices_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        PictureBoxMatrices.Click
        ' This forwards to LabelMatrices_Click with LabelMatrices as sender, so the picture box
        ' and the label behave the same.
        LabelMatrices_Click(LabelMatrices, e)
    End Sub

    ''' <summary>
    ''' A single handler serves both the picture box and the label through its Handles list, so
    ''' hovering over either one shows the same banner.
    ''' </summary>
    Private Sub LabelGenerateAR_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        PictureBoxGenerateARSet.MouseMove, LabelGenerateAR.MouseMove
        ' The image is taken from PictureBoxGenerateARSet on VIPMainForm, which is a separate
        ' control from this form's picture box of the same name.
        VIPMainForm.PictureBoxBanner.Image = VIPMainForm.PictureBoxGenerateARSet.Image

    End Sub

    ''' <summary>
    ''' The matrices label and picture box share this handler and take the banner from VIPMainForm's
    ''' PictureBoxBannerMatrices.
    ''' </summary>
    Private Sub LabelMatrices_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _
        PictureBoxMatrices.MouseMove, LabelMatrices.MouseMove
        VIPMainForm.PictureBoxBanner.Image = VIPMainForm.PictureBoxBannerMatrices.Image
    End Sub

#End Region

End Class
