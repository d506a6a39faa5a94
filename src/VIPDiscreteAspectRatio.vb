''' <summary>
''' VIPDiscreteAspectRatio
''' -- create, modify or replace discrete aspect ratio sets
''' -- discrete sets stored in RALBEVOCore array: "Discrete()"
''' </summary>
''' <remarks></remarks>
Public Class VIPDiscreteAspectRatio
    ' column (set) index
    Private colNumber As Single
    ' row (block aspect ratio) index
    Private rowNumber As Single
    Private colIndex As Integer
    Private ChangesOccurredInThisForm As Boolean = False
    Private FormLoading As Boolean = True
    ''' <summary>
    ''' ChangesOccurredInThisForm 
    ''' -- the event handler for a click to X is set to VIPDiscreteAspectRatio_FormClosing
    ''' -- if there is a change (ChangesOccurredInThisForm = true), ask if changes need to be saved
    ''' </summary>
    ''' <remarks>
    ''' Return Values for MsgBox:
    ''' 
    '''  OK      1   Button pressed was OK.
    '''  Cancel  2   Button pressed was Cancel.
    '''  Abort   3   Button pressed was Abort.
    '''  Retry   4   Button pressed was Retry.
    '''  Ignore  5   Button pressed was Ignore.
    '''  Yes     6   Button pressed was Yes.
    '''  No      7   Button pressed was No.
    ''' </remarks>
    Private Sub VIPDiscreteAspectRatio_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If ChangesOccurredInThisForm Then
            Dim msg, style, response As String

            msg = "Save changes to Discrete Aspect Ratio Sets?"    ' Define message.
            style = MsgBoxStyle.YesNoCancel   ' Define buttons.
            response = MsgBox(msg, style)    ' Display message.

            If response = vbYes Then    ' User chose Yes.
                VIPSplitContainer.ResetAllLabels()
                VIPSplitContainer.LabelHeadingHome.BackColor = Drawing.Color.BlueViolet
                VIPSplitContainer.LabelHeadingHome.ForeColor = Drawing.Color.Yellow
                FinalizeChanges()
            End If
            If response = vbNo Then
                VIPSplitContainer.ResetAllLabels()
                VIPSplitContainer.LabelHeadingHome.BackColor = Drawing.Color.BlueViolet
                VIPSplitContainer.LabelHeadingHome.ForeColor = Drawing.Color.Yellow
            End If

            ' Cancel keeps the form open and leaves the change flag set, so the question is asked
            ' again on the next close.
            If response = vbCancel Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        ChangesOccurredInThisForm = False

        Me.Dispose()
    End Sub
    Private Sub VIPDiscreteAspectRatio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' While FormLoading is true, the handlers skip setting ChangesOccurredInThisForm. Setting
        ' upDownSetID in LoadsDisplay then does not count as a user change.
        FormLoading = True

        buttonGenerate.Text = "Generate Set " & upDownSetID.Value

        LabelTip.Text = "1) Automatic Generation produces discrete aspect ratio sets with equally spaced values: specify the lowest value, " &
            " the highest value and the increment then click Generate button."
        LabelTip.Text = LabelTip.Text + Chr(10) + Chr(10) + "2)  If values in a set are not required to be equally spaced, input the values manually by typing in the " &
            "values for the desired set."
        LabelTip.Text = LabelTip.Text + Chr(10) + Chr(10) + "3)  Any set with less than two entries is considered ""Empty"" and is ignored and all sets after the first Empty set are also ignored."

        dataGridViewAspectRatio.Width = groupAspectRatioSets.Width - dataGridViewAspectRatio.Location.X - 15

        Me.Width = dataGridViewAspectRatio.Width + groupGenerationParameters.Width + 70
        Me.Height = GroupBoxTip.Location.Y + GroupBoxTip.Height + 50
        Me.Top = VIPSplitContainer.SplitContainer1.Panel1.Top + 50
        Me.Left = VIPSplitContainer.SplitContainer1.Panel1.Width + 5


        LabelTip.Width = groupGenerationParameters.Location.X + groupGenerationParameters.Width - 10
        GroupBoxTip.Width = LabelTip.Width + 10

        ' Columns are built only when the grid has none, so they are never added twice.
        If dataGridViewAspectRatio.Columns.Count = 0 Then
            LoadDiscreteARTable()
        End If

        SetColumnWidth()
        LoadsDisplay()
        FormLoading = False

        SetRowHeader()
    End Sub
    ''' <summary>
    ''' No columns or rows are created in VIPDiscreteAspectRatio.InitializeComponent()
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadDiscreteARTable()
        ' Grid columns are 0-based while the sets in RALBEVOCore are 1-based, so set N always sits
        ' in grid column N-1. This offset is used throughout the form.
        For colNumber = 1 To RALBEVOCore.ARGenInitialSets
            dataGridViewAspectRatio.Columns.Add(Str(colNumber), "Set " & Str(colNumber))
        Next colNumber
        For rowNumber = 1 To RALBEVOCore.ARGenInitialRows
            dataGridViewAspectRatio.Rows.Add()
        Next rowNumber
    End Sub
    Private Sub SetColumnWidth()
        For colIndex = 0 To RALBEVOCore.ARGenInitialSets - 1
            ' This width of 48 matches the width given to columns added in
            ' AspectRatioSetGenerator.
            dataGridViewAspectRatio.Columns.Item(colIndex).Width = 48
            dataGridViewAspectRatio.Columns.Item(colIndex).SortMode() = DataGridViewColumnSortMode.NotSortable
        Next colIndex
    End Sub
    Private Sub SetRowHeader()

        dataGridViewAspectRatio.SelectionMode = DataGridViewSelectionMode.CellSelect

        For rowNumber = 0 To RALBEVOCore.ARGenInitialRows - 1
            dataGridViewAspectRatio.Rows.Item(rowNumber).HeaderCell.Value = Str(rowNumber + 1)
        Next rowNumber
    End Sub
    Private Sub LoadsDisplay()
        upDownSetID.Value = 1
        ' Values that are zero or less are replaced in RALBEVOCore itself, not only in the text
        ' boxes.
        If RALBEVOCore.MinAspect <= 0 Then
            RALBEVOCore.MinAspect = RALBEVOCore.BUSDefaults(4)
        End If
        If RALBEVOCore.MaxAspect <= 0 Then
            RALBEVOCore.MaxAspect = RALBEVOCore.BUSDefaults(5)
        End If

        textMinimumValue.Text = Str(RALBEVOCore.MinAspect)
        textMaximumValue.Text = Str(RALBEVOCore.MaxAspect)
        ' The default increment is a third of the range passed through SNAPN. For example, 1 to 4
        ' gives 1 before snapping.
        Dim increment As Single = RALBEVOCore.SNAPN((RALBEVOCore.MaxAspect - RALBEVOCore.MinAspect) / 3, 0.1)
        textIncrement.Text = Str(increment)
        If RALBEVOCore.NDiscreteSets > 0 Then
            For RALBEVOCore.I = 1 To RALBEVOCore.NDiscreteSets
                Dim maxDAR As Integer = RALBEVOCore.NDiscI(RALBEVOCore.I)
                For RALBEVOCore.J = 1 To maxDAR
                    ' Values of 0.01 or less are left out of the grid, and FinalizeChanges then
                    ' treats those cells as empty.
                    If RALBEVOCore.Discrete(RALBEVOCore.I, RALBEVOCore.J) > 0.01 Then
                        dataGridViewAspectRatio.Item(RALBEVOCore.I - 1, RALBEVOCore.J - 1).Value =
                                        Val(RALBEVOCore.Discrete(RALBEVOCore.I, RALBEVOCore.J))
                    End If
                Next RALBEVOCore.J
            Next RALBEVOCore.I
        Else
            ' Any count of zero or less is stored as 0.
            RALBEVOCore.NDiscreteSets = 0
        End If
    End Sub
    ''' <summary>Returns False when a value is refused and no set is generated.</summary>
    Private Function AspectRatioSetGenerator() As Boolean
        Dim setID As Integer
        Dim lowValue As Single
        Dim highValue As Single
        Dim increment As Single
        Dim currentValue As Single
        Dim I As Integer, Index As Integer


        setID = Val(upDownSetID.Value)

        ' minimum value 
        lowValue = Val(textMinimumValue.Text)
        ' The lowest value and the increment must both exceed 0.01. The highest value must exceed
        ' the lowest.
        If lowValue <= 0.01 Then
            MsgBox("Invalid Minimum Value")
            Return False
        End If
        ' maximum value 
        highValue = Val(textMaximumValue.Text)
        If highValue <= lowValue Then
            MsgBox("Invalid Maximum Value")
            Return False
        End If
        '  increment
        increment = Val(textIncrement.Text)
        If increment <= 0.01 Then
            MsgBox("Invalid Increment")
            Return False
        End If

        ' Columns are added until setID has its own, so a set may lie several columns past the last.
        Do While setID > dataGridViewAspectRatio.Columns.Count
            dataGridViewAspectRatio.Columns.Add(Str(dataGridViewAspectRatio.Columns.Count),
                                                "Set " & (dataGridViewAspectRatio.Columns.Count + 1))
            dataGridViewAspectRatio.Columns.Item(dataGridViewAspectRatio.Columns.Count - 1).Width = 48
            dataGridViewAspectRatio.Columns.Item(dataGridViewAspectRatio.Columns.Count - 1).SortMode() = DataGridViewColumnSortMode.NotSortable
            SetRowHeader()
            RALBEVOCore.ARGenInitialSets = dataGridViewAspectRatio.Columns.Count
        Loop
        ' fill columns with values.
        ' Adjust values to snap it on to multiples of increments.
        I = 1
        currentValue = lowValue + (I - 1) * increment
        ' The loop stops one row short of ARGenInitialRows, so the last row stays free for the
        ' highest value. Index keeps the last row that was filled.
        Do While currentValue <= highValue And Not (I >= RALBEVOCore.ARGenInitialRows)
            ' add this value to the sequence
            dataGridViewAspectRatio.Item(setID - 1, I - 1).Value = Math.Round(currentValue, 3)
            Index = I
            I = I + 1
            currentValue = lowValue + (I - 1) * increment
            currentValue = RALBEVOCore.SNAPN(currentValue, increment)
        Loop

        ' Add highest value at end of the sequence, if there's room
        currentValue = lowValue + (Index - 1) * increment
        currentValue = RALBEVOCore.SNAPN(currentValue, increment)
        If currentValue < highValue And Not (Index >= RALBEVOCore.ARGenInitialRows) Then
            Index = Index + 1
            dataGridViewAspectRatio.Item(setID - 1, Index - 1).Value = Math.Round(highValue, 3)
        End If
        ' Cells below the new values are cleared, so a longer old set leaves nothing behind.
        For I = Index + 1 To RALBEVOCore.ARGenInitialRows
            dataGridViewAspectRatio.Item(setID - 1, I - 1).Value = Nothing
        Next I

        ' The current cell's editor still holds its text from before the fill; show the new value.
        dataGridViewAspectRatio.RefreshEdit()
        ' Generating a set beyond the current count raises NDiscreteSets to include it.
        If RALBEVOCore.NDiscreteSets < setID Then
            RALBEVOCore.NDiscreteSets = setID
        End If
        Return True
    End Function
    Private Sub upDownSetID_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles upDownSetID.ValueChanged
        ' This clamps the set ID to the range 1 to ARGenMaxSets. Other handlers that change the
        ' value rely on this clamp.
        If upDownSetID.Value < 1 Then
            upDownSetID.Value = 1
        End If
        If upDownSetID.Value > RALBEVOCore.ARGenMaxSets Then
            upDownSetID.Value = RALBEVOCore.ARGenMaxSets
        End If

        buttonGenerate.Text = "Generate Set " & upDownSetID.Value
        If FormLoading Then
            Exit Sub
        End If
        ChangesOccurredInThisForm = True
    End Sub
    Private Sub buttonGenerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonGenerate.Click
        If Not AspectRatioSetGenerator() Then Exit Sub
        ' This moves on to the next set, so repeated clicks fill consecutive columns. At
        ' ARGenMaxSets the clamp keeps the same set.
        upDownSetID.Value = upDownSetID.Value + 1
        buttonGenerate.Text = "Generate Set " & upDownSetID.Value
        If FormLoading Then
            Exit Sub
        End If
        ChangesOccurredInThisForm = True
    End Sub

    Private Sub FinalizeChanges()
        Dim Value As Single
        Dim currentNumberOfDiscreteSets As Integer = dataGridViewAspectRatio.Columns.Count
        Dim currentRows As Integer

        'keep this value for use in disabling variables
        RALBEVOCore.NDiscreteSets = currentNumberOfDiscreteSets

        ' Each set is packed upward. Blank cells, cells of zero or less and text that Val cannot
        ' read are skipped. For example, values in rows 1, 3 and 5 become Discrete(I,1) to
        ' Discrete(I,3), and NDiscI(I) becomes 3.
        For RALBEVOCore.I = 1 To currentNumberOfDiscreteSets
            RALBEVOCore.K = 0
            RALBEVOCore.NDiscI(RALBEVOCore.I) = 0
            currentRows = RALBEVOCore.ARGenInitialRows
            For RALBEVOCore.J = 1 To currentRows
                Value = Val(dataGridViewAspectRatio.Item(RALBEVOCore.I - 1, RALBEVOCore.J - 1).Value)
                If Value > 0.001 Then
                    RALBEVOCore.K = RALBEVOCore.K + 1
                    RALBEVOCore.Discrete(RALBEVOCore.I, RALBEVOCore.K) = Value
                    RALBEVOCore.NDiscI(RALBEVOCore.I) = RALBEVOCore.K
                End If
            Next RALBEVOCore.J
            ' The first set with fewer than two values ends the list. NDiscreteSets is cut to the
            ' sets before it, and any later sets are not saved.
            If RALBEVOCore.NDiscI(RALBEVOCore.I) < 2 Then
                RALBEVOCore.NDiscreteSets = RALBEVOCore.I - 1
                Me.Dispose()
                Exit Sub
            End If

        Next RALBEVOCore.I

        Me.Dispose()
    End Sub
    ''' <summary>
    ''' dataGridViewAspectRatio click event handler
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dataGridViewAspectRatio_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dataGridViewAspectRatio.CellClick
        ' set new value for next generate
        ' ColumnIndex + 1 is the set number, SetID
        If e.ColumnIndex + 1 <> upDownSetID.Value Then
            upDownSetID.Value = e.ColumnIndex + 1
            buttonGenerate.Text = "Generate Set " & upDownSetID.Value
        End If
        If FormLoading Then
            Exit Sub
        End If
        ' Any click after loading marks the form as changed, even if no value was edited.
        ChangesOccurredInThisForm = True
    End Sub

    ''' <summary>
    ''' dataGridViewAspectRatio cell validation event handler
    ''' Column = e.ColumnIndex (zero based)
    ''' Row = e.RowIndex (zero based)
    ''' value = dataGridViewAspectRatio.Item(e.ColumnIndex, e.RowIndex).Value 
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub dataGridViewAspectRatio_CellValidating(sender As Object,
                                                       e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) _
                                            Handles dataGridViewAspectRatio.CellValidating
        Dim cell As DataGridViewCell = dataGridViewAspectRatio.Item(e.ColumnIndex, e.RowIndex)
        Dim TB As Control = dataGridViewAspectRatio.EditingControl()
        If cell.IsInEditMode Then
            'Check if the number is valid
            If Not ValidateNumeric(TB.Text) Then
                TB.Text = ""
            End If
            If Val(TB.Text) <= 0D Then
                ' make entry invalid
                TB.Text = ""
            End If
        End If
        If FormLoading Then
            Exit Sub
        End If
        ' Every validation after loading marks the form as changed, including leaving a cell that
        ' was not edited.
        ChangesOccurredInThisForm = True
    End Sub
End Class
