''' <summary>
''' Shows license details and lets the user load a new license file into place and re-run the
''' authorization check. On load, the form either fills its labels from the shared ProductText
''' fields, if AuthorizationFlag is already set, or prepares the controls for a first authorization.
''' The authorize button copies the chosen file to FullLicenseFileName and calls
''' RALBEVOAuthorizationCheck. That check's AuthorizationFlag and AuthorizationIssue then decide
''' between showing the VIPLicense dialog and closing, or showing a message about the failure. The
''' other button resets the main VIPSplitContainer heading labels and disposes this form.
''' </summary>
Public Class VIPAuthorize
    Private Sub VIPAuthorize_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' AuthorizationFlag comes from an earlier authorization check; when it is set, ProductText
        ' is assumed to hold fields parsed from a license, so the details can be shown at once.
        If AuthorizationFlag = True Then
            AuthorizationDisplay()
            MsgBox("License information is available. Re-authorize if you have an updated license file.")
            GroupBoxDetails.Visible = True
        Else
            GroupBoxDetails.Visible = True
            ButtonAuthorize.Text = "Authorize"
            Button1.Text = "Cancel"
            Label1.Text = "Click to browse to the license file."
        End If

    End Sub

    ''' <summary>
    ''' Reads ProductText by fixed index: 0 ID, 1 version, 3 type, 4 and 5 expiry year and month, 6
    ''' licensee, 7 to 9 issue year, month and day, and 10 blocks.
    ''' </summary>
    Private Sub AuthorizationDisplay()
        'Fill in license details for display
        GroupBoxDetails.Visible = True
        LabelIDNumber.Text = ProductText(0)
        LabelVersionName.Text = ProductText(1)
        LabelTypeName.Text = ProductText(3)

        ' Only months 1 to 12 set a label; any other value leaves LabelExpiryDateValue with
        ' whatever text it already had.
        Select Case Val(ProductText(5))
            Case 1
                ' Str adds a leading space for positive numbers, so the year follows the comma
                ' with one space and then a trailing space is added.
                LabelExpiryDateValue.Text = "Jan. 1," + Str(Val(ProductText(4))) + " "
            Case 2
                LabelExpiryDateValue.Text = "Feb. 1," + Str(Val(ProductText(4))) + " "
            Case 3
                LabelExpiryDateValue.Text = "Mar. 1," + Str(Val(ProductText(4))) + " "
            Case 4
                LabelExpiryDateValue.Text = "Apr. 1," + Str(Val(ProductText(4))) + " "
            Case 5
                LabelExpiryDateValue.Text = "May 1," + Str(Val(ProductText(4))) + " "
            Case 6
                LabelExpiryDateValue.Text = "Jun. 1," + Str(Val(ProductText(4))) + " "
            Case 7
                LabelExpiryDateValue.Text = "Jul. 1," + Str(Val(ProductText(4))) + " "
            Case 8
                LabelExpiryDateValue.Text = "Aug. 1," + Str(Val(ProductText(4))) + " "
            Case 9
                LabelExpiryDateValue.Text = "Sep. 1," + Str(Val(ProductText(4))) + " "
            Case 10
                LabelExpiryDateValue.Text = "Oct. 1," + Str(Val(ProductText(4))) + " "
            Case 11
                LabelExpiryDateValue.Text = "Nov. 1," + Str(Val(ProductText(4))) + " "
            Case 12
                LabelExpiryDateValue.Text = "Dec. 1," + Str(Val(ProductText(4))) + " "
        End Select

        LabelLicenseeName.Text = ProductText(6)
        ' This plain concatenation is a fallback; the Select below overwrites it whenever the
        ' month field is 1 to 12.
        LabelIssueDateValue.Text = ProductText(7) + " " + ProductText(8) + Trim(ProductText(9)) + ","
        LabelBlocks.Text = ProductText(10)

        Select Case Val(ProductText(8))
            Case 1
                ' With a day field of "7", Str gives " 7", so the label reads "Jan.  7," followed
                ' by the year, which also has a leading space.
                LabelIssueDateValue.Text = "Jan. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
            Case 2
                LabelIssueDateValue.Text = "Feb. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
            Case 3
                LabelIssueDateValue.Text = "Mar. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
            Case 4
                LabelIssueDateValue.Text = "Apr. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
            Case 5
                LabelIssueDateValue.Text = "May " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
            Case 6
                LabelIssueDateValue.Text = "June " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
            Case 7
                LabelIssueDateValue.Text = "July " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
            Case 8
                LabelIssueDateValue.Text = "Aug. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
            Case 9
                LabelIssueDateValue.Text = "Sep. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
            Case 10
                LabelIssueDateValue.Text = "Oct. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
            Case 11
                LabelIssueDateValue.Text = "Nov. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
            Case 12
                LabelIssueDateValue.Text = "Dec. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
        End Select
    End Sub

    Private Sub ButtonAuthorize_Click(sender As Object, e As EventArgs) Handles ButtonAuthorize.Click
        Dim NewLicenseFile As String
        Dim FileFound As Boolean

        ' Any runtime error, such as a failed copy, jumps to L5 so the working directory is still
        ' restored.
        On Error GoTo L5

        LicenseFileName = "RALBEVO18.LIC"

        FileFound = False

        OpenFileDialog1.Filter = "VIP-RALBEVO 18 License File |*.LIC"
        ' Cancelling the dialog leaves an empty path, which skips all further work.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            NewLicenseFile = OpenFileDialog1.FileName
        Else
            NewLicenseFile = ""
        End If

        If NewLicenseFile = "" Then
            'Do nothing, the user cancelled the file dialog.
        Else
            ' Dir returns only the file name of an existing file, so the chosen file must be named
            ' exactly LicenseFileName to pass.
            If Dir(NewLicenseFile) <> LicenseFileName Then
                MsgBox("This is not a valid authorization file")
                ' The file dialog can change the process working directory, so it is set back to
                ' VIPDir before leaving.
                ChDir(VIPDir)
                Exit Sub
            End If

            ' A copy is made only when the file is not already at the target path, so the file is
            ' never copied onto itself.
            If NewLicenseFile <> FullLicenseFileName Then
                My.Computer.FileSystem.CopyFile(NewLicenseFile, FullLicenseFileName, FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
            End If

            AuthorizationFileFound = True
            ChDir(VIPDir)

            ' This call sets AuthorizationFlag and AuthorizationIssue, which are read right after
            ' it.
            RALBEVOAuthorizationCheck()

            If AuthorizationFlag = True Then
                'Let the user know they have a valid license key
                VIPSplitContainer.Text = "VIP-RALBEVO 18 Build " & BuildNameAndNumber & "   Licensed To " & Trim(ProductText(6))

                'Show license info. to user
                Dim licenseForm As New VIPLicense
                licenseForm.ShowDialog()

                Me.Close()
            Else
                ' An issue value not listed here produces no message.
                Select Case AuthorizationIssue
                    Case "NoLicenseFile"
                        MsgBox("License file Not found.")
                    Case "Expired"
                        MsgBox("License has expired.")
                    Case "Invalid"
                        MsgBox("Authorization file Is corrupted.")
                    Case "CPUID"
                        MsgBox("Single PC license CPU ID does Not match.")
                    Case "HDSerial"
                        MsgBox("Single PC license Hard Disk Serial No. does Not match.")
                End Select
            End If
        End If
        ' Keeps the normal path from falling into the error handler below.
        Exit Sub

L5:

        ChDir(VIPDir)

    End Sub

    ''' <summary>
    ''' Restores the main window's home heading colours before the form is released.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelHeadingHome.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelHeadingHome.ForeColor = Color.Yellow

        Me.Dispose()

    End Sub
End Class
