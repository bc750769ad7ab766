' Handles the audio side of the main form: recording scanner audio to WAV files through the BASS
' library, pausing, resuming, stopping and playing them back, and clearing out old recordings.
' ButtonRecord_Click builds the file name, sets up the record device, starts a float recording
' channel and attaches a WaveWriter. ButtonPause_Click and ButtonStop_Click then drive that same
' channel handle and writer through the shared recording_flag and pause_flag. GetRecordSources
' must have set record_device_number before a recording starts, and every BASS failure is reported
' through ShowRecError. The auto-delete routines walk the same wav folders that recording writes
' into.
Imports System.Runtime.InteropServices.Marshal
Imports Un4seen.Bass
Imports Un4seen.Bass.Misc
Imports System.IO
Imports System.Speech.Synthesis  ' .Net speech namespace
Imports System.Threading.Thread ' .Net threading

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Audio Record & Play"

    ''' <summary>
    ''' Starts a recording. Each setup step reads BASS_ErrorGetCode and cancels through ShowRecError
    ''' on any nonzero code, so the flags and buttons only change once every step has worked.
    ''' </summary>
    Private Sub ButtonRecord_Click(sender As Object, e As EventArgs) Handles ButtonRecord.Click

        ' Cleared first so a failed step reports its own error code, not one left over from an
        ' earlier handler.
        audio_rc = 0

        Dim prefix As String = ".\wav\"

        ' With subfolders enabled, a file from a stored channel goes under its bank's folder. A
        ' search or service scan that is running, or was the last one run, goes under srch or srvs
        ' instead.
        If wav_sub_directory_enable Then
            If CInt(current_channel) <> 0 Then
                prefix &= "scan" & FormScanChannels.Channel_To_Bank(current_channel) & "\"
            ElseIf custom_scan_active Or custom_scan_last_active Then
                prefix += "srch\"
            ElseIf service_scan_active Or service_scan_last_active Then
                prefix += "srvs\"
            End If
        End If

        FormOptions.GroupBoxRecordingFileName.Enabled = False

        ' The default name is frequency and modulation. The alternate name puts a tag in front of
        ' them.
        If audio_file_alternate_name_flag = False Then

            audio_tag_name = current_frequency & "-" & current_modulation & ".wav"
            ' The channel is left-padded to three characters with pad_zero, so channel 7 gives,
            ' for example, .\wav\145.500-FM-Chan007 before the time tail is added.
            filename_head = prefix & current_frequency & "-" & current_modulation & "-Chan" & current_channel.PadLeft(3, pad_zero)

        Else

            ' Only a stored channel takes its name tag, with NoTag when the tag is empty. On
            ' channel 0 the alternate name keeps whatever value it already had.
            If current_channel <> "0" Then
                audio_file_name_alternate = current_name_tag
                If audio_file_name_alternate = "" Then
                    audio_file_name_alternate = "NoTag"
                End If
            End If

            ' Spaces become underscores and each character Windows forbids in a file name is
            ' overwritten in place with #, so Fire/Rescue 1 becomes Fire#Rescue_1.
            audio_file_name_alternate = audio_file_name_alternate.Trim.Replace(" ", "_")
            Dim c As String = ""
            For i As Integer = 1 To Len(audio_file_name_alternate)
                c = Mid(audio_file_name_alternate, i, 1)
                If c = "\" Or c = "/" Or c = ":" Or c = "*" Or c = "?" Or c = "<" Or c = ">" Or c = "|" Then
                    Mid(audio_file_name_alternate, i, 1) = "#"
                End If
            Next

            audio_tag_name = audio_file_name_alternate & ".wav"
            filename_head = prefix & audio_file_name_alternate & "-" & current_frequency & "-" & current_modulation & "-Chan" & current_channel.PadLeft(3, pad_zero)

        End If

        ' Reads notepad_time by character position: characters 9-10, 4-5 and 1-2 form the first
        ' group, 12-13, 15-16 and 18-19 the second, and 21-23 the third. This gives a tail shaped
        ' like 6 digits, hyphen, 6 digits, hyphen, 3 digits, which keeps successive recordings of
        ' one channel distinct.
        filename_tail = Mid(notepad_time, 9, 2) & Mid(notepad_time, 4, 2) & Mid(notepad_time, 1, 2) & "-" & Mid(notepad_time, 12, 2) & Mid(notepad_time, 15, 2) & Mid(notepad_time, 18, 2) & "-" & Mid(notepad_time, 21, 3)

        audio_file = filename_head & "-" & filename_tail & filename_extension

        ' Records which frequency this file belongs to, separate from current_frequency, which can
        ' change while recording goes on.
        recording_frequency = current_frequency

        ' WASAPI recording must be switched on in the BASS config before BASS_RecordInit, since
        ' the device is initialised right after this step.
        If use_WASAPI Then
            Try
                If Bass.BASS_SetConfig(Un4seen.Bass.BASSConfig.BASS_CONFIG_REC_WASAPI, 1) Then
                    audio_rc = Bass.BASS_ErrorGetCode()
                    If audio_rc <> 0 Then
                        ShowRecError("BASS SetConfig Error - Recording Cancelled", audio_rc)
                        Return
                    End If
                Else
                    audio_rc = Bass.BASS_ErrorGetCode()
                    ShowRecError("BASS SetConfig Error - Recording Cancelled!", audio_rc)
                    Return
                End If
            Catch ex As Exception
                audio_rc = Bass.BASS_ErrorGetCode()
                ShowRecError("BASS SetConfig Error - Recording Cancelled!", audio_rc)
                Return
            End Try
        End If

        Dim info As Integer = 0
        ' Releases any record device a previous recording initialised, so BASS_RecordInit below
        ' starts from a freed state.
        Dim ok As Boolean = Bass.BASS_RecordFree()
        Try
            ' record_device_number is the list index chosen in GetRecordSources, or the default
            ' device it found.
            If Bass.BASS_RecordInit(record_device_number) Then  ' Setup default record device & free resources
                audio_rc = Bass.BASS_ErrorGetCode()
                If audio_rc <> 0 Then
                    ShowRecError("BASS RecordInit Error - Recording Cancelled", audio_rc)
                    Return
                End If
            Else
                audio_rc = Bass.BASS_ErrorGetCode()
                ShowRecError("BASS RecordInit Input Error - Recording Cancelled!" & vbCrLf & vbCrLf & "Recording Device Failed to Initialise.!" & vbCrLf & vbCrLf & "This can be caused by not having an audio cable between the scanner and your PC's sound card.", audio_rc)
                Return
            End If
        Catch ex As Exception
            audio_rc = Bass.BASS_ErrorGetCode()
            ShowRecError("BASS RecordInit Input Error - Recording Cancelled!" & vbCrLf & vbCrLf & "Recording Device Failed to Initialise." & vbCrLf & vbCrLf & "This can be caused by not having an audio cable between the scanner and your PC's sound card." & vbCrLf & vbCrLf & "BASS Exception " & ex.ToString(), audio_rc)
            Return
        End Try

        Dim volume As Single = 0
        ' Returns the flags of input 0, and fills volume by reference.
        info = Bass.BASS_RecordGetInput(0, volume) ' Get info About the first recording source (0)

        audio_rc = Bass.BASS_ErrorGetCode()
        ' Forcing -1 on failure makes the mask below yield &HFF000000, so the status label shows
        ' Error Input and not a wrong input type.
        If audio_rc <> 0 Then
            info = -1
        End If
        ' Only the top byte of the flags is compared. Each known value maps to a label that is
        ' shown in the status text while recording.
        If ((info And &HFF000000) = &H3000000) Then
            rec_input_name = "MIC Input"
        ElseIf ((info And &HFF000000) = &H2000000) Then
            rec_input_name = "LINE Input"
        ElseIf ((info And &HFF000000) = &H9000000) Then
            rec_input_name = "AUX Input"
        ElseIf ((info And &HFF000000) = &H1000000) Then
            rec_input_name = "DIGITAL Input"
        ElseIf ((info And &HFF000000) = &HA000000) Then
            rec_input_name = "ANALOG Input"
        ElseIf ((info And &HFF000000) = &H5000000) Then
            rec_input_name = "CD Input"
        ElseIf ((info And &HFF000000) = &H6000000) Then
            rec_input_name = "PHONE Input"
        ElseIf ((info And &HFF000000) = &H7000000) Then
            rec_input_name = "SPEAKER Input"
        ElseIf ((info And &HFF000000) = &H4000000) Then
            rec_input_name = "SYNTH Input"
        ElseIf ((info And &HFF000000) = &H0) Then
            rec_input_name = "UNDEF Input"
        ElseIf ((info And &HFF000000) = &H8000000) Then
            rec_input_name = "WAVE Input"
        ElseIf ((info And &HFF000000) = &HFF000000) Then
            rec_input_name = "Error Input"
        Else
            rec_input_name = "OTHER"
        End If

        'INIT FILE
        Try
            ' Kept in a field, not a local, so the callback delegate stays referenced for as long
            ' as the recording channel may call MyRecording.
            _recproc = New Un4seen.Bass.RECORDPROC(AddressOf MyRecording) ' Define Recording Process
            audio_rc = Bass.BASS_ErrorGetCode()
            ' The delegate makes no BASS call, so after a failed input query (info -1, already taken
            ' as "Error Input") the code read here is that query's, and it doesn't cancel.
            If audio_rc <> 0 AndAlso info <> -1 Then
                ShowRecError("BASS _recproc RECORDPROC Error - Recording Cancelled!", audio_rc)
                Return
            End If
        Catch ex As Exception
            audio_rc = Bass.BASS_ErrorGetCode()
            ShowRecError("BASS _recproc RECORDPROC Error - Recording Cancelled!" & vbCrLf & vbCrLf & "BASS Exception: " & ex.ToString(), audio_rc)
            Return
        End Try

        Try
            ' Opens a two-channel recording at the sample rate picked in options, with 32-bit
            ' float samples handed to _recproc. The handle is reused by pause, resume and stop.
            _recHandle = Bass.BASS_RecordStart(sample_frequency, 2, BASSFlag.BASS_DEFAULT Or BASSFlag.BASS_SAMPLE_FLOAT, _recproc, IntPtr.Zero)
            audio_rc = Bass.BASS_ErrorGetCode()
            If audio_rc <> 0 Then
                ShowRecError("BASS _recHandle RecordStart Error - Recording Cancelled!" & vbCrLf & vbCrLf & "This can be caused by a conflict between your sound card MIC, LINE or other record inputs being set to 'Listen To' as well as any MIXER record input also being to 'Listen To'." & vbCrLf & vbCrLf & "In Windows Sound Settings remove the 'Listen To on any record mixer input.", audio_rc)
                Return
            End If
        Catch ex As Exception
            audio_rc = Bass.BASS_ErrorGetCode()
            ShowRecError("BASS _recHandle RecordStart Error - Recording Cancelled!" & vbCrLf & vbCrLf & "This can be caused by a conflict between your sound card MIC, LINE or other record inputs being set to 'Listen To' as well as any MIXER record input also being to 'Listen To'." & vbCrLf & vbCrLf & "In Windows Sound Settings remove the 'Listen To on any record mixer input." & vbCrLf & vbCrLf & "BASS Exception: " & ex.ToString(), audio_rc)
            Return
        End Try

        Try
            ' The writer is kept in g so ButtonStop_Click can close it. The 24 sets the bit depth
            ' of the WAV file written.
            g = New WaveWriter(audio_file, _recHandle, 24, True) '  SOUND RECORDER Sets up the WAV File
            audio_rc = Bass.BASS_ErrorGetCode()
            If audio_rc <> 0 Then
                ShowRecError("BASS g WaveWriter Error - Recording Cancelled!" & vbCrLf & vbCrLf & "This can be caused by having your Microphone access turned OFF." & vbCrLf & vbCrLf & "In PC SETTINGS -> PRIVACY -> MICROPHONE set 'Allow access to the microphone on this device' to ON." & vbCrLf & vbCrLf & "In PC SETTINGS -> PRIVACY -> MICROPHONE set 'Allow apps to access your microphone' to ON." & vbCrLf & vbCrLf & "In PC SETTINGS -> PRIVACY -> MICROPHONE set 'Allow desktop apps to access your microphone' to ON.", audio_rc)
                Return
            End If
        Catch ex As Exception
            audio_rc = Bass.BASS_ErrorGetCode()
            ShowRecError("BASS g WaveWriter Error - Recording Cancelled!" & vbCrLf & vbCrLf & "This can be caused by having your Microphone access turned OFF." & vbCrLf & vbCrLf & "In PC SETTINGS -> PRIVACY -> MICROPHONE set 'Allow access to the microphone on this device' to ON." & vbCrLf & vbCrLf & "In PC SETTINGS -> PRIVACY -> MICROPHONE set 'Allow apps to access your microphone' to ON." & vbCrLf & vbCrLf & "In PC SETTINGS -> PRIVACY -> MICROPHONE set 'Allow desktop apps to access your microphone' to ON." & vbCrLf & vbCrLf & "BASS Exception: " & ex.ToString(), audio_rc)
            Return
        End Try

        Try
            ' Starts the channel. ButtonPause_Click later pauses it and calls this same function
            ' again to resume.
            Bass.BASS_ChannelPlay(_recHandle, False)  ' Play the recorded data (live play)
        Catch ex As Exception
            audio_rc = Bass.BASS_ErrorGetCode()
            ShowRecError("BASS ChannelPlay Error." & vbCrLf & vbCrLf & "BASS Exception: " & ex.ToString(), audio_rc)
            Return
        End Try

        ' Locks the name and sample-rate options until ButtonStop_Click unlocks them, so they
        ' can't change under a live file.
        FormOptions.GroupBoxRecordingFileName.Enabled = False
        FormOptions.ComboBoxRecordSampleRate.Enabled = False

        ' recording_flag true with pause_flag false is the running state that ButtonPause_Click
        ' tests to decide between pause and resume.
        recording_flag = True
        pause_flag = False

        LabelAudioStatus.Text = "Recording " & rec_input_name & " @" & sample_frequency
        LabelAudioStatus.ForeColor = Color.Red
        LabelAudioFile.Text = audio_tag_name
        LabelAudioFile.ForeColor = Color.Red

        ButtonRecord.Enabled = False                                        '    BUTTON_RECORD >>
        ButtonRecord.BackColor = Color.OrangeRed
        ButtonPause.Enabled = True                                          '    BUTTON_PAUSE >>
        ButtonPause.BackColor = Color.Yellow
        ButtonPause.Text = "Pause"
        ButtonStop.Enabled = True                                           '    BUTTON_STOP >> ( & BUTTON_RECORD_SAVE, BUTTON_RECORD_SAVE_DELETE)
        ButtonStop.BackColor = SystemColors.ControlDark

        ' With auto-pause on and the scanner already muted, the recording goes straight into the
        ' paused state by running the pause handler.
        If mute_status = True And auto_pause_flag = True Then
            ButtonPause.PerformClick()
        End If

        ' Lets the label and button changes repaint before the handler returns.
        Application.DoEvents()

    End Sub   ' START AUDIO RECORDING
    ''' <summary>
    ''' Ends a recording, or only resets the controls when none is running. The option controls and
    ''' buttons return to their idle state either way.
    ''' </summary>
    Private Sub ButtonStop_Click(sender As Object, e As EventArgs) Handles ButtonStop.Click

        audio_rc = 0

        FormOptions.GroupBoxRecordingFileName.Enabled = True
        FormOptions.ComboBoxRecordSampleRate.Enabled = True

        ' The channel is stopped before the writer is closed, so no more data is handed over while
        ' the file is being finished.
        If recording_flag Then
            Try
                Bass.BASS_ChannelStop(_recHandle)  ' Stop the recording channel
            Catch ex As Exception
                audio_rc = Bass.BASS_ErrorGetCode()
                ShowRecError("BASS ChannelStop Error (while recording)." & vbCrLf & vbCrLf & "BASS Exception: " & ex.ToString(), audio_rc)
            End Try
            If g IsNot Nothing Then
                g.Close()
            End If
        End If

        ' Both flags are cleared even after a stop error, so a new recording can start.
        recording_flag = False
        pause_flag = False

        LabelAudioStatus.Text = "Stopped"
        LabelAudioStatus.ForeColor = SystemColors.ControlText
        LabelAudioFile.Text = ""
        LabelAudioFile.ForeColor = Color.Blue

        ButtonRecord.Enabled = True                                         '    BUTTON_RECORD >>
        ButtonRecord.BackColor = SystemColors.Control
        ButtonPause.Enabled = False                                         '    BUTTON_PAUSE >>
        ButtonPause.BackColor = SystemColors.Control
        ButtonPause.Text = "Pause"
        ButtonStop.Enabled = False                                          '    BUTTON_STOP >> ( & BUTTON_RECORD_SAVE, BUTTON_RECORD_SAVE_DELETE)
        ButtonStop.BackColor = SystemColors.Control

        Application.DoEvents()

    End Sub   ' STOP AUDIO RECORDING

    ''' <summary>
    ''' Opens the last recording file with the program Windows has associated with it.
    ''' </summary>
    Private Sub ButtonPlayRecording_Click(sender As Object, e As EventArgs) Handles ButtonPlay.Click

        audio_rc = 0

        ' An empty name, or sound.wav, is taken to mean that no recording has been made yet.
        If audio_file = "" Or audio_file = "sound.wav" Then
            MsgBox("Nothing recording or just now recorded to play")
            Return
        End If

        Try
            System.Diagnostics.Process.Start(audio_file)
        Catch
            MsgBox("Failed to play " & audio_file, MsgBoxStyle.Exclamation, app_name & " - SOUND File Error")
        End Try

        Application.DoEvents()

    End Sub   ' PLAY CURRENT AUDIO RECORDING FILE

    ''' <summary>
    ''' Toggles between paused and running on the live recording channel. With no recording active,
    ''' neither branch does anything apart from DoEvents.
    ''' </summary>
    Private Sub ButtonPause_Click(sender As Object, e As EventArgs) Handles ButtonPause.Click

        audio_rc = 0

        If pause_flag = False Then
            If recording_flag Then

                Try
                    ' Pausing the channel holds it at its current point, and a resume carries on
                    ' into the same file, because g is left open.
                    Bass.BASS_ChannelPause(_recHandle)  ' Pause the recording channel
                Catch ex As Exception
                    ShowRecError("BASS ChannelPause Error (while recording)." & vbCrLf & vbCrLf & "BASS Exception: " & ex.ToString(), audio_rc)
                End Try

                recording_flag = True
                pause_flag = True

                LabelAudioStatus.Text = "Recording Paused"
                LabelAudioStatus.ForeColor = Color.Red
                LabelAudioFile.Text = audio_tag_name
                LabelAudioFile.ForeColor = Color.Red

                ButtonRecord.Enabled = False                                        '    BUTTON_RECORD >>
                ButtonRecord.BackColor = Color.OrangeRed
                ButtonPause.Enabled = True                                          '    BUTTON_PAUSE >>
                ButtonPause.BackColor = Color.Yellow
                ' The button caption now offers the opposite action, and the next click takes the
                ' Else branch.
                ButtonPause.Text = "Resume"
                ButtonStop.Enabled = True                                           '    BUTTON_STOP >> ( & BUTTON_RECORD_SAVE, BUTTON_RECORD_SAVE_DELETE)
                ButtonStop.BackColor = SystemColors.ControlDark
            End If
        Else
            If recording_flag Then
                Try
                    ' Restarts the paused channel with the same handle, so recording continues
                    ' into the same WAV file.
                    Bass.BASS_ChannelPlay(_recHandle, False)  ' Start the recording channel
                Catch ex As Exception
                    audio_rc = Bass.BASS_ErrorGetCode()
                    ShowRecError("BASS ChannelPlay Error (while recording & paused)." & vbCrLf & vbCrLf & "BASS Exception: " & ex.ToString(), audio_rc)
                End Try
                recording_flag = True
                pause_flag = False
                LabelAudioStatus.Text = "Recording " & rec_input_name & " @" & sample_frequency
                LabelAudioStatus.ForeColor = Color.Red
                LabelAudioFile.Text = audio_tag_name
                LabelAudioFile.ForeColor = Color.Red

                ButtonRecord.Enabled = False                                        '    BUTTON_RECORD >>
                ButtonRecord.BackColor = Color.OrangeRed
                ButtonPause.Enabled = True                                          '    BUTTON_PAUSE >>
                ButtonPause.BackColor = Color.Yellow
                ButtonPause.Text = "Pause"
                ButtonStop.Enabled = True                                           '    BUTTON_STOP >> ( & BUTTON_RECORD_SAVE, BUTTON_RECORD_SAVE_DELETE)
                ButtonStop.BackColor = SystemColors.ControlDark
            End If
        End If

        Application.DoEvents()

    End Sub   ' PAUSE & CONTINUE AUDIO RECORDING

    ''' <summary>
    ''' Copies the checkbox state into auto_record_flag.
    ''' </summary>
    Private Sub CheckBoxAutoRecord_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAutoRecord.CheckedChanged

        If CheckBoxAutoRecord.Checked = True Then
            auto_record_flag = True
        Else
            auto_record_flag = False
        End If

    End Sub   ' AUTO START AUDIO RECORDING

    ''' <summary>
    ''' Copies the checkbox state into auto_pause_flag, which ButtonRecord_Click checks to start a
    ''' recording paused while muted.
    ''' </summary>
    Private Sub CheckBoxAutoPause_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAutoPause.CheckedChanged

        If CheckBoxAutoPause.Checked = True Then
            auto_pause_flag = True
        Else
            auto_pause_flag = False
        End If

    End Sub ' AUTO PAUSE AUDIO RECORDING WITH MUTE

    ''' <summary>
    ''' Copies the checkbox state into auto_split_flag.
    ''' </summary>
    Private Sub CheckBoxAutoSplit_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAutoSplit.CheckedChanged

        If CheckBoxAutoSplit.Checked = True Then
            auto_split_flag = True
        Else
            auto_split_flag = False
        End If

    End Sub ' AUTO SPLIT AUDIO RECORDING

    ''' <summary>
    ''' Lets the user pick a saved WAV file from the wav folder and opens it with its associated
    ''' program. The call is bracketed by log entries.
    ''' </summary>
    Private Sub ButtonRecord_PlaySaved_Click(sender As Object, e As EventArgs) Handles ButtonPlaySaved.Click

        WriteLog("=> PlaySaved")

        Dim file_play As String

        ' The loop body runs only once and always reaches Exit Do or Return.
        Do

            OpenFileDialog.InitialDirectory = program_directory & "\wav"

            OpenFileDialog.FileName = ""
            OpenFileDialog.Filter = "WAV File (*.wav)|*.wav"

            OpenFileDialog.AddExtension = True
            OpenFileDialog.ValidateNames = True
            OpenFileDialog.ShowDialog()

            If IsNothing(OpenFileDialog.FileName) Then Continue Do

            file_play = OpenFileDialog.FileName
            ' A cancelled dialog leaves FileName empty, so the handler returns without playing
            ' anything.
            If file_play = "" Then
                Return
            Else
                Try
                    System.Diagnostics.Process.Start(file_play)
                Catch
                    MsgBox("Failed to play " & file_play, MsgBoxStyle.Exclamation, app_name & " - SOUND File Error")
                End Try

            End If

            Exit Do

        Loop

        WriteLog("<=PlaySaved(" & file_play & ")")

    End Sub

#End Region

#Region "AutoDeleteWav"

    ''' <summary>
    ''' Walks the root wav folder, then each bank folder, then the srch and srvs folders, running
    ''' the age-based delete in each. It stops as soon as a dialog sets wav_delete_cancel_all.
    ''' </summary>
    Private Sub AutoDeleteWAV_Files_Main()

        Dim prefix As String = ".\wav\"

        Dim scan_dir As String = ""
        Dim sub_dir As String = prefix & scan_dir

        ' The count runs to number_scan_banks + 2. With 10 banks the loop covers 0 to 12: the root
        ' folder, scan1 to scan10, then srch at 11 and srvs at 12. These are the same subfolders
        ' ButtonRecord_Click writes into.
        For subcount As Integer = 0 To (number_scan_banks + 2)
            If subcount = 0 Then scan_dir = ""
            If subcount > 0 And subcount <= number_scan_banks Then scan_dir = "scan" & subcount
            If subcount = 11 Then scan_dir = "srch"
            If subcount = 12 Then scan_dir = "srvs"
            sub_dir = prefix & scan_dir
            ' The dialog is told which folder it concerns before AutoDeleteWAV_Files_Sub may show
            ' it.
            DialogWAVFilesDelete.directory = sub_dir
            DialogWAVFilesDelete.LabelDirectory.Text = "Directory = " & sub_dir
            AutoDeleteWAV_Files_Sub(sub_dir)
            If wav_delete_cancel_all Then
                Return
            End If
        Next

    End Sub

    ''' <summary>
    ''' Deletes each file in one folder whose last write is older than auto_wav_delete_period. The
    ''' user confirms once per folder, and only when there is a file to delete.
    ''' </summary>
    Private Sub AutoDeleteWAV_Files_Sub(ByVal Dir As String)

        Dim dinfo As New DirectoryInfo(Dir)     'Get Directory Information

        ' A bank folder that was never created is skipped without error.
        If Not dinfo.Exists Then Return

        Dim files() As IO.FileInfo = dinfo.GetFiles 'Get file information from selected path

        Dim f As FileInfo
        Dim show_dialog As Boolean = False
        Dim file_time As Long
        ' Both times are Windows file times in 100-nanosecond units, so auto_wav_delete_period is
        ' in those units too. One day is 864,000,000,000.
        Dim now_time As Long = DateTime.Now.ToFileTimeUtc
        Dim time_elapsed As Long

        For Each f In files ' Compare creation time with date wanted

            file_time = f.LastWriteTimeUtc.ToFileTimeUtc
            time_elapsed = now_time - file_time

            If time_elapsed > auto_wav_delete_period Then

                ' The dialog appears only before the first expired file in this folder. Later
                ' files in the folder are deleted with no further prompt.
                If show_dialog = False Then
                    DialogWAVFilesDelete.ShowDialog()

                    ' Cancel-all ends this folder here, and the caller checks the same flag to
                    ' skip the remaining folders.
                    If wav_delete_cancel_all Then
                        Return
                    End If

                    If DialogWAVFilesDelete.DialogResult = Windows.Forms.DialogResult.Cancel Then
                        Return
                    End If

                    show_dialog = True
                End If

                Try
                    ' A file that can't be deleted is reported and the loop moves on to the next
                    ' one.
                    f.Delete()
                Catch
                    MsgBox("Failed to delete file " & f.FullName)
                End Try

            End If

        Next

    End Sub

#End Region

    ''' <summary>
    ''' Shows a recording error. The message holds the current audio_file, the caller's context
    ''' text, a description looked up from the BASS error code, and the code itself.
    ''' </summary>
    Private Sub ShowRecError(ByVal msg As String, ByVal rc As Integer)

        Dim s As String = ""

        ' -1 and codes with no entry fall back to generic text. Code 0 means no error was set, as
        ' happens when an exception is caught without a BASS failure.
        Select Case rc
            Case -1
                s = "Some other mystery Error"
            Case 0
                s = "All Is OK"
            Case 1
                s = "Memory Error"
            Case 2
                s = "Can't open the file"
            Case 3
                s = "Can't find a free/valid driver"
            Case 4
                s = "The sample buffer was lost"
            Case 5
                s = "Invalid handle"
            Case 6
                s = "Unsupported sample format"
            Case 7
                s = "Invalid playback position"
            Case 8
                s = "BASS_Init has Not been successfully called"
            Case 9
                s = "BASS_Start has Not been successfully called"
            Case 10
                s = "BASS has no dumcumented message for error code = " & rc
            Case 11
                s = "BASS has no dumcumented message for error code = " & rc
            Case 12
                s = "No CD In drive"
            Case 13
                s = "Invalid track number"
            Case 14
                s = "Already initialized/paused/whatever"
            Case 15
                s = "BASS has no dumcumented message for error code = " & rc
            Case 16
                s = "Not paused"
            Case 17
                s = "Not an audio track"
            Case 18
                s = "Can't get a free channel"
            Case 19
                s = "An illegal type was specified"
            Case 20
                s = "An illegal parameter was specified"
            Case 21
                s = "No 3D support"
            Case 22
                s = "No EAX support"
            Case 23
                s = "Illegal device number"
            Case 24
                s = "Not playing"
            Case 25
                s = "Illegal sample rate"
            Case 26
                s = "BASS has no dumcumented message for error code = " & rc
            Case 27
                s = "The stream Is Not a file stream"
            Case 28
                s = "BASS has no dumcumented message for error code = " & rc
            Case 29
                s = "No hardware voices available"
            Case 30
                s = "BASS has no dumcumented message for error code = " & rc
            Case 31
                s = "The Mod music has no sequence data"
            Case 32
                s = "No internet connection could be opened"
            Case 33
                s = "Couldn't create the file"
            Case 34
                s = "Effects are Not available"
            Case 35
                s = "The channel Is playing"
            Case 36
                s = "BASS has no dumcumented message for error code = " & rc
            Case 37
                s = "Requested data Is Not available"
            Case 38
                s = "The channel Is a 'decoding channel'"
            Case 39
                s = "A sufficient DirectX version Is Not installed"
            Case 40
                s = "Connection timedout"
            Case 41
                s = "Unsupported file format"
            Case 42
                s = "Unavailable speaker"
            Case 43
                s = "Invalid BASS version (used by add-ons)"
            Case 44
                s = "Codec Is Not available/supported"
            Case 45
                s = "The channel/file has ended"
            Case 46
                s = "The device Is busy (eg. In exclusive use by another process)"
            Case 1000
                s = "BassWma: the file Is protected"
            Case 1001
                s = "BassWma: WM9 Is required"
            Case 1002
                s = "BassWma: access denied(user / pass Is invalid)"
            Case 1003
                s = "BassWma: no appropriate codec Is installed"
            Case 1004
                s = "BassWma: individualization Is needed"
            Case 2000
                s = "BassEnc: ACM codec selection cancelled"
            Case 2100
                s = "BassEnc: Access denied(invalid password)"
            Case 3000
                s = "BassVst: the given effect has no inputs And Is probably a VST instrument And no effect"
            Case 3001
                s = "BassVst: the given effect has no outputs"
            Case 3002
                s = "BassVst: the given effect does Not support realtime processing"
            Case 5000
                s = "BASSWASAPI: no WASAPI available"
            Case 6000
                s = "BASS_AAC: non-streamable due to MP4 atom order (mdat before moov)"
            Case Else
                s = "BASS has no dumcumented message for error code = " & rc
        End Select

        MsgBox("Audio File = " & audio_file & vbCrLf & vbCrLf & msg & vbCrLf & vbCrLf & s & " BASS Error Code:" & rc)

    End Sub

#Region "GetSources"

    ''' <summary>
    ''' Fills the options list with every BASS record device and keeps their info in
    ''' record_device_list. It notes the device flagged as default, and on first use makes that
    ''' default the recording device.
    ''' </summary>
    Sub GetRecordSources()

        Dim i As Integer = 0

        FormOptions.ListBoxRecordInputs.Items.Clear()

        Try

            ' A nonzero error code is reported, but the loop below still runs with whatever count
            ' is held.
            record_device_count = Bass.BASS_RecordGetDeviceCount

            audio_rc = Bass.BASS_ErrorGetCode()
            If audio_rc <> 0 Then
                ShowRecError("BASS RecordGetDeviceCount Error.", audio_rc)
            End If

        Catch ex As Exception
            ShowRecError("BASS RecordGetDeviceCount Error." & vbCrLf & vbCrLf & "BASS Exception: " & ex.ToString(), audio_rc)
        End Try

        For i = 0 To record_device_count - 1

            record_device_info = Bass.BASS_RecordGetDeviceInfo(i)
            record_device_list.Add(record_device_info)
            record_device_name = Bass.BASS_RecordGetDeviceInfo(i).name

            FormOptions.ListBoxRecordInputs.Items.Add(record_device_name)

            ' If more than one device were flagged default, the last one found would win.
            If record_device_info.IsDefault Then
                record_device_default_number = i
                record_device_default_name = record_device_name
            End If

        Next

        ' Only the first call selects the default device. Later calls leave record_device_number
        ' alone and just restore the user's earlier choice in the list.
        If record_device_default_set = False Then
            FormOptions.ListBoxRecordInputs.SelectedIndex = record_device_default_number

            record_device_number = record_device_default_number
            record_device_name = record_device_default_name
            record_device_default_set = True
        Else
            FormOptions.ListBoxRecordInputs.SelectedIndex = record_device_number
        End If

    End Sub

#End Region

End Class
