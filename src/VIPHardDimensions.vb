''' <summary>
''' A dialog for editing a module's hard length and width. Load fills both boxes from XYdim for the
''' current module, using column 1 for length and column 2 for width. Save checks each value against
''' tooSmall and copies the text into HardLength and HardWidth. Cancel only sets the cancelled flag,
''' and both buttons close the form.
''' </summary>
Public Class VIPHardDimensions
    Private FormLoading As Boolean = True

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        ' Val reads empty or non-numeric text as 0. Length is checked before width, so only the
        ' first failing message shows.
        If Val(textHardModuleLength.Text) < RALBEVOCore.tooSmall Then
            MsgBox("Unable to alter module : Invalid module length.")
            Exit Sub
        End If
        If Val(textHardModuleWidth.Text) < RALBEVOCore.tooSmall Then
            MsgBox("Unable to alter module : Invalid module width.")
            Exit Sub
        End If

        ' The text is stored as typed, not the number Val parsed from it.
        RALBEVOCore.HardLength = textHardModuleLength.Text
        RALBEVOCore.HardWidth = textHardModuleWidth.Text
        Me.Close()
    End Sub

    Private Sub ButtonCancel_Click(sender As Object, e As EventArgs) Handles ButtonCancel.Click
        RALBEVOCore.VIPHardDimensionsCancelled = True
        Me.Close()
    End Sub

    Private Sub VIPHardDimensions_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

    End Sub

    Private Sub VIPHardDimensions_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

    End Sub

    Private Sub VIPHardDimensions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        textHardModuleLength.Text = RALBEVOCore.XYdim(RALBEVOCore.idCurrentModuleMainForm, 1)
        textHardModuleWidth.Text = RALBEVOCore.XYdim(RALBEVOCore.idCurrentModuleMainForm, 2)
    End Sub

End Class
