''' <summary>
''' Fills a license details form on load by copying entries of ProductText, indices 0 through 10,
''' into labels. Most entries go straight to a label. Indices 4 and 5 (year, month) and 7, 8 and 9
''' (year, month, day) become readable expiry and issue dates through If chains, one branch per
''' month.
''' </summary>
Public Class VIPLicense

    Private Sub VIPLicense_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        LabelIDNumber.Text = ProductText(0)
        LabelVersionName.Text = ProductText(1)
        LabelTypeName.Text = ProductText(3)
        ' Val turns the month text into a number, and non-numeric text gives 0. If the month is
        ' outside 1 to 12, no branch runs and the expiry label keeps its earlier text. The expiry
        ' day is always 1. Str puts a space before a non-negative number, so year "2030" with
        ' month "3" gives "Mar. 1, 2030 ".
        If (Val(ProductText(5)) = 1) Then
            LabelExpiryDateValue.Text = "Jan. 1," + Str(Val(ProductText(4))) + " "
        ElseIf (Val(ProductText(5)) = 2) Then
            LabelExpiryDateValue.Text = "Feb. 1," + Str(Val(ProductText(4))) + " "
        ElseIf (Val(ProductText(5)) = 3) Then
            LabelExpiryDateValue.Text = "Mar. 1," + Str(Val(ProductText(4))) + " "
        ElseIf (Val(ProductText(5)) = 4) Then
            LabelExpiryDateValue.Text = "Apr. 1," + Str(Val(ProductText(4))) + " "
        ElseIf (Val(ProductText(5)) = 5) Then
            LabelExpiryDateValue.Text = "May 1," + Str(Val(ProductText(4))) + " "
        ElseIf (Val(ProductText(5)) = 6) Then
            LabelExpiryDateValue.Text = "Jun. 1," + Str(Val(ProductText(4))) + " "
        ElseIf (Val(ProductText(5)) = 7) Then
            LabelExpiryDateValue.Text = "Jul. 1," + Str(Val(ProductText(4))) + " "
        ElseIf (Val(ProductText(5)) = 8) Then
            LabelExpiryDateValue.Text = "Aug. 1," + Str(Val(ProductText(4))) + " "
        ElseIf (Val(ProductText(5)) = 9) Then
            LabelExpiryDateValue.Text = "Sep. 1," + Str(Val(ProductText(4))) + " "
        ElseIf (Val(ProductText(5)) = 10) Then
            LabelExpiryDateValue.Text = "Oct. 1," + Str(Val(ProductText(4))) + " "
        ElseIf (Val(ProductText(5)) = 11) Then
            LabelExpiryDateValue.Text = "Nov. 1," + Str(Val(ProductText(4))) + " "
        ElseIf (Val(ProductText(5)) = 12) Then
            LabelExpiryDateValue.Text = "Dec. 1," + Str(Val(ProductText(4))) + " "
        End If
        LabelLicenseeName.Text = ProductText(6)
        ' This is the fallback text: raw year, a space, month, then the trimmed day and a comma.
        ' The If chain below replaces it when the month is 1 to 12, so it must stay before that
        ' chain.
        LabelIssueDateValue.Text = ProductText(7) + " " + ProductText(8) + Trim(ProductText(9)) + "," ' Issue Date
        LabelBlocks.Text = ProductText(10)
        ' Both day and year go through Str, so each gets a leading space. Year "2024", month "6"
        ' and day "15" give "June  15, 2024 ", with two spaces after the month.
        If (Val(ProductText(8)) = 1) Then
            LabelIssueDateValue.Text = "Jan. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
        ElseIf (Val(ProductText(8)) = 2) Then
            LabelIssueDateValue.Text = "Feb. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
        ElseIf (Val(ProductText(8)) = 3) Then
            LabelIssueDateValue.Text = "Mar. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
        ElseIf (Val(ProductText(8)) = 4) Then
            LabelIssueDateValue.Text = "Apr. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
        ElseIf (Val(ProductText(8)) = 5) Then
            LabelIssueDateValue.Text = "May " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
        ElseIf (Val(ProductText(8)) = 6) Then
            LabelIssueDateValue.Text = "June " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
        ElseIf (Val(ProductText(8)) = 7) Then
            LabelIssueDateValue.Text = "July " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
        ElseIf (Val(ProductText(8)) = 8) Then
            LabelIssueDateValue.Text = "Aug. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
        ElseIf (Val(ProductText(8)) = 9) Then
            LabelIssueDateValue.Text = "Sep. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
        ElseIf (Val(ProductText(8)) = 10) Then
            LabelIssueDateValue.Text = "Oct. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
        ElseIf (Val(ProductText(8)) = 11) Then
            LabelIssueDateValue.Text = "Nov. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
        ElseIf (Val(ProductText(8)) = 12) Then
            LabelIssueDateValue.Text = "Dec. " + Str(Val(ProductText(9))) + "," + Str(Val(ProductText(7))) + " "
        End If
    End Sub
End Class
