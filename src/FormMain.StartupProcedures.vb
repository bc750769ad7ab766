Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Start-up Procedures"

    ''' <summary>
    ''' Sets expired once expiry_date_time is set and has passed. This version sets no date.
    ''' </summary>
    Private Sub expiry_check()
        If expiry_date_time <> Nothing AndAlso Now > expiry_date_time Then expired = True
    End Sub

    ''' <summary>
    ''' Bank scan is the mode shown at start; the scanner controls stay off until a port answers.
    ''' </summary>
    Private Sub ButtonScanScanActive_And_Disable()
        scan_scan_active = True
        Scanner_Functions("disable")
    End Sub

    ''' <summary>
    ''' Frequency Band Limits, CTCSS/DCS tone Table Setup, Custom Scan Setup: the counts, the arrays
    ''' they size and the input character sets, then the defaults. Runs before the ini read, which
    ''' fills these arrays.
    ''' </summary>
    Private Sub programch_band_setup()
        number_scan_banks = 10
        number_scan_channels_per_bank = 50
        number_scan_channels = number_scan_banks * number_scan_channels_per_bank
        number_custom_scan_banks = 10
        number_service_banks = 10
        band_number = 25
        ctcss_table_rows = 9
        ctcss_table_cols = 6
        dcs_table_rows = 13
        dcs_table_cols = 8
        number_global_lockout_freqs = 100
        cc_banks_number = 10
        autosaved_num_locations = 999
        copy_banks_size = number_scan_channels
        max_name_length = 16

        valid_chars = " !#$%&'()*+,-./0123456789:;<=>?@ABCDEFGHIJKLMNOPQRSTUVWXYZ[\]^_`abcdefghijklmnopqrstuvwxyz{|}~"
        valid_name_chars = " !#$%&'()*+-./0123456789:<=>?@ABCDEFGHIJKLMNOPQRSTUVWXYZ[]^_abcdefghijklmnopqrstuvwxyz{|}~"
        valid_freq_digits = "0123456789."

        ReDim scan_banks_chan(number_scan_channels), scan_banks_chan_name(number_scan_channels), scan_banks_freq(number_scan_channels)
        ReDim scan_banks_mod(number_scan_channels), scan_banks_tone(number_scan_channels), scan_banks_delay(number_scan_channels)
        ReDim scan_banks_lout(number_scan_channels), scan_banks_pri(number_scan_channels), scan_banks_bank(number_scan_channels)
        ReDim scan_banks_bank_name(number_scan_banks)
        ReDim copy_banks_chan(copy_banks_size), copy_banks_chan_name(copy_banks_size), copy_banks_freq(copy_banks_size), copy_banks_mod(copy_banks_size)
        ReDim copy_banks_tone(copy_banks_size), copy_banks_delay(copy_banks_size), copy_banks_lout(copy_banks_size), copy_banks_pri(copy_banks_size)
        ReDim custom_scan_banks_bank(number_custom_scan_banks), custom_scan_banks_start_freq(number_custom_scan_banks), custom_scan_banks_end_freq(number_custom_scan_banks)
        ReDim custom_scan_bank_name(number_custom_scan_banks)
        ReDim custom_scan_banks_default_start_freq(3, number_custom_scan_banks), custom_scan_banks_default_end_freq(3, number_custom_scan_banks)
        ReDim band_range(2, band_number), band_step(2, band_number), band_mod(2, band_number), band_step_default(2, band_number), band_mod_default(2, band_number)
        ReDim global_lockout_freq(number_global_lockout_freqs)
        ReDim cc_banks_freq(cc_banks_number), cc_banks_mod(cc_banks_number), cc_banks_tone(cc_banks_number)
        ReDim autosaved_frequency(autosaved_num_locations), autosaved_modulation(autosaved_num_locations), autosaved_tone(autosaved_num_locations), autosaved_date_time(autosaved_num_locations)
        ReDim autosaved_hit_count(autosaved_num_locations), autosaved_name_tag(autosaved_num_locations), autosaved_channel_number(autosaved_num_locations)

        SetBandPlanLimitsDefaults()
        Load_Custom_Bank_Default()
        ScannerDataSetSubsToDefaults()
    End Sub

    ''' <summary>
    ''' Settings the ini file did not hold get their defaults, the timers take the intervals and the
    ''' clock shows the time that the start-up entries (notepad, status page) are stamped with.
    ''' </summary>
    Private Sub Initial_Settings_Apply()
        If timer_clock_tick <= 0 Then timer_clock_tick = default_clock_tick
        If timer_status_tick <= 0 Then timer_status_tick = default_status_tick
        If auto_timer_status_tick <= 0 Then auto_timer_status_tick = default_status_tick
        If timer_battery_meter_tick <= 0 Then timer_battery_meter_tick = default_battery_meter_tick
        If timer_bat_meter_splash_tick <= 0 Then timer_bat_meter_splash_tick = default_battery_meter_splash_tick
        If runlog_warn_size = 0 Then runlog_warn_size = runlog_default_size
        If sample_frequency <= 0 Then sample_frequency = 44100
        If big_display_form_size_x <= 200 Then big_display_form_size_x = 200
        If big_display_form_size_y <= 250 Then big_display_form_size_y = 250
        If ribbon_display_form_size_x <= 845 Then ribbon_display_form_size_x = 845
        If ribbon_display_form_size_y <= 62 Then ribbon_display_form_size_y = 62
        If ftp_html_refresh_period <= 0 Then ftp_html_refresh_period = 10
        If ftp_html_h1_px = "" Then ftp_html_h1_px = "24"
        If ftp_html_h2_px = "" Then ftp_html_h2_px = "18"
        If ftp_html_p1_px = "" Then ftp_html_p1_px = "16"
        If ftp_html_p2_px = "" Then ftp_html_p2_px = "14"
        If ftp_html_f1_px = "" Then ftp_html_f1_px = "12"
        If ftp_html_back_colour.ToArgb = ftp_html_fore_colour.ToArgb Then
            ftp_html_back_colour = Color.White
            ftp_html_fore_colour = Color.Black
        End If
        TimerClock.Interval = timer_clock_tick
        TimerStatus.Interval = If(auto_status_tick, auto_timer_status_tick, timer_status_tick)
        TimerBatMeter.Interval = timer_battery_meter_tick
        TimerBatMeterSplash.Interval = timer_bat_meter_splash_tick
        Timer_Clock_Action()
    End Sub

    ''' <summary>
    ''' Finds the scanner, the last used port first, and reads it.
    ''' </summary>
    Private Sub Com_Port_Setup()
        SerialPort_Get_PortList()
        SerialPort_Try_Ports()
        SyncScanner()
    End Sub

    ''' <summary>
    ''' The registration location, then the automatic scan chosen by the A-Scan, A-Srch and A-Svc
    ''' boxes.
    ''' </summary>
    Private Sub LoadSavedSettings()
        Make_Mi()
        ButtonRunAutomaticScan_Click()
    End Sub

    ''' <summary>
    ''' The scanner settings no other read returns.
    ''' </summary>
    Private Sub Scanner_Settings_Get()
        Volume_Get()
        Squelch_Get()
        Contrast_Get()
        Backlight_Get()
        Battery_Get()
        Battery_Voltage_Get()
        KeyStat_Get()
    End Sub

    ''' <summary>
    ''' save comm port used
    ''' </summary>
    Private Sub SerialPort_Save()
        port_name_last_used = port_name
        Ini_Data_Write()
    End Sub

    ''' <summary>
    ''' Backlight slider position 0 to 4 as the hex digit BLT takes; Backlight_Select reads it back
    ''' (modes should not be sent).
    ''' </summary>
    Private Function Backlight_Hex(ByVal position As String) As String
        Return Hex(CInt(position))
    End Function

#End Region

End Class
