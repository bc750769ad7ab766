' Loads and saves the scanner's banks, channels and search limits as RSF text files, and also sets
' the band plan defaults and handles a few small form buttons. Loading runs from the file dialog
' to an optional PREV backup and then to RSF_Data_File_Read. That method resets all shared scanner
' arrays to defaults, splits the text into lines and passes [C-BANK], [C-CHAN] and [SRLIMIT]
' records to SRFC0 and SRLIMIT0. RSF_Data_File_Save walks the same scan_banks_* and
' custom_scan_banks_* arrays and writes records in the field order those parsers count. The bank
' number from the latest [C-BANK] line carries over to the [C-CHAN] lines after it, so channel
' records must follow their bank record.
Imports System.IO
Imports System.IO.Ports
Imports System.Timers
Imports Un4seen.Bass

Imports VB = Microsoft.VisualBasic

Partial Public Class FormMain
    Inherits Form


#Region "Band Plan"

    ''' <summary>
    ''' Fills two band plans (first index 1 and 2) with 25 rows each; every row sets the working
    ''' step and modulation and the _default copies to identical values. Ranges are "low - high"
    ''' strings, and steps keep two integer digits and two decimals, e.g. "05.00" and "08.33".
    ''' </summary>
    Private Sub SetBandPlanLimitsDefaults()
        ' Defaults are the US models
        ' All of the frequency ranges, steps, modulation modes are hard coded and come from the User Manual US Frequency Allocation Table BC125AT & BC126AT - Band Plan 1
        ' Band Plan 1 - Default
        band_range(1, 1) = "25 - 28" : band_step(1, 1) = "05.00" : band_mod(1, 1) = "FM" : band_step_default(1, 1) = "05.00" : band_mod_default(1, 1) = "FM"
        band_range(1, 2) = "28 - 30" : band_step(1, 2) = "05.00" : band_mod(1, 2) = "FM" : band_step_default(1, 2) = "05.00" : band_mod_default(1, 2) = "FM"
        band_range(1, 3) = "30 - 50" : band_step(1, 3) = "05.00" : band_mod(1, 3) = "FM" : band_step_default(1, 3) = "05.00" : band_mod_default(1, 3) = "FM"
        band_range(1, 4) = "50 - 80" : band_step(1, 4) = "05.00" : band_mod(1, 4) = "FM" : band_step_default(1, 4) = "05.00" : band_mod_default(1, 4) = "FM"
        band_range(1, 5) = "80 - 83" : band_step(1, 5) = "05.00" : band_mod(1, 5) = "FM" : band_step_default(1, 5) = "05.00" : band_mod_default(1, 5) = "FM"
        band_range(1, 6) = "83 - 84" : band_step(1, 6) = "05.00" : band_mod(1, 6) = "FM" : band_step_default(1, 6) = "05.00" : band_mod_default(1, 6) = "FM"
        band_range(1, 7) = "84 - 88" : band_step(1, 7) = "05.00" : band_mod(1, 7) = "FM" : band_step_default(1, 7) = "05.00" : band_mod_default(1, 7) = "FM"
        ' Plan 1 uses FM everywhere except rows 8 and 19, which use AM with steps 08.33 and 12.50.
        band_range(1, 8) = "108 - 137" : band_step(1, 8) = "08.33" : band_mod(1, 8) = "AM" : band_step_default(1, 8) = "08.33" : band_mod_default(1, 8) = "AM"
        band_range(1, 9) = "137 - 138" : band_step(1, 9) = "06.25" : band_mod(1, 9) = "FM" : band_step_default(1, 9) = "06.25" : band_mod_default(1, 9) = "FM"
        band_range(1, 10) = "138 - 144" : band_step(1, 10) = "06.25" : band_mod(1, 10) = "FM" : band_step_default(1, 10) = "06.25" : band_mod_default(1, 10) = "FM"
        band_range(1, 11) = "144 - 146" : band_step(1, 11) = "06.25" : band_mod(1, 11) = "FM" : band_step_default(1, 11) = "06.25" : band_mod_default(1, 11) = "FM"
        band_range(1, 12) = "146 - 156" : band_step(1, 12) = "06.25" : band_mod(1, 12) = "FM" : band_step_default(1, 12) = "06.25" : band_mod_default(1, 12) = "FM"
        band_range(1, 13) = "156 - 157" : band_step(1, 13) = "06.25" : band_mod(1, 13) = "FM" : band_step_default(1, 13) = "06.25" : band_mod_default(1, 13) = "FM"
        band_range(1, 14) = "157 - 158" : band_step(1, 14) = "06.25" : band_mod(1, 14) = "FM" : band_step_default(1, 14) = "06.25" : band_mod_default(1, 14) = "FM"
        band_range(1, 15) = "158 - 160" : band_step(1, 15) = "06.25" : band_mod(1, 15) = "FM" : band_step_default(1, 15) = "06.25" : band_mod_default(1, 15) = "FM"
        band_range(1, 16) = "160 - 162" : band_step(1, 16) = "06.25" : band_mod(1, 16) = "FM" : band_step_default(1, 16) = "06.25" : band_mod_default(1, 16) = "FM"
        band_range(1, 17) = "162 - 162" : band_step(1, 17) = "06.25" : band_mod(1, 17) = "FM" : band_step_default(1, 17) = "06.25" : band_mod_default(1, 17) = "FM"
        band_range(1, 18) = "162 - 174" : band_step(1, 18) = "06.25" : band_mod(1, 18) = "FM" : band_step_default(1, 18) = "06.25" : band_mod_default(1, 18) = "FM"
        band_range(1, 19) = "225 - 400" : band_step(1, 19) = "12.50" : band_mod(1, 19) = "AM" : band_step_default(1, 19) = "12.50" : band_mod_default(1, 19) = "AM"
        band_range(1, 20) = "400 - 440" : band_step(1, 20) = "06.25" : band_mod(1, 20) = "FM" : band_step_default(1, 20) = "06.25" : band_mod_default(1, 20) = "FM"
        band_range(1, 21) = "440 - 450" : band_step(1, 21) = "06.25" : band_mod(1, 21) = "FM" : band_step_default(1, 21) = "06.25" : band_mod_default(1, 21) = "FM"
        band_range(1, 22) = "450 - 466" : band_step(1, 22) = "06.25" : band_mod(1, 22) = "FM" : band_step_default(1, 22) = "06.25" : band_mod_default(1, 22) = "FM"
        band_range(1, 23) = "466 - 470" : band_step(1, 23) = "06.25" : band_mod(1, 23) = "FM" : band_step_default(1, 23) = "06.25" : band_mod_default(1, 23) = "FM"
        band_range(1, 24) = "470 - 512" : band_step(1, 24) = "06.25" : band_mod(1, 24) = "FM" : band_step_default(1, 24) = "06.25" : band_mod_default(1, 24) = "FM"
        band_range(1, 25) = "806 - 960" : band_step(1, 25) = "12.50" : band_mod(1, 25) = "FM" : band_step_default(1, 25) = "12.50" : band_mod_default(1, 25) = "FM"
        ' Band Plan 2
        band_range(2, 1) = "25 - 28" : band_step(2, 1) = "05.00" : band_mod(2, 1) = "AM" : band_step_default(2, 1) = "05.00" : band_mod_default(2, 1) = "AM"
        band_range(2, 2) = "28 - 30" : band_step(2, 2) = "05.00" : band_mod(2, 2) = "AM" : band_step_default(2, 2) = "05.00" : band_mod_default(2, 2) = "AM"
        band_range(2, 3) = "30 - 50" : band_step(2, 3) = "05.00" : band_mod(2, 3) = "FM" : band_step_default(2, 3) = "05.00" : band_mod_default(2, 3) = "FM"
        band_range(2, 4) = "50 - 80" : band_step(2, 4) = "05.00" : band_mod(2, 4) = "FM" : band_step_default(2, 4) = "05.00" : band_mod_default(2, 4) = "FM"
        band_range(2, 5) = "80 - 83" : band_step(2, 5) = "05.00" : band_mod(2, 5) = "FM" : band_step_default(2, 5) = "05.00" : band_mod_default(2, 5) = "FM"
        band_range(2, 6) = "83 - 84" : band_step(2, 6) = "05.00" : band_mod(2, 6) = "FM" : band_step_default(2, 6) = "05.00" : band_mod_default(2, 6) = "FM"
        band_range(2, 7) = "84 - 88" : band_step(2, 7) = "20.00" : band_mod(2, 7) = "FM" : band_step_default(2, 7) = "20.00" : band_mod_default(2, 7) = "FM"
        band_range(2, 8) = "108 - 137" : band_step(2, 8) = "08.33" : band_mod(2, 8) = "AM" : band_step_default(2, 8) = "08.33" : band_mod_default(2, 8) = "AM"
        band_range(2, 9) = "137 - 138" : band_step(2, 9) = "05.00" : band_mod(2, 9) = "FM" : band_step_default(2, 9) = "05.00" : band_mod_default(2, 9) = "FM"
        band_range(2, 10) = "138 - 144" : band_step(2, 10) = "05.00" : band_mod(2, 10) = "FM" : band_step_default(2, 10) = "05.00" : band_mod_default(2, 10) = "FM"
        band_range(2, 11) = "144 - 146" : band_step(2, 11) = "12.50" : band_mod(2, 11) = "FM" : band_step_default(2, 11) = "12.50" : band_mod_default(2, 11) = "FM"
        band_range(2, 12) = "146 - 156" : band_step(2, 12) = "10.00" : band_mod(2, 12) = "FM" : band_step_default(2, 12) = "10.00" : band_mod_default(2, 12) = "FM"
        band_range(2, 13) = "156 - 157" : band_step(2, 13) = "12.50" : band_mod(2, 13) = "FM" : band_step_default(2, 13) = "12.50" : band_mod_default(2, 13) = "FM"
        band_range(2, 14) = "157 - 158" : band_step(2, 14) = "12.50" : band_mod(2, 14) = "FM" : band_step_default(2, 14) = "12.50" : band_mod_default(2, 14) = "FM"
        band_range(2, 15) = "158 - 160" : band_step(2, 15) = "12.50" : band_mod(2, 15) = "FM" : band_step_default(2, 15) = "12.50" : band_mod_default(2, 15) = "FM"
        band_range(2, 16) = "160 - 162" : band_step(2, 16) = "12.50" : band_mod(2, 16) = "FM" : band_step_default(2, 16) = "12.50" : band_mod_default(2, 16) = "FM"
        band_range(2, 17) = "162 - 162" : band_step(2, 17) = "10.00" : band_mod(2, 17) = "FM" : band_step_default(2, 17) = "10.00" : band_mod_default(2, 17) = "FM"
        band_range(2, 18) = "162 - 174" : band_step(2, 18) = "10.00" : band_mod(2, 18) = "FM" : band_step_default(2, 18) = "10.00" : band_mod_default(2, 18) = "FM"
        band_range(2, 19) = "225 - 400" : band_step(2, 19) = "12.50" : band_mod(2, 19) = "AM" : band_step_default(2, 19) = "12.50" : band_mod_default(2, 19) = "AM"
        band_range(2, 20) = "400 - 440" : band_step(2, 20) = "06.25" : band_mod(2, 20) = "FM" : band_step_default(2, 20) = "06.25" : band_mod_default(2, 20) = "FM"
        band_range(2, 21) = "440 - 450" : band_step(2, 21) = "06.25" : band_mod(2, 21) = "FM" : band_step_default(2, 21) = "06.25" : band_mod_default(2, 21) = "FM"
        band_range(2, 22) = "450 - 466" : band_step(2, 22) = "10.00" : band_mod(2, 22) = "FM" : band_step_default(2, 22) = "10.00" : band_mod_default(2, 22) = "FM"
        band_range(2, 23) = "466 - 470" : band_step(2, 23) = "10.00" : band_mod(2, 23) = "FM" : band_step_default(2, 23) = "10.00" : band_mod_default(2, 23) = "FM"
        band_range(2, 24) = "470 - 512" : band_step(2, 24) = "06.25" : band_mod(2, 24) = "FM" : band_step_default(2, 24) = "06.25" : band_mod_default(2, 24) = "FM"
        band_range(2, 25) = "806 - 960" : band_step(2, 25) = "12.50" : band_mod(2, 25) = "FM" : band_step_default(2, 25) = "12.50" : band_mod_default(2, 25) = "FM"
    End Sub

    ''' <summary>
    ''' Picks the expected DEFAULT step list by slider value: 7 expects the five-step list ending in
    ''' 20.00, 8 expects 08.33 and 12.50, and any other value expects the four-step list. InStr
    ''' returns 0 when that text does not occur in e.
    ''' </summary>
    Private Sub SetBandPlanValues(ByVal step_slider_value As Integer, ByVal e As String)
        ' Band plan values..  

        ' Default step values....
        ' Defaults - step = 5.00, 6.25, 10.00, 12.50, 20.00
        ' Defaults - step = 5.00, 6.25, 10.00, 12.50
        ' Defaults - step 8.33, 12.50
        Select Case step_slider_value
            Case Is = 7  ' Band Plan 1
                If InStr(e, "DEFAULT 05.00 06.25 10.00 12.50 20.00") = 0 Then
                    ' Error
                End If
            Case Is = 8
                If InStr(e, "DEFAULT 08.33 12.50") = 0 Then
                    ' Error
                End If
            Case Else  ' 0
                If InStr(e, "DEFAULT 05.00 06.25 10.00 12.50") = 0 Then
                    ' Error
                End If
        End Select

    End Sub

#End Region


#Region "Loading Saving RSF Files..."

    Private Sub LoadRSFFile_Click(sender As Object, e As EventArgs) Handles LoadRSFFile.Click
        WriteLog("=> LoadRSFFile(File)")
        While (True)
            OpenFileDialog.InitialDirectory = file_directory
            ' Clearing FileName before showing the dialog means Cancel leaves it empty, and the
            ' check below then exits without loading anything.
            OpenFileDialog.FileName = ""
            OpenFileDialog.Filter = "Butel RSF File (*.rsf)|*.rsf"
            OpenFileDialog.AddExtension = True
            OpenFileDialog.ValidateNames = True
            OpenFileDialog.ShowDialog()

            If Not IsNothing(OpenFileDialog.FileName) Then
                Dim file_name As String
                file_name = OpenFileDialog.FileName
                If file_name = "" Then
                    Exit Sub
                End If
                ' The remembered directory is the dialog's starting folder next time and also the
                ' base folder for the PREV backups.
                file_directory = Path.GetDirectoryName(file_name)

                scanner_settings_file = file_name

                ' With autoprev_flag set, the data still in memory is written to a numbered PREV
                ' backup before the read below replaces it.
                If autoprev_flag Then LoadPREVfile()   ' before reading in new file

                RSF_Data_File_Read(scanner_settings_file)

                Exit While
            End If
        End While

        WriteLog("<= LoadRSFFile(" & scanner_settings_file & ")")
    End Sub

    ''' <summary>
    ''' Resets every shared scanner setting and table. Battery and band plan defaults depend on
    ''' bc125at. A channel with frequency "00000000" counts as empty, and RSF_Data_File_Save skips
    ''' it.
    ''' </summary>
    Private Sub ScannerDataSetSubsToDefaults()
        firmware = "?"
        volume = "6"  ' may not be saved during a force reset
        squelch = "2"
        contrast = "8"  ' may not be saved during a force reset
        backlight = "AF"  ' may not be saved during a force reset
        If bc125at Then battery = "16" Else battery = "14"
        keystat = "0,0"  ' maybe not saved during a force reset
        If bc125at Then band_plan = "0" Else band_plan = "1"
        priority_mode = "0"


        ' Arrays are filled from index 1; index 0 is not touched here.
        For channel_number = 1 To number_scan_channels
            scan_banks_bank(channel_number) = ""
            ' Channel labels are zero-padded to three digits, so channel 7 becomes "007"; custom
            ' bank labels below use two digits, e.g. "03".
            scan_banks_chan(channel_number) = CStr(channel_number).PadLeft(3, pad_zero)
            scan_banks_chan_name(channel_number) = ""
            scan_banks_freq(channel_number) = "00000000"
            scan_banks_mod(channel_number) = "AUTO"
            scan_banks_tone(channel_number) = "0"   ' no CTCSS/DCS Tone Number
            scan_banks_delay(channel_number) = "2"  ' its in seconds
            scan_banks_lout(channel_number) = "1"  ' on
            scan_banks_pri(channel_number) = "0"  ' off
        Next channel_number
        For channel_number = 1 To number_custom_scan_banks
            custom_scan_banks_bank(channel_number) = CStr(channel_number).PadLeft(2, pad_zero)
            custom_scan_banks_start_freq(channel_number) = ""
            custom_scan_banks_end_freq(channel_number) = ""
        Next channel_number
        For bank_number = 1 To number_scan_banks
            scan_banks_bank_name(bank_number) = ""
        Next bank_number
        For custom_bank_number = 1 To number_custom_scan_banks
            custom_scan_bank_name(custom_bank_number) = ""
        Next custom_bank_number
        For i = 1 To number_global_lockout_freqs
            global_lockout_freq(i) = "00000000"
        Next i
        ' Both the lockout count and the autosave write position restart, so later entries fill
        ' from slot 1.
        global_lockout_freq_count = 0
        For i = 1 To autosaved_num_locations
            autosaved_date_time(i) = ""
            autosaved_frequency(i) = ""
            autosaved_modulation(i) = ""
            autosaved_tone(i) = ""
            autosaved_hit_count(i) = ""
            autosaved_name_tag(i) = ""
            autosaved_channel_number(i) = ""
        Next i
        autosaved_next_location = 1
    End Sub

    Private Sub RSF_Data_File_Read(ByVal rsf_file As String)

        Dim scan_banks_bank_number As Integer
        WriteLog("=> RSF_Data_File_Read(" & rsf_file & ")")

        Dim e As String = ""  ' entire file read into
        Dim e_length As Integer  ' length of e
        Dim line_number As Integer = 0  ' current line number
        ' Characters outside this set are dropped before lines are split. A semicolon ends a line
        ' only if valid_chars contains it, because the terminator test sits inside the validity
        ' test.
        Dim valid_chars_eol As String  ' valid characters plus line ends
        Dim aline As String  ' current line read bytes from e
        Dim bline As String  ' current byte read from aline
        Dim dline As String = ""  ' current line header
        Dim dlined As String = ""  ' current line data
        Dim delim As String = " "  ' current line data delimiter
        Dim delim_count As Integer = 0  ' number of delimiters in current data line
        Dim dlinesd As String  ' current bank name
        Dim file_format As Boolean = False  ' current file contains header; I1, I2, C, or R

        'Valid Characters
        valid_chars_eol = valid_chars & vbCrLf

        ' scanner_sync stays True while parsing; it is set back to False on a read or header error
        ' and at the end.
        scanner_sync = True

        ' The wait form stays open for the whole parse; SRFC0 moves its progress bar. Each return
        ' path below closes it.
        FormWaitWritingScanner.Show()
        ' If the file does not exist, nothing is reset and the in-memory data stays as it was.
        If My.Computer.FileSystem.FileExists(rsf_file) Then

            Try
                e = My.Computer.FileSystem.ReadAllText(rsf_file)
            Catch ex As Exception
                MsgBox("File " & rsf_file & " Read Error : " & ex.Message, MsgBoxStyle.Exclamation, app_name & " - RSF File Read Error")
                scanner_sync = False
                FormWaitWritingScanner.Close()
                Return
            End Try

            ' Defaults come first, so any channel, bank name or limit the file does not mention
            ' ends up empty rather than keeping old data.
            ScannerDataSetSubsToDefaults()

            e_length = Len(e)
            aline = ""
            ' Scans one character at a time and builds aline until a terminator. A CR LF pair
            ' yields an extra empty line, which raises line_number but matches no tag.
            For i = 1 To e_length
                bline = Mid(e, i, 1)
                If InStr(valid_chars_eol, bline) > 0 Then
                    If bline = ";" Or bline = vbCr Or bline = vbLf Then
                        line_number = line_number + 1
                        ' Only the first terminated line is checked for the header. A file that
                        ' starts with a line break fails here, because its first line is empty.
                        If line_number = 1 Then
                            If InStr(aline, valid_file_header_butel) = 0 Then
                                MsgBox("File you have selected is not a valid file.  Missing " & valid_file_header_butel & " header!", MsgBoxStyle.Exclamation, app_name & " - RSF File Invalid Error")
                                scanner_sync = False
                                FormWaitWritingScanner.Close()
                                Return
                            End If

                            ' A header without valid_file_data_part applies the defaults again; a
                            ' header with it changes nothing.
                            If InStr(aline, valid_file_data_part) > 0 Then

                            Else
                                ScannerDataSetSubsToDefaults()
                            End If

                        End If

                        ' A tag must sit at the very start of the line (InStr = 1). dline keeps
                        ' the tag with its comma and dlined keeps the rest. Other lines, such as
                        ' [ARC] or [NUMCHAN], leave dline empty and fall to Case Else.
                        If InStr(Mid(aline, 1, 15), "[C-BANK],") = 1 Then
                            dline = Mid(aline, 1, 9)
                            dlined = Mid(aline, 10)
                            delim_count = 3
                        ElseIf InStr(Mid(aline, 1, 15), "[C-CHAN],") = 1 Then
                            dline = Mid(aline, 1, 9)
                            dlined = Mid(aline, 10)
                            delim_count = 31
                        ElseIf InStr(Mid(aline, 1, 15), "[SRLIMIT],") = 1 Then
                            dline = Mid(aline, 1, 10)
                            dlined = Mid(aline, 11)
                            delim_count = 3
                        Else
                        End If

                        Select Case dline
                            Case "[C-BANK],"
                                'Little Endian = "[C-BANK],0,City AIR,1"  LE = bank 0, name of City AIR, maybe enable
                                scan_banks_bank_number = CInt(Val(Mid(dlined, 1, 1)))
                                ' Drops the leading "n," and a one-character trailing flag. For
                                ' "0,City AIR,1" (length 12), Mid from position 3 for 8 characters
                                ' gives "City AIR".
                                dlinesd = Mid(dlined, 3, Len(dlined) - 4)
                                scan_banks_bank_name(scan_banks_bank_number + 1) = dlinesd
                                Set_Scan_Bank_Tool_Tips()
                            Case "[C-CHAN],"
                                'takes the data from the scan parameters - [C-CHAN],0,"000.7363","Chan 1","AUTO","","",1,"Off","","Off","","","","","","","","","","","","","","","","","","","",""
                                SRFC0(scan_banks_bank_number, dlined)
                            Case "[SRLIMIT],"
                                SRLIMIT0(dlined)
                            Case Else
                                ' Do nothing
                        End Select
                        ' Resetting dline stops the next line from reusing the previous tag when
                        ' it has none of its own.
                        aline = ""
                        dline = ""
                        dlined = ""
                    Else
                        aline = aline & bline
                    End If
                End If
            Next i
        Else
            e = ""
        End If

        scanner_sync = False
        FormWaitWritingScanner.Close()

        WriteLog("<= RSF_Data_File_Read(" & rsf_file & ")")


    End Sub
    Private Sub SaveRSFFile_Click(sender As Object, e As EventArgs) Handles SaveRSFFile.Click
        WriteLog("=> SaveRSFFile")
        While (True)
            SaveFileDialog.InitialDirectory = file_directory
            SaveFileDialog.FileName = ""
            SaveFileDialog.Filter = "Butel RSF File (*.rsf)|*.rsf"
            SaveFileDialog.AddExtension = True
            SaveFileDialog.ValidateNames = True
            SaveFileDialog.ShowDialog()

            If Not IsNothing(SaveFileDialog.FileName) Then
                Dim file_name As String
                file_name = SaveFileDialog.FileName
                If file_name = "" Then
                    Exit Sub
                End If
                file_directory = Path.GetDirectoryName(file_name)

                ' The chosen path goes into scanner_rsf_file, separate from scanner_settings_file,
                ' which the load handler sets.
                scanner_rsf_file = file_name

                RSF_Data_File_Save(scanner_rsf_file)

                Exit While
            End If
        End While

        WriteLog("<=SaveRSFFile(" & scanner_rsf_file & ")")
    End Sub

    Private Sub RSF_Data_File_Save(ByVal rsf_file As String)
        WriteLog("=> RSF_Data_File_Save(" & rsf_file & ")")
        Dim e As String = ""  ' entire file write into

        ' The reader checks only the header line and the three record tags, so the [ARC],
        ' [NUMBANKS] and [NUMCHAN] lines are ignored when the file is loaded again.
        e = "RS file V1.01 -  file format is proprietary information of BuTel Software The Netherlands (c) 2008" & vbCrLf
        e = e & "[ARC],ARC125" & vbCrLf
        e = e & "[NUMBANKS]," & number_custom_scan_banks & vbCrLf
        e = e & "[NUMCHAN]," & number_scan_channels_per_bank & vbCrLf

        Dim channel_number_new As Integer
        Dim modified_lower_limit_to_save_to_file As String
        Dim modified_upper_limit_to_save_to_file As String
        Dim bank_name As String
        Dim bank_number_int As Integer
        Dim modified_freq_to_save_to_file As String
        For bank_number = 1 To number_scan_banks
            bank_name = scan_banks_bank_name(bank_number)
            ' An unnamed bank is saved as "Bank n" with n counted from 1, so after a reload it
            ' shows that name instead of staying empty.
            If bank_name = "" Then bank_name = "Bank " & bank_number
            ' Banks are 0-based in the file, matching the + 1 the reader adds when it stores the
            ' name.
            bank_number_int = bank_number - 1
            e = e & "[C-BANK]," & bank_number_int & "," & bank_name & "," & "1" & vbCrLf
            For channel_number = 1 To number_scan_channels_per_bank
                ' Maps a bank and a channel to the flat array index. If
                ' number_scan_channels_per_bank were 50, bank 3 channel 7 would give 2 * 50 + 7 =
                ' 107; SRFC0 reverses this from the 0-based bank.
                channel_number_new = bank_number_int * number_scan_channels_per_bank + channel_number
                ' Empty channels get no [C-CHAN] line at all; on reload they stay at the defaults
                ' set before parsing.
                If scan_banks_freq(channel_number_new) <> "00000000" Then
                    modified_freq_to_save_to_file = FreqMHz(scan_banks_freq(channel_number_new))
                    ' Strips every leading zero, so if FreqMHz returned "0162.5500" the file gets
                    ' "162.5500".
                    Do While Mid(modified_freq_to_save_to_file, 1, 1) = "0"
                        modified_freq_to_save_to_file = Mid(modified_freq_to_save_to_file, 2)
                    Loop
                    Dim modified_tone_to_save_to_file As String
                    modified_tone_to_save_to_file = scan_banks_tone(channel_number_new)
                    ' Tone code "0" is written as an empty field and "127" as "Search". Any other
                    ' code is decoded, and only one leading zero is removed, unlike the frequency
                    ' loop.
                    If modified_tone_to_save_to_file = "0" Then
                        modified_tone_to_save_to_file = ""
                    ElseIf modified_tone_to_save_to_file = "127" Then
                        modified_tone_to_save_to_file = "Search"
                    Else
                        modified_tone_to_save_to_file = CTCSS_DCS_Decode_Value(modified_tone_to_save_to_file)
                        If Mid(modified_tone_to_save_to_file, 1, 1) = "0" Then modified_tone_to_save_to_file = Mid(modified_tone_to_save_to_file, 2)
                    End If

                    Dim modified_lockout_to_save_to_file As String
                    modified_lockout_to_save_to_file = scan_banks_lout(channel_number_new)
                    ' Only "1" becomes "On"; any other stored value is saved as "Off". The
                    ' priority flag below follows the same rule.
                    If modified_lockout_to_save_to_file = "1" Then modified_lockout_to_save_to_file = "On" Else modified_lockout_to_save_to_file = "Off"
                    Dim modified_priority_to_save_to_file As String
                    modified_priority_to_save_to_file = scan_banks_pri(channel_number_new)
                    If modified_priority_to_save_to_file = "1" Then modified_priority_to_save_to_file = "On" Else modified_priority_to_save_to_file = "Off"
                    ' Field positions must match the counts in SRFC0: 1 channel within the bank, 2
                    ' frequency, 3 name, 4 modulation, 5 tone, 8 delay, 9 lockout, 11 priority. The other
                    ' fields are written empty. The name is written as is, and SRFC0 splits on
                    ' every comma, so a comma in a name shifts all later fields on reload.
                    e = e & "[C-CHAN]," & channel_number & ",""" & modified_freq_to_save_to_file & """,""" & scan_banks_chan_name(channel_number_new) & """,""" & scan_banks_mod(channel_number_new) & """,""" & modified_tone_to_save_to_file & """,""" & """,""" & """,""" & scan_banks_delay(channel_number_new) & """,""" & modified_lockout_to_save_to_file & """,""" & """,""" & modified_priority_to_save_to_file &
                        """,""" & """,""" & """,""" & """,""" & """,""" & """,""" & """,""" &
                        """,""" & """,""" & """,""" & """,""" & """,""" & """,""" & """,""" &
                        """,""" & """,""" & """,""" & """,""" & """,""" & """,""" & """,""" &
                        """" & vbCrLf
                End If
            Next channel_number
        Next bank_number

        ' Search limit lines number custom banks from 1, not 0, and SRLIMIT0 uses that number
        ' directly as the array index.
        For custom_bank_number = 1 To number_custom_scan_banks
            modified_lower_limit_to_save_to_file = FreqMHz(custom_scan_banks_start_freq(custom_bank_number))
            Do While Mid(modified_lower_limit_to_save_to_file, 1, 1) = "0"
                modified_lower_limit_to_save_to_file = Mid(modified_lower_limit_to_save_to_file, 2)
            Loop
            modified_upper_limit_to_save_to_file = FreqMHz(custom_scan_banks_end_freq(custom_bank_number))
            Do While Mid(modified_upper_limit_to_save_to_file, 1, 1) = "0"
                modified_upper_limit_to_save_to_file = Mid(modified_upper_limit_to_save_to_file, 2)
            Loop
            e = e & "[SRLIMIT]," & custom_bank_number & ",""" & modified_lower_limit_to_save_to_file & """,""" & modified_upper_limit_to_save_to_file & """" & vbCrLf
        Next custom_bank_number

        Try
            ' Passing False overwrites any existing file. On failure the user sees the message and
            ' the exit log line is skipped.
            My.Computer.FileSystem.WriteAllText(rsf_file, e, False)
        Catch ex As Exception
            MsgBox("File " & rsf_file & " Write Error : " & ex.Message, MsgBoxStyle.Exclamation, app_name & " - RSF File Write Error")
            Return
        End Try
        WriteLog("<= RSF_Data_File_Save(" & rsf_file & ")")
    End Sub

    ''' <summary>
    ''' Parses one [C-CHAN] body by counting comma-separated fields; a comma is appended so the last
    ''' field is also handled. Fields 6, 7, 10 and 12 onward are read but not stored.
    ''' </summary>
    Private Sub SRFC0(ByVal bank_number As Integer, ByVal e As String)
        WriteLog(CStr(bank_number) & " - " & e)
        Dim aline As String = ""
        Dim dline As String = ""
        Dim aline_work As String = ""
        Dim aline_work_count As Integer = 0
        Dim channel_number As Integer = 0

        aline = e & ","
        Dim e_length As Integer
        e_length = Len(aline)
        For i = 1 To e_length
            dline = Mid(aline, i, 1)
            If dline <> "," Then
                aline_work = aline_work & dline
            Else

                aline_work_count = aline_work_count + 1

                If aline_work_count = 1 Then
                    ' The first field is the channel within the bank, e.g. bank 2 with field "5"
                    ' gives index 2 * per-bank count + 5. CInt throws on a non-numeric field.
                    channel_number = bank_number * number_scan_channels_per_bank + CInt(aline_work)
                    ' ProgressBar.Value throws ArgumentOutOfRangeException if the index falls
                    ' outside the bar's Minimum and Maximum.
                    FormWaitWritingScanner.ProgressBarWriteScanner.Value = channel_number
                End If
                If aline_work_count = 2 Then
                    scan_banks_freq(channel_number) = FreqRaw(aline_work)
                End If
                If aline_work_count = 3 Then
                    scan_banks_chan_name(channel_number) = aline_work
                End If
                If aline_work_count = 4 Then
                    scan_banks_mod(channel_number) = aline_work
                End If
                If aline_work_count = 5 Then
                    ' process CTCSS/DCS Numbers not names
                    scan_banks_tone(channel_number) = CTCSS_DCS_Code_Value(aline_work)
                End If
                If aline_work_count = 8 Then
                    scan_banks_delay(channel_number) = aline_work
                End If
                If aline_work_count = 9 Then
                    ' Maps "On" to "1", and "Off" or an empty field to "0"; any other text is
                    ' stored unchanged.
                    If aline_work = "On" Then aline_work = "1"
                    If aline_work = "Off" Then aline_work = "0"
                    If aline_work = "" Then aline_work = "0"
                    scan_banks_lout(channel_number) = aline_work
                End If
                If aline_work_count = 11 Then
                    If aline_work = "On" Then aline_work = "1"
                    If aline_work = "Off" Then aline_work = "0"
                    If aline_work = "" Then aline_work = "0"
                    scan_banks_pri(channel_number) = aline_work
                End If
                aline_work = ""
            End If
        Next i

        ' Called once per record, after all fields are stored, with the final channel index.
        Scan_Channel_Settings_Set(channel_number)
    End Sub


    ''' <summary>
    ''' Parses one [SRLIMIT] body: field 1 is the 1-based custom bank index, and fields 2 and 3 are
    ''' the lower and upper limits, each converted with FreqRaw.
    ''' </summary>
    Private Sub SRLIMIT0(ByVal e As String)
        Dim aline As String = ""
        Dim bline As String = ""
        Dim aline_work As String = ""
        Dim aline_work_count As Integer = 0
        Dim int_custom_scan_bank As Integer = 0

        aline = e & ","
        Dim aline_length As Integer
        aline_length = Len(aline)
        For i = 1 To aline_length
            bline = Mid(aline, i, 1)
            If bline <> "," Then
                aline_work = aline_work & bline
            Else

                aline_work_count = aline_work_count + 1

                ' CInt throws if the first field is not a number; a bank number outside the array
                ' raises an index error on the next field.
                If aline_work_count = 1 Then int_custom_scan_bank = CInt(aline_work)
                If aline_work_count = 2 Then
                    custom_scan_banks_start_freq(int_custom_scan_bank) = FreqRaw(aline_work)
                End If
                If aline_work_count = 3 Then
                    custom_scan_banks_end_freq(int_custom_scan_bank) = FreqRaw(aline_work)
                End If
                aline_work = ""
            End If
        Next i
        Custom_Scan_Banks_Set_Settings(int_custom_scan_bank)
    End Sub


#End Region


#Region "Auto Save PREV Files..."

    Private Sub LoadPREVfile()
        ' The counter cycles from 1 to prevnnnn_max: at the maximum it resets to 0 and then steps
        ' to 1. If the maximum were 3, the files would be PREV0001, PREV0002, PREV0003, PREV0001.
        If prevnnnn = prevnnnn_max Then prevnnnn = 0
        prevnnnn = prevnnnn + 1

        Dim prev_save_file As String
        Dim prev_save_dir As String = file_directory & "\prev"

        ' If the directory does not exist create it.
        Try
            ' CreateDirectory returns normally when the folder already exists. The counter has
            ' already advanced, so a failure here still uses up a number.
            My.Computer.FileSystem.CreateDirectory(prev_save_dir)
        Catch ex As Exception
            Dim ex_temp As String = ex.Message
            MsgBox("Failed to create directory " & prev_save_dir, MsgBoxStyle.Exclamation, app_name & " - PREV Directory Create Error")
            Return
        End Try

        ' The number is zero-padded to four digits, so backup 12 becomes "PREV0012.txt" in the
        ' prev subfolder.
        prev_save_file = prev_save_dir & "\PREV" & CStr(prevnnnn).PadLeft(4, pad_zero) & ".txt"

        ' The backup is written by Scanner_Data_File_Save, not by the RSF writer, so it uses that
        ' routine's format.
        Scanner_Data_File_Save(prev_save_file)
    End Sub


    ''' <summary>
    ''' Writes one fixed file in file_directory itself (not in the prev subfolder), overwriting it
    ''' on each call.
    ''' </summary>
    Private Sub SavePREVLastFile()
        Dim prev_save_file As String
        prev_save_file = file_directory & "\PREVlast.txt"
        Scanner_Data_File_Save(prev_save_file)
    End Sub

#End Region


#Region "Options..."

    Private Sub ButtonCloneOptions_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItemOptions.Click
        FormOptions.Show()
    End Sub

#End Region

    ''' <summary>
    ''' Clicking the LabelScan125 label opens the test console only while test_console_enable is
    ''' set.
    ''' </summary>
    Private Sub ButtonTestConsole_Click(sender As Object, e As EventArgs) Handles LabelScan125.Click
        If test_console_enable Then
            TestConsole.Show()
        End If
    End Sub


    ''' <summary>
    ''' Toggles muting. Before muting it saves the current volume and then sends 0; unmuting sends
    ''' the saved value. While muted the button reads "Off".
    ''' </summary>
    Private Sub ButtonMute_Click(sender As Object, e As EventArgs) Handles ButtonMute.Click
        If Not audio_volume_off Then
            ' CInt throws if volume holds non-numeric text.
            audio_volume_last = CInt(volume)
            audio_volume_off = True
            ButtonMute.Text = "Off"

            Volume_Set(CStr(0))
        Else
            audio_volume_off = False
            ButtonMute.Text = "On"

            Volume_Set(CStr(audio_volume_last))
        End If
    End Sub

End Class
