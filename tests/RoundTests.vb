''' <summary>
''' A round through Form1: the start through Dialog3, the answers, the countdown with the score
''' history it writes, and the stop.
''' </summary>
Public Class RoundTests

    ''' <summary>
    ''' The words Label3 may show while a round runs; AssertRunning checks the shown word against
    ''' these four.
    ''' </summary>
    Private Shared ReadOnly Words As String() = {"あか", "あお", "きいろ", "みどり"}
    ''' <summary>
    ''' The inks Label3 may be drawn in; this order also fixes the indexes that Answers and the
    ''' answer tests use, so Red is 0 and Green is 3.
    ''' </summary>
    Private Shared ReadOnly Inks As Color() = {Color.Red, Color.Blue, Color.Yellow, Color.Green}

    ' The answer button and menu item of each ink colour, in the order of Inks.
    Private Shared Function Answers(ByVal form As Form1) As Object()()
        ' Each row holds the button first and the menu item second, so a test picks the kind of
        ' answer by the inner index: 0 for a button, 1 for a menu item.
        Return New Object()() { _
            New Object() {form.Button5, form.あかRToolStripMenuItem}, _
            New Object() {form.Button4, form.あおBToolStripMenuItem}, _
            New Object() {form.Button6, form.きいろYToolStripMenuItem}, _
            New Object() {form.Button7, form.みどりGToolStripMenuItem}}
    End Function

    ''' <summary>
    ''' Checks the whole running or idle state: the start controls are always the opposite of the
    ''' stop controls, the answer controls and Timer1, and an idle form shows the reset round.
    ''' </summary>
    Private Shared Sub AssertRunning(ByVal form As Form1, ByVal running As Boolean)
        Assert.Equal(Not running, form.Button1.Enabled)
        Assert.Equal(Not running, form.開始SToolStripMenuItem.Enabled)
        ' The stop button, the stop menu item and Timer1, plus the eight answer controls, 11 in
        ' all, are read late-bound, so Enabled is found at run time on each kind alike.
        For Each control As Object In New Object() {form.Button2, form.停止TToolStripMenuItem, form.Timer1}.Concat(Answers(form).SelectMany(Function(pair) pair))
            Assert.Equal(running, CBool(control.Enabled))
        Next
        If running Then
            Assert.Contains(form.Label3.Text, Words)
            Assert.Contains(form.Label3.ForeColor, Inks)
        Else
            ' Label8 holds the countdown and Label9 the score, so idle means a countdown of 30, a
            ' score of 0 and the word あか.
            Assert.Equal({"30", "0", "あか"}, {form.Label8.Text, form.Label9.Text, form.Label3.Text})
            Assert.Equal(Color.Black, form.Label3.ForeColor)
        End If
    End Sub

    ' What the player sees of the round, and whether Timer1 runs.
    Private Shared Function State(ByVal form As Form1) As String
        ' Joins each top-level control's Enabled, Text and ForeColor with the flags of Timer1 and
        ' the menu items, which sit outside form.Controls; equal strings before and after a step
        ' mean the step changed nothing that these show.
        Return String.Join(" ", form.Controls.Cast(Of Control)().Select(Function(c) c.Enabled & c.Text & c.ForeColor.ToString())) & _
            String.Join(" ", {form.Timer1.Enabled, form.開始SToolStripMenuItem.Enabled, form.停止TToolStripMenuItem.Enabled}.Concat(Answers(form).Select(Function(pair) CBool(pair(1).Enabled))))
    End Function

    Private Shared Sub Start(ByVal form As Form1)
        ' Assert.Single fails the start if anything other than the one rule dialog opens.
        Assert.Single(Answering(AddressOf form.Button1.PerformClick, "OK"))
        AssertRunning(form, True)
    End Sub

    ' Brings the countdown to its last tick by Label8's own text and lets Timer1 end the round.
    Private Shared Function EndRound(ByVal form As Form1, ByVal ParamArray buttons As String()) As List(Of String)
        ' With Label8 at 1 the next tick is the last one, so the rest of the countdown is skipped;
        ' the given texts answer the message boxes that open while Timer1 is awaited.
        form.Label8.Text = "1"
        Return Answering(Sub() WaitFor(Function() Not form.Timer1.Enabled), buttons)
    End Function

    <Fact>
    Public Sub StartButton_OkStartsARound_CancelLeavesTheFormAsItWas()
        WithForm1(Sub(form)
                      ' Cancel on the rule dialog, titled 開始 and naming the 30-second limit, must
                      ' leave every control, the timer and the menu items as they were.
                      Dim before As String = State(form)
                      Dim said As List(Of String) = Answering(AddressOf form.Button1.PerformClick, "キャンセル")
                      Assert.StartsWith("開始" & vbLf, said.Single())
                      Assert.Contains("30秒", said.Single())
                      Assert.Equal(before, State(form))
                      ' Starting afterwards shows that a cancel does not block the next start.
                      Start(form)
                  End Sub)
    End Sub

    <Fact>
    Public Sub StartMenuItem_OkStartsARound()
        WithForm1(Sub(form)
                      Assert.Single(Answering(AddressOf form.開始SToolStripMenuItem.PerformClick, "OK"))
                      AssertRunning(form, True)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Answer_OfTheInkAddsOne_AnyOtherTakesOneAway()
        WithForm1(Sub(form)
                      Start(form)
                      Dim ink As Integer = Array.IndexOf(Inks, form.Label3.ForeColor)
                      ' The menu item of the next ink is always wrong, as (ink + 1) Mod 4 wraps
                      ' Green, index 3, to Red, index 0; the score goes from 0 to -1.
                      Answers(form)((ink + 1) Mod 4)(1).PerformClick()
                      Assert.Equal("-1", form.Label9.Text)
                      AssertRunning(form, True)
                      ' The ink is read again, so the right answer matches what Label3 shows now;
                      ' -1 plus one gives 0.
                      ink = Array.IndexOf(Inks, form.Label3.ForeColor)
                      Answers(form)(ink)(0).PerformClick()
                      Assert.Equal("0", form.Label9.Text)
                      AssertRunning(form, True)
                  End Sub)
    End Sub

    <Fact>
    Public Sub Countdown_EndsTheRound_ShowsTheScore_AndAppendsItToTheHistory()
        WithFileBeside("DATE002.txt", "", Sub()
            WithForm1(Sub(form)
                          Start(form)
                          ' Waiting for 29 proves that Timer1 counts down by itself before the
                          ' round is cut short.
                          WaitFor(Function() form.Label8.Text = "29")
                          ' A right answer by button raises the score to 1, which the second
                          ' message box and the history entry must show.
                          Answers(form)(Array.IndexOf(Inks, form.Label3.ForeColor))(0).PerformClick()
                          Dim said As List(Of String) = EndRound(form, "OK", "OK")
                          Assert.Equal({"CerebralPowerTraining" & vbLf & "終了", "CerebralPowerTraining" & vbLf & "あなたの点数は1点です。"}, said)
                          AssertRunning(form, False)
                          Dim first As String = File.ReadAllText(Beside("DATE002.txt"))
                          ' The empty history gets a single entry: text starting without a space
                          ' and ending in the score, with no line break.
                          Assert.Matches("^\S[^\r\n]* 1点$", first)

                          Start(form)
                          Assert.Equal(2, EndRound(form, "OK", "OK").Count)
                          ' The second round has no answers, so it scores 0; its entry follows the
                          ' first after one CRLF, with none at the end, so the split gives exactly
                          ' two entries and leaves the first unchanged.
                          Dim entries As String() = File.ReadAllText(Beside("DATE002.txt")).Split({vbNewLine}, StringSplitOptions.None)
                          Assert.Equal(first, entries(0))
                          Assert.Matches("^\S[^\r\n]* 0点$", entries(1))
                          Assert.Equal(2, entries.Length)
                      End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub Countdown_WithoutAHistoryFile_ShowsTheErrorAndLeavesTheFormIdle()
        WithFileBeside("DATE002.txt", Nothing, Sub()
            WithForm1(Sub(form)
                          Start(form)
                          ' Without DATE002.txt the ending shows a third window, an error, after
                          ' the two score windows; the round is still reset, no history file is
                          ' made and Form1 stays open.
                          Dim said As List(Of String) = EndRound(form, "OK", "OK", "OK")
                          Assert.Equal(3, said.Count)
                          Assert.StartsWith("エラー" & vbLf, said(2))
                          AssertRunning(form, False)
                          Assert.False(File.Exists(Beside("DATE002.txt")))
                          Assert.True(form.Visible)
                      End Sub)
        End Sub)
    End Sub

    <Fact>
    Public Sub Stop_ButtonAndMenuItem_ResetTheRoundWithoutScoreOrHistory()
        WithFileBeside("DATE002.txt", "before", Sub()
            WithForm1(Sub(form)
                          ' Each stopper runs its own round, and the loop's second start shows
                          ' that a stopped round can start again.
                          For Each stopper As Object In New Object() {form.Button2, form.停止TToolStripMenuItem}
                              Start(form)
                              Answers(form)(Array.IndexOf(Inks, form.Label3.ForeColor))(0).PerformClick()
                              ' A score of 1 and a countdown of 12 make the reset visible, since
                              ' AssertRunning then wants 30 and 0 again.
                              form.Label8.Text = "12"
                              ' Stopping opens no modal window, unlike the end of a countdown.
                              Assert.Empty(Answering(AddressOf stopper.PerformClick))
                              AssertRunning(form, False)
                          Next
                          ' Neither stop wrote a score to the history file.
                          Assert.Equal("before", File.ReadAllText(Beside("DATE002.txt")))
                      End Sub)
        End Sub)
    End Sub

End Class
