Imports System.IO.File
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn.Fx
Imports Un4seen.Bass.AddOn.Enc
Imports My.Resources
Imports System.Math
Imports System.Drawing
Imports System.IO
Imports System.Runtime.InteropServices.Marshal
Imports VB = Microsoft.VisualBasic


Partial Public Class FormMain
    Inherits System.Windows.Forms.Form


    Private Sub ButtonDropBank9_Click(sender As Object, e As EventArgs) Handles ButtonDropBank9.Click
        'Drop Bank 9 Channel group on scan

        If scanner_scanning = False Then
            Exit Sub
        End If
        If cc_only_mode = True Then
            Exit Sub
        End If
        Key_Press("9")
        If rc <> 0 Then Exit Sub
        scanner_sync = True
        If scan_scan_active = True Or scan_scan_last_active = True Then
            If Mid(scan_banks, 9, 1) = "0" Then
                CheckBoxSB9.Checked = False
                Mid$(scan_banks, 9, 1) = "1"
                ButtonDropBank9.BackColor = SystemColors.Control
            Else
                CheckBoxSB9.Checked = True
                Mid$(scan_banks, 9, 1) = "0"
                ButtonDropBank9.BackColor = Color.LightGreen
            End If
        End If
        If custom_scan_active = True Or custom_scan_last_active = True Then
            If Mid(custom_scan_banks, 9, 1) = "0" Then
                CheckBoxCSB9.Checked = False
                Mid(custom_scan_banks, 9, 1) = "1"
                ButtonDropBank9.BackColor = SystemColors.Control
            Else
                CheckBoxCSB9.Checked = True
                Mid(custom_scan_banks, 9, 1) = "0"
                ButtonDropBank9.BackColor = Color.LightGreen
            End If
        End If
        If bc125at = True Then
            If service_scan_active = True Or service_scan_last_active = True Then
                If Mid(service_banks, 9, 1) = "0" Then
                    CheckBoxSVC9.Checked = False
                    Mid$(service_banks, 9, 1) = "1"
                    ButtonDropBank9.BackColor = SystemColors.Control
                Else
                    CheckBoxSVC9.Checked = True
                    Mid$(service_banks, 9, 1) = "0"
                    ButtonDropBank9.BackColor = Color.LightGreen
                End If
            End If
        End If
        If ubc126at = True Then
            If service_scan_active = True Or service_scan_last_active = True Then
                If Mid(service_banks, 9, 1) = "0" Then
                    CheckBoxSVC9.Checked = False
                    Mid$(service_banks, 9, 1) = "1"
                    ButtonDropBank9.BackColor = SystemColors.Control
                Else
                    CheckBoxSVC9.Checked = True
                    Mid$(service_banks, 9, 1) = "0"
                    ButtonDropBank9.BackColor = Color.LightGreen
                End If
            End If
        End If
        scanner_sync = False

    End Sub

    Private Sub ButtonDropBank10_Click(sender As Object, e As EventArgs) Handles ButtonDropBank10.Click
        'Drop Bank 10 Channel group on scan

        If scanner_scanning = False Then
            Exit Sub
        End If
        If cc_only_mode = True Then
            Exit Sub
        End If
        Key_Press("0")
        If rc <> 0 Then Exit Sub
        scanner_sync = True
        If scan_scan_active = True Or scan_scan_last_active = True Then
            If Mid(scan_banks, 10, 1) = "0" Then
                CheckBoxSB10.Checked = False
                Mid$(scan_banks, 10, 1) = "1"
                ButtonDropBank10.BackColor = SystemColors.Control
            Else
                CheckBoxSB10.Checked = True
                Mid$(scan_banks, 10, 1) = "0"
                ButtonDropBank10.BackColor = Color.LightGreen
            End If
        End If
        If custom_scan_active = True Or custom_scan_last_active = True Then
            If Mid(custom_scan_banks, 10, 1) = "0" Then
                CheckBoxCSB10.Checked = False
                Mid(custom_scan_banks, 10, 1) = "1"
                ButtonDropBank10.BackColor = SystemColors.Control
            Else
                CheckBoxCSB10.Checked = True
                Mid(custom_scan_banks, 10, 1) = "0"
                ButtonDropBank10.BackColor = Color.LightGreen
            End If
        End If
        If bc125at = True Then
            If service_scan_active = True Or service_scan_last_active = True Then
                If Mid(service_banks, 10, 1) = "0" Then
                    CheckBoxSVC10.Checked = False
                    Mid$(service_banks, 10, 1) = "1"
                    ButtonDropBank10.BackColor = SystemColors.Control
                Else
                    CheckBoxSVC10.Checked = True
                    Mid$(service_banks, 10, 1) = "0"
                    ButtonDropBank10.BackColor = Color.LightGreen
                End If
            End If
        End If
        scanner_sync = False

    End Sub

    Private Sub ButtonScanDown_Click(sender As Object, e As EventArgs) Handles ButtonScanDown.Click
        'Scroll through memory banks in down direction

        If hold_active = True Then
            Key_Press("H")
            Key_Press("<")
        Else
            If scanner_scanning = True Then
                Key_Press("<")
            End If
        End If
        If scan_scan_active = True Or scan_scan_last_active = True Then
            scan_direction = "d"
        End If
        If custom_scan_active = True Or custom_scan_last_active = True Then
            search_direction = "d"
        End If
        If service_scan_active = True Or service_scan_last_active = True Then
            service_direction = "d"
        End If

    End Sub

    Private Sub ButtonScanUp_Click(sender As Object, e As EventArgs) Handles ButtonScanUp.Click
        'Scroll through memory banks in up direction

        If hold_active = True Then
            Key_Press("H")
            Key_Press(">")
        Else
            If scanner_scanning = True Then
                Key_Press(">")
            End If
        End If
        If scan_scan_active = True Or scan_scan_last_active = True Then
            scan_direction = "u"
        End If
        If custom_scan_active = True Or custom_scan_last_active = True Then
            search_direction = "u"
        End If
        If service_scan_active = True Or service_scan_last_active = True Then
            service_direction = "u"
        End If

    End Sub

    Private Sub ButtonStepDown_Click(sender As Object, e As EventArgs) Handles ButtonStepDown.Click
        'Scroll one step in down direction 
        If hold_active = True Then
            Key_Press("<")
        End If

    End Sub

    Private Sub ButtonStepUp_Click(sender As Object, e As EventArgs) Handles ButtonStepUp.Click
        'Scroll one step in up direction

        If hold_active = True Then
            Key_Press(">")
        End If

    End Sub

    Private Sub ButtonAMFM_Click(sender As Object, e As EventArgs) Handles ButtonAMFM.Click
        'Process changing from AM to FM and FM to AM

        If scanner_scanning Then
            Exit Sub
        End If
        Dim temporary_bp_index As Integer
        Dim temporary_band_plan As Integer
        Dim temporary_frequency As Single
        Dim temporary_modulation As String

        temporary_bp_index = 0
        temporary_band_plan = CInt(band_plan)
        temporary_frequency = CSng(FreqMHz(current_frequency))
        temporary_modulation = current_modulation
        Select Case temporary_band_plan
            Case 1   'US
                Select Case True
                    Case (temporary_frequency >= 25.0 And temporary_frequency < 28.0)
                        temporary_bp_index = 1
                    Case (temporary_frequency >= 28.0 And temporary_frequency < 30.2)
                        temporary_bp_index = 2
                    Case (temporary_frequency >= 30.2 And temporary_frequency < 50.0)
                        temporary_bp_index = 3
                    Case (temporary_frequency >= 50.0 And temporary_frequency < 80.0)
                        temporary_bp_index = 4
                    Case (temporary_frequency >= 80.0 And temporary_frequency < 83.0)
                        temporary_bp_index = 5
                    Case (temporary_frequency >= 83.0 And temporary_frequency < 84.0)
                        temporary_bp_index = 6
                    Case (temporary_frequency >= 84.0 And temporary_frequency <= 88.0)
                        temporary_bp_index = 7
                    Case (temporary_frequency >= 108.0 And temporary_frequency < 137.0)
                        temporary_bp_index = 8
                    Case (temporary_frequency >= 137.0 And temporary_frequency < 138.0)
                        temporary_bp_index = 9
                    Case (temporary_frequency >= 138.0 And temporary_frequency < 144.0)
                        temporary_bp_index = 10
                    Case (temporary_frequency >= 144.0 And temporary_frequency < 146.0)
                        temporary_bp_index = 11
                    Case (temporary_frequency >= 146.0 And temporary_frequency < 156.0)
                        temporary_bp_index = 12
                    Case (temporary_frequency >= 156.0 And temporary_frequency < 157.4375)
                        temporary_bp_index = 13
                    Case (temporary_frequency >= 157.4375 And temporary_frequency < 158.0)
                        temporary_bp_index = 14
                    Case (temporary_frequency >= 158.0 And temporary_frequency < 160.6)
                        temporary_bp_index = 15
                    Case (temporary_frequency >= 160.6 And temporary_frequency < 162.0312)
                        temporary_bp_index = 16
                    Case (temporary_frequency >= 162.0312 And temporary_frequency < 162.6)
                        temporary_bp_index = 17
                    Case (temporary_frequency >= 162.6 And temporary_frequency <= 174.0)
                        temporary_bp_index = 18
                    Case (temporary_frequency >= 225.0 And temporary_frequency < 400.0)
                        temporary_bp_index = 19
                    Case (temporary_frequency >= 400.0 And temporary_frequency < 440.0)
                        temporary_bp_index = 20
                    Case (temporary_frequency >= 440.0 And temporary_frequency < 450.0)
                        temporary_bp_index = 21
                    Case (temporary_frequency >= 450.0 And temporary_frequency < 466.0)
                        temporary_bp_index = 22
                    Case (temporary_frequency >= 466.0 And temporary_frequency < 470.0)
                        temporary_bp_index = 23
                    Case (temporary_frequency >= 470.0 And temporary_frequency <= 512.0)
                        temporary_bp_index = 24
                    Case (temporary_frequency >= 806.0 And temporary_frequency <= 960.0)
                        temporary_bp_index = 25
                End Select
            Case 2    'Europe
                Select Case True
                    Case (temporary_frequency >= 25.0 And temporary_frequency < 28.0)
                        temporary_bp_index = 1
                    Case (temporary_frequency >= 28.0 And temporary_frequency < 30.2)
                        temporary_bp_index = 2
                    Case (temporary_frequency >= 30.2 And temporary_frequency < 50.0)
                        temporary_bp_index = 3
                    Case (temporary_frequency >= 50.0 And temporary_frequency < 80.0)
                        temporary_bp_index = 4
                    Case (temporary_frequency >= 80.0 And temporary_frequency < 83.0)
                        temporary_bp_index = 5
                    Case (temporary_frequency >= 83.0 And temporary_frequency < 84.015)
                        temporary_bp_index = 6
                    Case (temporary_frequency >= 84.015 And temporary_frequency <= 87.295)
                        temporary_bp_index = 7
                    Case (temporary_frequency >= 108.0 And temporary_frequency < 137.0)
                        temporary_bp_index = 8
                    Case (temporary_frequency >= 137.0 And temporary_frequency < 138.0)
                        temporary_bp_index = 9
                    Case (temporary_frequency >= 138.0 And temporary_frequency < 144.0)
                        temporary_bp_index = 10
                    Case (temporary_frequency >= 144.0 And temporary_frequency < 146.0)
                        temporary_bp_index = 11
                    Case (temporary_frequency >= 146.0 And temporary_frequency < 156.0)
                        temporary_bp_index = 12
                    Case (temporary_frequency >= 156.0 And temporary_frequency < 157.4375)
                        temporary_bp_index = 13
                    Case (temporary_frequency >= 157.4375 And temporary_frequency < 158.0)
                        temporary_bp_index = 14
                    Case (temporary_frequency >= 158.0 And temporary_frequency < 160.6)
                        temporary_bp_index = 15
                    Case (temporary_frequency >= 160.6 And temporary_frequency < 162.03)
                        temporary_bp_index = 16
                    Case (temporary_frequency >= 162.03 And temporary_frequency < 162.6)
                        temporary_bp_index = 17
                    Case (temporary_frequency >= 162.6 And temporary_frequency <= 174.0)
                        temporary_bp_index = 18
                    Case (temporary_frequency >= 225.0 And temporary_frequency < 400.0)
                        temporary_bp_index = 19
                    Case (temporary_frequency >= 400.0 And temporary_frequency < 440.0)
                        temporary_bp_index = 20
                    Case (temporary_frequency >= 440.0 And temporary_frequency < 450.0)
                        temporary_bp_index = 21
                    Case (temporary_frequency >= 450.0 And temporary_frequency < 466.0)
                        temporary_bp_index = 22
                    Case (temporary_frequency >= 466.0 And temporary_frequency < 470.0)
                        temporary_bp_index = 23
                    Case (temporary_frequency >= 470.0 And temporary_frequency <= 512.0)
                        temporary_bp_index = 24
                    Case (temporary_frequency >= 806.0 And temporary_frequency <= 960.0)
                        temporary_bp_index = 25
                End Select
        End Select

        If temporary_bp_index <> 8 Then
            If current_modulation = "AM" Then
                band_mod(temporary_band_plan, temporary_bp_index) = "FM"
            Else
                band_mod(temporary_band_plan, temporary_bp_index) = "AM"
            End If
        Else
            temporary_modulation = "AM"
        End If

        Key_Press("F")
        Key_Press("9")
        Exit Sub

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        'Open the About form

        FormAbout.Show()

    End Sub

    Private Sub SaveToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveToolStripMenuItem.Click
        'Save memory channel data to a settings file

        Dim p As String
        WriteLog("=> SaveToolStripMenuItem")
        Do
            SaveFileDialog.InitialDirectory = file_directory
            SaveFileDialog.FileName = ""
            SaveFileDialog.Filter = "Text File (*.txt)|*.txt"
            SaveFileDialog.AddExtension = True
            SaveFileDialog.ValidateNames = True
            SaveFileDialog.ShowDialog()
            If IsNothing((SaveFileDialog.FileName)) Then
            Else
                p = SaveFileDialog.FileName
                If p = "" Then
                    Exit Sub
                Else
                    Exit Do
                End If
            End If
        Loop
        file_directory = System.IO.Path.GetDirectoryName(p)
        scanner_settings_file = p
        Scanner_Data_File_Save(scanner_settings_file)
        WriteLog("<=SaveToolStripMenuItem")

    End Sub

    Private Sub Scanner_Data_File_Save(fspec_dist As String)
        'Save the settings data to the data file (.txt)

        Dim counts As Integer
        Dim file_contents As String
        WriteLog("=> Scanner_Data_File_Save(" & fspec_dist & ")")
        file_contents = ""

        'Main settings

        file_contents = "! Scan125 Scanner Data File - " & valid_file_header & " - " & valid_file_data_full & vbCrLf
        file_contents = file_contents & file_copyright_header & vbCrLf
        file_contents = file_contents & "! Comments added To this file will be removed!" & vbCrLf
        file_contents = file_contents & "! PLEASE Do Not EDIT Or MESS With THIS FILE" & vbCrLf
        file_contents = file_contents & "MDL=" & model & vbCrLf
        file_contents = file_contents & "VER=!" & firmware & vbCrLf
        file_contents = file_contents & "VOL=" & volume & vbCrLf
        file_contents = file_contents & "SQL=" & squelch & vbCrLf
        file_contents = file_contents & "CNT=" & contrast & vbCrLf
        file_contents = file_contents & "BLT=" & backlight & vbCrLf
        file_contents = file_contents & "BSV=" & battery & vbCrLf
        file_contents = file_contents & "BTV=!" & TextBoxBatV.Text & vbCrLf
        file_contents = file_contents & "KBP=" & keystat & vbCrLf
        file_contents = file_contents & "BPL=" & band_plan & vbCrLf
        file_contents = file_contents & "PRI=" & priority_mode & vbCrLf
        file_contents = file_contents & "CLC=" & cc_settings & vbCrLf
        file_contents = file_contents & "SCO=" & scc_settings & vbCrLf
        file_contents = file_contents & "SSG=" & service_banks & vbCrLf
        file_contents = file_contents & "SCG=" & scan_banks & vbCrLf

        'Output Scan Banks Channel Data (SBC)

        For counts = 1 To number_scan_channels
            file_contents = file_contents & "CIN=" & scan_banks_chan(counts) & "," & scan_banks_chan_name(counts) & "," & scan_banks_freq(counts) & "," & scan_banks_mod(counts) & "," & scan_banks_tone(counts) & "," & scan_banks_delay(counts) & "," & scan_banks_lout(counts) & "," & scan_banks_pri(counts) & vbCrLf
        Next counts

        'Output Custom Scan Banks Settings (CSP)

        file_contents = file_contents & "CSG=" & custom_scan_banks & vbCrLf
        For counts = 1 To number_custom_scan_banks
            file_contents = file_contents & "CSP=" & custom_scan_banks_bank(counts) & "," & custom_scan_banks_start_freq(counts) & "," & custom_scan_banks_end_freq(counts) & vbCrLf
        Next counts

        'Output Global Lockout Frequencies (LOF)

        For counts = 1 To global_lockout_freq_count
            file_contents = file_contents & "LOF=" & CStr(counts).PadLeft(3, pad_zero) & "," & global_lockout_freq(counts) & vbCrLf
        Next counts

        'Output Scan Banks Bank Names (SBN)

        For counts = 1 To number_scan_banks
            file_contents = file_contents & "SBN=" & CStr(counts).PadLeft(2, pad_zero) & "," & scan_banks_bank_name(counts) & vbCrLf
        Next counts

        'Output Custom Scan Banks Bank Names (CBN)

        For counts = 1 To number_custom_scan_banks
            file_contents = file_contents & "CBN=" & CStr(counts).PadLeft(2, pad_zero) & "," & custom_scan_bank_name(counts) & vbCrLf
        Next counts

        'Output Weather Service

        If bc125at Then
            file_contents = file_contents & "WXS=" & weather_alert_priority & vbCrLf
        End If

        'Write file

        Try
            My.Computer.FileSystem.WriteAllText(fspec_dist, file_contents, False)
        Catch ex As Exception
            MsgBox("File " & fspec_dist & " Write Error : " & ex.Message, vbExclamation + vbOKOnly, app_name & " - DATA File Write Error")
            Exit Sub
        End Try
        WriteLog("<= Scanner_Data_File_Save(" & fspec_dist & ")")

    End Sub

    Private Sub Scanner_Data_File_Read(fspec_source As String)
        'Reads the settings data from the data file (.txt)

        Dim x As Integer
        Dim counts As Integer
        Dim file_contents As String
        Dim current_record_type As String
        Dim last_temporary_records As String
        Dim temporary_record As String
        Dim current_data As String

        Dim header_marker As Integer
        Dim valid_start_of_record As String
        Dim temporary_value As Integer
        Dim temporary_value_string As String

        WriteLog("=> Scanner_Data_File_Read(" & fspec_source & ")")
        header_marker = 0
        current_record_type = ""
        temporary_value_string = ""
        current_data = " "
        valid_start_of_record = valid_chars & vbCrLf
        scanner_sync = True
        FormWaitWritingScanner.Show()
        If My.Computer.FileSystem.FileExists(fspec_source) Then
            Try
                file_contents = My.Computer.FileSystem.ReadAllText(fspec_source)
            Catch ex As Exception
                MsgBox("File " & fspec_source & " Read Error : " & ex.Message, vbExclamation + vbOKOnly, app_name & " - DATA File Read Error")
                scanner_sync = False
                FormWaitWritingScanner.Close()
                Exit Sub
            End Try

            '*    file found and read ok - now read it character by character

            x = Len(file_contents)
            last_temporary_records = ""
            For counts = 1 To x
                temporary_record = Mid(file_contents, counts, 1)
                If InStr(valid_start_of_record, temporary_record) > 0 Then
                    If temporary_record = ";" _
                            Or temporary_record = vbCr _
                            Or temporary_record = vbLf Then
                        header_marker = header_marker + 1
                        If header_marker = 1 Then
                            If InStr(last_temporary_records, valid_file_header) = 0 Then
                                MsgBox("File you have selected is not a valid file.  Missing " & valid_file_header & " header!", vbExclamation + vbOKOnly, app_name & " - DATA File Invalid Error")
                                scanner_sync = False
                                FormWaitWritingScanner.Close()
                                Exit Sub
                            Else
                                If InStr(last_temporary_records, valid_file_data_part) > 0 Then
                                Else
                                    ScannerDataSetSubsToDefaults()
                                End If
                            End If
                        End If
                        current_record_type = Mid(last_temporary_records, 1, 4)
                        current_data = Mid(last_temporary_records, 5)
                        Select Case current_record_type
                            Case "MDL="
                                current_data = Mid(last_temporary_records, 5)
                                If model <> "Unknown" Then
                                    If current_data <> model Then
                                        MsgBox("File you have selected is for a " & current_data & " scanner and not valid for your " & model & " scanner!", vbExclamation + vbOKOnly, app_name & " - DATA File Invalid Error")
                                        scanner_sync = False
                                        FormWaitWritingScanner.Close()
                                        Exit Sub
                                    End If
                                End If
                            Case "VOL="
                                current_data = Mid(last_temporary_records, 5, 2)
                                Volume_Set(current_data)
                            Case "SQL="
                                current_data = Mid(last_temporary_records, 5, 2)
                                Squelch_Set(current_data)
                            Case "CNT="
                                current_data = Mid(last_temporary_records, 5, 2)
                                Contrast_Set(current_data)
                            Case "BLT="
                                current_data = Mid(last_temporary_records, 5, 2)
                                Backlight_Set(current_data)
                            Case "BSV="
                                current_data = Mid(last_temporary_records, 5, 2)
                                Battery_Set(current_data)
                            Case "KBP="
                                current_data = Mid(last_temporary_records, 5)
                                KeyStat_Set(current_data)
                            Case "BPL="
                                current_data = Mid(last_temporary_records, 5, 1)
                                Band_Plan_Set(current_data)
                            Case "PRI="
                                current_data = Mid(last_temporary_records, 5, 1)
                                Priority_Mode_Set_Plan(current_data)
                            Case "CLC="
                                current_data = Mid(last_temporary_records, 5)
                                Close_Call_Settings_Set(current_data)
                            Case "SCO="
                                current_data = Mid(last_temporary_records, 5)
                                Search_Close_Call_Settings_Set(current_data)
                            Case "SSG="
                                current_data = Mid(last_temporary_records, 5, 10)
                                Service_Banks_Set(current_data)
                            Case "SCG="
                                current_data = Mid(last_temporary_records, 5, 10)
                                Scan_Banks_Set(current_data)
                            Case "CIN="
                                temporary_value = CInt(Mid(last_temporary_records, 5, 3))
                                FormWaitWritingScanner.ProgressBarWriteScanner.Value = temporary_value
                                current_data = Mid(last_temporary_records, 5)
                                Scan_Channel_Settings_Load(current_data)
                                Scan_Channel_Settings_Set(temporary_value)
                            Case "CSG="
                                current_data = Mid(last_temporary_records, 5, 10)
                                Custom_Scan_Banks_Set(current_data)
                            Case "CSP="
                                temporary_value = CInt(Mid(last_temporary_records, 5, 2))
                                current_data = Mid(last_temporary_records, 5)
                                Custom_Scan_Banks_Load_Settings(current_data)
                                Custom_Scan_Banks_Set_Settings(temporary_value)
                            Case "LOF="
                                temporary_value = CInt(Mid(last_temporary_records, 5, 3))
                                current_data = Mid(last_temporary_records, 9)
                                Global_Lockout_Frequency_Set(current_data)
                            Case "SBN="
                                temporary_value = CInt(Mid(last_temporary_records, 5, 2))
                                scan_banks_bank_name(temporary_value) = Mid(last_temporary_records, 8)
                                Set_Scan_Bank_Tool_Tips()
                            Case "CBN="
                                temporary_value = CInt(Mid(last_temporary_records, 5, 2))
                                custom_scan_bank_name(temporary_value) = Mid(last_temporary_records, 8)
                                Set_Custom_Bank_Tool_Tips()
                            Case "WXS="
                                current_data = Mid(last_temporary_records, 5, 1)
                                Weather_Settings_Set(current_data)
                        End Select
                        last_temporary_records = ""   ' start to build new record
                    Else    'add valid character on to last record
                        last_temporary_records = last_temporary_records & temporary_record
                    End If
                End If
            Next counts

            '*    end of data to process in file
        Else
            file_contents = ""
        End If

        scanner_sync = False
        FormWaitWritingScanner.Close()
        WriteLog("<= Scanner_Data_File_Read(" & fspec_source & ")")

    End Sub

End Class
