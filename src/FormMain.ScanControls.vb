' Turns form controls into scanner commands and keeps the form's scanner-state flags in step with
' them. Handlers for close-call, search/close-call and weather settings build a setting string and
' pass it to a matching settings routine. The scan, hold, function-key and power-off handlers
' build comma-separated KEY or POF strings, send them with SendCommand and check the reply with
' RC_OK. Changes to settings are not sent while the shared scanner_sync or scanner_load flags are
' set, and key commands are sent only while port_enabled is true. A lookup function maps tone text
' to the numeric code strings used elsewhere.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Threading
Imports System.IO.Ports
Imports Microsoft.Win32

Partial Public Class FormMain
    Inherits Form

    ''' <summary>
    ''' Maps a CTCSS tone ("67.0" to "254.1") to "64"–"113" and a three-digit DCS code ("023" to
    ''' "754") to "128"–"231". For example, "88.5" gives "72" and "023" gives "128". Every If runs
    ''' in turn and no two table entries share a key, so at most one of them matches. Input that
    ''' matches nothing returns an empty string.
    ''' </summary>
    Function CTCSS_DCS_Code_Value(ByVal tone_value As String) As String
        Dim test_tone As String
        Dim return_value As String = ""
        test_tone = tone_value
        ' The special inputs "", "Search" and "240" are tested before padding. Padding turns ""
        ' into a three-character string that no later entry matches, so it keeps "0". "240" has no
        ' later entry either, so it keeps "240".
        If test_tone = "" Then return_value = "0"
        If test_tone = "Search" Then return_value = "127"
        If test_tone = "240" Then return_value = "240"
        ' Input shorter than three characters is left-padded with pad_zero to three characters so
        ' it can be compared with the three-character DCS keys. Tone entries such as "88.5" are
        ' already longer than three characters and are not changed.
        If Len(test_tone) < 3 Then test_tone = test_tone.PadLeft(3, pad_zero)
        If test_tone = "67.0" Then return_value = "64"
        If test_tone = "69.3" Then return_value = "65"
        If test_tone = "71.9" Then return_value = "66"
        If test_tone = "74.4" Then return_value = "67"
        If test_tone = "77.0" Then return_value = "68"
        If test_tone = "79.7" Then return_value = "69"
        If test_tone = "82.5" Then return_value = "70"
        If test_tone = "85.4" Then return_value = "71"
        If test_tone = "88.5" Then return_value = "72"
        If test_tone = "91.5" Then return_value = "73"
        If test_tone = "94.8" Then return_value = "74"
        If test_tone = "97.4" Then return_value = "75"
        If test_tone = "100.0" Then return_value = "76"
        If test_tone = "103.5" Then return_value = "77"
        If test_tone = "107.2" Then return_value = "78"
        If test_tone = "110.9" Then return_value = "79"
        If test_tone = "114.8" Then return_value = "80"
        If test_tone = "118.8" Then return_value = "81"
        If test_tone = "123.0" Then return_value = "82"
        If test_tone = "127.3" Then return_value = "83"
        If test_tone = "131.8" Then return_value = "84"
        If test_tone = "136.5" Then return_value = "85"
        If test_tone = "141.3" Then return_value = "86"
        If test_tone = "146.2" Then return_value = "87"
        If test_tone = "151.4" Then return_value = "88"
        If test_tone = "156.7" Then return_value = "89"
        If test_tone = "159.8" Then return_value = "90"
        If test_tone = "162.2" Then return_value = "91"
        If test_tone = "165.5" Then return_value = "92"
        If test_tone = "167.9" Then return_value = "93"
        If test_tone = "171.3" Then return_value = "94"
        If test_tone = "173.8" Then return_value = "95"
        If test_tone = "177.3" Then return_value = "96"
        If test_tone = "179.9" Then return_value = "97"
        If test_tone = "183.5" Then return_value = "98"
        If test_tone = "186.2" Then return_value = "99"
        If test_tone = "189.9" Then return_value = "100"
        If test_tone = "192.8" Then return_value = "101"
        If test_tone = "196.6" Then return_value = "102"
        If test_tone = "199.5" Then return_value = "103"
        If test_tone = "203.5" Then return_value = "104"
        If test_tone = "206.5" Then return_value = "105"
        If test_tone = "210.7" Then return_value = "106"
        If test_tone = "218.1" Then return_value = "107"
        If test_tone = "225.7" Then return_value = "108"
        If test_tone = "229.1" Then return_value = "109"
        If test_tone = "233.6" Then return_value = "110"
        If test_tone = "241.8" Then return_value = "111"
        If test_tone = "250.3" Then return_value = "112"
        If test_tone = "254.1" Then return_value = "113"
        If test_tone = "023" Then return_value = "128"
        If test_tone = "025" Then return_value = "129"
        If test_tone = "026" Then return_value = "130"
        If test_tone = "031" Then return_value = "131"
        If test_tone = "032" Then return_value = "132"
        If test_tone = "036" Then return_value = "133"
        If test_tone = "043" Then return_value = "134"
        If test_tone = "047" Then return_value = "135"
        If test_tone = "051" Then return_value = "136"
        If test_tone = "053" Then return_value = "137"
        If test_tone = "054" Then return_value = "138"
        If test_tone = "065" Then return_value = "139"
        If test_tone = "071" Then return_value = "140"
        If test_tone = "072" Then return_value = "141"
        If test_tone = "073" Then return_value = "142"
        If test_tone = "074" Then return_value = "143"
        If test_tone = "114" Then return_value = "144"
        If test_tone = "115" Then return_value = "145"
        If test_tone = "116" Then return_value = "146"
        If test_tone = "122" Then return_value = "147"
        If test_tone = "125" Then return_value = "148"
        If test_tone = "131" Then return_value = "149"
        If test_tone = "132" Then return_value = "150"
        If test_tone = "134" Then return_value = "151"
        If test_tone = "143" Then return_value = "152"
        If test_tone = "145" Then return_value = "153"
        If test_tone = "152" Then return_value = "154"
        If test_tone = "155" Then return_value = "155"
        If test_tone = "156" Then return_value = "156"
        If test_tone = "162" Then return_value = "157"
        If test_tone = "165" Then return_value = "158"
        If test_tone = "172" Then return_value = "159"
        If test_tone = "174" Then return_value = "160"
        If test_tone = "205" Then return_value = "161"
        If test_tone = "212" Then return_value = "162"
        If test_tone = "223" Then return_value = "163"
        If test_tone = "225" Then return_value = "164"
        If test_tone = "226" Then return_value = "165"
        If test_tone = "243" Then return_value = "166"
        If test_tone = "244" Then return_value = "167"
        If test_tone = "245" Then return_value = "168"
        If test_tone = "246" Then return_value = "169"
        If test_tone = "251" Then return_value = "170"
        If test_tone = "252" Then return_value = "171"
        If test_tone = "255" Then return_value = "172"
        If test_tone = "261" Then return_value = "173"
        If test_tone = "263" Then return_value = "174"
        If test_tone = "265" Then return_value = "175"
        If test_tone = "266" Then return_value = "176"
        If test_tone = "271" Then return_value = "177"
        If test_tone = "274" Then return_value = "178"
        If test_tone = "306" Then return_value = "179"
        If test_tone = "311" Then return_value = "180"
        If test_tone = "315" Then return_value = "181"
        If test_tone = "325" Then return_value = "182"
        If test_tone = "331" Then return_value = "183"
        If test_tone = "332" Then return_value = "184"
        If test_tone = "343" Then return_value = "185"
        If test_tone = "346" Then return_value = "186"
        If test_tone = "351" Then return_value = "187"
        If test_tone = "356" Then return_value = "188"
        If test_tone = "364" Then return_value = "189"
        If test_tone = "365" Then return_value = "190"
        If test_tone = "371" Then return_value = "191"
        If test_tone = "411" Then return_value = "192"
        If test_tone = "412" Then return_value = "193"
        If test_tone = "413" Then return_value = "194"
        If test_tone = "423" Then return_value = "195"
        If test_tone = "431" Then return_value = "196"
        If test_tone = "432" Then return_value = "197"
        If test_tone = "445" Then return_value = "198"
        If test_tone = "446" Then return_value = "199"
        If test_tone = "452" Then return_value = "200"
        If test_tone = "454" Then return_value = "201"
        If test_tone = "455" Then return_value = "202"
        If test_tone = "462" Then return_value = "203"
        If test_tone = "464" Then return_value = "204"
        If test_tone = "465" Then return_value = "205"
        If test_tone = "466" Then return_value = "206"
        If test_tone = "503" Then return_value = "207"
        If test_tone = "506" Then return_value = "208"
        If test_tone = "516" Then return_value = "209"
        If test_tone = "523" Then return_value = "210"
        If test_tone = "526" Then return_value = "211"
        If test_tone = "532" Then return_value = "212"
        If test_tone = "546" Then return_value = "213"
        If test_tone = "565" Then return_value = "214"
        If test_tone = "606" Then return_value = "215"
        If test_tone = "612" Then return_value = "216"
        If test_tone = "624" Then return_value = "217"
        If test_tone = "627" Then return_value = "218"
        If test_tone = "631" Then return_value = "219"
        If test_tone = "632" Then return_value = "220"
        If test_tone = "654" Then return_value = "221"
        If test_tone = "662" Then return_value = "222"
        If test_tone = "664" Then return_value = "223"
        If test_tone = "703" Then return_value = "224"
        If test_tone = "712" Then return_value = "225"
        If test_tone = "723" Then return_value = "226"
        If test_tone = "731" Then return_value = "227"
        If test_tone = "732" Then return_value = "228"
        If test_tone = "734" Then return_value = "229"
        If test_tone = "743" Then return_value = "230"
        If test_tone = "754" Then return_value = "231"
        CTCSS_DCS_Code_Value = return_value
        Exit Function
    End Function

    Private Sub ButtonReadScanner_Click(sender As Object, e As EventArgs) Handles ButtonReadScanner.Click
        ' Move_Reg_Loc runs before status polling is paused, so it is not covered by the pause
        ' described below.
        Call Move_Reg_Loc()
        ' Status polling is paused during the full read so its commands do not mix with the read
        ' on the same port. It restarts only after SyncScanner returns.
        TimerStatus.Stop()
        Call SyncScanner()
        TimerStatus.Start()
        Exit Sub
    End Sub

    Private Sub RadioButtonCCModeOff_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonCCModeOff.CheckedChanged
        ' These flags are set while the form is being filled from the scanner. Without this guard,
        ' setting the radio buttons during that fill would send each value straight back to the
        ' scanner.
        If scanner_sync Or scanner_load Then Exit Sub
        ' CheckedChanged fires on the button being cleared as well as on the one being selected.
        ' Only the newly checked button sends its MODE value, so one click sends one command.
        If RadioButtonCCModeOff.Checked = True Then
            Call Close_Call_Settings_Set("MODE:0")
        End If
        Exit Sub
    End Sub

    Private Sub RadioButtonCCModePRI_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonCCModePRI.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub
        If RadioButtonCCModePRI.Checked = True Then
            Call Close_Call_Settings_Set("MODE:1")
        End If
        Exit Sub
    End Sub

    Private Sub RadioButtonCCModeDND_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonCCModeDND.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub
        If RadioButtonCCModeDND.Checked = True Then
            Call Close_Call_Settings_Set("MODE:2")
        End If
        Exit Sub
    End Sub

    Private Sub RadioButtonCCModeOnly_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButtonCCModeOnly.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub
        If RadioButtonCCModeOnly.Checked = True Then
            Call Close_Call_Settings_Set("MODE:3")
        End If
        Exit Sub
    End Sub

    ''' <summary>
    ''' Each band checkbox changes one character of a copy of cc_band and sends the whole string.
    ''' Positions 1–6 are VHF Low, Air, VHF Hi1, VHF Hi2, UHF and 800. For example, with cc_band
    ''' "111111", clearing Air sends "BAND:101111". cc_band itself is not changed here.
    ''' </summary>
    Private Sub CheckBoxCCBandVHFLow_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCCBandVHFLow.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub
        Dim temp_string As String
        temp_string = cc_band
        If CheckBoxCCBandVHFLow.CheckState = CheckState.Checked Then
            ' The Mid statement overwrites one character of temp_string in place. cc_band must
            ' therefore hold at least as many characters as the position being written.
            Mid(temp_string, 1, 1) = "1"
        Else
            Mid(temp_string, 1, 1) = "0"
        End If
        Call Close_Call_Settings_Set("BAND:" + temp_string)
        Exit Sub
    End Sub

    Private Sub CheckBoxCCBandAir_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCCBandAir.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub
        Dim temp_string As String
        temp_string = cc_band
        If CheckBoxCCBandAir.CheckState = CheckState.Checked Then
            Mid(temp_string, 2, 1) = "1"
        Else
            Mid(temp_string, 2, 1) = "0"
        End If
        Call Close_Call_Settings_Set("BAND:" + temp_string)
        Exit Sub
    End Sub

    Private Sub CheckBoxCCBandVHFHi1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCCBandVHFHi1.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub
        Dim temp_string As String
        temp_string = cc_band
        If CheckBoxCCBandVHFHi1.CheckState = CheckState.Checked Then
            Mid(temp_string, 3, 1) = "1"
        Else
            Mid(temp_string, 3, 1) = "0"
        End If
        Call Close_Call_Settings_Set("BAND:" + temp_string)
        Exit Sub
    End Sub

    Private Sub CheckBoxCCBandVHFHi2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCCBandVHFHi2.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub
        Dim temp_string As String
        temp_string = cc_band
        If CheckBoxCCBandVHFHi2.CheckState = CheckState.Checked Then
            Mid(temp_string, 4, 1) = "1"
        Else
            Mid(temp_string, 4, 1) = "0"
        End If
        Call Close_Call_Settings_Set("BAND:" + temp_string)
        Exit Sub
    End Sub

    Private Sub CheckBoxCCBandUHF_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCCBandUHF.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub
        Dim temp_string As String
        temp_string = cc_band
        If CheckBoxCCBandUHF.CheckState = CheckState.Checked Then
            Mid(temp_string, 5, 1) = "1"
        Else
            Mid(temp_string, 5, 1) = "0"
        End If
        Call Close_Call_Settings_Set("BAND:" + temp_string)
        Exit Sub
    End Sub

    Private Sub CheckBoxCCBand800_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCCBand800.CheckedChanged
        Dim temp_string As String
        If scanner_sync Or scanner_load Then Exit Sub
        ' On a bc125at model the 800 box is ignored, so no BAND command is built from position 6.
        If bc125at Then Exit Sub
        temp_string = cc_band
        If CheckBoxCCBand800.CheckState = CheckState.Checked Then
            Mid(temp_string, 6, 1) = "1"
        Else
            Mid(temp_string, 6, 1) = "0"
        End If
        Call Close_Call_Settings_Set("BAND:" + temp_string)
        Exit Sub
    End Sub

    Private Sub CheckBoxCCAlertBeep_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCCAlertBeep.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub
        Dim temp_string As String
        ' Whatever was copied from cc_alert_beep is replaced below. The value sent comes only from
        ' the checkbox state: "BEEP:1" when checked and "BEEP:0" otherwise.
        temp_string = cc_alert_beep
        If CheckBoxCCAlertBeep.CheckState = CheckState.Checked Then
            temp_string = "1"
        Else
            temp_string = "0"
        End If
        Call Close_Call_Settings_Set("BEEP:" + temp_string)
        Exit Sub
    End Sub

    Private Sub CheckBoxCCAlertLight_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCCAlertLight.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub
        Dim temp_string As String
        temp_string = cc_alert_light
        If CheckBoxCCAlertLight.CheckState = CheckState.Checked Then
            temp_string = "1"
        Else
            temp_string = "0"
        End If
        ' Uses the same pattern as the beep box, but sends LAMP with the light checkbox state.
        Call Close_Call_Settings_Set("LAMP:" + temp_string)
        Exit Sub
    End Sub

    Private Sub CheckBoxCCLockout_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCCLockout.CheckedChanged
        Dim temp_string As String
        If scanner_sync Or scanner_load Then Exit Sub
        ' The mapping is inverted: a checked box sends "LOCK:0" and a cleared box sends "LOCK:1".
        temp_string = cc_lockout
        If CheckBoxCCLockout.CheckState = CheckState.Checked Then
            temp_string = "0"
        Else
            temp_string = "1"
        End If
        Call Close_Call_Settings_Set("LOCK:" + temp_string)
        Exit Sub
    End Sub

    Private Sub ButtonGlobalLockouts_Click(sender As Object, e As EventArgs) Handles ButtonGlobalLockouts.Click
        ' The lockout list is fetched before the form is shown, so the form opens after
        ' Lockout_Freqs_Get returns.
        Call Lockout_Freqs_Get()
        FormGlobalLockouts.Show()
        FormGlobalLockouts.Focus()
        Exit Sub
    End Sub

    Private Sub CheckBoxCTCSSDCS_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCTCSSDCS.CheckedChanged
        If scanner_sync Or scanner_load Then Exit Sub
        Dim temp_string As String
        If CheckBoxCTCSSDCS.CheckState = CheckState.Checked Then
            temp_string = "1"
        Else
            temp_string = "0"
        End If
        Dim temp_string2 As String
        ' Search close-call settings are sent as one "delay,tone" pair. The current scc_delay is
        ' joined with the new tone flag, so only the tone part changes. For example, "2" and a
        ' checked box give "2,1".
        temp_string2 = scc_delay + "," + temp_string
        Call Search_Close_Call_Settings_Set(temp_string2)
        Exit Sub
    End Sub

    Private Sub ComboBoxSCCDelay_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ComboBoxSCCDelay.SelectedIndexChanged
        If scanner_sync Or scanner_load Then Exit Sub
        Dim temp_string As String
        temp_string = ComboBoxSCCDelay.Text
        ' A delay of "0" shows a warning but is still sent; the message does not cancel the
        ' change.
        If temp_string = "0" Then
            MsgBox("Warning - Setting a Delay of 0 may affect the logging accuracy of Search and Services Scan data, except for frequency and modulation which should not be affected.  In addition the program WILL NOT log any CTCSS/DCS tone Codes.  Please refer to User Manual for more information.")
        End If
        Dim temp_string2 As String
        ' Sends the same "delay,tone" pair as the tone checkbox, this time joining the new delay
        ' with the current scc_tone.
        temp_string2 = temp_string + "," + scc_tone
        Call Search_Close_Call_Settings_Set(temp_string2)
        Exit Sub
    End Sub

    Private Sub CheckBoxWeatherAlert_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxWeatherAlert.CheckedChanged
        ' Weather alert priority is sent only on a bc125at model. On other models this checkbox
        ' sends nothing.
        If bc125at = False Then Exit Sub
        If scanner_sync Or scanner_load Then Exit Sub
        Dim temp_string As String
        ' The value taken from weather_alert_priority is replaced by "1" or "0" from the checkbox
        ' before the call.
        temp_string = weather_alert_priority
        If CheckBoxWeatherAlert.CheckState = CheckState.Checked Then
            temp_string = "1"
        Else
            temp_string = "0"
        End If
        Call Weather_Settings_Set(temp_string)
    End Sub

    Private Sub ButtonScanBanks_Click(sender As Object, e As EventArgs) Handles ButtonScanBanks.Click
        Call WriteLog("=> Start_Scan_Banks()")
        Dim prefix As String
        Dim key As String
        Dim mode As String
        Dim response As String
        prefix = "KEY"
        key = "S"
        mode = "P"
        response = ""
        If port_enabled = True Then
            ' When cc_mode is "3", the Off radio button is checked first. Its CheckedChanged
            ' handler then sends "MODE:0" unless sync or load is active, and that happens before
            ' the scan key is sent.
            If cc_mode = "3" Then RadioButtonCCModeOff.Checked = True
            ' Builds "KEY,S,P" from the three parts.
            prefix = prefix + "," + key + "," + mode
            response = SendCommand(prefix)
            ' The scan-mode flags change only on an accepted reply. Exactly one of the scan,
            ' custom and service pairs is left true, and hold is cleared. A failed or rejected
            ' send leaves the earlier state and display as they were.
            If RC_OK(response, prefix) Then
                scanner_scanning = True
                hold_active = False
                scan_scan_active = True
                scan_scan_last_active = True
                custom_scan_active = False
                custom_scan_last_active = False
                service_scan_active = False
                service_scan_last_active = False
                Call Scanner_Update_Display()
            End If
        Else
        End If
        ' The end log line records the raw reply, which stays empty when the port is not enabled.
        Call WriteLog("<= End_Scan_Banks(" + response + ")")
        Exit Sub
    End Sub

    Private Sub ButtonScanCustom_Click(sender As Object, e As EventArgs) Handles ButtonScanCustom.Click
        Call WriteLog("=> Start_Custom_Scan()")
        Dim prefix As String
        Dim key As String
        Dim mode As String
        Dim response As String
        prefix = "KEY"
        key = "R"
        mode = "P"
        response = ""
        If port_enabled = True Then
            If cc_mode = "3" Then RadioButtonCCModeOff.Checked = True
            ' Builds "KEY,R,P" and then sets the custom-scan flags with the same exclusive pattern
            ' as the bank scan.
            prefix = prefix + "," + key + "," + mode
            response = SendCommand(prefix)
            If RC_OK(response, prefix) Then
                scanner_scanning = True
                hold_active = False
                scan_scan_active = False
                scan_scan_last_active = False
                custom_scan_active = True
                custom_scan_last_active = True
                service_scan_active = False
                service_scan_last_active = False
                Call Scanner_Update_Display()
            End If
        Else
        End If
        Call WriteLog("<= End_Custom_Scan(" + response + ")")
        Exit Sub
    End Sub

    Private Sub ButtonScanServices_Click(sender As Object, e As EventArgs) Handles ButtonScanServices.Click
        Call WriteLog("=> Start_Services_Scan()")
        Dim prefix As String
        Dim key As String
        Dim mode As String
        Dim service As String
        Dim response As String
        prefix = "KEY"
        key = "R"
        mode = "P"
        ' service holds "F" but is not part of any command built here. The function key is sent by
        ' Start_Function_Key.
        service = "F"
        response = ""
        If port_enabled = True Then
            If cc_mode = "3" Then RadioButtonCCModeOff.Checked = True
            ' Services scan is a two-key sequence: "KEY,F,P" goes out first, then "KEY,R,P". The
            ' result of the function key is not checked here, so the R key is sent even if that
            ' first reply was rejected.
            Call Start_Function_Key()
            prefix = prefix + "," + key + "," + mode
            response = SendCommand(prefix)
            If RC_OK(response, prefix) Then
                scanner_scanning = True
                hold_active = False
                scan_scan_active = False
                scan_scan_last_active = False
                custom_scan_active = False
                custom_scan_last_active = False
                service_scan_active = True
                service_scan_last_active = True
                Call Scanner_Update_Display()
            End If
        Else
        End If
        Call WriteLog("<= End_Services_Scan(" + response + ")")
        Exit Sub
    End Sub

    ''' <summary>
    ''' This handler has no Handles clause, so it runs only when called directly. It clicks the scan
    ''' button for each checked automatic-scan box. The three boxes clear each other, so normally at
    ''' most one scan starts.
    ''' </summary>
    Private Sub ButtonRunAutomaticScan_Click()
        If CheckBoxAScan.Checked Then
            ButtonScanBanks.PerformClick()
        End If
        If CheckBoxASrch.Checked Then
            ButtonScanCustom.PerformClick()
        End If
        If CheckBoxASvc.Checked Then
            ButtonScanServices.PerformClick()
        End If
    End Sub

    Private Sub CheckBoxAScan_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxAScan.CheckedChanged
        ' Clearing the other two boxes fires their CheckedChanged handlers, whose Else branches
        ' also clear their own automatic flags. This keeps at most one of the three automatic
        ' flags true.
        If CheckBoxAScan.Checked Then
            CheckBoxASrch.Checked = False
            CheckBoxASvc.Checked = False
            automatic_scan_scan = True
            automatic_srch_scan = False
            automatic_svcs_scan = False
        Else
            automatic_scan_scan = False
        End If
    End Sub

    Private Sub CheckBoxASrch_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxASrch.CheckedChanged
        ' Uses the same mutual exclusion as the scan box, this time for the search option.
        If CheckBoxASrch.Checked Then
            CheckBoxAScan.Checked = False
            CheckBoxASvc.Checked = False
            automatic_scan_scan = False
            automatic_srch_scan = True
            automatic_svcs_scan = False
        Else
            automatic_srch_scan = False
        End If
    End Sub

    Private Sub CheckBoxASvc_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxASvc.CheckedChanged
        ' Uses the same mutual exclusion as the scan box, this time for the services option.
        If CheckBoxASvc.Checked Then
            CheckBoxAScan.Checked = False
            CheckBoxASrch.Checked = False
            automatic_scan_scan = False
            automatic_srch_scan = False
            automatic_svcs_scan = True
        Else
            automatic_svcs_scan = False
        End If
    End Sub

    Private Sub Start_Function_Key()
        Call WriteLog("=> Start_Function_Key()")
        Dim prefix As String
        Dim key As String
        Dim mode As String
        Dim response As String
        prefix = "KEY"
        key = "F"
        mode = "P"
        response = ""
        If port_enabled = True Then
            prefix = prefix + "," + key + "," + mode
            ' Sends "KEY,F,P". The reply is checked but not acted on, so success and failure
            ' continue the same way, and only the log line records the reply.
            response = SendCommand(prefix)
            If RC_OK(response, prefix) Then
            End If
        Else
        End If
        Call WriteLog("<= End_Function_Key(" + response + ")")
        Exit Sub
    End Sub

    Private Sub ButtonHold_Click(sender As Object, e As EventArgs) Handles ButtonHold.Click
        Call WriteLog("=> Start_Hold_Key()")
        Dim prefix As String
        Dim key As String
        Dim mode As String
        Dim response As String
        prefix = "KEY"
        key = "H"
        mode = "P"
        response = ""
        If port_enabled = True Then
            ' Builds "KEY,H,P".
            prefix = prefix + "," + key + "," + mode
            response = SendCommand(prefix)
            If RC_OK(response, prefix) Then
                ' Hold flags are set only when hold was not already active. A second accepted
                ' press leaves hold_active true and the scan flags as they were, yet the display
                ' is still refreshed. The *_last_active flags are not cleared, so they still
                ' record which scan mode ran before hold.
                If hold_active = False Then
                    scanner_scanning = False
                    hold_active = True
                    scan_scan_active = False
                    custom_scan_active = False
                    service_scan_active = False
                Else
                End If
                Call Scanner_Update_Display()
            End If
        Else
        End If
        Call WriteLog("<= End_Hold_Key(" + response + ")")
        Exit Sub
    End Sub

    Private Sub ButtonPowerOff_Click(sender As Object, e As EventArgs) Handles ButtonPowerOff.Click
        Call WriteLog("=> Start_Power_Off()")
        DialogPwrOff.ShowDialog()
        ' The power-off goes ahead only if pwroff_scanner_flag is true once the dialog closes.
        ' Otherwise the handler logs the cancel and returns.
        If Not pwroff_scanner_flag Then
            WriteLog("<= Start_Power_Off( Cancelled by User)")
            Exit Sub
        End If
        ' The flag is cleared at once, so every later press needs confirmation again.
        pwroff_scanner_flag = False
        Dim prefix As String
        Dim response As String
        prefix = "POF"
        response = ""
        If port_enabled = True Then
            ' Status polling is stopped before POF is sent so poll commands do not reach the port
            ' during power-off. Neither branch below restarts it.
            TimerStatus.Stop()
            response = SendCommand(prefix)
            If RC_OK(response, prefix) Then
                Try
                    ' Any exception while closing the port is caught and ignored. The port and
                    ' scanner flags are then cleared anyway and the scanner controls are disabled.
                    Call SerialPort_Close()
                Catch
                End Try
                port_present = False
                port_enabled = False
                Call Scanner_Functions("disable")
            Else
                ' A rejected POF reply shows the sent command, the reply and the rc value in the
                ' error dialog. The form is then re-enabled while status polling stays stopped.
                DialogCOMErrorMessage.TextBoxErrorMsg.Text = "RC" + CStr(rc) + ">Command sent was [ " + prefix + " ] but response was [ " + response + " ]"
                DialogCOMErrorMessage.ShowDialog()
                TimerStatus.Stop()
                Me.Enabled = True
            End If
        Else
        End If
        Call WriteLog("<= End_Power_Off(" + response + ")")
        Exit Sub
    End Sub

End Class
