' Collects FormMain's small handlers and helpers: squelch toggling, opening the notepad, log,
' display and frequency-entry forms, snapping the window to screen edges, runlog size checks and
' deletion, and WAV recording folders plus the recording callback that feeds the writer g. Notepad
' text lives in the shared notepad_text string. Notepad_Data_Read loads the file and appends a
' Startup record, and Notepad_Data_Write appends a Shutdown record and overwrites the file, so
' notepad_text must be loaded before the write runs. Both use Crlf to decide whether a line break
' goes before the new record. The channel converters turn CB and marine channel numbers, and air
' band frequencies, into frequency strings.
Imports Un4seen.Bass.Misc

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form


    'Runlog file name

    'Notepad file names

    'Current directory setup

    'Com port

    'Notepad Global Variables

    'Runlog size warning and delete

    'SDRF RSSI Max Min

    'Squelch

    'Scan125 Memory 

    'Recording
    Private g As WaveWriter 'WaveWriter instance

    Private WithEvents n As GroupBox
    Private WithEvents r As TextBox
    Private WithEvents u As GroupBox
    Private WithEvents be As CheckBox

    Private Sub ButtonSquelchOnOff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonSquelchOnOff.Click

        ' squelch_level_off records whether squelch is currently forced off, so each click flips
        ' between the two branches.
        If squelch_level_off = False Then
            ' Saves the current squelch before zeroing it, so the next click can restore the exact
            ' level instead of a default.
            squelch_level_last = squelch
            squelch_level_off = True
            ButtonSquelchOnOff.Text = "Off"
            Squelch_Set(0)                    'Set squelch to zero
        Else
            squelch_level_off = False
            ButtonSquelchOnOff.Text = "On"
            Squelch_Set(squelch_level_last)   'Restore squelch
        End If

    End Sub

    Private Sub GroupBoxLabelNLog_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonNotepadViewEdit.Click

        ' Ctrl held during the click opens the frequency log instead of the notepad; Focus brings
        ' an already open form to the front.
        If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
            FormFreqLog.Show()
            FormFreqLog.Focus()
        Else
            FormNotepad.Show()
            FormNotepad.Focus()
        End If

    End Sub

    Private Sub Label7_DblClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonLogCurrent.Click

        ' notepad_log_current is True only while notepad_add runs, so that call alone sees the
        ' flag set.
        notepad_log_current = True
        FormNotepad.notepad_add("")
        notepad_log_current = False

    End Sub

    ''' <summary>
    ''' Returns True when the text is empty or already ends in CR LF, meaning a new record can be
    ''' appended directly; e.g. "abc" &amp; vbCrLf gives True, "abc" gives False.
    ''' </summary>
    Function Crlf(ByVal data As String) As Boolean

        Dim crlf_flag As Boolean = False
        Dim len_data As Integer

        len_data = data.Length
        If len_data >= 2 Then

            ' Mid is 1-based, so starting at len_data - 1 takes exactly the last two characters.
            If (Mid(data, (len_data - 1), 2) = vbCrLf) Then
                crlf_flag = True
            Else
                crlf_flag = False
            End If

        Else
            ' A single-character string cannot end in CR LF, so only the empty case counts as
            ' ready for appending.
            If len_data = 0 Then
                crlf_flag = True
            Else
                crlf_flag = False
            End If
        End If

        Return crlf_flag

    End Function

    Sub Notepad_Data_Read()

        Dim file_data As String

        WriteLog("=> Notepad_Data_Read()")

        ' When the file is missing, notepad_text is left as it was and no Startup record is added.
        If My.Computer.FileSystem.FileExists(note_file) Then
            Try
                file_data = My.Computer.FileSystem.ReadAllText(note_file)
            Catch ex As Exception
                MsgBox("Notepad File Read Error : " & ex.Message, vbExclamation, app_name & " - NOTEPAD File Read Error")
                ' On a read error the method leaves before the closing log line and before
                ' notepad_text is touched.
                Exit Sub
            End Try
            notepad_text = file_data
            file_data = ""
            ' Inserts a line break first when the loaded text ends mid-line, so the Startup record
            ' always begins on its own line.
            If Crlf(notepad_text) = True Then
                notepad_text = notepad_text & notepad_time_csv & ",0000.0000,---,-----,--,----------------,-----,--,-- -------,Startup" & vbCrLf
            Else
                notepad_text = notepad_text & vbCrLf & notepad_time_csv & ",0000.0000,---,-----,--,----------------,-----,--,-- -------,Startup" & vbCrLf
            End If

        End If

        WriteLog("<= Notepad_Data_Read()")

    End Sub

    Sub Notepad_Data_Write()

        Dim max_min As String

        WriteLog("=> Notepad_Data_Write()")

        ' Both RSSI values are left-padded to three characters with pad_zero, e.g. 7 becomes three
        ' characters ending in 7.
        max_min = "(max=" & CStr(rssi_max).PadLeft(3, pad_zero) & ",min=" & CStr(rssi_min).PadLeft(3, pad_zero) & ")"
        ' Same line-break check as on read, so the Shutdown record never joins the end of the last
        ' user line.
        If Crlf(notepad_text) = True Then
            notepad_text = notepad_text & notepad_time_csv & ",0000.0000,---,-----,--,----------------,-----,--,-- -------,Shutdown " & max_min & vbCrLf
        Else
            notepad_text = notepad_text & vbCrLf & notepad_time_csv & ",0000.0000,---,-----,--,----------------,-----,--,-- -------,Shutdown " & max_min & vbCrLf
        End If

        Try
            ' False means overwrite, so the file ends up holding exactly notepad_text, including
            ' the appended Shutdown record.
            My.Computer.FileSystem.WriteAllText(note_file, notepad_text, False)
        Catch ex As Exception
            MsgBox("Notepad File Write Error : " & ex.Message, vbExclamation, app_name & " - NOTEPAD File Write Error")
            Exit Sub
        End Try

        WriteLog("<= Notepad_Data_Write()")

    End Sub

    Private Sub GroupBoxDisplay_MouseClick(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.MouseEventArgs) _
                Handles LabelBearcat.MouseClick

        ' Left click opens the big display and right click the ribbon display; other buttons do
        ' nothing.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            FormBigDisplay.Show()
        End If

        If e.Button = Windows.Forms.MouseButtons.Right Then
            FormRibbonDisplay.Show()
        End If

    End Sub

    'Snap Form to window side
    Private Sub FormMain_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        ' form_snap_size is the pixel distance from a working-area edge within which the form
        ' jumps flush to that edge.
        Dim snap_size As Integer = form_snap_size
        Dim snap_rec As Rectangle

        ' Only the primary screen's working area (excluding the taskbar) is used, whichever
        ' monitor the form is on.
        snap_rec = Screen.PrimaryScreen.WorkingArea

        ' A snap size of zero turns snapping off entirely.
        If form_snap_size = 0 Then Exit Sub

        ' Left edge is tested before right, so a form near both snaps left; e.g. with snap 20,
        ' working-area left 0 and Me.Left 15, the form moves to Left 0.
        If (Me.Left <= (snap_rec.Left + snap_size)) AndAlso (Me.Left > (snap_rec.Left - snap_size)) Then
            Me.Left = snap_rec.Left
        ElseIf (Me.Right >= (snap_rec.Right - snap_size)) AndAlso (Me.Right < (snap_rec.Right + snap_size)) Then
            ' Right snapping is done through Left so the form keeps its width.
            Me.Left = snap_rec.Right - Me.Width
        End If

        ' Vertical snapping is independent of horizontal, so a form can snap into a corner; top
        ' wins over bottom.
        If (Me.Top <= (snap_rec.Top + snap_size)) AndAlso (Me.Top > (snap_rec.Top - snap_size)) Then
            Me.Top = snap_rec.Top
        ElseIf (Me.Bottom >= (snap_rec.Bottom - snap_size)) AndAlso (Me.Bottom < (snap_rec.Bottom + snap_size)) Then
            Me.Top = snap_rec.Bottom - Me.Height
        End If

    End Sub

    Private Sub Label2_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonCCBank.Click
        FormCloseCallBank.Show()
    End Sub

    ''' <summary>
    ''' Input is a channel number as a string; the implicit conversion to Integer raises an
    ''' exception for non-numeric text rather than returning "Channel Error".
    ''' </summary>
    Function CBEUChanConvert(ByVal chan As String) As String

        Dim tmp As String = ""
        Dim chanInt As Integer = 0

        chanInt = chan

        ' Channels outside 1 to 40 return the text "Channel Error", which callers receive in place
        ' of a frequency string.
        If (chanInt < 1) Or (chanInt > 40) Then
            tmp = "Channel Error"

        Else

            Select Case chanInt

                Case 1
                    tmp = "26.9650"

                Case 2
                    tmp = "26.9750"

                Case 3
                    tmp = "26.9850"

                Case 4
                    tmp = "27.0050"

                Case 5
                    tmp = "27.0150"

                Case 6
                    tmp = "27.0250"

                Case 7
                    tmp = "27.0350"

                Case 8
                    tmp = "27.0550"

                Case 9
                    tmp = "27.0650"

                Case 10
                    tmp = "27.0750"

                Case 11
                    tmp = "27.0850"

                Case 12
                    tmp = "27.1050"

                Case 13
                    tmp = "27.1150"

                Case 14
                    tmp = "27.1250"

                Case 15
                    tmp = "27.1350"

                Case 16
                    tmp = "27.1550"

                Case 17
                    tmp = "27.1650"

                Case 18
                    tmp = "27.1750"

                Case 19
                    tmp = "27.1850"

                Case 20
                    tmp = "27.2050"

                Case 21
                    tmp = "27.2150"

                Case 22
                    tmp = "27.2250"

                Case 23
                    tmp = "27.2550"

                Case 24
                    tmp = "27.2350"

                Case 25
                    tmp = "27.2450"

                Case 26
                    tmp = "27.2650"

                Case 27
                    tmp = "27.2750"

                Case 28
                    tmp = "27.2850"

                Case 29
                    tmp = "27.2950"

                Case 30
                    tmp = "27.3050"

                Case 31
                    tmp = "27.3150"

                Case 32
                    tmp = "27.3250"

                Case 33
                    tmp = "27.3350"

                Case 34
                    tmp = "27.3450"

                Case 35
                    tmp = "27.3550"

                Case 36
                    tmp = "27.3650"

                Case 37
                    tmp = "27.3750"

                Case 38
                    tmp = "27.3850"

                Case 39
                    tmp = "27.3950"

                Case 40
                    tmp = "27.4050"


                Case Else
                    tmp = "Channel Error"

            End Select

        End If

        Return tmp

    End Function

    ''' <summary>
    ''' Returns the same frequency strings as CBEUChanConvert for every channel from 1 to 40.
    ''' </summary>
    Function CBUSChanConvert(ByVal chan As String) As String

        Dim tmp As String = ""
        Dim chanInt As Integer = 0

        chanInt = chan

        If (chanInt < 1) Or (chanInt > 40) Then
            tmp = "Channel Error"

        Else

            Select Case chanInt

                'US Channel 1 to 40

                Case 1
                    tmp = "26.9650"

                Case 2
                    tmp = "26.9750"

                Case 3
                    tmp = "26.9850"

                Case 4
                    tmp = "27.0050"

                Case 5
                    tmp = "27.0150"

                Case 6
                    tmp = "27.0250"

                Case 7
                    tmp = "27.0350"

                Case 8
                    tmp = "27.0550"

                Case 9
                    tmp = "27.0650"

                Case 10
                    tmp = "27.0750"

                Case 11
                    tmp = "27.0850"

                Case 12
                    tmp = "27.1050"

                Case 13
                    tmp = "27.1150"

                Case 14
                    tmp = "27.1250"

                Case 15
                    tmp = "27.1350"

                Case 16
                    tmp = "27.1550"

                Case 17
                    tmp = "27.1650"

                Case 18
                    tmp = "27.1750"

                Case 19
                    tmp = "27.1850"

                Case 20
                    tmp = "27.2050"

                Case 21
                    tmp = "27.2150"

                Case 22
                    tmp = "27.2250"

                Case 23
                    tmp = "27.2550"

                Case 24
                    tmp = "27.2350"

                Case 25
                    tmp = "27.2450"

                Case 26
                    tmp = "27.2650"

                Case 27
                    tmp = "27.2750"

                Case 28
                    tmp = "27.2850"

                Case 29
                    tmp = "27.2950"

                Case 30
                    tmp = "27.3050"

                Case 31
                    tmp = "27.3150"

                Case 32
                    tmp = "27.3250"

                Case 33
                    tmp = "27.3350"

                Case 34
                    tmp = "27.3450"

                Case 35
                    tmp = "27.3550"

                Case 36
                    tmp = "27.3650"

                Case 37
                    tmp = "27.3750"

                Case 38
                    tmp = "27.3850"

                Case 39
                    tmp = "27.3950"

                Case 40
                    tmp = "27.4050"


                Case Else
                    tmp = "Channel Error"

            End Select

        End If

        Return tmp

    End Function

    ''' <summary>
    ''' Builds the frequency by concatenation: str2 (59) plus the channel number gives the middle
    ''' digits, e.g. channel 1 gives 60 and "0027.60125", channel 40 gives 99 and "0027.99125".
    ''' </summary>
    Function CBUKChanConvert(ByVal chan As String) As String
        Dim tmp As String = ""
        Dim chanInt As Integer = 0
        Dim str1 = "0027."
        Dim str2 = "59"
        Dim str3 = "125"
        Dim channum As Integer = str2
        chanInt = chan
        ' The range check comes before the addition, so the middle digits always stay two-digit,
        ' from 60 to 99.
        If (chanInt < 1) Or (chanInt > 40) Then
            tmp = "Channel Error"
            Return tmp
        Else
            channum += chanInt
            tmp = str1 & channum & str3
            Return tmp
        End If
    End Function

    'Marine Channel Convert
    '"m1" High Power / Ship Transmitter (or Ship to Shore)
    '"m2" Low  Power / Shore Transmitter (or Shore to Ship)
    '"ma" Marine Channel AIS
    Function MarineChanConvert(ByVal chan_type As String, _
        ByVal chan_number As String) As String

        ' Frequencies are handled as integers in the raw units that FreqMHz takes, with base as
        ' channel 0 and sep as the step per channel number.
        Dim tmp As String = ""
        Dim chanInt As Integer = 0
        Dim base As Integer = 1560000
        Dim base_diff As Integer = 46000
        Dim base_61 As Integer = 29750
        Dim sep As Integer = 500
        Dim y As Integer = 0
        Dim six_oh As Boolean = False

        ' The "m1" and "m2" types ignore chan_number and return fixed frequency strings.
        If chan_type = "m1" Then
            tmp = "157.850"
            Return tmp
        End If

        If chan_type = "m2" Then
            tmp = "161.425"
            Return tmp
        End If

        ' Channels 0 to 88 are accepted; anything outside returns "Channel Error".
        chanInt = chan_number
        If (chanInt < 0) Or (chanInt > 88) Then
            tmp = "Channel Error"
            Return tmp
        End If

        'Commom calc
        y = base + (chanInt * sep)
        ' six_oh marks the channel numbers that get the base_diff offset added, unless the type is
        ' "ma".
        If (((chanInt >= 0) And (chanInt <= 5)) Or
            (chanInt = 7) Or
            ((chanInt >= 18) And (chanInt <= 28)) Or
            ((chanInt >= 60) And (chanInt <= 66)) Or
            ((chanInt >= 78) And (chanInt <= 86))) Then

            six_oh = True

        End If

        ' For "ma" the offset is skipped, so only the common calculation and the channel-60
        ' correction apply.
        If chan_type = "ma" Then

        Else

            If six_oh Then
                y = y + base_diff
            End If

        End If

        ' Channels 60 and up subtract base_61; e.g. channel 60 with a non-"ma" type gives 1560000
        ' + 30000 + 46000 - 29750 = 1606250.
        If chanInt >= 60 Then
            y = y - base_61
        End If

        ' A leading zero is added before FreqMHz formats the value; e.g. channel 16 gives y =
        ' 1568000 and the string "01568000".
        tmp = "0" & y

        tmp = FreqMHz(tmp)
        Return tmp

    End Function

    'Convert Air Band Channel back to 25kHz or 8.33kHz SPACING (and if not set 8.33kHz to 25kHz)
    Function AirChanConvert(ByVal freq As String) As String

        Dim tmp As String
        ' my_freq is the raw digit form used for the range check; my_freq_mhz is the formatted
        ' form sliced below.
        Dim my_freq As String = FreqRaw(freq)
        Dim my_freq_mhz As String = FreqMHz(my_freq)

        ' Raw values outside 1080000 to 1370000 return the input unchanged rather than an error
        ' string.
        Dim freq_int As Integer = CType(my_freq, Integer)
        If (freq_int < 1080000) Or (freq_int > 1370000) Then
            'Error Should not happen - but carry on with the original start freq and stop freq
            Return freq
        End If

        'Strip off transfer sets (CAP=T)
        freq = Mid(freq, 1, 8)

        'Calc it as a 833 channel, is it 833 channel?
        Dim f4 As String = Mid(my_freq_mhz, 1, 4)
        ' Characters 6 to 9 of the formatted string split into one kept digit (f1) and the
        ' three-digit remainder (f3) that gets remapped.
        Dim f1 As String = Mid(my_freq_mhz, 6, 1)
        Dim f3 As String = Mid(my_freq_mhz, 7, 3)

        ' Each 50-step value of f3 is replaced by a channel value from the table; e.g. "100"
        ' becomes "083" and "150" becomes "166". Any f3 not in the list passes through unchanged.
        Select Case f3
            Case "000"
                f3 = "000"
            Case "050"
                f3 = "000"
            Case "100"
                f3 = "083"
            Case "150"
                f3 = "166"
            Case "200"
                f3 = "250"
            Case "250"
                f3 = "250"
            Case "300"
                f3 = "250"
            Case "350"
                f3 = "333"
            Case "400"
                f3 = "416"
            Case "450"
                f3 = "416"
            Case "500"
                f3 = "500"
            Case "550"
                f3 = "500"
            Case "600"
                f3 = "583"
            Case "650"
                f3 = "666"
            Case "700"
                f3 = "750"
            Case "750"
                f3 = "750"
            Case "800"
                f3 = "750"
            Case "850"
                f3 = "833"
            Case "900"
                f3 = "916"
            Case "950"
                f3 = "916"
        End Select

        ' The result is rebuilt from the first four characters, a dot, the kept digit and the
        ' remapped three digits.
        tmp = f4 & "." & f1 & f3
        Return tmp

    End Function


    Private Sub GroupBoxPowerResetRead_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxPowerResetRead.Enter

    End Sub

    Private Sub CommentsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CommentsToolStripMenuItem.Click
        ' Hands webcomments_url to the shell, which opens it with its default handler.
        System.Diagnostics.Process.Start(webcomments_url)
    End Sub

    ''' <summary>
    ''' Clicking the display group box or any of the six display text lines opens the same direct
    ''' frequency input form.
    ''' </summary>
    Private Sub GroupBoxDirectFreq_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupBoxDisplay.MouseClick

        FormDirectFreqInput.Show()

    End Sub

    Private Sub TextBoxDispLine1_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDispLine1.MouseClick

        FormDirectFreqInput.Show()

    End Sub

    Private Sub TextBoxDispLine2_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDispLine2.MouseClick

        FormDirectFreqInput.Show()

    End Sub

    Private Sub TextBoxDispLine3_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDispLine3.MouseClick

        FormDirectFreqInput.Show()

    End Sub

    Private Sub TextBoxDispLine4_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDispLine4.MouseClick

        FormDirectFreqInput.Show()

    End Sub

    Private Sub TextBoxDispLine5_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDispLine5.MouseClick

        FormDirectFreqInput.Show()

    End Sub

    Private Sub TextBoxDispLine6_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxDispLine6.MouseClick

        FormDirectFreqInput.Show()

    End Sub


    'Runlog File size warning to user to consider deleting it
    Private Sub RunLog(ByVal runlog_size As Integer)
        ' log_file is checked on each call; nothing happens if the file does not exist.
        Dim fi As System.IO.FileInfo = New System.IO.FileInfo(log_file)
        Dim len As Long = 0
        Dim data As String = ""

        If (fi.Exists) Then

            len = fi.Length

            'if len>x MB then display a warning to the user
            'but don't delete it!
            If (len > (runlog_size * 1024 * 1024)) Then
                data = data & "Runlog File scan125-runlog.log size exceeds " & runlog_warn_size & " MB." & vbCrLf & vbCrLf
                data = data & "Your scan125-runlog.log file size is " & len & " Bytes and should be deleted!" & vbCrLf & vbCrLf
                data = data & "ONLY select [Delete] if you wish to DELETE this file the NEXT time Scan125 runs!" & vbCrLf & vbCrLf
                data = data & "The Runlog will *NOT* be sent to the Recycle Bin or backed up!" & vbCrLf & vbCrLf
                data = data & "Note! If you have been asked to send Support your Runlog file then please" & vbCrLf
                data = data & "do this before running Scan125 again."
                ' The dialog is modal and only warns; deletion is left to RunLogDelete, which this
                ' method never calls.
                DialogRunlogDelete.LabelSizeWarn.Text = data
                DialogRunlogDelete.ShowDialog()
            End If

        End If

    End Sub

    'Runlog Delete
    Private Sub RunLogDelete()
        ' Any failure to delete is swallowed, and runlog_delete_flag stays set so deletion can be
        ' tried again.
        Dim fi As System.IO.FileInfo = New System.IO.FileInfo(log_file)

        Try
            If (fi.Exists) Then
                fi.Delete()
                ' The flag is cleared only after a file actually existed and was deleted.
                runlog_delete_flag = False
            End If
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    'WndProc
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' Exceptions thrown while the base class processes a window message are caught and
        ' discarded, so they do not end the message loop.
        Try
            MyBase.WndProc(m)
        Catch ex As Exception
        End Try
    End Sub

    'Recording callback - WaveWriter
    Private Function MyRecording(handle As Integer, buffer As IntPtr, length As Integer, user As IntPtr) As Boolean
        ' write data to the file - stopping the stream will automatically free the writer
        Try
            g.Write(buffer, length)
        Catch ex As Exception
            ' The message box appears only while recording_flag is set, so write failures after
            ' recording has stopped stay silent.
            If recording_flag Then
                MsgBox("Oooops - this should Not happen (Function MyRecording")
            End If
        End Try
        Return True
    End Function

    'Recording directory setup
    Public Sub Recording_Directory_Setup()
        ' The root and the srch and srvs folders are relative to the current directory, while the
        ' scan folders are built from program_directory.
        Dim my_dir As String
        Dim x As Integer
        Dim sx As String

        'Root directory (relative)
        my_dir = ".\wav"

        'Check and create root directory
        Recording_MakeDir(my_dir)

        ' Subfolders are made only when wav_sub_directory_enable is set; otherwise all recordings
        ' share the root folder.
        If wav_sub_directory_enable = True Then 'Use srch, srvs, scan1-number_scan_banks

            'Check and create sub-directories of .\wav\ root
            Recording_MakeDir(my_dir & "\srch")
            Recording_MakeDir(my_dir & "\srvs")

            'Check and create scan bank sub-directories
            For x = 1 To number_scan_banks
                sx = CStr(x)
                my_dir = program_directory & "\wav\scan" & sx
                Recording_MakeDir(my_dir)
            Next
        End If

    End Sub

    'Make a directory
    Private Sub Recording_MakeDir(ByVal strDir As String)
        Try
            ' CreateDirectory does not fail when the folder already exists, so this can run on
            ' every start.
            My.Computer.FileSystem.CreateDirectory(strDir)
        Catch myex As Exception
            Dim ErrorMessage As String = myex.Message
            ' Failure only warns the user; later folders are still attempted.
            MsgBox("Failed To create directory " & strDir, MsgBoxStyle.Exclamation, app_name & " - WAV Directory Create Error.")
        End Try

    End Sub

End Class
