''' <summary>
''' The scanner controls on the main window: each change reaches the scanner's stand-in (its
''' scanner.log) and the value read back from it is shown; and the mapping rules they rest on.
''' </summary>
Public Class ControlsTests

    Private Shared Function ScannerLog(Optional ByVal folder As String = ".") As String
        Using reader As New StreamReader(New FileStream(Path.Combine(folder, "scanner.log"), FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            Return reader.ReadToEnd()
        End Using
    End Function

    ''' <summary>Runs the action on the program's thread; hands back what the stand-in logged meanwhile.</summary>
    Private Shared Function Sent(ByVal action As Action) As String
        ' The log's length before the action marks where new text starts, so Substring(mark)
        ' returns only what was appended during it; if the log were shorter afterwards, Substring
        ' would throw ArgumentOutOfRangeException.
        Dim mark As Integer = ScannerLog().Length
        Ui.Run(action)
        Return ScannerLog().Substring(mark)
    End Function

    ''' <summary>
    ''' Splits on line feeds only and counts whole lines equal to the given text; for example "&gt;
    ''' KEY,L,P\n&lt; KEY,OK\n&gt; KEY,L,P\n" holds "&gt; KEY,L,P" twice, while a line with extra
    ''' text or a trailing carriage return is not counted.
    ''' </summary>
    Private Shared Function Count(ByVal log As String, ByVal line As String) As Integer
        Return log.Split(ChrW(10)).Count(Function(l) l = line)
    End Function

    ''' <summary>Calls a form's own (private) member, chosen by name and argument count.</summary>
    Private Shared Function Handler(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        ' First throws InvalidOperationException when no method has that name and argument count,
        ' and when several do, it takes the first one GetMethods returns; a Sub gives back
        ' Nothing, and an exception inside the member arrives wrapped in a
        ' TargetInvocationException.
        Return target.GetType().GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public) _
            .First(Function(m) m.Name = name AndAlso m.GetParameters().Length = args.Length).Invoke(target, args)
    End Function

    ''' <summary>Changes controls as a scanner read does, so no handler sends anything.</summary>
    Private Shared Sub Quietly(ByVal action As Action)
        ' The action's changes all happen while scanner_load is True, and the flag is cleared once
        ' the action returns.
        Main.scanner_load = True
        action()
        Main.scanner_load = False
    End Sub

    ''' <summary>
    ''' Clicks the read button on the program's thread; the tests blank or change controls quietly
    ''' first, so any value asserted afterwards must have come back from the scanner.
    ''' </summary>
    Private Shared Sub ReadScanner()
        Ui.Run(Sub() Main.ButtonReadScanner.PerformClick())
    End Sub

    <Fact>
    Public Sub GeneralControlsReachScannerAndReadBack()
        ' Volume is only given a new Value, while squelch, contrast, backlight and battery also
        ' get their Scroll handler called by name; all five commands are still expected in the
        ' log.
        Running()
        Dim log As String = Sent(Sub()
                                     Main.TrackBarVolume.Value = 9
                                     Main.TrackBarSquelch.Value = 4
                                     Handler(Main, "TrackBarSquelch_Scroll", Main.TrackBarSquelch, EventArgs.Empty)
                                     Main.TrackBarContrast.Value = 11
                                     Handler(Main, "TrackBarContrast_Scroll", Main.TrackBarContrast, EventArgs.Empty)
                                     Main.TrackBarBacklight.Value = 3
                                     Handler(Main, "TrackBarBacklight_Scroll", Main.TrackBarBacklight, EventArgs.Empty)
                                     Main.TrackBarBattery.Value = 9
                                     Handler(Main, "TrackBarBattery_Scroll", Main.TrackBarBattery, EventArgs.Empty)
                                     ' Beep on and lock off are set without sending, so the two
                                     ' changes that follow are real changes, and together they are
                                     ' expected to send "KBP,99,1".
                                     Quietly(Sub()
                                                 Main.CheckBoxKeyBeep.Checked = True
                                                 Main.CheckBoxKeyLock.Checked = False
                                             End Sub)
                                     Main.CheckBoxKeyBeep.Checked = False
                                     Main.CheckBoxKeyLock.Checked = True
                                     Main.ButtonMute.PerformClick()
                                     Assert.Equal("Off", Main.ButtonMute.Text)
                                     Main.ButtonMute.PerformClick()
                                     Main.ButtonSquelchOnOff.PerformClick()
                                     Assert.Equal("Off", Main.ButtonSquelchOnOff.Text)
                                     Main.ButtonSquelchOnOff.PerformClick()
                                 End Sub)
        ' Each command must be followed at once by its reply, which is the command's first three
        ' letters and ",OK"; for example "KBP,99,1" needs "> KBP,99,1\n< KBP,OK".
        For Each command As String In {"VOL,9", "SQL,4", "CNT,11", "BLT,3", "BSV,9", "KBP,99,1", "VOL,0", "SQL,0"}
            Assert.Contains("> " & command & vbLf & "< " & command.Substring(0, 3) & ",OK", log)
        Next
        ' SQL,0 answered and then SQL,4 straight after shows that the second squelch click sends
        ' the squelch from before, 4, and not a fixed value.
        Assert.Contains("> SQL,0" & vbLf & "< SQL,OK" & vbLf & "> SQL,4", log)

        ' Blanks the five boxes and quietly clears key lock, so the read below has to fill them
        ' all from the scanner.
        Ui.Run(Sub()
                   For Each box As TextBox In {Main.TextBoxVolume, Main.TextBoxSquelch, Main.TextBoxContrast, Main.TextBoxBacklight, Main.TextBoxBattery}
                       box.Text = ""
                   Next
                   Quietly(Sub() Main.CheckBoxKeyLock.Checked = False)
               End Sub)
        ReadScanner()
        Ui.Run(Sub()
                   Assert.Equal("9", Main.TextBoxVolume.Text)
                   Assert.Equal("4", Main.TextBoxSquelch.Text)
                   Assert.Equal("11", Main.TextBoxContrast.Text)
                   ' Backlight 3 comes back as "Key + SQL" and battery 9 as "9 >1500mAh": the
                   ' boxes show labels mapped from the numbers, not the numbers themselves.
                   Assert.Equal("Key + SQL", Main.TextBoxBacklight.Text)
                   Assert.Equal("9 >1500mAh", Main.TextBoxBattery.Text)
                   ' Key beep stays off as sent, and key lock is checked again although it was
                   ' cleared quietly, so both come from the scanner's reply.
                   Assert.False(Main.CheckBoxKeyBeep.Checked)
                   Assert.True(Main.CheckBoxKeyLock.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub BatteryMeterAndHoverShowTheVoltageOnItsScale()
        Running()
        Dim log As String = Sent(Sub()
                                     ' Cleared first, so the text asserted below can only have
                                     ' come from the meter tick.
                                     Main.TextBoxBatV.Text = ""
                                     ' One timer tick sends BAV, and the hover then opens the
                                     ' battery dialog for the same reading.
                                     Handler(Main, "TimerBatMeter_Tick", Main.TimerBatMeter, EventArgs.Empty)
                                     Handler(Main, "TextBoxBatV_MouseHover", Main.TextBoxBatV, EventArgs.Empty)
                                 End Sub)
        Assert.Contains("> BAV" & vbLf & "< BAV,514", log)
        Ui.Run(Sub()
                   ' The raw reply 514 is shown as "2.59V" in the box, and the dialog puts the bar
                   ' at 260 on a scale labelled 2.0V to 3.0V.
                   Assert.Equal("2.59V", Main.TextBoxBatV.Text)
                   With My.MyProject.Forms.DialogBattery
                       Assert.True(.Visible)
                       Assert.Equal("2.0V", .LabelLowBatV.Text)
                       Assert.Equal("3.0V", .LabelHighBatV.Text)
                       Assert.Equal(260, .ProgressBarBattery.Value)
                       Assert.Equal("|", .LabelCharged.Text)
                   End With
                   ' Leaving the box clears bat_meter_open, so the next hover opens the dialog
                   ' again.
                   Handler(Main, "TextBoxBatV_MouseLeave", Main.TextBoxBatV, EventArgs.Empty)
                   Assert.False(Main.bat_meter_open)
               End Sub)
    End Sub

    <Fact>
    Public Sub PriorityWeatherAndBandPlanReachScannerAndReadBack()
        Running()
        Dim log As String = Sent(Sub()
                                     ' Priority off and weather alert off are set without sending,
                                     ' so both changes below count as real changes.
                                     Quietly(Sub()
                                                 Main.RadioButtonPriOff.Checked = True
                                                 Main.CheckBoxWeatherAlert.Checked = False
                                             End Sub)
                                     ' Choosing the plus priority button is expected to send
                                     ' PRI,2.
                                     Main.RadioButtonPriPlus.Checked = True
                                     ' Weather alert is a BC125AT setting.
                                     Main.bc125at = True
                                     Main.CheckBoxWeatherAlert.Checked = True
                                     ' Quietly unchecking the box and then reading the weather
                                     ' settings must check it again from the scanner's answer, as
                                     ' asserted after the flag is reset.
                                     Quietly(Sub()
                                                 Main.CheckBoxWeatherAlert.Checked = False
                                                 Handler(Main, "Weather_Settings_Get")
                                             End Sub)
                                     Main.bc125at = False
                                     Assert.True(Main.CheckBoxWeatherAlert.Checked)
                                     ' Priority off and band plan 2 are set only on screen, so the
                                     ' read below has to restore priority plus and band plan 1
                                     ' from the scanner.
                                     Quietly(Sub()
                                                 Main.RadioButtonPriOff.Checked = True
                                                 Main.RadioButtonBP2.Checked = True
                                             End Sub)
                                 End Sub)
        Assert.Contains("> PRI,2" & vbLf & "< PRI,OK", log)
        Assert.Contains("> WXS,1" & vbLf & "< WXS,OK", log)
        ReadScanner()
        Ui.Run(Sub()
                   Assert.True(Main.RadioButtonPriPlus.Checked)
                   Assert.True(Main.RadioButtonBP1.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseCallControlsReachScannerAndReadBack()
        Running()
        Dim log As String = Sent(Sub()
                                     ' The starting state is set without sending: mode off, alert
                                     ' beep on, air band on, lockout and CTCSS/DCS off.
                                     Quietly(Sub()
                                                 Main.RadioButtonCCModeOff.Checked = True
                                                 Main.CheckBoxCCAlertBeep.Checked = True
                                                 Main.CheckBoxCCBandAir.Checked = True
                                                 Main.CheckBoxCCLockout.Checked = False
                                                 Main.CheckBoxCTCSSDCS.Checked = False
                                             End Sub)
                                     ' Each of these changes is expected to send, so the log holds
                                     ' several CLC commands and one SCO command.
                                     Main.RadioButtonCCModeDND.Checked = True
                                     Main.CheckBoxCCAlertBeep.Checked = False
                                     Main.CheckBoxCCBandAir.Checked = False
                                     Main.CheckBoxCCLockout.Checked = True
                                     Main.ComboBoxSCCDelay.SelectedItem = "4"
                                     Main.CheckBoxCTCSSDCS.Checked = True
                                 End Sub)
        ' The pattern is not anchored and each dot matches any character, so any single CLC line
        ' with mode 2, second field 0, 0 as the second band digit and last field 0, followed by
        ' its OK reply, satisfies it.
        Assert.Matches("> CLC,2,0,.,.0....,0\n< CLC,OK", log)
        ' Delay 4 and the checked CTCSS/DCS box go out together as SCO,4,1.
        Assert.Contains("> SCO,4,1" & vbLf & "< SCO,OK", log)

        ' Puts the controls back to the starting state and blanks the delay without sending, so
        ' every value asserted after the read comes from the scanner.
        Ui.Run(Sub()
                   Quietly(Sub()
                               Main.RadioButtonCCModeOff.Checked = True
                               Main.CheckBoxCCAlertBeep.Checked = True
                               Main.CheckBoxCCBandAir.Checked = True
                               Main.CheckBoxCCLockout.Checked = False
                               Main.CheckBoxCTCSSDCS.Checked = False
                               Main.ComboBoxSCCDelay.Text = ""
                           End Sub)
               End Sub)
        ReadScanner()
        Ui.Run(Sub()
                   Assert.True(Main.RadioButtonCCModeDND.Checked)
                   Assert.False(Main.CheckBoxCCAlertBeep.Checked)
                   Assert.False(Main.CheckBoxCCBandAir.Checked)
                   Assert.True(Main.CheckBoxCCLockout.Checked)
                   Assert.True(Main.CheckBoxCTCSSDCS.Checked)
                   Assert.Equal("4", Main.ComboBoxSCCDelay.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseCallFieldChangeRebuildsTheOthersFromTheLastSettings()
        Running()
        Dim log As String = Sent(Sub()
                                     ' A full list goes out as it is and becomes the cached settings.
                                     Handler(Main, "Close_Call_Settings_Set", "1,0,1,101010,1")
                                     ' A "NAME:value" argument replaces one field of the cached
                                     ' list; LAMP is the third field, so 1,0,1,101010,1 becomes
                                     ' 1,0,0,101010,1.
                                     Handler(Main, "Close_Call_Settings_Set", "LAMP:0")
                                     ' MODE, the first field, set to 3 turns on cc_only_mode, and
                                     ' the mode stays in effect through the next change to another
                                     ' field.
                                     Handler(Main, "Close_Call_Settings_Set", "MODE:3")
                                     Assert.True(Main.cc_only_mode)
                                     ' BEEP is the second field; with mode 3 kept, the bank button
                                     ' remains disabled.
                                     Handler(Main, "Close_Call_Settings_Set", "BEEP:1")
                                     Assert.True(Main.cc_only_mode)
                                     Assert.False(Main.ButtonCCBank.Enabled)
                                     ' BAND replaces the whole six-digit band string, the fourth
                                     ' field.
                                     Handler(Main, "Close_Call_Settings_Set", "BAND:111000")
                                     ' Mode 0 clears cc_only_mode and enables the bank button
                                     ' again.
                                     Handler(Main, "Close_Call_Settings_Set", "MODE:0")
                                     Assert.False(Main.cc_only_mode)
                                     Assert.True(Main.ButtonCCBank.Enabled)
                                     ' LOCK is the last field, giving 0,1,0,111000,0.
                                     Handler(Main, "Close_Call_Settings_Set", "LOCK:0")
                                 End Sub)
        ' Only command lines are kept; the replies and any other traffic are dropped.
        Dim commands As String() = log.Split(ChrW(10)).Where(Function(l) l.StartsWith("> CLC,")).ToArray()
        ' Each entry differs from the one before in only the field that was set, which shows that
        ' every set, full or partial, becomes the cached list the next one builds on.
        Assert.Equal({"> CLC,1,0,1,101010,1", "> CLC,1,0,0,101010,1", "> CLC,3,0,0,101010,1", "> CLC,3,1,0,101010,1",
                      "> CLC,3,1,0,111000,1", "> CLC,0,1,0,111000,1", "> CLC,0,1,0,111000,0"}, commands)
    End Sub

    <Fact>
    Public Sub BankBoxesSendTheirBankStringsAndReadBack()
        Running()
        Dim log As String = Sent(Sub()
                                     ' All-zero strings leave every box checked, so each uncheck
                                     ' below turns exactly one character to "1".
                                     Handler(Main, "Scan_Banks_Set", "0000000000")
                                     Handler(Main, "Custom_Scan_Banks_Set", "0000000000")
                                     Handler(Main, "Service_Banks_Set", "0000000")
                                     Handler(Main, "Service_Banks_Get")
                                     ' Checked is "0"; an unchecked box sends its bank as "1".
                                     Main.CheckBoxSB3.Checked = False
                                     Main.CheckBoxCSB10.Checked = False
                                     Main.CheckBoxSVC2.Checked = False
                                     ' Checking the three boxes again sends nothing, so after the
                                     ' read they must come back unchecked from the scanner.
                                     Quietly(Sub()
                                                 Main.CheckBoxSB3.Checked = True
                                                 Main.CheckBoxCSB10.Checked = True
                                                 Main.CheckBoxSVC2.Checked = True
                                             End Sub)
                                 End Sub)
        Assert.Contains("> SCG,0010000000" & vbLf & "< SCG,OK", log)
        Assert.Contains("> CSG,0000000001" & vbLf & "< CSG,OK", log)
        ' The 7 service banks of this model are padded to 10 with "#".
        Assert.Contains("> SSG,0100000###" & vbLf & "< SSG,OK", log)
        ReadScanner()
        Ui.Run(Sub()
                   ' The padded ten-character string is kept as it was read, "#" characters
                   ' included.
                   Assert.Equal("0100000###", Main.service_banks)
                   Assert.False(Main.CheckBoxSB3.Checked)
                   Assert.True(Main.CheckBoxSB4.Checked)
                   Assert.False(Main.CheckBoxCSB10.Checked)
                   Assert.False(Main.CheckBoxSVC2.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub ScanKeysHoldStepAndBankKeysReachScannerAndDisplayFollows()
        Running()
        Dim log As String = Sent(Sub()
                                     ' The three scan buttons together are expected to send R, F
                                     ' and R in that order; S, 4 and H must also appear somewhere
                                     ' in the log.
                                     Main.ButtonScanCustom.PerformClick()
                                     Main.ButtonScanServices.PerformClick()
                                     Main.ButtonScanBanks.PerformClick()
                                     ' All banks are on, so dropping bank 4 below changes one
                                     ' known place.
                                     Handler(Main, "Scan_Banks_Set", "0000000000")
                                     ' A bank key turns its bank off for the running scan, and on again.
                                     Main.ButtonDropBank4.PerformClick()
                                     Assert.Equal("0001000000", Main.scan_banks)
                                     Assert.False(Main.CheckBoxSB4.Checked)
                                     Main.ButtonHold.PerformClick()
                                 End Sub)
        Assert.Contains("> KEY,R,P" & vbLf & "< KEY,OK" & vbLf & "> KEY,F,P" & vbLf & "< KEY,OK" & vbLf & "> KEY,R,P", log)
        Assert.Contains("> KEY,S,P", log)
        Assert.Contains("> KEY,4,P", log)
        Assert.Contains("> KEY,H,P", log)
        Assert.True(Ui.WaitFor(Function() Main.hold_active AndAlso Main.TextBoxDispLine3.Text.StartsWith("CH")))
        ' The held channel line is kept so the step keys can be checked against it.
        Dim held As String = Ui.Run(Function() Main.TextBoxDispLine3.Text)

        ' Stepping up must show a different channel, and stepping down must return to exactly the
        ' held one.
        log = Sent(Sub() Main.ButtonStepUp.PerformClick())
        Assert.Contains("> KEY,>,P", log)
        Assert.True(Ui.WaitFor(Function() Main.TextBoxDispLine3.Text.StartsWith("CH") AndAlso Main.TextBoxDispLine3.Text <> held))
        Ui.Run(Sub() Main.ButtonStepDown.PerformClick())
        Assert.True(Ui.WaitFor(Function() Main.TextBoxDispLine3.Text = held))
        ' < and > leave the hold and scan on.
        log = Sent(Sub() Main.ButtonScanUp.PerformClick())
        ' H and then > must be adjacent in the log, so the hold is left before the scan direction
        ' is sent.
        Assert.Contains("> KEY,H,P" & vbLf & "< KEY,OK" & vbLf & "> KEY,>,P", log)
        Assert.True(Ui.WaitFor(Function() Not Main.hold_active AndAlso Main.TextBoxDispLine2.Text.StartsWith("Scan")))

        ' After a read, bank 4 is still off; one more drop-bank click turns it back on, restoring
        ' the all-on state.
        ReadScanner()
        Ui.Run(Sub()
                   Assert.False(Main.CheckBoxSB4.Checked)
                   Main.ButtonDropBank4.PerformClick()
                   Assert.True(Main.CheckBoxSB4.Checked)
               End Sub)
    End Sub

    <Fact>
    Public Sub Bc125atServiceScanShowsItsBanks8And9On()
        Running()
        Ui.Run(Sub()
                   ' The model flags are switched to the BC125AT for this test only; the Finally
                   ' block always switches them back.
                   Main.ubc125xlt = False
                   Main.bc125at = True
                   Try
                       ' Service banks 8 and 9 are checked without sending, and the service scan
                       ' must then show their drop buttons in light green.
                       Quietly(Sub()
                                   Main.CheckBoxSVC8.Checked = True
                                   Main.CheckBoxSVC9.Checked = True
                               End Sub)
                       Main.ButtonScanServices.PerformClick()
                       Assert.Equal(Color.LightGreen, Main.ButtonDropBank8.BackColor)
                       Assert.Equal(Color.LightGreen, Main.ButtonDropBank9.BackColor)
                   Finally
                       ' Restores the model flags, unchecks 8 and 9 quietly and goes back to bank
                       ' scanning so later tests see the usual state.
                       Main.bc125at = False
                       Main.ubc125xlt = True
                       Quietly(Sub()
                                   Main.CheckBoxSVC8.Checked = False
                                   Main.CheckBoxSVC9.Checked = False
                               End Sub)
                       Main.ButtonScanBanks.PerformClick()
                   End Try
               End Sub)
    End Sub

    <Fact>
    Public Sub LockoutKeysPressLOnceForTemporaryAndFollowTheHeldChannel()
        Running()
        Ui.Run(Sub()
                   Main.ButtonScanBanks.PerformClick()
                   Main.ButtonHold.PerformClick()
               End Sub)
        ' The lockout keys act on the held channel, so the test waits until a channel is shown.
        Assert.True(Ui.WaitFor(Function() Main.hold_active AndAlso Main.TextBoxDispLine3.Text.StartsWith("CH")))
        ' L/O unlocks a locked channel with one L; an unlocked one takes two (TL/O, then L/O).
        For Each lockedBefore As Boolean In {True, False}
            ' Only the case matching the current flag runs: starting locked, the first pass
            ' unlocks and then the second pass runs too and locks; starting unlocked, only the
            ' second pass runs.
            If Ui.Run(Function() Main.lo_flag) <> lockedBefore Then Continue For
            Dim log As String = Sent(Sub() Main.ButtonLO.PerformClick())
            ' Locked takes one L press and unlocked takes two, so the count is checked on just
            ' this click's log.
            Assert.Equal(If(lockedBefore, 1, 2), Count(log, "> KEY,L,P"))
            Assert.True(Ui.WaitFor(Function() Main.lo_flag = Not lockedBefore))
        Next
        ' Unlocks the channel if the loop left it locked, so the temporary-lockout check starts
        ' from a clear channel.
        If Ui.Run(Function() Main.lo_flag) Then Ui.Run(Sub() Main.ButtonLO.PerformClick())
        Assert.True(Ui.WaitFor(Function() Not Main.lo_flag AndAlso Not Main.tlo_flag))

        ' A left click is a mouse down and a click: one L.
        Dim pressed As String = Sent(Sub()
                                         ' A left mouse down followed by a click is one real
                                         ' press, and only one L may be sent for it.
                                         Handler(Main, "ButtonTLO_MouseDown", Main.ButtonTLO, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                                         Main.ButtonTLO.PerformClick()
                                     End Sub)
        Assert.Equal(1, Count(pressed, "> KEY,L,P"))
        Assert.True(Ui.WaitFor(Function() Main.tlo_flag AndAlso Main.TextBoxDispLine1.Text.Contains("TL/O")))
        ' Leaves the hold that this test started.
        Ui.Run(Sub() Main.ButtonHold.PerformClick())
    End Sub

    <Fact>
    Public Sub DisplayClickTunesByDirectEntryThenModAndStoreAct()
        Running()
        Dim log As String = Sent(Sub()
                                     ' Clicking the frequency line opens the direct-entry form,
                                     ' whose Enter button sends the tune command.
                                     Handler(Main, "TextBoxDispLine6_MouseClick", Main.TextBoxDispLine6, EventArgs.Empty)
                                     With My.MyProject.Forms.FormDirectFreqInput
                                         .TextBoxFreqInput.Text = "146.52"
                                         .ButtonFreqEnter.PerformClick()
                                     End With
                                 End Sub)
        ' The text 146.52 is sent as the eight-digit field 01465200, the frequency in units of 100
        ' Hz with one leading zero, with every other QSH field left as "-".
        Assert.Contains("> QSH,01465200,-,-,-,-,-,-,-,-,-,-,-,-" & vbLf & "< QSH,OK", log)
        ' The display shows four decimals, and Store is enabled only once the frequency is known.
        Assert.True(Ui.WaitFor(Function() Main.TextBoxDispLine3.Text.Contains("146.5200") AndAlso Main.current_frequency = "01465200" AndAlso Main.ButtonStore.Enabled))

        ' MOD swaps the band's AM/FM, and again back.
        Dim modulation As String = Ui.Run(Function() Main.current_modulation)
        log = Sent(Sub() Main.ButtonAMFM.PerformClick())
        ' MOD goes out as F followed by 9, with the F answered before the 9 is sent.
        Assert.Contains("> KEY,F,P" & vbLf & "< KEY,OK" & vbLf & "> KEY,9,P", log)
        Assert.True(Ui.WaitFor(Function() Main.current_modulation = If(modulation = "AM", "FM", "AM")))
        Ui.Run(Sub() Main.ButtonAMFM.PerformClick())
        Assert.True(Ui.WaitFor(Function() Main.current_modulation = modulation))

        ' STOR warns when channel 5 already holds the frequency; Cancel stores nothing.
        Ui.Run(Sub()
                   ' Channel 5 is made to hold the current frequency and modulation, so Store has
                   ' a duplicate to warn about.
                   Main.scan_banks_freq(5) = Main.current_frequency
                   Main.scan_banks_mod(5) = Main.current_modulation
               End Sub)
        Try
            Ui.Answer = "Cancel"
            ' Counting the dialogs first lets Skip take only those shown from here on, and Single
            ' fails unless exactly one appeared.
            Dim dialogs As Integer = Ui.Dialogs.Count
            Ui.Run(Sub() Main.ButtonStore.PerformClick())
            ' The channel is written with three digits, so channel 5 appears as "005".
            Assert.Contains("146.5200 " & modulation & " is already stored in channel 005", Ui.Dialogs.Skip(dialogs).Single())
            Assert.False(Ui.Run(Function() Main.store_pending))
            Ui.Answer = "OK"
            ' With OK, the first click starts a pending store and opens the channel list, and a
            ' second click cancels it.
            Ui.Run(Sub()
                       Main.ButtonStore.PerformClick()
                       Assert.True(Main.store_pending)
                       Assert.True(My.MyProject.Forms.FormScanChannels.Visible)
                       Main.ButtonStore.PerformClick()
                       Assert.False(Main.store_pending)
                   End Sub)
        Finally
            ' Restores the answer, empties channel 5 and closes every form the test opened,
            ' whether it passed or failed.
            Ui.Answer = "OK"
            Ui.Run(Sub()
                       Main.scan_banks_freq(5) = "00000000"
                       Main.scan_banks_mod(5) = "AUTO"
                       My.MyProject.Forms.FormStoreInformation.Close()
                       My.MyProject.Forms.FormScanChannels.Close()
                       My.MyProject.Forms.FormDirectFreqInput.Close()
                   End Sub)
        End Try
    End Sub

    <Fact>
    Public Sub BearcatLabelOpensBigAndRibbonDisplaysAndRssiBarItsAdjust()
        Running()
        Dim log As String = Sent(Sub()
                                     Main.ButtonScanBanks.PerformClick()
                                     ' A left click on the label opens the big display and a right
                                     ' click opens the ribbon display.
                                     Handler(Main, "GroupBoxDisplay_MouseClick", Main.LabelBearcat, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
                                     Handler(Main, "GroupBoxDisplay_MouseClick", Main.LabelBearcat, New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                                     With My.MyProject.Forms.FormRibbonDisplay
                                         .TrackBarVolume.Value = 5
                                         ' The ribbon's volume slider sends VOL,5, and the main
                                         ' window's volume box then shows 5.
                                         Handler(My.MyProject.Forms.FormRibbonDisplay, "TrackBarVolume_Scroll", .TrackBarVolume, EventArgs.Empty)
                                     End With
                                     ' A click on the big display's third line is expected to send
                                     ' KEY,H,P, and it is called with no sender.
                                     Handler(My.MyProject.Forms.FormBigDisplay, "RichTextBox3_Click", Nothing, EventArgs.Empty)
                                 End Sub)
        Assert.Contains("> VOL,5" & vbLf & "< VOL,OK", log)
        Assert.Contains("> KEY,H,P", log)
        ' All three displays must show the same channel line once the hold is in effect.
        Assert.True(Ui.WaitFor(Function() Main.TextBoxDispLine3.Text.StartsWith("CH") AndAlso
                                   My.MyProject.Forms.FormBigDisplay.RichTextBox3.Text = Main.TextBoxDispLine3.Text AndAlso
                                   My.MyProject.Forms.FormRibbonDisplay.RichTextBox3.Text = Main.TextBoxDispLine3.Text))
        Ui.Run(Sub()
                   Assert.Equal("5", Main.TextBoxVolume.Text)
                   ' Widened past 900 pixels and back, the ribbon's lines return to their sizes.
                   With My.MyProject.Forms.FormRibbonDisplay
                       ' Widening past 900 pixels and narrowing back must put the second line's
                       ' font back to its default size, compared as a whole number.
                       .Width = 1000
                       .Width = 850
                       Assert.Equal(.def_line2_font_size, CInt(.RichTextBox2.Font.Size))
                   End With
                   My.MyProject.Forms.FormBigDisplay.Close()
                   My.MyProject.Forms.FormRibbonDisplay.Close()
                   ' Or evaluates both flags, and both must be false once both displays are
                   ' closed.
                   Assert.False(Main.big_display_enabled Or Main.ribbon_display_enabled)
                   ' Leaves the hold started from the big display.
                   Main.ButtonHold.PerformClick()

                   ' The adjust form opens with its slider at the current rssi_base, and each
                   ' Scroll call copies the slider's value back to it.
                   Handler(Main, "ProgressBarRSSI_Click", Main.ProgressBarRSSI, EventArgs.Empty)
                   With My.MyProject.Forms.FormRSSIMeterAdjust
                       Assert.Equal(Main.rssi_base, .TrackBarRSSI.Value)
                       .TrackBarRSSI.Value = 300
                       Handler(My.MyProject.Forms.FormRSSIMeterAdjust, "TrackBarRSSI_Scroll", .TrackBarRSSI, EventArgs.Empty)
                       Assert.Equal(300, Main.rssi_base)
                       ' Ends on 200 before closing, so later tests see that base.
                       .TrackBarRSSI.Value = 200
                       Handler(My.MyProject.Forms.FormRSSIMeterAdjust, "TrackBarRSSI_Scroll", .TrackBarRSSI, EventArgs.Empty)
                       .Close()
                   End With
               End Sub)
    End Sub

    <Fact>
    Public Sub AutomaticSearchBoxIsSavedAndStartsTheSearchWhenTheSettingsLoad()
        Running()
        Dim log As String = Sent(Sub()
                                     ' Checked, written out, unchecked, then read back: the box
                                     ' and automatic_srch_scan must both be set again from the
                                     ' saved settings.
                                     Main.CheckBoxASrch.Checked = True
                                     Handler(Main, "Ini_Data_Write")
                                     Main.CheckBoxASrch.Checked = False
                                     Handler(Main, "Ini_Data_Read")
                                     Assert.True(Main.CheckBoxASrch.Checked AndAlso Main.automatic_srch_scan)
                                     ' Loading the settings with the box checked starts a custom
                                     ' scan, which sends KEY,R,P.
                                     Handler(Main, "LoadSavedSettings")
                                     Assert.True(Main.custom_scan_active)
                                     ' Unchecked only on screen; the settings written above are
                                     ' not written again.
                                     Main.CheckBoxASrch.Checked = False
                                 End Sub)
        Assert.Contains("> KEY,R,P", log)
    End Sub

    <Fact>
    Public Sub ResetSendsClearAndTheControlsShowTheResetValues()
        Running()
        Dim log As String = Sent(Sub()
                                     ' Volume 12 and five banks off are set first, so the reset
                                     ' values asserted below are real changes.
                                     Main.TrackBarVolume.Value = 12
                                     Handler(Main, "Scan_Banks_Set", "1111100000")
                                     Main.ButtonResetScanner.PerformClick()
                                 End Sub)
        ' (?s) lets each .* cross lines: CLR must be answered, and a bare SSG query and then GLF
        ' must follow it later in the log.
        Assert.Matches("(?s)> CLR\n< CLR,OK\n.*> SSG\n.*> GLF,\*\*\*", log)
        Ui.Run(Sub()
                   ' After the reset, volume is 6, every scan bank is on, and backlight reads
                   ' "Always Off".
                   Assert.Equal("6", Main.TextBoxVolume.Text)
                   Assert.Equal("0000000000", Main.scan_banks)
                   Assert.True(Main.CheckBoxSB1.Checked)
                   Assert.Equal("Always Off", Main.TextBoxBacklight.Text)
                   Assert.True(Main.scanner_status_allowed)
               End Sub)
    End Sub

    <Fact>
    Public Sub PowerOffSendsPofAndDisablesTheScannerControls()
        ' A scanner switched off stays off, so it is one on a line of its own; then the [R] button
        ' finds the usual one again.
        Dim folder As String = Path.GetFullPath("power-off")
        ' Leftovers from an earlier run are removed, because File.Copy throws when its target
        ' already exists.
        If Directory.Exists(folder) Then Directory.Delete(folder, True)
        Directory.CreateDirectory(Path.Combine(folder, "scanner"))
        ' GetFiles returns paths that start with "scanner", so combining each with the folder
        ' keeps the same subfolder.
        For Each standIn As String In Directory.GetFiles("scanner")
            File.Copy(standIn, Path.Combine(folder, standIn))
        Next
        File.Copy("libptyioctl.so", Path.Combine(folder, "libptyioctl.so"))
        Diagnostics.Process.Start("bash", String.Join(" ", "../../../../stubs/scanner/line.sh", folder, "UBC125XLT", """Version 1.03.01""", Path.Combine(folder, "scanner.log"))).WaitForExit()
        Running()
        Try
            Ui.Run(Sub()
                       ' The current port is closed first, so trying the folder's COM1 must
                       ' connect to the separate line and return True.
                       Handler(Main, "SerialPort_Close")
                       Assert.True(CBool(Handler(Main, "SerialPort_Try_Port", Path.Combine(folder, "COM1"))))
                       Main.ButtonPowerOff.PerformClick()
                       Assert.False(Main.port_enabled)
                       Assert.False(Main.GroupBoxControls.Enabled)
                       Assert.False(Main.GroupBoxScanControls.Enabled)
                   End Sub)
            ' POF and its reply must be the last traffic on that line's own log.
            Assert.EndsWith("> POF" & vbLf & "< POF,OK" & vbLf, ScannerLog(folder))
        Finally
            Ui.Run(Sub()
                       Main.ButtonPortRefresh.PerformClick()
                       Main.ButtonReadScanner.PerformClick()
                   End Sub)
            Diagnostics.Process.Start("bash", "-c ""kill $(cat " & Path.Combine(folder, "line.pids") & ")""").WaitForExit()
        End Try
        ' Checked after the cleanup: the refresh and read must have found the usual scanner again
        ' and re-enabled the controls.
        Assert.True(Ui.Run(Function() Main.port_enabled AndAlso Main.GroupBoxControls.Enabled))
    End Sub

End Class
