''' <summary>
''' A dialog that loads BUSDefaults slots 1 to 5 into five text boxes and, on OK, writes them back.
''' Load fills global defaults first unless ResettingDefaults is set, then sets GeomInpType to 1. OK
''' checks every box before storing any value.
''' </summary>
Public Class VIPUnits

    Private Sub VIPUnits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' When ResettingDefaults is true the call is skipped, so the boxes show BUSDefaults as
        ' they already stand.
        If Not ResettingDefaults Then DefaultGlobalValues()

        ' "General Number" shows the value without thousands separators, e.g. 1234.5 as "1234.5".
        textLength.Text = Format(BUSDefaults(1), "General Number")
        textWidth.Text = Format(BUSDefaults(2), "General Number")
        textArea.Text = Format(BUSDefaults(3), "General Number")
        textMinAR.Text = Format(BUSDefaults(4), "General Number")
        textMaxAR.Text = Format(BUSDefaults(5), "General Number")

        GeomInpType = 1
    End Sub

    Private Sub buttonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonOK.Click

        ' CSng throws on blank or non-numeric text, so such a box is refused before any slot is
        ' overwritten.
        For Each box In {textLength, textWidth, textArea, textMinAR, textMaxAR}
            If Not IsNumeric(box.Text) Then
                MsgBox("Error:Enter a number in every box")
                box.Focus()
                Exit Sub
            End If
        Next
        ' These writes run only after all five boxes passed, so a refused entry leaves every slot
        ' unchanged.
        BUSDefaults(1) = CSng(textLength.Text)
        BUSDefaults(2) = CSng(textWidth.Text)
        BUSDefaults(3) = CSng(textArea.Text)
        BUSDefaults(4) = CSng(textMinAR.Text)
        BUSDefaults(5) = CSng(textMaxAR.Text)

        ' Reached only on success; after an error the form stays open with focus on the bad box.
        Close()
    End Sub
End Class
