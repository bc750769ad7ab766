' Reads and writes scanner settings (global lockout frequencies, battery charge setting and
' voltage, key beep and lock, backlight) by building three-letter commands, sending them through
' SendCommand and updating form fields and controls from the replies. Setters wrap their command
' in Program_Mode ENTER and EXIT; these do nothing while program mode is LOCKed, so a caller can
' keep the scanner in one program session across many calls. SendCommand reopens the port if
' needed, sends, waits through SerialPort_GetResponse and retries when the reply carries the
' timeout marker. When port_enabled is False, getters do nothing and most setters still update the
' form's state. WriteLog writes the timestamped run log that every routine calls on entry and
' exit.
Imports System.IO.Ports
Imports Un4seen.Bass


Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds global_lockout_freq from the scanner. It sends one GLF request with the "***"
    ''' option and does not store that reply, then sends up to number_global_lockout_freqs plain GLF
    ''' requests, one list entry per reply.
    ''' </summary>
    Sub Lockout_Freqs_Get()


        WriteLog("=> Lockout_Freqs_Get("")")

        If port_enabled = True Then
            Dim response As String = ""
            Dim count As Integer = 0
            Dim freq As String = "***"

            response = Global_Lockout_Frequency_Get(freq)

            ' Only the counter restarts. Earlier entries are not cleared, so
            ' global_lockout_freq_count is what tells how many entries this pass filled.
            global_lockout_freq_count = 0

            For count = 1 To number_global_lockout_freqs
                response = Global_Lockout_Frequency_Get("")
                ' Replies of "-1" or a single space are neither stored nor counted. Any other
                ' reply, including an empty one, goes into the slot numbered by the loop counter.
                If response <> "-1" And response <> " " Then
                    global_lockout_freq(count) = response
                    global_lockout_freq_count = global_lockout_freq_count + 1
                Else
                End If

                ' "-1" ends the read early. With two lockouts on the scanner, slots 1 and 2 are
                ' filled, the count is 2, and the third reply of "-1" stops the loop.
                If response = "-1" Then
                    Exit For
                End If

            Next count

        Else
            'PASS
        End If

        WriteLog("<= Lockout_Freqs_Get("")")

    End Sub

    ''' <summary>
    ''' Adds freq to the scanner's global lockout list with LOF inside program mode. On an accepted
    ''' reply it rereads the whole list so the cached copy matches the scanner.
    ''' </summary>
    Sub Global_Lockout_Frequency_Set(ByVal freq As String)

        WriteLog("=> Global_Lockout_Frequency_Set(" & freq & ")")

        If port_enabled = True Then

            Dim cmd As String = "LOF"
            Dim cmd_result As String = ""

            ' "00000000" counts as no frequency: nothing is sent and the exit log line is skipped
            ' as well.
            If freq = "00000000" Then
                Exit Sub
            End If

            ' For example, freq "01550000" gives the command "LOF,01550000".
            cmd = cmd & "," & freq

            Program_Mode("ENTER")
            cmd_result = SendCommand(cmd)
            Program_Mode("EXIT")

            ' The list is refreshed only when RC_OK accepts the reply. A rejected command leaves
            ' the cached list as it was.
            If RC_OK(cmd_result, cmd) = True Then
                Lockout_Freqs_Get()
            End If

        Else
            'Pass
        End If

        WriteLog("<= Global_Lockout_Frequency_Set(" & freq & ")")

    End Sub

    ''' <summary>
    ''' Same steps as Global_Lockout_Frequency_Set but with ULF to remove a lockout, and with no
    ''' "00000000" guard.
    ''' </summary>
    Sub Global_Lockout_Frequency_Unlock(ByVal freq As String)

        WriteLog("=> Global_Lockout_Frequency_Unlock(" & freq & ")")

        If port_enabled = True Then

            Dim cmd As String = "ULF"
            Dim cmd_result As String = ""

            cmd = cmd & "," & freq

            Program_Mode("ENTER")
            cmd_result = SendCommand(cmd)
            Program_Mode("EXIT")

            If RC_OK(cmd_result, cmd) = True Then
                Lockout_Freqs_Get()
            End If

        Else
            'Pass
        End If

        WriteLog("<= Global_Lockout_Frequency_Unlock(" & freq & ")")

    End Sub

    ''' <summary>
    ''' Sends GLF, adding ",opt" when opt is not empty, without entering program mode. It returns
    ''' the reply text after the four-character echo: "GLF,01550000" gives "01550000", and "GLF,-1"
    ''' gives "-1". The result is "" when the port is disabled or RC_OK rejects the reply.
    ''' </summary>
    Function Global_Lockout_Frequency_Get(ByVal opt As String) As String

        WriteLog("=> Global_Lockouts_Get()")

        Dim cmd As String = "GLF"
        Dim cmd_result As String = ""
        Dim freq As String = ""

        If port_enabled = True Then

            If opt <> "" Then
                cmd = cmd & "," & opt
            End If

            cmd_result = SendCommand(cmd)
            If RC_OK(cmd_result, cmd) = True Then
                freq = Strings.Mid(cmd_result, 5)
            End If

        Else
            'PASS
        End If

        WriteLog("<= Global_Lockouts_Get(" & freq & ")")

        Global_Lockout_Frequency_Get = freq

    End Function

    ''' <summary>
    ''' Reads the raw battery ADC count with BAV, converts it to volts, stores the result in
    ''' battery_voltage and shows it in TextBoxBatV. The form's other routines do not use this
    ''' value.
    ''' </summary>
    Private Sub Battery_Voltage_Get()

        WriteLog("=> Battery_Voltage_Get()")

        Dim cmd As String = "BAV"
        Dim cmd_result As String = "0"
        Dim voltage As Single = 0
        ' Works out to about 197.82 ADC counts per volt.
        Dim voltage_divider As Single = 1024 / 5.1764705882352941 '1024 = max value of ADC on scanner, 5.18V = ADC full-scale input voltage on scanner
        Dim response As String = ""

        If port_enabled = True Then

            response = SendCommand(cmd)
            If RC_OK(response, cmd) = True Then

                ' Only the three characters after "BAV," are read. An empty field becomes "0", so
                ' the conversion gives 0 V instead of failing.
                cmd_result = Strings.Mid(response, 5, 3)

                If cmd_result = "" Then
                    cmd_result = "0"
                End If

                ' Worked example: "BAV,800" gives 800 / 197.82 ≈ 4.044. The first four characters
                ' of that text give the display "4.04V".
                voltage = CType(cmd_result, Single) / voltage_divider
                battery_voltage = voltage
                cmd_result = CType(voltage, String)
                TextBoxBatV.Text = Strings.Mid(cmd_result, 1, 4) & "V"

            End If

        Else
            'PASS
        End If

        WriteLog("<= Battery_Voltage_Get(" & response & ")")

    End Sub

    ''' <summary>
    ''' Reads the BSV charge setting: the one or two characters after "BSV,". For example, "BSV,12"
    ''' stores battery "12", shows "12 &gt;2100mAh" and moves the track bar to 12. The string is
    ''' converted implicitly for TrackBar.Value, which throws if the value is outside the bar's
    ''' range.
    ''' </summary>
    Private Sub Battery_Get()

        WriteLog("=> Battery_Get()")

        If port_enabled = True Then

            Dim cmd As String = "BSV"
            Dim cmd_result As String = ""
            Dim batt_units As String = "Hours"

            Program_Mode("ENTER")
            cmd_result = SendCommand(cmd)
            Program_Mode("EXIT")

            If RC_OK(cmd_result, cmd) = True Then
                battery = Strings.Mid(cmd_result, 5, 2)
                batt_units = Battery_Units(battery)
                TextBoxBattery.Text = battery & " " & batt_units
                TrackBarBattery.Value = battery
            End If

        Else
            'Pass
        End If

        WriteLog("<= Battery_Get(" & battery & ")")

    End Sub

    ''' <summary>
    ''' Sends BSV with the new setting. The form state changes only on an accepted reply, or
    ''' directly when no port is enabled.
    ''' </summary>
    Private Sub Battery_Set(ByVal batt As String)

        WriteLog("=> Battery_Set(" & batt & ")")

        Dim cmd As String = "BSV"
        Dim cmd_result As String = ""
        Dim batt_units As String = ""

        ' These three models top out at 14. A request of "16" is sent as "BSV,14" and stored as
        ' "14". A non-numeric batt makes CType throw here.
        If ubc125xlt Or ubc126at Or ae125h Then
            If CType(batt, Integer) > 14 Then
                batt = "14"
            End If
        End If

        If port_enabled = True Then

            cmd = cmd & "," & batt

            Program_Mode("ENTER")
            cmd_result = SendCommand(cmd)
            Program_Mode("EXIT")

            If RC_OK(cmd_result, cmd) = True Then
                battery = batt
                batt_units = Battery_Units(battery)
                TextBoxBattery.Text = battery & " " & batt_units
                TrackBarBattery.Value = battery
            End If

        Else
            ' With no port, the form still tracks the chosen value, so it can be saved and later
            ' sent.
            battery = batt
            batt_units = Battery_Units(battery)
            TextBoxBattery.Text = battery & " " & batt_units
            TrackBarBattery.Value = battery
        End If

        WriteLog("<= Battery_Set(" & battery & ")")

    End Sub

    ''' <summary>
    ''' Turns a charge setting into its display unit. "9" to "16" map to capacity thresholds, "1"
    ''' gives the singular "Hour", and everything else gives "Hours" (for example "8 Hours").
    ''' Matching is on the exact string, so "09" also falls to "Hours".
    ''' </summary>
    Private Function Battery_Units(ByVal battery As String) As String

        Dim batt_units As String

        Select Case battery
            Case "9"
                batt_units = ">1500mAh"
            Case "10"
                batt_units = ">1800mAh"
            Case "11"
                batt_units = ">2000mAh"
            Case "12"
                batt_units = ">2100mAh"
            Case "13"
                batt_units = ">2200mAh"
            Case "14"
                batt_units = ">2300mAh"
            Case "15"
                batt_units = ">2500mAh"
            Case "16"
                batt_units = ">2700mAh"
            Case "1"
                batt_units = "Hour"
            Case Else
                batt_units = "Hours"
        End Select

        Battery_Units = batt_units

    End Function

    ''' <summary>
    ''' Reads the KBP key setting inside program mode, keeps the text after "KBP," in keystat and
    ''' splits it with KeyStat_decode.
    ''' </summary>
    Private Sub KeyStat_Get()

        WriteLog("=> KeyStat_Get()")

        If port_enabled = True Then

            Dim cmd As String = "KBP"
            Dim cmd_result As String = ""

            Program_Mode("ENTER")
            cmd_result = SendCommand(cmd)
            Program_Mode("EXIT")

            If RC_OK(cmd_result, cmd) = True Then
                keystat = Strings.Mid(cmd_result, 5)
                KeyStat_decode()
            End If

        Else
            'Pass
        End If

        WriteLog("<= KeyStat_Get(" & key_beep & "," & key_lock & ")")

    End Sub

    ''' <summary>
    ''' key_stat uses the same "beep,lock" form the scanner returns, such as "99,1". With no port
    ''' the value is decoded anyway, so the checkboxes and fields still follow the request.
    ''' </summary>
    Public Sub KeyStat_Set(ByVal key_stat As String)

        WriteLog("=> KeyStat_Set(" & key_stat & ")")

        Dim cmd As String = "KBP"
        Dim cmd_result As String = ""

        If port_enabled = True Then

            cmd = cmd & "," & key_stat

            Program_Mode("ENTER")
            cmd_result = SendCommand(cmd)
            Program_Mode("EXIT")

            If RC_OK(cmd_result, cmd) = True Then
                keystat = key_stat
                KeyStat_decode()
            End If

        Else
            'Pass
            keystat = key_stat
            KeyStat_decode()
        End If

        WriteLog("<= KeyStat_Set(" & key_stat & ")")

    End Sub

    ''' <summary>
    ''' Splits keystat into key_beep and key_lock. The beep field can be one or two characters wide,
    ''' and the position of the first comma tells which.
    ''' </summary>
    Private Sub KeyStat_decode()

        ' A comma in third place means a two-digit beep: "99,1" gives beep "99" and lock "1".
        ' Otherwise "0,1" gives beep "0" and lock "1".
        If Strings.Mid(keystat, 3, 1) = "," Then
            key_beep = Strings.Mid(keystat, 1, 2)
            key_lock = Strings.Mid(keystat, 4, 1)
        Else
            key_beep = Strings.Mid(keystat, 1, 1)
            key_lock = Strings.Mid(keystat, 3, 1)
        End If

        ' The checkboxes change only during a scanner load or sync. At other times only the fields
        ' are updated. Beep "99" clears the box and beep "0" ticks it. Any other beep or lock
        ' value leaves its box unchanged.
        If scanner_load = True Or scanner_sync = True Then

            If key_beep = "99" Then
                CheckBoxKeyBeep.CheckState = CheckState.Unchecked
            End If

            If key_beep = "0" Then
                CheckBoxKeyBeep.CheckState = CheckState.Checked
            End If

            If key_lock = "0" Then
                CheckBoxKeyLock.CheckState = CheckState.Unchecked
            End If

            If key_lock = "1" Then
                CheckBoxKeyLock.CheckState = CheckState.Checked
            End If

        End If

    End Sub

    ''' <summary>
    ''' Reads BLT inside program mode and keeps the two characters after "BLT,", which may be a
    ''' digit such as "4" or a mnemonic such as "AO". Backlight_Select then updates the text box and
    ''' track bar.
    ''' </summary>
    Private Sub Backlight_Get()

        WriteLog("=> Backlight_Get()")

        If port_enabled = True Then

            Dim cmd As String = "BLT"
            Dim display As String = ""
            Dim cmd_result As String = ""

            Program_Mode("ENTER")
            cmd_result = SendCommand(cmd)
            Program_Mode("EXIT")

            If RC_OK(cmd_result, cmd) = True Then
                backlight = Strings.Mid(cmd_result, 5, 2)
                display = Backlight_Select(backlight)
            End If

        Else
            'PASS
        End If

        WriteLog("<= Backlight_Get(" & backlight & ")")

    End Sub

    ''' <summary>
    ''' Sends "BLT," plus value. backlight and the controls change on an accepted reply, or directly
    ''' when no port is enabled.
    ''' </summary>
    Private Sub Backlight_Set(ByVal value As String)

        WriteLog("=> Backlight_Set(" & value & ")")

        If port_enabled = True Then

            Dim cmd As String = "BLT"
            Dim cmd_result As String = ""

            cmd = cmd & "," & value

            Program_Mode("ENTER")
            cmd_result = SendCommand(cmd)
            Program_Mode("EXIT")

            If RC_OK(cmd_result, cmd) = True Then
                backlight = value
                Backlight_Select(value)
            End If

        Else
            backlight = value
            Backlight_Select(value)
        End If

        WriteLog("<= Backlight_Set(" & value & ")")

    End Sub

    ''' <summary>
    ''' Accepts either the numeric code 0–4 or the two-letter mnemonic. Both forms give the same
    ''' text and track-bar index, and the function returns the mnemonic: "3" and "KS" both show "Key
    ''' + SQL" at index 3 and return "KS". An unknown or empty value blanks the text, sets index 0
    ''' and returns "".
    ''' </summary>
    Private Function Backlight_Select(ByVal backlight As String) As String

        Dim display As String = ""
        Dim mode As String = ""
        Dim mode_idx As Integer = 0

        Select Case backlight

            Case "0"
                display = "Always Off"
                mode = "AF"
                mode_idx = 0

            Case "1"
                display = "Squelch"
                mode = "SQ"
                mode_idx = 1

            Case "2"
                display = "Keypress"
                mode = "KY"
                mode_idx = 2

            Case "3"
                display = "Key + SQL"
                mode = "KS"
                mode_idx = 3

            Case "4"
                display = "Always On"
                mode = "AO"
                mode_idx = 4

            'Modes should not be sent, but return by some scanners!
            Case "AF"
                display = "Always Off"
                mode = "AF"
                mode_idx = 0

            Case "SQ"
                display = "Squelch"
                mode = "SQ"
                mode_idx = 1

            Case "KY"
                display = "Keypress"
                mode = "KY"
                mode_idx = 2

            Case "KS"
                display = "Key + SQL"
                mode = "KS"
                mode_idx = 3

            Case "AO"
                display = "Always On"
                mode = "AO"
                mode_idx = 4

        End Select

        ' The controls are set even for an unknown value, so the track bar then jumps to position
        ' 0.
        TextBoxBacklight.Text = display
        TrackBarBacklight.Value = mode_idx

        Backlight_Select = mode

    End Function

    ''' <summary>
    ''' LOCK and UNLOCK send PRG and EPG and change program_mode_locked. ENTER and EXIT send the
    ''' same two commands for a single setter but are skipped while locked.
    ''' </summary>
    Sub Program_Mode(ByVal action As String)

        WriteLog("=> Program_Mode(" & action & ")")

        Dim cmd As String = ""
        Dim cmd_result As String = ""

        action.ToUpper()

        If action = "LOCK" Then
            cmd = "PRG"
        ElseIf action = "UNLOCK" Then
            cmd = "EPG"
        ElseIf action = "ENTER" Then
            ' While locked, each setter's ENTER/EXIT pair becomes a no-op, so a batch run between
            ' LOCK and UNLOCK stays in one program session.
            If program_mode_locked = True Then
                Exit Sub
            End If
            cmd = "PRG"
        ElseIf action = "EXIT" Then
            If program_mode_locked = True Then
                Exit Sub
            End If
            cmd = "EPG"
        Else
            MsgBox("Oooops- Neither LOCK, UNLOCK, ENTER or EXIT specified on call")
        End If

        If port_enabled = True Then

            cmd_result = SendCommand(cmd)

            ' The lock flag changes only when the scanner accepts the command. A rejected LOCK
            ' leaves ENTER and EXIT working as before.
            If RC_OK(cmd_result, cmd) = True Then

                If action = "LOCK" Then
                    program_mode_locked = True
                End If

                If action = "UNLOCK" Then
                    program_mode_locked = False
                End If

            End If

        Else
            'PASS
        End If

        WriteLog("<= Program_Mode(" & cmd_result & ")")

    End Sub

    ''' <summary>
    ''' Returns True when freq falls in a gap of the selected model's range, and then also plays the
    ''' Hand sound and reports the frequency through FormData_Error, converted with FreqMHz. Each
    ''' model flag adds its own gaps, so if several flags are set their gaps combine. If none is
    ''' set, the result is False. The bounds are exclusive: on ubc125xlt, 880000 is in band and
    ''' 880001 is out.
    ''' </summary>
    Function Check_out_of_band(ByVal freq As Integer) As Boolean

        Dim out_of_band As Boolean = False

        If ubc125xlt = True Then
            If freq < 250000 Then
                out_of_band = True
            End If
            If freq > 880000 And freq < 1080000 Then
                out_of_band = True
            End If
            If freq > 1740000 And freq < 2250000 Then
                out_of_band = True
            End If
            If freq > 5120000 And freq < 8060000 Then
                out_of_band = True
            End If
            If freq > 9600000 Then
                out_of_band = True
            End If
        End If

        ' This model's second gap starts lower, at 540000. It adds a gap from 3800000 to 4000000
        ' and counts everything above 5120000 as out of band.
        If bc125at = True Then
            If freq < 250000 Then
                out_of_band = True
            End If
            If freq > 540000 And freq < 1080000 Then
                out_of_band = True
            End If
            If freq > 1740000 And freq < 2250000 Then
                out_of_band = True
            End If
            If freq > 3800000 And freq < 4000000 Then
                out_of_band = True
            End If
            If freq > 5120000 Then
                out_of_band = True
            End If
        End If

        ' Same as ubc125xlt except that the third gap starts at 5200000 instead of 5120000.
        If ubc126at = True Then
            If freq < 250000 Then
                out_of_band = True
            End If
            If freq > 880000 And freq < 1080000 Then
                out_of_band = True
            End If
            If freq > 1740000 And freq < 2250000 Then
                out_of_band = True
            End If
            If freq > 5200000 And freq < 8060000 Then
                out_of_band = True
            End If
            If freq > 9600000 Then
                out_of_band = True
            End If
        End If

        If ae125h = True Then
            If freq < 250000 Then
                out_of_band = True
            End If
            If freq > 880000 And freq < 1080000 Then
                out_of_band = True
            End If
            If freq > 1740000 And freq < 2250000 Then
                out_of_band = True
            End If
            If freq > 5120000 And freq < 8060000 Then
                out_of_band = True
            End If
            If freq > 9600000 Then
                out_of_band = True
            End If
        End If

        If out_of_band = True Then
            System.Media.SystemSounds.Hand.Play()
            FormData_Error.out_of_band(FreqMHz(CType(freq, String)))
        End If

        Return out_of_band

    End Function




    '**************************************************************************************************************************************
    '***** END OF NORMAL CODE *************************************************************************************************************
    '**************************************************************************************************************************************


    Private Sub FormMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        ' Shutdown order matters: secondary forms close first, scanning is halted and timers
        ' stopped before settings and logs are written, and the serial port and BASS are released
        ' last.
        If big_display_enabled = True Then ' Shutdown the other form
            FormBigDisplay.Close()
        End If

        If ribbon_display_enabled = True Then ' Shutdown the other form
            FormRibbonDisplay.Close()
        End If

        FormFreqLog.Close()

        ' Hold is clicked only while scanning. Stop is always clicked afterward.
        If scanner_scanning = True Then
            ButtonHold.PerformClick()
        End If
        ButtonStop.PerformClick()

        TimerStatus.Stop()
        TimerClock.Stop()

        ' The shutdown writes follow the user's logging choice, whatever log_data_flag held during
        ' the session.
        If log_data_enable = True Then
            log_data_flag = True
        Else
            log_data_flag = False
        End If

        RunLog(runlog_warn_size)
        Ini_Data_Write()
        Notepad_Data_Write()

        If ftp_html_file_enable = True Then
            ftp_html(False, True)
        End If

        ' Errors while closing the port are swallowed so the remaining shutdown steps still run.
        Try
            SerialPort_Close()
        Catch ex As Exception

        End Try

        'Shutdown BASS
        Bass.BASS_Free()

        If g IsNot Nothing Then g.Dispose()

        If auto_wav_delete_enabled = True Then
            AutoDeleteWAV_Files_Main()
        End If

        ' WriteLog clears log_data_force after each line, so it is set again before each write.
        ' These two closing lines are therefore logged even when logging is off.
        log_data_force = True
        WriteLog("Shutdown of " & program_version)
        log_data_force = True
        WriteLog("---------------------------------------------------------------------------")

    End Sub

    ''' <summary>
    ''' Appends one line to log_file when logging is on or a single forced write was requested. The
    ''' line holds local time, GMT time, the tick count and the milliseconds since the previous
    ''' logged line.
    ''' </summary>
    Public Sub WriteLog(ByVal data As String)

        If log_data_flag = True Or log_data_force = True Then

            current_tick = My.Computer.Clock.TickCount
            ' last_tick moves only when a line is written, so the delta measures time since the
            ' last logged line, not since the last call.
            Dim delta_tick As Integer = current_tick - last_tick

            data = My.Computer.Clock.LocalTime & " (GMT:" & My.Computer.Clock.GmtTime & ") " & current_tick & " " & delta_tick & " -> " & data & ControlChars.CrLf

            Try
                My.Computer.FileSystem.WriteAllText(log_file, data, True)
            Catch ex As Exception
                ' A write failure is shown to the user and the line is lost. The flags below are
                ' still reset.
                MsgBox("File scan125-runlog.log Write Error : " & ex.Message, vbExclamation + vbOKOnly, app_name & " - LOG File Write Error")
            End Try

            ' Clearing log_data empties the buffer that SerialPort_Get_PortList builds, and the
            ' force flag is one-shot.
            log_data = ""
            log_data_force = False
            last_tick = current_tick

        End If

    End Sub

    ''' <summary>
    ''' "enable" turns on every scanner-dependent group and menu and puts model and firmware in the
    ''' title. "disable" turns them off and shows "No Scanner Connected!".
    ''' </summary>
    Public Sub Scanner_Functions(ByVal command As String)

        Select Case command
            Case "enable"

                GroupBoxControls.Enabled = True
                GroupBoxPowerResetRead.Enabled = True
                GroupBoxNotepad.Enabled = True
                ButtonLogCurrent.Enabled = True
                GroupBoxBandPlan.Enabled = True
                GroupBoxBandStepMode.Enabled = True
                GroupBoxPriorityMode.Enabled = True
                GroupBoxSearchCloseCall.Enabled = True
                GroupBoxGlobalLockouts.Enabled = True
                GroupBoxCloseCall.Enabled = True
                GroupBoxCCLockout.Enabled = True
                GroupBoxCCBank.Enabled = True
                GroupBoxScannerVirtual.Enabled = True
                GroupBoxScanControls.Enabled = True
                GroupBoxRecord.Enabled = True
                GroupBoxClock.Enabled = True
                GroupBoxComPort.Enabled = True
                SaveToolStripMenuItem.Enabled = True
                LoadScannerSettingsToolStripMenuItem.Enabled = True
                ButelRTSToolStripMenuItem.Enabled = True

                banner_msg = ""
                program_banner = banner_txt & banner_msg & "     Model: " & model & "    Firmware: " & firmware
                Me.Text = program_banner

            Case "disable"

                GroupBoxControls.Enabled = False
                GroupBoxPowerResetRead.Enabled = False
                ' The notepad, clock and COM port groups stay enabled when disabling, so the user
                ' can still pick a port and edit notes without a scanner.
                GroupBoxNotepad.Enabled = True
                ButtonLogCurrent.Enabled = False
                GroupBoxBandPlan.Enabled = False
                GroupBoxBandStepMode.Enabled = False
                GroupBoxPriorityMode.Enabled = False
                GroupBoxSearchCloseCall.Enabled = False
                GroupBoxGlobalLockouts.Enabled = False
                GroupBoxCloseCall.Enabled = False
                GroupBoxCCLockout.Enabled = False
                GroupBoxCCBank.Enabled = False
                GroupBoxScannerVirtual.Enabled = False
                GroupBoxScanControls.Enabled = False
                GroupBoxRecord.Enabled = False
                GroupBoxClock.Enabled = True
                GroupBoxComPort.Enabled = True
                SaveToolStripMenuItem.Enabled = False
                LoadScannerSettingsToolStripMenuItem.Enabled = False
                ButelRTSToolStripMenuItem.Enabled = False

                banner_msg = "No Scanner Connected!"
                program_banner = banner_txt & banner_msg
                Me.Text = program_banner

            ' Any other command changes no controls, but the form is still re-enabled below.
            Case Else

        End Select

        Me.Enabled = True

    End Sub

    ''' <summary>
    ''' Sends one command and returns the scanner's reply, or text beginning "#ERROR#" on any
    ''' failure. The shared com_* flags are reset here for each new command.
    ''' </summary>
    Public Function SendCommand(ByVal cmd As String) As String

        WriteLog("=> SendCommand(" & cmd & ")")

        Dim cmd_result_OK As Boolean = False
        Dim cmd_reply As String = ""

        ' Kept False for the whole exchange and set back to True at exit_point on every path,
        ' including errors.
        scanner_status_allowed = False
        com_send_done = False
        com_read_done = False
        com_cmd_retry_count = 0
        cmd_reply = ""


3:      If SerialPort1.IsOpen = False Then
            ' The retry jump lands on the check just above, so a port closed after a timeout is
            ' reopened here. If reopening fails, no command is sent.
            If SerialPort_Open(port_name) = False Then
                cmd_result_OK = False
                com_send_done = False
                com_command_reply = "#ERROR# " & port_name & " - SendCommand : Port Re-Open Failed"
                GoTo exit_point
            End If
        End If

        cmd_result_OK = False

        If port_enabled = True Then

            cmd_result_OK = SerialPort_SendData(cmd)

            If cmd_result_OK = True Then
                cmd_result_OK = SerialPort_GetResponse(cmd)
            End If

        Else
            com_command_reply = "#ERROR# - SendCommand: No Serial Port Enabled - No command sent to COM port for command=" & cmd
            GoTo exit_point
        End If

        ' A reply starting "#ERROR#T#" marks a read timeout. The port is closed and the command
        ' resent until com_cmd_retry_count reaches com_cmd_retry. The count is reset only on
        ' entry, so com_cmd_retry = 2 allows up to three sends.
        If Strings.Mid(com_command_reply, 1, 9) = "#ERROR#T#" Then
            If com_cmd_retry_count < com_cmd_retry Then
                com_cmd_retry_count = com_cmd_retry_count + 1
                log_data_force = True
                WriteLog("SendCommand: Retry Count = " & CStr(com_cmd_retry_count) & " on " & port_name & " @ " & port_timeout & "ms for command=" & cmd)
                SerialPort_Close()
                GoTo 3
            End If
        End If

exit_point:

        ' The reply is copied before the shared globals are cleared, so the next command starts
        ' with an empty reply and command.
        cmd_reply = com_command_reply
        com_command_sent = ""
        com_command_reply = ""
        scanner_status_allowed = True

        WriteLog("<= SendCommand(" & cmd & ") = " & cmd_reply)

        Return cmd_reply

    End Function

    ''' <summary>
    ''' Waits for the reply to the command just sent, using the method named in com_read_method.
    ''' Returns True only when a reply arrived. com_command_reply carries either the data or an
    ''' error text.
    ''' </summary>
    Public Function SerialPort_GetResponse(ByVal cmd As String) As Boolean

        WriteLog("=> SerialPort_GetResponse(" & cmd & ")")

        Dim cmd_result_OK As Boolean = False
        Dim cmd_reply As String = "FAIL"
        Dim com_method As String = ""
        Dim timeout_ms As Integer = 0
        Dim start_ms As Integer = 0
        Dim latest_ms As Integer = 0

        com_method = com_read_method.ToUpper()

        timeout_ms = My.Computer.Clock.TickCount
        start_ms = timeout_ms
        latest_ms = start_ms

        If port_enabled = True Then

            Select Case com_method

                Case "READEVENT"

                    ' Busy-waits on com_read_done, which this loop never sets. The DataReceived
                    ' handler attached in SerialPort_Setup for READEVENT is the only setter in
                    ' view. With port_timeout = 500, the wait gives up once more than 500 ms of
                    ' ticks have passed.
                    While com_read_done = False
                        latest_ms = My.Computer.Clock.TickCount
                        If (latest_ms - start_ms) > port_timeout Then
                            ' The "#ERROR#T#" prefix is the marker SendCommand checks before
                            ' retrying.
                            com_command_reply = "#ERROR#T# - SerialPort_GetResponse: READEVENT - Timeout - No data received after " & port_timeout & "ms"
                            com_read_buffer = ""
                            com_read_done = False
                            cmd_result_OK = False
                            GoTo exit_point
                        End If
                    End While

                    cmd_result_OK = True

                Case "READLINE"

                    cmd_result_OK = SerialPort_ReadLineData(cmd)

                Case Else

                    ' An unknown method returns False for this call and switches later calls to
                    ' READLINE.
                    MsgBox("Ooops! - Incorrect or no serial port read method defined!")
                    com_read_method = "READLINE"

            End Select

        Else
            com_command_reply = "#ERROR# - SerialPort_GetResponse: No serial port enabled - no data READ from COM port"
        End If

exit_point:

        WriteLog("<= SerialPort_GetResponse(" & cmd & ") = " & com_command_reply & " (using:" & com_method & ")")

        Return cmd_result_OK

    End Function

    ''' <summary>
    ''' Rebuilds port_list, the combo box and port_present from the serial ports the system reports,
    ''' and logs them in a single forced line.
    ''' </summary>
    Private Sub SerialPort_Get_PortList()

        WriteLog("=> SerialPort_Get_PortList()")

        'Get the list of COM Ports that are currently present on this machine
        port_present = False
        TextBoxPort.Text = ""
        ComboBoxPortName.Items.Clear()
        Dim letters As String = "abcdefghijklmnopqrstuvwxyzABCDEFGHIJKLMNOPQRSTUVWXYZ"
        Dim numbers As String = "0123456789"
        Dim i As Integer = 0
        For i = 1 To num_ports_max
            port_list(i) = ""
        Next
        num_ports = 0
        Dim com_port_name As String = ""
        Dim removed_chars As String = ""
        log_data = log_data & "Detected Serial Ports: "

        For Each port_name As String In My.Computer.Ports.SerialPortNames

            ' Only names starting with "com", in any case, are kept. The first three characters
            ' stay as they are and only the digits of the rest are kept, so "COM7a" becomes
            ' "COM7".
            If StrComp(Strings.Mid(port_name, 1, 3), "com", CompareMethod.Text) = 0 Then
                com_port_name = Strings.Mid(port_name, 4)
                removed_chars = ""
                Dim length As Integer = Strings.Len(com_port_name)
                Dim idx As Integer = 0
                For idx = 1 To length
                    If InStr(numbers, Strings.Mid(com_port_name, idx, 1), CompareMethod.Binary) <> 0 Then
                        'Char is a number
                        removed_chars = removed_chars & Strings.Mid(com_port_name, idx, 1)
                    End If
                Next
                port_name = Strings.Mid(port_name, 1, 3) & removed_chars
                ComboBoxPortName.Items.Add(port_name)
                port_present = True
                num_ports = num_ports + 1
                ' port_list is 1-based, and num_ports is the number of slots filled.
                port_list(num_ports) = port_name
                log_data = log_data & port_name & " "
            End If

        Next port_name

        ' Forced so the detected port list is logged even when logging is off. The write also
        ' empties log_data.
        log_data_force = True
        WriteLog(log_data)

        If port_present = False Then
            DialogCOMErrorMessage.TextBoxErrorMsg.Text = "No COM ports available on system! Please check device connections!"
            DialogCOMErrorMessage.ShowDialog()
        End If

        WriteLog("<= SerialPort_Get_PortList(" & log_data & ")")

    End Sub

    ''' <summary>
    ''' Sets the SerialPort1 properties from the port_* settings and sets port_enabled, which gates
    ''' every command routine. It does not open the port. Returns True on success.
    ''' </summary>
    Private Function SerialPort_Setup(ByVal port_name As String) As Boolean

        WriteLog("=> SerialPort_Setup(" & port_name & ")")

        Dim cmd_result_OK As Boolean = False
        Dim cmd_result As String = "FAIL"

        Try
            With SerialPort1
                .PortName = port_name
                .BaudRate = port_rate
                .DataBits = port_data_bits
                .Parity = port_parity
                .StopBits = port_stop_bits
                .Handshake = Handshake.None
                .WriteTimeout = port_timeout
                .ReadTimeout = port_timeout
                ' Replies end with a carriage return, so ReadLine-based reading stops there.
                .NewLine = vbCr
                .Encoding = System.Text.Encoding.ASCII
                .RtsEnable = True
                .DtrEnable = True
            End With

            ' The DataReceived handler is attached only for the READEVENT read method. READLINE
            ' reads without it.
            If com_read_method.ToUpper = "READEVENT" Then
                With SerialPort1
                    AddHandler .DataReceived, New SerialDataReceivedEventHandler(AddressOf SerialPort_DataReceivedHandler)
                End With
            End If

            cmd_result_OK = True
            port_enabled = True

        Catch ex As Exception

            cmd_result_OK = False
            port_enabled = False

            ' With com_do_not_error set, a setup failure skips the settings dialog and leaves the
            ' scanner controls as they are.
            If com_do_not_error = True Then
                GoTo suppress_errors
            End If

            Dim port_settings As String = ""

            port_settings = "PortName=" & port_name & ControlChars.CrLf _
                & "BaudRate=" & port_rate & ControlChars.CrLf _
                & "DataBits=" & port_data_bits & ControlChars.CrLf _
                & "Parity=" & port_parity & ControlChars.CrLf _
                & "StopBits=" & port_stop_bits & ControlChars.CrLf _
                & "Handshake=" & 0 & ControlChars.CrLf _
                & "WriteTimeout=" & port_timeout & ControlChars.CrLf _
                & "ReadTimeout=" & port_timeout & ControlChars.CrLf _
                & "NewLine=" & "vbCrLf" & ControlChars.CrLf _
                & "RtsEnable=" & True.ToString & ControlChars.CrLf _
                & "DtrEnable=" & True.ToString & ControlChars.CrLf _
                & "Encoding=ASCII" & ControlChars.CrLf

            MsgBox("SerialPort_Setup: Error - " & ex.Message & ControlChars.CrLf & port_settings, vbExclamation + vbOKOnly, app_name & " - Serial Port Setupt Error")

            ' After a failed setup, the scanner-dependent controls are disabled so no command is
            ' attempted.
            Scanner_Functions("disable")

        End Try

suppress_errors:

        If cmd_result_OK = True Then
            cmd_result = "OK"
        End If

        WriteLog("<= SerialPort_Setup(" & port_name & ") = " & cmd_result)

        SerialPort_Setup = cmd_result_OK

    End Function

End Class
