Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when the load-scanner-settings menu item is clicked. It asks for a .txt file, records
    ''' the file's folder and path in form fields, optionally calls LoadPREVfile, and then passes
    ''' the path to Scanner_Data_File_Read.
    ''' </summary>
    Private Sub LoadToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LoadScannerSettingsToolStripMenuItem.Click
        ' This entry and the matching "<=" entry at the end mark the handler in the log. The
        ' closing entry is written only when a file has been read.
        WriteLog("=> LoadToolStripMenuItem")
        ' Holds the path the dialog returned. It is assigned only on the branch where FileName is
        ' not Nothing.
        Dim fname As String
        ' The loop has no condition of its own. It is left through Exit Sub on an empty name or
        ' through Exit Do after a load.
        Do
            ' file_directory is form state that is read on every pass before the dialog opens. The
            ' assignment further down changes it, so each pick moves the start folder for the next
            ' dialog.
            OpenFileDialog.InitialDirectory = file_directory
            ' Cleared on every pass so that a cancelled dialog leaves an empty name rather than
            ' the previous selection, which would otherwise reload the last file.
            OpenFileDialog.FileName = ""
            ' The filter string pairs a display label with a pattern, separated by "|". With only
            ' one pair, the dialog offers *.txt files alone.
            OpenFileDialog.Filter = "Text File (*.txt)|*.txt"
            ' AddExtension lets the dialog add an extension to a name the user typed without one.
            OpenFileDialog.AddExtension = True
            ' With ValidateNames set, the dialog itself rejects names with invalid path characters
            ' before it closes.
            OpenFileDialog.ValidateNames = True
            ' The dialog result is not checked; cancel is detected only through the empty FileName
            ' test below.
            OpenFileDialog.ShowDialog()
            ' When FileName is Nothing the loop goes round and shows the dialog again. The loop
            ' ends only by cancelling or by loading a file.
            If IsNothing(OpenFileDialog.FileName) Then
            Else
                ' Because FileName was cleared before ShowDialog, this is the selected path after
                ' OK, or "" after Cancel.
                fname = OpenFileDialog.FileName
                ' The empty name is the only cancel signal the method uses. Any non-empty path,
                ' even one that no longer exists, goes on to the load branch.
                If fname = "" Then
                    ' Cancelling leaves the method here, so the closing log entry is not written
                    ' in that case.
                    Exit Sub
                Else
                    ' Kept so that the next dialog opens in the folder of the file just chosen.
                    file_directory = IO.Path.GetDirectoryName(fname)

                    ' The field is set before the optional LoadPREVfile call, so it already holds
                    ' the new path while that call runs. The same field is then passed to
                    ' Scanner_Data_File_Read.
                    scanner_settings_file = fname
                    ' LoadPREVfile runs before Scanner_Data_File_Read, while the previous settings are
                    ' still in place.
                    If autoprev_flag = True Then
                        ' Called only when autoprev_flag is True. With the flag False, the method
                        ' goes straight from recording the path to reading the file.
                        LoadPREVfile()
                    End If

                    ' The read is not wrapped in a Try here. If it throws, the exception leaves
                    ' this handler, and neither Exit Do nor the closing log entry is reached.
                    Scanner_Data_File_Read(scanner_settings_file)
                    ' Leaves the loop after one successful selection, so the dialog is not shown
                    ' again and control falls through to the closing log entry.
                    Exit Do
                End If
            End If
        Loop
        ' Reached only on the load path. The cancel path returns earlier through Exit Sub.
        WriteLog("<=LoadToolStripMenuItem")
    End Sub

    ''' <summary>
    ''' Copies tooltips onto the ten drop-bank buttons according to the active scan mode. The mode
    ''' flags are tested in a fixed order, so if several are True, scan-bank mode wins over custom,
    ''' and custom wins over service. In scan and service modes the text is copied from the matching
    ''' checkbox's current tooltip, so those checkbox tooltips must be set before this runs or the
    ''' buttons get stale or empty text.
    ''' </summary>
    Private Sub FillScanBankCheckBoxToolTips()
        ' i is the 1-based bank number. It selects the array slot where one is read and, through
        ' Select Case, the matching button.
        Dim i As Integer
        ' Only banks 1 to number_scan_banks are touched. A count of zero or less changes nothing,
        ' any pass above 10 matches no case, and buttons beyond the count keep whatever tooltip
        ' they had before.
        For i = 1 To number_scan_banks
            ' The mode flags are tested again on every pass. Nothing in the loop changes them, so
            ' every bank in one call gets tooltips from the same mode.
            If scan_scan_active = True Then
                ' The buttons and checkboxes are separate named fields rather than an array, so
                ' each bank number is matched to its controls by hand. A pass with i above 10
                ' falls through every case and changes nothing.
                Select Case i
                    Case 1
                        ' ToolTip.GetToolTip returns an empty string for a control with no
                        ' tooltip. An unset checkbox therefore gives its button an empty tooltip,
                        ' which removes any earlier text.
                        ToolTip1.SetToolTip(ButtonDropBank1, ToolTip1.GetToolTip(CheckBoxSB1))
                    Case 2
                        ToolTip1.SetToolTip(ButtonDropBank2, ToolTip1.GetToolTip(CheckBoxSB2))
                    Case 3
                        ToolTip1.SetToolTip(ButtonDropBank3, ToolTip1.GetToolTip(CheckBoxSB3))
                    Case 4
                        ToolTip1.SetToolTip(ButtonDropBank4, ToolTip1.GetToolTip(CheckBoxSB4))
                    Case 5
                        ToolTip1.SetToolTip(ButtonDropBank5, ToolTip1.GetToolTip(CheckBoxSB5))
                    Case 6
                        ToolTip1.SetToolTip(ButtonDropBank6, ToolTip1.GetToolTip(CheckBoxSB6))
                    Case 7
                        ToolTip1.SetToolTip(ButtonDropBank7, ToolTip1.GetToolTip(CheckBoxSB7))
                    Case 8
                        ToolTip1.SetToolTip(ButtonDropBank8, ToolTip1.GetToolTip(CheckBoxSB8))
                    Case 9
                        ToolTip1.SetToolTip(ButtonDropBank9, ToolTip1.GetToolTip(CheckBoxSB9))
                    Case 10
                        ToolTip1.SetToolTip(ButtonDropBank10, ToolTip1.GetToolTip(CheckBoxSB10))
                End Select
            ElseIf custom_scan_active = True Then
                ' The custom arrays are read from index 1, so each needs an upper bound of at
                ' least number_scan_banks or this throws IndexOutOfRangeException. For a bank
                ' named Air the text is "Enable/Disable Air -> ", then the start frequency as
                ' formatted by FreqMHz, a hyphen, the end frequency the same way, and "MHz".
                Dim stooltip As String = ""
                ' All ten cases build the same text from index i and differ only in the button
                ' that receives it. Passes above 10 match no case, so the custom arrays are never
                ' read past index 10 here.
                Select Case i
                    Case 1
                        ' The text is taken straight from FreqMHz. "MHz" is appended directly
                        ' after the end frequency, with no space added by this method.
                        stooltip = "Enable/Disable " & custom_scan_bank_name(i) & " -> " &
                                   FreqMHz(custom_scan_banks_start_freq(i)) & "-" &
                                   FreqMHz(custom_scan_banks_end_freq(i)) & "MHz"
                        ' Whatever FreqMHz returns, the text is set even when the start frequency
                        ' is higher than the end, because no ordering check is made here.
                        ToolTip1.SetToolTip(ButtonDropBank1, stooltip)
                    Case 2
                        stooltip = "Enable/Disable " & custom_scan_bank_name(i) & " -> " &
                                   FreqMHz(custom_scan_banks_start_freq(i)) & "-" &
                                   FreqMHz(custom_scan_banks_end_freq(i)) & "MHz"
                        ToolTip1.SetToolTip(ButtonDropBank2, stooltip)
                    Case 3
                        stooltip = "Enable/Disable " & custom_scan_bank_name(i) & " -> " &
                                   FreqMHz(custom_scan_banks_start_freq(i)) & "-" &
                                   FreqMHz(custom_scan_banks_end_freq(i)) & "MHz"
                        ToolTip1.SetToolTip(ButtonDropBank3, stooltip)
                    Case 4
                        stooltip = "Enable/Disable " & custom_scan_bank_name(i) & " -> " &
                                   FreqMHz(custom_scan_banks_start_freq(i)) & "-" &
                                   FreqMHz(custom_scan_banks_end_freq(i)) & "MHz"
                        ToolTip1.SetToolTip(ButtonDropBank4, stooltip)
                    Case 5
                        stooltip = "Enable/Disable " & custom_scan_bank_name(i) & " -> " &
                                   FreqMHz(custom_scan_banks_start_freq(i)) & "-" &
                                   FreqMHz(custom_scan_banks_end_freq(i)) & "MHz"
                        ToolTip1.SetToolTip(ButtonDropBank5, stooltip)
                    Case 6
                        stooltip = "Enable/Disable " & custom_scan_bank_name(i) & " -> " &
                                   FreqMHz(custom_scan_banks_start_freq(i)) & "-" &
                                   FreqMHz(custom_scan_banks_end_freq(i)) & "MHz"
                        ToolTip1.SetToolTip(ButtonDropBank6, stooltip)
                    Case 7
                        stooltip = "Enable/Disable " & custom_scan_bank_name(i) & " -> " &
                                   FreqMHz(custom_scan_banks_start_freq(i)) & "-" &
                                   FreqMHz(custom_scan_banks_end_freq(i)) & "MHz"
                        ToolTip1.SetToolTip(ButtonDropBank7, stooltip)
                    Case 8
                        stooltip = "Enable/Disable " & custom_scan_bank_name(i) & " -> " &
                                   FreqMHz(custom_scan_banks_start_freq(i)) & "-" &
                                   FreqMHz(custom_scan_banks_end_freq(i)) & "MHz"
                        ToolTip1.SetToolTip(ButtonDropBank8, stooltip)
                    Case 9
                        stooltip = "Enable/Disable " & custom_scan_bank_name(i) & " -> " &
                                   FreqMHz(custom_scan_banks_start_freq(i)) & "-" &
                                   FreqMHz(custom_scan_banks_end_freq(i)) & "MHz"
                        ToolTip1.SetToolTip(ButtonDropBank9, stooltip)
                    Case 10
                        stooltip = "Enable/Disable " & custom_scan_bank_name(i) & " -> " &
                                   FreqMHz(custom_scan_banks_start_freq(i)) & "-" &
                                   FreqMHz(custom_scan_banks_end_freq(i)) & "MHz"
                        ToolTip1.SetToolTip(ButtonDropBank10, stooltip)
                End Select
            ElseIf service_scan_active = True Then
                ' Service mode copies the CheckBoxSVC tooltips as they stand, so those checkboxes
                ' must already carry the service names.
                Select Case i
                    ' Each case mirrors the scan-bank branch but reads from the CheckBoxSVC set
                    ' instead of CheckBoxSB. An empty service checkbox tooltip likewise clears the
                    ' button's tooltip.
                    Case 1
                        ToolTip1.SetToolTip(ButtonDropBank1, ToolTip1.GetToolTip(CheckBoxSVC1))
                    Case 2
                        ToolTip1.SetToolTip(ButtonDropBank2, ToolTip1.GetToolTip(CheckBoxSVC2))
                    Case 3
                        ToolTip1.SetToolTip(ButtonDropBank3, ToolTip1.GetToolTip(CheckBoxSVC3))
                    Case 4
                        ToolTip1.SetToolTip(ButtonDropBank4, ToolTip1.GetToolTip(CheckBoxSVC4))
                    Case 5
                        ToolTip1.SetToolTip(ButtonDropBank5, ToolTip1.GetToolTip(CheckBoxSVC5))
                    Case 6
                        ToolTip1.SetToolTip(ButtonDropBank6, ToolTip1.GetToolTip(CheckBoxSVC6))
                    Case 7
                        ToolTip1.SetToolTip(ButtonDropBank7, ToolTip1.GetToolTip(CheckBoxSVC7))
                    Case 8
                        ToolTip1.SetToolTip(ButtonDropBank8, ToolTip1.GetToolTip(CheckBoxSVC8))
                    Case 9
                        ToolTip1.SetToolTip(ButtonDropBank9, ToolTip1.GetToolTip(CheckBoxSVC9))
                    Case 10
                        ToolTip1.SetToolTip(ButtonDropBank10, ToolTip1.GetToolTip(CheckBoxSVC10))
                End Select
            Else
                ' With no mode flag set, the buttons get plain numbered text such as
                ' "Enable/Disable Bank 4". This differs from the checkbox default "Enable/Disable
                ' Scan Bank 4".
                Select Case i
                    ' The defaults are fixed literals for each case, not built from i. Changing
                    ' the wording means editing all ten lines.
                    Case 1
                        ToolTip1.SetToolTip(ButtonDropBank1, "Enable/Disable Bank 1")
                    Case 2
                        ToolTip1.SetToolTip(ButtonDropBank2, "Enable/Disable Bank 2")
                    Case 3
                        ToolTip1.SetToolTip(ButtonDropBank3, "Enable/Disable Bank 3")
                    Case 4
                        ToolTip1.SetToolTip(ButtonDropBank4, "Enable/Disable Bank 4")
                    Case 5
                        ToolTip1.SetToolTip(ButtonDropBank5, "Enable/Disable Bank 5")
                    Case 6
                        ToolTip1.SetToolTip(ButtonDropBank6, "Enable/Disable Bank 6")
                    Case 7
                        ToolTip1.SetToolTip(ButtonDropBank7, "Enable/Disable Bank 7")
                    Case 8
                        ToolTip1.SetToolTip(ButtonDropBank8, "Enable/Disable Bank 8")
                    Case 9
                        ToolTip1.SetToolTip(ButtonDropBank9, "Enable/Disable Bank 9")
                    Case 10
                        ToolTip1.SetToolTip(ButtonDropBank10, "Enable/Disable Bank 10")
                End Select
            End If
        Next
    End Sub

    ''' <summary>
    ''' Sets the scan-bank checkbox tooltips here, and the goto and select-all button tooltips on
    ''' FormScanChannels, from scan_banks_bank_name. In scan-bank mode this has to run before
    ''' FillScanBankCheckBoxToolTips, because that method copies the checkbox tooltips set here onto
    ''' the drop buttons.
    ''' </summary>
    Public Sub Set_Scan_Bank_Tool_Tips()
        ' Int32 is the same type as Integer, which the drop-bank method uses for its counter.
        Dim i As Int32

        ' scan_banks_bank_name is read from index 1, so it needs an upper bound of at least
        ' number_scan_banks, and index 0 is never read. Banks beyond the count, and any pass above
        ' 10, leave their controls unchanged.
        For i = 1 To number_scan_banks

            ' The ten If blocks are separate tests, not an ElseIf chain. Each pass checks all ten,
            ' and for i from 1 to 10 exactly one of them matches.
            If i = 1 Then
                ' In Visual Basic a Nothing string compares equal to "", so an unset name also
                ' falls to the numbered defaults. For example, bank 3 gets "Enable/Disable Scan
                ' Bank 3", "Goto Bank 3" and "Select/Deselect All Bank 3".
                If scan_banks_bank_name(i) <> "" Then
                    ' The checkbox receives the bare bank name, without the "Enable/Disable"
                    ' prefix used by the default. In scan-bank mode, FillScanBankCheckBoxToolTips
                    ' copies this same bare name onto ButtonDropBank1.
                    ToolTip1.SetToolTip(CheckBoxSB1, scan_banks_bank_name(i))
                    ' FormScanChannels is used through its Visual Basic default instance, so these
                    ' calls change that one form object and create it if it does not exist yet.
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGoToBank1,
                                                                "Goto " & scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB1,
                                                                "Select/Deselect All " & scan_banks_bank_name(i))
                Else
                    ' The & operator converts i to text, so this branch gives "Enable/Disable Scan
                    ' Bank 1". In the other blocks the number follows the bank.
                    ToolTip1.SetToolTip(CheckBoxSB1, "Enable/Disable Scan Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGoToBank1,
                                                                "Goto Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB1,
                                                                "Select/Deselect All Bank " & i)
                End If
            End If
            ' Bank 2 follows the same pattern, with CheckBoxSB2 and the bank 2 buttons on
            ' FormScanChannels.
            If i = 2 Then
                ' A name consisting only of spaces is not equal to "", so it is used as is and
                ' gives a blank-looking tooltip and "Goto " followed by spaces.
                If scan_banks_bank_name(i) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxSB2, scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGoToBank2,
                                                                "Goto " & scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB2,
                                                                "Select/Deselect All " & scan_banks_bank_name(i))
                Else
                    ToolTip1.SetToolTip(CheckBoxSB2, "Enable/Disable Scan Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGoToBank2,
                                                                "Goto Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB2,
                                                                "Select/Deselect All Bank " & i)
                End If
            End If
            If i = 3 Then
                If scan_banks_bank_name(i) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxSB3, scan_banks_bank_name(i))
                    ' Visual Basic names are not case-sensitive, so ButtonGotoBank3 and the
                    ' ButtonGoToBank spelling used for banks 1, 2 and 4 both bind to the designer
                    ' fields whatever their casing.
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank3,
                                                                "Goto " & scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB3,
                                                                "Select/Deselect All " & scan_banks_bank_name(i))
                Else
                    ToolTip1.SetToolTip(CheckBoxSB3, "Enable/Disable Scan Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank3,
                                                                "Goto Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB3,
                                                                "Select/Deselect All Bank " & i)
                End If
            End If
            ' Bank 4 follows the same pattern. If a block is changed, the checkbox text and both
            ' FormScanChannels buttons must be kept in step, or the two forms will show different
            ' names for the same bank.
            If i = 4 Then
                If scan_banks_bank_name(i) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxSB4, scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGoToBank4,
                                                                "Goto " & scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB4,
                                                                "Select/Deselect All " & scan_banks_bank_name(i))
                Else
                    ToolTip1.SetToolTip(CheckBoxSB4, "Enable/Disable Scan Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGoToBank4,
                                                                "Goto Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB4,
                                                                "Select/Deselect All Bank " & i)
                End If
            End If
            ' Banks 5 to 10 repeat the same three-tooltip update. Only the control names change
            ' with the bank number.
            If i = 5 Then
                If scan_banks_bank_name(i) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxSB5, scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank5,
                                                                "Goto " & scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB5,
                                                                "Select/Deselect All " & scan_banks_bank_name(i))
                Else
                    ToolTip1.SetToolTip(CheckBoxSB5, "Enable/Disable Scan Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank5,
                                                                "Goto Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB5,
                                                                "Select/Deselect All Bank " & i)
                End If
            End If
            If i = 6 Then
                If scan_banks_bank_name(i) <> "" Then
                    ' With a name such as "Air" in slot 6, this sets "Air" on CheckBoxSB6, "Goto
                    ' Air" on ButtonGotoBank6, and "Select/Deselect All Air" on ButtonSelectB6.
                    ToolTip1.SetToolTip(CheckBoxSB6, scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank6,
                                                                "Goto " & scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB6,
                                                                "Select/Deselect All " & scan_banks_bank_name(i))
                Else
                    ToolTip1.SetToolTip(CheckBoxSB6, "Enable/Disable Scan Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank6,
                                                                "Goto Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB6,
                                                                "Select/Deselect All Bank " & i)
                End If
            End If
            If i = 7 Then
                If scan_banks_bank_name(i) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxSB7, scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank7,
                                                                "Goto " & scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB7,
                                                                "Select/Deselect All " & scan_banks_bank_name(i))
                Else
                    ' The default for bank 7 is "Enable/Disable Scan Bank 7", which is the text
                    ' FillScanBankCheckBoxToolTips later copies to ButtonDropBank7 in scan-bank
                    ' mode.
                    ToolTip1.SetToolTip(CheckBoxSB7, "Enable/Disable Scan Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank7,
                                                                "Goto Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB7,
                                                                "Select/Deselect All Bank " & i)
                End If
            End If
            If i = 8 Then
                If scan_banks_bank_name(i) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxSB8, scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank8,
                                                                "Goto " & scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB8,
                                                                "Select/Deselect All " & scan_banks_bank_name(i))
                Else
                    ToolTip1.SetToolTip(CheckBoxSB8, "Enable/Disable Scan Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank8,
                                                                "Goto Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB8,
                                                                "Select/Deselect All Bank " & i)
                End If
            End If
            If i = 9 Then
                If scan_banks_bank_name(i) <> "" Then
                    ToolTip1.SetToolTip(CheckBoxSB9, scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank9,
                                                                "Goto " & scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB9,
                                                                "Select/Deselect All " & scan_banks_bank_name(i))
                Else
                    ToolTip1.SetToolTip(CheckBoxSB9, "Enable/Disable Scan Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank9,
                                                                "Goto Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB9,
                                                                "Select/Deselect All Bank " & i)
                End If
            End If
            ' Bank 10 is the last bank with controls. Passes above 10 skip every block, so
            ' scan_banks_bank_name is never read past index 10 by this method.
            If i = 10 Then
                If scan_banks_bank_name(i) <> "" Then
                    ' After this call, a later call to FillScanBankCheckBoxToolTips in scan-bank
                    ' mode copies this text onto ButtonDropBank10.
                    ToolTip1.SetToolTip(CheckBoxSB10, scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank10,
                                                                "Goto " & scan_banks_bank_name(i))
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB10,
                                                                "Select/Deselect All " & scan_banks_bank_name(i))
                Else
                    ToolTip1.SetToolTip(CheckBoxSB10, "Enable/Disable Scan Bank " & i)
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonGotoBank10,
                                                                "Goto Bank " & i)
                    ' The select-all button receives the same numbered default as the goto button,
                    ' so both FormScanChannels buttons for a bank always use the same name or the
                    ' same number.
                    FormScanChannels.ToolTip1.SetToolTip(FormScanChannels.ButtonSelectB10,
                                                                "Select/Deselect All Bank " & i)
                End If
            End If

        Next
    End Sub

End Class
