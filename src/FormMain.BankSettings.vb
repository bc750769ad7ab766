' Handles a radio scanner's bank, search and channel settings, plus its volume, squelch and
' contrast, each through a short three-letter command sent over the serial link. Most settings
' have a _Get routine and a _Set routine. _Get runs only while port_enabled is True and parses the
' reply into form fields. _Set sends the command when the port is enabled and otherwise just
' stores the value locally. Either path then calls a shared _Load routine that turns the stored
' string into check box states. Most calls are wrapped in Program_Mode("ENTER")/("EXIT"). Volume,
' squelch and quick search send their command without that wrapping.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Splits the comma-separated cc_settings string into the cc_* fields by fixed character
    ''' positions. For the ubc125xlt, ubc126at and ae125h flags the band field is six digits, as in
    ''' "1,1,0,110101,1": mode at position 1, beep at 3, light at 5, band at 7-12 and lockout at 14.
    ''' Other models use a five-digit band, as in "1,1,0,11010,1", which moves lockout to position
    ''' 13.
    ''' </summary>
    Private Sub Close_Call_Settings_Set()

        Dim tmp_mode As String = ""
        Dim tmp_band As String = ""
        Dim tmp_beep As String = ""
        Dim tmp_light As String = ""
        Dim tmp_lockout As String = ""

        tmp_mode = Mid(cc_settings, 1, 1)
        cc_mode = tmp_mode

        tmp_beep = Mid(cc_settings, 3, 1)
        cc_alert_beep = tmp_beep

        tmp_light = Mid(cc_settings, 5, 1)
        cc_alert_light = tmp_light

        If ubc125xlt = True Then
            tmp_band = Mid(cc_settings, 7, 6)
        ElseIf ubc126at = True Then
            tmp_band = Mid(cc_settings, 7, 6)
        ElseIf ae125h = True Then
            tmp_band = Mid(cc_settings, 7, 6)
        Else
            tmp_band = Mid(cc_settings, 7, 5)
        End If
        cc_band = tmp_band

        If ubc125xlt = True Then
            tmp_lockout = Mid(cc_settings, 14, 1)
        ElseIf ubc126at = True Then
            tmp_lockout = Mid(cc_settings, 14, 1)
        ElseIf ae125h = True Then
            tmp_lockout = Mid(cc_settings, 14, 1)
        Else
            tmp_lockout = Mid(cc_settings, 13, 1)
        End If
        cc_lockout = tmp_lockout

        ' The cc_* fields are always updated, but the controls are only refreshed while a load or
        ' sync is running.
        If scanner_load = True Or scanner_sync = True Then

            If tmp_mode = "0" Then
                RadioButtonCCModeOff.Checked = True
            Else
                RadioButtonCCModeOff.Checked = False
            End If
            If tmp_mode = "1" Then
                RadioButtonCCModePRI.Checked = True
            Else
                RadioButtonCCModePRI.Checked = False
            End If
            If tmp_mode = "2" Then
                RadioButtonCCModeDND.Checked = True
            Else
                RadioButtonCCModeDND.Checked = False
            End If
            ' Mode "3" also sets cc_only_mode and disables ButtonCCBank. Any other mode re-enables
            ' the button.
            If tmp_mode = "3" Then
                RadioButtonCCModeOnly.Checked = True
                cc_only_mode = True
                ButtonCCBank.Enabled = False
            Else
                RadioButtonCCModeOnly.Checked = False
                cc_only_mode = False
                ButtonCCBank.Enabled = True
            End If

            If cc_alert_beep = "1" Then
                CheckBoxCCAlertBeep.Checked = True
            Else
                CheckBoxCCAlertBeep.Checked = False
            End If

            If cc_alert_light = "1" Then
                CheckBoxCCAlertLight.Checked = True
            Else
                CheckBoxCCAlertLight.Checked = False
            End If

            ' Each band digit maps to one check box in order: VHF low, air, VHF high 1, VHF high
            ' 2, UHF. A "1" means the band is on.
            If Mid(tmp_band, 1, 1) = "1" Then
                CheckBoxCCBandVHFLow.Checked = True
            Else
                CheckBoxCCBandVHFLow.Checked = False
            End If

            If Mid(tmp_band, 2, 1) = "1" Then
                CheckBoxCCBandAir.Checked = True
            Else
                CheckBoxCCBandAir.Checked = False
            End If

            If Mid(tmp_band, 3, 1) = "1" Then
                CheckBoxCCBandVHFHi1.Checked = True
            Else
                CheckBoxCCBandVHFHi1.Checked = False
            End If

            If Mid(tmp_band, 4, 1) = "1" Then
                CheckBoxCCBandVHFHi2.Checked = True
            Else
                CheckBoxCCBandVHFHi2.Checked = False
            End If

            If Mid(tmp_band, 5, 1) = "1" Then
                CheckBoxCCBandUHF.Checked = True
            Else
                CheckBoxCCBandUHF.Checked = False
            End If

            ' The sixth band digit exists only in the six-digit layout, so the 800 box is left
            ' untouched on other models.
            If ubc125xlt = True Or ubc126at = True Or ae125h = True Then
                If Mid(tmp_band, 6, 1) = "1" Then
                    CheckBoxCCBand800.Checked = True
                Else
                    CheckBoxCCBand800.Checked = False
                End If
            End If

            ' The lockout flag is inverted: "0" checks the box and any other value clears it.
            If cc_lockout = "0" Then
                CheckBoxCCLockout.Checked = True
            Else
                CheckBoxCCLockout.Checked = False
            End If

        End If

    End Sub
    ''' <summary>
    ''' Reads the search close call settings with the bare SCO command. Only a reply that RC_OK
    ''' accepts replaces scc_settings and refreshes the controls. With the port disabled nothing is
    ''' read, and the exit log shows whatever delay and tone were already stored.
    ''' </summary>
    Private Sub Search_Close_Call_Settings_Get()

        WriteLog("=> Search_Close_Call_Settings_Get")

        If port_enabled = True Then

            Dim cmd As String = "SCO"
            Dim rsp As String = ""

            Program_Mode("ENTER")

            '---------------
            cmd = cmd
            rsp = SendCommand(cmd)
            '---------------

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

                ' Mid(rsp, 5) drops the first four characters, the length of the three-letter
                ' command plus a comma, and keeps the rest of the reply.
                scc_settings = Mid(rsp, 5)

                Search_Close_Call_Settings_Load()

            End If

        Else

        End If

        WriteLog("<= Search_Close_Call_Settings_Get(" & scc_delay & "," & scc_tone & ")")

    End Sub
    ''' <summary>
    ''' Sends "SCO," plus the delay and tone string. A rejected reply leaves scc_settings unchanged.
    ''' With the port disabled the value is stored and shown anyway, so offline editing behaves like
    ''' a confirmed write.
    ''' </summary>
    Private Sub Search_Close_Call_Settings_Set(ByVal setting As String)

        WriteLog("=> Search_Close_Call_Settings_Set")

        Dim cmd As String = "SCO"
        Dim rsp As String = ""

        If port_enabled = True Then

            Program_Mode("ENTER")

            '---------------
            cmd = cmd & "," & setting
            rsp = SendCommand(cmd)
            '---------------

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

                scc_settings = setting

                Search_Close_Call_Settings_Load()

            End If

        Else

            scc_settings = setting

            Search_Close_Call_Settings_Load()

        End If

        WriteLog("<= Search_Close_Call_Settings_Set(" & setting & ")")

    End Sub
    ''' <summary>
    ''' Chooses the delay width from the total length, since the tone digit always follows a single
    ''' comma. "100,1" (length 5) gives delay "100" and tone "1". "10,0" (length 4) gives delay "10"
    ''' and tone "0". Any other length is read as a one-digit delay with the tone at position 3, as
    ''' in "5,1".
    ''' </summary>
    Private Sub Search_Close_Call_Settings_Load()

        If Len(scc_settings) = 5 Then
            scc_delay = Mid(scc_settings, 1, 3)
            scc_tone = Mid(scc_settings, 5, 1)
        ElseIf Len(scc_settings) = 4 Then
            scc_delay = Mid(scc_settings, 1, 2)
            scc_tone = Mid(scc_settings, 4, 1)
        Else
            scc_delay = Mid(scc_settings, 1, 1)
            scc_tone = Mid(scc_settings, 3, 1)
        End If

        ' Like the close call controls, the tone box is only updated during a load or sync, while
        ' the delay combo box text is always set.
        If scanner_sync = True Or scanner_load = True Then

            If scc_tone = "1" Then
                CheckBoxCTCSSDCS.Checked = True
            Else
                CheckBoxCTCSSDCS.Checked = False
            End If

        End If

        ComboBoxSCCDelay.Text = scc_delay

    End Sub

    ''' <summary>
    ''' Keeps ten characters after the reply prefix, one per custom search bank, and then redraws
    ''' the CSB check boxes from them.
    ''' </summary>
    Private Sub Custom_Scan_Banks_Get()

        WriteLog("=> Custom_Scan_Banks_Get()")

        If port_enabled = True Then

            Dim cmd As String = "CSG"
            Dim rsp As String = ""

            Program_Mode("ENTER")

            '---------------
            rsp = SendCommand(cmd)
            '---------------

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

                custom_scan_banks = Mid(rsp, 5, 10)

                Search_Banks_Settings_Load("custom")

            End If

        Else

        End If

        WriteLog("<= Custom_Scan_Banks_Get(" & custom_scan_banks & ")")

    End Sub
    ''' <summary>
    ''' Same store-then-display pattern as Scan_Banks_Set: the banks string is kept and shown only
    ''' after an accepted reply, or unconditionally when offline.
    ''' </summary>
    Private Sub Custom_Scan_Banks_Set(ByVal banks As String)

        WriteLog("=> Custom_Scan_Banks_Set()")

        If port_enabled = True Then

            Dim cmd As String = "CSG"
            Dim rsp As String = ""

            Program_Mode("ENTER")

            '---------------

            cmd = cmd & "," & banks
            rsp = SendCommand(cmd)

            '---------------

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

                custom_scan_banks = banks

                Search_Banks_Settings_Load("custom")

            End If

        Else

            custom_scan_banks = banks

            Search_Banks_Settings_Load("custom")

        End If

        WriteLog("<= Custom_Scan_Banks_Set(" & banks & ")")

    End Sub

    ''' <summary>
    ''' Asks for one custom bank's frequency limits with "CSP,&lt;bank&gt;" and passes the reply
    ''' body to Custom_Scan_Banks_Load_Settings. That routine picks out the bank number itself and
    ''' stores the limits under it.
    ''' </summary>
    Private Sub Custom_Scan_Banks_Get_Settings(ByVal bank As Integer)

        WriteLog("=> Custom_Scan_Banks_Get_Settings(" & bank & ")")

        Dim cmd As String = "CSP"
        Dim rsp As String = ""
        Dim section As String = ""

        If port_enabled = True Then

            Program_Mode("ENTER")

            '---------------

            cmd = cmd & "," & bank
            rsp = SendCommand(cmd)

            '---------------

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

                section = Mid(rsp, 5)
                Custom_Scan_Banks_Load_Settings(section)

            End If

        Else

        End If

        WriteLog("<= Custom_Scan_Banks_Get_Settings(" & rsp & ")")

    End Sub
    ''' <summary>
    ''' Builds "CSP,bank,start,end" from the custom_scan_banks_start_freq and
    ''' custom_scan_banks_end_freq arrays, so those entries must be filled for this bank before the
    ''' call. The reply is checked but changes no state.
    ''' </summary>
    Public Sub Custom_Scan_Banks_Set_Settings(bank As Integer)

        WriteLog("=> Custom_Scan_Banks_Set_Settings(" & bank & ")")

        Dim cmd As String = "CSP"
        Dim rsp As String = ""
        Dim s_freq As String = ""
        Dim e_freq As String = ""

        If port_enabled = True Then

            s_freq = custom_scan_banks_start_freq(bank)
            e_freq = custom_scan_banks_end_freq(bank)

            Program_Mode("ENTER")

            '---------------

            cmd = cmd & "," & bank & "," & s_freq & "," & e_freq
            rsp = SendCommand(cmd)

            '---------------

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

            End If

        Else

            s_freq = custom_scan_banks_start_freq(bank)
            e_freq = custom_scan_banks_end_freq(bank)

        End If

        WriteLog("<= Custom_Scan_Banks_Set_Settings(" & rsp & ")")

    End Sub
    ''' <summary>
    ''' Parses "bank,start,end" with fixed eight-character frequencies. A length of 20 means a
    ''' two-digit bank, as in "10,00250000,00300000", putting the frequencies at positions 4 and 13.
    ''' Otherwise the bank is one digit, as in "3,00250000,00300000", and the frequencies start at 3
    ''' and 12.
    ''' </summary>
    Private Sub Custom_Scan_Banks_Load_Settings(ByVal rsp As String)

        Dim bank As Integer = 0
        Dim s_freq As String = ""
        Dim e_freq As String = ""

        If Len(rsp) = 20 Then
            ' The bank substring is converted to Integer implicitly and then used as the array
            ' index for both frequencies.
            bank = Mid(rsp, 1, 2)
            s_freq = Mid(rsp, 4, 8)
            e_freq = Mid(rsp, 13, 8)
        Else
            bank = Mid(rsp, 1, 1)
            s_freq = Mid(rsp, 3, 8)
            e_freq = Mid(rsp, 12, 8)
        End If

        custom_scan_banks_start_freq(bank) = s_freq
        custom_scan_banks_end_freq(bank) = e_freq

    End Sub

    ''' <summary>
    ''' Reads the ten scan bank flags with the bare SCG command and redraws the SB check boxes
    ''' through Search_Banks_Settings_Load("scan").
    ''' </summary>
    Private Sub Scan_Banks_Get()

        WriteLog("=> Scan_Banks_Get()")

        If port_enabled = True Then

            Dim cmd As String = "SCG"
            Dim rsp As String = ""

            Program_Mode("ENTER")

            '---------------
            rsp = SendCommand(cmd)
            '---------------

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

                scan_banks = Mid(rsp, 5, 10)

                Search_Banks_Settings_Load("scan")

            End If

        Else

        End If

        WriteLog("<= Scan_Banks_Get(" & scan_banks & ")")

    End Sub
    ''' <summary>
    ''' The banks argument is sent as given, so it should be the same ten-character flag string that
    ''' Scan_Banks_Get reads back.
    ''' </summary>
    Private Sub Scan_Banks_Set(ByVal banks As String)

        WriteLog("=> Scan_Banks_Set()")

        Dim cmd As String = "SCG"
        Dim rsp As String = ""

        If port_enabled = True Then

            Program_Mode("ENTER")

            '---------------
            cmd = cmd & "," & banks
            rsp = SendCommand(cmd)
            '---------------

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

                scan_banks = banks

                Search_Banks_Settings_Load("scan")

            End If

        Else

            scan_banks = banks

            Search_Banks_Settings_Load("scan")

        End If

        WriteLog("<= Scan_Banks_Set(" & banks & ")")

    End Sub


    ''' <summary>
    ''' Requests one channel with "CIN,&lt;channel&gt;" and hands everything after the prefix to
    ''' Scan_Channel_Settings_Load. The channel actually written is the one named in the reply's
    ''' first field, not the argument.
    ''' </summary>
    Public Sub Scan_Channel_Settings_Get(ByVal channel As Integer)

        WriteLog("=> Scan_Channel_Settings_Get(" & channel & ")")

        Dim cmd As String = "CIN"
        Dim rsp As String = ""

        Dim chan As Integer = 0
        Dim section As String = ""

        If port_enabled = True Then

            Program_Mode("ENTER")

            cmd = cmd & "," & channel
            rsp = SendCommand(cmd)

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

                section = Mid(rsp, 5)

                Scan_Channel_Settings_Load(section)

            End If

        Else

        End If

        WriteLog("<= Scan_Channel_Settings_Get(" & rsp & ")")

    End Sub
    ''' <summary>
    ''' Writes one channel by joining eight scan_banks_* array entries for the given index in the
    ''' fixed field order. That order is number, name, frequency, modulation, tone, delay, lockout,
    ''' priority, which is the same order Scan_Channel_Settings_Load reads back.
    ''' </summary>
    Public Sub Scan_Channel_Settings_Set(ByVal channel As Integer)

        WriteLog("=> Scan_Channel_Settings_Set(" & channel & ")")

        Dim cmd As String = "CIN"
        Dim rsp As String = ""

        If port_enabled = True Then

            Program_Mode("ENTER")

            cmd = cmd & "," & scan_banks_chan(channel) & "," & scan_banks_chan_name(channel) & "," & scan_banks_freq(channel) & "," & scan_banks_mod(channel) & "," & scan_banks_tone(channel) & "," & scan_banks_delay(channel) & "," & scan_banks_lout(channel) & "," & scan_banks_pri(channel)
            Dim t As String = cmd
            rsp = SendCommand(cmd)

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then


            End If

        Else


        End If

        WriteLog("<= Scan_Channel_Settings_Set(" & rsp & ")")

    End Sub
    ''' <summary>
    ''' Walks the section character by character, collecting text until each comma and then handling
    ''' one field. A comma is appended first so the last field is also flushed. Field 1 is the
    ''' channel number and is used as the index for fields 2-8, so it must come first. Fields after
    ''' the eighth are read but discarded.
    ''' </summary>
    Private Sub Scan_Channel_Settings_Load(ByVal section As String)

        Dim s As String = ""
        Dim temp As String = ""
        Dim t As String = ""

        Dim field As Integer = 0
        Dim chan As Integer = 0

        s = section & ","

        For i As Integer = 1 To Len(s)
            temp = Mid(s, i, 1)
            If temp <> "," Then
                t = t & temp
            Else
                field = field + 1
                If field = 1 Then chan = t
                If field = 2 Then
                    ' An empty name is stored as a single space, and longer names are cut to
                    ' max_name_length characters.
                    If t = "" Then t = " "
                    scan_banks_chan_name(chan) = Mid(t, 1, max_name_length)
                End If
                If field = 3 Then scan_banks_freq(chan) = t
                If field = 4 Then scan_banks_mod(chan) = t
                If field = 5 Then scan_banks_tone(chan) = t
                If field = 6 Then scan_banks_delay(chan) = t
                If field = 7 Then scan_banks_lout(chan) = t
                If field = 8 Then scan_banks_pri(chan) = t
                ' The buffer is cleared after every comma, so an empty field between two commas
                ' stores an empty string.
                t = ""
            End If
        Next

    End Sub

    ''' <summary>
    ''' Sends a quick search hold as "QSH" followed by all thirteen arguments joined by commas in
    ''' parameter order. Empty arguments become empty fields. It is never wrapped in program mode,
    ''' and only the reply check follows.
    ''' </summary>
    Public Sub QuickSearchHold(ByVal freq As String, ByVal rsv1 As String, ByVal modu As String, ByVal att As String, ByVal dly As String, ByVal rsv2 As String, ByVal code_search As String, ByVal bsc As String, ByVal rep As String, ByVal rsv3 As String, ByVal agc_analog As String, ByVal agc_digital As String, ByVal p25waiting As String)

        WriteLog("=> QuickSearchHold(" & freq & modu & ")")

        Dim cmd As String = "QSH"
        Dim rsp As String = ""

        ' An empty frequency, an all-zero frequency or an empty modulation returns at once, before
        ' anything is sent or the exit line is logged.
        If freq = "" Or freq = "00000000" Or modu = "" Then Exit Sub

        If port_enabled = True Then

            cmd = cmd & "," & freq & "," & rsv1 & "," & modu & "," & att & "," & dly & "," & rsv2 & "," & code_search & "," & bsc & "," & rep & "," & rsv3 & "," & agc_analog & "," & agc_digital & "," & p25waiting
            rsp = SendCommand(cmd)

            If RC_OK(rsp, cmd) = True Then

            End If

        Else

        End If

        WriteLog("<= QuickSearchHold(" & rsp & ")")

    End Sub

    ''' <summary>
    ''' Sends "DCH,&lt;channel&gt;" inside program mode. The reply is checked, but no local channel
    ''' arrays are cleared here.
    ''' </summary>
    Public Sub Delete_Channel(ByVal channel As Integer)

        WriteLog("=> Delete_Channel(" & channel & ")")

        Dim cmd As String = "DCH"
        Dim rsp As String = ""

        If port_enabled = True Then

            Program_Mode("ENTER")

            cmd = cmd & "," & channel
            rsp = SendCommand(cmd)

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

            End If

        Else

        End If

        WriteLog("<= Delete_Channel(" & rsp & ")")

    End Sub

    ''' <summary>
    ''' The reply body is padded on the right to ten characters with pad_hash, so the string always
    ''' has all ten positions that Search_Banks_Settings_Load reads.
    ''' </summary>
    Private Sub Service_Banks_Get()

        WriteLog("=> Service_Banks_Get()")

        If port_enabled = True Then

            Dim cmd As String = "SSG"
            Dim rsp As String = ""

            Program_Mode("ENTER")

            rsp = SendCommand(cmd)

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

                service_banks = Mid(rsp, 5).PadRight(10, pad_hash)

                Search_Banks_Settings_Load("service")

            End If

        Else

        End If

        WriteLog("<= Service_Banks_Get(" & service_banks & ")")

    End Sub
    ''' <summary>
    ''' Turns a ten-character flag string into check boxes for the scan, custom or service group
    ''' chosen by menu. A "0" at a position checks the box and any other character clears it. For
    ''' example "0111111111" checks only box 1. An unknown menu value changes nothing.
    ''' </summary>
    Private Sub Search_Banks_Settings_Load(ByVal menu As String)

        If menu = "scan" Then

            If Mid(scan_banks, 1, 1) = "0" Then
                CheckBoxSB1.Checked = True
            Else
                CheckBoxSB1.Checked = False
            End If
            If Mid(scan_banks, 2, 1) = "0" Then
                CheckBoxSB2.Checked = True
            Else
                CheckBoxSB2.Checked = False
            End If
            If Mid(scan_banks, 3, 1) = "0" Then
                CheckBoxSB3.Checked = True
            Else
                CheckBoxSB3.Checked = False
            End If
            If Mid(scan_banks, 4, 1) = "0" Then
                CheckBoxSB4.Checked = True
            Else
                CheckBoxSB4.Checked = False
            End If
            If Mid(scan_banks, 5, 1) = "0" Then
                CheckBoxSB5.Checked = True
            Else
                CheckBoxSB5.Checked = False
            End If
            If Mid(scan_banks, 6, 1) = "0" Then
                CheckBoxSB6.Checked = True
            Else
                CheckBoxSB6.Checked = False
            End If
            If Mid(scan_banks, 7, 1) = "0" Then
                CheckBoxSB7.Checked = True
            Else
                CheckBoxSB7.Checked = False
            End If
            If Mid(scan_banks, 8, 1) = "0" Then
                CheckBoxSB8.Checked = True
            Else
                CheckBoxSB8.Checked = False
            End If
            If Mid(scan_banks, 9, 1) = "0" Then
                CheckBoxSB9.Checked = True
            Else
                CheckBoxSB9.Checked = False
            End If
            If Mid(scan_banks, 10, 1) = "0" Then
                CheckBoxSB10.Checked = True
            Else
                CheckBoxSB10.Checked = False
            End If

        End If

        If menu = "custom" Then

            If Mid(custom_scan_banks, 1, 1) = "0" Then
                CheckBoxCSB1.Checked = True
            Else
                CheckBoxCSB1.Checked = False
            End If
            If Mid(custom_scan_banks, 2, 1) = "0" Then
                CheckBoxCSB2.Checked = True
            Else
                CheckBoxCSB2.Checked = False
            End If
            If Mid(custom_scan_banks, 3, 1) = "0" Then
                CheckBoxCSB3.Checked = True
            Else
                CheckBoxCSB3.Checked = False
            End If
            If Mid(custom_scan_banks, 4, 1) = "0" Then
                CheckBoxCSB4.Checked = True
            Else
                CheckBoxCSB4.Checked = False
            End If
            If Mid(custom_scan_banks, 5, 1) = "0" Then
                CheckBoxCSB5.Checked = True
            Else
                CheckBoxCSB5.Checked = False
            End If
            If Mid(custom_scan_banks, 6, 1) = "0" Then
                CheckBoxCSB6.Checked = True
            Else
                CheckBoxCSB6.Checked = False
            End If
            If Mid(custom_scan_banks, 7, 1) = "0" Then
                CheckBoxCSB7.Checked = True
            Else
                CheckBoxCSB7.Checked = False
            End If
            If Mid(custom_scan_banks, 8, 1) = "0" Then
                CheckBoxCSB8.Checked = True
            Else
                CheckBoxCSB8.Checked = False
            End If
            If Mid(custom_scan_banks, 9, 1) = "0" Then
                CheckBoxCSB9.Checked = True
            Else
                CheckBoxCSB9.Checked = False
            End If
            If Mid(custom_scan_banks, 10, 1) = "0" Then
                CheckBoxCSB10.Checked = True
            Else
                CheckBoxCSB10.Checked = False
            End If

        End If

        ' Service boxes 1-7 are set for every model. Boxes 8-10 are set only when bc125at is True,
        ' and boxes 8-9 only when ubc126at is True. Otherwise those boxes keep their previous
        ' state.
        If menu = "service" Then

            If Mid(service_banks, 1, 1) = "0" Then
                CheckBoxSVC1.Checked = True
            Else
                CheckBoxSVC1.Checked = False
            End If
            If Mid(service_banks, 2, 1) = "0" Then
                CheckBoxSVC2.Checked = True
            Else
                CheckBoxSVC2.Checked = False
            End If
            If Mid(service_banks, 3, 1) = "0" Then
                CheckBoxSVC3.Checked = True
            Else
                CheckBoxSVC3.Checked = False
            End If
            If Mid(service_banks, 4, 1) = "0" Then
                CheckBoxSVC4.Checked = True
            Else
                CheckBoxSVC4.Checked = False
            End If
            If Mid(service_banks, 5, 1) = "0" Then
                CheckBoxSVC5.Checked = True
            Else
                CheckBoxSVC5.Checked = False
            End If
            If Mid(service_banks, 6, 1) = "0" Then
                CheckBoxSVC6.Checked = True
            Else
                CheckBoxSVC6.Checked = False
            End If
            If Mid(service_banks, 7, 1) = "0" Then
                CheckBoxSVC7.Checked = True
            Else
                CheckBoxSVC7.Checked = False
            End If
            If bc125at = True Then
                If Mid(service_banks, 8, 1) = "0" Then
                    CheckBoxSVC8.Checked = True
                Else
                    CheckBoxSVC8.Checked = False
                End If
                If Mid(service_banks, 9, 1) = "0" Then
                    CheckBoxSVC9.Checked = True
                Else
                    CheckBoxSVC9.Checked = False
                End If
                If Mid(service_banks, 10, 1) = "0" Then
                    CheckBoxSVC10.Checked = True
                Else
                    CheckBoxSVC10.Checked = False
                End If
            End If
            If ubc126at = True Then
                If Mid(service_banks, 8, 1) = "0" Then
                    CheckBoxSVC8.Checked = True
                Else
                    CheckBoxSVC8.Checked = False
                End If
                If Mid(service_banks, 9, 1) = "0" Then
                    CheckBoxSVC9.Checked = True
                Else
                    CheckBoxSVC9.Checked = False
                End If
            End If

        End If

    End Sub
    ''' <summary>
    ''' Sends "SSG," plus the flag string inside program mode. The string is stored and displayed
    ''' only after an accepted reply, or right away when the port is disabled.
    ''' </summary>
    Private Sub Service_Banks_Set(ByVal banks As String)

        WriteLog("=> Service_Banks_Set()")

        Dim cmd As String = "SSG"
        Dim rsp As String = ""

        If port_enabled = True Then

            Program_Mode("ENTER")

            cmd = cmd & "," & banks
            rsp = SendCommand(cmd)

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

                service_banks = banks

                Search_Banks_Settings_Load("service")

            End If

        Else

            service_banks = banks

            Search_Banks_Settings_Load("service")

        End If

        WriteLog("<= Service_Banks_Set(" & banks & ")")

    End Sub


    ''' <summary>
    ''' Sends CLR with the wait form shown and the main form disabled, so the user cannot send other
    ''' commands while it runs. An accepted reply triggers SyncScanner, which refreshes the form
    ''' from the cleared scanner.
    ''' </summary>
    Private Sub Reset_Scanner()

        WriteLog("=> Reset_Scanner()")

        If port_enabled = True Then

            Dim cmd As String = "CLR"
            Dim rsp As String = ""

            FormWaitReset.Show()
            Me.Enabled = False

            Program_Mode("ENTER")

            '---------------
            SerialPort1.ReadTimeout = port_reset_cmd_timeout
            rsp = SendCommand(cmd)
            SerialPort1.ReadTimeout = port_timeout
            '---------------

            Program_Mode("EXIT")

            FormWaitReset.Close()
            Me.Enabled = True

            If RC_OK(rsp, cmd) = True Then

                SyncScanner()

            End If

        Else

        End If

        WriteLog("<= Reset_Scanner("")")

    End Sub


    ''' <summary>
    ''' Takes the two characters after the reply prefix as the volume and shows them in both the
    ''' text box and the track bar. Unlike Contrast_Get, no program mode is entered.
    ''' </summary>
    Private Sub Volume_Get()

        WriteLog("=> Volume_Get()")

        If port_enabled = True Then

            Dim cmd As String = "VOL"
            Dim rsp As String = ""

            rsp = SendCommand(cmd)

            If RC_OK(rsp, cmd) = True Then

                volume = Mid(rsp, 5, 2)
                TextBoxVolume.Text = volume
                ' Assigning the string to TrackBar.Value converts it implicitly. A number outside
                ' the track bar's Minimum to Maximum range throws ArgumentOutOfRangeException.
                TrackBarVolume.Value = volume

            End If

        Else

        End If

        WriteLog("<= Volume_Get(" & volume & ")")

    End Sub
    ''' <summary>
    ''' The new volume is recorded and shown only after an accepted reply when the port is enabled,
    ''' and always when it is disabled. Both paths push the same string into the text box and track
    ''' bar.
    ''' </summary>
    Private Sub Volume_Set(ByVal vol As String)

        WriteLog("=> Volume_Set(" & vol & ")")

        If port_enabled = True Then

            Dim cmd As String = "VOL"
            Dim rsp As String = ""

            cmd = cmd & "," & vol
            rsp = SendCommand(cmd)

            If RC_OK(rsp, cmd) = True Then

                volume = vol
                TextBoxVolume.Text = vol
                TrackBarVolume.Value = vol

            End If

        Else

            volume = vol
            TextBoxVolume.Text = vol
            TrackBarVolume.Value = vol

        End If

        WriteLog("<= Volume_Set(" & vol & ")")

    End Sub

    ''' <summary>
    ''' Same pattern as Volume_Get with the SQL command: two characters after the prefix, shown in
    ''' both controls, with no program mode.
    ''' </summary>
    Private Sub Squelch_Get()

        WriteLog("=> Squelch_Get()")

        If port_enabled = True Then

            Dim cmd As String = "SQL"
            Dim rsp As String = ""

            rsp = SendCommand(cmd)

            If RC_OK(rsp, cmd) = True Then

                squelch = Mid(rsp, 5, 2)
                TextBoxSquelch.Text = squelch
                TrackBarSquelch.Value = squelch

            End If

        Else

        End If

        WriteLog("<= Squelch_Get(" & squelch & ")")

    End Sub
    ''' <summary>
    ''' Same store-and-display rules as Volume_Set. The string must convert to a number inside the
    ''' squelch track bar's range.
    ''' </summary>
    Private Sub Squelch_Set(ByVal Sql As String)

        WriteLog("=> Squelch_Set(" & Sql & ")")

        Dim cmd As String = "SQL"
        Dim rsp As String = ""

        If port_enabled = True Then

            cmd = cmd & "," & Sql
            rsp = SendCommand(cmd)

            If RC_OK(rsp, cmd) = True Then

                squelch = Sql
                TextBoxSquelch.Text = Sql
                TrackBarSquelch.Value = Sql

            End If

        Else

            squelch = Sql
            TextBoxSquelch.Text = Sql
            TrackBarSquelch.Value = Sql

        End If

        WriteLog("<= Squelch_Set(" & Sql & ")")

    End Sub


    ''' <summary>
    ''' Contrast is read inside program mode, unlike volume and squelch. It is then parsed the same
    ''' way: two characters after the prefix go into the stored value and both controls.
    ''' </summary>
    Private Sub Contrast_Get()

        WriteLog("=> Contrast_Get()")

        If port_enabled = True Then

            Dim cmd As String = "CNT"
            Dim rsp As String = ""

            Program_Mode("ENTER")

            '------------------
            rsp = SendCommand(cmd)
            '------------------

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

                contrast = Mid(rsp, 5, 2)
                TextBoxContrast.Text = contrast
                TrackBarContrast.Value = contrast

            End If

        Else

        End If

        WriteLog("<= Contrast_Get(" & contrast & ")")

    End Sub
    ''' <summary>
    ''' The command text is built before program mode is entered. As with the other setters, local
    ''' state and controls change only after an accepted reply, or unconditionally when offline.
    ''' </summary>
    Private Sub Contrast_Set(ByVal cn As String)

        WriteLog("=> Contrast_Set(" & cn & ")")

        Dim cmd As String = "CNT"
        Dim rsp As String = ""

        If port_enabled = True Then

            cmd = cmd & "," & cn

            Program_Mode("ENTER")

            '------------------
            rsp = SendCommand(cmd)
            '------------------

            Program_Mode("EXIT")

            If RC_OK(rsp, cmd) = True Then

                contrast = cn
                TextBoxContrast.Text = cn
                TrackBarContrast.Value = cn

            End If

        Else

            contrast = cn
            TextBoxContrast.Text = cn
            TrackBarContrast.Value = cn

        End If

        WriteLog("<= Contrast_Set(" & cn & ")")

    End Sub


End Class
