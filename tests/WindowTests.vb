''' <summary>
''' Form1's window jobs beside the round: the Help menu, the status bar hints and the exit.
''' </summary>
Public Class WindowTests

    <Fact>
    Public Sub VersionItem_ShowsDialog1Modally_WithTheAssemblyVersion_AndOkReturns()
        WithForm1(Sub(form)
                      ' The version item opens Dialog1 modally, titled バージョン情報; its label carries
                      ' the assembly version, so the test reads the expected version from Form1's
                      ' assembly, not from a fixed text.
                      Dim said As List(Of String) = Answering(AddressOf form.バージョン情報AToolStripMenuItem.PerformClick, "OK")
                      Assert.StartsWith("バージョン情報" & vbLf, said.Single())
                      Assert.Contains("バージョン " & GetType(Form1).Assembly.GetName().Version.ToString(), said.Single())
                      ' After OK no Dialog1 is left showing, and the main window stays up.
                      Assert.DoesNotContain(Application.OpenForms.OfType(Of Dialog1)(), Function(dialog) dialog.Visible)
                      Assert.True(form.Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ReadmeItem_WithoutReadme_ShowsItsNotice()
        WithFileBeside("Readme.txt", Nothing, Sub()
            WithForm1(Sub(form)
                          ' With no Readme.txt beside the executable, the item shows exactly one
                          ' notice and opens nothing else.
                          Dim said As List(Of String) = Answering(AddressOf form.Readmetxtを開くRToolStripMenuItem.PerformClick, "OK")
                          Assert.EndsWith(vbLf & "Readme.txtが見つかりません。", said.Single())
                      End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub MailAndHomePageItems_WhereTheShellFails_ShowTheErrorAndOkKeepsTheWindow()
        WithForm1(Sub(form)
                      ' Neither item's shell launch succeeds on the test host, so each shows one
                      ' error box titled エラー, and OK returns to the main window, which is still
                      ' open.
                      For Each item As ToolStripMenuItem In {form.作者にメールEToolStripMenuItem, form.作者のホームページHToolStripMenuItem}
                          Assert.StartsWith("エラー" & vbLf, Answering(AddressOf item.PerformClick, "OK").Single())
                          Assert.True(form.Visible)
                      Next
                  End Sub)
    End Sub

    <Fact>
    Public Sub StatusHints_EnteringWritesTheHint_LeavingClearsIt()
        WithForm1(Sub(form)
                      For Each hint As Object() In {New Object() {form.ヘルプHToolStripMenuItem, "CerebralPowerTrainingのヘルプを表示します。"}, _
                                                     New Object() {form.Button1, "正しい色を選ぶトレーニングを開始します。"}}
                          ' The protected mouse events are raised directly, as no pointer moves in
                          ' a test; entering writes the control's hint to the status bar and
                          ' leaving empties it, for a menu item and a button alike.
                          Raise(hint(0), "OnMouseEnter")
                          Assert.Equal(hint(1), form.ToolStripStatusLabel1.Text)
                          Raise(hint(0), "OnMouseLeave")
                          Assert.Equal("", form.ToolStripStatusLabel1.Text)
                      Next
                  End Sub)
    End Sub

    <Fact>
    Public Sub ExitButtonAndMenuItem_CloseTheWindow()
        ' Each way of exiting gets a fresh Form1, since the first click disposes the form it
        ' closes.
        For Each exitOf As Func(Of Form1, Object) In New Func(Of Form1, Object)() {Function(form) form.Button3, Function(form) form.終了XToolStripMenuItem}
            WithForm1(Sub(form)
                          exitOf(form).PerformClick()
                          ' A form shown with Show is disposed when it closes, so IsDisposed
                          ' proves that the exit really closed the window.
                          Assert.True(form.IsDisposed)
                      End Sub)
        Next
    End Sub

End Class
