' Shared test support: starts the main window the way the program's start does, and answers
' the message boxes and dialogs (managed forms under Mono) that a handler opens.
Imports VIP18.My

Public Module TestSupport

    Public ReadOnly Property Forms As MyProject.MyForms
        Get
            Return MyProject.Forms
        End Get
    End Property

    ' Shows VIPSplitContainer once (its Load docks VIPMainForm and runs the licence check).
    Public Function StartMain() As VIPSplitContainer
        Dim main = Forms.VIPSplitContainer
        If Not main.Visible Then main.Show()
        Application.DoEvents()
        Return main
    End Function

    ' Runs action; each message box or common dialog that opens meanwhile is passed to answer
    ' (default: close it), and its text is kept in the returned list.
    Public Function Answering(action As Action, Optional answer As Action(Of Form) = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim known As New HashSet(Of Form)(Application.OpenForms.Cast(Of Form)())
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If known.Contains(f) OrElse Not f.Modal Then Continue For
                    known.Add(f)
                    seen.Add(String.Join(" ", f.Controls.Cast(Control)().Select(Function(c) c.Text)) & " " & f.Text)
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

    ' Clicks the button of a message box whose text is given ("&Yes", "OK", ...).
    Public Sub Click(f As Form, text As String)
        For Each b In f.Controls.OfType(Of Button)()
            If b.Text.Replace("&", "") = text Then b.PerformClick() : Return
        Next
        f.Close()
    End Sub

End Module
