' Handles the bank side of the scanner remote on the main form: turning frequencies between a
' typed MHz string and the scanner's fixed eight-character form, sending key presses to the
' scanner as KEY commands, repainting the mode and bank buttons, and toggling a bank when its
' on-screen button is clicked. A bank click first sends the matching digit key through Key_Press.
' Only when rc is 0 afterwards does it flip that bank's character in scan_banks, custom_scan_banks
' or service_banks, along with the matching checkbox and button colour. Scanner_Update_Display
' rebuilds the colours from the checkboxes alone, so both paths rely on a ticked box, a green
' button and a '0' character meaning the same bank state. The mode flags, bank strings and the
' model flags bc125at and ubc126at are form state shared by all of these.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Scanner_Remote"

#Region "Math"

    ''' <summary>
    ''' Builds an eight-character string from four characters of whole MHz padded on the left with
    ''' pad_zero, then four characters of fraction padded on the right. With pad_zero as '0',
    ''' '146.52' gives '0146' &amp; '5200' = '01465200', and '27' with no dot gives '0027' &amp;
    ''' '0000'. Digits beyond four on either side are cut off, not rounded, and an empty input
    ''' yields eight pad characters.
    ''' </summary>
    Public Function FreqRaw(ByVal freq As String) As String
        'converts the MHz frequency format to the 00000000 format needed by the scanner
        Dim Max_Freq As String = ""
        Dim pos As Integer = 0
        Dim Intval As String = ""
        Dim Little As String = ""

        ' InStr is 1-based and returns 0 when there is no dot, which selects the whole-number
        ' branch below.
        pos = InStr(freq, ".")
        If pos > 0 Then
            ' Only the first nine characters are kept, enough for four whole digits, the dot and
            ' four fraction digits. pos was found before this cut, so a dot past the ninth
            ' character leaves the fraction empty.
            freq = Mid(freq, 1, 9)
            Intval = Mid(freq, 1, pos - 1)
            ' Mid keeps the leftmost four characters, so a five-digit whole part such as '12345'
            ' becomes '1234'.
            Intval = Mid(Intval, 1, 4)
            ' Left padding keeps the digits right-aligned, so '7' becomes three pad characters
            ' followed by 7 and the whole part always fills positions 1 to 4.
            Intval = Intval.PadLeft(4, pad_zero)
            ' Everything after the dot, e.g. '52' for '146.52', is taken here.
            Little = Mid(freq, pos + 1)
            Little = Mid(Little, 1, 4)
            ' Right padding makes '.5' mean 5000 in the last four places rather than 0005, which
            ' keeps the fraction's scale.
            Little = Little.PadRight(4, pad_zero)

            Max_Freq = Intval & Little
        Else
            ' Without a dot the whole input counts as MHz, and only its first four characters are
            ' used.
            freq = Mid(freq, 1, 4)
            Intval = freq.PadLeft(4, pad_zero)
            ' Little is still empty here, so the fractional half is four pad characters.
            Little = Little.PadRight(4, pad_zero)

            Max_Freq = Intval & Little
        End If

        Return (Max_Freq)
    End Function

    ''' <summary>
    ''' Reverses FreqRaw by cutting the input to eight characters, padding it on the left to eight,
    ''' then splitting it into four whole digits, a dot and four fraction digits. A short value such
    ''' as '1460000' becomes '01460000' and then '0146.0000' when pad_zero is '0'. Nothing checks
    ''' that the characters are digits.
    ''' </summary>
    Public Function FreqMHz(ByVal freq As String) As String
        'converts the 00000000 format used by the scanner to MHz i.e. 01460000 = 0146.0000
        Dim Max_Freq As String = ""
        Dim pos As Integer = 0
        Dim Intval As String = ""
        Dim Little As String = ""

        ' An empty value is replaced by '0' before padding, so the result is still a full
        ' nine-character value.
        If freq = "" Then
            freq = "0"
        End If

        ' Cutting before padding means an over-long input keeps its first eight characters and a
        ' short one gains leading pad characters, so the split at fixed positions below always has
        ' eight characters to work on.
        freq = Mid(freq, 1, 8)
        freq = freq.PadLeft(8, pad_zero)
        Intval = Mid(freq, 1, 4)
        pos = InStr(freq, ".")
        Intval = Mid(freq, 1, 4)
        ' Characters 5 to 8 are the fraction, so the returned string is always nine characters
        ' long, e.g. '0146.0000'.
        Little = Mid(freq, 5, 4)
        Max_Freq = Intval & "." & Little

        Return (Max_Freq)
    End Function

#End Region

#Region "Mouse_Actions"

    ''' <summary>
    ''' Repaints the mode and bank buttons from the flags and checkboxes, not from the bank strings.
    ''' Every bank button starts at the system control colour and the mode blocks below mostly only
    ''' paint banks green, so a bank is green when its box is ticked in any active mode. The service
    ''' block is the exception and can repaint banks 8 to 10 grey. ButtonStore is written by several
    ''' blocks in turn, so the order of the blocks decides its final state.
    ''' </summary>
    Private Sub Scanner_Update_Display()

        FillScanBankCheckBoxToolTips()

        'set colours
        ButtonDropBank1.BackColor = System.Drawing.SystemColors.Control
        ButtonDropBank2.BackColor = System.Drawing.SystemColors.Control
        ButtonDropBank3.BackColor = System.Drawing.SystemColors.Control
        ButtonDropBank4.BackColor = System.Drawing.SystemColors.Control
        ButtonDropBank5.BackColor = System.Drawing.SystemColors.Control
        ButtonDropBank6.BackColor = System.Drawing.SystemColors.Control
        ButtonDropBank7.BackColor = System.Drawing.SystemColors.Control
        ButtonDropBank8.BackColor = System.Drawing.SystemColors.Control
        ButtonDropBank9.BackColor = System.Drawing.SystemColors.Control
        ButtonDropBank10.BackColor = System.Drawing.SystemColors.Control

        ' Hold only changes ButtonHold's own colour. The bank buttons are grey again here, and the
        ' active-mode blocks below can still paint them green because hold does not skip those
        ' blocks.
        If hold_active = True Then
            ButtonHold.BackColor = System.Drawing.Color.Red

            ButtonDropBank1.BackColor = System.Drawing.SystemColors.Control
            ButtonDropBank2.BackColor = System.Drawing.SystemColors.Control
            ButtonDropBank3.BackColor = System.Drawing.SystemColors.Control
            ButtonDropBank4.BackColor = System.Drawing.SystemColors.Control
            ButtonDropBank5.BackColor = System.Drawing.SystemColors.Control
            ButtonDropBank6.BackColor = System.Drawing.SystemColors.Control
            ButtonDropBank7.BackColor = System.Drawing.SystemColors.Control
            ButtonDropBank8.BackColor = System.Drawing.SystemColors.Control
            ButtonDropBank9.BackColor = System.Drawing.SystemColors.Control
            ButtonDropBank10.BackColor = System.Drawing.SystemColors.Control
        Else
            ButtonHold.BackColor = System.Drawing.SystemColors.Control

        End If

        ' An active bank scan paints ButtonScanBanks and each bank whose CheckBoxSB box is ticked
        ' green.
        If scan_scan_active = True Then
            ButtonScanBanks.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSB1.Checked = True Then ButtonDropBank1.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSB2.Checked = True Then ButtonDropBank2.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSB3.Checked = True Then ButtonDropBank3.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSB4.Checked = True Then ButtonDropBank4.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSB5.Checked = True Then ButtonDropBank5.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSB6.Checked = True Then ButtonDropBank6.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSB7.Checked = True Then ButtonDropBank7.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSB8.Checked = True Then ButtonDropBank8.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSB9.Checked = True Then ButtonDropBank9.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSB10.Checked = True Then ButtonDropBank10.BackColor = System.Drawing.Color.LightGreen

            ' Storing is switched off during an active bank scan, but the custom, service and
            ' final direct-input checks further down can switch it back on.
            ButtonStore.Enabled = False
        Else
            ' Pink marks the mode that was last in use but is not running now.
            If scan_scan_last_active = True Then
                'if the last active scan was scan button then the frequency linked to scan is the last used due to bank scanning else scan custom uses direct input
                ButtonScanBanks.BackColor = System.Drawing.Color.Pink
                ' Storing after a paused bank scan is allowed only while FormDirectFreqInput has a
                ' window handle created.
                If FormDirectFreqInput.IsHandleCreated Then
                    ButtonStore.Enabled = True
                Else
                    ButtonStore.Enabled = False
                End If
            Else
                ButtonScanBanks.BackColor = System.Drawing.SystemColors.Control
            End If

        End If

        ' Custom scan uses the CSB checkboxes on the same ten buttons. If bank scan and custom
        ' scan were both flagged active, their greens would combine and ButtonStore would end up
        ' enabled.
        If custom_scan_active = True Then
            ButtonScanCustom.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxCSB1.Checked = True Then ButtonDropBank1.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxCSB2.Checked = True Then ButtonDropBank2.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxCSB3.Checked = True Then ButtonDropBank3.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxCSB4.Checked = True Then ButtonDropBank4.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxCSB5.Checked = True Then ButtonDropBank5.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxCSB6.Checked = True Then ButtonDropBank6.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxCSB7.Checked = True Then ButtonDropBank7.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxCSB8.Checked = True Then ButtonDropBank8.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxCSB9.Checked = True Then ButtonDropBank9.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxCSB10.Checked = True Then ButtonDropBank10.BackColor = System.Drawing.Color.LightGreen

            ' This runs after the bank-scan block, so it overrides the disable set there.
            ButtonStore.Enabled = True
        Else
            If custom_scan_last_active = True Then
                ButtonScanCustom.BackColor = System.Drawing.Color.Pink
                ButtonStore.Enabled = True
            Else
                ButtonScanCustom.BackColor = System.Drawing.SystemColors.Control
            End If
        End If

        ' Service scan colours banks 1 to 7 from the SVC checkboxes, and banks 8 to 10 depend on
        ' the model flags.
        If service_scan_active = True Then
            ButtonScanServices.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSVC1.Checked = True Then ButtonDropBank1.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSVC2.Checked = True Then ButtonDropBank2.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSVC3.Checked = True Then ButtonDropBank3.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSVC4.Checked = True Then ButtonDropBank4.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSVC5.Checked = True Then ButtonDropBank5.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSVC6.Checked = True Then ButtonDropBank6.BackColor = System.Drawing.Color.LightGreen
            If CheckBoxSVC7.Checked = True Then ButtonDropBank7.BackColor = System.Drawing.Color.LightGreen
            ' For a bc125at, all three extra banks follow their SVC checkboxes.
            If bc125at = True Then
                If CheckBoxSVC8.Checked = True Then ButtonDropBank8.BackColor = System.Drawing.Color.LightGreen
                If CheckBoxSVC9.Checked = True Then ButtonDropBank9.BackColor = System.Drawing.Color.LightGreen
                If CheckBoxSVC10.Checked = True Then ButtonDropBank10.BackColor = System.Drawing.Color.LightGreen
            Else
                ' For any other model, banks 8 to 10 are forced grey. This also clears any green
                ' the bank-scan and custom blocks gave them.
                ButtonDropBank8.BackColor = System.Drawing.SystemColors.Control
                ButtonDropBank9.BackColor = System.Drawing.SystemColors.Control
                ButtonDropBank10.BackColor = System.Drawing.SystemColors.Control
            End If

            ' The ubc126at has banks 8 and 9 too; the bc125at keeps the colours the block above gave.
            ' Bank 10 is decided only in the block above.
            If ubc126at = True Then
                If CheckBoxSVC8.Checked = True Then ButtonDropBank8.BackColor = System.Drawing.Color.LightGreen
                If CheckBoxSVC9.Checked = True Then ButtonDropBank9.BackColor = System.Drawing.Color.LightGreen
            ElseIf bc125at = False Then
                ButtonDropBank8.BackColor = System.Drawing.SystemColors.Control
                ButtonDropBank9.BackColor = System.Drawing.SystemColors.Control
            End If


            ' Any active service scan allows storing, and so does a last-used one just below.
            ButtonStore.Enabled = True
        Else
            If service_scan_last_active = True Then
                ButtonScanServices.BackColor = System.Drawing.Color.Pink
                ButtonStore.Enabled = True
            Else
                ButtonScanServices.BackColor = System.Drawing.SystemColors.Control
            End If
        End If

        ' This runs last, so an open direct-input form enables storing even when the bank-scan
        ' block disabled it above.
        If FormDirectFreqInput.IsHandleCreated Then
            ButtonStore.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Sends 'KEY,&lt;key&gt;,P' to the scanner, so key '3' sends 'KEY,3,P', and logs the raw reply
    ''' SR on exit. When port_enabled is False nothing is sent and SR stays empty. rc is not
    ''' assigned in this method, so callers that test rc afterwards see whatever the calls made
    ''' here, or earlier code, left in it.
    ''' </summary>
    Public Sub Key_Press(ByVal key As String)
        WriteLog("=> Start_Key_Press()")
        Dim send As String = "KEY"
        Dim pressed As String = "P"
        Dim SR As String = ""

        If port_enabled = True Then
            ' The command is comma-separated, with the key in the middle and 'P' as the press
            ' action.
            send = send & "," & key & "," & pressed
            SR = SendCommand(send)
            If RC_OK(SR, send) = False Then
                'improper response
            End If
        End If

        WriteLog("<= End_Key_Press(" & SR & ")")
    End Sub

    ''' <summary>
    ''' Sends the same KEY command as Key_Press, but takes key and mode from fixed positions in one
    ''' string: character 1 is the key, character 3 is the mode, and character 2 is skipped. So
    ''' '5,P' sends 'KEY,5,P', while a one-character input gives an empty mode and sends 'KEY,5,'.
    ''' </summary>
    Private Sub Key_Command(ByVal inString As String)
        WriteLog("=> Start_Key_Command()")
        Dim send As String = "KEY"
        Dim key As String = ""
        Dim mode As String = ""
        Dim SR As String = ""

        If port_enabled = True Then
            WriteLog("=> Start_Key_Command()")

            key = Mid(inString, 1, 1)   'can be one of 0-8,., F/E,S/H
            mode = Mid(inString, 3, 1)  'can be P(press)
            ' The mode is passed through as given, so a caller can send actions other than P.
            send = send & "," & key & "," & mode

            SR = SendCommand(send)
            If RC_OK(SR, send) = False Then
                'improper response
            End If
        End If

        WriteLog("<= End_Key_Command(" & SR & ")")

    End Sub

#End Region


#Region "Key_Press" 'for when the user physically presses a key not us

    'when user presses bank buttons
    Private Sub ButtonDropBank1_Click(ByVal Button As System.Object, ByVal e As System.EventArgs) Handles ButtonDropBank1.Click
        ' A bank click is ignored unless the scanner is scanning and cc_only_mode is off. In
        ' either case no key is sent.
        If scanner_scanning = False Then Exit Sub

        If cc_only_mode Then Exit Sub
        ' The digit key is sent first, so the scanner toggles its own bank before the form mirrors
        ' the change.
        Key_Press("1")
        ' A non-zero rc returns before any form state changes, so the strings and boxes stay as
        ' they were.
        If rc <> 0 Then Exit Sub
        ' scanner_sync is True only while this handler changes checkboxes, whose CheckedChanged
        ' events fire on these assignments. The early exits above never set it.
        scanner_sync = True

        ' Each mode is tested on its own and covers both the running mode and the last-used one.
        ' If several flags are set, all their strings and boxes toggle, and the button keeps the
        ' colour from the last block that ran.
        If scan_scan_active = True Or scan_scan_last_active = True Then
            ' Character 1 of scan_banks holds bank 1: '0' means the bank is in the scan (box
            ' ticked, button green) and '1' means it is left out. The click flips it, so with
            ' scan_banks starting '01' it becomes '11', CheckBoxSB1 is cleared and the button
            ' turns grey.
            If Mid(scan_banks, 1, 1) = "0" Then
                CheckBoxSB1.Checked = False
                ' The Mid statement overwrites one character in place, leaving the string's length
                ' and the other banks unchanged.
                Mid(scan_banks, 1, 1) = "1"
                ButtonDropBank1.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSB1.Checked = True
                Mid(scan_banks, 1, 1) = "0"
                ButtonDropBank1.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        ' Custom scan uses the same '0' in, '1' out code in custom_scan_banks, mirrored by the CSB
        ' checkboxes.
        If custom_scan_active = True Or custom_scan_last_active = True Then
            If Mid(custom_scan_banks, 1, 1) = "0" Then
                CheckBoxCSB1.Checked = False
                Mid(custom_scan_banks, 1, 1) = "1"
                ButtonDropBank1.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxCSB1.Checked = True
                Mid(custom_scan_banks, 1, 1) = "0"
                ButtonDropBank1.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        ' Service banks use service_banks and the SVC checkboxes in the same way.
        If service_scan_active = True Or service_scan_last_active = True Then
            If Mid(service_banks, 1, 1) = "0" Then
                CheckBoxSVC1.Checked = False
                Mid(service_banks, 1, 1) = "1"
                ButtonDropBank1.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSVC1.Checked = True
                Mid(service_banks, 1, 1) = "0"
                ButtonDropBank1.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        ' This is reached only after all three blocks, so the flag covers every checkbox change
        ' above.
        scanner_sync = False
    End Sub

    'when user presses bank buttons
    Private Sub ButtonDropBank2_Click(ByVal Button As System.Object, ByVal e As System.EventArgs) Handles ButtonDropBank2.Click
        ' Works like bank 1, using key '2' and character 2 of each bank string.
        If scanner_scanning = False Then Exit Sub

        If cc_only_mode Then Exit Sub
        Key_Press("2")
        If rc <> 0 Then Exit Sub
        scanner_sync = True

        If scan_scan_active = True Or scan_scan_last_active = True Then
            ' With scan_banks '10', character 2 is '0', so CheckBoxSB2 is cleared and the string
            ' becomes '11'.
            If Mid(scan_banks, 2, 1) = "0" Then
                CheckBoxSB2.Checked = False
                Mid(scan_banks, 2, 1) = "1"
                ButtonDropBank2.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSB2.Checked = True
                Mid(scan_banks, 2, 1) = "0"
                ButtonDropBank2.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        If custom_scan_active = True Or custom_scan_last_active = True Then
            If Mid(custom_scan_banks, 2, 1) = "0" Then
                CheckBoxCSB2.Checked = False
                Mid(custom_scan_banks, 2, 1) = "1"
                ButtonDropBank2.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxCSB2.Checked = True
                Mid(custom_scan_banks, 2, 1) = "0"
                ButtonDropBank2.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        If service_scan_active = True Or service_scan_last_active = True Then
            If Mid(service_banks, 2, 1) = "0" Then
                CheckBoxSVC2.Checked = False
                Mid(service_banks, 2, 1) = "1"
                ButtonDropBank2.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSVC2.Checked = True
                Mid(service_banks, 2, 1) = "0"
                ButtonDropBank2.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        scanner_sync = False
    End Sub

    'when user presses bank buttons
    Private Sub ButtonDropBank3_Click(ByVal Button As System.Object, ByVal e As System.EventArgs) Handles ButtonDropBank3.Click
        ' Works like bank 1, using key '3' and character 3 of each bank string.
        If scanner_scanning = False Then Exit Sub

        If cc_only_mode Then Exit Sub
        Key_Press("3")
        If rc <> 0 Then Exit Sub
        scanner_sync = True

        If scan_scan_active = True Or scan_scan_last_active = True Then
            If Mid(scan_banks, 3, 1) = "0" Then
                CheckBoxSB3.Checked = False
                Mid(scan_banks, 3, 1) = "1"
                ButtonDropBank3.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSB3.Checked = True
                Mid(scan_banks, 3, 1) = "0"
                ButtonDropBank3.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        If custom_scan_active = True Or custom_scan_last_active = True Then
            If Mid(custom_scan_banks, 3, 1) = "0" Then
                CheckBoxCSB3.Checked = False
                Mid(custom_scan_banks, 3, 1) = "1"
                ButtonDropBank3.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxCSB3.Checked = True
                Mid(custom_scan_banks, 3, 1) = "0"
                ButtonDropBank3.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        If service_scan_active = True Or service_scan_last_active = True Then
            If Mid(service_banks, 3, 1) = "0" Then
                CheckBoxSVC3.Checked = False
                Mid(service_banks, 3, 1) = "1"
                ButtonDropBank3.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSVC3.Checked = True
                Mid(service_banks, 3, 1) = "0"
                ButtonDropBank3.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        scanner_sync = False
    End Sub

    'when user presses bank buttons
    Private Sub ButtonDropBank4_Click(ByVal Button As System.Object, ByVal e As System.EventArgs) Handles ButtonDropBank4.Click
        ' Works like bank 1, using key '4' and character 4 of each bank string.
        If scanner_scanning = False Then Exit Sub

        If cc_only_mode Then Exit Sub
        Key_Press("4")
        If rc <> 0 Then Exit Sub
        scanner_sync = True

        If scan_scan_active = True Or scan_scan_last_active = True Then
            If Mid(scan_banks, 4, 1) = "0" Then
                CheckBoxSB4.Checked = False
                Mid(scan_banks, 4, 1) = "1"
                ButtonDropBank4.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSB4.Checked = True
                Mid(scan_banks, 4, 1) = "0"
                ButtonDropBank4.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        If custom_scan_active = True Or custom_scan_last_active = True Then
            If Mid(custom_scan_banks, 4, 1) = "0" Then
                CheckBoxCSB4.Checked = False
                Mid(custom_scan_banks, 4, 1) = "1"
                ButtonDropBank4.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxCSB4.Checked = True
                Mid(custom_scan_banks, 4, 1) = "0"
                ButtonDropBank4.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        If service_scan_active = True Or service_scan_last_active = True Then
            If Mid(service_banks, 4, 1) = "0" Then
                CheckBoxSVC4.Checked = False
                Mid(service_banks, 4, 1) = "1"
                ButtonDropBank4.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSVC4.Checked = True
                Mid(service_banks, 4, 1) = "0"
                ButtonDropBank4.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        scanner_sync = False
    End Sub

    'when user presses bank buttons
    Private Sub ButtonDropBank5_Click(ByVal Button As System.Object, ByVal e As System.EventArgs) Handles ButtonDropBank5.Click
        ' Works like bank 1, using key '5' and character 5 of each bank string.
        If scanner_scanning = False Then Exit Sub

        If cc_only_mode Then Exit Sub
        Key_Press("5")
        If rc <> 0 Then Exit Sub
        scanner_sync = True

        If scan_scan_active = True Or scan_scan_last_active = True Then
            If Mid(scan_banks, 5, 1) = "0" Then
                CheckBoxSB5.Checked = False
                Mid(scan_banks, 5, 1) = "1"
                ButtonDropBank5.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSB5.Checked = True
                Mid(scan_banks, 5, 1) = "0"
                ButtonDropBank5.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        If custom_scan_active = True Or custom_scan_last_active = True Then
            If Mid(custom_scan_banks, 5, 1) = "0" Then
                CheckBoxCSB5.Checked = False
                Mid(custom_scan_banks, 5, 1) = "1"
                ButtonDropBank5.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxCSB5.Checked = True
                Mid(custom_scan_banks, 5, 1) = "0"
                ButtonDropBank5.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        If service_scan_active = True Or service_scan_last_active = True Then
            If Mid(service_banks, 5, 1) = "0" Then
                CheckBoxSVC5.Checked = False
                Mid(service_banks, 5, 1) = "1"
                ButtonDropBank5.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSVC5.Checked = True
                Mid(service_banks, 5, 1) = "0"
                ButtonDropBank5.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        scanner_sync = False
    End Sub

    'when user presses bank buttons
    Private Sub ButtonDropBank6_Click(ByVal Button As System.Object, ByVal e As System.EventArgs) Handles ButtonDropBank6.Click
        ' Works like bank 1, using key '6' and character 6 of each bank string.
        If scanner_scanning = False Then Exit Sub

        If cc_only_mode Then Exit Sub
        Key_Press("6")
        If rc <> 0 Then Exit Sub
        scanner_sync = True

        If scan_scan_active = True Or scan_scan_last_active = True Then
            If Mid(scan_banks, 6, 1) = "0" Then
                CheckBoxSB6.Checked = False
                Mid(scan_banks, 6, 1) = "1"
                ButtonDropBank6.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSB6.Checked = True
                Mid(scan_banks, 6, 1) = "0"
                ButtonDropBank6.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        If custom_scan_active = True Or custom_scan_last_active = True Then
            If Mid(custom_scan_banks, 6, 1) = "0" Then
                CheckBoxCSB6.Checked = False
                Mid(custom_scan_banks, 6, 1) = "1"
                ButtonDropBank6.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxCSB6.Checked = True
                Mid(custom_scan_banks, 6, 1) = "0"
                ButtonDropBank6.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        If service_scan_active = True Or service_scan_last_active = True Then
            If Mid(service_banks, 6, 1) = "0" Then
                CheckBoxSVC6.Checked = False
                Mid(service_banks, 6, 1) = "1"
                ButtonDropBank6.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSVC6.Checked = True
                Mid(service_banks, 6, 1) = "0"
                ButtonDropBank6.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        scanner_sync = False
    End Sub

    'when user presses bank buttons
    Private Sub ButtonDropBank7_Click(ByVal Button As System.Object, ByVal e As System.EventArgs) Handles ButtonDropBank7.Click
        ' Works like bank 1, using key '7' and character 7, with one extra check after the key
        ' press.
        If scanner_scanning = False Then Exit Sub

        If cc_only_mode Then Exit Sub
        Key_Press("7")
        If rc <> 0 Then Exit Sub
        ' Unlike the other bank handlers, function_active stops the form update after key '7' has
        ' already been sent. The bank strings and boxes stay unchanged even though the scanner
        ' received the key.
        If function_active Then Exit Sub
        scanner_sync = True

        If scan_scan_active = True Or scan_scan_last_active = True Then
            If Mid(scan_banks, 7, 1) = "0" Then
                CheckBoxSB7.Checked = False
                Mid(scan_banks, 7, 1) = "1"
                ButtonDropBank7.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSB7.Checked = True
                Mid(scan_banks, 7, 1) = "0"
                ButtonDropBank7.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        If custom_scan_active = True Or custom_scan_last_active = True Then
            If Mid(custom_scan_banks, 7, 1) = "0" Then
                CheckBoxCSB7.Checked = False
                Mid(custom_scan_banks, 7, 1) = "1"
                ButtonDropBank7.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxCSB7.Checked = True
                Mid(custom_scan_banks, 7, 1) = "0"
                ButtonDropBank7.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        If service_scan_active = True Or service_scan_last_active = True Then
            If Mid(service_banks, 7, 1) = "0" Then
                CheckBoxSVC7.Checked = False
                Mid(service_banks, 7, 1) = "1"
                ButtonDropBank7.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSVC7.Checked = True
                Mid(service_banks, 7, 1) = "0"
                ButtonDropBank7.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        scanner_sync = False
    End Sub

    'when user presses bank buttons
    Private Sub ButtonDropBank8_Click(ByVal Button As System.Object, ByVal e As System.EventArgs) Handles ButtonDropBank8.Click
        ' Works like bank 1 for the scan and custom strings, using key '8' and character 8.
        If scanner_scanning = False Then Exit Sub

        If cc_only_mode Then Exit Sub
        Key_Press("8")
        If rc <> 0 Then Exit Sub
        scanner_sync = True

        If scan_scan_active = True Or scan_scan_last_active = True Then
            If Mid(scan_banks, 8, 1) = "0" Then
                CheckBoxSB8.Checked = False
                Mid(scan_banks, 8, 1) = "1"
                ButtonDropBank8.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxSB8.Checked = True
                Mid(scan_banks, 8, 1) = "0"
                ButtonDropBank8.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        If custom_scan_active = True Or custom_scan_last_active = True Then
            If Mid(custom_scan_banks, 8, 1) = "0" Then
                CheckBoxCSB8.Checked = False
                Mid(custom_scan_banks, 8, 1) = "1"
                ButtonDropBank8.BackColor = System.Drawing.SystemColors.Control
            Else
                CheckBoxCSB8.Checked = True
                Mid(custom_scan_banks, 8, 1) = "0"
                ButtonDropBank8.BackColor = System.Drawing.Color.LightGreen
            End If
        End If

        ' Service bank 8 is toggled only when bc125at or ubc126at is set. For other models,
        ' service_banks and CheckBoxSVC8 are left untouched, which matches Scanner_Update_Display
        ' keeping that button grey in service mode.
        If bc125at = True Then
            If service_scan_active = True Or service_scan_last_active = True Then
                If Mid(service_banks, 8, 1) = "0" Then
                    CheckBoxSVC8.Checked = False
                    Mid(service_banks, 8, 1) = "1"
                    ButtonDropBank8.BackColor = System.Drawing.SystemColors.Control
                Else
                    CheckBoxSVC8.Checked = True
                    Mid(service_banks, 8, 1) = "0"
                    ButtonDropBank8.BackColor = System.Drawing.Color.LightGreen
                End If
            End If
        End If

        ' The ubc126at gets the same toggle on its own bank 8.
        If ubc126at = True Then
            If service_scan_active = True Or service_scan_last_active = True Then
                If Mid(service_banks, 8, 1) = "0" Then
                    CheckBoxSVC8.Checked = False
                    Mid(service_banks, 8, 1) = "1"
                    ButtonDropBank8.BackColor = System.Drawing.SystemColors.Control
                Else
                    CheckBoxSVC8.Checked = True
                    Mid(service_banks, 8, 1) = "0"
                    ButtonDropBank8.BackColor = System.Drawing.Color.LightGreen
                End If
            End If
        End If

        ' scanner_sync is cleared only once every block above has run.
        scanner_sync = False
    End Sub

#End Region

#End Region

End Class
