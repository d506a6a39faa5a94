''' <summary>
''' Lets the user choose between no enclosure, stored as 0, and an enclosure value typed into a text
''' box, editing the shared RalbeVoEnclosure in RALBEVOCore. Load copies the shared value into the
''' radio buttons and text box. The radio handler keeps the text box enabled only for the enclosure
''' choice. Closing writes the value back, resets the VIPSplitContainer heading labels and disposes
''' the form.
''' </summary>
Public Class VIPEnclosure
    Public picturePositionX As Integer = 460
    Private sizeForm As Size
    Private buttonOn As Boolean = False
    Private FormLoading As Boolean = True

    Private Sub VIPEnclosure_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If RALBEVOCore.RalbeVoEnclosure = 0 Then
            radioNone.Checked = True
            textEnclosureAR.Text = ""
            textEnclosureAR.Enabled = False
        Else
            radioEnclosureAR.Checked = True
            ' Shown as Val reads it back on close (a decimal point in every culture).
            textEnclosureAR.Text = Trim(Str(RALBEVOCore.RalbeVoEnclosure))
        End If

        sizeForm.Height = 570
        sizeForm.Width = picturePositionX
        FormLoading = False
    End Sub

    Private Sub VIPEnclosure_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        If radioNone.Checked Then
            RALBEVOCore.RalbeVoEnclosure = 0.0
        End If

        If radioEnclosureAR.Checked Then
            ' Val turns text that is not numeric into 0, so "abc" is saved the same as choosing
            ' none.
            RALBEVOCore.RalbeVoEnclosure = Val(textEnclosureAR.Text)
        End If
        VIPSplitContainer.ResetAllLabels()
        VIPSplitContainer.LabelHeadingHome.BackColor = Color.BlueViolet
        VIPSplitContainer.LabelHeadingHome.ForeColor = Color.Yellow
        MyBase.Dispose()

    End Sub

    Private Sub radioNone_CheckedChanged(sender As Object, e As EventArgs) Handles radioNone.CheckedChanged
        ' Load sets radioNone.Checked, which raises this event; the flag stops the handler from
        ' acting on that initial setting.
        If FormLoading Then Exit Sub
        If radioNone.Checked Then
            textEnclosureAR.Text = ""
            textEnclosureAR.Enabled = False
        Else
            radioEnclosureAR.Checked = True
            ' This writes the shared value straight away, before closing: a stored 0 becomes 1.0,
            ' so the box shows "1" instead of "0".
            If RALBEVOCore.RalbeVoEnclosure <= 0 Then
                RALBEVOCore.RalbeVoEnclosure = 1.0
            End If
            textEnclosureAR.Enabled = True
            textEnclosureAR.Text = Trim(Str(RALBEVOCore.RalbeVoEnclosure))
        End If
    End Sub
End Class
