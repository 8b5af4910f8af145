' Runs a timed colour-word training game: a large label shows one of four colour words in a random
' text colour, and the player earns a point for naming the text colour and loses one otherwise.
' Starting from the button or the menu asks a dialog for OK, then unlocks the answer controls and
' starts a timer that counts a label down. Every answer handler scores against the label's current
' ForeColor and then redraws the word and colour. The stop handlers and the timer's zero case
' restore the same idle layout, but only the timer's zero case shows the score and appends it to a
' text file beside the executable. Help-menu handlers open mail, a browser, the readme or a
' dialog, and MouseEnter/MouseLeave pairs put a hint in the status bar and clear it.
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Folder that holds the running executable; the readme and the score file are both located by
    ''' appending a backslash and a file name to it, so they must sit next to the program.
    ''' </summary>
    Dim Formdat As String = System.IO.Path.GetDirectoryName( _
Application.ExecutablePath)
    ''' <summary>
    ''' Hands a mailto address to Process.Start so the shell opens the default mail program; if no
    ''' handler is registered the call throws and the shared error box below is shown.
    ''' </summary>
    Private Sub 作者にメールEToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 作者にメールEToolStripMenuItem.Click
        ' Every handler in this form uses the same recovery pattern: the exception message is
        ' shown with OK and Cancel, OK leaves the form running as it was, and Cancel closes the
        ' form and then calls Application.Exit.
        Try
            '　既定のメール作成ソフトを起動する
            Process.Start("mailto:author@mail.example")
        Catch ex As Exception
            'エラーメッセージを表示する
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
            "エラー", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Same pattern as the mail item, but the shell opens the address in the default browser.
    ''' </summary>
    Private Sub 作者のホームページHToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 作者のホームページHToolStripMenuItem.Click
        Try
            '　既定のブラウザを起動する
            Process.Start("http://www.homepage.example/")
        Catch ex As Exception
            'エラーメッセージを表示する
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
            "エラー", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Opens the readme that ships beside the executable with whatever program the shell associates
    ''' with .txt files.
    ''' </summary>
    Private Sub Readmetxtを開くRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Readmetxtを開くRToolStripMenuItem.Click
        Try
            ' Checked first so a missing readme gives a plain notice instead of the exception
            ' Process.Start would raise for a file that does not exist.
            Dim exists As Boolean = File.Exists(Formdat & "\Readme.txt")

            If exists Then
                ' Process.Start on a document path does not run it; the shell picks the associated
                ' viewer, so this returns as soon as the viewer is launched.
                Process.Start(Formdat & "\Readme.txt")
            Else
                ' Only an informational box; the form state is untouched and no error path runs.
                MsgBox("Readme.txtが見つかりません。")
            End If
        Catch ex As Exception
            ' Reached for failures other than a missing file, such as the shell being unable to
            ' find a program for the file type.
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
    "エラー", _
    MessageBoxButtons.OKCancel, _
    MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows the version dialog modally, so this form takes no input until that dialog closes.
    ''' </summary>
    Private Sub バージョン情報AToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報AToolStripMenuItem.Click
        Try
            ' Any result from the dialog is ignored; only an exception while showing it leads to
            ' the error box.
            Dialog1.ShowDialog()

        Catch ex As Exception
            'エラーメッセージを表示する
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
            "エラー", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Each MouseEnter handler in this group writes a hint into the status strip and its matching
    ''' MouseLeave handler clears it, so the bar is empty whenever the pointer is on none of these
    ''' items.
    ''' </summary>
    Private Sub ヘルプHToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ヘルプHToolStripMenuItem.MouseEnter
        ToolStripStatusLabel1.Text = "CerebralPowerTrainingのヘルプを表示します。"
    End Sub

    ''' <summary>
    ''' Clearing on leave stops the hint from staying visible after the pointer moves onto an item
    ''' that has no handler of its own.
    ''' </summary>
    Private Sub ヘルプHToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ヘルプHToolStripMenuItem.MouseLeave
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub 作者にメールEToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 作者にメールEToolStripMenuItem.MouseEnter
        ToolStripStatusLabel1.Text = "CerebralPowerTrainingの作者（山田太郎）にメールをします。"
    End Sub

    Private Sub 作者にメールEToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 作者にメールEToolStripMenuItem.MouseLeave
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub 作者のホームページHToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 作者のホームページHToolStripMenuItem.MouseEnter
        ToolStripStatusLabel1.Text = "CerebralPowerTrainingの作者（山田太郎）のホームページを開きます。"
    End Sub

    Private Sub 作者のホームページHToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 作者のホームページHToolStripMenuItem.MouseLeave
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub Readmetxtを開くRToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Readmetxtを開くRToolStripMenuItem.MouseEnter
        ToolStripStatusLabel1.Text = "CerebralPowerTrainingの情報を表示します。"
    End Sub

    Private Sub Readmetxtを開くRToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Readmetxtを開くRToolStripMenuItem.MouseLeave
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub バージョン情報AToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles バージョン情報AToolStripMenuItem.MouseEnter
        ToolStripStatusLabel1.Text = "CerebralPowerTrainingのバージョン情報を表示します。"
    End Sub

    Private Sub バージョン情報AToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles バージョン情報AToolStripMenuItem.MouseLeave
        ToolStripStatusLabel1.Text = ""
    End Sub

    ''' <summary>
    ''' Handles both the button and the exit menu item; closing the main form ends a standard
    ''' Windows Forms application, and no score is saved on this path.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, 終了XToolStripMenuItem.Click
        '閉じる
        Me.Close()
    End Sub

    Private Sub Button3_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.MouseLeave
        ToolStripStatusLabel1.Text = ""
    End Sub

    ''' <summary>
    ''' The button and the exit menu item show the same hint text, so a change to one should be
    ''' copied to the other.
    ''' </summary>
    Private Sub Button3_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button3.MouseEnter
        ToolStripStatusLabel1.Text = "正しい色を選ぶトレーニングを終了します。"
    End Sub

    Private Sub 終了XToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 終了XToolStripMenuItem.MouseEnter
        ToolStripStatusLabel1.Text = "正しい色を選ぶトレーニングを終了します。"
    End Sub

    Private Sub 終了XToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 終了XToolStripMenuItem.MouseLeave
        ToolStripStatusLabel1.Text = ""
    End Sub

    ''' <summary>
    ''' The start button and the start menu item share this hint, matching the fact that their click
    ''' handlers do the same work.
    ''' </summary>
    Private Sub Button1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseEnter
        ToolStripStatusLabel1.Text = "正しい色を選ぶトレーニングを開始します。"
    End Sub

    Private Sub Button1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.MouseLeave
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub 開始SToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 開始SToolStripMenuItem.MouseEnter
        ToolStripStatusLabel1.Text = "正しい色を選ぶトレーニングを開始します。"
    End Sub

    Private Sub 開始SToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 開始SToolStripMenuItem.MouseLeave
        ToolStripStatusLabel1.Text = ""
    End Sub

    ''' <summary>
    ''' The stop button and the stop menu item share this hint; their click handlers reset the game
    ''' identically.
    ''' </summary>
    Private Sub Button2_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.MouseEnter
        ToolStripStatusLabel1.Text = "正しい色を選ぶトレーニングを停止します。"
    End Sub

    Private Sub Button2_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button2.MouseLeave
        ToolStripStatusLabel1.Text = ""
    End Sub

    Private Sub 停止TToolStripMenuItem_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles 停止TToolStripMenuItem.MouseEnter
        ToolStripStatusLabel1.Text = "正しい色を選ぶトレーニングを停止します。"
    End Sub

    Private Sub 停止TToolStripMenuItem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles 停止TToolStripMenuItem.MouseLeave
        ToolStripStatusLabel1.Text = ""
    End Sub

    ''' <summary>
    ''' Starts a round: the confirmation dialog must return OK, then play controls are unlocked, the
    ''' countdown timer starts, and the first word and colour are drawn.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try

            ' ShowDialog blocks until the dialog closes; its DialogResult is then read back from
            ' the dialog object, so any button other than OK leaves every control as it was.
            Dialog3.ShowDialog()
            Dim result As DialogResult = Dialog3.DialogResult
            'OK
            If result = Windows.Forms.DialogResult.OK Then
                ' The enable flags flip as a set: start goes off and stop plus the four answer
                ' buttons go on, which keeps a second start from running while the timer is live.
                Button1.Enabled = False
                Button2.Enabled = True
                Button4.Enabled = True
                Button5.Enabled = True
                Button6.Enabled = True
                Button7.Enabled = True
                ' The display, countdown and score labels are enabled here but their text is not
                ' reset, so the round begins from the "30" and "0" written by the stop and timeout
                ' paths.
                Label3.Enabled = True
                Label6.Enabled = True
                Label7.Enabled = True
                Label8.Enabled = True
                Label9.Enabled = True

                開始SToolStripMenuItem.Enabled = False
                停止TToolStripMenuItem.Enabled = True

                あおBToolStripMenuItem.Enabled = True
                あかRToolStripMenuItem.Enabled = True
                きいろYToolStripMenuItem.Enabled = True
                みどりGToolStripMenuItem.Enabled = True

                ' From here each Tick takes one off the countdown label until it reaches zero.
                Timer1.Enabled = True


                ' One Random seeded from the clock supplies two draws in a row, the first for the
                ' text colour and the second for the word.
                Dim R As New Random
                ' Next(0, 4) returns 0 to 3; the upper bound is exclusive, so each of the four
                ' colour branches can be hit and none falls through.
                Dim colorIndex As Integer = R.Next(0, 4)
                ' The colour order is red, green, yellow, blue, which differs from the word order
                ' below, so equal indexes do not mean the word matches its colour: indexes 1 and 1
                ' show "あお" drawn in green.
                If colorIndex = 0 Then
                    Label3.ForeColor = Color.Red
                End If
                If colorIndex = 1 Then
                    Label3.ForeColor = Color.Green
                End If
                If colorIndex = 2 Then
                    Label3.ForeColor = Color.Yellow
                End If
                If colorIndex = 3 Then
                    Label3.ForeColor = Color.Blue
                End If

                ' The word is drawn independently of the colour, so the label can name one colour
                ' while painted in another, and scoring looks only at the paint.
                Dim wordIndex As Integer = R.Next(0, 4)
                ' The two-character words are set at 72 points and the three-character words at
                ' 48; a new Font object is built on each draw.
                If wordIndex = 0 Then
                    Label3.Text = "あか"
                    Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
                End If
                If wordIndex = 1 Then
                    Label3.Text = "あお"
                    Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
                End If
                If wordIndex = 2 Then
                    Label3.Text = "きいろ"
                    Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
                End If
                If wordIndex = 3 Then
                    Label3.Text = "みどり"
                    Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
                End If
            End If
        Catch ex As Exception
            'エラーメッセージを表示する
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
            "エラー", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Counts the round down one step per Tick and, on reaching zero, ends the round, reports the
    ''' score and appends it to the score file.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Try
            ' The label text is itself the counter: it is parsed with CDbl, one is subtracted, and
            ' the Double is converted back to text, so "30" becomes "29".
            Label8.Text = CDbl(Label8.Text) - 1
            ' The check runs after the decrement, so starting from "30" the round ends on the
            ' thirtieth Tick.
            If CDbl(Label8.Text) = 0 Then

                Dim Seikai As String
                ' The score must be copied out here, before the reset below writes "0" into the
                ' score label, or the message and the file would both record zero.
                Seikai = Label9.Text

                ' Puts every control back in the idle layout that the stop handlers also produce:
                ' start on, stop and answers off, labels disabled.
                Button1.Enabled = True
                Button2.Enabled = False
                Button4.Enabled = False
                Button5.Enabled = False
                Button6.Enabled = False
                Button7.Enabled = False
                Label3.Enabled = False
                Label3.ForeColor = Color.Black
                ' Restores the resting display of "あか" in black at 72 points, so the idle screen
                ' looks the same no matter which word was last drawn.
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
                Label3.Text = "あか"
                Label6.Enabled = False

                あおBToolStripMenuItem.Enabled = False
                あかRToolStripMenuItem.Enabled = False
                きいろYToolStripMenuItem.Enabled = False
                みどりGToolStripMenuItem.Enabled = False

                Label7.Enabled = False
                Label8.Enabled = False
                Label9.Enabled = False
                Label3.ForeColor = Color.Black
                開始SToolStripMenuItem.Enabled = True
                停止TToolStripMenuItem.Enabled = False
                ' Stopping the timer before the message boxes matters because the boxes are modal;
                ' with the timer still enabled, Ticks could keep arriving while the boxes are
                ' open.
                Timer1.Enabled = False
                ' Resetting the countdown and score text here is what lets the next start run
                ' without resetting them itself.
                Label8.Text = "30"
                Label9.Text = "0"
                ' Two separate modal boxes: first the end notice, then the score built from the
                ' copied value, for example "あなたの点数は7点です。".
                MessageBox.Show("終了", "CerebralPowerTraining", MessageBoxButtons.OK, MessageBoxIcon.Information)
                MessageBox.Show("あなたの点数は" & Seikai & "点です。", "CerebralPowerTraining", MessageBoxButtons.OK, MessageBoxIcon.Information)

                ' Reads the whole score file to learn whether it already has entries; if the file
                ' is missing this throws, the error box appears, and that round's score is not
                ' written.
                Dim line1 As String = My.Computer.FileSystem.ReadAllText( _
        Formdat & "\DATE002.txt")

                ' An empty file gets its first entry with no leading line break, so the file never
                ' starts with a blank line.
                If line1 = "" Then
                    ' The False argument overwrites, which for an empty file has the same result
                    ' as appending; each entry is the local date-time text, a space, the score and
                    ' "点".
                    My.Computer.FileSystem.WriteAllText( _
   Formdat & "\DATE002.txt", DateTime.Now.ToString & " " & Seikai & "点", False)
                Else
                    ' For a file that already has text, the True argument appends and the leading
                    ' vbNewLine puts this entry on its own line, for example a second entry
                    ' reading "<date-time> 5点".
                    My.Computer.FileSystem.WriteAllText( _
   Formdat & "\DATE002.txt", vbNewLine & DateTime.Now.ToString & " " & Seikai & "点", True)
                End If

            End If

        Catch ex As Exception
            ' By this point the controls are already reset and the score shown, so choosing OK
            ' only loses the file record for this round.
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
    "エラー", _
    MessageBoxButtons.OKCancel, _
    MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Stops a round early: it produces the same idle state as the timer's zero case but shows no
    ''' score and writes nothing to the score file.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button1.Enabled = True
        Button2.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False
        Button6.Enabled = False
        あおBToolStripMenuItem.Enabled = False
        あかRToolStripMenuItem.Enabled = False
        きいろYToolStripMenuItem.Enabled = False
        みどりGToolStripMenuItem.Enabled = False
        Button7.Enabled = False
        Label3.Enabled = False
        Label3.ForeColor = Color.Black
        Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
        Label3.Text = "あか"
        Label6.Enabled = False
        Label7.Enabled = False
        Label8.Enabled = False
        Label9.Enabled = False
        開始SToolStripMenuItem.Enabled = True
        停止TToolStripMenuItem.Enabled = False
        ' Disabling the timer here keeps a pending Tick from decrementing the reset countdown or
        ' ending a round that is already over.
        Timer1.Enabled = False
        ' These resets keep the timeout path's rule that the next start finds "30" and "0" in the
        ' labels.
        Label8.Text = "30"
        Label9.Text = "0"

    End Sub

    ''' <summary>
    ''' Blue answer: scores against the current text colour, then draws the next colour and word;
    ''' the blue menu item runs the same steps.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' The test compares ForeColor with the Color value the draw assigned, so the word
            ' shown plays no part: "あか" painted blue counts as correct here.
            If Label3.ForeColor = Color.Blue Then
                ' The score is parsed from and written back to the label text, so "4" becomes "5";
                ' the label is the only place the score is kept.
                Label9.Text = CDbl(Label9.Text) + 1
            Else
                ' A wrong answer subtracts one without a floor, so the score can go below zero,
                ' for example "0" becoming "-1".
                Label9.Text = CDbl(Label9.Text) - 1
            End If
            ' A new Random is created and seeded from the clock on every pick, so the colour and
            ' the word come from two consecutive draws of one sequence.
            Dim R As New Random
            ' The new colour can equal the old one, so the display may not visibly change after an
            ' answer even though a fresh pair was drawn.
            Dim colorIndex As Integer = R.Next(0, 4)
            If colorIndex = 0 Then
                Label3.ForeColor = Color.Red
            End If
            If colorIndex = 1 Then
                Label3.ForeColor = Color.Green
            End If
            If colorIndex = 2 Then
                Label3.ForeColor = Color.Yellow
            End If
            If colorIndex = 3 Then
                Label3.ForeColor = Color.Blue
            End If

            ' The second draw from the same Random gives the word, with the same 72-point and
            ' 48-point sizes as the start handlers.
            Dim wordIndex As Integer = R.Next(0, 4)
            If wordIndex = 0 Then
                Label3.Text = "あか"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 1 Then
                Label3.Text = "あお"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 2 Then
                Label3.Text = "きいろ"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 3 Then
                Label3.Text = "みどり"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
        Catch ex As Exception
            'エラーメッセージを表示する
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
            "エラー", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Red answer: identical to the blue handler except that a point is given only when the current
    ''' text colour is Color.Red; the red menu item mirrors it.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Try
            ' For example the label shows "みどり" in red: this button adds one, while the blue,
            ' yellow and green answers each subtract one.
            If Label3.ForeColor = Color.Red Then
                Label9.Text = CDbl(Label9.Text) + 1
            Else
                Label9.Text = CDbl(Label9.Text) - 1
            End If
            Dim R As New Random
            Dim colorIndex As Integer = R.Next(0, 4)
            If colorIndex = 0 Then
                Label3.ForeColor = Color.Red
            End If
            If colorIndex = 1 Then
                Label3.ForeColor = Color.Green
            End If
            If colorIndex = 2 Then
                Label3.ForeColor = Color.Yellow
            End If
            If colorIndex = 3 Then
                Label3.ForeColor = Color.Blue
            End If

            Dim wordIndex As Integer = R.Next(0, 4)
            If wordIndex = 0 Then
                Label3.Text = "あか"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 1 Then
                Label3.Text = "あお"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 2 Then
                Label3.Text = "きいろ"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 3 Then
                Label3.Text = "みどり"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
        Catch ex As Exception
            'エラーメッセージを表示する
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
            "エラー", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Yellow answer: gives a point only when the text is painted Color.Yellow, then redraws; the
    ''' yellow menu item does the same.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Try
            If Label3.ForeColor = Color.Yellow Then
                Label9.Text = CDbl(Label9.Text) + 1
            Else
                Label9.Text = CDbl(Label9.Text) - 1
            End If
            Dim R As New Random
            Dim colorIndex As Integer = R.Next(0, 4)
            If colorIndex = 0 Then
                Label3.ForeColor = Color.Red
            End If
            If colorIndex = 1 Then
                Label3.ForeColor = Color.Green
            End If
            If colorIndex = 2 Then
                Label3.ForeColor = Color.Yellow
            End If
            If colorIndex = 3 Then
                Label3.ForeColor = Color.Blue
            End If

            Dim wordIndex As Integer = R.Next(0, 4)
            If wordIndex = 0 Then
                Label3.Text = "あか"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 1 Then
                Label3.Text = "あお"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 2 Then
                Label3.Text = "きいろ"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 3 Then
                Label3.Text = "みどり"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
        Catch ex As Exception
            'エラーメッセージを表示する
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
            "エラー", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Green answer: gives a point only when the text is painted Color.Green, then redraws; the
    ''' green menu item does the same.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        Try
            If Label3.ForeColor = Color.Green Then
                Label9.Text = CDbl(Label9.Text) + 1
            Else
                Label9.Text = CDbl(Label9.Text) - 1
            End If
            Dim R As New Random
            Dim colorIndex As Integer = R.Next(0, 4)
            If colorIndex = 0 Then
                Label3.ForeColor = Color.Red
            End If
            If colorIndex = 1 Then
                Label3.ForeColor = Color.Green
            End If
            If colorIndex = 2 Then
                Label3.ForeColor = Color.Yellow
            End If
            If colorIndex = 3 Then
                Label3.ForeColor = Color.Blue
            End If

            Dim wordIndex As Integer = R.Next(0, 4)
            If wordIndex = 0 Then
                Label3.Text = "あか"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 1 Then
                Label3.Text = "あお"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 2 Then
                Label3.Text = "きいろ"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 3 Then
                Label3.Text = "みどり"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
        Catch ex As Exception
            'エラーメッセージを表示する
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
            "エラー", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Menu version of the stop button with the same resets in a slightly different order; like the
    ''' button it saves no score.
    ''' </summary>
    Private Sub 停止TToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 停止TToolStripMenuItem.Click
        Button1.Enabled = True
        Button2.Enabled = False
        Button4.Enabled = False
        Button5.Enabled = False
        Button6.Enabled = False
        Button7.Enabled = False
        あおBToolStripMenuItem.Enabled = False
        あかRToolStripMenuItem.Enabled = False
        きいろYToolStripMenuItem.Enabled = False
        みどりGToolStripMenuItem.Enabled = False

        Label3.Enabled = False
        Label3.ForeColor = Color.Black
        Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
        Label3.Text = "あか"
        Label6.Enabled = False
        Label7.Enabled = False
        Label8.Enabled = False
        Label9.Enabled = False
        開始SToolStripMenuItem.Enabled = True
        停止TToolStripMenuItem.Enabled = False
        ' Turning the timer off is what ends the round here, since only a running timer ever
        ' reaches the zero case that saves a score.
        Timer1.Enabled = False
        Label8.Text = "30"
        Label9.Text = "0"
    End Sub

    ''' <summary>
    ''' Menu counterpart of the blue answer button; it is only enabled while a round runs, so it
    ''' cannot change the score while idle.
    ''' </summary>
    Private Sub あおBToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles あおBToolStripMenuItem.Click
        Try
            If Label3.ForeColor = Color.Blue Then
                Label9.Text = CDbl(Label9.Text) + 1
            Else
                Label9.Text = CDbl(Label9.Text) - 1
            End If
            Dim R As New Random
            Dim colorIndex As Integer = R.Next(0, 4)
            If colorIndex = 0 Then
                Label3.ForeColor = Color.Red
            End If
            If colorIndex = 1 Then
                Label3.ForeColor = Color.Green
            End If
            If colorIndex = 2 Then
                Label3.ForeColor = Color.Yellow
            End If
            If colorIndex = 3 Then
                Label3.ForeColor = Color.Blue
            End If

            Dim wordIndex As Integer = R.Next(0, 4)
            If wordIndex = 0 Then
                Label3.Text = "あか"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 1 Then
                Label3.Text = "あお"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 2 Then
                Label3.Text = "きいろ"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 3 Then
                Label3.Text = "みどり"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
        Catch ex As Exception
            'エラーメッセージを表示する
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
            "エラー", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Menu counterpart of the red answer button; scoring and redraw match that button's handler.
    ''' </summary>
    Private Sub あかRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles あかRToolStripMenuItem.Click
        Try
            If Label3.ForeColor = Color.Red Then
                Label9.Text = CDbl(Label9.Text) + 1
            Else
                Label9.Text = CDbl(Label9.Text) - 1
            End If
            Dim R As New Random
            Dim colorIndex As Integer = R.Next(0, 4)
            If colorIndex = 0 Then
                Label3.ForeColor = Color.Red
            End If
            If colorIndex = 1 Then
                Label3.ForeColor = Color.Green
            End If
            If colorIndex = 2 Then
                Label3.ForeColor = Color.Yellow
            End If
            If colorIndex = 3 Then
                Label3.ForeColor = Color.Blue
            End If

            Dim wordIndex As Integer = R.Next(0, 4)
            If wordIndex = 0 Then
                Label3.Text = "あか"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 1 Then
                Label3.Text = "あお"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 2 Then
                Label3.Text = "きいろ"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 3 Then
                Label3.Text = "みどり"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
        Catch ex As Exception
            'エラーメッセージを表示する
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
            "エラー", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Menu counterpart of the yellow answer button; scoring and redraw match that button's
    ''' handler.
    ''' </summary>
    Private Sub きいろYToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles きいろYToolStripMenuItem.Click
        Try
            If Label3.ForeColor = Color.Yellow Then
                Label9.Text = CDbl(Label9.Text) + 1
            Else
                Label9.Text = CDbl(Label9.Text) - 1
            End If
            Dim R As New Random
            Dim colorIndex As Integer = R.Next(0, 4)
            If colorIndex = 0 Then
                Label3.ForeColor = Color.Red
            End If
            If colorIndex = 1 Then
                Label3.ForeColor = Color.Green
            End If
            If colorIndex = 2 Then
                Label3.ForeColor = Color.Yellow
            End If
            If colorIndex = 3 Then
                Label3.ForeColor = Color.Blue
            End If

            Dim wordIndex As Integer = R.Next(0, 4)
            If wordIndex = 0 Then
                Label3.Text = "あか"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 1 Then
                Label3.Text = "あお"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 2 Then
                Label3.Text = "きいろ"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 3 Then
                Label3.Text = "みどり"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
        Catch ex As Exception
            'エラーメッセージを表示する
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
            "エラー", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Menu counterpart of the green answer button; scoring and redraw match that button's handler.
    ''' </summary>
    Private Sub みどりGToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles みどりGToolStripMenuItem.Click
        Try
            If Label3.ForeColor = Color.Green Then
                Label9.Text = CDbl(Label9.Text) + 1
            Else
                Label9.Text = CDbl(Label9.Text) - 1
            End If
            Dim R As New Random
            Dim colorIndex As Integer = R.Next(0, 4)
            If colorIndex = 0 Then
                Label3.ForeColor = Color.Red
            End If
            If colorIndex = 1 Then
                Label3.ForeColor = Color.Green
            End If
            If colorIndex = 2 Then
                Label3.ForeColor = Color.Yellow
            End If
            If colorIndex = 3 Then
                Label3.ForeColor = Color.Blue
            End If

            Dim wordIndex As Integer = R.Next(0, 4)
            If wordIndex = 0 Then
                Label3.Text = "あか"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 1 Then
                Label3.Text = "あお"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 2 Then
                Label3.Text = "きいろ"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
            If wordIndex = 3 Then
                Label3.Text = "みどり"
                Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
            End If
        Catch ex As Exception
            'エラーメッセージを表示する
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
            "エラー", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Menu version of the start button: same OK check, same controls unlocked, same timer start
    ''' and first draw, so a change to one handler should be made in both.
    ''' </summary>
    Private Sub 開始SToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 開始SToolStripMenuItem.Click
        Try
            ' Any dialog result other than OK leaves the idle state unchanged and the timer off.
            Dialog3.ShowDialog()
            Dim result As DialogResult = Dialog3.DialogResult
            'OK
            If result = Windows.Forms.DialogResult.OK Then
                Button1.Enabled = False
                Button2.Enabled = True
                Button4.Enabled = True
                Button5.Enabled = True
                Button6.Enabled = True
                Button7.Enabled = True
                Label3.Enabled = True

                あおBToolStripMenuItem.Enabled = True
                あかRToolStripMenuItem.Enabled = True
                きいろYToolStripMenuItem.Enabled = True
                みどりGToolStripMenuItem.Enabled = True

                Label6.Enabled = True
                Label7.Enabled = True
                Label8.Enabled = True
                Label9.Enabled = True
                開始SToolStripMenuItem.Enabled = False
                停止TToolStripMenuItem.Enabled = True

                ' The countdown keeps whatever value the last stop or timeout left, normally "30".
                Timer1.Enabled = True


                ' As in the start button, a new clock-seeded Random gives the first colour and
                ' then the first word.
                Dim R As New Random
                Dim colorIndex As Integer = R.Next(0, 4)
                If colorIndex = 0 Then
                    Label3.ForeColor = Color.Red
                End If
                If colorIndex = 1 Then
                    Label3.ForeColor = Color.Green
                End If
                If colorIndex = 2 Then
                    Label3.ForeColor = Color.Yellow
                End If
                If colorIndex = 3 Then
                    Label3.ForeColor = Color.Blue
                End If

                Dim wordIndex As Integer = R.Next(0, 4)
                If wordIndex = 0 Then
                    Label3.Text = "あか"
                    Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
                End If
                If wordIndex = 1 Then
                    Label3.Text = "あお"
                    Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 72, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
                End If
                If wordIndex = 2 Then
                    Label3.Text = "きいろ"
                    Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
                End If
                If wordIndex = 3 Then
                    Label3.Text = "みどり"
                    Label3.Font = New Font("ＨＧｺﾞｼｯｸE-PRO", 48, FontStyle.Bold, GraphicsUnit.Point, CType(128, Byte))
                End If
            End If
        Catch ex As Exception
            'エラーメッセージを表示する
            Dim result As DialogResult = MessageBox.Show(ex.Message, _
            "エラー", _
            MessageBoxButtons.OKCancel, _
            MessageBoxIcon.Error)
            'キャンセルされたとき
            If result = DialogResult.Cancel Then
                '閉じる
                Me.Close()
                'アプリケーションを終了する
                Application.Exit()
            End If
        End Try
    End Sub
End Class
