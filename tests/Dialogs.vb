Imports System.Reflection

' Forms share one X display, so the tests run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Clicks a form's button as a user does. Under Mono each file dialog and message box is a form in
' Application.OpenForms, so a timer answers them while the click runs: each file dialog with the next
' of the given paths (Nothing, or none left, presses Cancel), each message box by closing it.
Module Dialogs
    ' Returns what was shown, in order: a file dialog's title, or a message box's "caption: text".
    Function Click(form As Form, button As String, ParamArray paths() As String) As List(Of String)
        Dim seen As New List(Of String)
        Dim answers As New Queue(Of String)(paths)
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each shown In Application.OpenForms.Cast(Of Form)().Where(Function(o) o IsNot form AndAlso o.Visible).ToArray()
                    Dim fileName = shown.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                    If fileName Is Nothing Then
                        Dim text = shown.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(shown)
                        seen.Add(shown.Text & ": " & text)
                        shown.Close()
                    Else
                        seen.Add(shown.Text)
                        Dim answer = If(answers.Count > 0, answers.Dequeue(), Nothing)
                        If answer Is Nothing Then
                            shown.CancelButton.PerformClick()
                        Else
                            fileName.Text = answer
                            shown.AcceptButton.PerformClick()
                        End If
                    End If
                Next
            End Sub
        timer.Start()
        Try
            CType(form.Controls(button), Button).PerformClick()
        Finally
            timer.Dispose()
        End Try
        Return seen
    End Function

    ' Writes a file in a new folder of its own and returns its path.
    Function NewFile(name As String, Optional content As String = Nothing) As String
        Dim path = IO.Path.Combine(Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())).FullName, name)
        If content IsNot Nothing Then File.WriteAllText(path, content)
        Return path
    End Function
End Module
