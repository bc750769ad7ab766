' Saves the program's settings to the ini file and handles several main-form controls that send
' changes to the scanner. Ini_Data_Write gathers shared form state into one text block and
' overwrites the ini file: settings, window positions, ARGB colours, bank names and autosaved
' frequency records. input_a_colour turns a stored ARGB number back into a Color. The reset button
' shows a modal confirmation, then closes the workspace windows before clearing and rereading
' scanner data. The priority and bank handlers ignore events while scanner_sync or scanner_load is
' set, so only user changes reach the Set routines.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns one colour field into a Color. "0" is treated as "no colour" and yields
    ''' SystemColors.Control. Any other text is converted implicitly to an Integer and read as
    ''' packed ARGB, so "-16777216" becomes opaque black. Text that is not numeric raises a
    ''' conversion exception, and this function does not catch it.
    ''' </summary>
    Private Function input_a_colour(ByVal row2parseSTR As String) As Drawing.Color
        Dim colour_value As Drawing.Color                   ' return colour var
        colour_value = SystemColors.Control                 ' default colour
        row2parseSTR = Trim$(row2parseSTR)                  ' remove any leading or trailing white spaces
        row2parseSTR = RTrim$(row2parseSTR)                 ' remove any trailing white spaces
        ' Because "0" is caught here, a stored value of 0 can never come back as fully transparent
        ' black; it always becomes the default control colour.
        If row2parseSTR = "0" Then                          ' check for zero value field
        Else                                                ' else convert the to color
            ' The string is passed straight to FromArgb and relies on implicit String-to-Integer
            ' conversion, so the field must hold the same signed integer that ToArgb produced when
            ' it was written.
            colour_value = Drawing.Color.FromArgb((row2parseSTR)) ' convert the colour values
        End If
        Return colour_value
    End Function

    ''' <summary>
    ''' Builds the entire ini file in memory and writes it in one call, replacing the old file.
    ''' Lines starting with "!" carry information only, lines starting with "#" head each section,
    ''' and all other lines are key=value records. Boolean fields concatenate as "True" or "False".
    ''' The header text says comments are removed because the whole file is regenerated from
    ''' variables on every save.
    ''' </summary>
    Private Sub Ini_Data_Write()                                                                ' write ini file
        WriteLog("=> Ini_Data_Write()")                                                         ' log action
        Dim OutString As String = ""
        OutString = "! Scan125 Program Ini File " & valid_file_header & vbCrLf
        OutString &= file_copyright_header & vbCrLf
        OutString &= "! Comments added to this file will be removed!" & vbCrLf
        OutString &= "# Windows Version Information" & vbCrLf
        OutString &= "! " & win_version & vbCrLf
        OutString &= "# Scanner Model & Firmware Version Information" & vbCrLf
        OutString &= "! " & model & " - " & firmware & vbCrLf
        OutString &= "# User Settings" & vbCrLf
        ' The user and registration-prompt records are written only when registration_required is
        ' set, so a file saved without registration has neither key.
        If registration_required Then OutString &= "ini_user=" & user & vbCrLf                                                  ' if registration is enabled
        If registration_required Then OutString &= "ini_registration_prompt=" & registration_prompt & vbCrLf                    ' if registration is enabled - dialog show this version
        OutString &= "ini_file_directory=" & file_directory & vbCrLf                                                            ' Documents folder Scan125 directory name
        OutString &= "ini_run_counter=" & run_counter & vbCrLf                                                                  ' run counter, incremented once per start-up
        OutString &= "# Automatic Scan on Start-up setting" & vbCrLf
        OutString &= "ini_automatic_scan_scan=" & automatic_scan_scan & vbCrLf
        OutString &= "ini_automatic_srch_scan=" & automatic_srch_scan & vbCrLf
        OutString &= "ini_automatic_svcs_scan=" & automatic_svcs_scan & vbCrLf
        OutString &= "# Program Update Settings" & vbCrLf
        OutString &= "ini_update_last_checked=" & update_last_checked & vbCrLf
        OutString &= "ini_update_check_period=" & update_check_period & vbCrLf
        OutString &= "ini_update_check_enabled=" & update_check_enabled & vbCrLf
        OutString &= "# Form Margin Snap Settings" & vbCrLf
        OutString &= "ini_form_snap_size=" & form_snap_size & vbCrLf
        OutString &= "# Log File Settings - Changes valid for next run only - size excluded!" & vbCrLf     ' MOD V2.0.3
        OutString &= "ini_log_data_flag=" & log_data_flag & vbCrLf
        OutString &= "ini_runlog_delete_flag=" & runlog_delete_flag & vbCrLf
        OutString &= "ini_runlog_warn_size=" & runlog_warn_size & vbCrLf
        OutString &= "# Auto Saved Settings" & vbCrLf
        OutString &= "ini_autoprev_flag=" & autoprev_flag & vbCrLf
        OutString &= "ini_prevnnnn=" & prevnnnn & vbCrLf
        OutString &= "ini_prevnnnn_max=" & prevnnnn_max & vbCrLf
        OutString &= "# Notepad Settings" & vbCrLf
        OutString &= "ini_notepad_auto_log=" & notepad_auto_log & vbCrLf
        OutString &= "ini_notepad_gmt_log=" & notepad_gmt_log & vbCrLf
        OutString &= "ini_notepad_auto_save=" & notepad_auto_save & vbCrLf
        OutString &= "# Audio Recording Settings" & vbCrLf                                                      ' recording settings
        OutString &= "ini_record_auto=" & auto_record_flag & vbCrLf
        OutString &= "ini_record_split=" & auto_split_flag & vbCrLf
        OutString &= "ini_record_pause=" & auto_pause_flag & vbCrLf
        OutString &= "ini_audio_file_alternate_name_flag=" & audio_file_alternate_name_flag & vbCrLf            ' MOD V 1.2.4 - changed to flag
        OutString &= "ini_audio_file_sample_rate=" & sample_frequency & vbCrLf                                  ' MOD V1.3.0
        OutString &= "ini_auto_wav_delete=" & auto_wav_delete_enabled & vbCrLf                                  ' MOD V1.5.3
        OutString &= "ini_auto_wav_delete_days=" & auto_wav_delete_days & vbCrLf                                ' MOD V1.5.3
        OutString &= "ini_wav_sub_directory_enable=" & wav_sub_directory_enable & vbCrLf                        ' MOD V2.1.6
        OutString &= "# COM Port Settings" & vbCrLf
        OutString &= "ini_port_name=" & port_name & vbCrLf
        OutString &= "# Port read method - default=READLINE - next run ONLY optional=READEVENT" & vbCrLf        ' MOD V2.2.7
        ' The read method is always written as the literal READLINE, whatever value the file held
        ' before. A READEVENT entered by hand therefore lasts only until the next save.
        OutString &= "ini_com_read_method=READLINE" & vbCrLf                                                    ' MOD V2.2.7
        OutString &= "# Port Timeout and Retry Settings" & vbCrLf
        OutString &= "# Changes to the following port timeout record are valid for the next run only!" & vbCrLf ' MOD V2.0.0
        OutString &= "ini_port_timeout=" & def_port_timeout & vbCrLf                                            ' MOD V2.0.0
        OutString &= "# Changes to the following command retry record are valid for the next run only!" & vbCrLf ' MOD V2.2.7
        ' The retry count is written as the constant 3 rather than taken from a variable, so each
        ' save resets this record to 3.
        OutString &= "ini_com_cmd_retry=" & 3 & vbCrLf                                                          ' MOD V2.2.7
        OutString &= "# Status and Clock Timer Settings" & vbCrLf
        OutString &= "ini_timer_clock_tick=" & timer_clock_tick & vbCrLf
        OutString &= "ini_timer_status_tick=" & timer_status_tick & vbCrLf
        OutString &= "ini_auto_status_tick=" & auto_status_tick & vbCrLf                                        ' MOD V2.1.4
        OutString &= "ini_mute_timer_warning_sound=" & mute_timer_warning_sound & vbCrLf                        ' mute timer warning beep - only utilised in DEBUG mode
        OutString &= "ini_status_time_average=" & status_time_average & vbCrLf                                 ' MOD V2.2
        OutString &= "# Battery Meter Settings" & vbCrLf
        OutString &= "ini_timer_bat_meter_tick=" & timer_battery_meter_tick & vbCrLf
        OutString &= "ini_timer_bat_meter_splash_tick=" & timer_bat_meter_splash_tick & vbCrLf
        OutString &= "# Duplicate Frequency Entry Warning" & vbCrLf
        OutString &= "ini_duplicate_entry_warn_flag=" & duplicate_entry_warn_flag & vbCrLf
        OutString &= "# Auto Air Band Correction" & vbCrLf
        OutString &= "ini_auto_air_band_correction=" & auto_air_band_correction & vbCrLf
        OutString &= "# RSSI Signal Strength Meter Sensitivity" & vbCrLf
        OutString &= "ini_rssi_base=" & rssi_base & vbCrLf
        OutString &= "# Default CB Region" & vbCrLf
        OutString &= "ini_default_cb_region=" & default_cb_region & vbCrLf
        OutString &= "# HTML File Controls" & vbCrLf                                                            ' MOD V1.7.6
        OutString &= "ini_ftp_html_file_enable=" & ftp_html_file_enable & vbCrLf                                ' MOD V1.7.6
        OutString &= "ini_ftp_html_prev_info_enable=" & ftp_html_prev_info_enable & vbCrLf                      ' MOD V1.7.6
        OutString &= "ini_ftp_html_GMT_time_enable=" & ftp_html_GMT_time_enable & vbCrLf                        ' MOD V1.7.6
        OutString &= "ini_ftp_html_LCL_time_enable=" & ftp_html_LCL_time_enable & vbCrLf                        ' MOD V1.8.0
        OutString &= "ini_ftp_html_refresh_period=" & ftp_html_refresh_period & vbCrLf                          ' MOD V1.7.6
        OutString &= "ini_ftp_html_h1_px=" & ftp_html_h1_px & vbCrLf                                            ' MOD V1.9.3
        OutString &= "ini_ftp_html_h2_px=" & ftp_html_h2_px & vbCrLf                                            ' MOD V1.9.3
        OutString &= "ini_ftp_html_p1_px=" & ftp_html_p1_px & vbCrLf                                            ' MOD V1.9.3
        OutString &= "ini_ftp_html_p2_px=" & ftp_html_p2_px & vbCrLf                                            ' MOD V1.9.3
        OutString &= "ini_ftp_html_f1_px=" & ftp_html_f1_px & vbCrLf                                            ' MOD V1.9.3
        ' HTML colours are stored as ARGB integers so input_a_colour can read them back; 139 onward
        ' use the same form.
        OutString &= "ini_ftp_html_back_colour=" & ftp_html_back_colour.ToArgb.ToString & vbCrLf                ' MOD V1.9.3
        OutString &= "ini_ftp_html_fore_colour=" & ftp_html_fore_colour.ToArgb.ToString & vbCrLf                ' MOD V1.9.3
        OutString &= "# Form Position Data" & vbCrLf
        ' The battery meter label position is padded on the left with pad_zero to at least two
        ' characters. X = 5 becomes a two-character field, while 123 or -3 are written unchanged
        ' because they are already two or more characters long.
        OutString &= "ini_bat_meter_pos_x=" & Label2.Location.X.ToString.PadLeft(2, pad_zero) & vbCrLf
        OutString &= "ini_bat_meter_pos_y=" & Label2.Location.Y.ToString.PadLeft(2, pad_zero) & vbCrLf
        ' The main form position comes from the live window Location at the moment of saving. The
        ' other forms below are saved from stored position variables, which must already hold
        ' their last positions.
        OutString &= "ini_main_form_pos_x=" & Me.Location.X & vbCrLf
        OutString &= "ini_main_form_pos_y=" & Me.Location.Y & vbCrLf
        OutString &= "ini_custom_search_form_pos_x=" & custom_search_form_pos_x & vbCrLf
        OutString &= "ini_custom_search_form_pos_y=" & custom_search_form_pos_y & vbCrLf
        OutString &= "ini_scan_banks_form_pos_x=" & scan_banks_form_pos_x & vbCrLf
        OutString &= "ini_scan_banks_form_pos_y=" & scan_banks_form_pos_y & vbCrLf
        OutString &= "ini_ctcss_form_pos_x=" & ctcss_form_pos_x & vbCrLf
        OutString &= "ini_ctcss_form_pos_y=" & ctcss_form_pos_y & vbCrLf
        OutString &= "ini_dcs_form_pos_x=" & dcs_form_pos_x & vbCrLf
        OutString &= "ini_dcs_form_pos_y=" & dcs_form_pos_y & vbCrLf
        OutString &= "ini_global_lockouts_form_pos_x=" & global_lockouts_form_pos_x & vbCrLf
        OutString &= "ini_global_lockouts_form_pos_y=" & global_lockouts_form_pos_y & vbCrLf
        OutString &= "ini_band_form_pos_x=" & band_form_pos_x & vbCrLf
        OutString &= "ini_band_form_pos_y=" & band_form_pos_y & vbCrLf
        OutString &= "ini_notepad_form_pos_x=" & notepad_form_pos_x & vbCrLf
        OutString &= "ini_notepad_form_pos_y=" & notepad_form_pos_y & vbCrLf
        OutString &= "ini_big_display_form_pos_x=" & big_display_form_pos_x & vbCrLf
        OutString &= "ini_big_display_form_pos_y=" & big_display_form_pos_y & vbCrLf
        OutString &= "ini_big_display_form_size_x=" & big_display_form_size_x & vbCrLf
        OutString &= "ini_big_display_form_size_y=" & big_display_form_size_y & vbCrLf
        OutString &= "ini_ribbon_display_form_pos_x=" & ribbon_display_form_pos_x & vbCrLf
        OutString &= "ini_ribbon_display_form_pos_y=" & ribbon_display_form_pos_y & vbCrLf
        OutString &= "ini_ribbon_display_form_size_x=" & ribbon_display_form_size_x & vbCrLf
        OutString &= "ini_ribbon_display_form_size_y=" & ribbon_display_form_size_y & vbCrLf
        OutString &= "ini_cc_bank_form_pos_x=" & cc_bank_form_pos_x & vbCrLf
        OutString &= "ini_cc_bank_form_pos_y=" & cc_bank_form_pos_y & vbCrLf
        OutString &= "ini_direct_freq_input_form_pos_x=" & direct_freq_input_form_pos_x & vbCrLf                ' MOD V2.1.3
        OutString &= "ini_direct_freq_input_form_pos_y=" & direct_freq_input_form_pos_y & vbCrLf                ' MOD V2.1.3
        OutString &= "ini_freq_log_form_pos_x=" & freq_log_form_pos_x & vbCrLf                                  ' MOD V2.1.6
        OutString &= "ini_freq_log_form_pos_y=" & freq_log_form_pos_y & vbCrLf                                  ' MOD V2.1.6
        OutString &= "# Form Colour Settings" & vbCrLf
        OutString &= "ini_cMe=" & cMe.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupMainBackGround=" & cGroupMainBackGround & vbCrLf
        OutString &= "ini_cMenuStripMain=" & cMenuStripMain.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxControls=" & cGroupBoxControls.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxPowerResetRead=" & cGroupBoxPowerResetRead.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxBandPlan=" & cGroupBoxBandPlan.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxPriorityMode=" & cGroupBoxPriorityMode.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxSearchCloseCall=" & cGroupBoxSearchCloseCall.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxGlobalLockouts=" & cGroupBoxGlobalLockouts.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxWeather=" & cGroupBoxWeather.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxCloseCall=" & cGroupBoxCloseCall.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxCCMode=" & cGroupBoxCCMode.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxCCBands=" & cGroupBoxCCBands.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxCCAlert=" & cGroupBoxCCAlert.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxCCLockout=" & cGroupBoxCCLockout.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxScanner=" & cGroupBoxScanner.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxDisplay=" & cGroupBoxDisplay.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxBearcat=" & cGroupBoxBearcat.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxScanButtons=" & cGroupBoxScanButtons.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxScanControls=" & cGroupBoxScanControls.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxScanBanks=" & cGroupBoxScanBanks.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxSearchBanks=" & cGroupBoxSearchBanks.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxServiceBanks=" & cGroupBoxServiceBanks.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxComPort=" & cGroupBoxComPort.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxClock=" & cGroupBoxClock.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxBandStepMode=" & cGroupBoxBandStepMode.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxNotepad=" & cGroupBoxNotepad.ToArgb.ToString & vbCrLf
        OutString &= "ini_cGroupBoxRecord=" & cGroupBoxRecord.ToArgb.ToString & vbCrLf
        OutString &= "# Scan Bank Names" & vbCrLf
        ' Scan bank names are written as "SBN=NN,name" using 1-based indexes. Bank 7 becomes
        ' "SBN=07,<name>". If number_scan_banks is 0 or less, only the section header is written.
        For i = 1 To number_scan_banks
            OutString &= "SBN=" & i.ToString.PadLeft(2, pad_zero) & "," & scan_banks_bank_name(i) & vbCrLf          ' MOD V1.4.2 - add PadLeft
        Next i
        OutString &= "# Custom Scan Bank Names" & vbCrLf
        ' Custom bank names use the same two-digit layout under the CBN key, running from 1 to
        ' number_custom_scan_banks.
        For i = 1 To number_custom_scan_banks
            OutString &= "CBN=" & i.ToString.PadLeft(2, pad_zero) & "," & custom_scan_bank_name(i) & vbCrLf        ' MOD V1.4.2 - add PadLeft
        Next i
        OutString &= "# Autosaved Frequency Data" & vbCrLf                                                      ' MOD V2.0.2 - new data records storage
        ' Writes one ASD record for each autosaved slot from 1 to autosaved_num_locations. When
        ' that count is 0, the section has its header but no records.
        For i = 1 To autosaved_num_locations
            ' The index is padded to three characters (slot 12 becomes "ASD=012"), followed by
            ' seven comma-separated fields in a fixed order: date-time, frequency, modulation,
            ' tone, hit count, name tag and channel number. The fields are joined without quoting,
            ' so any field holding a comma adds an extra separator to the record.
            OutString &= "ASD=" & i.ToString.PadLeft(3, pad_zero) & "," & autosaved_date_time(i) & "," & autosaved_frequency(i) & "," & autosaved_modulation(i) & "," & autosaved_tone(i) & "," & autosaved_hit_count(i) & "," & autosaved_name_tag(i) & "," & autosaved_channel_number(i) & vbCrLf
        Next i
        OutString &= "# Autosaved Frequency Data Next Location" & vbCrLf                                        ' MOD V2.0.2 - new data records storage
        ' Stores the next autosave slot to use, so that numbering can continue in order after a
        ' restart.
        OutString &= "ASC=" & autosaved_next_location & vbCrLf                                                  ' MOD V2.0.2 - new data records storage
        Try                                                                                                     ' define a trap
            ' The False argument means overwrite, not append. If the write fails, the old file is
            ' left as the file system leaves it and nothing is retried.
            My.Computer.FileSystem.WriteAllText(ini_file, OutString, False)                                     ' write data to the ini file
        Catch exception As Exception                                                                            ' trap errors
            ' A write failure is reported to the user and then absorbed. The sub carries on to the
            ' exit log entry and does not pass the exception to its caller.
            MsgBox("File scan125-ini.ini Write Error : " & exception.Message,
                   vbOKOnly + vbExclamation,
                   app_name & " - INI File Write Error"
                   )                                                                                            ' issue warning message
        End Try
        WriteLog("<= Ini_Data_Write()")                                                                         ' log action
    End Sub

    ' -------------------------------------------------------------------------------------------
    '   Reset the scanner button click - confirm and restart workspace.
    ' -------------------------------------------------------------------------------------------
    Private Sub ButtonResetScanner_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonResetScanner.Click
        ' ShowDialog blocks until the confirmation dialog closes, and reset_scanner_flag is only
        ' read after it returns. The result of ShowDialog itself is not used.
        DialogReset.ShowDialog()
        ' The wait cursor is set whether or not a reset follows, and it is put back at the end of
        ' the sub in both cases.
        Me.Cursor = Cursors.WaitCursor
        ' MOD V2.2.4
        If reset_scanner_flag Then
            ' Cleared before any window closes or data is cleared, and not set back in this sub.
            ' Whatever turns it on again must run after the rereads below.
            scanner_status_allowed = False
            ' The channel, search, band and lockout windows are closed before Reset_Scanner, so none
            ' of them is still showing records that are about to be cleared and read again.
            FormScanChannels.Close()                                                                    ' close all channel and search workspace windows    ' MOD V2.2.6
            FormCustomSearch.Close()
            FormBandSettings.Close()
            FormGlobalLockouts.Close()
            ' The order is required: records are cleared first, and only then are the service
            ' search and global lockout data read back from the scanner into the freshly cleared
            ' state.
            Reset_Scanner()                                                                                ' clear the data records
            Service_Banks_Get()                                                                       ' read service search
            Lockout_Freqs_Get()                                                                      ' read global lockout data
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' CheckedChanged fires for the button being unchecked as well as the one being checked. The
    ''' Checked test makes sure only the newly selected button sends its mode code. The four buttons
    ''' send "0" to "3".
    ''' </summary>
    Private Sub RadioButtonPriOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPriOff.CheckedChanged
        ' While scanner_sync or scanner_load is set, the program is filling the controls itself,
        ' so the event must not echo the value back to the scanner.
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If RadioButtonPriOff.Checked Then Priority_Mode_Set_Plan("0")
    End Sub

    Private Sub RadioButtonPriScan_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPriScan.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If RadioButtonPriScan.Checked Then Priority_Mode_Set_Plan("1")
    End Sub

    Private Sub RadioButtonPriPlus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonPriPlus.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If RadioButtonPriPlus.Checked Then Priority_Mode_Set_Plan("2")
    End Sub

    Private Sub RadioButtonPriDND_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButtonPriDND.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If RadioButtonPriDND.Checked Then Priority_Mode_Set_Plan("3")
    End Sub

    ''' <summary>
    ''' Each service-bank box changes one character of a copy of service_banks and hands the whole
    ''' string to Service_Banks_Set. The shared string is not edited here. The mapping is inverted:
    ''' a checked box writes "0" and a cleared box writes "1". For example, "1111111111" with SVC3
    ''' checked becomes "1101111111".
    ''' </summary>
    Private Sub CheckBoxSVC1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSVC1.CheckedChanged
        ' The copy is taken before the sync guard, but it is only used once the guard has passed.
        Dim temp_service_banks As String = service_banks
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If CheckBoxSVC1.CheckState = CheckState.Checked Then
            ' The Mid$ statement replaces a character in place and never makes the string longer,
            ' so service_banks must already be at least as long as the position being written.
            Mid$(temp_service_banks, 1, 1) = "0"
        Else
            Mid$(temp_service_banks, 1, 1) = "1"
        End If
        Service_Banks_Set(temp_service_banks)
    End Sub

    Private Sub CheckBoxSVC2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSVC2.CheckedChanged
        Dim temp_service_banks As String = service_banks
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If CheckBoxSVC2.CheckState = CheckState.Checked Then
            Mid$(temp_service_banks, 2, 1) = "0"
        Else
            Mid$(temp_service_banks, 2, 1) = "1"
        End If
        Service_Banks_Set(temp_service_banks)
    End Sub

    Private Sub CheckBoxSVC3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSVC3.CheckedChanged
        Dim temp_service_banks As String = service_banks
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If CheckBoxSVC3.CheckState = CheckState.Checked Then
            Mid$(temp_service_banks, 3, 1) = "0"
        Else
            Mid$(temp_service_banks, 3, 1) = "1"
        End If
        Service_Banks_Set(temp_service_banks)
    End Sub

    Private Sub CheckBoxSVC4_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSVC4.CheckedChanged
        Dim temp_service_banks As String = service_banks
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If CheckBoxSVC4.CheckState = CheckState.Checked Then
            Mid$(temp_service_banks, 4, 1) = "0"
        Else
            Mid$(temp_service_banks, 4, 1) = "1"
        End If
        Service_Banks_Set(temp_service_banks)
    End Sub

    Private Sub CheckBoxSVC5_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSVC5.CheckedChanged
        Dim temp_service_banks As String = service_banks
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If CheckBoxSVC5.CheckState = CheckState.Checked Then
            Mid$(temp_service_banks, 5, 1) = "0"
        Else
            Mid$(temp_service_banks, 5, 1) = "1"
        End If
        Service_Banks_Set(temp_service_banks)
    End Sub

    Private Sub CheckBoxSVC6_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSVC6.CheckedChanged
        Dim temp_service_banks As String = service_banks
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If CheckBoxSVC6.CheckState = CheckState.Checked Then
            Mid$(temp_service_banks, 6, 1) = "0"
        Else
            Mid$(temp_service_banks, 6, 1) = "1"
        End If
        Service_Banks_Set(temp_service_banks)
    End Sub

    Private Sub CheckBoxSVC7_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSVC7.CheckedChanged
        Dim temp_service_banks As String = service_banks
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If CheckBoxSVC7.CheckState = CheckState.Checked Then
            Mid$(temp_service_banks, 7, 1) = "0"
        Else
            Mid$(temp_service_banks, 7, 1) = "1"
        End If
        Service_Banks_Set(temp_service_banks)
    End Sub

    ''' <summary>
    ''' Boxes 8 and 9 only act when one of the two model flags is set. With neither flag set, the
    ''' change is ignored and nothing is sent.
    ''' </summary>
    Private Sub CheckBoxSVC8_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSVC8.CheckedChanged
        Dim temp_service_banks As String = service_banks
        ' The guard is inside each model branch, so during sync or load the sub exits before any
        ' string is changed.
        If bc125at Then
            If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
            If CheckBoxSVC8.CheckState = CheckState.Checked Then
                Mid$(temp_service_banks, 8, 1) = "0"
            Else
                Mid$(temp_service_banks, 8, 1) = "1"
            End If
            Service_Banks_Set(temp_service_banks)
        End If
        If ubc126at Then
            If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
            If CheckBoxSVC8.CheckState = CheckState.Checked Then
                Mid$(temp_service_banks, 8, 1) = "0"
            Else
                Mid$(temp_service_banks, 8, 1) = "1"
            End If
            Service_Banks_Set(temp_service_banks)
        End If
    End Sub

    Private Sub CheckBoxSVC9_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSVC9.CheckedChanged
        Dim temp_service_banks As String = service_banks
        If bc125at Then
            If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
            If CheckBoxSVC9.CheckState = CheckState.Checked Then
                Mid$(temp_service_banks, 9, 1) = "0"
            Else
                Mid$(temp_service_banks, 9, 1) = "1"
            End If
            Service_Banks_Set(temp_service_banks)
        End If
        If ubc126at Then                                                                    ' MOD V1.6.6
            If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
            If CheckBoxSVC9.CheckState = CheckState.Checked Then
                Mid$(temp_service_banks, 9, 1) = "0"
            Else
                Mid$(temp_service_banks, 9, 1) = "1"
            End If
            Service_Banks_Set(temp_service_banks)
        End If
    End Sub

    ''' <summary>
    ''' Position 10 is only written under the bc125at flag. With any other model the tenth box has
    ''' no effect.
    ''' </summary>
    Private Sub CheckBoxSVC10_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSVC10.CheckedChanged
        Dim temp_service_banks As String = service_banks
        If bc125at Then
            If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
            If CheckBoxSVC10.CheckState = CheckState.Checked Then
                Mid$(temp_service_banks, 10, 1) = "0"
            Else
                Mid$(temp_service_banks, 10, 1) = "1"
            End If
            Service_Banks_Set(temp_service_banks)
        End If
    End Sub

    ''' <summary>
    ''' Scan-bank boxes follow the same pattern as the service-bank boxes, but work on a copy of
    ''' scan_banks and send it through Scan_Banks_Set. A checked box writes "0", so checking SB1 on
    ''' "111111" produces "011111".
    ''' </summary>
    Private Sub CheckBoxSB1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSB1.CheckedChanged
        Dim temp_scan_banks As String = scan_banks
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If CheckBoxSB1.CheckState = CheckState.Checked Then
            Mid$(temp_scan_banks, 1, 1) = "0"
        Else
            Mid$(temp_scan_banks, 1, 1) = "1"
        End If
        ' The full modified string is sent, so positions not touched here keep whatever scan_banks
        ' held when the event fired.
        Scan_Banks_Set(temp_scan_banks)
    End Sub

    Private Sub CheckBoxSB2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSB2.CheckedChanged
        Dim temp_scan_banks As String = scan_banks
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If CheckBoxSB2.CheckState = CheckState.Checked Then
            Mid$(temp_scan_banks, 2, 1) = "0"
        Else
            Mid$(temp_scan_banks, 2, 1) = "1"
        End If
        Scan_Banks_Set(temp_scan_banks)
    End Sub

    Private Sub CheckBoxSB3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSB3.CheckedChanged
        Dim temp_scan_banks As String = scan_banks
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If CheckBoxSB3.CheckState = CheckState.Checked Then
            Mid$(temp_scan_banks, 3, 1) = "0"
        Else
            Mid$(temp_scan_banks, 3, 1) = "1"
        End If
        Scan_Banks_Set(temp_scan_banks)
    End Sub

    ''' <summary>
    ''' Boxes 4 to 6 repeat the same single-character update at their own positions.
    ''' </summary>
    Private Sub CheckBoxSB4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSB4.CheckedChanged
        Dim temp_scan_banks As String = scan_banks
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If CheckBoxSB4.CheckState = CheckState.Checked Then
            Mid$(temp_scan_banks, 4, 1) = "0"
        Else
            Mid$(temp_scan_banks, 4, 1) = "1"
        End If
        Scan_Banks_Set(temp_scan_banks)
    End Sub

    Private Sub CheckBoxSB5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSB5.CheckedChanged
        Dim temp_scan_banks As String = scan_banks
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If CheckBoxSB5.CheckState = CheckState.Checked Then
            Mid$(temp_scan_banks, 5, 1) = "0"
        Else
            Mid$(temp_scan_banks, 5, 1) = "1"
        End If
        Scan_Banks_Set(temp_scan_banks)
    End Sub

    Private Sub CheckBoxSB6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxSB6.CheckedChanged
        Dim temp_scan_banks As String = scan_banks
        If scanner_sync Or scanner_load Then Exit Sub ' MOD V1.8.4
        If CheckBoxSB6.CheckState = CheckState.Checked Then
            Mid$(temp_scan_banks, 6, 1) = "0"
        Else
            Mid$(temp_scan_banks, 6, 1) = "1"
        End If
        ' SB6 writes position 6, so scan_banks must be at least six characters long for the Mid$
        ' replacement to take effect.
        Scan_Banks_Set(temp_scan_banks)
    End Sub

End Class
