' Declares the main form's constants and shared state. The constants cover file names, serial-port
' settings and timer periods. The public fields hold scanner readings, bank and lockout tables,
' notepad and log flags, window positions, colours and audio recording state, and the designer's
' control references follow them. No method runs here, so each field without an initializer starts
' at its language default: 0 for numbers, False for Booleans, Nothing for strings and arrays, and
' Color.Empty for colours. The few initializers run during construction, before any event handler
' on the form can fire. Because nearly every field is Public, any code holding the form instance
' can read and change them, and nothing here reports when one changes.
Option Strict On
Option Explicit On

Imports Un4seen.Bass
Imports Un4seen.Bass.Misc
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Security.Permissions
Imports System.Security


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region " Declarations "

    ''' <summary>
    ''' s_offset and s_count are plain Integers starting at 0, and no array or bound is attached to
    ''' them in their declarations.
    ''' </summary>
    Public s_offset As Integer
    Public s_count As Integer

    ''' <summary>
    ''' Const strings are fixed at compile time and copied into each place that uses them, so a
    ''' change takes effect only in code that is rebuilt against this class.
    ''' </summary>
    Public Const prog As String = "Scan125 Control Program"
    Public Const prog_short As String = "Scan125"
    Public Const author As String = "Sam Archer"
    Public Const year As String = "2013-2021"
    ''' <summary>
    ''' Being Const, these address strings cannot be replaced from settings at run time; changing
    ''' one means editing the literal and rebuilding.
    ''' </summary>
    Public Const website_url As String = "http://www.radio-software.example"
    Public Const webemail_url As String = "http://www.radio-software.example/scan125"
    Public Const webreg_url As String = "http://www.radio-software.example/scan125/register"
    Public Const webhome_url As String = "http://www.radio-software.example/scan125/"
    Public Const webdonate_url As String = "http://www.radio-software.example/donate/index.html"
    Public Const webupdatecheck_url As String = "http://www.radio-software.example/scan125/current_version.html"
    Public Const webdownload_url As String = "http://www.radio-software.example/scan125/download"
    Public Const webcomments_url As String = "http://www.radio-software.example/scan125/comments"
    Public Const websupport_url As String = "http://www.radio-software.example/contact_us.html"

    ''' <summary>
    ''' Unlike the constants around it, program_version is a mutable field, so it is Nothing until
    ''' assigned, and calling a string method on it before then throws NullReferenceException.
    ''' </summary>
    Public program_version As String

    ''' <summary>
    ''' Long gives a 64-bit range, so the period can exceed Integer.MaxValue (2147483647) without
    ''' overflow; with Option Strict On, assigning it to an Integer needs an explicit CInt, which
    ''' throws OverflowException when the value is out of range.
    ''' </summary>
    Public auto_wav_delete_period As Long
    ''' <summary>
    ''' rc is a form-wide field rather than a local, so a value left in it by one routine is still
    ''' there when the next one reads it.
    ''' </summary>
    Public rc As Integer


    'Size of the form - used to set size of other forms depending on the user selection.

    'Padding for message box

#Region " Region Culture - "

    'UK: bc125at is as per US model - tested 26/05/2014

#End Region

#Region " User - "

#End Region

#Region " Files - "

    ''' <summary>
    ''' These file names carry no directory, so System.IO calls given them directly resolve them
    ''' against the process's current working directory, not against the executable's folder.
    ''' </summary>
    Public Const ini_file As String = "scan125-ini.ini"
    Public Const log_file As String = "scan125-runlog.log"
    Public Const note_file As String = "scan125-notepad.txt"
    Public Const freq_file As String = "scan125-frequency.log"

    'File version

    'File comments

    'Programmes scanner settings file name
    Public scanner_settings_file As String

#End Region

#Region " Previous-n - "

    ''' <summary>
    ''' As a Const, 50 can bound loops or size arrays, but it cannot be changed per user without a
    ''' separate variable.
    ''' </summary>
    Public Const default_prevnnnn_max As Integer = 50

#End Region

#Region " RSSI - "

    'Latency timer for RSSI operations

#End Region

#Region " UBC125XLT and BC125AT - "

#End Region

#Region " Com Port - "

    ''' <summary>
    ''' The default serial framing is 115200 baud, no parity, 8 data bits and one stop bit. Parity
    ''' and StopBits constants are legal because Visual Basic allows enumeration-typed Const fields.
    ''' def_port_timeout is 500, which would mean half a second if applied to
    ''' SerialPort.ReadTimeout, whose unit is milliseconds.
    ''' </summary>
    Public Const def_port_name As String = "?"
    Public Const def_port_rate As Integer = 115200
    Public Const def_port_parity As System.IO.Ports.Parity = IO.Ports.Parity.None
    Public Const def_port_data_bits As Integer = 8
    Public Const def_port_stop_bits As System.IO.Ports.StopBits = IO.Ports.StopBits.One
    Public Const def_port_timeout As Integer = 500


    ''' <summary>
    ''' Unlike the public constants around them, these two are Private, so only code inside FormMain
    ''' can refer to them.
    ''' </summary>
    Private Const READLINE As String = "READLINE"
    Private Const READEVENT As String = "READEVENT"


    'NOTE: 3 is max number or attempts the programme will try to get a response from the scanner. Becomes a limitation when doing a multi banks copy.
    Public Const def_com_cmd_retry As Integer = 3

#End Region

#Region " Timers - "


#Region " Clock Timer - "

    ''' <summary>
    ''' default_clock_tick is 1000, while timer_clock_tick starts at 0. A Windows Forms Timer throws
    ''' ArgumentOutOfRangeException for an Interval below 1, so the working value must be set, for
    ''' example from this default, before it is applied to a timer.
    ''' </summary>
    Public Const default_clock_tick As Integer = 1000
    Public timer_clock_tick As Integer

#End Region

#Region " Status Output Timer - "

    ''' <summary>
    ''' This follows the same default-plus-working-copy pattern as the clock. The constant is 300,
    ''' and timer_status_tick and auto_timer_status_tick both start at 0, a value a Windows Forms
    ''' Timer rejects as an Interval.
    ''' </summary>
    Public Const default_status_tick As Integer = 300
    Public timer_status_tick As Integer
    Public auto_timer_status_tick As Integer
    Public auto_status_tick As Boolean
    Public mute_timer_warning_sound As Boolean
#End Region

#Region " Battery Meter Timer - "

    ''' <summary>
    ''' The battery meter default of 10000 is ten times the clock default. The splash tick has its
    ''' own default of 3000 and a separate constant of 9999; because the two differ, a stored splash
    ''' tick can be matched against each.
    ''' </summary>
    Public Const default_battery_meter_tick As Integer = 10000
    Public timer_battery_meter_tick As Integer

    Public Const default_battery_meter_splash_tick As Integer = 3000
    Public Const no_battery_meter_splash_tick As Integer = 9999
    Public timer_bat_meter_splash_tick As Integer

#End Region

    'General timer tick
    Public current_tick As Integer
    Public last_tick As Integer

#End Region

#Region " Battery Meter - "

    ''' <summary>
    ''' bat_meter_open starts False and is a plain flag, so it reflects the meter window only as far
    ''' as code keeps it updated.
    ''' </summary>
    Public bat_meter_open As Boolean

#End Region

#Region " Log File - "

    ''' <summary>
    ''' Both times are held as preformatted strings, not DateTime values, so comparing or sorting
    ''' them depends on the text format written into them rather than on time arithmetic.
    ''' </summary>
    Public datetimeLCL As String
    Public datetimeGMT As String
    Public valid_file_data As Boolean
    Public error_msg_flag As Boolean
    Public log_data As String
    Public log_data_flag As Boolean
    Public log_data_force As Boolean

#End Region

#Region " Main Form - "

    ''' <summary>
    ''' All of these flags start False at construction, so the form begins with no lock, no sync and
    ''' no reset, power-off or delete request set until code assigns them.
    ''' </summary>
    Public program_mode_locked As Boolean
    Public scanner_sync As Boolean

    Public scanner_load As Boolean
    Public reset_scanner_flag As Boolean
    Public pwroff_scanner_flag As Boolean

    Public delete_channel_flag As Boolean
    Public select_check_count As Integer

    Public lof_delete_flag As Boolean
    Public lof_select_check_count As Integer

    Public automatic_tlo_flag As Boolean
    Public auto_air_band_correction As Boolean
    Public default_cb_region As String

#Region " Display Font - "

    ''' <summary>
    ''' The font sizes are Singles that start at 0. A Font built from one of them before assignment
    ''' would throw ArgumentException, because Font requires a size above zero.
    ''' </summary>
    Public font_large As Single
    Public font_medium As Single
    Public font_small As Single
    Public font_name As String
    ''' <summary>
    ''' display_normal defaults to Color.Empty. On a Windows Forms control, assigning Color.Empty to
    ''' BackColor or ForeColor falls back to the ambient or default colour instead of setting one.
    ''' </summary>
    Public display_normal As Color
    Public display_active_menu_item As String
#End Region

#Region " Notepad - "

    Public Const notepad_warn_size As Integer = 5

    ''' <summary>
    ''' notepad_text is the only string in this region with an initializer, so its Length can be
    ''' read or text appended at once; notepad_time and notepad_time_csv stay Nothing until set.
    ''' </summary>
    Public notepad_text As String = ""
    Public notepad_auto_log As Boolean
    Public notepad_gmt_log As Boolean
    Public notepad_time As String
    Public notepad_time_csv As String
    Public notepad_bottom_request As Boolean
    Public notebook_clear_ok As Boolean
    Public notepad_log_current As Boolean

    Public freqlog_bottom_request As Boolean

#End Region

#Region " Auto-Saved Actions - "

#Region " Notepad - "
    Public notepad_auto_save As Boolean
#End Region

#Region " Auto-Saved Actions Arrays - "

    ''' <summary>
    ''' The seven autosaved arrays are declared without bounds, so each is Nothing until ReDim'd.
    ''' They are separate arrays, so resizing one leaves the others unchanged. A loop indexing them
    ''' together needs all seven to have the same length, or it throws IndexOutOfRangeException.
    ''' </summary>
    Public autosaved_num_locations As Integer
    ''' <summary>
    ''' Both counters start at 0, so before anything is stored the next location equals the first
    ''' index of a zero-based array.
    ''' </summary>
    Public autosaved_next_location As Integer
    Public autosaved_frequency() As String
    Public autosaved_modulation() As String
    Public autosaved_tone() As String
    Public autosaved_date_time() As String
    ''' <summary>
    ''' Hit counts are stored as strings, so under Option Strict On incrementing one needs explicit
    ''' conversions: CInt("7") + 1 gives 8, which must be turned back into a String before it is
    ''' stored.
    ''' </summary>
    Public autosaved_hit_count() As String
    Public autosaved_clear_ok As Boolean
    Public autosaved_name_tag() As String
    Public autosaved_channel_number() As String

#End Region

#End Region

#Region " Runlog - "

    Public Const runlog_default_size As Integer = 4
    ''' <summary>
    ''' runlog_warn_size starts at 0 while runlog_default_size is the constant 4; the working value
    ''' stays 0 until code assigns it.
    ''' </summary>
    Public runlog_warn_size As Integer

    Public runlog_delete_flag As Boolean
    ''' <summary>
    ''' DuplicateStoreOK and the five DuplicateStore strings are independent fields, so nothing in
    ''' their declarations keeps location, frequency, modulation, channel and name consistent with
    ''' one another.
    ''' </summary>
    Public DuplicateStoreOK As Boolean
    Public DuplicateStoreLoc As String
    Public DuplicateStoreFreq As String
    Public DuplicateStoreMod As String
    Public DuplicateStoreChan As String
    Public DuplicateStoreName As String
    Public duplicate_entry_warn_flag As Boolean

#End Region

#End Region

#Region " Scanner - "

    Public reception_mode As String

    ''' <summary>
    ''' Each status has a current and a _last Boolean, both starting False, so a test that compares
    ''' the pair sees them equal until one is assigned.
    ''' </summary>
    Public squelch_status As Boolean
    Public squelch_status_last As Boolean

    Public mute_status As Boolean
    Public mute_status_last As Boolean

    Public scanner_status As String
    Public scanner_status_raw As String
    Public scanner_status_allowed As Boolean

    Public scanner_reception_status As String

    Public scanner_rssi_status As String

    Public function_active As Boolean

    ''' <summary>
    ''' The thresholds ascend: low 2, mid 2.5, charged 2.8, high 3; for example, a reading of 2.6
    ''' lies above mid and below charged. As Singles, 2, 2.5 and 3 are exact, but 2.8 holds the
    ''' nearest Single, about 2.7999999523. An equality test against the Double literal 2.8 is
    ''' therefore False.
    ''' </summary>
    Public battery_charged_voltage As Single = 2.8
    Public battery_charged_low_voltage As Single = 2
    Public battery_charged_mid_voltage As Single = 2.5
    Public battery_charged_high_voltage As Single = 3


    Public scanner_scanning As Boolean

    Public scan_direction As String
    Public search_direction As String
    Public service_direction As String

    Public current_channel As String
    ''' <summary>
    ''' With Option Strict On, these string values need an explicit conversion for any numeric use
    ''' such as comparing frequencies, and the conversion throws on text that is not a number.
    ''' </summary>
    Public current_frequency As String
    Public current_modulation As String
    Public current_tone As String
    ''' <summary>
    ''' current_rssi starts as the two-character string "00" rather than Nothing, so it can be
    ''' displayed or converted before anything assigns it; CInt("00") gives 0.
    ''' </summary>
    Public current_rssi As String = "00"

    'HTML TO FTP SITE
    '// What to include in FTP html file
    Public ftp_html_file_enable As Boolean
    Public ftp_html_freq_last As String ' Record last freq to compare with current freq as there is no change then dont refresh the html
    '//INI item for refresh timer and the number of seconds set for refresh on the html page
    Public ftp_html_refresh_period As Integer
    Public ftp_html_GMT_time_enable As Boolean
    Public ftp_html_LCL_time_enable As Boolean
    Public ftp_html_prev_info_enable As Boolean
    '//HTML file elements
    Public ftp_html_tag As String
    Public ftp_html_freq As String
    Public ftp_html_mod As String
    Public ftp_html_gmt As String
    Public ftp_html_lcl As String
    ''' <summary>
    ''' These sizes are held as strings, so no range or unit check happens on assignment; "14px" and
    ''' "14" are both stored exactly as given.
    ''' </summary>
    Public ftp_html_h1_px As String
    Public ftp_html_h2_px As String
    Public ftp_html_p1_px As String
    Public ftp_html_p2_px As String
    Public ftp_html_f1_px As String
    ''' <summary>
    ''' Both colours default to Color.Empty, whose ToArgb is 0, so converting an unassigned one
    ''' yields fully transparent black.
    ''' </summary>
    Public ftp_html_back_colour As Color
    Public ftp_html_fore_colour As Color

    Public current_name_tag As String
    Public screen_tag_name As String
    Public screen_chan_number As String

    Public signal_present As Boolean
    Public signal_present_last As Boolean

    ''' <summary>
    ''' Each delay has a def_ field and a working field, both 0 at start, so the working value can
    ''' be changed and later reset from its def_ partner.
    ''' </summary>
    Public def_Tone_Get_delay_time As Integer
    Public Tone_Get_delay_time As Integer

    '// We dont need to ask for the Tone when the reception mode is different from the last
    ' This helps in Search as the tone is wrong as it has not been set yet when it asks for tone based on its last reading using Scanner Get command
    Public skip_Tone_Get As Boolean

    Public def_get_channel_info_delay_time As Integer
    Public get_channel_info_delay_time As Integer

    Public last_channel As String
    Public last_channel_dash As String
    Public last_frequency As String
    Public last_frequency_dash As String

    ''' <summary>
    ''' rssi_max and rssi_min both start at 0, so a running minimum kept in rssi_min stays at 0
    ''' unless it is first seeded with a real reading.
    ''' </summary>
    Public rssi As String
    Public rssi_freq As String
    Public rssi_max As Integer
    Public rssi_min As Integer

#Region " Scanner Volume Settings - "

    Public audio_volume_off As Boolean
    Public audio_volume_last As Integer

    Public squelch_level_off As Boolean
    Public squelch_level_last As Integer

#End Region

#Region " Scanner Delay Settings - "

    ''' <summary>
    ''' These three Booleans are independent, so nothing in their declarations stops more than one
    ''' from being True at once.
    ''' </summary>
    Public hold_active As Boolean
    Public lo_flag As Boolean
    Public tlo_flag As Boolean

#End Region

    'Validates user input from forms
    Public valid_name_chars As String
    Public valid_chars As String
    Public valid_mem_digits As String
    Public valid_freq_digits As String
    Public valid_modes As String

    ''' <summary>
    ''' While max_name_length is 0, a test such as name.Length &gt; max_name_length is True for
    ''' every non-empty name.
    ''' </summary>
    Public max_name_length As Integer

    ''' <summary>
    ''' Both counters start at 0, and the eight copy_banks arrays are Nothing until ReDim'd. As
    ''' separate arrays, they must be resized together for index-aligned access to work.
    ''' </summary>
    Public copy_banks_size As Integer
    Public copy_banks_counter As Integer

    Public copy_banks_chan() As String
    Public copy_banks_chan_name() As String
    Public copy_banks_freq() As String
    Public copy_banks_mod() As String
    Public copy_banks_tone() As String
    Public copy_banks_delay() As String
    Public copy_banks_lout() As String
    Public copy_banks_pri() As String

#Region " Store - "
    Public store_pending As Boolean
    Public store_tag_name As String
    Public store_frequency As String
    Public store_modulation As String
#End Region

#Region " CC - "
    Public store_cc_pending As Boolean
#End Region

#End Region

#Region " Banks and Global Lockouts - "

#Region " Public Common Scanner Settings - "

    ''' <summary>
    ''' battery holds text and battery_voltage holds a Single. The two are not linked, so updating
    ''' one leaves the other as it was.
    ''' </summary>
    Public model As String
    Public firmware As String
    Public volume As String
    Public squelch As String
    Public contrast As String
    Public backlight As String
    Public battery As String
    Public battery_voltage As Single
    Public keystat As String
    Public key_beep As String
    Public key_lock As String
    Public band_plan As String

    Public priority_mode As String

#End Region

#Region " CC - Close Call - "

    Public cc_settings As String
    Public cc_mode As String
    Public cc_band As String
    Public cc_alert_beep As String
    Public cc_alert_light As String
    Public cc_lockout As String
    Public cc_only_mode As Boolean

    ''' <summary>
    ''' The three cc_banks arrays are Nothing until ReDim'd, and cc_banks_number is a separate
    ''' Integer starting at 0, so it can differ from the arrays' actual Length.
    ''' </summary>
    Public cc_banks_freq() As String
    Public cc_banks_mod() As String
    Public cc_banks_tone() As String
    Public cc_banks_number As Integer

    Public scc_settings As String
    Public scc_delay As String
    Public scc_tone As String

#End Region

#Region " Automatic Scan Banks - "

#Region " All Auto-scan - "
    Public automatic_scan_scan As Boolean
    Public automatic_srch_scan As Boolean
    Public automatic_svcs_scan As Boolean
#End Region

#Region " Search Banks"
    Public service_banks As String

    Public service_scan_active As Boolean
    Public service_scan_last_active As Boolean

    Public number_service_banks As Integer

#End Region

#Region " Custom Search(90) Banks"
    Public custom_scan_banks As String

    '08/01/2012 - The number of sets of frequency data. For 50Khz and 25Khz steps, there are two sets of frequency data per custom search bank.

    Public custom_scan_banks_settings() As String
    Public custom_scan_banks_bank() As String
    Public custom_scan_banks_start_freq() As String
    Public custom_scan_banks_end_freq() As String

    Public custom_scan_active As Boolean
    Public custom_scan_last_active As Boolean

    Public number_custom_scan_banks As Integer

    'Default settings in case the scanner returns all zeros.
    Public custom_scan_bank_name() As String
    ''' <summary>
    ''' These default tables are two-dimensional, so each needs ReDim with two bounds and two
    ''' subscripts per access. As with every array here, ReDim without Preserve discards existing
    ''' contents.
    ''' </summary>
    Public custom_scan_banks_default_start_freq(,) As String
    Public custom_scan_banks_default_end_freq(,) As String

#End Region

#End Region

#Region " Scan Banks - "

    Public scan_banks As String

    ''' <summary>
    ''' The nine scan_banks arrays from chan to bank, plus scan_banks_bank_name, are independent;
    ''' resizing or clearing one leaves the others untouched, so code indexing them together must
    ''' keep their lengths equal.
    ''' </summary>
    Public scan_banks_chan() As String
    Public scan_banks_chan_name() As String
    Public scan_banks_freq() As String
    Public scan_banks_mod() As String
    Public scan_banks_tone() As String
    Public scan_banks_delay() As String
    Public scan_banks_lout() As String
    Public scan_banks_pri() As String
    Public scan_banks_bank() As String

    Public scan_scan_active As Boolean
    Public scan_scan_last_active As Boolean

    ''' <summary>
    ''' These three counts are independent Integers. If there are 4 banks of 25 channels,
    ''' number_scan_channels holds 100 only if code sets it; nothing derives it from the other two.
    ''' </summary>
    Public number_scan_banks As Integer
    Public number_scan_channels As Integer
    Public number_scan_channels_per_bank As Integer

    Public scan_banks_bank_name() As String

#End Region

#Region " Band Data -  "

    Public band_number As Integer
    ''' <summary>
    ''' band_range, band_step and band_mod are two-dimensional string tables. band_number is a
    ''' separate count, and the _default tables are distinct arrays, so changing a working table
    ''' leaves its default untouched.
    ''' </summary>
    Public band_range(,) As String
    Public band_step(,) As String
    Public band_mod(,) As String

    Public band_step_default(,) As String
    Public band_mod_default(,) As String

#End Region

#Region " Global Lockouts - "

    Public global_lockout_freq() As String

    '08/01/2012 - Global lockouts fix - corrected by division of detected number of lockouts
    Public number_global_lockout_freqs As Integer
    ''' <summary>
    ''' number_global_lockout_freqs and global_lockout_freq_count are two separate Integers, both 0
    ''' at start. global_lockout_freq is Nothing until ReDim'd.
    ''' </summary>
    Public global_lockout_freq_count As Integer
    Public weather_alert_priority As String

#End Region

#End Region

#Region " Tables - "

    ''' <summary>
    ''' The row and column counts start at 0, so a loop For r = 0 To ctcss_table_rows - 1 runs no
    ''' iterations until they are set.
    ''' </summary>
    Public ctcss_table_rows As Integer
    Public ctcss_table_cols As Integer
    Public ctcss_table_value As String

    Public dcs_table_rows As Integer
    Public dcs_table_cols As Integer
    Public dcs_table_value As String

#End Region

#Region " POSITIONS  -"

#Region " Main Form - "

    ''' <summary>
    ''' Every position starts at 0, so a form placed from these values before assignment lands at
    ''' screen point (0, 0), the top-left corner of the primary screen.
    ''' </summary>
    Public main_form_pos_x As Integer
    Public main_form_pos_y As Integer

#Region " Sub-Forms - - "

    Public scan_banks_form_pos_x As Integer
    Public scan_banks_form_pos_y As Integer

    Public custom_search_form_pos_x As Integer
    Public custom_search_form_pos_y As Integer

    Public ctcss_form_pos_x As Integer
    Public ctcss_form_pos_y As Integer

    Public dcs_form_pos_x As Integer
    Public dcs_form_pos_y As Integer

    Public global_lockouts_form_pos_x As Integer
    Public global_lockouts_form_pos_y As Integer

    Public band_form_pos_x As Integer
    Public band_form_pos_y As Integer

    Public bat_meter_pos_x As Integer
    Public bat_meter_pos_y As Integer

    Public cc_bank_form_pos_x As Integer
    Public cc_bank_form_pos_y As Integer

    Public notepad_form_pos_x As Integer
    Public notepad_form_pos_y As Integer

    Public big_display_form_pos_x As Integer
    Public big_display_form_pos_y As Integer
    ''' <summary>
    ''' The big and ribbon displays also keep width and height; these start at 0 too, so they carry
    ''' no usable size until assigned.
    ''' </summary>
    Public big_display_form_size_x As Integer
    Public big_display_form_size_y As Integer

    Public ribbon_display_form_pos_x As Integer
    Public ribbon_display_form_pos_y As Integer
    Public ribbon_display_form_size_x As Integer
    Public ribbon_display_form_size_y As Integer

    Public direct_freq_input_form_pos_x As Integer
    Public direct_freq_input_form_pos_y As Integer

    Public freq_log_form_pos_x As Integer
    Public freq_log_form_pos_y As Integer

#End Region

#End Region

#End Region

#Region " COLOURS - "

    Public cMe As Color
    Public cMi As Integer

    ''' <summary>
    ''' cGroupMainBackGround is a String, while the group box colours below are Color values, so it
    ''' must be converted before it can colour a control.
    ''' </summary>
    Public cGroupMainBackGround As String

    ''' <summary>
    ''' cMenuStripMain and cGroupBoxDisplay are the only colours in this region with initializers,
    ''' SystemColors.ActiveCaption and Color.Orange; all the others start as Color.Empty.
    ''' </summary>
    Public cMenuStripMain As Color = SystemColors.ActiveCaption
    Public cGroupBoxControls As Color
    Public cGroupBoxPowerResetRead As Color
    Public cGroupBoxBandPlan As Color
    Public cGroupBoxPriorityMode As Color
    Public cGroupBoxSearchCloseCall As Color
    Public cGroupBoxGlobalLockouts As Color
    Public cGroupBoxWeather As Color
    Public cGroupBoxCloseCall As Color
    Public cGroupBoxCCMode As Color
    Public cGroupBoxCCBands As Color
    Public cGroupBoxCCAlert As Color
    Public cGroupBoxCCLockout As Color
    Public cGroupBoxScanner As Color
    Public cGroupBoxDisplay As Color = Color.Orange
    Public cGroupBoxBearcat As Color
    Public cGroupBoxScanButtons As Color
    Public cGroupBoxScanControls As Color
    Public cGroupBoxScanBanks As Color
    Public cGroupBoxSearchBanks As Color
    Public cGroupBoxServiceBanks As Color
    Public cGroupBoxComPort As Color
    Public cGroupBoxClock As Color
    Public cGroupBoxBandStepMode As Color
    Public cGroupBoxNotepad As Color
    Public cGroupBoxRecord As Color

#End Region

#Region " AUDIO - "

    Public audio_rc As Integer

    Public recording_flag As Boolean
    Public recording_frequency As String

    Public pause_flag As Boolean
    Public auto_record_flag As Boolean
    Public auto_pause_flag As Boolean
    Public auto_split_flag As Boolean
    Public rec_input_name As String

    Public use_WASAPI As Boolean


    Public audio_file As String
    Public audio_tag_name As String
    Public audio_file_name_alternate As String
    Public audio_file_alternate_name_flag As Boolean

    Public record_device_number As Integer
    Public record_device_default_number As Integer
    Public record_device_default_name As String
    Public record_device_default_set As Boolean

    Public record_device_info As BASS_DEVICEINFO

    ''' <summary>
    ''' Filled by GetRecordSources, one entry per recording device.
    ''' </summary>
    Public record_device_list As New List(Of BASS_DEVICEINFO)

    ''' <summary>
    ''' record_device_count is separate from record_device_list.Count, so after the list is refilled
    ''' this field must be updated to match it.
    ''' </summary>
    Public record_device_count As Integer
    Public record_device_name As String
    Public record_device_channels As Integer

    Public filename_head As String
    Public filename_tail As String
    ''' <summary>
    ''' The extension includes its leading dot, so joining "rec", "01" and filename_extension gives
    ''' "rec01.wav" with no dot added.
    ''' </summary>
    Public filename_extension As String = ".wav"

    ''' <summary>
    ''' w, _recproc and _recHandle are declared with Dim at class level, which makes them Private to
    ''' FormMain. Keeping the RECORDPROC in a field holds the delegate reachable for the form's
    ''' lifetime; a delegate held only in a local could be garbage-collected while native BASS code
    ''' still calls it.
    ''' </summary>
    Dim w As WaveWriter
    Dim _recproc As RECORDPROC
    ''' <summary>
    ''' _recHandle starts at 0, the value BASS functions return for a failed handle, so an
    ''' unassigned field reads the same as no recording channel.
    ''' </summary>
    Dim _recHandle As Integer
    Public sample_frequency As Integer

#End Region

#Region " FORM DESIGNER ITEMS - "
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handler methods in this class bind to these controls with Handles clauses;
    ''' assigning a new object to one of these fields moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents MenuItemMainFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMainExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBoxVolume As System.Windows.Forms.GroupBox
    Friend WithEvents AudioPort As System.IO.Ports.SerialPort
    Friend WithEvents TBDisp3 As System.Windows.Forms.TextBox
    Friend WithEvents CBCp2 As System.Windows.Forms.ComboBox
    Friend WithEvents TBCp2 As System.Windows.Forms.TextBox
    Friend WithEvents TBDisp2 As System.Windows.Forms.TextBox
    Friend WithEvents LabelClockLCL As System.Windows.Forms.Label
    Friend WithEvents TBDisp4 As System.Windows.Forms.TextBox
    Friend WithEvents TBDisp1 As System.Windows.Forms.TextBox
    Friend WithEvents TBDisp5 As System.Windows.Forms.TextBox
    Friend WithEvents LabelContrastLevelValue As System.Windows.Forms.Label
    Friend WithEvents LabelBacklightLevelValue As System.Windows.Forms.Label
    Friend WithEvents TBDisp6 As System.Windows.Forms.TextBox
    Friend WithEvents TrackBarSignal As System.Windows.Forms.TrackBar
    Friend WithEvents TBDisp7 As System.Windows.Forms.TextBox
    Friend WithEvents LabelSignalLevelValue As System.Windows.Forms.Label
    Friend WithEvents CheckBoxMute As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSquelchOff As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxBacklight As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonModeSearch As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonModeScan As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonScanMode As System.Windows.Forms.Button
    Friend WithEvents ToolTipMain As System.Windows.Forms.ToolTip
    Friend WithEvents LabelVolumeLevelValue As System.Windows.Forms.Label
    Friend WithEvents LabelSquelchLevelValue As System.Windows.Forms.Label
    Friend WithEvents RadioButtonUKBandPlan As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonUSABandPlan As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCC1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCC2 As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxAutoPriorityMode As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAutoDetect As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAutoCloseCallBank6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSearchCloseCall As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCCA As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxScanner As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' There are ten bank boxes, CheckBoxBank01 to CheckBoxBank10, and ten lockout boxes numbered
    ''' CheckBoxLOut10 to CheckBoxLOut19, so the two numbering ranges differ.
    ''' </summary>
    Friend WithEvents CheckBoxBank01 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBank02 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBank03 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBank04 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBank05 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBank06 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBank07 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBank08 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBank09 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxBank10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLOut10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLOut11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLOut12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLOut13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLOut14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLOut15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLOut16 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLOut17 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLOut18 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxLOut19 As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonScannerOff As System.Windows.Forms.Button
    Friend WithEvents ButtonReset As System.Windows.Forms.Button
    Friend WithEvents ButtonSync As System.Windows.Forms.Button
    Friend WithEvents RadioButtonCCModeWX As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCCModeON As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCCModeALERT As System.Windows.Forms.RadioButton
    Friend WithEvents CheckBoxCCLAlertBeep As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCCLAlertLight As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' CheckBoxCC10 through CheckBoxCC16 make seven boxes.
    ''' </summary>
    Friend WithEvents CheckBoxCC10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCC11 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCC12 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCC13 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCC14 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCC15 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCC16 As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonCCBankEdit As System.Windows.Forms.Button
    Friend WithEvents Label1CCPriority As System.Windows.Forms.Label
    Friend WithEvents ComboBoxCCPriority As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxCCAlertPriorityLight As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonWXALERTSave As System.Windows.Forms.Button
    Friend WithEvents ButtonWXALERTScan As System.Windows.Forms.Button
    Friend WithEvents ButtonWXALERTPriority As System.Windows.Forms.Button
    Friend WithEvents ButtonWXALERTSearchNext As System.Windows.Forms.Button
    Friend WithEvents ButtonCCToggleMem As System.Windows.Forms.Button
    Friend WithEvents TextBoxModel As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFirmware As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxFrequency As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxModulation As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxTone As System.Windows.Forms.TextBox
    Friend WithEvents LabelControls As System.Windows.Forms.Label
    Friend WithEvents ButtonScanSrchSvce As System.Windows.Forms.Button
    Friend WithEvents ButtonDisplayMode As System.Windows.Forms.Button
    Friend WithEvents ButtonAudioMode As System.Windows.Forms.Button
    Friend WithEvents ButtonMonitor As System.Windows.Forms.Button
    Friend WithEvents ButtonMLO As System.Windows.Forms.Button
    Friend WithEvents ButtonWXALERTSearchOn As System.Windows.Forms.Button
    Friend WithEvents ButtonWXALERTSearchSetup As System.Windows.Forms.Button
    Friend WithEvents ButtonCCMonitor As System.Windows.Forms.Button
    Friend WithEvents ButtonEditName As System.Windows.Forms.Button
    Friend WithEvents ButtonBigDisplayMode As System.Windows.Forms.Button
    Friend WithEvents ButtonRibbonDisplayMode As System.Windows.Forms.Button
    Friend WithEvents ButtonHolds As System.Windows.Forms.Button
    Friend WithEvents LabelStoreName As System.Windows.Forms.Label
    Friend WithEvents TextBoxStoreName As System.Windows.Forms.TextBox
    Friend WithEvents LabelRSSI As System.Windows.Forms.Label
    Friend WithEvents LabelBattery As System.Windows.Forms.Label
    Friend WithEvents MenuItemMainHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialogMain As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialogMain As System.Windows.Forms.SaveFileDialog
    Friend WithEvents MenuItemMainAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonSaveAsEntry As System.Windows.Forms.Button
    Friend WithEvents GroupBoxContrast As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxNotepad As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxBandStepMode As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonPriorityChannel As System.Windows.Forms.Button
    Friend WithEvents ButtonMasterSearch As System.Windows.Forms.Button
    Friend WithEvents ColorDialogMain As System.Windows.Forms.ColorDialog
    Friend WithEvents MenuItemMainTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBoxRecord As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxAutoRecord As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAutoPause As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAutoSplit As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxWASAPI As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonRecordMonitor As System.Windows.Forms.Button
    Friend WithEvents ButtonPauseRecord As System.Windows.Forms.Button
    Friend WithEvents ProgressBarRecord As System.Windows.Forms.ProgressBar
    Friend WithEvents ButtonDirectFreqEntry As System.Windows.Forms.Button
    Friend WithEvents LabelBarRecord As System.Windows.Forms.Label
    Friend WithEvents LabelRecord As System.Windows.Forms.Label
    ''' <summary>
    ''' TimerRecordLevel, TimerRecordDisplayIncrement and TimerReport are Windows Forms timers,
    ''' which raise Tick on the UI thread, so their handlers can update these controls directly.
    ''' </summary>
    Friend WithEvents TimerRecordLevel As System.Windows.Forms.Timer
    Friend WithEvents TimerRecordDisplayIncrement As System.Windows.Forms.Timer
    Friend WithEvents MenuItemMainProgramSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMainReportBug As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMainRegistration As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonNotepad As System.Windows.Forms.Button
    Friend WithEvents MenuItemMainFileUpdateCheck As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMainDonate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMainComments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemMainWebsite As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerReport As System.Windows.Forms.Timer
    Friend WithEvents TextBoxPrevious As System.Windows.Forms.TextBox
    Friend WithEvents ButtonPreviousUp As System.Windows.Forms.Button
    Friend WithEvents ButtonPreviousDown As System.Windows.Forms.Button
    Friend WithEvents ButtonSearchUp As System.Windows.Forms.Button
    Friend WithEvents ButtonSearchDown As System.Windows.Forms.Button
    Friend WithEvents ButtonServiceUp As System.Windows.Forms.Button
    Friend WithEvents ButtonServiceDown As System.Windows.Forms.Button
    Friend WithEvents LabelHitCount As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAutoScanScan As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxAutoSrchScan As System.Windows.Forms.CheckBox
    Friend WithEvents LabelAutoScan As System.Windows.Forms.Label
    Friend WithEvents CheckBoxAutoSvcsScan As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonFrequencyLog As System.Windows.Forms.Button
    Friend WithEvents TextBoxFrequencyLog As System.Windows.Forms.TextBox
    Friend WithEvents CheckBoxSearchSkip As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSearchHold As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxScanHold As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonBearcat As System.Windows.Forms.Button
    Friend WithEvents MenuItemMainSupport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LabelStatus As System.Windows.Forms.Label
#End Region

#End Region

End Class 'FormMain
