''' <summary>
''' Program options. Each control shows the FormMain setting it stands for and writes a change
''' straight back to it, so Ini_Data_Write saves it at close.
''' </summary>
Public Class FormOptions

    ''' <summary>
    ''' Load runs only on the first Show of this instance, because closing only hides the form, so
    ''' later Shows do not reload the controls from FormMain. Setting Checked here raises
    ''' CheckedChanged only when the value differs, and that handler then writes the same FormMain
    ''' value straight back.
    ''' </summary>
    Private Sub FormOptions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ComboBoxCheckDays.Text = CStr(FormMain.update_check_period)
        CheckBoxAutoUpdateCheck.Checked = FormMain.update_check_enabled
        ComboBoxSnapSize.Text = CStr(FormMain.form_snap_size)
        CheckBoxAutoPrev.Checked = FormMain.autoprev_flag
        ComboBoxPrevNumber.Text = CStr(FormMain.prevnnnn_max)
        CheckBoxNotepadGMT.Checked = FormMain.notepad_gmt_log
        ComboBoxStatusRefresh.Text = CStr(FormMain.timer_status_tick)
        ComboBoxBatteryRefresh.Text = CStr(FormMain.timer_battery_meter_tick)
        ' The no-splash value is shown as "0".
        If FormMain.timer_bat_meter_splash_tick = FormMain.no_battery_meter_splash_tick Then ComboBoxBatterySplashTime.Text = "0" Else ComboBoxBatterySplashTime.Text = CStr(FormMain.timer_bat_meter_splash_tick)
        ComboBoxRecordSampleRate.Text = CStr(FormMain.sample_frequency)
        CheckBoxAlternateName.Checked = FormMain.audio_file_alternate_name_flag
    End Sub

    Private Sub ComboBoxCheckDays_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxCheckDays.SelectedIndexChanged
        ' SelectedIndexChanged fires when a list item is chosen, so Text is that item's text. CInt
        ' throws InvalidCastException if an item is not numeric.
        FormMain.update_check_period = CInt(ComboBoxCheckDays.Text)
    End Sub

    Private Sub CheckBoxAutoUpdateCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxAutoUpdateCheck.CheckedChanged
        FormMain.update_check_enabled = CheckBoxAutoUpdateCheck.Checked
    End Sub

    Private Sub ComboBoxSnapSize_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxSnapSize.SelectedIndexChanged
        FormMain.form_snap_size = CInt(ComboBoxSnapSize.Text)
    End Sub

    Private Sub CheckBoxAutoPrev_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxAutoPrev.CheckedChanged
        FormMain.autoprev_flag = CheckBoxAutoPrev.Checked
    End Sub

    Private Sub ComboBoxPrevNumber_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxPrevNumber.SelectedIndexChanged
        FormMain.prevnnnn_max = CInt(ComboBoxPrevNumber.Text)
    End Sub

    Private Sub CheckBoxNotepadGMT_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxNotepadGMT.CheckedChanged
        FormMain.notepad_gmt_log = CheckBoxNotepadGMT.Checked
    End Sub

    Private Sub ComboBoxStatusRefresh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxStatusRefresh.SelectedIndexChanged
        FormMain.timer_status_tick = CInt(ComboBoxStatusRefresh.Text)
        ' With auto_status_tick set, the chosen period is only stored and the running TimerStatus
        ' keeps its interval. Otherwise the new period applies at once. A Windows Forms Timer
        ' rejects an interval below 1, so every list value must be positive.
        If Not FormMain.auto_status_tick Then FormMain.TimerStatus.Interval = FormMain.timer_status_tick
    End Sub

    Private Sub ComboBoxBatteryRefresh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxBatteryRefresh.SelectedIndexChanged
        FormMain.timer_battery_meter_tick = CInt(ComboBoxBatteryRefresh.Text)
        ' TimerBatMeter takes the new period at once, whatever auto_status_tick holds, unlike
        ' TimerStatus above.
        FormMain.TimerBatMeter.Interval = FormMain.timer_battery_meter_tick
    End Sub

    Private Sub ComboBoxBatterySplashTime_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxBatterySplashTime.SelectedIndexChanged
        ' This reverses the mapping in Load: choosing "0" stores no_battery_meter_splash_tick, so
        ' reopening shows "0" again, while any other item is stored as its number. Either value
        ' then becomes the splash timer's interval.
        If ComboBoxBatterySplashTime.Text = "0" Then FormMain.timer_bat_meter_splash_tick = FormMain.no_battery_meter_splash_tick Else FormMain.timer_bat_meter_splash_tick = CInt(ComboBoxBatterySplashTime.Text)
        FormMain.TimerBatMeterSplash.Interval = FormMain.timer_bat_meter_splash_tick
    End Sub

    Private Sub ListBoxRecordInputs_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBoxRecordInputs.SelectedIndexChanged
        ' SelectedIndex is -1 when nothing is selected, for example after the list is cleared.
        ' Returning here keeps the stored device number from becoming -1.
        If ListBoxRecordInputs.SelectedIndex < 0 Then Exit Sub
        ' The device number is the item's position, so this holds only while the list keeps the
        ' inputs in device-number order.
        FormMain.record_device_number = ListBoxRecordInputs.SelectedIndex
        FormMain.record_device_name = CStr(ListBoxRecordInputs.SelectedItem)
    End Sub

    Private Sub ComboBoxRecordSampleRate_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxRecordSampleRate.SelectedIndexChanged
        FormMain.sample_frequency = CInt(ComboBoxRecordSampleRate.Text)
    End Sub

    Private Sub CheckBoxAlternateName_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxAlternateName.CheckedChanged
        FormMain.audio_file_alternate_name_flag = CheckBoxAlternateName.Checked
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        ' Close called from code reports CloseReason.UserClosing, so this button also only hides
        ' the form through FormOptions_FormClosing.
        Me.Close()
    End Sub

    ' The user's close only hides the form: FormMain fills the recording input list once at start
    ' and locks the recording boxes while a file is open, and a new form would lose both.
    Private Sub FormOptions_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' Any other reason, such as the application exiting or Windows shutting down, lets the
        ' form really close. Both statements after Then belong to the single-line If.
        If e.CloseReason = CloseReason.UserClosing Then e.Cancel = True : Me.Hide()
    End Sub

End Class
