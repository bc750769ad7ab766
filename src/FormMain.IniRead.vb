' Reads the settings file named by ini_file into FormMain's fields and pushes many of the values
' straight into controls on this form and on FormAbout, FormOptions and FormNotepad. The text is
' scanned one character at a time. Characters outside valid_chars plus CR/LF are dropped, and each
' run of text ended by a semicolon, CR, LF or Chr(3) is trimmed and matched against a fixed key
' prefix such as "ini_user=". Some entries depend on earlier ones: the status-interval label reads
' com_read_method, and ASD autosave records are parsed with a layout detected from the first ASD
' entry. The main form is moved only after the whole file has been scanned, so its saved x and y
' may appear in either order.
Imports Microsoft.Win32
Imports Un4seen.Bass

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Form Procedures"

    ''' <summary>
    ''' Takes no arguments and returns nothing; every result lands in a FormMain field or a control
    ''' property. A key that is absent from the file leaves its field at whatever value it held
    ''' before the call, so that earlier value acts as the default.
    ''' </summary>
    Private Sub Ini_Data_Read()


        WriteLog("=> Ini_Data_Read()")

        ' a counts 1-based character positions for Mid; bytes collects the characters of the entry
        ' currently being built.
        Dim text As String, lenoftext As Integer, a As Integer
        ' confversion starts as "?", meaning the ASD record layout is not yet known. It is set at
        ' most once per call, from the first ASD entry whose comma count is recognised.
        Dim allowed_chars As String, bytes As String, nextchar As String, confversion As String = "?"
        ' CR and LF are added so line ends pass the character filter and can close an entry. Any
        ' other character missing from valid_chars is silently removed from the value rather than
        ' ending it.
        allowed_chars = valid_chars & vbCrLf
        ' When the file does not exist nothing is parsed, every field keeps its prior value and
        ' the form is not moved.
        If My.Computer.FileSystem.FileExists(ini_file) Then
            Try
                ' The whole file is read at once. On any read exception a message box is shown and
                ' the method returns early, skipping the closing log line.
                text = My.Computer.FileSystem.ReadAllText(ini_file)
            Catch ex As Exception
                MsgBox("File scan125-ini.ini Read Error : " & ex.Message, vbExclamation, app_name & " - INI File Read Error")
                Exit Sub
            End Try
            ' lenoftext bounds the loop; an empty file gives zero iterations and goes straight to
            ' the form move.
            lenoftext = Len(text)
            bytes = ""
            For a = 1 To lenoftext
                nextchar = Mid(text, a, 1)
                ' The filter runs before the terminator test, so Chr(3) can end an entry only when
                ' valid_chars contains it.
                If InStr(allowed_chars, nextchar) > 0 Then
                    ' A semicolon ends an entry just like a line break, so
                    ' "ini_log_data_flag=True;ini_record_auto=False" is two entries on one line,
                    ' and no stored value can contain a semicolon. Text still in bytes when the
                    ' loop finishes is never matched, so a last entry needs a trailing terminator.
                    If nextchar = ";" Or nextchar = vbCr Or nextchar = vbLf Or nextchar = Chr(3) Then
                        ' Trim lets indented lines match, but the prefix test is exact, so
                        ' "ini_user = x" with spaces around the equals sign matches no case and is
                        ' ignored.
                        bytes = Trim(bytes)
                        ' Select Case True runs only the first case whose test is True; unmatched
                        ' entries, including blank ones between CR and LF, fall through with no
                        ' effect. Every key ends in "=", so "ini_prevnnnn=" cannot match
                        ' "ini_prevnnnn_max=".
                        Select Case True
                            Case Mid(bytes, 1, 9) = "ini_user="
                                ' The value is everything after the equals sign, and it is echoed
                                ' into the FormAbout text box as well.
                                user = Mid(bytes, 10)
                                FormAbout.TextBoxUser.Text = user
                            Case Mid(bytes, 1, 24) = "ini_registration_prompt="
                                ' This flag has the opposite default to the others: any value
                                ' other than a case-insensitive "False", even an empty one, turns
                                ' it on.
                                If (String.Compare(Mid(bytes, 25), "False", True) = 0) Then registration_prompt = False Else registration_prompt = True
                            Case Mid(bytes, 1, 16) = "ini_run_counter="
                                ' Stores the saved count plus one, so "ini_run_counter=41" gives
                                ' 42. CInt throws on non-numeric text and no handler in this
                                ' method catches it, so the same holds for every CInt key: a bad
                                ' value stops the read and later entries are not loaded.
                                run_counter = CInt(Mid(bytes, 17)) + 1
                            Case Mid(bytes, 1, 24) = "ini_automatic_scan_scan="
                                ' "True" is compared case-insensitively, so "true" and "TRUE"
                                ' switch it on, while any other text, such as "yes" or "1",
                                ' switches it off. The field and its checkbox are always set
                                ' together so the UI matches the field.
                                If (String.Compare(Mid(bytes, 25), "True", True) = 0) Then automatic_scan_scan = True : CheckBoxAScan.Checked = True Else automatic_scan_scan = False : CheckBoxAScan.Checked = False
                            Case Mid(bytes, 1, 24) = "ini_automatic_srch_scan="
                                If (String.Compare(Mid(bytes, 25), "True", True) = 0) Then automatic_srch_scan = True : CheckBoxASrch.Checked = True Else automatic_srch_scan = False : CheckBoxASrch.Checked = False
                            Case Mid(bytes, 1, 24) = "ini_automatic_svcs_scan="
                                If (String.Compare(Mid(bytes, 25), "True", True) = 0) Then automatic_svcs_scan = True : CheckBoxASvc.Checked = True Else automatic_svcs_scan = False : CheckBoxASvc.Checked = False
                            Case Mid(bytes, 1, 24) = "ini_update_last_checked="
                                ' Stored without any range check or default.
                                update_last_checked = CInt(Mid(bytes, 25))
                            Case Mid(bytes, 1, 24) = "ini_update_check_period="
                                update_check_period = CInt(Mid(bytes, 25))
                                ' The Integer is converted implicitly to text for the FormOptions
                                ' combo box.
                                FormOptions.ComboBoxCheckDays.Text = update_check_period
                            Case Mid(bytes, 1, 25) = "ini_update_check_enabled="
                                ' The FormOptions checkbox is updated here, so the options form
                                ' reflects the file before it is ever shown.
                                If (String.Compare(Mid(bytes, 26), "True", True) = 0) Then update_check_enabled = True : FormOptions.CheckBoxAutoUpdateCheck.Checked = True Else update_check_enabled = False : FormOptions.CheckBoxAutoUpdateCheck.Checked = False
                            Case Mid(bytes, 1, 19) = "ini_form_snap_size="
                                form_snap_size = CInt(Mid(bytes, 20))
                                FormOptions.ComboBoxSnapSize.Text = form_snap_size
                            Case Mid(bytes, 1, 18) = "ini_log_data_flag="
                                ' Only the field is set; no control shows this flag.
                                If (String.Compare(Mid(bytes, 19), "True", True) = 0) Then log_data_flag = True Else log_data_flag = False
                            Case Mid(bytes, 1, 23) = "ini_runlog_delete_flag="
                                ' RunLogDelete runs during the parse, so the run log is cleared
                                ' at every startup while this flag is True.
                                If (String.Compare(Mid(bytes, 24), "True", True) = 0) Then runlog_delete_flag = True : RunLogDelete() Else runlog_delete_flag = False
                            Case Mid(bytes, 1, 21) = "ini_runlog_warn_size="
                                runlog_warn_size = CInt(Mid(bytes, 22))
                                ' Only an exact zero is replaced by 4; negative values are kept.
                                If runlog_warn_size = 0 Then runlog_warn_size = 4
                            Case Mid(bytes, 1, 18) = "ini_autoprev_flag="
                                If (String.Compare(Mid(bytes, 19), "True", True) = 0) Then autoprev_flag = True : FormOptions.CheckBoxAutoPrev.Checked = True Else autoprev_flag = False : FormOptions.CheckBoxAutoPrev.Checked = False
                            Case Mid(bytes, 1, 13) = "ini_prevnnnn="
                                prevnnnn = CInt(Mid(bytes, 14))
                            Case Mid(bytes, 1, 17) = "ini_prevnnnn_max="
                                prevnnnn_max = CInt(Mid(bytes, 18))
                                ' Zero or negative falls back to default_prevnnnn_max before the
                                ' value is shown in FormOptions.
                                If prevnnnn_max <= 0 Then prevnnnn_max = default_prevnnnn_max
                                FormOptions.ComboBoxPrevNumber.Text = prevnnnn_max
                            Case Mid(bytes, 1, 21) = "ini_notepad_auto_log="
                                ' The auto-log checkbox lives on FormNotepad, while the GMT
                                ' setting on the next key goes to FormOptions.
                                If (String.Compare(Mid(bytes, 22), "True", True) = 0) Then notepad_auto_log = True : FormNotepad.CheckBoxAutoLog.Checked = True Else notepad_auto_log = False : FormNotepad.CheckBoxAutoLog.Checked = False
                            Case Mid(bytes, 1, 20) = "ini_notepad_gmt_log="
                                If (String.Compare(Mid(bytes, 21), "True", True) = 0) Then notepad_gmt_log = True : FormOptions.CheckBoxNotepadGMT.Checked = True Else notepad_gmt_log = False : FormOptions.CheckBoxNotepadGMT.Checked = False
                            Case Mid(bytes, 1, 22) = "ini_notepad_auto_save="
                                ' Same "True"-only rule as the one-line flags, written out as a
                                ' block.
                                If (String.Compare(Mid(bytes, 23), "True", True) = 0) Then
                                    notepad_auto_save = True
                                    FormNotepad.CheckBoxAutosave.Checked = True
                                Else
                                    notepad_auto_save = False
                                    FormNotepad.CheckBoxAutosave.Checked = False
                                End If
                            Case Mid(bytes, 1, 16) = "ini_record_auto="
                                ' The three record flags drive checkboxes on this form itself.
                                If (String.Compare(Mid(bytes, 17), "True", True) = 0) Then auto_record_flag = True : CheckBoxAutoRecord.Checked = True Else auto_record_flag = False : CheckBoxAutoRecord.Checked = False
                            Case Mid(bytes, 1, 17) = "ini_record_split="
                                If (String.Compare(Mid(bytes, 18), "True", True) = 0) Then auto_split_flag = True : CheckBoxAutoSplit.Checked = True Else auto_split_flag = False : CheckBoxAutoSplit.Checked = False
                            Case Mid(bytes, 1, 17) = "ini_record_pause="
                                If (String.Compare(Mid(bytes, 18), "True", True) = 0) Then auto_pause_flag = True : CheckBoxAutoPause.Checked = True Else auto_pause_flag = False : CheckBoxAutoPause.Checked = False
                            Case Mid(bytes, 1, 35) = "ini_audio_file_alternate_name_flag="
                                If (String.Compare(Mid(bytes, 36), "True", True) = 0) Then audio_file_alternate_name_flag = True Else audio_file_alternate_name_flag = False
                            Case Mid(bytes, 1, 27) = "ini_audio_file_sample_rate="
                                ' The value of ini_audio_file_sample_rate is stored in
                                ' sample_frequency with no default or range check.
                                sample_frequency = CInt(Mid(bytes, 28))
                            Case Mid(bytes, 1, 20) = "ini_auto_wav_delete="
                                If (String.Compare(Mid(bytes, 21), "True", True) = 0) Then auto_wav_delete_enabled = True Else auto_wav_delete_enabled = False
                            Case Mid(bytes, 1, 25) = "ini_auto_wav_delete_days="
                                auto_wav_delete_days = CInt(Mid(bytes, 26))
                                ' Zero days falls back to def_auto_wav_delete_days; negative
                                ' values are kept.
                                If auto_wav_delete_days = 0 Then auto_wav_delete_days = def_auto_wav_delete_days

                                Try
                                    ' Converts days to .NET ticks of 100 ns, which gives
                                    ' 10,000,000 per second. For example, 7 days gives 7 × 86,400
                                    ' × 10,000,000 = 6,048,000,000,000.
                                    auto_wav_delete_period = auto_wav_delete_days * 24 * 60 * 60 * 10000000
                                Catch ex As Exception
                                    ' If the multiplication overflows, a message box is shown,
                                    ' auto_wav_delete_period keeps its previous value and parsing
                                    ' continues.
                                    MsgBox("ooops - overflow")
                                End Try

                            Case Mid(bytes, 1, 29) = "ini_wav_sub_directory_enable="
                                If (String.Compare(Mid(bytes, 30), "True", True) = 0) Then wav_sub_directory_enable = True Else wav_sub_directory_enable = False
                            ' An entry whose first character is in valid_comment_chars is ignored,
                            ' but only when no earlier case matched it; the keys below are reached
                            ' only by entries that do not start with such a character.
                            Case InStr(valid_comment_chars, Mid(bytes, 1, 1)) > 0
                                ' its a comment line so ignore it
                            Case Mid(bytes, 1, 14) = "ini_port_name="
                                ' Kept as raw text; it is not checked against the ports that
                                ' exist.
                                port_name_last_used = Mid(bytes, 15)
                            Case Mid(bytes, 1, 20) = "ini_com_read_method="
                                ' Upper-cased first, so "readevent" is kept as "READEVENT", while
                                ' any other word, such as "poll", becomes "READLINE".
                                com_read_method = Mid(bytes, 21).ToUpper
                                If com_read_method <> "READEVENT" And com_read_method <> "READLINE" Then com_read_method = "READLINE"
                            Case Mid(bytes, 1, 17) = "ini_port_timeout="
                                ini_port_timeout = Mid(bytes, 18)
                                ' Only the literal text "0" is replaced by def_port_timeout; "00"
                                ' or an empty value is passed on unchanged.
                                If ini_port_timeout = "0" Then ini_port_timeout = def_port_timeout
                                port_timeout = ini_port_timeout
                            Case Mid(bytes, 1, 18) = "ini_com_cmd_retry="
                                ini_com_cmd_retry = Mid(bytes, 19)
                                ' The literal text "0" becomes 3 retries; other text is copied to
                                ' com_cmd_retry as given.
                                If ini_com_cmd_retry = "0" Then ini_com_cmd_retry = 3
                                com_cmd_retry = ini_com_cmd_retry
                            Case Mid(bytes, 1, 21) = "ini_timer_clock_tick="
                                timer_clock_tick = CInt(Mid(bytes, 22))
                                ' A Windows Forms Timer rejects an Interval below 1, so the
                                ' fallback for zero or negative values keeps the assignment below
                                ' from throwing.
                                If timer_clock_tick <= 0 Then timer_clock_tick = default_clock_tick
                                TimerClock.Interval = timer_clock_tick
                            Case Mid(bytes, 1, 22) = "ini_timer_status_tick="
                                timer_status_tick = CInt(Mid(bytes, 23))
                                If timer_status_tick <= 0 Then timer_status_tick = default_status_tick
                                FormOptions.ComboBoxStatusRefresh.Text = timer_status_tick
                                ' The same positive-interval guard applies, and the chosen value
                                ' is also shown in FormOptions.
                                TimerStatus.Interval = timer_status_tick
                            Case Mid(bytes, 1, 21) = "ini_auto_status_tick="
                                ' The label suffix is characters 1 and 5 of com_read_method:
                                ' "READLINE" gives "RL" and "READEVENT" gives "RE". It uses
                                ' whatever com_read_method holds at this point, so
                                ' ini_com_read_method must come earlier in the file to be
                                ' reflected.
                                If (String.Compare(Mid(bytes, 22), "True", True) = 0) Then auto_status_tick = True : LabelStatusIntervalSetting.Text = "Auto Status Interval (" & Mid(com_read_method, 1, 1) & Mid(com_read_method, 5, 1) & ")" Else auto_status_tick = False : LabelStatusIntervalSetting.Text = "User Status Interval (" & Mid(com_read_method, 1, 1) & Mid(com_read_method, 5, 1) & ")"
                            Case Mid(bytes, 1, 29) = "ini_mute_timer_warning_sound="
                                If (String.Compare(Mid(bytes, 30), "True", True) = 0) Then mute_timer_warning_sound = True Else mute_timer_warning_sound = False
                            Case Mid(bytes, 1, 24) = "ini_Tone_Get_delay_time="
                                Tone_Get_delay_time = CInt(Mid(bytes, 25))
                                ' Zero or negative falls back to def_Tone_Get_delay_time.
                                If Tone_Get_delay_time <= 0 Then Tone_Get_delay_time = def_Tone_Get_delay_time

                            Case Mid(bytes, 1, 32) = "ini_get_channel_info_delay_time="
                                get_channel_info_delay_time = CInt(Mid(bytes, 33))
                                ' Zero or negative falls back to def_get_channel_info_delay_time.
                                If get_channel_info_delay_time <= 0 Then get_channel_info_delay_time = def_get_channel_info_delay_time

                            Case Mid(bytes, 1, 25) = "ini_timer_bat_meter_tick="
                                timer_battery_meter_tick = CInt(Mid(bytes, 26))
                                If timer_battery_meter_tick <= 0 Then timer_battery_meter_tick = default_battery_meter_tick
                                FormOptions.ComboBoxBatteryRefresh.Text = timer_battery_meter_tick
                                ' The fallback above keeps this timer interval positive as well.
                                TimerBatMeter.Interval = timer_battery_meter_tick

                            Case Mid(bytes, 1, 32) = "ini_timer_bat_meter_splash_tick="
                                timer_bat_meter_splash_tick = CInt(Mid(bytes, 33))
                                If timer_bat_meter_splash_tick <= 0 Then timer_bat_meter_splash_tick = default_battery_meter_splash_tick
                                ' Zero or negative has already been replaced by the default, so a
                                ' stored 0 never reaches this test. The combo box shows "0" only
                                ' when the interval equals no_battery_meter_splash_tick, and that
                                ' value is still loaded into the timer.
                                If timer_bat_meter_splash_tick = no_battery_meter_splash_tick Then FormOptions.ComboBoxBatterySplashTime.Text = "0" Else FormOptions.ComboBoxBatterySplashTime.Text = timer_bat_meter_splash_tick
                                TimerBatMeterSplash.Interval = timer_bat_meter_splash_tick

                            Case Mid(bytes, 1, 30) = "ini_duplicate_entry_warn_flag="
                                If (String.Compare(Mid(bytes, 31), "True", True) = 0) Then duplicate_entry_warn_flag = True Else duplicate_entry_warn_flag = False
                            Case Mid(bytes, 1, 29) = "ini_auto_air_band_correction="
                                If (String.Compare(Mid(bytes, 30), "True", True) = 0) Then auto_air_band_correction = True Else auto_air_band_correction = False
                            Case Mid(bytes, 1, 22) = "ini_default_cb_region="
                                ' Stored as raw text.
                                default_cb_region = Mid(bytes, 23)
                            Case Mid(bytes, 1, 14) = "ini_rssi_base="
                                rssi_base = CInt(Mid(bytes, 15))
                                ' Only an exact zero falls back to rssi_base_default.
                                If rssi_base = 0 Then rssi_base = rssi_base_default
                            Case Mid(bytes, 1, 25) = "ini_ftp_html_file_enable="
                                If (String.Compare(Mid(bytes, 26), "True", True) = 0) Then ftp_html_file_enable = True Else ftp_html_file_enable = False
                            Case Mid(bytes, 1, 30) = "ini_ftp_html_prev_info_enable="
                                If (String.Compare(Mid(bytes, 31), "True", True) = 0) Then ftp_html_prev_info_enable = True Else ftp_html_prev_info_enable = False
                            Case Mid(bytes, 1, 29) = "ini_ftp_html_GMT_time_enable="
                                If (String.Compare(Mid(bytes, 30), "True", True) = 0) Then ftp_html_GMT_time_enable = True Else ftp_html_GMT_time_enable = False
                            Case Mid(bytes, 1, 29) = "ini_ftp_html_LCL_time_enable="
                                If (String.Compare(Mid(bytes, 30), "True", True) = 0) Then ftp_html_LCL_time_enable = True Else ftp_html_LCL_time_enable = False
                            Case Mid(bytes, 1, 28) = "ini_ftp_html_refresh_period="
                                ' Stored with no default; the pixel-size keys that follow are kept
                                ' as unchecked text.
                                ftp_html_refresh_period = CInt(Mid(bytes, 29))
                            Case Mid(bytes, 1, 19) = "ini_ftp_html_h1_px="
                                ftp_html_h1_px = Mid(bytes, 20)
                            Case Mid(bytes, 1, 19) = "ini_ftp_html_h2_px="
                                ftp_html_h2_px = Mid(bytes, 20)
                            Case Mid(bytes, 1, 19) = "ini_ftp_html_p1_px="
                                ftp_html_p1_px = Mid(bytes, 20)
                            Case Mid(bytes, 1, 19) = "ini_ftp_html_p2_px="
                                ftp_html_p2_px = Mid(bytes, 20)
                            Case Mid(bytes, 1, 19) = "ini_ftp_html_f1_px="
                                ftp_html_f1_px = Mid(bytes, 20)
                            Case Mid(bytes, 1, 25) = "ini_ftp_html_back_colour="
                                ' Colour text is converted by input_a_colour and only stored here;
                                ' no control is recoloured.
                                ftp_html_back_colour = input_a_colour(Mid(bytes, 26))
                            Case Mid(bytes, 1, 25) = "ini_ftp_html_fore_colour="
                                ftp_html_fore_colour = input_a_colour(Mid(bytes, 26))
                            Case Mid(bytes, 1, 20) = "ini_bat_meter_pos_x="
                                ' Positions use Val, which reads the leading number and returns 0
                                ' instead of throwing: "120px" gives 120 and "abc" gives 0. The
                                ' battery meter coordinates have no fallback, so 0 or negative
                                ' values are kept.
                                bat_meter_pos_x = Val(Mid(bytes, 21))
                            Case Mid(bytes, 1, 20) = "ini_bat_meter_pos_y="
                                bat_meter_pos_y = Val(Mid(bytes, 21))
                            Case Mid(bytes, 1, 20) = "ini_main_form_pos_x="
                                main_form_pos_x = Val(Mid(bytes, 21))
                                ' Zero or negative falls back to 10, so "-5" or "x" both become
                                ' 10. Each window below has its own fallback, with the same number
                                ' used for its x and y.
                                If main_form_pos_x <= 0 Then main_form_pos_x = 10
                            Case Mid(bytes, 1, 20) = "ini_main_form_pos_y="
                                main_form_pos_y = Val(Mid(bytes, 21))
                                If main_form_pos_y <= 0 Then main_form_pos_y = 10
                            Case Mid(bytes, 1, 29) = "ini_custom_search_form_pos_x="
                                custom_search_form_pos_x = Val(Mid(bytes, 30))
                                If custom_search_form_pos_x <= 0 Then custom_search_form_pos_x = 15
                            Case Mid(bytes, 1, 29) = "ini_custom_search_form_pos_y="
                                custom_search_form_pos_y = Val(Mid(bytes, 30))
                                If custom_search_form_pos_y <= 0 Then custom_search_form_pos_y = 15
                            Case Mid(bytes, 1, 26) = "ini_scan_banks_form_pos_x="
                                scan_banks_form_pos_x = Val(Mid(bytes, 27))
                                If scan_banks_form_pos_x <= 0 Then scan_banks_form_pos_x = 20
                            Case Mid(bytes, 1, 26) = "ini_scan_banks_form_pos_y="
                                scan_banks_form_pos_y = Val(Mid(bytes, 27))
                                If scan_banks_form_pos_y <= 0 Then scan_banks_form_pos_y = 20
                            Case Mid(bytes, 1, 21) = "ini_ctcss_form_pos_x="
                                ctcss_form_pos_x = Val(Mid(bytes, 22))
                                If ctcss_form_pos_x <= 0 Then ctcss_form_pos_x = 25
                            Case Mid(bytes, 1, 21) = "ini_ctcss_form_pos_y="
                                ctcss_form_pos_y = Val(Mid(bytes, 22))
                                If ctcss_form_pos_y <= 0 Then ctcss_form_pos_y = 25
                            Case Mid(bytes, 1, 19) = "ini_dcs_form_pos_x="
                                dcs_form_pos_x = Val(Mid(bytes, 20))
                                If dcs_form_pos_x <= 0 Then dcs_form_pos_x = 30
                            Case Mid(bytes, 1, 19) = "ini_dcs_form_pos_y="
                                dcs_form_pos_y = Val(Mid(bytes, 20))
                                If dcs_form_pos_y <= 0 Then dcs_form_pos_y = 30
                            Case Mid(bytes, 1, 31) = "ini_global_lockouts_form_pos_x="
                                global_lockouts_form_pos_x = Val(Mid(bytes, 32))
                                If global_lockouts_form_pos_x <= 0 Then global_lockouts_form_pos_x = 35
                            Case Mid(bytes, 1, 31) = "ini_global_lockouts_form_pos_y="
                                global_lockouts_form_pos_y = Val(Mid(bytes, 32))
                                If global_lockouts_form_pos_y <= 0 Then global_lockouts_form_pos_y = 35
                            Case Mid(bytes, 1, 20) = "ini_band_form_pos_x="
                                band_form_pos_x = Val(Mid(bytes, 21))
                                If band_form_pos_x <= 0 Then band_form_pos_x = 40
                            Case Mid(bytes, 1, 20) = "ini_band_form_pos_y="
                                band_form_pos_y = Val(Mid(bytes, 21))
                                If band_form_pos_y <= 0 Then band_form_pos_y = 40
                            Case Mid(bytes, 1, 23) = "ini_notepad_form_pos_x="
                                notepad_form_pos_x = Val(Mid(bytes, 24))
                                If notepad_form_pos_x <= 0 Then notepad_form_pos_x = 45
                            Case Mid(bytes, 1, 23) = "ini_notepad_form_pos_y="
                                notepad_form_pos_y = Val(Mid(bytes, 24))
                                If notepad_form_pos_y <= 0 Then notepad_form_pos_y = 45
                            Case Mid(bytes, 1, 27) = "ini_big_display_form_pos_x="
                                big_display_form_pos_x = Val(Mid(bytes, 28))
                                If big_display_form_pos_x <= 0 Then big_display_form_pos_x = 50
                            Case Mid(bytes, 1, 27) = "ini_big_display_form_pos_y="
                                big_display_form_pos_y = Val(Mid(bytes, 28))
                                If big_display_form_pos_y <= 0 Then big_display_form_pos_y = 50
                            Case Mid(bytes, 1, 28) = "ini_big_display_form_size_x="
                                big_display_form_size_x = Val(Mid(bytes, 29))
                                ' Enforces a minimum of 200: "150" becomes 200, "640" stays 640.
                                If big_display_form_size_x <= 200 Then big_display_form_size_x = 200
                            Case Mid(bytes, 1, 28) = "ini_big_display_form_size_y="
                                big_display_form_size_y = Val(Mid(bytes, 29))
                                ' Enforces a minimum height of 250 in the same way.
                                If big_display_form_size_y <= 250 Then big_display_form_size_y = 250
                            Case Mid(bytes, 1, 30) = "ini_ribbon_display_form_pos_x="
                                ribbon_display_form_pos_x = Val(Mid(bytes, 31))
                                If ribbon_display_form_pos_x <= 0 Then ribbon_display_form_pos_x = 50
                            Case Mid(bytes, 1, 30) = "ini_ribbon_display_form_pos_y="
                                ribbon_display_form_pos_y = Val(Mid(bytes, 31))
                                If ribbon_display_form_pos_y <= 0 Then ribbon_display_form_pos_y = 50
                            Case Mid(bytes, 1, 31) = "ini_ribbon_display_form_size_x="
                                ribbon_display_form_size_x = Val(Mid(bytes, 32))
                                ' The ribbon window is held to at least 845 by 62.
                                If ribbon_display_form_size_x <= 845 Then ribbon_display_form_size_x = 845
                            Case Mid(bytes, 1, 31) = "ini_ribbon_display_form_size_y="
                                ribbon_display_form_size_y = Val(Mid(bytes, 32))
                                If ribbon_display_form_size_y <= 62 Then ribbon_display_form_size_y = 62
                            Case Mid(bytes, 1, 23) = "ini_cc_bank_form_pos_x="
                                cc_bank_form_pos_x = Val(Mid(bytes, 24))
                                If cc_bank_form_pos_x <= 0 Then cc_bank_form_pos_x = 12
                            Case Mid(bytes, 1, 23) = "ini_cc_bank_form_pos_y="
                                cc_bank_form_pos_y = Val(Mid(bytes, 24))
                                If cc_bank_form_pos_y <= 0 Then cc_bank_form_pos_y = 12
                            Case Mid(bytes, 1, 33) = "ini_direct_freq_input_form_pos_x="
                                direct_freq_input_form_pos_x = Val(Mid(bytes, 34))
                                If direct_freq_input_form_pos_x <= 0 Then direct_freq_input_form_pos_x = 60
                            Case Mid(bytes, 1, 33) = "ini_direct_freq_input_form_pos_y="
                                direct_freq_input_form_pos_y = Val(Mid(bytes, 34))
                                If direct_freq_input_form_pos_y <= 0 Then direct_freq_input_form_pos_y = 60
                            Case Mid(bytes, 1, 24) = "ini_freq_log_form_pos_x="
                                freq_log_form_pos_x = Val(Mid(bytes, 25))
                                If freq_log_form_pos_x <= 0 Then freq_log_form_pos_x = 70
                            Case Mid(bytes, 1, 24) = "ini_freq_log_form_pos_y="
                                freq_log_form_pos_y = Val(Mid(bytes, 25))
                                If freq_log_form_pos_y <= 0 Then freq_log_form_pos_y = 70

                            Case Mid(bytes, 1, 19) = "ini_file_directory="
                                file_directory = Mid(bytes, 20)
                                ' Trim(" ") strips spaces only, and an empty result falls back to
                                ' program_directory.
                                file_directory = file_directory.Trim(" ")
                                If file_directory = "" Then
                                    file_directory = program_directory
                                End If

                            Case Mid(bytes, 1, 8) = "ini_cMe="
                                cMe = input_a_colour(Mid(bytes, 9))
                                ' Applied to the form background at once, so the colour shows as
                                ' soon as the entry is read.
                                Me.BackColor = cMe

                            Case Mid(bytes, 1, 25) = "ini_cGroupMainBackGround="
                                ' Unlike the other colour keys, this one is stored as raw text,
                                ' without input_a_colour, and no control is set from it here.
                                cGroupMainBackGround = Mid(bytes, 26)


                            Case Mid(bytes, 1, 19) = "ini_cMenuStripMain="
                                cMenuStripMain = input_a_colour(Mid(bytes, 20))
                                ' From here on, each colour key is converted by input_a_colour and
                                ' applied to its control immediately.
                                MenuStripMain.BackColor = cMenuStripMain

                            Case Mid(bytes, 1, 22) = "ini_cGroupBoxControls="
                                cGroupBoxControls = input_a_colour(Mid(bytes, 23))
                                GroupBoxControls.BackColor = cGroupBoxControls

                            Case Mid(bytes, 1, 28) = "ini_cGroupBoxPowerResetRead="
                                cGroupBoxPowerResetRead = input_a_colour(Mid(bytes, 29))
                                GroupBoxPowerResetRead.BackColor = cGroupBoxPowerResetRead

                            Case Mid(bytes, 1, 22) = "ini_cGroupBoxBandPlan="
                                cGroupBoxBandPlan = input_a_colour(Mid(bytes, 23))
                                GroupBoxBandPlan.BackColor = cGroupBoxBandPlan

                            Case Mid(bytes, 1, 26) = "ini_cGroupBoxPriorityMode="
                                cGroupBoxPriorityMode = input_a_colour(Mid(bytes, 27))
                                GroupBoxPriorityMode.BackColor = cGroupBoxPriorityMode

                            Case Mid(bytes, 1, 29) = "ini_cGroupBoxSearchCloseCall="
                                cGroupBoxSearchCloseCall = input_a_colour(Mid(bytes, 30))
                                GroupBoxSearchCloseCall.BackColor = cGroupBoxSearchCloseCall

                            Case Mid(bytes, 1, 28) = "ini_cGroupBoxGlobalLockouts="
                                cGroupBoxGlobalLockouts = input_a_colour(Mid(bytes, 29))
                                GroupBoxGlobalLockouts.BackColor = cGroupBoxGlobalLockouts

                            Case Mid(bytes, 1, 21) = "ini_cGroupBoxWeather="
                                cGroupBoxWeather = input_a_colour(Mid(bytes, 22))
                                GroupBoxWeather.BackColor = cGroupBoxWeather

                            Case Mid(bytes, 1, 23) = "ini_cGroupBoxCloseCall="
                                cGroupBoxCloseCall = input_a_colour(Mid(bytes, 24))
                                GroupBoxCloseCall.BackColor = cGroupBoxCloseCall

                            Case Mid(bytes, 1, 20) = "ini_cGroupBoxCCMode="
                                cGroupBoxCCMode = input_a_colour(Mid(bytes, 21))
                                GroupBoxCCMode.BackColor = cGroupBoxCCMode

                            Case Mid(bytes, 1, 21) = "ini_cGroupBoxCCBands="
                                cGroupBoxCCBands = input_a_colour(Mid(bytes, 22))
                                GroupBoxCCBands.BackColor = cGroupBoxCCBands

                            Case Mid(bytes, 1, 21) = "ini_cGroupBoxCCAlert="
                                cGroupBoxCCAlert = input_a_colour(Mid(bytes, 22))
                                GroupBoxCCAlert.BackColor = cGroupBoxCCAlert

                            Case Mid(bytes, 1, 23) = "ini_cGroupBoxCCLockout="
                                cGroupBoxCCLockout = input_a_colour(Mid(bytes, 24))
                                GroupBoxCCLockout.BackColor = cGroupBoxCCLockout

                            Case Mid(bytes, 1, 21) = "ini_cGroupBoxScanner="
                                cGroupBoxScanner = input_a_colour(Mid(bytes, 22))
                                ' The scanner colour is applied to GroupBoxScannerVirtual.
                                GroupBoxScannerVirtual.BackColor = cGroupBoxScanner

                            Case Mid(bytes, 1, 21) = "ini_cGroupBoxDisplay="
                                cGroupBoxDisplay = input_a_colour(Mid(bytes, 22))
                                GroupBoxDisplay.BackColor = cGroupBoxDisplay

                            Case Mid(bytes, 1, 21) = "ini_cGroupBoxBearcat="
                                cGroupBoxBearcat = input_a_colour(Mid(bytes, 22))
                                GroupBoxBearcat.BackColor = cGroupBoxBearcat

                            Case Mid(bytes, 1, 25) = "ini_cGroupBoxScanButtons="
                                cGroupBoxScanButtons = input_a_colour(Mid(bytes, 26))
                                GroupBoxScanButtons.BackColor = cGroupBoxScanButtons

                            Case Mid(bytes, 1, 26) = "ini_cGroupBoxScanControls="
                                cGroupBoxScanControls = input_a_colour(Mid(bytes, 27))
                                GroupBoxScanControls.BackColor = cGroupBoxScanControls

                            Case Mid(bytes, 1, 23) = "ini_cGroupBoxScanBanks="
                                cGroupBoxScanBanks = input_a_colour(Mid(bytes, 24))
                                GroupBoxScanBanks.BackColor = cGroupBoxScanBanks

                            Case Mid(bytes, 1, 25) = "ini_cGroupBoxSearchBanks="
                                cGroupBoxSearchBanks = input_a_colour(Mid(bytes, 26))
                                GroupBoxSearchBanks.BackColor = cGroupBoxSearchBanks

                            Case Mid(bytes, 1, 26) = "ini_cGroupBoxServiceBanks="
                                cGroupBoxServiceBanks = input_a_colour(Mid(bytes, 27))
                                GroupBoxServiceBanks.BackColor = cGroupBoxServiceBanks

                            Case Mid(bytes, 1, 21) = "ini_cGroupBoxComPort="
                                cGroupBoxComPort = input_a_colour(Mid(bytes, 22))
                                GroupBoxComPort.BackColor = cGroupBoxComPort

                            Case Mid(bytes, 1, 19) = "ini_cGroupBoxClock="
                                cGroupBoxClock = input_a_colour(Mid(bytes, 20))
                                GroupBoxClock.BackColor = cGroupBoxClock

                            Case Mid(bytes, 1, 26) = "ini_cGroupBoxBandStepMode="
                                cGroupBoxBandStepMode = input_a_colour(Mid(bytes, 27))
                                GroupBoxBandStepMode.BackColor = cGroupBoxBandStepMode

                            Case Mid(bytes, 1, 21) = "ini_cGroupBoxNotepad="
                                cGroupBoxNotepad = input_a_colour(Mid(bytes, 22))
                                GroupBoxNotepad.BackColor = cGroupBoxNotepad

                            Case Mid(bytes, 1, 20) = "ini_cGroupBoxRecord="
                                cGroupBoxRecord = input_a_colour(Mid(bytes, 21))
                                GroupBoxRecord.BackColor = cGroupBoxRecord


                                'SBN=01,80 Legal I
                                'CBN=050010500000,80 Pleasant River 1
                            Case Mid(bytes, 1, 4) = "SBN="
                                Dim bn As Integer
                                ' The bank number is the two characters after "SBN=", and the name
                                ' starts at character 8, after the comma: "SBN=01,80 Legal I"
                                ' gives bank 1 and name "80 Legal I". The number indexes the array
                                ' directly, so one outside its bounds throws.
                                bn = CInt(Mid(bytes, 5, 2))
                                scan_banks_bank_name(bn) = Mid(bytes, 8)
                                ' Tooltips are rebuilt after every SBN entry, so they always
                                ' reflect the names read so far.
                                Set_Scan_Bank_Tool_Tips()

                            Case Mid(bytes, 1, 4) = "CBN="
                                Dim bn As Integer
                                bn = CInt(Mid(bytes, 5, 2))
                                ' Same layout and rules as SBN, for the custom bank names and
                                ' their tooltips.
                                custom_scan_bank_name(bn) = Mid(bytes, 8)
                                Set_Custom_Bank_Tool_Tips()

                            ' BPS entries are matched and ignored, so they never reach the cases
                            ' below.
                            Case Mid(bytes, 1, 4) = "BPS="

                            Case Mid(bytes, 1, 4) = "ASD="
                                Dim collumns As Integer
                                Dim n As Integer
                                Dim bk As Integer
                                ' Detection runs only while confversion is "?". The commas in the
                                ' whole entry are counted: 3 means old, 4, 5 or 7 mean new, and
                                ' any other count leaves "?". Such an entry is loaded by neither
                                ' branch, and the next ASD entry is tested again.
                                If confversion = "?" Then
                                    collumns = 0
                                    For n = 1 To Len(bytes)
                                        If Mid(bytes, n, 1) = "," Then collumns = collumns + 1
                                    Next
                                    ' Once set, the layout applies to every later ASD entry in
                                    ' this call, whatever its own comma count.
                                    If collumns = 3 Then confversion = "old"
                                    If collumns = 4 Then confversion = "new"
                                    If collumns = 5 Then confversion = "new"
                                    If collumns = 7 Then confversion = "new"
                                End If
                                'ASD=01,00032619,31-Mar-16 00:22:55,0000000,FMN --old version - filenanme not here
                                'ASD=01,00031308,12-Mar-16 17:24:16,0000000,0,0,FMN --old version - hit count new
                                'ASD=02,00032402,30-Mar-16 22:38:08,0000000,0,FMN,FMNtest1,1234 --new version has filename and channel number
                                If confversion = "old" Then
                                    ' The old layout is fixed-column: bank in characters 5 to 7, a
                                    ' comma at 8, a 23-character date and time at 9 to 31, an
                                    ' 8-character frequency at 33 to 40 and the modulation from 42
                                    ' to the end.
                                    bk = CInt(Mid(bytes, 5, 3))
                                    ' An entry whose text from character 8 is just ",,," is an
                                    ' empty slot and leaves that bank's arrays untouched.
                                    If Mid(bytes, 8) <> ",,," Then
                                        autosaved_date_time(bk) = Mid(bytes, 9, 23)
                                        autosaved_frequency(bk) = Mid(bytes, 33, 8)
                                        autosaved_modulation(bk) = Mid(bytes, 42)
                                        ' Fields the old layout lacks are reset: tone, name tag
                                        ' and channel number become empty and the hit count
                                        ' becomes "0".
                                        autosaved_tone(bk) = ""
                                        autosaved_hit_count(bk) = "0"
                                        autosaved_name_tag(bk) = ""
                                        autosaved_channel_number(bk) = ""
                                    End If
                                End If
                                If confversion = "new" Then
                                    ' As in the old layout, the bank is read from characters 5 to
                                    ' 7, and a slot whose text from character 8 is ",,,," is
                                    ' skipped as empty.
                                    bk = CInt(Mid(bytes, 5, 3))
                                    If Mid(bytes, 8) <> ",,,," Then
                                        Dim c As Integer
                                        Dim d1 As Integer
                                        Dim d2 As Integer
                                        c = 0
                                        d1 = 1
                                        d2 = 1
                                        ' A trailing comma is appended so the last field is also
                                        ' closed by a comma and stored by the loop; bytes is
                                        ' cleared after the Select, so this change does not leak.
                                        bytes = bytes & ","
                                        ' d1 marks the start of the current field, and each comma
                                        ' at n closes it as Mid(bytes, d1, n - d1). For
                                        ' "ASD=005,T1,F1,M1,X" plus the added comma, field 1
                                        ' ("ASD=005") is skipped, then date "T1", frequency "F1",
                                        ' modulation "M1" and tone "X" are stored.
                                        For n = 1 To Len(bytes)
                                            If Mid(bytes, n, 1) = "," Then
                                                d2 = n
                                                c = c + 1
                                                ' Fields past the eighth are ignored. A shorter
                                                ' entry leaves the hit count, name tag and channel
                                                ' number at their previous values.
                                                Select Case c
                                                    Case 1
                                                    Case 2
                                                        autosaved_date_time(bk) = Mid(bytes, d1, d2 - d1)
                                                    Case 3
                                                        autosaved_frequency(bk) = Mid(bytes, d1, d2 - d1)
                                                    Case 4
                                                        autosaved_modulation(bk) = Mid(bytes, d1, d2 - d1)
                                                    Case 5
                                                        autosaved_tone(bk) = Mid(bytes, d1, d2 - d1)
                                                    Case 6
                                                        autosaved_hit_count(bk) = Mid(bytes, d1, d2 - d1)
                                                        ' An empty hit count is stored as "0".
                                                        If autosaved_hit_count(bk) = "" Then autosaved_hit_count(bk) = "0"
                                                    Case 7
                                                        autosaved_name_tag(bk) = Mid(bytes, d1, d2 - d1)
                                                    Case 8
                                                        autosaved_channel_number(bk) = Mid(bytes, d1, d2 - d1)
                                                End Select
                                                ' Two adjacent commas give d1 equal to the next n,
                                                ' which yields an empty field.
                                                d1 = n + 1
                                            End If
                                        Next
                                    End If
                                End If
                            Case Mid(bytes, 1, 4) = "ASC="
                                ' The next autosave slot is read with CInt, so non-numeric text
                                ' throws.
                                autosaved_next_location = CInt(Mid(bytes, 5))


                        End Select
                        ' bytes is cleared after every terminator, whether or not the entry
                        ' matched a key.
                        bytes = ""
                    Else
                        ' Characters that are allowed but are not terminators build up the current
                        ' entry.
                        bytes = bytes & nextchar
                    End If
                End If
            Next
            ' The form is moved after the loop, so the saved x and y take effect together in any
            ' order. If either key was absent, that field's prior value is used.
            Me.Location = New Point(main_form_pos_x, main_form_pos_y)

        Else
            ' With no file, text is left empty and nothing else happens before the closing log
            ' line.
            text = ""
        End If


        WriteLog("<= Ini_Data_Read()")
    End Sub

#End Region

End Class
