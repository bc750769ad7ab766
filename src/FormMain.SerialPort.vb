' Finds, opens and probes the serial port that a supported scanner is attached to, then moves
' command lines over it and drives the form's timers and controls. Probing runs setup, then open,
' then a model query, and only a passing model query marks the port enabled and turns scanner
' functions on. Sends record the command in com_command_sent so that both readers, the synchronous
' line reader and the event handler, can skip an echoed copy and put the real reply in
' com_command_reply. The timer handlers show battery, clock and latency, and run the registration
' check that locks the scanner group boxes when it fails. The slider and checkbox handlers turn
' control values into strings for the setter methods.
Imports System.IO.Ports
Imports System.Media

Partial Public Class FormMain
    Inherits Form

    '
    ' Port Variables
    '
    Const f As String = "READEVENT"
    '
    ' Timer Variables
    '
    '
    ' Scanner Variables
    '
    Friend WithEvents TextBoxLatency As TextBox
    Friend WithEvents ButtonMute As Button
    Friend WithEvents ButtonSquelchOnOff As Button
    Friend WithEvents TextBoxStatusTick As TextBox

    ''' <summary>
    ''' Tries one port and returns True only when setup, open and the model query all succeed. On
    ''' success it records the port and rate, saves the port and enables scanner functions. A port
    ''' that opens but answers with the wrong model is closed again. When com_do_not_error is set,
    ''' as during the multi-port scan, no message box is shown, so the scan can report once at the
    ''' end.
    ''' </summary>
    Private Function SerialPort_Try_Port(ByVal port As String) As Boolean

        WriteLog("=> SerialPort_Try_Port(" & port & ")")
        Dim return_func As Boolean = False
        Dim found_port As Boolean = False
        Dim returnstr As String = "FAIL"

        ' Open port
        port_name = port

        ' The port is opened and probed only after SerialPort_Setup succeeds.
        return_func = SerialPort_Setup(port)
        ' Each stage runs only if the one before it succeeded, so a failed setup never opens the
        ' port.
        If return_func = True Then
            return_func = SerialPort_Open(port)
            If return_func = True Then
                return_func = SerialPort_Test_Port_For_Device(port)
                If return_func = True Then
                    found_port = True
                    ' port_enabled was already set by SerialPort_Open; it is set again here
                    ' together with the other selection flags and the green port box.
                    port_enabled = True
                    TextBoxPort.Text = port & " " & port_rate
                    port_name = port
                    port_selected = True
                    TextBoxPort.BackColor = Color.Green
                    ' save comm port used in registry
                    SerialPort_Save()
                    Scanner_Functions("enable")
                Else
                    ' close port - wrong device or no device found
                    SerialPort_Close()
                End If
            End If
        End If

        ' The empty first branch suppresses the error here; port_enabled is False after a failed
        ' open or after the close that follows a failed model check.
        If com_do_not_error = True Then
        ElseIf port_enabled = False Then
            Scanner_Functions("disable")
            MsgBox("Could Not Locate Scanner - Ensure it Is powered ON Then click [R] button Or Try manual COM Port Selection!")
        End If

        If found_port = True Then
            returnstr = "OK"
        End If

        WriteLog("<= SerialPort_Try_Port(" & port & ") = " & returnstr)

        Return found_port

    End Function
    '
    ' UBC125XLT Scanner Locator
    '
    Private Sub SerialPort_Try_Ports()

        WriteLog("=> SerialPort_Try_Ports()")
        Dim save_port As String = ""
        Dim try_port_result As Boolean = False
        Dim found_port As Boolean = False
        ' try_port holds the first entry before any reordering, so a match further down is swapped
        ' with it. For example, with ports A,B,C and last-used C, C goes to slot 1 and A goes to
        ' slot 3.
        Dim try_port As String = port_list(1)
        Dim port_ix As Integer
        '
        ' if last used port not 1st, reorder array to start with it
        '
        If port_name_last_used <> "none" Then
            For port_ix = 1 To num_ports
                If port_list(port_ix) = port_name_last_used Then
                    ' move this port to top in the array
                    port_list(1) = port_name_last_used
                    port_list(port_ix) = try_port
                End If
            Next
        End If


        '
        ' Test Reply should be NG as port is closed
        '
        com_do_not_error = True
        ' Stops at the first port that passes the model check, so the last-used port is tried
        ' first and any later device is ignored.
        For ix = 1 To num_ports
            save_port = port_list(ix)
            try_port_result = SerialPort_Try_Port(save_port)
            If try_port_result = True Then
                found_port = True
                Exit For
            End If
        Next
        ' Reset so that single-port tries started by the user show their own error message again.
        com_do_not_error = False

        If found_port = False Then
            Scanner_Functions("disable")
            MsgBox("Could Not Locate Scanner - Ensure it Is powered ON Then click [R] button Or Try manual COM Port Selection!")
        End If

        ' save_port holds the last port tried, which is the found port only when the loop exited
        ' early.
        WriteLog("<= SerialPort_Try_Ports(Device found On " & save_port & ")")

        Return

    End Sub

    '
    ' Port Utilities
    '
    Public Function SerialPort_Open(ByVal port As String) As Boolean
        '
        ' Open Serial Port
        '
        WriteLog("=> SerialPort_Port_Open(" & port & ")")

        Dim return_func As Boolean = False
        Dim returnstr As String = "FAIL"

        ' Status polling is blocked while the port is being opened.
        scanner_status_allowed = False
        Try
            ' Uses SerialPort1's own settings. The port argument is used only in the log, so the
            ' port name must already be set on SerialPort1.
            SerialPort1.Open()
            return_func = True
            port_enabled = True
            returnstr = "OK"
        Catch ex As Exception
            return_func = False
            port_enabled = False
            returnstr = "FAIL"
        End Try

        WriteLog("<= SerialPort_Open(" & port & ") = " & returnstr)

        Return return_func

    End Function
    ''' <summary>
    ''' Sends the model query and accepts the port only if RC_OK passes and the reply, from its
    ''' fifth character on, equals one of four model names. For a reply such as MDL,&lt;model&gt;,
    ''' Mid(reply, 5) skips the three command letters and the separator.
    ''' </summary>
    Private Function SerialPort_Test_Port_For_Device(ByVal port_name As String) As Boolean
        '
        ' Try UBC125XLT Device on port
        '
        Dim return_func As Boolean = False
        Dim command As String = "MDL"
        Dim reply As String = ""

        WriteLog("=> SerialPort_Test_Port_For_Device(" & port_name & ") with " & command)

        reply = SendCommand(command)
        If RC_OK(reply, command) Then
            If Mid(reply, 5) = "UBC125XLT" Or Mid(reply, 5) = "BC125AT" Or Mid(reply, 5) = "UBC126AT" Or Mid(reply, 5) = "AE125H" Then
                ' successful comms - right model for the plugin
                return_func = True
                ' Forces this identifying log line to be written.
                log_data_force = True
                WriteLog("Port Used: " & port_name & " (" & com_read_method & ") and " & Mid(reply, 5))
            Else
                return_func = False
            End If
        Else
            return_func = False
        End If

        WriteLog("<= SerialPort_Test_Port_For_Device(" & port_name & ") with " & command & " = " & reply)

        Return return_func

    End Function
    ''' <summary>
    ''' Discards both buffers and flushes before closing so that no unsent bytes or stale input
    ''' remain if the port is opened again. Closing a port that is not open is logged as OK, not as
    ''' an error.
    ''' </summary>
    Public Sub SerialPort_Close()
        '
        ' close port if open
        '
        WriteLog("=> SerialPort_Close()")

        Dim returnstr As String = "FAIL"

        If SerialPort1.IsOpen Then
            Try
                SerialPort1.DiscardOutBuffer()
                SerialPort1.DiscardInBuffer()
                SerialPort1.BaseStream.Flush()
                SerialPort1.Close()
                port_enabled = False
                returnstr = "OK"
            Catch ex As Exception
                returnstr = returnstr & " - SerialPort_Close(): Port " & port_name & " Close Error -" & ex.Message
            End Try
        Else
            returnstr = "OK - SerialPort_Close(): Port " & port_name & " is not open to close"
        End If
        WriteLog("<= SerialPort_Close() = " & returnstr)

        Return

    End Sub

    ''' <summary>
    ''' Synchronous reader. It returns True when a line was read, and it leaves the line or an
    ''' #ERROR# text in com_command_reply in both cases. A closed port is reopened first, and if
    ''' that fails the read is skipped.
    ''' </summary>
    Public Function SerialPort_ReadLineData(ByVal cmd As String) As Boolean
        '
        ' Read Com Port line until PRG or error
        '
        WriteLog("=> SerialPort_ReadLineData()")

        Dim receivedata As String = ""
        ' The shared reply state is cleared first so that a caller never sees the previous
        ' command's reply after a failure.
        com_command_reply = ""
        com_ex_msg = ""
        com_read_done = False

        If SerialPort1.IsOpen = False Then
            Dim bRet As Boolean = SerialPort_Open(port_name)
            If bRet = False Then
                receivedata = "#ERROR# - SerialPort_ReadLineData: Port " & port_name & " Re-Open Failed"
                com_read_done = False
                GoTo ExitRead
            End If
        End If

        Try
            ' ReadLine blocks until a full line arrives or the port's read timeout throws, which
            ' the Catch turns into the #ERROR#T# text.
            receivedata = SerialPort1.ReadLine()
            ' A first line equal to the command is taken as an echo, and the reply is the second
            ' line. For example, sending STS and receiving STS and then STS,... yields STS,... as
            ' the reply.
            If receivedata = cmd Then
                receivedata = SerialPort1.ReadLine()
            End If
            com_read_done = True
        Catch ex As Exception
            com_ex_msg = ex.Message
            receivedata = "#ERROR#T# - SerialPort_ReadLineData: Port " & port_name & " Timeout - No data received - " & com_ex_msg
            com_read_done = False
        End Try

ExitRead:
        ' Both the error paths and the success path end here, so com_command_reply always reflects
        ' this call.
        com_command_reply = receivedata

        WriteLog("<= SerialPort_ReadLineData(" & com_command_reply & ") by " & com_read_method)

        Return com_read_done

    End Function
    ''' <summary>
    ''' Event-driven reader. It appends whatever bytes have arrived to com_read_buffer, because a
    ''' reply can arrive split across several events. It then takes CR-terminated lines one at a
    ''' time, skips any line equal to com_command_sent, and stores the first other line as the reply
    ''' with com_read_done set. Bytes after that line stay buffered for the next call.
    ''' </summary>
    Private Sub SerialPort_DataReceivedHandler(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)
        '
        ' Read Com Line via DataReceivedHandler - Invoked Async Single Line Called by read_data_call
        '
        Dim receivedata As String = ""
        com_ex_msg = ""
        Dim line_data As String = ""
        Dim data_in As Integer = 0
        Dim save_data_in As Integer = 0, i_value As Integer = 0
        Dim ix As Integer = 0
        Dim line_index As Integer = 0
        Dim buff_cnt As Integer = 0
        '
        ' receive data that may be more than one line
        '
        buff_cnt = Len(com_read_buffer)

        Try
            ' ReadExisting returns only what is already received, so a partial line without its CR
            ' just waits in the buffer.
            line_data = SerialPort1.ReadExisting()
            com_read_buffer = com_read_buffer & line_data

            buff_cnt = Len(com_read_buffer)

        Catch ex As Exception
            com_ex_msg = ex.Message
            receivedata = "#ERROR#T# - SerialPort_DataReceivedHandler: Port " & port_name & " - No data received - " & com_ex_msg
            ' A read failure drops the whole buffer, so a partly received line is lost and the
            ' next reply starts clean.
            com_read_buffer = ""
            com_read_done = False
            Return
        End Try
        '
        ' pick off each line and display it
        '
        line_index = 0
        If buff_cnt > 0 Then
            ' InStr is 1-based and returns 0 when no CR is present, which ends the loop. For
            ' buffer "ABC" & vbCr & "D", it returns 4, the line is "ABC", and "D" stays in the
            ' buffer.
            line_index = InStr(com_read_buffer, vbCr)
        End If

        Do While line_index <> 0
            ' ...strip terminator CR from line
            receivedata = Mid(com_read_buffer, 1, line_index - 1)
            ' Text after the first CR stays in the buffer, so a line that arrived in the same
            ' chunk is kept.
            com_read_buffer = Mid(com_read_buffer, line_index + 1)
            ' A line equal to the command sent is taken as an echo, and the reply is the next line.
            If receivedata <> com_command_sent Then
                com_command_reply = receivedata
                com_read_done = True
                Exit Do
            End If
            ' Reached only after an echo line, to look for the real reply further on in the same
            ' buffer.
            line_index = InStr(com_read_buffer, vbCr)
        Loop

        Return

    End Sub
    ''' <summary>
    ''' Writes one command line and returns True if the write succeeded. It resets the shared send
    ''' and read flags and records the command for echo matching before anything is written, so a
    ''' reply handler never compares against the previous command. A closed port is reopened first.
    ''' </summary>
    Public Function SerialPort_SendData(ByVal send_data As String) As Boolean
        '
        ' Send Data to Com Port -
        '
        WriteLog("=> SerialPort_SendData(" & send_data & ")")

        Dim returncom As Boolean = False
        Dim returnstr As String = "FAIL"
        com_send_done = False
        com_read_done = False
        com_command_sent = send_data
        com_command_reply = ""

        If SerialPort1.IsOpen = False Then
            Dim bRet As Boolean = SerialPort_Open(port_name)
            If bRet = False Then
                returncom = False
                com_send_done = False
                com_command_reply = "#ERROR# - SerialPort_SendData:(" & port_name & ") - Port Re-Open Failed for data=" & send_data
                returnstr = returnstr & " : " & com_command_reply
                GoTo ExitSend
            End If
        End If

        Try
            ' WriteLine appends the port's NewLine string after the command.
            SerialPort1.WriteLine(send_data)
            returncom = True
            com_send_done = True
            returnstr = "OK"
        Catch ex As Exception
            returncom = False
            com_send_done = False
            com_command_reply = "#ERROR# - SerialPort_SendData:(" & port_name & ") - Send Failed - " & ex.Message
            returnstr = returnstr & " : " & com_command_reply
        End Try
ExitSend:
        WriteLog("<= SerialPort_SendData(" & send_data & ") = " & returnstr)

        Return returncom

    End Function
    ''' <summary>
    ''' Skips polling whenever scanner status is not allowed, for example while a port is being
    ''' opened.
    ''' </summary>
    Private Sub TimerBatMeter_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerBatMeter.Tick
        '
        ' Displays Battery Meter Voltage - Updates every 5 seconds
        '
        ' if no scanner, return
        If scanner_status_allowed = False Then
            Return
        End If

        Battery_Voltage_Get()

        ' Shows the first four characters of the voltage text with a V suffix.
        TextBoxBatV.Text = Mid(battery_voltage, 1, 4) & "V"

        Return
    End Sub
    ''' <summary>
    ''' Closes the battery dialog only when bat_meter_open says it is showing.
    ''' </summary>
    Private Sub TimerBatMeterClose(ByVal sender As Object, ByVal e As EventArgs) Handles TimerBatMeterSplash.Tick
        '
        ' Closes Battery Meter Voltage Dialog- if open
        '
        If bat_meter_open = True Then
            DialogBattery.Close()
        End If

        Return

    End Sub
    Private Sub TimerRegistration_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerRegistration.Tick
        Timer_Registration()
    End Sub
    ''' <summary>
    ''' Sets registered(reg_ix) from a position check, locks or unlocks the scanner group boxes to
    ''' match, may show the registration dialog, and then moves the flag to a new index. A check
    ''' already running, or an open registration dialog, ends the tick early.
    ''' </summary>
    Private Sub Timer_Registration()
        '
        ' Check that program start, routine RegistrationCheck worked and Do Not Move Banner
        '    if so, then remove No cursor over banner and adjust the array(8) that indicates the banner is able to be moved
        '    if not, program hacked to enable changing of freq and volume
        '
        If registration_required = False Then
        End If

        If reg_check_running = True Then
            Return
        End If

        Make_Mi()
        ' Characters 6, 4, 7 and 5 of this string are joined into a four-digit number for the
        ' comparison below.
        Dim locstr As String = cGroupMainBackGround

        If DialogRegistration.dialogregopen = True Then
            Return
        End If

        ' Passes only when both labels share one location and that number equals Label1's X,
        ' zero-padded to two digits, followed by Label2's Y, zero-padded to two digits. For
        ' example, X 12 and Y 5 give "12" & "05", which is 1205.
        If Label1.Location = Label2.Location And CType(Mid(locstr, 6, 1) & Mid(locstr, 4, 1) & Mid(locstr, 7, 1) & Mid(locstr, 5, 1), Integer) = CType(CType(Label1.Location.X, String).PadLeft(2, pad_zero) & CType(Label2.Location.Y, String).PadLeft(2, pad_zero), Integer) Then
            registered(CInt(reg_ix)) = True
        Else
            registered(CInt(reg_ix)) = False
        End If

        ' While program_load is True the controls stay enabled even on a failed check, so the
        ' first tick after loading never locks the form.
        If registered(CInt(reg_ix)) = False And program_load = False Then
            If scanner_scanning = True Then
                ButtonHold.PerformClick()
            End If
            GroupBoxScannerVirtual.Cursor = Cursors.No
            GroupBoxBearcat.Enabled = False
            GroupBoxScanButtons.Enabled = False
        Else
            GroupBoxScannerVirtual.Cursor = Cursors.Default
            GroupBoxBearcat.Enabled = True
            GroupBoxScanButtons.Enabled = True
        End If

        ' ShowDialog is modal, so the rest of this tick waits until the dialog closes.
        If registered(CInt(reg_ix)) = False And registration_prompt = True And program_load = False Then
            DialogRegistration.ShowDialog()
        End If
        program_load = False

        ' Moving the flag after every check means the index read on the next tick is the new one.
        Move_Reg_Loc()

        reg_check_running = False

    End Sub
    ''' <summary>
    ''' Builds both timestamps as dd/mm/yyyy hh:mm:ss, padding each part to two digits, and writes
    ''' them to the two clock boxes.
    ''' </summary>
    Private Sub Timer_Clock_Action()
        '
        ' Display Clock if visible
        '
        ' Set the clock to local
        datetimeLCL = CType(My.Computer.Clock.LocalTime.Day, String).PadLeft(2, pad_zero) & "/" & CType(My.Computer.Clock.LocalTime.Month, String).PadLeft(2, pad_zero) & "/" & CType(My.Computer.Clock.LocalTime.Year, String).PadLeft(2, pad_zero) & " " & CType(My.Computer.Clock.LocalTime.Hour, String).PadLeft(2, pad_zero) & ":" & CType(My.Computer.Clock.LocalTime.Minute, String).PadLeft(2, pad_zero) & ":" & CType(My.Computer.Clock.LocalTime.Second, String).PadLeft(2, pad_zero)
        datetimeGMT = CType(My.Computer.Clock.GmtTime.Day, String).PadLeft(2, pad_zero) & "/" & CType(My.Computer.Clock.GmtTime.Month, String).PadLeft(2, pad_zero) & "/" & CType(My.Computer.Clock.GmtTime.Year, String).PadLeft(2, pad_zero) & " " & CType(My.Computer.Clock.GmtTime.Hour, String).PadLeft(2, pad_zero) & ":" & CType(My.Computer.Clock.GmtTime.Minute, String).PadLeft(2, pad_zero) & ":" & CType(My.Computer.Clock.GmtTime.Second, String).PadLeft(2, pad_zero)

        ' display date time clock
        TextBoxClock.Text = datetimeLCL
        TextBoxClockGMT.Text = datetimeGMT
        Return
    End Sub

    ''' <summary>
    ''' Runs once per clock tick. It refreshes the clocks and picks the notepad time zone, flashes
    ''' the donate menu item once the run counter reaches its trigger, colours the latency boxes,
    ''' keeps the notepad and log forms scrolled to the bottom, and copies the chosen status
    ''' interval onto TimerStatus.
    ''' </summary>
    Private Sub TimerClock_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TimerClock.Tick
        '
        '  Displays time and latency meter every timer clock tick
        '
        With ToolTip1
            ' The tooltip settings are applied again on every tick.
            .AutomaticDelay = 500
            .AutoPopDelay = 5000
            .BackColor = Color.AntiqueWhite
            .InitialDelay = 50
            .ReshowDelay = 1000
            .IsBalloon = False
            .ShowAlways = True
            .Active = True
        End With
        '
        Timer_Clock_Action()
        ' set notepad times
        If notepad_gmt_log = True Then
            notepad_time = TextBoxClockGMT.Text & " GMT"
            TextBoxClockGMT.BackColor = Color.LightGreen
            TextBoxClock.BackColor = SystemColors.Control
        Else
            notepad_time = TextBoxClock.Text & " LCL"
            TextBoxClockGMT.BackColor = SystemColors.Control
            TextBoxClock.BackColor = Color.LightGreen
        End If
        ' Splits notepad_time by fixed positions into date, time and zone for CSV. In "dd/mm/yyyy
        ' hh:mm:ss GMT", characters 1 to 10 are the date, 12 to 19 are the time and 21 to 23 are
        ' the zone.
        notepad_time_csv = Mid(notepad_time, 1, 10) & "," & Mid(notepad_time, 12, 8) & "," & Mid(notepad_time, 21, 3)

        ' Once the counter reaches the trigger, each tick toggles the colour and adds one. With a
        ' trigger of 10, the counter climbs to 32, where 32 minus 10 is 22, so the item flashes
        ' for 22 ticks and then the counter restarts from 0.
        If run_counter_check_enabled = True Then
            If run_counter >= run_counter_trigger Then
                If DonateToolStripMenuItem.BackColor = SystemColors.ActiveCaption Then
                    DonateToolStripMenuItem.BackColor = Color.LightYellow
                Else
                    DonateToolStripMenuItem.BackColor = SystemColors.ActiveCaption
                End If
                run_counter += 1
                If run_counter - run_counter_trigger >= 22 Then
                    run_counter = 0
                    DonateToolStripMenuItem.BackColor = SystemColors.ActiveCaption
                End If
            End If
        End If

        '
        ' calculate latency, between clock ticks, and display
        '
        If scanner_status_allowed = True Then
            TextBoxLatency.Text = CType(status_time_average, String) & " ms"
            FormOptions.TextBoxLatency.Text = TextBoxLatency.Text
            Dim average_status_measured As Long = 0
            ' The ratio is the status interval integer-divided by the measured average, and a zero
            ' average counts as 2, which shows green. With a 500 ms interval, an average of 600
            ' gives 0 (red), 300 gives 1 (orange) and 200 gives 2 (green).
            If status_time_average > 0 Then
                If auto_status_tick = True Then
                    average_status_measured = auto_timer_status_tick \ status_time_average
                Else
                    average_status_measured = timer_status_tick \ status_time_average
                End If
            Else
                average_status_measured = 2
            End If
            Select Case average_status_measured
                Case 0
                    TextBoxLatency.BackColor = Color.Red
                    FormOptions.TextBoxLatency.BackColor = Color.Red
                    latency_chime_count = latency_chime_count + 1
                    If Not mute_timer_warning_sound Then
                        ' The chime count grows on every red tick, so the sound plays only from
                        ' the second red tick on, and never while recording or when muted.
                        If recording_flag = False And latency_chime_count > 1 Then
                            SystemSounds.Exclamation.Play()                          ' play warning sound
                        End If
                    End If

                Case 1
                    TextBoxLatency.BackColor = Color.Orange
                    FormOptions.TextBoxLatency.BackColor = Color.Orange
                Case Else
                    TextBoxLatency.BackColor = Color.Green
                    FormOptions.TextBoxLatency.BackColor = Color.Green
            End Select
        Else
            TextBoxLatency.Text = " ms"
            FormOptions.TextBoxLatency.Text = TextBoxLatency.Text
            TextBoxLatency.BackColor = SystemColors.Control
            FormOptions.TextBoxLatency.BackColor = SystemColors.Control
        End If

        '
        ' Maintain Notepad and Frequency Bottom
        '
        If notepad_bottom_request = True Then
            ' The bottom requests are not cleared here, so the forms are scrolled to the bottom on
            ' every tick while a flag stays set.
            FormNotepad.butNotepadBot.PerformClick()
        End If
        If freqlog_bottom_request = True Then
            FormFreqLog.ButtonBottom.PerformClick()
        End If

        ' Picks the automatic interval when auto_status_tick is set, otherwise the manual one.
        If auto_status_tick = True Then
            TimerStatus.Interval = auto_timer_status_tick
        Else
            TimerStatus.Interval = timer_status_tick
        End If
        TextBoxStatusTick.Text = CType(TimerStatus.Interval, String) & " ms"

    End Sub

    ''' <summary>
    ''' Refreshes the port list each time the user clicks the combo box.
    ''' </summary>
    Private Sub ComboBoxPortName_MouseClick(sender As Object, e As MouseEventArgs) Handles ComboBoxPortName.MouseClick
        '
        ' Refresh Combo List on Click
        '
        SerialPort_Get_PortList()

    End Sub
    ''' <summary>
    ''' Closes the current port before rescanning so that the port that is already open can be
    ''' probed again.
    ''' </summary>
    Private Sub ButtonPortRefresh_Click(sender As Object, e As EventArgs) Handles ButtonPortRefresh.Click
        '
        ' Refresh Combo List on Click
        ' Try All Ports
        '
        SerialPort_Close()
        SerialPort_Get_PortList()
        SerialPort_Try_Ports()

        Return
    End Sub
    ''' <summary>
    ''' Closes the open port and disables scanner functions before trying the user's choice. Because
    ''' com_do_not_error is not set here, a failed try shows a message box.
    ''' </summary>
    Private Sub ComboBoxPortName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxPortName.SelectedIndexChanged
        '
        ' User Manually Selects Com Port
        '
        WriteLog("=> ComboBoxPortName_SelectedIndexChanged")

        If port_enabled Then
            SerialPort_Close()
        End If
        port_selected = False
        Scanner_Functions("disable")

        port_name = ComboBoxPortName.Text

        TextBoxPort.Text = port_name & " " & port_rate
        SerialPort_Try_Port(port_name)

        WriteLog("<= ComboBoxPortName_SelectedIndexChanged")
        Return

    End Sub
    ''' <summary>
    ''' Keeps the two other displays' volume sliders in step with this one. A value of 0 counts as
    ''' mute and relabels the mute button; moving the slider again clears the mute.
    ''' </summary>
    Private Sub TrackBarVolume_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarVolume.Scroll
        '
        ' change volume using Main Slider
        '
        Dim nn As Integer = 0

        If audio_volume_off = True Then
            audio_volume_off = False
            ButtonMute.Text = "On"
        End If
        nn = TrackBarVolume.Value
        FormRibbonDisplay.TrackBarVolume.Value = nn
        FormBigDisplay.TrackBarVolume.Value = nn

        If nn = 0 Then
            audio_volume_off = True    ' flag mute enabled
            ButtonMute.Text = "Off"    ' reflect mute state in mute button
        End If

        ' The volume goes to Volume_Set as a decimal string, and the registration flag is moved
        ' afterwards as well.
        Volume_Set(CType(nn, String))
        Move_Reg_Loc()

        Return
    End Sub
    ''' <summary>
    ''' Same steps as the Scroll handler, run for any change of value, including changes made in
    ''' code.
    ''' </summary>
    Private Sub TrackBarVolume_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarVolume.ValueChanged
        '
        ' change volume using Main Slider
        '
        Dim nn As Integer = 0

        If audio_volume_off = True Then
            audio_volume_off = False
            ButtonMute.Text = "On"
        End If
        nn = TrackBarVolume.Value
        FormRibbonDisplay.TrackBarVolume.Value = nn
        FormBigDisplay.TrackBarVolume.Value = nn

        If nn = 0 Then
            audio_volume_off = True    ' flag mute enabled
            ButtonMute.Text = "Off"    ' reflect mute state in mute button
        End If

        Volume_Set(CType(nn, String))
        Move_Reg_Loc()

        Return
    End Sub

    Private Sub TrackBarSquelch_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarSquelch.Scroll
        '
        ' change squelch level using Main Slider
        '
        Dim nn As Integer = 0

        ' A value of 0 means squelch off; any other value turns it back on before the level is
        ' sent.
        If squelch_level_off = True Then
            squelch_level_off = False
            ButtonSquelchOnOff.Text = "On"
        End If
        nn = TrackBarSquelch.Value

        If nn = 0 Then
            squelch_level_off = True      ' flag squelch disabled
            ButtonSquelchOnOff.Text = "Off"    ' reflect mute state in squelch button
        End If

        Squelch_Set(CType(nn, String))

        Return
    End Sub
    Private Sub TrackBarContrast_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarContrast.Scroll
        '
        ' change display contrast
        '
        Dim nn As Integer = 0
        nn = TrackBarContrast.Value
        Contrast_Set(CType(nn, String))

        Return

    End Sub
    ''' <summary>
    ''' The slider value is passed through Backlight_Hex before being sent.
    ''' </summary>
    Private Sub TrackBarBacklight_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarBacklight.Scroll
        '
        ' change backlight 
        '
        Dim nnstr As String = ""
        nnstr = CType(TrackBarBacklight.Value, String)
        nnstr = Backlight_Hex(nnstr)
        Backlight_Set(nnstr)

        Return

    End Sub
    Private Sub TrackBarBattery_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarBattery.Scroll
        '
        ' change battery level
        '
        Dim nn As Integer = 0
        nn = TrackBarBattery.Value
        Battery_Set(CType(nn, String))
        Return

    End Sub
    ''' <summary>
    ''' Returns early while the scanner is syncing or loading, so that setting the checkbox from
    ''' scanner data does not send the value straight back. When checked, it sends key_beep 0; when
    ''' unchecked, it sends 99, paired with the current key_lock.
    ''' </summary>
    Private Sub CheckBoxKeyBeep_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxKeyBeep.CheckedChanged
        '
        ' Enable or disable key beep on/off change
        '
        If scanner_sync = True Or scanner_load = True Then
            Return
        End If

        If CheckBoxKeyBeep.CheckState = CheckState.Checked Then
            key_beep = "0"
        Else
            key_beep = "99"
        End If
        KeyStat_Set(key_beep & "," & key_lock)

        Return
    End Sub
    Private Sub CheckBoxKeyLock_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxKeyLock.CheckedChanged
        '
        ' Enable or disable keypad lock on/off change
        '
        If scanner_sync = True Or scanner_load = True Then
            Return
        End If

        ' Checked sends key_lock 1 and unchecked sends 0, paired with the current key_beep.
        If CheckBoxKeyLock.CheckState = CheckState.Checked Then
            key_lock = "1"
        Else
            key_lock = "0"
        End If
        KeyStat_Set(key_beep & "," & key_lock)

        Return

    End Sub

    Private Sub RadioButtonBP1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonBP1.CheckedChanged

    End Sub

    Private Sub RadioButtonBP2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonBP2.CheckedChanged

    End Sub

    ''' <summary>
    ''' Moves the registered flag to a new index when registration is required; otherwise it does
    ''' nothing.
    ''' </summary>
    Public Sub Move_Reg_Loc()
        '
        ' Moves the registration flag to a new random index in the array
        '
        If registration_required = False Then
            Return
        End If

        Dim old_reg_ix As Integer = reg_ix
        ' Rnd returns a value in [0, 1), so 100 * Rnd() + 1 truncated by Int gives an index from 1
        ' to 100.
        Dim new_reg_ix As Integer = CInt(Int((100 * Rnd()) + 1))
        ' The flag is copied to the new slot before the old slot is cleared.
        registered(new_reg_ix) = registered(old_reg_ix)
        reg_ix = new_reg_ix
        registered(old_reg_ix) = False

    End Sub
End Class
