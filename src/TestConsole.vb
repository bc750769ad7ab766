''' <summary>
''' A manual command console that can also sweep all three-letter commands and log each reply.
''' </summary>
Public Class TestConsole
    Public test_stop_commands As Boolean = False
    Public console_data As String = ""
    Dim last_cmd As String = ""

    Private Sub TestConsole_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The battery meter is paused while the console is open; closing restarts it and the
        ' status timer.
        FormMain.TimerBatMeter.Stop()
        FormMain.com_do_not_error = True
        ButtonSend.Focus()
        TextBoxTest.Focus()
    End Sub

    Private Sub TestConsole_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        test_stop_commands = True
        FormMain.com_do_not_error = False
        FormMain.TimerBatMeter.Start()
        FormMain.TimerStatus.Start()
    End Sub

    Private Sub ButtonSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSend.Click

        Dim nLine As String = vbNewLine
        Dim DLine As String = nLine & nLine
        Dim send_cmd As String = ""
        Dim resp_out As String = ""

        ' Commands are sent in uppercase, and last_cmd keeps that form for Up/Down recall.
        send_cmd = UCase(TextBoxTest.Text)
        last_cmd = send_cmd
        TextBoxCurrentCommand.Text = send_cmd


        TextBoxTest.Text = ""   'CLEAR TEXT BOX
        resp_out = FormMain.SendCommand(send_cmd)

        ' An accepted reply goes on its own line under the command; any other reply follows the
        ' command on one line.
        If FormMain.RC_OK(resp_out, send_cmd) Then
            console_data = console_data & nLine & send_cmd & nLine & resp_out & nLine
            RichTextBoxTest.Text = console_data
        Else
            console_data = console_data & send_cmd & " " & resp_out & nLine
            RichTextBoxTest.Text = console_data
        End If

        ' Moving the caret to the end keeps the newest reply in view.
        RichTextBoxTest.SelectionStart = RichTextBoxTest.TextLength
        RichTextBoxTest.ScrollToCaret()
        ' Lets the console repaint before the status refresh runs.
        Application.DoEvents()
        FormMain.Get_Scanner_Full_Status()

    End Sub

    ''' <summary>
    ''' Sends every command from the start text up to ZZZ with 250 ms between each; a full run from
    ''' AAA is 17576 commands, over 73 minutes.
    ''' </summary>
    Private Sub TestFunction()
        Dim nLine As String = vbNewLine
        Dim DLine As String = nLine & nLine
        Dim send_cmd As String = ""
        Dim resp_out As String = ""
        Dim its_count As Integer = 0

        ''This function is for testing commands on the scanner console

        Dim test_result As String = ""

        ''STARTING CHARACTERS -- pulled in from TextBoxTest.Text
        ''you can type in the first line of characters you want to start at or send it blank and code will start at A
        Dim char1 As Integer = 0
        Dim char2 As Integer = 0
        Dim char3 As Integer = 0

        ''DEFAULT to the smallest character, gathered up if anything in text box
        ''A in ascii = 65
        ''PRG command doesn't work and zone test hangs scanner
        Dim default1 As Integer = 65
        Dim default2 As Integer = 65
        Dim default3 As Integer = 65
        Dim i1 As Integer = default1
        Dim i2 As Integer = default2
        Dim i3 As Integer = default3

        Dim max As Integer = 90 'these characters are capitals A through Z

        ' Cleared first so a stop from an earlier run does not end this one at once.
        test_stop_commands = False

        ''bring in any characters to start with
        If Len(TextBoxTest.Text) >= 3 Then
            ' A typed start needs at least three characters, for example BQX.
            i1 = Asc(UCase(Mid(TextBoxTest.Text, 1, 1)))
            i2 = Asc(UCase(Mid(TextBoxTest.Text, 2, 1)))
            i3 = Asc(UCase(Mid(TextBoxTest.Text, 3, 1)))
        End If

        ''FIRST LINE GET
        test_result = "Starting Command Testing" & nLine

        TextBoxCurrentCommand.Text = test_result
        FormMain.Program_Mode("ENTER")
        For char1 = i1 To max 'THE FIRST CHARACTER
            If char1 = max Then i1 = default1
            For char2 = i2 To max
                ' The bounds are read when each loop begins, so only the first pass starts
                ' mid-alphabet: from BQX the order runs BQY, BQZ, BRA through BZZ, then CAA.
                If char2 = max Then i2 = default2 'WHEN 1ST CHARACTER REACHES ITS MAXIMUM, SET IT TO DEFAULT
                For char3 = i3 To max
                    If char3 = max Then i3 = default3 'WHEN 2ND CHARACTER REACHES ITS MAXIMUM, SET IT TO DEFAULT
                    its_count += 1

                    send_cmd = Chr(char1) & Chr(char2) & Chr(char3)
                    TextBoxCurrentCommand.Text = send_cmd & " " & its_count

                    ' These four are never sent but still count, wait and check for a stop.
                    If send_cmd = "CLR" Then
                        GoTo skip_cmd
                    End If

                    If send_cmd = "PRG" Then
                        GoTo skip_cmd
                    End If

                    If send_cmd = "EPG" Then
                        GoTo skip_cmd
                    End If

                    If send_cmd = "POF" Then
                        GoTo skip_cmd
                    End If

                    resp_out = FormMain.SendCommand(send_cmd)

                    Dim write_log_cmd As Boolean = True
                    If write_log_cmd = True Then
                        '''TIME TO DISPLAY ANSWER
                        test_result = test_result & send_cmd & " " & resp_out & nLine

                        ''DISPLAY IT
                        RichTextBoxTest.Text = test_result

                        ' Appends "CMD : reply" to command_results.txt in the working directory,
                        ' so results build up across runs.
                        My.Computer.FileSystem.WriteAllText("command_results.txt", send_cmd & " : " & resp_out & vbCrLf, True)
                    End If

skip_cmd:
                    ''SLEEP SO WE CAN SEE
                    System.Threading.Thread.Sleep(250)
                    Application.DoEvents()
                    ' DoEvents lets the Stop button run; the flag is checked once per command.
                    If test_stop_commands = True Then GoTo done
                Next ''C
                Application.DoEvents()
            Next ''B
            Application.DoEvents()
        Next ''A
' Both a stop and a finished sweep reach this exit call.
done:
        FormMain.Program_Mode("EXIT")
    End Sub

    Private Sub TextBoxTest_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxTest.KeyDown

        If e.KeyCode = Keys.Enter Then
            ' Stops the Enter key from reaching the text box; an empty box sends nothing.
            e.SuppressKeyPress = True
            If TextBoxTest.Text <> "" Then
                ButtonSend.PerformClick()
            End If
        ElseIf e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Then
            ''get our last command text
            If last_cmd <> "" Then TextBoxTest.Text = last_cmd
        Else
            ''do nothing
        End If

    End Sub

    Private Sub TestConsole_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move

        Dim snap As Integer = FormMain.form_snap_size
        Dim work_area As Rectangle = Screen.PrimaryScreen.WorkingArea

        ' A snap size of zero turns snapping off.
        If FormMain.form_snap_size = 0 Then Exit Sub

        ' Left/Top corner
        If Me.Left <= (work_area.Left + snap) AndAlso Me.Left > (work_area.Left - snap) Then
            Me.Left = work_area.Left
        Else
            If Me.Right >= (work_area.Right - snap) AndAlso Me.Right < (work_area.Right + snap) Then
                Me.Left = (work_area.Right - Me.Width)
            End If
        End If
        If Me.Top <= (work_area.Top + snap) AndAlso Me.Top > (work_area.Top - snap) Then
            Me.Top = work_area.Top
        Else
            If Me.Bottom >= (work_area.Bottom - snap) AndAlso Me.Bottom < (work_area.Bottom + snap) Then
                Me.Top = (work_area.Bottom - Me.Height)
            End If
        End If

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TestFunction()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        test_stop_commands = True
    End Sub
End Class
