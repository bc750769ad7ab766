''' <summary>
''' A notepad window for logging received signals. Its text, option flags and autosave table all
''' live in FormMain fields, which the form reads on load and writes back on every change. The main
''' path is notepad_add: it copies the current receiver values from FormMain and, unless the scan
''' state already supplies one, refreshes the tone. It then finds a matching autosave entry or
''' inserts one into a wrapping table, redraws the grid, appends a comma-separated line to the
''' notepad text and appends a line to scan125-frequency.log. Double-clicking a grid row tunes the
''' receiver to that saved frequency. The window position is saved on close, restored on load and
''' snapped to the screen edges while it moves.
''' </summary>
Public Class FormNotepad
    Public scroll_point As Integer = 0
    Public freq_log_data As String = ""

    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Setting each Checked state below raises its CheckedChanged handler, which writes the
        ' same value back to FormMain, so the flags are unchanged by loading.
        txtNotepad.Text = FormMain.notepad_text
        If FormMain.notepad_auto_log Then
            CheckBoxAutoLog.Checked = True
        Else
            CheckBoxAutoLog.Checked = False
        End If
        If FormMain.notepad_auto_save Then
            CheckBoxAutosave.Checked = True
        Else
            CheckBoxAutosave.Checked = False
        End If
        Me.Location = New Point(FormMain.notepad_form_pos_x, FormMain.notepad_form_pos_y)
        ' The flag is set here and cleared by the Bottom button handler, which notepad_add also
        ' triggers.
        FormMain.notepad_bottom_request = True
        ' The row count must be set before fill_autosaved_data, because load_grid_line writes into
        ' existing rows 0 to n-1 and does not add rows.
        DataGridViewAutosaved.RowCount = FormMain.autosaved_num_locations
        fill_autosaved_data()

    End Sub
    ''' <summary>
    ''' Redraws the whole autosave grid from the FormMain arrays and then selects and scrolls to the
    ''' most recently written location. notepad_add, the clear button and Load all call it.
    ''' </summary>
    Private Sub fill_autosaved_data()
        Dim counter As Integer = 0
        Dim autosave_number_locations As Integer = 0


        ' Does nothing while the form is hidden, so notepad_add can call it in any state.
        If Me.Visible = False Then
            Exit Sub
        End If
        autosave_number_locations = FormMain.autosaved_num_locations
        For counter = 1 To autosave_number_locations
            load_grid_line(counter)
        Next

        ' autosaved_next_location is the 1-based slot that will be written next, so the last
        ' written slot is one less, and its 0-based row is two less. For example, next location 5
        ' means slot 4 was written last, which is row 3. At 1, row 0 is used.
        If FormMain.autosaved_next_location = 1 Then
            scroll_point = 0
        Else
            scroll_point = FormMain.autosaved_next_location - 2
        End If

        ' Sorting on the padded location text puts row i back at location i+1 before the row index
        ' is used.
        DataGridViewAutosaved.Sort(DataGridViewAutosaved.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        DataGridViewAutosaved.CurrentCell = DataGridViewAutosaved.Rows(scroll_point).Cells(0)
        DataGridViewAutosaved.FirstDisplayedScrollingRowIndex = scroll_point
    End Sub
    Private Sub FormNotepad_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormMain.notepad_form_pos_x = Me.Location.X
        FormMain.notepad_form_pos_y = Me.Location.Y
    End Sub
    ''' <summary>
    ''' Array indexes are 1-based and grid rows are 0-based, so location n goes into row n-1.
    ''' </summary>
    Private Sub load_grid_line(ByVal line_number As Integer)
        Dim data_line_number As Integer = 0
        Dim display_line_number As String = ""

        data_line_number = line_number - 1
        ' Every location number is padded to three characters, so all are the same width and the
        ' text sort on column 0 keeps numeric order.
        display_line_number = CStr(line_number).PadLeft(3, FormMain.pad_zero)
        DataGridViewAutosaved.Item(0, data_line_number).Value = display_line_number

        DataGridViewAutosaved.Item(1, data_line_number).Value = FormMain.autosaved_date_time(line_number)
        DataGridViewAutosaved.Item(2, data_line_number).Value = FormMain.FreqMHz(FormMain.autosaved_frequency(line_number))
        DataGridViewAutosaved.Item(3, data_line_number).Value = FormMain.autosaved_modulation(line_number)
        DataGridViewAutosaved.Item(4, data_line_number).Value = FormMain.CTCSS_DCS_Decode_Value(FormMain.autosaved_tone(line_number)).PadLeft(5, FormMain.pad_zero)
        DataGridViewAutosaved.Item(5, data_line_number).Value = FormMain.autosaved_name_tag(line_number)

        DataGridViewAutosaved.Item(6, data_line_number).Value = FormMain.autosaved_channel_number(line_number)
        ' Channel names starting with "CH" are shown as stored. Any other channel value is padded
        ' to five characters.
        If Mid(FormMain.autosaved_channel_number(line_number), 1, 2) <> "CH" Then
            DataGridViewAutosaved.Item(6, data_line_number).Value = FormMain.autosaved_channel_number(line_number).PadLeft(5, FormMain.pad_zero)
        Else
            DataGridViewAutosaved.Item(6, data_line_number).Value = FormMain.autosaved_channel_number(line_number)
        End If


        DataGridViewAutosaved.Item(7, data_line_number).Value = FormMain.autosaved_hit_count(line_number).PadLeft(5, FormMain.pad_zero)
    End Sub
    Private Sub butNotepadTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNotepadTop.Click
        txtNotepad.SelectionStart = 0
        txtNotepad.ScrollToCaret()

    End Sub

    Private Sub butNotepadBot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNotepadBot.Click
        FormMain.notepad_bottom_request = False
        txtNotepad.SelectionStart = txtNotepad.TextLength
        txtNotepad.ScrollToCaret()
    End Sub

    Private Sub butNotepadClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butNotepadClear.Click
        DialogNotebookClear.ShowDialog()
        If FormMain.notebook_clear_ok = False Then
            Exit Sub
        End If

        FormMain.notepad_text = ""
        txtNotepad.Text = FormMain.notepad_text
    End Sub

    Private Sub CheckBoxAutoLog_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAutoLog.CheckedChanged
        If CheckBoxAutoLog.Checked = True Then
            FormMain.notepad_auto_log = True
        Else
            FormMain.notepad_auto_log = False
        End If
    End Sub

    Private Sub txtNotepad_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtNotepad.TextChanged
        ' Keeps FormMain.notepad_text in step with what is typed, then measures it.
        FormMain.notepad_text = txtNotepad.Text
        Display_Notepad_Size(FormMain.notepad_text)
    End Sub
    ''' <summary>
    ''' Updates the size label from the character count given by Len. For example, 3000 characters
    ''' gives Int(3000/1024) = 2, shown as "Size = 2KB".
    ''' </summary>
    Private Sub Display_Notepad_Size(ByVal preview_data As String)
        Dim size As Integer = 0
        Dim size_MB As Double = 0
        Dim size_kb As Double = 0

        size = Len(preview_data)
        size_MB = Int(size / 1024 / 1024)
        size_kb = Int(size / 1024)

        ' 5242880 is 5 × 1024 × 1024. Above that the label turns red and the early exit skips the
        ' reset to black below.
        If size > 5242880 Then
            lblNotepadSize.Text = "WARNING! Size = " & size_MB & " MB > " & 5 & " MB"
            lblNotepadSize.ForeColor = Color.Red
            Exit Sub
        End If
        If size < 1024 Then
            lblNotepadSize.Text = "Size = " & size & " Bytes"
        End If
        If size >= 1024 And size < 1048576 Then
            lblNotepadSize.Text = "Size = " & size_kb & "KB"
        End If
        If size >= 1048576 Then
            lblNotepadSize.Text = "Size = " & size_MB & "MB"
        End If

        lblNotepadSize.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' notepad_log_current makes notepad_add write a line even when auto-log is off. It is cleared
    ''' straight afterwards, so only this one call is affected.
    ''' </summary>
    Private Sub txtNotepad_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles txtNotepad.MouseDoubleClick
        'Log and Record Autosaved when in Scan125
        FormMain.notepad_log_current = True
        notepad_add("")
        FormMain.notepad_log_current = False
    End Sub
    ''' <summary>
    ''' Records one reception. The info_to_log argument is not read. All values come from FormMain's
    ''' current_ and screen_ fields.
    ''' </summary>
    Public Sub notepad_add(ByVal info_to_log As String)
        Dim location_found As Boolean = False
        Dim save_point As String = "000"
        Dim save_point2 As String = ""
        Dim counter As Integer = 0
        Dim counter_hits As Integer = 0
        Dim as_string_line1 As String = ""
        Dim as_string_line2 As String = ""
        Dim temp_string As String = ""
        Dim temp_string2 As String = ""
        Dim active_mode As String = "[None]"

        ' Nothing is logged or saved while FormMain's Log Current button is disabled.
        If FormMain.ButtonLogCurrent.Enabled = False Then
            Exit Sub
        End If
        'setup get date values
        Dim notepad_time As String = FormMain.notepad_time
        Dim notepad_time_csv As String = FormMain.notepad_time_csv
        Dim popup_frequency As String = FormMain.current_frequency
        Dim popup_modulation As String = FormMain.current_modulation
        Dim name_tag As String = FormMain.current_name_tag
        Dim channel_string As String = FormMain.current_channel
        Dim screen_tag_name As String = FormMain.screen_tag_name
        Dim screen_chan_number As String = FormMain.screen_chan_number
        Dim popup_tone As String = FormMain.current_tone
        Dim popup_rssi As String = FormMain.current_rssi
        Dim x125_tag_name As String = name_tag
        Dim x125_chan_number As String = channel_string
        ' An empty tag with channel "0" means no stored channel is tuned, so the on-screen tag and
        ' channel number are used instead.
        If x125_tag_name = "" And channel_string = "0" Then
            'Custom Scan name assignment
            x125_tag_name = screen_tag_name
            x125_chan_number = screen_chan_number
        End If

        ' In plain scan with skip_Tone_Get set, or in service or custom scan with scc_delay "0",
        ' the tone already in current_tone is kept. In any other state Tone_Get reads it again
        ' before matching.
        If (FormMain.scan_scan_active = True And FormMain.skip_Tone_Get = True) Or (FormMain.service_scan_active = True And FormMain.scc_delay = "0") Or (FormMain.custom_scan_active = True And FormMain.scc_delay = "0") Then
        Else
            FormMain.Tone_Get(FormMain.Tone_Get_delay_time)
            popup_tone = FormMain.current_tone
        End If

        'save to autosaved record
        If FormMain.notepad_auto_save = True Then
            ' The table wraps around: once every slot has been used, writing starts over at slot 1
            ' and overwrites the oldest entries in turn.
            If FormMain.autosaved_next_location > FormMain.autosaved_num_locations Then
                FormMain.autosaved_next_location = 1
            End If

            ' save_point2 is taken before any insert, so it names the slot a new entry is written
            ' to. The AS NEW= label uses it.
            save_point2 = CStr(FormMain.autosaved_next_location).PadLeft(3, FormMain.pad_zero)

            location_found = False

            ' An entry matches only when frequency, modulation, tone, tag and channel all match.
            ' The first match found gets its hit count raised, and its stored date and time stay
            ' unchanged.
            For counter = 1 To FormMain.autosaved_num_locations

                If popup_frequency <> FormMain.autosaved_frequency(counter) Then
                    GoTo skip_all_checks
                End If
                If popup_modulation <> FormMain.autosaved_modulation(counter) Then
                    GoTo skip_all_checks
                End If
                If popup_tone <> FormMain.autosaved_tone(counter) Then
                    GoTo skip_all_checks
                End If
                If x125_tag_name <> FormMain.autosaved_name_tag(counter) Then
                    GoTo skip_all_checks
                End If
                If x125_chan_number <> FormMain.autosaved_channel_number(counter) Then
                    GoTo skip_all_checks
                End If
                location_found = True
                save_point = CStr(counter).PadLeft(3, FormMain.pad_zero)
                ' An empty hit count is treated as 0 so that CInt does not fail on it.
                If FormMain.autosaved_hit_count(counter) = "" Then
                    FormMain.autosaved_hit_count(counter) = "0"
                End If
                counter_hits = CInt(FormMain.autosaved_hit_count(counter)) + 1
                FormMain.autosaved_hit_count(counter) = CStr(counter_hits)
                Exit For
skip_all_checks:
            Next

            ' A new entry starts with one hit. counter_hits stays 0 when auto-save is off, and the
            ' frequency log line below shows that value.
            If location_found = False Then
                counter_hits = 1
                FormMain.autosaved_date_time(FormMain.autosaved_next_location) = notepad_time
                FormMain.autosaved_frequency(FormMain.autosaved_next_location) = popup_frequency
                FormMain.autosaved_modulation(FormMain.autosaved_next_location) = popup_modulation
                FormMain.autosaved_tone(FormMain.autosaved_next_location) = popup_tone
                FormMain.autosaved_hit_count(FormMain.autosaved_next_location) = CStr(counter_hits)
                FormMain.autosaved_name_tag(FormMain.autosaved_next_location) = x125_tag_name
                FormMain.autosaved_channel_number(FormMain.autosaved_next_location) = x125_chan_number
                FormMain.autosaved_next_location += 1
            End If
        End If
        ' The grid is redrawn even when auto-save is off.
        fill_autosaved_data()

        'build current data line
        If Mid(x125_chan_number, 1, 2) = "CH" Then
            ' Channel names starting with "CH" are padded on the right with pad_space. Other
            ' channel values are padded on the left with pad_zero. Both come out five characters
            ' wide.
            x125_chan_number = x125_chan_number.PadRight(5, FormMain.pad_space)
        Else
            x125_chan_number = x125_chan_number.PadLeft(5, FormMain.pad_zero)
        End If

        'XX,YY,AE
        If FormMain.notepad_auto_log = True Or FormMain.notepad_log_current = True Then
            ' The first field is AE when auto-log is on, otherwise "--". The second field is AS
            ' OLD= plus the matched slot, or AS NEW= plus the slot just written, or "-- -------"
            ' when auto-save is off. For example, auto-log and auto-save on with no match, writing
            ' slot 12, give "AE,AS NEW=" plus slot 12 padded to three characters.
            If FormMain.notepad_auto_log = True And FormMain.notepad_auto_save = True Then
                If location_found = True Then
                    as_string_line1 = "AE,AS OLD=" & save_point.PadRight(3, FormMain.pad_space) & ","
                Else
                    as_string_line1 = "AE,AS NEW=" & save_point2.PadRight(3, FormMain.pad_space) & ","
                End If
            Else
                If FormMain.notepad_auto_log = True Then
                    as_string_line1 = "AE,-- -------,"
                Else
                    If FormMain.notepad_auto_save = True Then
                        If location_found = True Then
                            as_string_line1 = "--,AS OLD=" & save_point.PadRight(3, FormMain.pad_space) & ","
                        Else
                            as_string_line1 = "--,AS NEW=" & save_point2.PadRight(3, FormMain.pad_space) & ","
                        End If
                    Else
                        as_string_line1 = "--,-- -------,"
                    End If
                End If
            End If

            ' Column order is time, frequency in MHz, modulation, tone, RSSI, tag padded to 16
            ' characters, then channel. The status fields built above are added after these.
            as_string_line2 = notepad_time_csv & "," & FormMain.FreqMHz(popup_frequency) & "," & popup_modulation.PadLeft(3, FormMain.pad_space) & "," & FormMain.CTCSS_DCS_Decode_Value(popup_tone).PadLeft(5, FormMain.pad_zero) & "," & popup_rssi.PadLeft(2, FormMain.pad_zero) & "," & x125_tag_name.PadRight(16, FormMain.pad_space) & "," & x125_chan_number

            temp_string = as_string_line1
            temp_string2 = as_string_line2 & "," & temp_string
            ' When FormMain.Crlf reports true, the line is appended directly. Otherwise a CRLF is
            ' written first.
            If FormMain.Crlf(FormMain.notepad_text) Then
                FormMain.notepad_text = FormMain.notepad_text & temp_string2
            Else
                FormMain.notepad_text = FormMain.notepad_text & vbCrLf & temp_string2
            End If

            txtNotepad.Text = FormMain.notepad_text
            ' Clicking Bottom clears notepad_bottom_request and scrolls to the newly appended
            ' line.
            butNotepadBot.PerformClick()
        End If

        If FormMain.notepad_auto_log = True Or FormMain.notepad_auto_save = True Or FormMain.notepad_log_current = True Then
            'save data to file
            If FormMain.scan_scan_active Then
                ' Later checks overwrite earlier ones, so hold beats service scan, which beats
                ' custom scan, which beats plain scan.
                active_mode = "[Scan]"
            End If
            If FormMain.custom_scan_active Then
                active_mode = "[Srch]"
            End If
            If FormMain.service_scan_active Then
                active_mode = "[Srvs]"
            End If
            If FormMain.hold_active = True Then
                active_mode = "[Hold]"
            End If
            ' The last-active flags are used only when no mode is active now.
            If active_mode = "[None]" Then
                'Process in Last active scanning
                If FormMain.scan_scan_last_active Then
                    active_mode = "[Scan]"
                End If
                If FormMain.custom_scan_last_active Then
                    active_mode = "[Srch]"
                End If
                If FormMain.service_scan_last_active Then
                    active_mode = "[Srvs]"
                End If
            End If

            Dim channel_label As String = x125_tag_name.PadRight(16, FormMain.pad_space)
            Dim channel_number As String = x125_chan_number

            ' During custom or service scan, the label and channel come from the scan bank entry
            ' with the same frequency and modulation. The loop does not stop at a match, so the
            ' last match wins. The "#" prefix is followed by a cut to 16 characters.
            If FormMain.custom_scan_active = True Or FormMain.service_scan_active = True Then
                For counter = 1 To FormMain.number_scan_channels
                    If popup_frequency = FormMain.scan_banks_freq(counter) And popup_modulation = FormMain.scan_banks_mod(counter) Then
                        channel_label = "#" & FormMain.scan_banks_chan_name(counter).PadRight(16, FormMain.pad_space)
                        channel_label = Mid(channel_label, 1, 16)
                        channel_number = FormMain.scan_banks_chan(counter).PadLeft(5, FormMain.pad_zero)
                    End If
                Next
            End If

            ' Each line holds mode, time, frequency, modulation, tone, RSSI, hit count, label and
            ' channel, and ends with CRLF.
            freq_log_data = active_mode & "," & notepad_time_csv & "," & FormMain.FreqMHz(popup_frequency) & "," & popup_modulation.PadLeft(3, FormMain.pad_space) & "," & FormMain.CTCSS_DCS_Decode_Value(popup_tone).PadLeft(5, FormMain.pad_zero) & "," & popup_rssi.PadLeft(2, FormMain.pad_zero) & "," & CStr(counter_hits).PadLeft(3, FormMain.pad_zero) & "," & channel_label & "," & channel_number & vbCrLf

            Try
                ' Appends to a relative path, which resolves against the process's current
                ' directory. On failure the user sees a message box and logging goes on.
                My.Computer.FileSystem.WriteAllText("scan125-frequency.log", freq_log_data, True)
            Catch ex As Exception
                MsgBox("File scan125-frequency.log Write Error : " & ex.Message, MsgBoxStyle.Exclamation, FormMain.app_name & " - Frequency Log File Write Error")
            End Try

        End If

    End Sub

    Private Sub CheckBoxAutosave_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxAutosave.CheckedChanged
        If CheckBoxAutosave.Checked = True Then
            FormMain.notepad_auto_save = True
        Else
            FormMain.notepad_auto_save = False
        End If
    End Sub

    Private Sub DataGridViewAutosaved_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridViewAutosaved.CellDoubleClick
        Dim data_line_number As Integer = 0

        ' A row index below 0 means the header row was double-clicked.
        If e.RowIndex < 0 Then
            Exit Sub
        End If
        ' When a plain scan is running or was the last mode used, FormMain's custom search button
        ' and then its hold button are clicked before tuning.
        If FormMain.scan_scan_active = True Or FormMain.scan_scan_last_active = True Then
            FormMain.ButtonScanCustom.PerformClick()
            FormMain.ButtonHold.PerformClick()
        End If

        ' Column 0 holds the padded location number, so parsing it gives the right array slot
        ' whatever the row order.
        data_line_number = CInt(DataGridViewAutosaved.Item(0, e.RowIndex).Value)


        ' A double-click on a cell's text raises this event too, so this one handler tunes once.
        ' Only the Location, Date & Time, Frequency and Mod columns tune the scanner.
        If e.ColumnIndex < 4 Then
            'fast tune to frequency and modulation mode
            FormMain.QuickSearchHold(FormMain.autosaved_frequency(data_line_number), "", FormMain.autosaved_modulation(data_line_number), "", "", "", "", "", "", "", "", "", "")
            ' Double-clicks on the tone, tag, channel and hit columns fall through without tuning.
            Exit Sub
        End If
    End Sub

    Private Sub ButtonAutosavedClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonAutosavedClear.Click
        Dim counter As Integer = 0
        Dim autosave_number_locations As Integer = 0

        ' DialogAutosavedClear sets FormMain.autosaved_clear_ok to report whether the user
        ' confirmed.
        DialogAutosavedClear.ShowDialog()
        If FormMain.autosaved_clear_ok = True Then
            autosave_number_locations = FormMain.autosaved_num_locations

            For counter = 1 To autosave_number_locations

                FormMain.autosaved_date_time(counter) = ""
                FormMain.autosaved_frequency(counter) = ""
                FormMain.autosaved_modulation(counter) = ""
                FormMain.autosaved_tone(counter) = ""
                ' Hit counts are reset to "0" rather than left empty.
                FormMain.autosaved_hit_count(counter) = "0"
                FormMain.autosaved_name_tag(counter) = ""
                FormMain.autosaved_channel_number(counter) = ""

            Next

            ' Writing starts again from slot 1.
            FormMain.autosaved_next_location = 1
        End If
        ' The grid is redrawn even when the clear was cancelled.
        fill_autosaved_data()

    End Sub

    Private Sub ButtonTopASD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTopASD.Click
        scroll_point = 0
        DataGridViewAutosaved.Sort(DataGridViewAutosaved.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        DataGridViewAutosaved.CurrentCell = DataGridViewAutosaved.Rows(scroll_point).Cells(0)
        DataGridViewAutosaved.FirstDisplayedScrollingRowIndex = scroll_point

    End Sub

    Private Sub ButtonBottomASD_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBottomASD.Click
        ' Scrolls to the last written slot using the same arithmetic as fill_autosaved_data.
        If FormMain.autosaved_next_location = 1 Then
            scroll_point = 0
        Else
            scroll_point = FormMain.autosaved_next_location - 2
        End If
        DataGridViewAutosaved.Sort(DataGridViewAutosaved.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        DataGridViewAutosaved.CurrentCell = DataGridViewAutosaved.Rows(scroll_point).Cells(0)
        DataGridViewAutosaved.FirstDisplayedScrollingRowIndex = scroll_point
    End Sub

    Private Sub FormNotepad_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        Dim close_distance_in_pixels As Integer = FormMain.form_snap_size

        'get working area which excludes task bar
        Dim working_area As Rectangle = Screen.PrimaryScreen.WorkingArea

        ' A snap size of 0 turns snapping off.
        If FormMain.form_snap_size = 0 Then
            Exit Sub
        End If

        ' An edge snaps when it lies within the snap distance on either side of the working area's
        ' edge. With a distance of 10 and the left edge at 0, a Left of 7 snaps to 0, while a Left
        ' of -12 does not. The right edge is checked only when the left edge did not snap, and top
        ' and bottom follow the same rule.
        If Me.Left <= working_area.Left + close_distance_in_pixels AndAlso Me.Left > working_area.Left - close_distance_in_pixels Then
            Me.Left = working_area.Left
        ElseIf Me.Right >= working_area.Right - close_distance_in_pixels AndAlso Me.Right < working_area.Right + close_distance_in_pixels Then
            Me.Left = working_area.Right - Me.Width
        End If

        If Me.Top <= working_area.Top + close_distance_in_pixels AndAlso Me.Top > working_area.Top - close_distance_in_pixels Then
            Me.Top = working_area.Top
        ElseIf Me.Bottom >= working_area.Bottom - close_distance_in_pixels AndAlso Me.Bottom < working_area.Bottom + close_distance_in_pixels Then
            Me.Top = working_area.Bottom - Me.Height
        End If
    End Sub

    Private Sub ButtonFreqLog_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFreqLog.Click
        ' Opens FormFreqLog.
        FormFreqLog.Show()
    End Sub
End Class
