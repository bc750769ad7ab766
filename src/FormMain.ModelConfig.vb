' Fits the main form to the connected scanner model, then reads and writes several scanner
' settings over the command link. For a known model, Model_Get_Config sets one of four model flags
' and relabels the band plan, close call and service controls, and the Display routines later
' branch on those flags. Each Get and Set routine follows the same path when port_enabled is on:
' build a three-letter command, send it with SendCommand (wrapped in Program_Mode ENTER/EXIT for
' every command except VER and PWR), check the reply with RC_OK, and strip the four-character echo
' prefix. The value is then stored in a shared form field and the controls are refreshed. With the
' port off, the Set routines only store the value and refresh, and the Display routines change
' controls only while scanner_load or scanner_sync is true.
Partial Public Class FormMain
    Inherits Form

#Region "Support Procedures"

    ''' <summary>
    ''' Rewrites model in place and then switches on it. Each of the four known cases assigns all
    ''' four model flags, so the flag from an earlier model is always replaced. The normalization
    ''' below maps any string holding "AE", "125" and "H" anywhere to "AE125H", so "AE125H  " or
    ''' "xAE125H" both become "AE125H".
    ''' </summary>
    Private Sub Model_Get_Config()
        ' Support Procedure for Model_Get function
        ' adjust config based on the scanner model

        ' AE125H may come back with extra characters
        If InStr(model, "AE", CompareMethod.Binary) > 0 And InStr(model, "125", CompareMethod.Binary) > 0 And InStr(model, "H", CompareMethod.Binary) > 0 Then model = "AE125H"

        ' Cases compare the whole string, so a reply with any extra characters falls to Case Else;
        ' only the AE125H form is cleaned up beforehand.
        Select Case model

            ' This case and the AE125H case set the same controls and differ only in which flag is
            ' raised, so a label or range change made in one normally belongs in the other too.
            Case "UBC125XLT"
                ' UBC125XLT - Shipped to United States and Canada

                bc125at = False
                ubc125xlt = True
                ubc126at = False
                ae125h = False

                'UBC125XLT + BC125AT
                ButtonStepEdit.Enabled = True
                GroupBoxWeather.Enabled = True
                ' The weather alert checkbox is disabled here and for UBC126AT and AE125H; the
                ' BC125AT case never touches its Enabled property, so it keeps whatever state it
                ' had.
                CheckBoxWeatherAlert.Enabled = False

                'Band Plan = 1 .... Plan 1
                'Band Plan = 2 .... Plan 2
                RadioButtonBP1.Text = "Plan 1"
                ' For this model Band_Plan_Display checks BP1 when band_plan is "1" and BP2 when
                ' it is "2".
                ToolTip1.SetToolTip(RadioButtonBP1, "Set Band Plan 1")

                RadioButtonBP2.Text = "Plan 2"
                ToolTip1.SetToolTip(RadioButtonBP2, "Set Band Plan 2")

                ' UBC125XLT Battery = 1 to 14 hours 
                TrackBarBattery.Maximum = 14 '1 to 14 hours

                ' UBC125XLT AM and FM Ranges
                ButtonAMFM.Enabled = True

                'UBC125XLT close call bands

                CheckBoxCCBandVHFLow.Text = "VHF Low"
                ' Range text appears only in tooltips; nothing in this file sends these ranges to
                ' the scanner.
                ToolTip1.SetToolTip(CheckBoxCCBandVHFLow, "CC VHF Low Band  - 25MHz to 88MHz")

                CheckBoxCCBandAir.Text = "Aircraft"
                ToolTip1.SetToolTip(CheckBoxCCBandAir, "CC Air Band - 108MHz to 137MHz")

                CheckBoxCCBandVHFHi1.Text = "VHF Hi1"
                ToolTip1.SetToolTip(CheckBoxCCBandVHFHi1, "CC VHF High Band 1 - 137MHz to 174MHz")

                CheckBoxCCBandVHFHi2.Text = "VHF Hi2"
                ToolTip1.SetToolTip(CheckBoxCCBandVHFHi2, "CC VHF High Band 2 - 225MHz to 320MHz")

                CheckBoxCCBandUHF.Text = "UHF"
                ToolTip1.SetToolTip(CheckBoxCCBandUHF, "CC UHF Band - 320MHz to 512MHz")

                CheckBoxCCBand800.Text = "800MHz"
                ToolTip1.SetToolTip(CheckBoxCCBand800, "CC 800MHz Band - 800MHz to 960MHz")

                ' UBC125XLT Ranges Valid for Services

                CheckBoxSVC1.Text = "Emergency"
                ToolTip1.SetToolTip(CheckBoxSVC1, "Enable/Disable Emergency Bank")

                CheckBoxSVC2.Text = "Freenet"
                ToolTip1.SetToolTip(CheckBoxSVC2, "Enable/Disable Freenet Bank")

                CheckBoxSVC3.Text = "PMR"
                ToolTip1.SetToolTip(CheckBoxSVC3, "Enable/Disable PMR Bank")

                CheckBoxSVC4.Text = "Marine"
                ToolTip1.SetToolTip(CheckBoxSVC4, "Enable/Disable Marine Bank")

                CheckBoxSVC5.Text = "Aircraft"
                ToolTip1.SetToolTip(CheckBoxSVC5, "Enable/Disable Aircraft Bank")

                CheckBoxSVC6.Text = "CB Radio"
                ToolTip1.SetToolTip(CheckBoxSVC6, "Enable/Disable CB Radio Bank")

                CheckBoxSVC7.Text = "HAM Radio"
                ToolTip1.SetToolTip(CheckBoxSVC7, "Enable/Disable HAM Radio Bank")

                ' Only seven services exist for this model, so boxes 8 to 10 are blanked and
                ' disabled; a later switch to BC125AT or UBC126AT re-enables the ones that model
                ' uses.
                CheckBoxSVC8.Text = ""
                ToolTip1.SetToolTip(CheckBoxSVC8, "")

                CheckBoxSVC8.Enabled = False

                CheckBoxSVC9.Text = ""
                ToolTip1.SetToolTip(CheckBoxSVC9, "")

                CheckBoxSVC9.Enabled = False

                CheckBoxSVC10.Text = ""
                ToolTip1.SetToolTip(CheckBoxSVC10, "")

                CheckBoxSVC10.Enabled = False

            ' BC125AT band plan codes are "0" for USA and "1" for Canada, unlike the "1"/"2" codes
            ' of the other models; Band_Plan_Display has a matching branch. This case also enables
            ' the band step group and disables step editing.
            Case "BC125AT"

                bc125at = True
                ubc125xlt = False
                ubc126at = False
                ae125h = False

                GroupBoxBandStepMode.Enabled = True
                ButtonStepEdit.Enabled = False
                GroupBoxWeather.Enabled = True

                ' Band Plan = 0 .... USA Band Plan
                ' Band Plan = 1 .... CAN Band Plan

                RadioButtonBP1.Text = "USA"
                ToolTip1.SetToolTip(RadioButtonBP1, "Set Band Plan USA")

                RadioButtonBP2.Text = "Canada"
                ToolTip1.SetToolTip(RadioButtonBP2, "Set Band Plan Canada")

                ' BC125AT Battery = 1 to 16, as Battery_Set leaves it uncapped
                TrackBarBattery.Maximum = 16 '1 to 16

                ' BC125AT AM and FM Ranges
                ButtonAMFM.Enabled = False

                'BC125AT close call bands
                CheckBoxCCBandVHFLow.Text = "VHF Low"
                ToolTip1.SetToolTip(CheckBoxCCBandVHFLow, "CC VHF Low Band  - 25MHz to 54MHz")

                CheckBoxCCBandAir.Text = "Civil Air"
                ToolTip1.SetToolTip(CheckBoxCCBandAir, "CC Civil Air Band - 108MHz to 137MHz")

                CheckBoxCCBandVHFHi1.Text = "VHF Hi"
                ToolTip1.SetToolTip(CheckBoxCCBandVHFHi1, "CC VHF Hi - 137MHz to 174MHz")

                CheckBoxCCBandVHFHi2.Text = "MIL Air"
                ToolTip1.SetToolTip(CheckBoxCCBandVHFHi2, "CC MIL Air - 225MHz to 320MHz")

                CheckBoxCCBandUHF.Text = "UHF"
                ToolTip1.SetToolTip(CheckBoxCCBandUHF, "CC UHF Band - 320MHz to 512MHz")

                ' This model has no 800MHz close call band. No other case here sets this box's
                ' Enabled property, so it stays disabled until changed outside this routine.
                CheckBoxCCBand800.Text = ""
                ToolTip1.SetToolTip(CheckBoxCCBand800, "")
                CheckBoxCCBand800.Enabled = False

                ' BC125AT Ranges Valid for Services
                CheckBoxSVC1.Text = "Police"
                ToolTip1.SetToolTip(CheckBoxSVC1, "Enable/Disable Police Bank")

                CheckBoxSVC2.Text = "Emergency"
                ToolTip1.SetToolTip(CheckBoxSVC2, "Enable/Disable Emergency Bank")

                CheckBoxSVC3.Text = "HAM Radio"
                ToolTip1.SetToolTip(CheckBoxSVC3, "Enable/Disable HAM Radio Bank")

                CheckBoxSVC4.Text = "Marine"
                ToolTip1.SetToolTip(CheckBoxSVC4, "Enable/Disable Marine Radio Bank")

                CheckBoxSVC5.Text = "Railroad"
                ToolTip1.SetToolTip(CheckBoxSVC5, "Enable/Disable Railroad Bank")

                CheckBoxSVC6.Text = "Civil Air"
                ToolTip1.SetToolTip(CheckBoxSVC6, "Enable/Disable Civil Air Bank")

                CheckBoxSVC7.Text = "MIL Air"
                ToolTip1.SetToolTip(CheckBoxSVC7, "Enable/Disable MIL Air Bank")

                ' All ten service boxes are used for this model, so boxes 8 to 10 are re-enabled
                ' after a model that blanked them.
                CheckBoxSVC8.Text = "CB Radio"
                ToolTip1.SetToolTip(CheckBoxSVC8, "Enable/Disable CB Radio Bank")
                CheckBoxSVC8.Enabled = True

                CheckBoxSVC9.Text = "FRS/GMRS/MURS"
                ToolTip1.SetToolTip(CheckBoxSVC9, "Enable/Disable FRS/GMRS/MURS Bank")
                CheckBoxSVC9.Enabled = True

                CheckBoxSVC10.Text = "Racing"
                ToolTip1.SetToolTip(CheckBoxSVC10, "Enable/Disable Racing Bank")
                CheckBoxSVC10.Enabled = True

            ' UBC126AT uses codes "1" and "2" for its two band plans, which the ubc126at branch of
            ' Band_Plan_Display maps to BP1 and BP2.
            Case "UBC126AT"

                bc125at = False
                ubc125xlt = False
                ubc126at = True
                ae125h = False

                GroupBoxBandStepMode.Enabled = True
                ButtonStepEdit.Enabled = False
                GroupBoxWeather.Enabled = True
                CheckBoxWeatherAlert.Enabled = False

                ' Band Plan = 1 .... AUSTRALIA
                ' Band Plan = 2 .... NEW ZEALAND

                RadioButtonBP1.Text = "Australia"
                ToolTip1.SetToolTip(RadioButtonBP1, "Set Band Plan Australia")

                RadioButtonBP2.Text = "New Zealand"
                ToolTip1.SetToolTip(RadioButtonBP2, "Set Band Plan Newzealand")

                ' UBC126AT Battery = 1 to 14 hours 
                TrackBarBattery.Maximum = 14 '1 to 14 hours

                ' UBC126AT AM and FM Ranges
                ButtonAMFM.Enabled = False

                'UBC126AT close call bands
                CheckBoxCCBandVHFLow.Text = "VHF Low"
                ToolTip1.SetToolTip(CheckBoxCCBandVHFLow, "CC VHF Low Band  - 25MHz to 88MHz")

                CheckBoxCCBandAir.Text = "Civil Air"
                ToolTip1.SetToolTip(CheckBoxCCBandAir, "CC Civil Air Band - 108MHz to 137MHz")

                CheckBoxCCBandVHFHi1.Text = "VHF Hi"
                ToolTip1.SetToolTip(CheckBoxCCBandVHFHi1, "CC VHF Hi - 137MHz to 174MHz")

                CheckBoxCCBandVHFHi2.Text = "MIL Air"
                ToolTip1.SetToolTip(CheckBoxCCBandVHFHi2, "CC MIL Air - 225MHz to 320MHz")

                CheckBoxCCBandUHF.Text = "UHF"
                ' The upper UHF limit shown for this model is 520MHz, not the 512MHz shown for the
                ' other models.
                ToolTip1.SetToolTip(CheckBoxCCBandUHF, "CC UHF Band - 320MHz to 520MHz")

                CheckBoxCCBand800.Text = "800MHz"
                ToolTip1.SetToolTip(CheckBoxCCBand800, "CC 800MHz Band - 800MHz to 960MHz")

                ' UBC126AT Ranges Valid for Services

                CheckBoxSVC1.Text = "Aircraft"
                ToolTip1.SetToolTip(CheckBoxSVC1, "Enable/Disable Aircraft Bank")

                CheckBoxSVC2.Text = "Marine"
                ToolTip1.SetToolTip(CheckBoxSVC2, "Enable/Disable Marine Bank")

                CheckBoxSVC3.Text = "UHF CB"
                ToolTip1.SetToolTip(CheckBoxSVC3, "Enable/Disable UHF CB Radio Bank")

                CheckBoxSVC4.Text = "CB Radio"
                ToolTip1.SetToolTip(CheckBoxSVC4, "Enable/Disable CB Radio Bank")

                CheckBoxSVC5.Text = "Police"
                ToolTip1.SetToolTip(CheckBoxSVC5, "Enable/Disable Police Bank")

                CheckBoxSVC6.Text = "Fire"
                ToolTip1.SetToolTip(CheckBoxSVC6, "Enable/Disable Fire Bank")

                CheckBoxSVC7.Text = "Ambulance"
                ToolTip1.SetToolTip(CheckBoxSVC7, "Enable/Disable Ambulance Bank")

                CheckBoxSVC8.Text = "Railroad"
                ToolTip1.SetToolTip(CheckBoxSVC8, "Enable/Disable Railroad Bank")
                CheckBoxSVC8.Enabled = True

                CheckBoxSVC9.Text = "Racing"
                ToolTip1.SetToolTip(CheckBoxSVC9, "Enable/Disable Racing Bank")
                CheckBoxSVC9.Enabled = True

                ' Nine services are used here, so only box 10 is blanked and disabled.
                CheckBoxSVC10.Text = ""
                ToolTip1.SetToolTip(CheckBoxSVC10, "")
                CheckBoxSVC10.Enabled = False

            ' Reached both by an exact "AE125H" reply and by the substring normalization at the
            ' top of this routine.
            Case "AE125H"
                ' AE125H - Shipped to Europe
                ' Identical to ubc125xlt but not for sale in USA

                ubc125xlt = False
                bc125at = False
                ubc126at = False
                ae125h = True

                'UBC125XLT + BC125AT
                ButtonStepEdit.Enabled = True
                GroupBoxWeather.Enabled = True
                CheckBoxWeatherAlert.Enabled = False

                'Band Plan = 1 .... Plan 1
                'Band Plan = 2 .... Plan 2
                RadioButtonBP1.Text = "Plan 1"
                ToolTip1.SetToolTip(RadioButtonBP1, "Set Band Plan 1")

                RadioButtonBP2.Text = "Plan 2"
                ToolTip1.SetToolTip(RadioButtonBP2, "Set Band Plan 2")

                ' AE125H Battery = 1 to 14 hours 
                TrackBarBattery.Maximum = 14 '1 to 14 hours

                ' AE125H AM and FM Ranges
                ButtonAMFM.Enabled = True

                'AE125H close call bands
                CheckBoxCCBandVHFLow.Text = "VHF Low"
                ToolTip1.SetToolTip(CheckBoxCCBandVHFLow, "CC VHF Low Band  - 25MHz to 88MHz")

                CheckBoxCCBandAir.Text = "Aircraft"
                ToolTip1.SetToolTip(CheckBoxCCBandAir, "CC Air Band - 108MHz to 137MHz")

                CheckBoxCCBandVHFHi1.Text = "VHF Hi1"
                ToolTip1.SetToolTip(CheckBoxCCBandVHFHi1, "CC VHF High Band 1 - 137MHz to 174MHz")

                CheckBoxCCBandVHFHi2.Text = "VHF Hi2"
                ToolTip1.SetToolTip(CheckBoxCCBandVHFHi2, "CC VHF High Band 2 - 225MHz to 320MHz")

                CheckBoxCCBandUHF.Text = "UHF"
                ToolTip1.SetToolTip(CheckBoxCCBandUHF, "CC UHF Band - 320MHz to 512MHz")

                CheckBoxCCBand800.Text = "800MHz"
                ToolTip1.SetToolTip(CheckBoxCCBand800, "CC 800MHz Band - 800MHz to 960MHz")

                ' AE125H Ranges Valid for Services

                CheckBoxSVC1.Text = "Emergency"
                ToolTip1.SetToolTip(CheckBoxSVC1, "Enable/Disable Emergency Bank")

                CheckBoxSVC2.Text = "Freenet"
                ToolTip1.SetToolTip(CheckBoxSVC2, "Enable/Disable Freenet Bank")

                CheckBoxSVC3.Text = "PMR"
                ToolTip1.SetToolTip(CheckBoxSVC3, "Enable/Disable PMR Bank")

                CheckBoxSVC4.Text = "Marine"
                ToolTip1.SetToolTip(CheckBoxSVC4, "Enable/Disable Marine Bank")

                CheckBoxSVC5.Text = "Aircraft"
                ToolTip1.SetToolTip(CheckBoxSVC5, "Enable/Disable Aircraft Bank")

                CheckBoxSVC6.Text = "CB Radio"
                ToolTip1.SetToolTip(CheckBoxSVC6, "Enable/Disable CB Radio Bank")

                CheckBoxSVC7.Text = "HAM Radio"
                ToolTip1.SetToolTip(CheckBoxSVC7, "Enable/Disable HAM Radio Bank")

                CheckBoxSVC8.Text = ""
                ToolTip1.SetToolTip(CheckBoxSVC8, "")
                CheckBoxSVC8.Enabled = False

                CheckBoxSVC9.Text = ""
                ToolTip1.SetToolTip(CheckBoxSVC9, "")
                CheckBoxSVC9.Enabled = False

                CheckBoxSVC10.Text = ""
                ToolTip1.SetToolTip(CheckBoxSVC10, "")
                CheckBoxSVC10.Enabled = False

            ' The string "Unknown" leaves every flag and control as it was and only warns, so the
            ' user can check the port and retry without the functions being locked.
            Case "Unknown"
                ' unknown model - leave scanner functions open
                MsgBox("Scanner model is [" + model + "].  Please check COM port and try again.", MsgBoxStyle.Exclamation, app_name & " - Unknown Model Error")

            ' Any other model string clears all four flags, raises model_not_supported and hands
            ' off to Scanner_Functions to disable the scanner controls.
            Case Else
                ' model not supported - disable scanner functions
                MsgBox("Sorry! Your Scanner [ " + model + " ] is not supported by this program", MsgBoxStyle.Exclamation, app_name & " - Scanner Model Error")

                ' turn off all models
                bc125at = False
                ubc125xlt = False
                ubc126at = False
                ae125h = False
                model_not_supported = True

                ' this code disables buttons
                Scanner_Functions("disable")

        End Select

    End Sub

    ''' <summary>
    ''' Sends VER without entering program mode. The text after the four-character echo is kept as
    ''' the version, so a reply of "VER,x" gives "x". firmware is reset only when the port is
    ''' enabled, so a failed reply leaves the placeholder text, while a disabled port leaves the
    ''' earlier value, and that earlier value is also what gets logged.
    ''' </summary>
    Private Sub Firmware_Get()

        ' Cross-Platform function

        WriteLog("=> Firmware_Get()")

        If port_enabled Then

            ' local
            Dim in_send_cmd As String = "VER"
            Dim out_recv_cmd As String = ""

            ' Initialize
            firmware = "Unkown"

            out_recv_cmd = SendCommand(in_send_cmd)

            If RC_OK(out_recv_cmd, in_send_cmd) Then

                ' good response
                firmware = Mid(out_recv_cmd, 5)
            End If

        Else
            ' port is not enabled

        End If

        WriteLog("<= Firmware_Get" + "(" + firmware + ")")

    End Sub

    ''' <summary>
    ''' Opens the meter adjust form without blocking this one; the form is not passed any values
    ''' here.
    ''' </summary>
    Private Sub ProgressBarRSSI_Click(sender As Object, e As EventArgs) Handles ProgressBarRSSI.Click

        ' open the rssi meter adjust form
        FormRSSIMeterAdjust.Show()

    End Sub

    ''' <summary>
    ''' Polls PWR without program mode and turns the raw signal value into a 0 to 10 bar level
    ''' relative to rssi_base. It also tracks the lowest and highest values seen and mirrors the
    ''' level to the big and ribbon displays when they are enabled.
    ''' </summary>
    Private Sub RSSI_Get()

        ' Cross-Platform function

        WriteLog("=> RSSI_Get()")

        If port_enabled Then

            ' local
            Dim in_send_cmd As String = "PWR"
            Dim out_recv_cmd As String = ""
            Dim int_rssi As Integer = 0

            out_recv_cmd = SendCommand(in_send_cmd)

            If RC_OK(out_recv_cmd, in_send_cmd) Then

                ' good response
                ' response is rssi,frequency
                Dim str_rssi As String = Mid(out_recv_cmd, 5)
                ' The reply body must contain a comma; the code splits on the first one. For
                ' example, a body of "120,01460000" gives a comma index of 4, rssi "120" and
                ' rssi_freq "01460000", and the full body is kept in scanner_rssi_status.
                Dim pos_comma_index As Integer = InStr(str_rssi, ",", CompareMethod.Binary)

                scanner_rssi_status = str_rssi
                rssi = Mid(str_rssi, 1, pos_comma_index - 1)
                rssi_freq = Mid(str_rssi, pos_comma_index + 1)

                ' rssi must be numeric for CInt; the string form is kept in rssi for the log line
                ' below.
                int_rssi = CInt(rssi)

                ' rssi_min set to -1 marks "no reading yet", so the first reading seeds both the
                ' minimum and the maximum before the comparisons run.
                If rssi_min = -1 Then
                    ' first time thru
                    rssi_min = int_rssi
                    rssi_max = int_rssi
                End If

                If int_rssi > rssi_max Then rssi_max = int_rssi
                If int_rssi < rssi_min Then rssi_min = int_rssi

                ' Levels step every 25 above rssi_base, checked from the top down, and each test
                ' is a strict greater-than. With rssi_base 100, a value of 230 fails the tests for
                ' 325 down to 250 and passes "> 225", giving 6. A value of exactly 125 gives 1,
                ' and 100 or less gives 0. current_rssi is then the level padded on the left to
                ' two characters with pad_zero, and level 10 stays "10".
                Select Case int_rssi

                    Case Is > (rssi_base + 225)
                        ProgressBarRSSI.Value = 10

                    Case Is > (rssi_base + 200)
                        ProgressBarRSSI.Value = 9

                    Case Is > (rssi_base + 175)
                        ProgressBarRSSI.Value = 8

                    Case Is > (rssi_base + 150)
                        ProgressBarRSSI.Value = 7

                    Case Is > (rssi_base + 125)
                        ProgressBarRSSI.Value = 6

                    Case Is > (rssi_base + 100)
                        ProgressBarRSSI.Value = 5

                    Case Is > (rssi_base + 75)
                        ProgressBarRSSI.Value = 4

                    Case Is > (rssi_base + 50)
                        ProgressBarRSSI.Value = 3

                    Case Is > (rssi_base + 25)
                        ProgressBarRSSI.Value = 2

                    Case Is > (rssi_base)
                        ProgressBarRSSI.Value = 1

                    Case Else
                        ProgressBarRSSI.Value = 0

                End Select

                ' set current_rssi var
                ' needed for big-display freq rssi value ; also ribbon-display
                current_rssi = CStr(ProgressBarRSSI.Value).PadLeft(2, pad_zero)

                ' The other displays copy the level already set on this form's bar, so they always
                ' show the same 0 to 10 value.
                If big_display_enabled Then
                    ' update PB status value on big-display
                    FormBigDisplay.ProgressBar1.Value = ProgressBarRSSI.Value
                End If

                If ribbon_display_enabled Then
                    ' update PB status value on ribbon-display
                    FormRibbonDisplay.ProgressBar1.Value = ProgressBarRSSI.Value
                End If

            End If

        Else
            ' port is not enabled

        End If

        ' When the port is off or the reply fails, rssi keeps its previous value, and that is what
        ' the log shows.
        WriteLog("<= RSSI_Get" + "(" + rssi + ")")

    End Sub

#End Region


#Region "Key Feature Settings"

    ''' <summary>
    ''' Reads the band plan inside program mode, leaving program mode before the reply is checked,
    ''' and keeps only the single character after the "BPL," echo. For example, a reply of "BPL,1"
    ''' stores "1" and refreshes the radio buttons.
    ''' </summary>
    Private Sub Band_Plan_Get()

        WriteLog("=> Band_Plan_Get()")

        If port_enabled Then

            ' local variables
            Dim in_send_cmd As String = "BPL"
            Dim out_recv_cmd As String = ""

            ' send get band plan mode cmd
            Program_Mode("ENTER")
            out_recv_cmd = SendCommand(in_send_cmd)
            Program_Mode("EXIT")

            If RC_OK(out_recv_cmd, in_send_cmd) Then
                ' good response
                band_plan = Mid(out_recv_cmd, 5, 1)
                Band_Plan_Display()
            End If

        Else
            ' port not enabled

        End If

        WriteLog("<= Band_Plan_Get" + "(" + band_plan + ")")

    End Sub

    ''' <summary>
    ''' band_plan is assigned before the command is sent, so after a failed reply it already holds
    ''' the new value but the radio buttons are not refreshed. The plan string is sent as given, for
    ''' example "BPL,2".
    ''' </summary>
    Private Sub Band_Plan_Set(plan As String)

        WriteLog("=> Band_Plan_Set()")

        If port_enabled Then

            ' local variables
            Dim in_send_cmd As String = "BPL"
            Dim out_recv_cmd As String = ""

            ' new band plan is passed in
            band_plan = plan

            ' send set band plan mode cmd
            Program_Mode("ENTER")

            ' cmd parm delim
            in_send_cmd &= "," & plan

            out_recv_cmd = SendCommand(in_send_cmd)
            Program_Mode("EXIT")

            If RC_OK(out_recv_cmd, in_send_cmd) Then
                ' good response
                band_plan = plan
                Band_Plan_Display()
            End If

        Else
            ' just set band plan
            ' used when port is disabled

            band_plan = plan
            Band_Plan_Display()

        End If

        WriteLog("<= Band_Plan_Set" + "(" + plan + ")")

    End Sub


    ''' <summary>
    ''' Each model branch sets both radio buttons, so a band_plan matching neither code clears both.
    ''' With no model flag set, nothing changes. For example, with bc125at set and band_plan "1",
    ''' BP1 is cleared and BP2 (Canada) is checked.
    ''' </summary>
    Private Sub Band_Plan_Display()

        If scanner_load Or scanner_sync Then

            If ubc125xlt Then

                ' Band Plan = 1 .... Plan 1
                ' Band Plan = 2 .... Plan 2
                If band_plan = "1" Then
                    RadioButtonBP1.Checked = True
                Else : RadioButtonBP1.Checked = False
                End If

                If band_plan = "2" Then
                    RadioButtonBP2.Checked = True
                Else : RadioButtonBP2.Checked = False
                End If

            End If

            If bc125at Then

                ' Band Plan = 0 .... USA    Band Plan
                ' Band Plan = 1 .... CAN    Band Plan
                If band_plan = "0" Then
                    RadioButtonBP1.Checked = True
                Else : RadioButtonBP1.Checked = False
                End If

                If band_plan = "1" Then
                    RadioButtonBP2.Checked = True
                Else : RadioButtonBP2.Checked = False
                End If
            End If

            If ubc126at Then

                ' Band Plan = 1 .... plan 1
                ' Band Plan = 2 .... plan 2
                If band_plan = "1" Then
                    RadioButtonBP1.Checked = True
                Else : RadioButtonBP1.Checked = False
                End If

                If band_plan = "2" Then
                    RadioButtonBP2.Checked = True
                Else : RadioButtonBP2.Checked = False
                End If
            End If

            If ae125h Then

                ' Band Plan = 1 .... plan 1
                ' Band Plan = 2 .... plan 2
                If band_plan = "1" Then
                    RadioButtonBP1.Checked = True
                Else : RadioButtonBP1.Checked = False
                End If

                If band_plan = "2" Then
                    RadioButtonBP2.Checked = True
                Else : RadioButtonBP2.Checked = False
                End If
            End If

        End If

    End Sub

    ' -------------------------------------------------------------------

    Private Sub Priority_Mode_Get()

        ' Same pattern as Band_Plan_Get: one character after the "PRI," echo goes into
        ' priority_mode, and the radio buttons are refreshed on a good reply.
        WriteLog("=> Priority_Mode_Get()")

        If port_enabled Then

            ' local variables
            Dim in_send_cmd As String = "PRI"
            Dim out_recv_cmd As String = ""

            ' send cmd
            Program_Mode("ENTER")
            out_recv_cmd = SendCommand(in_send_cmd)
            Program_Mode("EXIT")

            If RC_OK(out_recv_cmd, in_send_cmd) Then
                ' good response
                priority_mode = Mid(out_recv_cmd, 5, 1)
                Priority_Mode_Display()
            End If

        Else
            ' port not enabled

        End If

        WriteLog("<= Priority_Mode_Get" + "(" + priority_mode + ")")

    End Sub

    ''' <summary>
    ''' priority_mode takes the new value before sending, so it changes even if the scanner rejects
    ''' the command; only the refresh waits for RC_OK. The log tag on exit names Priority_Mode_Set,
    ''' not Priority_Mode_Set_Plan.
    ''' </summary>
    Private Sub Priority_Mode_Set_Plan(pri As String)

        ' set priority
        WriteLog("=> Priority_Mode_Set_Plan()")

        If port_enabled Then

            ' local variables
            Dim in_send_cmd As String = "PRI"
            Dim out_recv_cmd As String = ""

            ' new priority plan is passed in
            priority_mode = pri

            ' send cmd
            Program_Mode("ENTER")

            ' cmd parm delim
            in_send_cmd &= "," & pri

            out_recv_cmd = SendCommand(in_send_cmd)
            Program_Mode("EXIT")

            If RC_OK(out_recv_cmd, in_send_cmd) Then

                ' good response
                Priority_Mode_Display()

            End If

        Else
            ' just set priority
            ' used when port is disabled

            priority_mode = pri

            Priority_Mode_Display()

        End If

        WriteLog("<= Priority_Mode_Set" + "(" + pri + ")")

    End Sub

    ''' <summary>
    ''' Codes "0" to "3" select Off, Scan, Plus and DND in that order; any other value leaves all
    ''' four buttons cleared.
    ''' </summary>
    Private Sub Priority_Mode_Display()

        If scanner_load Or scanner_sync Then

            ' set priority mode rbuttons
            If priority_mode = "0" Then
                RadioButtonPriOff.Checked = True
            Else : RadioButtonPriOff.Checked = False
            End If

            If priority_mode = "1" Then
                RadioButtonPriScan.Checked = True
            Else : RadioButtonPriScan.Checked = False
            End If

            If priority_mode = "2" Then
                RadioButtonPriPlus.Checked = True
            Else : RadioButtonPriPlus.Checked = False
            End If

            If priority_mode = "3" Then
                RadioButtonPriDND.Checked = True
            Else : RadioButtonPriDND.Checked = False
            End If

        End If

    End Sub

    ' -------------------------------------------------------------------

    Private Sub Weather_Settings_Get()

        ' get weather settings
        WriteLog("=> Weather_Settings_Get()")

        ' local variables
        Dim out_recv_cmd As String = ""
        ' Only the first character after "WXS," is stored, but the exit log prints the whole raw
        ' reply, or an empty string when the port is off.
        Dim in_send_cmd As String = "WXS"

        If port_enabled Then

            ' send cmd
            Program_Mode("ENTER")
            out_recv_cmd = SendCommand(in_send_cmd)
            Program_Mode("EXIT")

            If RC_OK(out_recv_cmd, in_send_cmd) Then

                ' good response
                weather_alert_priority = Mid(out_recv_cmd, 5, 1)
                Weather_Settings_Display()

            End If

        Else
            ' port not enabled

        End If

        WriteLog("<= Weather_Settings_Get" + "(" + out_recv_cmd + ")")

    End Sub


    ''' <summary>
    ''' Unlike the band plan and priority setters, this one stores weather_alert_priority only after
    ''' a good reply, so a rejected command leaves the previous value.
    ''' </summary>
    Private Sub Weather_Settings_Set(val As String)

        ' set weather settings
        WriteLog("=> Weather_Settings_Set()")

        ' local variables
        Dim out_recv_cmd As String = ""
        Dim in_send_cmd As String = "WXS"

        If port_enabled Then

            ' send cmd
            Program_Mode("ENTER")

            in_send_cmd &= "," & val
            out_recv_cmd = SendCommand(in_send_cmd)
            Program_Mode("EXIT")

            If RC_OK(out_recv_cmd, in_send_cmd) Then

                ' good response
                weather_alert_priority = val
                Weather_Settings_Display()

            End If

        Else
            ' just set weather alert
            ' used when port is disabled

            weather_alert_priority = val
            Weather_Settings_Display()

        End If

        WriteLog("<= Weather_Settings_Set" + "(" + out_recv_cmd + ")")

    End Sub


    ''' <summary>
    ''' Only the exact value "0" clears the checkbox; any other value, including an empty string,
    ''' checks it.
    ''' </summary>
    Private Sub Weather_Settings_Display()

        If scanner_load Or scanner_sync Then

            If weather_alert_priority = "0" Then
                CheckBoxWeatherAlert.Checked = False
            Else : CheckBoxWeatherAlert.Checked = True
            End If

        End If

    End Sub

#End Region


    ' *********************************************************************** 
#Region "Close Call Settings GET SET FUNCTIONS "

    ' -------------------------------------------------------------------

    ' Close Call Settings
    Private Sub Close_Call_Settings_Get()

        ' get close call settings
        ' CLC,MODE:,BEEP:,LAMP:,BAND:,LOCK:

        WriteLog("=> Close_Call_Settings_Get()")

        ' local variables
        Dim out_recv_cmd As String = ""
        ' On a good reply, the whole comma list after "CLC," is stored in cc_settings, and the
        ' panel is then refreshed by calling Close_Call_Settings_Set with no argument.
        Dim in_send_cmd As String = "CLC"

        If port_enabled Then

            ' send cmd
            Program_Mode("ENTER")
            out_recv_cmd = SendCommand(in_send_cmd)
            Program_Mode("EXIT")

            If RC_OK(out_recv_cmd, in_send_cmd) Then

                ' good response
                cc_settings = Mid(out_recv_cmd, 5)
                Close_Call_Settings_Set()

            End If

        Else
            ' port not enabled

        End If

        WriteLog("<= Close_Call_Settings_Get" + "(" + out_recv_cmd + ")")

    End Sub

    ' -------------------------------------------------------------------

    Private Sub Close_Call_Settings_Set(val As String)

        ' set close call settings

        WriteLog("=> Close_Call_Settings_Set()")

        ' local variables
        Dim in_send_cmd As String = "CLC"
        ' Takes one field as a five-character tag plus a value, for example "BEEP:1", and rebuilds
        ' the full five-value CLC list from the cached cc_mode, cc_alert_beep, cc_alert_light,
        ' cc_band and cc_lockout fields, so the other four settings are sent unchanged.
        Dim out_recv_cmd As String = ""
        Dim s_fld_name As String = ""
        Dim s_fld_val As String = ""
        Dim ss_end_val As String = ""

        ' separate fld-id from fld-value
        s_fld_name = Mid(val, 1, 5)
        ' Characters 1 to 5 are the tag and the rest is the value; a val shorter than five
        ' characters gives a shorter tag that matches no case.
        s_fld_val = Mid(val, 6)

        ' Only the exact string "MODE:3" turns on close-call-only mode; another mode turns it off,
        ' and the other fields leave it. The bank button changes here, before the scanner answers,
        ' so it keeps this state even if the command fails.
        If val = "MODE:3" Then
            ' close call only mode
            cc_only_mode = True

            ' disable close call bank button
            ButtonCCBank.Enabled = False
        ElseIf s_fld_name = "MODE:" Then
            cc_only_mode = False
            ButtonCCBank.Enabled = True
        End If

        ' Only the named slot is replaced. For example, "LAMP:0" with cached mode "2", beep "1",
        ' band B and lockout "0" gives "2,1,0,B,0", which is sent as "CLC,2,1,0,B,0".
        Select Case s_fld_name

            Case "MODE:"
                ' set new val
                ss_end_val = s_fld_val & "," _
                        & cc_alert_beep & "," _
                        & cc_alert_light & "," _
                        & cc_band & "," _
                        & cc_lockout

            Case "BEEP:"
                ' preserve mode
                ' set new val
                ss_end_val = cc_mode & "," _
                        & s_fld_val & "," _
                        & cc_alert_light & "," _
                        & cc_band & "," _
                        & cc_lockout

            Case "LAMP:"
                ' preserve beep
                ' set new val
                ss_end_val = cc_mode & "," _
                        & cc_alert_beep & "," _
                        & s_fld_val & "," _
                        & cc_band & "," _
                        & cc_lockout

            Case "BAND:"
                ' preserve lamp
                ' set new val
                ss_end_val = cc_mode & "," _
                         & cc_alert_beep & "," _
                         & cc_alert_light & "," _
                         & s_fld_val & "," _
                         & cc_lockout

            Case "LOCK:"
                ' set new val
                ss_end_val = cc_mode & "," _
                        & cc_alert_beep & "," _
                        & cc_alert_light & "," _
                        & cc_band & "," _
                        & s_fld_val

            ' An untagged val is passed on whole, so a caller can send a complete comma list, such
            ' as the string read back by Close_Call_Settings_Get.
            Case Else
                ss_end_val = val

        End Select

        ' With the port on, cc_settings changes only after RC_OK accepts the reply; with the port
        ' off, it takes the rebuilt list at once.
        If port_enabled Then

            ' go to scanner's prog-mode
            Program_Mode("ENTER")

            ' build cmd
            in_send_cmd = in_send_cmd & "," _
                                & ss_end_val

            out_recv_cmd = SendCommand(in_send_cmd)

            Program_Mode("EXIT")

            If RC_OK(out_recv_cmd, in_send_cmd) Then

                ' good response
                ' set to the "full" close call settings back
                cc_settings = ss_end_val

                ' update panel
                Close_Call_Settings_Set()

            End If

        Else

            ' port not enabled
            ' set to the "full" close call settings back
            cc_settings = ss_end_val

            ' update panel
            Close_Call_Settings_Set()

        End If

        ' The log shows cc_settings, which keeps its previous value when the scanner rejects the
        ' command.
        WriteLog("<= Close_Call_Settings_Set" + "(" + cc_settings + ")")

    End Sub


#End Region

End Class
