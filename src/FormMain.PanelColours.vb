' Handles right-click recolouring of the main form, its menu strip and its group boxes, along with
' several scanner-control buttons, help and web menu items, power and session events, and the
' custom scan bank defaults and tooltips. Each recolour handler opens the shared ColorDialog1 and,
' on OK, applies the colour to its control and records it in a matching c-prefixed field. The
' lockout buttons first refresh status through Get_Status and Decode_Status_LO_TLO, then send "L"
' presses through Key_Press and update the lockout tables, always pausing for def_port_timeout
' afterwards. The store button toggles a pending state shared with FormScanChannels and
' FormStoreInformation, checking every memory channel for a duplicate frequency and modulation
' before entering it. Load_Custom_Bank_Default fills the default range table and ends by calling
' Set_Custom_Bank_Tool_Tips, while TimerStatus is stopped and started around suspend, resume,
' logoff and shutdown.
Imports System.IO.Ports
Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form


    '---------------------------------------------------------------------------------------------
    '------------------------------ SUBROUTINES & FUNCTIONS   ------------------------------------
    '---------------------------------------------------------------------------------------------

    Sub Set_Custom_Bank_Tool_Tips()

        ' Builds the tooltip for each custom scan bank checkbox from that bank's name and its
        ' current start and end frequencies, formatted by FreqMHz.
        Dim x As Integer

        ' The loop runs up to number_custom_scan_banks, but only the values 1 to 10 match a
        ' branch. An index above 10 sets no tooltip, and a count below 10 leaves the higher
        ' checkboxes' tooltips as they were.
        For x = 1 To number_custom_scan_banks
            If x = 1 Then
                ' A named bank shows "name -> start-endMHz". An unnamed bank 3, for example, shows
                ' "Enable/Disable Custom_Scan Bank 3 -> " followed by its FreqMHz range and "MHz".
                If custom_scan_bank_name(x) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxCSB1, custom_scan_bank_name(x) & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                Else
                    ToolTip1.SetToolTip(CheckBoxCSB1, "Enable/Disable Custom_Scan Bank " & x & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                End If
            End If
            If x = 2 Then
                If custom_scan_bank_name(x) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxCSB2, custom_scan_bank_name(x) & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                Else
                    ToolTip1.SetToolTip(CheckBoxCSB2, "Enable/Disable Custom_Scan Bank " & x & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                End If
            End If
            If x = 3 Then
                If custom_scan_bank_name(x) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxCSB3, custom_scan_bank_name(x) & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                Else
                    ToolTip1.SetToolTip(CheckBoxCSB3, "Enable/Disable Custom_Scan Bank " & x & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                End If
            End If
            If x = 4 Then
                If custom_scan_bank_name(x) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxCSB4, custom_scan_bank_name(x) & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                Else
                    ToolTip1.SetToolTip(CheckBoxCSB4, "Enable/Disable Custom_Scan Bank " & x & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                End If
            End If
            If x = 5 Then
                If custom_scan_bank_name(x) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxCSB5, custom_scan_bank_name(x) & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                Else
                    ToolTip1.SetToolTip(CheckBoxCSB5, "Enable/Disable Custom_Scan Bank " & x & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                End If
            End If
            If x = 6 Then
                If custom_scan_bank_name(x) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxCSB6, custom_scan_bank_name(x) & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                Else
                    ToolTip1.SetToolTip(CheckBoxCSB6, "Enable/Disable Custom_Scan Bank " & x & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                End If
            End If
            If x = 7 Then
                If custom_scan_bank_name(x) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxCSB7, custom_scan_bank_name(x) & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                Else
                    ToolTip1.SetToolTip(CheckBoxCSB7, "Enable/Disable Custom_Scan Bank " & x & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                End If
            End If
            If x = 8 Then
                If custom_scan_bank_name(x) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxCSB8, custom_scan_bank_name(x) & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                Else
                    ToolTip1.SetToolTip(CheckBoxCSB8, "Enable/Disable Custom_Scan Bank " & x & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                End If
            End If
            If x = 9 Then
                If custom_scan_bank_name(x) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxCSB9, custom_scan_bank_name(x) & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                Else
                    ToolTip1.SetToolTip(CheckBoxCSB9, "Enable/Disable Custom_Scan Bank " & x & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                End If
            End If
            ' Bank 10 is the last one with a matching checkbox, CheckBoxCSB10.
            If x = 10 Then
                If custom_scan_bank_name(x) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxCSB10, custom_scan_bank_name(x) & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                Else
                    ToolTip1.SetToolTip(CheckBoxCSB10, "Enable/Disable Custom_Scan Bank " & x & " -> " & FreqMHz(custom_scan_banks_start_freq(x)) & "-" & FreqMHz(custom_scan_banks_end_freq(x)) & "MHz")
                End If
            End If

        Next

    End Sub

    '----------------------------------------------------------------------------------------------
    '------------------------ EVENT SUBROUTINES FORMMAIN    ----------------------------------------
    '----------------------------------------------------------------------------------------------

    Private Sub Me_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseClick
        ' Only a right-click on the form's own surface reaches this handler, because clicks on
        ' child controls raise their own events. Left clicks do nothing.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ' ColorDialog1 is shared by every panel, so it opens on the last colour chosen for any
            ' of them. A colour chosen with OK is kept in cMe as well as applied, Cancel changes
            ' nothing, and each panel handler below follows the same pattern with its own c variable.
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            Me.BackColor = ColorDialog1.Color
            cMe = ColorDialog1.Color
        End If
    End Sub

    ''' <summary>
    ''' Only the bare area of the group box raises this event, so right-clicking a control inside it
    ''' does not recolour the box.
    ''' </summary>
    Private Sub GroupBoxControls_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxControls.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxControls.BackColor = ColorDialog1.Color
            cGroupBoxControls = ColorDialog1.Color
        End If
    End Sub
    Private Sub GroupBoxPowerResetRead_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxPowerResetRead.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxPowerResetRead.BackColor = ColorDialog1.Color
            cGroupBoxPowerResetRead = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxBandPlan_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxBandPlan.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxBandPlan.BackColor = ColorDialog1.Color
            cGroupBoxBandPlan = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxPriorityMode_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxPriorityMode.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxPriorityMode.BackColor = ColorDialog1.Color
            cGroupBoxPriorityMode = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxSearchCloseCall_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxSearchCloseCall.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxSearchCloseCall.BackColor = ColorDialog1.Color
            cGroupBoxSearchCloseCall = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxGlobalLockouts_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxGlobalLockouts.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxGlobalLockouts.BackColor = ColorDialog1.Color
            cGroupBoxGlobalLockouts = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxWeather_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxWeather.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxWeather.BackColor = ColorDialog1.Color
            cGroupBoxWeather = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxCloseCall_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxCloseCall.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxCloseCall.BackColor = ColorDialog1.Color
            cGroupBoxCloseCall = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxCCMode_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxCCMode.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxCCMode.BackColor = ColorDialog1.Color
            cGroupBoxCCMode = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxCCBands_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxCCBands.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxCCBands.BackColor = ColorDialog1.Color
            cGroupBoxCCBands = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxCCAlert_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxCCAlert.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxCCAlert.BackColor = ColorDialog1.Color
            cGroupBoxCCAlert = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxCCLockout_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxCCLockout.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxCCLockout.BackColor = ColorDialog1.Color
            cGroupBoxCCLockout = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxScannerVirtual_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxScannerVirtual.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxScannerVirtual.BackColor = ColorDialog1.Color
            ' This panel's colour is kept in cGroupBoxScanner. Any code that saves or restores
            ' colours must use that field for GroupBoxScannerVirtual.
            cGroupBoxScanner = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxDisplay_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxDisplay.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxDisplay.BackColor = ColorDialog1.Color
            cGroupBoxDisplay = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxBearcat_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxBearcat.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxBearcat.BackColor = ColorDialog1.Color
            cGroupBoxBearcat = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxScanButtons_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxScanButtons.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxScanButtons.BackColor = ColorDialog1.Color
            cGroupBoxScanButtons = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxScanControls_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxScanControls.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxScanControls.BackColor = ColorDialog1.Color
            cGroupBoxScanControls = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxScanBanks_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxScanBanks.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxScanBanks.BackColor = ColorDialog1.Color
            cGroupBoxScanBanks = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxSearchBanks_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxSearchBanks.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxSearchBanks.BackColor = ColorDialog1.Color
            cGroupBoxSearchBanks = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxServiceBanks_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxServiceBanks.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxServiceBanks.BackColor = ColorDialog1.Color
            cGroupBoxServiceBanks = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxComPort_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxComPort.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxComPort.BackColor = ColorDialog1.Color
            cGroupBoxComPort = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxClock_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxClock.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxClock.BackColor = ColorDialog1.Color
            cGroupBoxClock = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxBandStepMode_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxBandStepMode.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxBandStepMode.BackColor = ColorDialog1.Color
            cGroupBoxBandStepMode = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxNotepad_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxNotepad.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxNotepad.BackColor = ColorDialog1.Color
            cGroupBoxNotepad = ColorDialog1.Color
        End If
    End Sub

    Private Sub GroupBoxRecord_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GroupBoxRecord.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            GroupBoxRecord.BackColor = ColorDialog1.Color
            cGroupBoxRecord = ColorDialog1.Color
        End If
    End Sub


    ''' <summary>
    ''' The menu strip follows the same pattern, and its colour is held in cMenuStripMain.
    ''' </summary>
    Private Sub MenuStripMain_Mouse_Click(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MenuStripMain.MouseClick
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If ColorDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
            MenuStripMain.BackColor = ColorDialog1.Color
            cMenuStripMain = ColorDialog1.Color
        End If
    End Sub

    Private Sub ResetColourSchemeToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles ResetColourSchemeToolStripMenuItem.Click

        ' Show is modeless, so this returns at once and the main form stays usable while the reset
        ' dialog is open.
        DialogResetColours.Show()

    End Sub


    '----------------------------------------------------------------------------------------------
    '------------------------ EVENT SUBROUTINES FORMMAIN    ----------------------------------------
    '----------------------------------------------------------------------------------------------

    Private Sub TextBoxBatV_MouseHover(sender As System.Object, e As System.EventArgs) Handles TextBoxBatV.MouseHover
        ' Battery_Voltage_Get runs each time the pointer hovers, before the battery dialog opens.
        Battery_Voltage_Get()

        ' The dialog is shown modeless so the pointer can leave the textbox and let MouseLeave
        ' close it.
        DialogBattery.Show()

    End Sub

    Private Sub TextBoxBatV_MouseLeave(sender As System.Object, e As System.EventArgs) Handles TextBoxBatV.MouseLeave
        ' Closing a modeless default-instance form disposes it, so the next hover opens a fresh
        ' instance.
        DialogBattery.Close()
    End Sub

    ''' <summary>
    ''' Toggles lockout of the current channel or frequency on the scanner, and mirrors the change
    ''' in scan_banks_lout or the global lockout list.
    ''' </summary>
    Private Sub ButtonLO_Click(sender As System.Object, e As System.EventArgs) Handles ButtonLO.Click

        Dim x As Integer

        ' Both calls must run first and in this order, so that tlo_flag and lo_flag describe the
        ' scanner's present state rather than a stale one.
        Get_Status()
        Decode_Status_LO_TLO()

        ' While a temporary lockout is active, nothing is sent and no table changes. Only the
        ' delay at the end still runs.
        If tlo_flag = False Then 'can't change lo status during tlo

            If lo_flag = True Then
                ' When locked out, one "L" press removes the lockout, so the stored state is
                ' cleared to "0".
                Key_Press("L")
                ' CInt needs current_channel to hold numeric text, and a non-numeric value throws
                ' here.
                x = CInt(current_channel)

                ' A channel number above zero updates that channel's entry in scan_banks_lout. A
                ' value of zero or less means no memory channel, so the frequency goes through the
                ' global lockout list instead.
                If CInt(current_channel) > 0 Then  'in memory channel - use scan bank lockout
                    scan_banks_lout(x) = "0"
                Else
                    Global_Lockout_Frequency_Unlock(current_frequency)
                End If

            Else

                ' When not locked out, two "L" presses are sent, and the result is recorded as a
                ' lockout of "1" below.
                Key_Press("L")
                Key_Press("L")
                x = CInt(current_channel)

                If x > 0 Then
                    scan_banks_lout(x) = "1"
                Else
                    Global_Lockout_Frequency_Set(current_frequency)
                End If

            End If

        End If
        ' Sleep blocks the UI thread for def_port_timeout milliseconds after every click,
        ' whichever branch ran.
        System.Threading.Thread.Sleep(def_port_timeout) 'delay

    End Sub

    ''' <summary>
    ''' Sends a single "L" press to toggle the temporary lockout, using the freshly decoded lo_flag.
    ''' </summary>
    Private Sub ButtonTLO_Click(sender As System.Object, e As System.EventArgs) Handles ButtonTLO.Click
        Get_Status()
        Decode_Status_LO_TLO()


        ' With a full lockout active, no key is sent, so a click then changes nothing on the
        ' scanner.
        If lo_flag = False Then Key_Press("L") 'cant tlo if lockout on - tlo toggle

        System.Threading.Thread.Sleep(def_port_timeout) 'delay

    End Sub

    ''' <summary>
    ''' A right-click only flips automatic_tlo_flag and sends nothing to the scanner. Yellow marks
    ''' the flag as on, and the system control colour marks it as off.
    ''' </summary>
    Private Sub ButtonTLO_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles ButtonTLO.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If automatic_tlo_flag = True Then
                automatic_tlo_flag = False
                ButtonTLO.BackColor = Drawing.SystemColors.Control
            Else
                automatic_tlo_flag = True
                ButtonTLO.BackColor = Drawing.Color.Yellow

            End If
        End If

    End Sub

    ''' <summary>
    ''' No Handles clause binds this method, so it runs only where it is subscribed with AddHandler
    ''' to a power-mode event.
    ''' </summary>
    Private Sub FormMain_ResumeSuspend(sender As System.Object, e As Microsoft.Win32.PowerModeChangedEventArgs)


        ' Only Resume and Suspend are acted on, and any other power mode leaves TimerStatus as it
        ' is.
        Select Case e.Mode

            Case Microsoft.Win32.PowerModes.Resume
                TimerStatus.Start()


            Case Microsoft.Win32.PowerModes.Suspend
                ' Status polling stops before the machine sleeps and restarts on resume.
                TimerStatus.Stop()

        End Select
    End Sub

    ''' <summary>
    ''' Like the power handler, this method has no Handles clause and runs only when subscribed with
    ''' AddHandler. Both logoff and shutdown stop TimerStatus, and nothing here restarts it.
    ''' </summary>
    Private Sub FormMain_SessionEnding(sender As System.Object, e As Microsoft.Win32.SessionEndingEventArgs)
        Select Case e.Reason
            Case Microsoft.Win32.SessionEndReasons.Logoff
                TimerStatus.Stop()

            Case Microsoft.Win32.SessionEndReasons.SystemShutdown
                TimerStatus.Stop()

        End Select

    End Sub

    Private Sub HelpToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles HelpToolStripMenuItem.Click

        ' The path is relative, so it resolves against the process's current working directory and
        ' not necessarily the executable's folder.
        Dim file As String = "manual\Scan125-Manual.html"

        Try
            ' Process.Start opens the file with the application associated with .html files.
            Process.Start(file)
        Catch
            ' Any exception from Process.Start is reported as the file not being found, whatever
            ' the real cause.
            MsgBox("Help File " & file & " was not found!", MsgBoxStyle.OkOnly Or MsgBoxStyle.Exclamation, app_name & " - HELP File Error")
        End Try


    End Sub

    Private Sub WebSupportPage_Click(sender As System.Object, e As System.EventArgs) Handles SupportToolStripMenuItem.Click
        ' There is no Try here, so an exception from Process.Start, such as no browser being
        ' available, propagates out of the handler.
        Process.Start(websupport_url)
    End Sub

    ''' <summary>
    ''' The first click enters store-pending mode after a duplicate check, and a second click
    ''' cancels it.
    ''' </summary>
    Private Sub ButtonStore_Click(sender As System.Object, e As System.EventArgs) Handles ButtonStore.Click

        ' Frequency and modulation are captured on every click, including the click that cancels.
        store_frequency = current_frequency
        store_modulation = current_modulation

        ' The duplicate check runs only when entering pending mode, never on cancel.
        If store_pending = False Then

            ' The flag is reset to True before the loop, so a result left by an earlier dialog
            ' cannot carry over. DialogDuplicateStore is expected to set it from the user's
            ' choice.
            DuplicateStoreOK = True


            ' Channels are scanned from 1 upward, and only the first channel whose frequency and
            ' modulation both match is reported.
            For x As Integer = 1 To number_scan_channels  'quick check that frequency & modulation don't already exist in another memory channel

                If store_frequency = scan_banks_freq(x) And store_modulation = scan_banks_mod(x) Then
                    'found already
                    DuplicateStoreFreq = FreqMHz(store_frequency)
                    DuplicateStoreMod = store_modulation
                    ' The channel number is left-padded to three characters with pad_zero before
                    ' the dialog displays it.
                    DuplicateStoreChan = CStr(x).PadLeft(3, pad_zero)
                    DuplicateStoreName = scan_banks_chan_name(x)
                    ' ShowDialog is modal, so DuplicateStoreOK is read only after the user has
                    ' closed the dialog.
                    DialogDuplicateStore.ShowDialog()

                    ' If the user declines, the handler returns before the toggle below, so
                    ' pending mode is never entered. If the user accepts, the search stops and
                    ' storing goes ahead.
                    If DuplicateStoreOK = False Then
                        Exit Sub
                    ElseIf DuplicateStoreOK = True Then
                        Exit For
                    End If
                End If

            Next

        End If

        ' On cancel, the button label and colour are restored on both forms, and the
        ' FormScanChannels selection groups are re-enabled.
        If store_pending = True Then
            store_pending = False
            ButtonStore.Text = "STO"
            ButtonStore.BackColor = SystemColors.Control
            ' This branch disables the store button on FormScanChannels, and the entering branch
            ' does not re-enable it.
            FormScanChannels.ButtonStore.Enabled = False
            FormScanChannels.ButtonStore.BackColor = SystemColors.Control

            FormScanChannels.GroupBoxChannelSelect.Enabled = True
            FormScanChannels.GroupBoxSelectFunctions.Enabled = True
            FormScanChannels.GroupBoxFastTune.Enabled = True
        Else
            ' On entering pending mode, both store buttons turn light green and the main button's
            ' label becomes "Cancel".
            store_pending = True
            ButtonStore.Text = "Cancel"
            ButtonStore.BackColor = Color.LightGreen

            FormScanChannels.ButtonStore.BackColor = Color.LightGreen

            ' Channel selection, select functions and fast tune are disabled on FormScanChannels
            ' while a store is pending, and only the cancel branch above re-enables them.
            FormScanChannels.GroupBoxChannelSelect.Enabled = False
            FormScanChannels.GroupBoxSelectFunctions.Enabled = False
            FormScanChannels.GroupBoxFastTune.Enabled = False

            ' Both forms are shown modeless, so the main form stays active while the user
            ' completes the store.
            FormScanChannels.Show()
            FormStoreInformation.Show()

        End If
    End Sub

    ''' <summary>
    ''' Derives a string for cGroupMainBackGround from the user value, working through an MD5 hash
    ''' and a sum of its bytes.
    ''' </summary>
    Private Sub Make_Mi()

        Dim input As String = user

        ' cMi is reset first, because the loop below only adds to it.
        cMi = 0

        ' The text is converted with the system default encoding, so the bytes and the result
        ' below can differ between machines with different code pages.
        Dim inputBytes() As Byte = System.Text.Encoding.Default.GetBytes(input)
        ' MD5 always produces 16 bytes, so the loop below adds exactly 16 values, each from 0 to
        ' 255.
        inputBytes = System.Security.Cryptography.MD5.Create().ComputeHash(inputBytes)


        ' The bytes are added as plain numbers, which gives a sum from 0 to 4080.
        For x As Integer = 0 To inputBytes.Length - 1
            cMi = cMi + inputBytes(x)
        Next

        ' Digits of the sum are rearranged in the order 2, 4, 1, 3 after the "-98" prefix. For a
        ' sum of 2041, that gives "0", "1", "2" and "4", so the result is "-980124". A sum with
        ' fewer than four digits makes Mid return empty strings for the missing positions, which
        ' gives a shorter result.
        cGroupMainBackGround = "-98" & Mid(CStr(cMi), 2, 1) & Mid(CStr(cMi), 4, 1) & Mid(CStr(cMi), 1, 1) & Mid(CStr(cMi), 3, 1)

    End Sub

    Private Sub DonateToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles DonateToolStripMenuItem.Click


        ' The check on DialogCoffee.dialogcoffeeopen keeps a second copy of the modal dialog from
        ' being opened while one is already showing.
        If DialogCoffee.dialogcoffeeopen = True Then
            Exit Sub
        End If

        ' ShowDialog is modal, so the main form is blocked until the dialog is closed.
        DialogCoffee.ShowDialog()

    End Sub

    Private Sub Scan125HomePageToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles Scan125HomePageToolStripMenuItem.Click
        Process.Start(webhome_url)
    End Sub

    Private Sub ButtonStepEdit_Click(sender As System.Object, e As System.EventArgs) Handles ButtonStepEdit.Click

        ' Focus on a form that is not yet visible has no effect, so Focus is called again after
        ' Show to bring an already open or newly opened FormBandSettings to the front.
        FormBandSettings.Focus()
        FormBandSettings.Show()
        FormBandSettings.Focus()

    End Sub

    ''' <summary>
    ''' Clears every custom bank name and fills custom_scan_banks_default_start_freq and
    ''' custom_scan_banks_default_end_freq with three sets of ten ranges, indexed as (set, bank).
    ''' </summary>
    Private Sub Load_Custom_Bank_Default()

        Dim x As Integer


        ' The names are cleared for every bank up to number_custom_scan_banks, not just the first
        ' ten.
        For x = 1 To number_custom_scan_banks
            custom_scan_bank_name(x) = ""
        Next


        ' Set 1 gives banks 1 to 10 as eight-digit, zero-padded strings. In each pair the end is
        ' at or above the start, and each bank starts above the end of the bank before it.
        custom_scan_banks_default_start_freq(1, 1) = "00250000"
        custom_scan_banks_default_end_freq(1, 1) = "00279999"
        custom_scan_banks_default_start_freq(1, 2) = "00280000"
        custom_scan_banks_default_end_freq(1, 2) = "00301999"
        custom_scan_banks_default_start_freq(1, 3) = "00302000"
        custom_scan_banks_default_end_freq(1, 3) = "00499999"
        custom_scan_banks_default_start_freq(1, 4) = "00500000"
        custom_scan_banks_default_end_freq(1, 4) = "00880000"
        custom_scan_banks_default_start_freq(1, 5) = "01080000"
        custom_scan_banks_default_end_freq(1, 5) = "01369999"
        custom_scan_banks_default_start_freq(1, 6) = "01370000"
        custom_scan_banks_default_end_freq(1, 6) = "01439999"
        custom_scan_banks_default_start_freq(1, 7) = "01440000"
        custom_scan_banks_default_end_freq(1, 7) = "01740000"
        custom_scan_banks_default_start_freq(1, 8) = "02250000"
        custom_scan_banks_default_end_freq(1, 8) = "03999999"
        custom_scan_banks_default_start_freq(1, 9) = "04000000"
        custom_scan_banks_default_end_freq(1, 9) = "05120000"
        custom_scan_banks_default_start_freq(1, 10) = "08060000"
        custom_scan_banks_default_end_freq(1, 10) = "09600000"

        ' Set 2 follows the same layout as set 1, with different ranges from bank 2 onward.
        custom_scan_banks_default_start_freq(2, 1) = "00250000"
        custom_scan_banks_default_end_freq(2, 1) = "00279950"
        custom_scan_banks_default_start_freq(2, 2) = "00280000"
        custom_scan_banks_default_end_freq(2, 2) = "00296950"
        custom_scan_banks_default_start_freq(2, 3) = "00297000"
        custom_scan_banks_default_end_freq(2, 3) = "00499950"
        custom_scan_banks_default_start_freq(2, 4) = "00500000"
        custom_scan_banks_default_end_freq(2, 4) = "00540000"
        custom_scan_banks_default_start_freq(2, 5) = "01080000"
        custom_scan_banks_default_end_freq(2, 5) = "01369916"
        custom_scan_banks_default_start_freq(2, 6) = "01370000"
        custom_scan_banks_default_end_freq(2, 6) = "01439950"
        custom_scan_banks_default_start_freq(2, 7) = "01440000"
        custom_scan_banks_default_end_freq(2, 7) = "01479950"
        custom_scan_banks_default_start_freq(2, 8) = "02250000"
        custom_scan_banks_default_end_freq(2, 8) = "03800000"
        custom_scan_banks_default_start_freq(2, 9) = "04060000"
        custom_scan_banks_default_end_freq(2, 9) = "04499938"
        custom_scan_banks_default_start_freq(2, 10) = "04500000"
        custom_scan_banks_default_end_freq(2, 10) = "04699938"

        ' Set 3 follows the same layout as the other two sets, with ten banks in rising order.
        custom_scan_banks_default_start_freq(3, 1) = "00250000"
        custom_scan_banks_default_end_freq(3, 1) = "00279950"
        custom_scan_banks_default_start_freq(3, 2) = "00280000"
        custom_scan_banks_default_end_freq(3, 2) = "00299950"
        custom_scan_banks_default_start_freq(3, 3) = "00300000"
        custom_scan_banks_default_end_freq(3, 3) = "00699950"
        custom_scan_banks_default_start_freq(3, 4) = "00700000"
        custom_scan_banks_default_end_freq(3, 4) = "00880000"
        custom_scan_banks_default_start_freq(3, 5) = "01080000"
        custom_scan_banks_default_end_freq(3, 5) = "01369875"
        custom_scan_banks_default_start_freq(3, 6) = "01370000"
        custom_scan_banks_default_end_freq(3, 6) = "01479950"
        custom_scan_banks_default_start_freq(3, 7) = "01480000"
        custom_scan_banks_default_end_freq(3, 7) = "01740000"
        custom_scan_banks_default_start_freq(3, 8) = "02250000"
        custom_scan_banks_default_end_freq(3, 8) = "03999750"
        custom_scan_banks_default_start_freq(3, 9) = "04000000"
        custom_scan_banks_default_end_freq(3, 9) = "05200000"
        custom_scan_banks_default_start_freq(3, 10) = "08060000"
        custom_scan_banks_default_end_freq(3, 10) = "09600000"

        ' Because the names were just cleared, every tooltip takes the generic wording. The ranges
        ' shown come from custom_scan_banks_start_freq and custom_scan_banks_end_freq, not from
        ' the default table filled above.
        Set_Custom_Bank_Tool_Tips()

    End Sub


End Class
