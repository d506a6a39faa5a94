' Shared test support: starts the main window the way the program's start does, and answers
' the message boxes and dialogs (managed forms under Mono) that a handler opens.
Imports VIP18.My

Friend Module TestSupport

    Public ReadOnly Property Forms As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    ' Shows VIPSplitContainer once (its Load docks VIPMainForm and runs the licence check).
    Public Function StartMain() As VIPSplitContainer
        Dim main = Forms.VIPSplitContainer
        If Not main.Visible Then main.Show()
        ' The tests' folder stands for the program's folder, where the build puts the benchmarks.
        VIPDir = Path.GetDirectoryName(GetType(VIPSplitContainer).Assembly.Location)
        Application.DoEvents()
        Return main
    End Function

    ' A new, empty project, as the tool strip's New makes it (any save question answered No).
    Public Sub NewProject()
        StartMain()
        Answering(Sub() Forms.VIPSplitContainer.NewIconClicked(), Sub(f) Click(f, "No"))
        ProjectSaved = True
    End Sub

    ' Adds a module through the "+" button: hard (length x width) when area is 0, else soft.
    Public Sub AddModule(length As Single, width As Single, Optional area As Single = 0)
        BUSDefaults(6) = If(area = 0, 1, 2)
        BUSDefaults(1) = length : BUSDefaults(2) = width
        If area > 0 Then BUSDefaults(3) = area : BUSDefaults(4) = 0.5 : BUSDefaults(5) = 2
        Forms.VIPMainForm.ButtonCreate.PerformClick()
    End Sub

    ' A user's click on a grid cell: it becomes current and CellMouseClick is raised.
    Public Sub ClickCell(grid As DataGridView, col As Integer, row As Integer)
        grid.CurrentCell = grid(col, row)
        Dim m = GetType(DataGridView).GetMethod("OnCellMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        m.Invoke(grid, {New DataGridViewCellMouseEventArgs(col, row, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
    End Sub

    ' Runs action; each message box or common dialog that opens meanwhile is passed to answer
    ' (default: close it), and its text is kept in the returned list.
    Public Function Answering(action As Action, Optional answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If known.Contains(f) OrElse Not (f.Modal AndAlso f.Visible AndAlso f.IsHandleCreated) Then Continue For
                    known.Add(f)
                    seen.Add(TextOf(f))
                    If answer Is Nothing Then f.Close() Else answer(f)
                Next
            End Sub
        timer.Start()
        Try
            action()
        Finally
            timer.Stop()
        End Try
        Return seen
    End Function

    ' The text a dialog shows: a message box's message (Mono keeps it in a field), else its
    ' controls' texts.
    Function TextOf(f As Form) As String
        Dim fld = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If fld IsNot Nothing Then Return CStr(fld.GetValue(f))
        Return f.Text & " " & String.Join(" ", f.Controls.Cast(Of Control)().Select(Function(c) c.Text))
    End Function

    ' Clicks the button of a message box whose text is given ("&Yes", "OK", ...).
    Public Sub Click(f As Form, text As String)
        For Each b In f.Controls.OfType(Of Button)()
            If b.Text.Replace("&", "") = text Then b.PerformClick() : Return
        Next
        f.Close()
    End Sub

    ' Answers a file dialog (a managed form under Mono) with a path.
    Public Sub TypeFileName(f As Form, file As String)
        Dim all = New List(Of Control)
        Dim walk As Action(Of Control) = Sub(c)
                                             all.Add(c)
                                             For Each k As Control In c.Controls : walk(k) : Next
                                         End Sub
        walk(f)
        If Not all.OfType(Of ComboBox).Any() Then Click(f, "Yes") : Return
        all.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = file
        all.OfType(Of Button)().First(Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open").PerformClick()
    End Sub

    ' Raises a control's event the way the mouse does (method: "OnClick", "OnMouseDown", ...).
    Public Sub Raise(c As Control, method As String, e As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(c, {e})
    End Sub

    ' A mouse event (method: "OnMouseDown", "OnMouseMove", "OnMouseUp") on a form's picture at
    ' drawing coordinates x, y, mapped by the form's own drawing (its WelsalioDrawLine field).
    Public Sub MouseAt(f As Form, pic As PictureBox, drawing As String, method As String, x As Single, y As Single)
        Dim d = CType(f.GetType().GetField(drawing, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f), WelsalioDrawLine)
        Raise(pic, method, New MouseEventArgs(MouseButtons.Left, If(method = "OnMouseMove", 0, 1), CInt(d.PixelsX(x)), CInt(d.PixelsY(y)), 0))
    End Sub

    ' A user's click on a control (labels have no PerformClick).
    Public Sub ClickOn(c As Control)
        Raise(c, "OnClick", EventArgs.Empty)
    End Sub

    ' The screen of type T last opened in the main window's right panel, or Nothing.
    Public Function Embedded(Of T As Form)() As T
        Return Forms.VIPSplitContainer.SplitContainer1.Panel2.Controls.OfType(Of T)().LastOrDefault()
    End Function

End Module
