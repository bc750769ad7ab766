' Polls the scanner by sending "GLG" (reception) and "STS" (status) through SendCommand, splits
' each comma-separated reply into fields, and turns them into form state, indicator colours,
' recording actions and the six display lines mirrored to the optional big and ribbon windows.
' TimerStatus_Tick drives Get_Scanner_Full_Status, which runs reception, then status, then
' Display, and times the cycle. State is shared through form fields: scanner_reception_status and
' scanner_status hold the accepted replies with a trailing comma added, and "#" in scanner_status
' marks a rejected status that Display and Decode_Status_LO_TLO skip. Reception must come before
' Display, because Display reads reception_mode, the channel history and the frequency history
' that Convert_GLG_to_Display_Data sets.
Imports System.IO.Ports
Imports System.Threading
Imports System.Net.NetworkInformation
Imports System.Math
Imports System.Threading.Thread


Partial Public Class FormMain
    Inherits Form

    ''' <summary>
    ''' Runs one poll cycle. The timer is stopped for the whole cycle so it cannot start another one
    ''' while this one runs, including during the Application.DoEvents calls inside Display.
    ''' </summary>
    Public Sub Get_Scanner_Full_Status()
        TimerStatus.Stop()

        ' st1 and st2 bracket all three calls. Convert_GLG_to_Display_Data pauses latency_timer
        ' around notepad work, so that time is not counted in the average.
        st1 = latency_timer.ElapsedMilliseconds
        Get_Reception_Status()
        Get_Status()
        Display()
        st2 = latency_timer.ElapsedMilliseconds

        ' The status tick is throttled to the measured average response time

        status_time_count += 1
        ' This is a running mean over every cycle since start. For example, cycles of 40, 50 and
        ' 61 ms total 151, and 151 \ 3 gives 50.
        status_time_total += st2 - st1
        status_time_average = status_time_total \ status_time_count 'integer divide

        If auto_status_tick Then
            ' The tick becomes twice the mean, so a 50 ms average gives 100. A mean of 0, which
            ' happens when every cycle finishes in under 1 ms, falls back to default_status_tick.
            auto_timer_status_tick = CInt(status_time_average) * 2 'Min with a factor of safety
            If auto_timer_status_tick = 0 Then
                auto_timer_status_tick = default_status_tick
            End If
        End If

        TimerStatus.Start()

    End Sub

    ''' <summary>
    ''' The raw reply is always kept in scanner_status_raw for the test console. scanner_status
    ''' changes only when RC_OK accepts the reply. Validation runs either way, so a rejected reply
    ''' causes the previously held status to be checked again.
    ''' </summary>
    Public Sub Get_Status()
        WriteLog("=> Get_Status()")
        Dim sentence As String = "STS"
        Dim result As String = ""
        If port_enabled Then 'only if connected to scanner
            result = SendCommand(sentence)
            scanner_status_raw = result
            If RC_OK(result, sentence) Then
                scanner_status = result
                ' The added comma closes the last field, so the comma-counting loops in
                ' Validate_STS_Status and Display also count the final field.
                scanner_status = scanner_status + ","  'add terminator
            End If
            Validate_STS_Status()
        Else
        End If
        WriteLog("<= End_Get_Status(" + result + ")")
    End Sub

    ''' <summary>
    ''' Counts commas in scanner_status and takes the text between the first and second comma as the
    ''' line-count field. Its length must be 6 or 4, and the reply then needs at least 14 or 10
    ''' commas. For example, "STS,1111,..." gives start_index 5 and end_index 8, so lines is 4 and
    ''' 10 commas are required. Any failed check forces logging and replaces scanner_status with
    ''' "#".
    ''' </summary>
    Private Sub Validate_STS_Status()
        WriteLog("=> Validate_STS_Status()")

        Dim fields As Integer = 0
        Dim sts_char As String = ""
        Dim lines As Integer = 0
        Dim start_index As Integer = 0
        Dim end_index As Integer = 0
        Dim fields_req As Integer = 0
        Dim rc As Boolean = False

        fields = 0
        For i As Integer = 1 To Len(scanner_status)
            sts_char = Mid(scanner_status, i, 1)
            If sts_char = "," Then
                fields += 1
                If fields = 1 Then
                    start_index = i + 1
                End If
                If fields = 2 Then
                    end_index = i - 1
                End If
            End If
        Next i
        ' With fewer than two commas, end_index stays 0, lines comes out zero or negative, and the
        ' reply is flagged.
        lines = end_index - start_index + 1
        If (lines <> 6 And lines <> 4) Then
            rc = True
            log_data_force = True
            WriteLog("STS Status Display Lines Count = " & CStr(lines))
        End If
        If lines = 6 Then
            fields_req = 14 'Main is 13 + terminator
        ElseIf lines = 4 Then
            fields_req = 10
        Else
            ' An unexpected line count is held to the larger six-line requirement.
            fields_req = 14 'Default 
        End If

        If fields < fields_req Then
            rc = True
            log_data_force = True
            WriteLog("STS Status Field Count = " & CStr(fields - 1))
        End If

        'Discard STS,STS strings here
        If InStr(Mid(scanner_status, 5), "STS,") > 1 Then
            rc = True
            log_data_force = True
            WriteLog("STS Status has more than one STS field")
        End If

        If rc Then
            ' "#" stays in scanner_status until a later reply passes RC_OK. Until then, Display
            ' and Decode_Status_LO_TLO return without changing anything.
            scanner_status = "#"
            log_data_force = True
            WriteLog("STS = " & scanner_status + vbCrLf)
        End If

        WriteLog("<= Validate_STS_Status() Error = " & CStr(rc))

    End Sub

    ''' <summary>
    ''' Sends "GLG". An accepted reply is stored with a comma terminator and converted at once. A
    ''' rejected reply leaves every reception-derived field as it was.
    ''' </summary>
    Public Sub Get_Reception_Status()
        WriteLog("=> Get_Reception_Status()")
        Dim sentence As String = "GLG"
        Dim result As String = ""
        If port_enabled Then 'only if connected to scanner
            result = SendCommand(sentence)
            If RC_OK(result, sentence) Then

                scanner_reception_status = result
                scanner_reception_status = scanner_reception_status + ","  'add terminator
                Convert_GLG_to_Display_Data() 'put this into currently global arrays and variables
            End If
        Else
        End If
        WriteLog("<= Get_Reception_Status(" + result + ")")
    End Sub

    ''' <summary>
    ''' Splits only the first four status fields, indexes 0 to 3, and stops at the fourth comma. It
    ''' then applies the same lock-out pattern test as Display to field 2, the first display line.
    ''' </summary>
    Public Sub Decode_Status_LO_TLO()
        Dim i As Integer = 0
        Dim f_count As Integer = 0
        Dim rc As Integer = 0
        Dim tchar As String = ""
        Dim fields(3) As String

        If scanner_status = "#" Then
            Exit Sub
        End If
        rc = 0
        For i = 1 To Len(scanner_status)
            tchar = Mid(scanner_status, i, 1)
            If tchar = "," Then
                rc = rc + 1
                If rc > 3 Then
                    Exit For
                End If
            Else
                fields(rc) = fields(rc) + tchar
            End If
        Next i


        ' The four-mark test at positions 6 to 9 comes first because it also matches the
        ' three-mark test at 7 to 9. A temporary lock-out therefore never reads as a plain
        ' lock-out.
        Select Case True
            Case Mid(fields(2), 6, 4) = "????"
                lo_flag = False
                tlo_flag = True
            Case Mid(fields(2), 7, 3) = "???"
                lo_flag = True
                tlo_flag = False
            Case Else
                lo_flag = False
                tlo_flag = False
        End Select
    End Sub

    ''' <summary>
    ''' Sleeps for delay ms, polls reception again and reads the tone from field 4. If the new reply
    ''' is rejected, the tone comes from the last accepted reply still held in
    ''' scanner_reception_status.
    ''' </summary>
    Public Sub Tone_Get(delay As Integer)
        Dim i As Integer = 0
        Dim f_count As Integer = 0
        Dim tchar As String = ""
        Dim fields(25) As String

        Thread.Sleep(delay)

        Get_Reception_Status()

        f_count = 0
        For i = 1 To Len(scanner_reception_status)
            tchar = Mid(scanner_reception_status, i, 1)
            If tchar = "," Then
                f_count = f_count + 1
            Else
                fields(f_count) = fields(f_count) + tchar
            End If
        Next i

        ' Convert_GLG_to_Display_Data, called by Get_Reception_Status, has already set
        ' current_tone this same way; this repeats it from the same string.
        current_tone = fields(4)
        If current_tone = "" Then
            current_tone = "0"
        End If
    End Sub

    ''' <summary>
    ''' Splits the reception reply into fields indexed from 0, with the command echo at 0. It uses
    ''' field 1 for frequency, 2 for modulation, 4 for tone, 8 for squelch, 9 for mute and 11 for
    ''' channel. It then updates indicators and drives the record, pause and notepad buttons from
    ''' the mute state.
    ''' </summary>
    Private Sub Convert_GLG_to_Display_Data()
        Dim i As Integer = 0
        Dim f_count As Integer = 0
        Dim tchar As String = ""
        Dim fields(25) As String
        Dim squelchbool As Boolean
        Dim mutebool As Boolean

        f_count = 0
        For i = 1 To Len(scanner_reception_status)
            tchar = Mid(scanner_reception_status, i, 1)
            If tchar = "," Then
                f_count = f_count + 1
            Else
                fields(f_count) = fields(f_count) + tchar
            End If
        Next i

        If fields(1) = "" Then
            current_frequency = "00000000"
        Else
            ' Frequency history shifts only when a frequency is present. This keeps the two
            ' previous readings that Display uses to infer scan direction. An empty field shows
            ' "00000000" without disturbing the history.
            last_frequency_dash = last_frequency
            last_frequency = current_frequency
            current_frequency = fields(1)
        End If

        If fields(2) = "" Then
            current_modulation = "---"
        Else
            reception_mode = fields(2)
            current_modulation = reception_mode
        End If
        ' reception_mode keeps its previous value when field 2 is empty, so the button can show an
        ' older mode while current_modulation reads "---".
        ButtonAMFM.Text = reception_mode

        current_tone = fields(4)
        If current_tone = "" Then
            current_tone = "0"
        End If

        ' Channel history shifts on every call, whether or not a channel was reported.
        last_channel_dash = last_channel
        last_channel = current_channel
        current_channel = fields(11)

        If current_channel = "" Then
            current_channel = ""
        End If

        If current_channel.Trim = "" Then
            current_channel = "0"
        End If

        'Delay low channels
        skip_Tone_Get = False
        ' "0" means no channel. A name and delay are looked up only for channels within
        ' number_scan_channels. CInt raises an error if the channel text is not numeric.
        If current_channel <> "0" And CInt(current_channel) <= number_scan_channels Then
            current_name_tag = scan_banks_chan_name(CInt(current_channel))
            ' skip_Tone_Get is cleared at the start of each call, so it holds only for the current
            ' channel when its delay entry is "0".
            If scan_banks_delay(CInt(current_channel)) = "0" Then
                skip_Tone_Get = True
            End If
            If current_name_tag = "" Then
                current_name_tag = ""
            End If
            If current_name_tag.Trim = "" Then
                current_name_tag = ""
            End If
        Else
            current_name_tag = ""
        End If

        ' The previous squelch state is saved before the update. An empty field is treated as "0",
        ' so CBool reads it as squelch closed.
        squelch_status_last = squelch_status
        If fields(8) = "" Or fields(8) = Nothing Then
            fields(8) = "0"
        End If
        squelchbool = CBool(fields(8))

        squelch_status = squelchbool
        If squelch_status Then
            LabelSquelchIndicator.BackColor = System.Drawing.Color.LightGreen
        Else
            LabelSquelchIndicator.BackColor = System.Drawing.SystemColors.Control
        End If

        mute_status_last = mute_status
        ' A missing mute field defaults to "1". Missing data is therefore treated as muted: the
        ' RSSI poll is skipped and the bar is zeroed.
        If fields(9) = "" Or fields(9) = Nothing Then
            fields(9) = "1"
        End If
        mutebool = CBool(fields(9))

        mute_status = mutebool
        If mute_status Then
            LabelMute.BackColor = System.Drawing.Color.LightGreen
            ' While recording with auto pause, a muted receiver presses Pause only if recording is
            ' not already paused, so repeated cycles do not toggle it.
            If recording_flag Then
                If auto_pause_flag Then
                    If Not pause_flag Then
                        ButtonPause.PerformClick()
                    End If
                End If
            End If
            ProgressBarRSSI.Value = 0
        Else
            ' When unmuted, RSSI is read and the recording buttons react. With auto split, a
            ' frequency that differs from recording_frequency stops and restarts the recording.
            ' Otherwise a paused recording is resumed, and if nothing is recording, auto record
            ' starts one.
            RSSI_Get()
            LabelMute.BackColor = System.Drawing.SystemColors.Control
            If recording_flag Then
                If auto_split_flag Then
                    If current_frequency <> recording_frequency Then
                        ButtonStop.PerformClick()
                        ButtonRecord.PerformClick()
                    Else
                        If auto_pause_flag Then
                            If pause_flag Then
                                ButtonPause.PerformClick()
                            End If
                        End If
                    End If
                Else
                    If auto_pause_flag Then
                        If pause_flag Then
                            ButtonPause.PerformClick()
                        End If
                    End If
                End If
            Else
                If auto_record_flag Then
                    ButtonRecord.PerformClick()
                End If
            End If

            'Add Notepad on activity
            If mute_status <> mute_status_last Then
                If notepad_auto_log Or notepad_auto_save Then
                    ' Pausing latency_timer keeps notepad and TL/O button time out of the
                    ' status-cycle average.
                    latency_timer.Stop()
                    FormNotepad.notepad_add("")
                    If automatic_tlo_flag Then 'Test for TLO activity as well,
                        ButtonTLO.PerformClick()
                    End If
                    latency_timer.Start()
                End If
            End If

        End If

    End Sub

    Public Sub Display()
        Application.DoEvents()
        ' Update the display

        Dim status_count As Integer = 0
        Dim status_char_counter As Integer = 0
        Dim status_line_count As Integer = 0
        Dim fs As String = ""
        Dim status_fields(30) As String
        Dim disp As String = ""
        Dim line1 As String = ""
        Dim line2 As String = ""
        Dim line3 As String = ""
        Dim line4 As String = ""
        Dim line5 As String = ""
        Dim line6 As String = ""
        Dim line7 As String
        Dim line8 As String
        Dim line10 As String
        Dim line11 As String
        Dim line12 As String
        Dim line13 As Boolean
        Dim line1x As String = ""
        Dim line2x As String = ""
        Dim line3x As String = ""
        Dim line4x As String = ""
        Dim line5x As String = ""
        Dim line6x As String = ""
        Dim l1_eash As Boolean = False
        Dim l2_eash As Boolean = False
        Dim l3_eash As Boolean = False
        Dim l4_eash As Boolean = False
        Dim l5_eash As Boolean = False
        Dim l6_eash As Boolean = False
        Dim l2_search_mode As String
        Dim l2_search_mode_scan As String
        Dim temp_frequency As String

        If scanner_status = "#" Then
            Exit Sub
        End If

        If port_enabled Then
            display_active_menu_item = ""

            'Break status into its fields
            status_line_count = 0
            For status_count = 1 To Len(scanner_status)
                fs = Mid(scanner_status, status_count, 1)
                If fs = "," Then
                    status_line_count = status_line_count + 1
                    If status_line_count > 30 Then
                        Exit For
                    End If
                Else
                    status_fields(status_line_count) = status_fields(status_line_count) + fs
                End If
            Next status_count

            status_char_counter = Len(status_fields(1))

            ' A line-count field of four characters or fewer means a four-line display, so large
            ' fonts are used. Longer fields use the medium and small sizes.
            If status_char_counter <= 4 Then
                Set_Disp_Font(TextBoxDispLine1, font_large)
                Set_Disp_Font(TextBoxDispLine4, font_large)
                Set_Disp_Font(TextBoxDispLine5, font_large)
                Set_Disp_Font(TextBoxDispLine6, font_large)
            Else
                Set_Disp_Font(TextBoxDispLine1, font_medium)
                Set_Disp_Font(TextBoxDispLine4, font_small)
                Set_Disp_Font(TextBoxDispLine5, font_small)
                Set_Disp_Font(TextBoxDispLine6, font_medium)
            End If
            'format line 1 from field 2
            disp = status_fields(2)
            line1 = "  "
            line2 = "  "
            line3 = "  "
            line4 = "  "
            line5 = "  "
            line6 = "  "
            If InStr(disp, "?") > 0 Then l1_eash = True 'Check for un-initialised cell

            If Mid(disp, 1, 1) = "?" Then
                line1 = "F "
                function_active = True
            Else
                function_active = False
            End If

            If Mid(disp, 2, 4) = "????" Then
                line2 = "Hold "
                hold_active = True
                ' Hold sets scanner_scanning to False. The line-2 handling below also clears the
                ' scan flags when hold_active is set.
                scanner_scanning = False
            Else
                hold_active = False
            End If

            Select Case True
                Case Mid(disp, 6, 4) = "????"
                    line3 = "TL/O "
                    tlo_flag = True
                    lo_flag = False
                Case Mid(disp, 7, 3) = "???"
                    line3 = "L/O  "
                    lo_flag = True
                    tlo_flag = False
                Case Else
                    lo_flag = False
                    tlo_flag = False
                    line3 = "     "
            End Select


            signal_present_last = signal_present
            ' When no signal is marked, the RSSI bars on the main window and on any enabled big or
            ' ribbon window are zeroed.
            If Mid(disp, 11, 1) = "?" Then
                line4 = "Sig "
                signal_present = True
            Else
                signal_present = False
                ProgressBarRSSI.Value = 0
                If big_display_enabled Then
                    FormBigDisplay.ProgressBar1.Value = 0
                End If
                If ribbon_display_enabled Then
                    FormRibbonDisplay.ProgressBar1.Value = 0
                End If

            End If
            ' Key takes precedence. When it matches, the battery marks are not checked and line6
            ' stays blank.
            Select Case True
                Case Mid(disp, 13, 2) = "??"
                    line5 = "Key"
                Case Mid(disp, 15, 2) = "??"
                    line6 = "Bat"
                Case Else
                    line6 = Mid(disp, 13, 4)
            End Select

            If l1_eash Then
                line1x = line1 + line2 + line3 + line4 + line5 + line6
            Else
                line1x = disp
            End If

            ' For a line carrying the marker, its right-trimmed text becomes
            ' display_active_menu_item. Lines are checked from 1 to 4, so the last marked line
            ' wins; the value is reset to "" at the start of each call.
            If status_fields(3) = "****************" Then 'Look for DISP_HOLD marker
                TextBoxDispLine1.BackColor = System.Drawing.SystemColors.ActiveCaption
                display_active_menu_item = RTrim(line1x)
            Else
                TextBoxDispLine1.BackColor = System.Drawing.Color.Orange
            End If

            'format line 2 into field 4
            disp = status_fields(4)
            If InStr(disp, "?") > 0 Then l2_eash = True 'Check for un-initialised cell
            If l2_eash Then
                line2x = disp
            Else
                line2x = disp
            End If
            audio_file_name_alternate = line2x 'pass to celar wave effect KISS 
            screen_tag_name = line2x

            If screen_tag_name = "" Then
                screen_tag_name = ""
            Else
                screen_tag_name = screen_tag_name.Trim
            End If

            l2_search_mode = Mid(line2x, 1, 2).ToUpper
            l2_search_mode_scan = Mid(line2x, 1, 3).ToUpper

            temp_frequency = "?"
            ButtonLO.Enabled = True
            ButtonTLO.Enabled = True
            If hold_active Then
                'no scan direction in hold mode
                scan_scan_active = False
                custom_scan_active = False
                service_scan_active = False
                scanner_scanning = False
            Else
                scanner_scanning = True
                ' Bank scan takes its direction from scan_direction and disables the LO and TLO
                ' buttons, which were re-enabled above on every call.
                If l2_search_mode = "BA" Or l2_search_mode = "SC" Then
                    scan_scan_active = True
                    scanner_scanning = True
                    temp_frequency = scan_direction
                    ButtonLO.Enabled = False
                    ButtonTLO.Enabled = False
                Else
                    scan_scan_active = False
                End If

                If l2_search_mode = "SE" Or l2_search_mode = "CU" Then
                    custom_scan_active = True
                    scanner_scanning = True
                    temp_frequency = search_direction
                Else
                    custom_scan_active = False
                End If

                ' Each model flag has its own set of service-search codes that select
                ' service_direction.
                If ubc125xlt Then
                    If l2_search_mode = "EM" Or l2_search_mode = "FR" Or l2_search_mode = "PM" Or l2_search_mode = "MA" Or l2_search_mode = "AI" Or l2_search_mode = "CB" Or l2_search_mode = "HA" Then
                        service_scan_active = True
                        scanner_scanning = True
                        temp_frequency = service_direction
                    Else
                        service_scan_active = False
                    End If
                End If

                If bc125at Then
                    If l2_search_mode = "PO" Or l2_search_mode = "FI" Or l2_search_mode = "EM" Or l2_search_mode = "HA" Or l2_search_mode = "MA" Or l2_search_mode = "RA" Or l2_search_mode = "CI" Or l2_search_mode = "MI" Or l2_search_mode = "CB" Or l2_search_mode = "FR" Or l2_search_mode_scan = "RAC" Then
                        service_scan_active = True
                        scanner_scanning = True
                        temp_frequency = service_direction
                    Else
                        service_scan_active = False
                    End If
                End If

                If ubc126at Then
                    If l2_search_mode = "AI" Or l2_search_mode = "MA" Or l2_search_mode = "UH" Or l2_search_mode = "CB" Or l2_search_mode = "PO" Or l2_search_mode = "FI" Or l2_search_mode = "AM" Or l2_search_mode = "RA" Or l2_search_mode_scan = "RAC" Then
                        service_scan_active = True
                        scanner_scanning = True
                        temp_frequency = service_direction
                    Else
                        service_scan_active = False
                    End If
                End If

                If ae125h Then
                    If l2_search_mode = "EM" Or l2_search_mode = "FR" Or l2_search_mode = "PM" Or l2_search_mode = "MA" Or l2_search_mode = "AI" Or l2_search_mode = "CB" Or l2_search_mode = "HA" Then
                        service_scan_active = True
                        scanner_scanning = True
                        temp_frequency = service_direction
                    Else
                        service_scan_active = False
                    End If
                End If
            End If

            If status_fields(5) = "****************" Then 'Look for DISP_HOLD marker
                TextBoxDispLine2.BackColor = System.Drawing.SystemColors.ActiveCaption
                display_active_menu_item = RTrim(line2x)
            Else
                TextBoxDispLine2.BackColor = System.Drawing.Color.Orange
            End If

            'format line 3 into field 6, resolving the scan direction indicator
            line3x = status_fields(6)
            disp = status_fields(6)
            If InStr(disp, "?") > 0 Then l3_eash = True 'Check for un-initialised cell
            If l3_eash Then
                ' Position 16 is the direction cell. If no mode supplied a direction, one is
                ' inferred from history: bank scan compares channel numbers, other modes compare
                ' frequencies, and an equal or higher value gives "u". For example, channels 12
                ' now and 15 before with 10 earlier give "u", because 15 is greater than 10. With
                ' 20 earlier they give "d".
                If Mid(disp, 16) = "?" Then
                    If temp_frequency = "?" Then 'Check whether directions no events is none seen so resolve with historical informations
                        If scan_scan_active Then ' Check whether in SCAN mode
                            If CInt(current_channel) >= CInt(last_channel) Then
                                temp_frequency = "u"
                            Else
                                If Val(last_channel) > Val(last_channel_dash) Then
                                    temp_frequency = "u"
                                Else
                                    temp_frequency = "d"
                                End If
                            End If
                        Else
                            If CInt(current_frequency) >= CInt(last_frequency) Then
                                temp_frequency = "u"
                            Else
                                ' The two earlier frequencies are compared as text. This follows
                                ' numeric order only when both strings have the same length.
                                If last_frequency > last_frequency_dash Then
                                    temp_frequency = "u"
                                Else
                                    temp_frequency = "d"
                                End If
                            End If
                        End If 'if scan
                    End If ' just add the directions  
                    ' The Mid statement overwrites character 16 in place with the resolved
                    ' direction letter.
                    Mid(disp, 16, 1) = temp_frequency
                End If 'directions
                line3x = disp
            Else
                line3x = disp
            End If

            screen_chan_number = Mid(line3x, 1, 5) 'Means the line 3 text without the directional arrows
            If screen_chan_number = "" Then
                screen_chan_number = ""
            Else
                screen_chan_number = screen_chan_number.Trim
            End If

            If status_fields(7) = "****************" Then 'Look for DISP_HOLD marker
                TextBoxDispLine3.BackColor = System.Drawing.SystemColors.ActiveCaption
                display_active_menu_item = RTrim(line3x)
            Else
                TextBoxDispLine3.BackColor = System.Drawing.Color.Orange
            End If

            'format line 4 into stand alone line
            line4 = "  "
            line5 = "   "
            line6 = "     "
            line7 = "       "
            line8 = "  "

            'format line 4 from field 8
            disp = status_fields(8)
            If InStr(disp, "?") > 0 Then l4_eash = True 'Check for un-initialised cell

            If Mid(disp, 1, 1) = "?" Then
                line4 = "P "
            End If

            If Mid(disp, 2, 3) = "???" Then
                line5 = reception_mode + " "
            End If

            If Mid(disp, 6, 2) = "??" Then 'Force to active because in Main would not know where the OLD data is
                If priority_mode = "1" Then line6 = "PRIi  "
                If priority_mode = "2" Then line6 = "PRI+ "
                If priority_mode = "3" Then line6 = "PDND "
            End If

            line7 = Mid(disp, 9, 6) + " "

            If Mid(disp, 15, 2) = "??" Then 'Force to active because in Main would not know where the OLD data is 
                If cc_mode = "1" Then line8 = "CCPRI"
                If cc_mode = "2" Then line8 = "CCDND"
                If cc_mode = "3" Then line8 = "CCONLY"
            End If

            If l4_eash Then
                line4x = line4 + line5 + line6 + line7 + line8
            Else
                line4x = disp
            End If
            If status_fields(9) = "****************" Then 'Look for DISP_HOLD marker
                TextBoxDispLine4.BackColor = System.Drawing.SystemColors.ActiveCaption
                display_active_menu_item = RTrim(line4x)
            Else
                TextBoxDispLine4.BackColor = System.Drawing.Color.Orange
            End If

            'format line5 into stand alone line
            disp = status_fields(10)
            If InStr(disp, "?") > 0 Then l5_eash = True 'Check for un-initialised cell
            If Mid(disp, 15, 2) = "??" Then
                Mid(disp, 15, 2) = "CC"
            End If
            If Mid(disp, 6, 3) = "???" Then 'Force to active because in Main would not know where the OLD data is
                Mid(disp, 6, 3) = "SCR"
            End If
            If l5_eash Then
                line5x = disp
            Else
                line5x = disp
            End If

            'format line 6 from field 12
            line10 = ""
            line11 = "          "
            line12 = " "
            line13 = False

            disp = status_fields(12)
            If InStr(disp, "?") > 0 Then l6_eash = True 'Check for un-initialised cell

            Select Case True
                Case (Mid(disp, 2, 15) = "???????????????")
                    Dim linex As Integer = CInt(Mid$(line5x, 15, 2))
                    disp = "".PadRight(linex, pad_star)
                    line13 = True 'Means fill not raw data
                Case Else
                    If Mid(disp, 1, 3) = "???" Then
                        If scan_scan_active Or scan_scan_last_active Then
                            line10 = "BNK:"
                        End If
                        If service_scan_active Or service_scan_last_active Then
                            line10 = "SVC:"
                        End If
                        If custom_scan_active Or custom_scan_last_active Then
                            line10 = "SRC:"
                        End If
                        If Mid(line3x, 1, 2) = "CH" Then
                            line10 = "BNK:" 'This means no tag information available 
                        End If
                        If cc_only_mode Then
                            line10 = "BND:"
                        End If
                    End If
                    If Mid(disp, 14, 1) = "?" Then
                        line12 = "C"
                    End If
            End Select

            If line13 Then
                line6x = " " + disp
            ElseIf l6_eash Then
                ' The rebuilt line is the label, then characters 4 to 13, then "C" when position
                ' 14 is marked.
                line6x = line10 + Mid(disp, 4, 10) + line12
            Else
                line6x = disp
            End If

            If status_char_counter = 4 Then 'Four line display has no lines 5 and 6
                line5x = ""
                line6x = ""
            End If

            Scanner_Update_Display()

            TextBoxDispLine1.Text = line1x
            TextBoxDispLine2.Text = line2x
            TextBoxDispLine3.Text = line3x
            TextBoxDispLine4.Text = line4x
            TextBoxDispLine5.Text = line5x
            TextBoxDispLine6.Text = line6x

            ' The same six strings are copied to the big and ribbon windows, so all enabled views
            ' show identical text.
            If big_display_enabled Then 'Update big display
                FormBigDisplay.RichTextBox1.Text = line1x
                FormBigDisplay.RichTextBox2.Text = line2x
                FormBigDisplay.RichTextBox3.Text = line3x
                FormBigDisplay.RichTextBox4.Text = line4x
                FormBigDisplay.RichTextBox5.Text = line5x
                FormBigDisplay.RichTextBox6.Text = line6x
            End If

            If ribbon_display_enabled Then 'Update ribbon display
                FormRibbonDisplay.RichTextBox1.Text = line1x
                FormRibbonDisplay.RichTextBox2.Text = line2x
                FormRibbonDisplay.RichTextBox3.Text = line3x
                FormRibbonDisplay.RichTextBox4.Text = line4x
                FormRibbonDisplay.RichTextBox5.Text = line5x
                FormRibbonDisplay.RichTextBox6.Text = line6x
            End If

            If TestConsole.Enabled Then 'Update test console
                TestConsole.TextBoxStatus.Text = scanner_status_raw
                TestConsole.TextBoxReception.Text = scanner_reception_status
                TestConsole.TextBoxRSSI.Text = scanner_rssi_status
            End If
        Else
        End If
        ' This check sits outside the port_enabled test, so it runs even when no scanner is
        ' connected.
        If current_frequency <> ftp_html_freq_last Then
            If ftp_html_file_enable Then 'Dual mode use the same timer in background instead of special dedicated timers/code
                ftp_html(squelch_status, False)
            End If
        End If

        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Builds a new bold font only when the style, size or name differs, so unchanged boxes keep
    ''' their current Font object on each cycle.
    ''' </summary>
    Private Sub Set_Disp_Font(box As TextBox, size As Single)
        Dim f As System.Drawing.Font = box.Font
        If f.Bold AndAlso f.Size = size AndAlso f.Name = font_name Then
            Exit Sub
        End If
        box.Font = New System.Drawing.Font(font_name, size, FontStyle.Bold)
    End Sub

    ''' <summary>
    ''' When scanner_status_allowed is False, the timer keeps ticking but no poll is made.
    ''' </summary>
    Private Sub TimerStatus_Tick(sender As Object, e As EventArgs) Handles TimerStatus.Tick
        If scanner_status_allowed Then
            Get_Scanner_Full_Status()
        End If
    End Sub
End Class
