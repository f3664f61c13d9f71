Imports System.Reflection

''' <summary>
''' Runs an action whose handler opens modal message boxes or dialogs, and answers each new one in
''' turn from a timer on the UI thread. Returns what each answered box said; fails when a box opens
''' that has no answer left, when an answer fails or leaves its box open, or when an answer was
''' never needed.
''' </summary>
Friend Module Modal
    ReadOnly Property Yes As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Yes
    ReadOnly Property No As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.No
    ReadOnly Property OK As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.OK
    ReadOnly Property Cancel As Action(Of Form) = Sub(f) f.DialogResult = DialogResult.Cancel

    ''' <summary>Types a full path into a file dialog's name box and clicks Open.</summary>
    Function Pick(path As String) As Action(Of Form)
        Return Sub(f)
                   f.Controls.OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = path
                   f.Controls.OfType(Of Button)().First(Function(b) b.Text = "Open").PerformClick()
               End Sub
    End Function

    Function Answer(action As Action, ParamArray answers() As Action(Of Form)) As List(Of String)
        Dim before = Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible).ToList()
        Dim seen As New List(Of Form)(before)
        Dim said As New List(Of String)
        Dim failure As Exception = Nothing
        Dim clock = Stopwatch.StartNew()
        Using timer As New Timer With {.Interval = 50}
            AddHandler timer.Tick,
                Sub()
                    If clock.Elapsed.TotalSeconds > 20 Then
                        ' An answer left its box open: close what is left rather than hang.
                        failure = If(failure, New TimeoutException("A box stayed open: " & String.Join(", ", said)))
                        For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(o) o.Visible AndAlso Not before.Contains(o)).ToList()
                            f.DialogResult = DialogResult.Cancel
                        Next
                    End If
                    Dim box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso Not seen.Contains(f))
                    If box Is Nothing Then Return
                    seen.Add(box)
                    ' Mono's message box keeps its text in this field; other forms give their title.
                    said.Add(If(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)?.GetValue(box), box.Text))
                    Try
                        If said.Count > answers.Length Then Throw New Xunit.Sdk.XunitException("Unexpected box: " & said.Last())
                        answers(said.Count - 1)(box)
                    Catch ex As Exception
                        failure = If(failure, ex)
                        box.DialogResult = DialogResult.Cancel
                    End Try
                End Sub
            timer.Start()
            action()
        End Using
        If failure IsNot Nothing Then Throw failure
        Assert.Equal(answers.Length, said.Count)
        Return said
    End Function

    ''' <summary>Raises Click on a control that has no PerformClick, such as a text box.</summary>
    Sub ClickOn(control As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub

    ''' <summary>A new empty temp folder, ending in "/" as a drive root does.</summary>
    Function NewFolder() As String
        Dim folder = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName()) & "/"
        IO.Directory.CreateDirectory(folder)
        Return folder
    End Function
End Module
