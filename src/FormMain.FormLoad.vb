' Runs main-window startup and pulls the scanner's configuration over the serial link. The Load
' handler fixes the thread culture, places the matching bass.dll beside the program and checks
' expiry. It then reads the INI and notepad settings and sets up the COM port; if the model is
' supported it restores the layout, may show a battery splash and decides whether an automatic
' update check is due. SyncScanner holds the scanner in program mode while it reads settings group
' by group, and most reads are skipped once port_enabled drops. RC_OK judges each reply against
' the command sent, sets rc and shows the error dialog, and Model_Get is the first query
' SyncScanner makes.
Imports System.IO
Imports System.IO.Ports
Imports System.Globalization
Imports System.Threading
Imports System.Drawing.Text
Imports Un4seen.Bass

Partial Public Class FormMain

    Inherits System.Windows.Forms.Form

#Region "Variables Definitions"

    ''' <summary>
    ''' When True, Load starts TimerRegistration; otherwise it only sets the About menu tooltip.
    ''' </summary>
    Public registration_required As Boolean = False
    Dim test_console_enable As Boolean = False
    Dim new_functions_enable As Boolean = False
    Dim log_data_enable As Boolean = False

    Dim win_version As String = My.Computer.Info.OSFullName & " " & My.Computer.Info.OSPlatform & " " & My.Computer.Info.OSVersion
    Dim os_name As String = My.Computer.Info.OSFullName()
    Dim os_platform As String = My.Computer.Info.OSPlatform()
    Dim os_version As String = My.Computer.Info.OSVersion()
    Dim os_64bit As Boolean = Environment.Is64BitOperatingSystem

    ''' <summary>
    ''' The bound is the upper index, so this buffer holds 1001 bytes (0 to 1000).
    ''' </summary>
    Dim s_buffer() As Byte = New Byte(1000) {}
    Dim charity_name As String = "DEBRA" 'dont change!
    Public app_name As String = My.Application.Info.AssemblyName
    Dim program_banner As String = ""
    Dim banner_txt As String = ""
    Dim banner_msg As String = ""

    ''' <summary>
    ''' Day of year (1 to 366), set in Load and compared with update_last_checked to decide an
    ''' automatic update check.
    ''' </summary>
    Public today As Integer = 0
    Public update_last_checked As Integer = 0
    ''' <summary>
    ''' Number of days that must pass after update_last_checked before Load opens the update check
    ''' form by itself.
    ''' </summary>
    Public update_check_period As Integer = 5
    Public update_check_enabled As Boolean = False
    Public update_check_auto As Boolean = False

    Dim auto_wav_delete_enabled As Boolean = False
    Public auto_wav_delete_days As Long = 365
    Dim def_auto_wav_delete_days As Integer = 365

    Dim wav_sub_directory_enable As Boolean = False
    Public wav_delete_cancel_all As Boolean = False

    Dim expired As Boolean = False
    Dim expiry_date_time As Date

    Public form_snap_size As Integer = 30

    Public pad_zero As Char = "0"
    Dim pad_hash As Char = "#"
    Dim pad_star As Char = "*"
    Public pad_space As Char = " "

    ''' <summary>
    ''' Field initialisers run before Load, so this keeps the machine's own culture before Load
    ''' switches the thread to scan125_culture.
    ''' </summary>
    Dim local_culture As String = System.Threading.Thread.CurrentThread.CurrentCulture.ToString()
    ''' <summary>
    ''' Load applies this to the main thread so later parsing and formatting follow en-GB rules on
    ''' any machine.
    ''' </summary>
    Dim scan125_culture As String = "en-GB"

    Public user As String = ""

    Dim run_counter As Double = 100
    Dim run_counter_trigger As Double = 100
    Dim run_counter_check_enabled As Boolean = True
    Public registration_prompt As Boolean = True
    ''' <summary>
    ''' Upper index 100 gives 101 elements; reg_ix indexes into it.
    ''' </summary>
    Public registered(100) As Boolean
    ''' <summary>
    ''' Rnd is in [0,1), so 100*Rnd+1 is in [1,101) and Int gives 1 to 100. Load draws it again
    ''' after Randomize.
    ''' </summary>
    Public reg_ix As Integer = Int((100 * Rnd()) + 1)
    Dim reg_check_running As Boolean = False

    Public valid_file_header As String = "#scan125#"
    Dim valid_file_header_butel As String = "RS file V"
    Dim valid_file_data_full As String = "#full#"
    Public valid_file_data_part As String = "#part#"
    Public file_copyright_header As String = ""
    ''' <summary>
    ''' The '!' prefix of file_copyright_header is one of these characters.
    ''' </summary>
    Dim valid_comment_chars As String = "!*'"

    Dim scanner_rsf_file As String = ""

    Public file_directory As String = ""
    Dim program_directory As String = ""

    '
    '  Program Variables
    '
    Dim program_load As Boolean = True
    Public autoprev_flag As Boolean = True
    Dim prevnnnn As Integer = 0
    ''' <summary>
    ''' Initialised from def_port_timeout, as port_timeout and ini_port_timeout are.
    ''' </summary>
    Public prevnnnn_max As Integer = def_port_timeout

    Public rssi_base As Integer = 200
    Dim rssi_base_default As Integer = 200
    '
    '  Port running status Timer "STS" display and TimerClock tick chime
    '
    Dim latency_timer As New Stopwatch
    ''' <summary>
    ''' Running count, total and average of status timings for the STS display.
    ''' </summary>
    Dim status_time_count As Long = 0
    Dim status_time_average As Long = 0
    Dim status_time_total As Long = 0
    '
    Dim st1 As Long = 0
    Dim st2 As Long = 0
    Dim latency_chime_count As Integer = 0
    '
    ' For future
    Public big_display_enabled As Boolean = False
    Public ribbon_display_enabled As Boolean = False

    '
    ' Scanner Variables
    '
    Public ubc125xlt As Boolean = False
    Public bc125at As Boolean = False
    Public ubc126at As Boolean = False
    Public ae125h As Boolean = False
    Dim model_not_supported As Boolean = False
    '
    '  Port (COM) variables
    '
    Dim num_ports As Integer = 0
    Dim num_ports_max As Integer = 20
    ''' <summary>
    ''' The bound is the upper index, so this holds num_ports_max + 1 entries (0 to 20).
    ''' </summary>
    Dim port_list(num_ports_max) As String
    Dim port_active As Boolean   '  not used
    Dim port_present As Boolean = False
    Dim port_selected As Boolean = False
    Public port_enabled As Boolean = False
    Dim port_name As String = "?"
    Dim port_name_last_used As String = "none"
    Dim port_rate As String = def_port_rate
    Dim port_parity As Parity = Parity.None
    Dim port_data_bits As Integer = 8
    Dim port_stop_bits As StopBits = StopBits.One
    Dim port_timeout As String = def_port_timeout
    Dim port_reset_cmd_timeout As Integer = 30000
    Dim ini_port_timeout As String = def_port_timeout
    Dim com_send_done As Boolean = False
    Dim com_read_done As Boolean = False
    Dim com_ex_msg As String = ""
    Public com_do_not_error As Boolean = False
    Dim com_read_method As String = "READLINE"

    Dim com_cmd_retry As Integer = 3
    ''' <summary>
    ''' Integer assigned to a String, so this keeps the retry count as text, e.g. "3".
    ''' </summary>
    Dim ini_com_cmd_retry As String = com_cmd_retry
    Dim com_cmd_retry_count As Integer = 0

    Dim com_read_buffer As String = ""
    '
    Dim com_command_sent As String = ""
    Dim com_command_reply As String = ""

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FormMain_Load(ByVal Sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The culture is set first, before any settings are read or numbers parsed.
        Thread.CurrentThread.Name = "MainThread"
        Thread.CurrentThread.CurrentCulture = CultureInfo.CreateSpecificCulture(scan125_culture)

        program_version = My.Application.Info.Version.ToString
        log_data_force = True
        WriteLog("Startup of " & (program_version))

        program_directory = My.Application.Info.DirectoryPath
        file_directory = My.Application.Info.DirectoryPath

        Dim bass_source As String = ""
        ' The source folder follows the operating system's bitness from os_64bit; a failed copy
        ' only shows a message and loading continues.
        Dim bass_dest As String = (program_directory & "\bass.dll")

        If os_64bit Then
            bass_source = (program_directory & "\x64\bass.dll")
        Else
            bass_source = (program_directory & "\x86\bass.dll")
        End If

        Try
            My.Computer.FileSystem.CopyFile(bass_source, bass_dest, FileIO.UIOption.OnlyErrorDialogs, FileIO.UICancelOption.DoNothing)
        Catch ex As Exception
            MsgBox("Unable to copy " & bass_source & " to " & bass_dest & " !  Please ensure you have correctly installed the x64 and x86 folders!")
        End Try

        ' Bass.Net registration is done before any Bass call later in startup.
        BassNet.Registration("bass.net@scan-software.example", "YOUR-BASSNET-REGISTRATION-KEY")

        ' Power and session events are static system events, so these handlers stay attached for
        ' the process lifetime.
        AddHandler Microsoft.Win32.SystemEvents.PowerModeChanged, AddressOf FormMain_ResumeSuspend
        AddHandler Microsoft.Win32.SystemEvents.SessionEnding, AddressOf FormMain_SessionEnding

        RadioButtonBP1.Enabled = False
        RadioButtonBP2.Enabled = False

        Me.Select()
        ToolTip1.Active = True

        Dim AppData As String = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData

        rc = 0

        ' Timers are stopped until the INI settings are read and applied; TimerClock,
        ' latency_timer and TimerBatMeter restart below, while TimerStatus is only started by
        ' SyncScanner.
        latency_timer.Stop()
        TimerClock.Stop()
        TimerStatus.Stop()
        TimerStatus.Interval = default_status_tick
        TextBoxStatusTick.Text = default_status_tick
        LabelStatusIntervalSetting.Text = "Auto Status Interval"
        TimerBatMeter.Stop()

        Randomize()

        LabelBearcat.ForeColor = Color.Magenta
        LabelScan125.ForeColor = Color.Magenta
        If new_functions_enable Then
        Else              ' new functions disable
        End If

        'to save an error if not displayed for any reason
        FormCustomSearch.DataGridViewCustomSearch.RowCount = 10

        banner_txt = "Scan125 Control Program © Sam Porter 2013-2021 V" & (program_version) & "   http://www.scan-software.example" & "    "
        ' Saved files get the banner prefixed with '!', one of valid_comment_chars.
        file_copyright_header = ("! " & (banner_txt))        'special header line written to saved files

        program_banner = (banner_txt & (banner_msg))
        Me.Text = (program_banner)
        '
        ' Software Expiry check
        '
        expiry_check()
        today = DateTime.Now.DayOfYear
        Show()

        If expired Then
            banner_msg = ("SOFTWARE EXPIRED")
            program_banner = (banner_txt & (banner_msg))
            Me.Text = (program_banner)
            Me.Enabled = False
            Application.DoEvents()
            MsgBox("Sorry! This software version has expired - Program will now close.", CType(MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, MsgBoxStyle), (app_name & (" - Software Expired Error")))
            Close()
        End If

        Cursor = Cursors.AppStarting

        ButtonScanScanActive_And_Disable()
        ' Band tables are built before Ini_Data_Read, and the INI values are read before
        ' Initial_Settings_Apply uses them.
        programch_band_setup()                        ' Frequency Band Limits, CTCSS/DCS tone Table Setup, Custom Scan Setup
        Ini_Data_Read()
        Initial_Settings_Apply()
        If log_data_enable Then
            log_data_flag = True
        End If
        If ftp_html_file_enable Then
            ftp_html(False, True)
        End If
        TimerClock.Start()
        latency_timer.Start()
        TimerBatMeter.Start()
        '
        '   Read Notepad Settings and setup file, clean up output
        '
        If notepad_gmt_log Then
            notepad_time = (TextBoxClockGMT.Text & (" GMT"))
        Else
            notepad_time = (TextBoxClock.Text & (" LCL"))
        End If
        ' Takes characters 1-10, 12-19 and 21-23 and joins them with commas; for text laid out as
        ' a 10-character date, space, 8-character time, space and 3-letter zone, e.g. "01/02/2020
        ' 10:20:30 GMT", the result is "01/02/2020,10:20:30,GMT".
        notepad_time_csv = (Mid(notepad_time, 1, 10) & (",") & Mid(notepad_time, 12, 8) & (",") & Mid(notepad_time, 21, 3))
        Notepad_Data_Read()
        Com_Port_Setup()
        ' model_not_supported is tested right after Com_Port_Setup; when set, scanner functions
        ' are disabled and the rest of setup is skipped.
        If model_not_supported Then
            Scanner_Functions("disable")
            If FormWaitReadingScanner.Visible Then
                FormWaitReadingScanner.Close()
            End If
        Else

            Cursor = Cursors.Default
            '
            '   Stores initial font sizes for MainForm Display Text for correct resizing
            '
            font_large = TextBoxDispLine2.Font.Size
            font_medium = TextBoxDispLine1.Font.Size
            font_small = TextBoxDispLine4.Font.Size
            font_name = TextBoxDispLine1.Font.Name
            '
            ' Registration Check Setup
            '
            reg_ix = Int((100 * Rnd()) + 1)
            If battery_voltage > 0 Then          ' there is a battery attached, so check remaining charge and show splash screen
                ' The splash is skipped when the splash tick holds the no-splash value; otherwise
                ' the splash timer runs only while the modal dialog is open.
                If timer_bat_meter_splash_tick = no_battery_meter_splash_tick Then
                Else
                    TimerBatMeterSplash.Start()
                    DialogBattery.ShowDialog()
                    TimerBatMeterSplash.Stop()
                End If
            End If
            LoadSavedSettings()
            ' cMi is split into two 2-digit numbers, e.g. "1234" gives (12, 34); CInt throws if
            ' either part is not numeric.
            Label1.Location = New Point(CInt(Mid(cMi, 1, 2)), CInt(Mid(cMi, 3, 2)))     'Mainform location.   
            Label2.Location = New Point(bat_meter_pos_x, bat_meter_pos_y)      'Bat Meter Location.

            If registration_required Then
                TimerRegistration.Start()
            Else
                AboutToolStripMenuItem.ToolTipText = ("About and Check for Updates")
            End If
            '
            ' Check for new updates if enabled by user
            '
            update_check_auto = False
            If update_check_enabled Then
                Dim tc As Integer = 0
                Dim ts As Integer = today
                Dim ulc As Integer = update_last_checked
                Dim ucp As Integer = update_check_period
                ' Same year: with last check on day 100 and a 5-day period, day 105 is due and day
                ' 104 is not.
                If ts >= ulc Then
                    If ts >= ulc + ucp Then
                        update_check_auto = True
                    Else
                    End If
                Else
                    ' Day count wrapped past year end: last check on day 363, period 5, today day
                    ' 3 gives 3+365 = 368 >= 368, so due.
                    If ts + 365 >= ulc + ucp Then
                        update_check_auto = True
                    Else
                    End If
                End If
                If update_check_auto Then
                    FormUpdateCheck.Show()
                End If
            End If
            run_counter_check_enabled = True

            ' Record sources are read before the recording directory is set up.
            GetRecordSources()
            Recording_Directory_Setup()
            Me.Focus()
            Me.Select()
        End If
    End Sub

    ''' <summary>
    ''' Waits on serial replies on the UI thread: the wait form is shown and painted first, status
    ''' polling stops so polls do not mix with these commands, and the form is disabled until the
    ''' reads finish.
    ''' </summary>
    Private Sub SyncScanner()
        If port_enabled Then
            FormWaitReadingScanner.Show()
            Application.DoEvents()
            TimerStatus.Stop()
            Me.Enabled = False
            scanner_sync = True
            If port_enabled Then Model_Get()
            If model_not_supported Then
                Exit Sub
            ElseIf model = "" Or model = "Unknown" Then
            Else
                ' LOCK is sent before the settings reads and UNLOCK after them.
                Program_Mode("LOCK")
                If port_enabled Then Firmware_Get()
                program_banner = (banner_txt & banner_msg & ("     Model: ") & model & ("    Firmware: ") & firmware)
                Me.Text = (program_banner)

                Dim firmware_ok As Boolean = True
                If bc125at Then
                    ' Plain string comparison, character by character, e.g. "Version 1.02.10"
                    ' sorts before "Version 1.03.01" and fails the check.
                    If firmware < "Version 1.03.01" Then
                        firmware_ok = False
                        MsgBox("Your firmware " & firmware & " does not support Band Plan display function.  Version 1.03.01 or greater is required.")
                        RadioButtonBP1.Visible = False
                        RadioButtonBP2.Visible = False
                    End If
                End If

                If port_enabled Then Close_Call_Settings_Get()
                If port_enabled Then Search_Close_Call_Settings_Get()
                If port_enabled Then Scanner_Settings_Get()
                ' Band plan data is read only when the firmware check passed.
                If port_enabled And firmware_ok Then Band_Plan_Get()
                If port_enabled Then Scan_Banks_Get()
                If port_enabled Then Custom_Scan_Banks_Get()
                If port_enabled Then Service_Banks_Get()
                If port_enabled Then Priority_Mode_Get()

                If port_enabled Then
                    For chan As Integer = 1 To number_scan_channels
                        If port_enabled Then Scan_Channel_Settings_Get(chan)
                        ' Setting Value above the progress bar's Maximum throws, so Maximum must
                        ' be at least number_scan_channels.
                        FormWaitReadingScanner.ProgressBarReadScanner.Value = chan
                    Next chan
                End If

                If port_enabled Then
                    For bank As Integer = 1 To number_custom_scan_banks
                        If port_enabled Then Custom_Scan_Banks_Get_Settings(bank)
                    Next bank
                    ' Tooltips are set only after every custom bank has been read.
                    Set_Custom_Bank_Tool_Tips()
                End If
                If port_enabled Then Lockout_Freqs_Get()
                If port_enabled Then Timer_Clock_Action()
                ' Weather settings are read only for the bc125at model.
                If bc125at Then
                    If port_enabled Then Weather_Settings_Get()
                End If
                Program_Mode("UNLOCK")
            End If
            scanner_sync = False
            FormWaitReadingScanner.Close()
            scan_scan_last_active = True
            If port_enabled Then
                ' Status polling resumes only if the port survived the reads.
                scanner_status_allowed = True
                TimerStatus.Start()
                ' While the port is still enabled the form is re-enabled here; otherwise it stays
                ' disabled behind the error dialog until that dialog closes.
                Me.Enabled = True
            Else
                DialogCOMErrorMessage.TextBoxErrorMsg.Text = ("Communication with Scanner Lost - Please Refresh/Select COM Port Again")
                DialogCOMErrorMessage.ShowDialog()
                Me.Enabled = True
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Tests run in order and the first match wins: "ERR" at the start gives rc 100, "ERR" at
    ''' position 5 gives 101, "NG" at 5 gives 102, "ABORT" gives 999, and "#ERROR#" fails with rc 0.
    ''' An empty reply gives 103 and a reply whose first three characters differ from the command
    ''' gives 104. A reply such as "MDL,xyz" to "MDL" passes with rc 0.
    ''' </summary>
    Public Function RC_OK(ByVal response As String, ByVal cmd As String) As Boolean
        RC_OK = True
        Dim cot As Boolean = False
        Dim cc As String
        Dim rr As String
        Dim error_msg_temp As String = ""
        '
        rc = 0
        cc = Mid(cmd, 1, 3)
        rr = Mid(response, 1, 3)
        If Mid(response, 1, 3) = ("ERR") Then      ' error response from serial input
            RC_OK = False
            rc = 100
        ElseIf Mid(response, 5, 3) = ("ERR") Then         ' more error responses...
            RC_OK = False
            rc = 101
        ElseIf Mid(response, 5, 2) = ("NG") Then
            RC_OK = False
            rc = 102
        ElseIf Mid(response, 1, 5) = ("ABORT") Then
            RC_OK = False
            rc = 999
        ElseIf Mid(response, 1, 7) = ("#ERROR#") Then
            RC_OK = False
        ElseIf response = ("") Then        ' empty response
            ' Empty replies to the STS, PWR and GLG polls fail quietly: cot suppresses the dialog
            ' and rc stays 0.
            If cc = ("STS") Or cc = ("PWR") Or cc = ("GLG") Then
                cot = True
                RC_OK = False
            Else
                ' response is a local copy here, so this text only makes the logged and displayed
                ' message readable.
                response = ("!There was no response received!")
                RC_OK = False
                rc = 103
            End If
        ElseIf rr <> cc Then        ' OK but command response mismatch e.g. DTA?
            ' A mismatched reply to a poll command also fails quietly, e.g. an STS reply arriving
            ' while MDL was sent gives rc 104 only for non-poll commands.
            If cc = ("STS") Or cc = ("PWR") Or cc = ("GLG") Then
                cot = True
                RC_OK = False
            Else
                RC_OK = False
                If response = ("") Then
                    response = ("!There was no response received!")
                End If
                rc = 104
            End If
        Else
        End If
        ' The log entry and dialog appear only for a failure that is not quiet and while
        ' com_do_not_error is False.
        If Not RC_OK And Not com_do_not_error And Not cot Then
            error_msg_temp = ("RC" & (rc) & (">Command sent was [ ") & cmd & (" ] but response was [ ") & response & (" ]"))
            log_data_force = True
            WriteLog(error_msg_temp)
            DialogCOMErrorMessage.TextBoxErrorMsg.Text = (error_msg_temp)
            ' The status poll is held off while the message shows: a poll failing on the same port
            ' would otherwise open this dialog a second time.
            scanner_status_allowed = False
            DialogCOMErrorMessage.ShowDialog()
            scanner_status_allowed = True
        End If

    End Function

    ''' <summary>
    ''' model is preset to "Unknown" so a failed reply leaves the value SyncScanner checks before
    ''' skipping its reads. On success, Mid from position 5 drops the 3-letter command and
    ''' separator, e.g. "MDL,xyz" gives "xyz", and Model_Get_Config then runs. With the port
    ''' disabled, model is left unchanged.
    ''' </summary>
    Private Sub Model_Get()
        WriteLog("=> Model_Get()")
        If port_enabled Then
            Dim cmd As String = "MDL"
            Dim response As String = ""
            model = "Unknown"
            response = SendCommand(cmd)
            If RC_OK(response, cmd) Then
                model = Mid(response, 5)
                Model_Get_Config()
            End If
        Else
        End If
        WriteLog("<= Model_Get(" & model & ")")
    End Sub

End Class
