<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' This drives the program's windows from a test. Each test's steps run on a UI thread of their
''' own, as Mono's WinForms wants one at a time, and the modal windows that the program opens are
''' answered by clicking their buttons, as a player would.
''' </summary>
Friend Module Ui

    ''' <summary>
    ''' Shows a new Form1 on a UI thread of its own, runs the steps on it and rethrows there what
    ''' they threw.
    ''' </summary>
    Sub WithForm1(ByVal steps As Action(Of Form1))
        Dim failure As Exception = Nothing
        Dim thread As New Threading.Thread(Sub()
                                               Dim form As Form1 = Nothing
                                               Try
                                                   form = New Form1
                                                   form.Show()
                                                   Application.DoEvents()
                                                   steps(form)
                                               Catch ex As Exception
                                                   failure = ex
                                               Finally
                                                   If form IsNot Nothing Then form.Dispose()
                                                   ' The fonts that a round drops are freed here, while nothing
                                                   ' else draws: libgdiplus can crash when its finalizers run
                                                   ' beside a drawing UI thread.
                                                   GC.Collect()
                                                   GC.WaitForPendingFinalizers()
                                               End Try
                                           End Sub)
        thread.SetApartmentState(Threading.ApartmentState.STA)
        thread.Start()
        thread.Join()
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Runs the action and answers each modal window that it opens by clicking the button with the
    ''' next of the given texts; a window beyond them is closed. Returns what each window said: its
    ''' title, a line break, and its message or the texts of its controls.
    ''' </summary>
    Function Answering(ByVal action As Action, ByVal ParamArray buttons As String()) As List(Of String)
        Dim said As New List(Of String)
        Dim answered As Form = Nothing
        Using timer As New Timer With {.Interval = 100}
            AddHandler timer.Tick, Sub()
                                       For Each window As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                                           If window.Modal AndAlso window.Visible AndAlso _
                                               Not (window Is answered AndAlso window.DialogResult <> DialogResult.None) Then
                                               answered = window
                                               said.Add(window.Text & vbLf & Message(window))
                                               If said.Count > buttons.Length Then
                                                   window.Close()
                                               Else
                                                   Controls(window).OfType(Of Button)().First(Function(b) b.Text = buttons(said.Count - 1)).PerformClick()
                                               End If
                                           End If
                                       Next
                                   End Sub
            timer.Start()
            action()
        End Using
        Return said
    End Function

    ''' <summary>
    ''' Pumps the UI thread's messages, so that Timer1 ticks, until done holds or ten seconds pass.
    ''' </summary>
    Sub WaitFor(ByVal done As Func(Of Boolean))
        Dim deadline As DateTime = DateTime.Now.AddSeconds(10)
        Do Until done() OrElse DateTime.Now > deadline
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Assert.True(done())
    End Sub

    ''' <summary>
    ''' This is the path that Form1 gives a file beside the running executable.
    ''' </summary>
    Function Beside(ByVal name As String) As String
        Return Path.Combine(Path.GetDirectoryName(Application.ExecutablePath), name)
    End Function

    ''' <summary>
    ''' Runs the steps with the file beside the executable holding the given text, or missing when
    ''' it is Nothing, and puts back what was there before.
    ''' </summary>
    Sub WithFileBeside(ByVal name As String, ByVal text As String, ByVal steps As Action)
        Dim before As String = If(File.Exists(Beside(name)), File.ReadAllText(Beside(name)), Nothing)
        Try
            If text Is Nothing Then File.Delete(Beside(name)) Else File.WriteAllText(Beside(name), text)
            steps()
        Finally
            If before Is Nothing Then File.Delete(Beside(name)) Else File.WriteAllText(Beside(name), before)
        End Try
    End Sub

    ''' <summary>
    ''' Raises a control's or menu item's protected event method, such as OnMouseEnter, as the
    ''' framework does when the pointer moves.
    ''' </summary>
    Sub Raise(ByVal target As Object, ByVal method As String)
        target.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    Private Function Controls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) {c}.Concat(Controls(c)))
    End Function

    ' Mono's message box draws its text itself and keeps it in this field.
    Private Function Message(ByVal window As Form) As String
        Dim text As FieldInfo = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        If text IsNot Nothing Then Return CStr(text.GetValue(window))
        Return String.Join(vbLf, Controls(window).Select(Function(c) c.Text))
    End Function

End Module
