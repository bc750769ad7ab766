Imports System.ComponentModel
Imports System.IO

Partial Public Class FormScanChannels
    Public temps As String = ""
    Public tempi As Integer = 0
    Public combobox As Boolean
    Public select_all As Boolean = False
    Public select_bank1 As Boolean = False
    Public select_bank2 As Boolean = False
    Public select_bank3 As Boolean = False
    Public select_bank4 As Boolean = False
    Public select_bank5 As Boolean = False
    Public select_bank6 As Boolean = False
    Public select_bank7 As Boolean = False
    Public select_bank8 As Boolean = False
    Public select_bank9 As Boolean = False
    Public select_bank10 As Boolean = False
    Public copy_pending As Boolean = False
    Public copy_counter As Integer = 0
    Public copy_location As Integer = 0
    Public store_location As Integer = 0
    Public find_text As String = ""
    Public find_freq As String = ""
    Public find_start_row As Integer = 0
    Public find_start_col As Integer = 0
    Public find_row_last As Integer = 0
    Public find_all As Boolean = False
    Public csv_format As Boolean = False

    Private Sub FormScanChannels_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Initialise_Form()
        DataGridViewBank1.ClearSelection()
        DataGridViewBank1.ClipboardCopyMode = DataGridViewClipboardCopyMode.EnableWithoutHeaderText
    End Sub

    Sub Initialise_Form()
        Dim i As Integer = 0
        Dim k As Integer = 0
        Dim s1 As String = ""

        find_all = False

        Me.Location = New Point(FormMain.scan_banks_form_pos_x, FormMain.scan_banks_form_pos_y)

        DataGridViewBank1.SelectionMode = DataGridViewSelectionMode.CellSelect

        CheckBoxCSV.Checked = False
        csv_format = False

        ButtonFind.Enabled = True
        ButtonDelete.Enabled = False
        ButtonSaveToFile.Enabled = False
        ButtonCopy.Enabled = False
        ButtonPaste.Enabled = False
        ButtonMove.Enabled = False

        FormMain.select_check_count = 0
        DataGridViewBank1.RowCount = FormMain.number_scan_channels

        For i = 1 To FormMain.number_scan_channels
            Enter_chan_to_Grid(i)
        Next

        If FormMain.store_pending Or FormMain.store_cc_pending Then
            FormMain.ButtonStore.Enabled = True
            FormMain.ButtonStore.BackColor = Color.LightGreen
            ButtonStore.Enabled = True
            ButtonStore.BackColor = Color.LightGreen
            GroupBoxChannelSelect.Enabled = False
            GroupBoxSelectFunctions.Enabled = False
            GroupBoxFastTune.Enabled = False
            DataGridViewBank1.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        Else
            FormMain.ButtonStore.Enabled = False
            FormMain.ButtonStore.BackColor = SystemColors.Control
            ButtonStore.Enabled = False
            ButtonStore.BackColor = SystemColors.Control
            GroupBoxChannelSelect.Enabled = True
            GroupBoxSelectFunctions.Enabled = True
            GroupBoxFastTune.Enabled = True
            DataGridViewBank1.SelectionMode = DataGridViewSelectionMode.CellSelect
        End If

        If FormMain.duplicate_entry_warn_flag Then
            CheckBoxDupFreqWarn.Checked = True
        Else
            CheckBoxDupFreqWarn.Checked = False
        End If

    End Sub

    Public Sub Process_Data(chan_no As Integer)

        FormMain.Scan_Channel_Settings_Set(chan_no)
        FormMain.Scan_Channel_Settings_Get(chan_no)

        Enter_chan_to_Grid(chan_no)
    End Sub


    Private Sub DataGridViewBank1_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewBank1.CellDoubleClick
        Dim tempz As Integer = 0
        If e.RowIndex < 0 Then
            Exit Sub
        End If

        tempz = DataGridViewBank1.Item(2, e.RowIndex).Value

        If e.ColumnIndex < 5 Then
            Scan_Channel_Tune(tempz)         ' Bank, Channel, Chan Name, Frequency
        End If
    End Sub
    Private Sub DataGridViewBank1_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewBank1.CellContentDoubleClick
        Dim temps As String = ""
        Dim tempi As Integer = 0
        Dim tempz As Integer = 0

        If e.RowIndex < 0 Then
            Exit Sub
        End If

        tempz = DataGridViewBank1.Item(2, e.RowIndex).Value

        If e.ColumnIndex < 5 Then
            Exit Sub                         ' Tuning for these columns is done by the CellDoubleClick handler
        End If
        temps = DataGridViewBank1.Item(e.ColumnIndex, e.RowIndex).Value
        If e.ColumnIndex = 9 Then
            If temps = "UNLOCKED" Then
                temps = "LOCKED"
            ElseIf temps = "LOCKED" Then
                temps = "UNLOCKED"
            Else
            End If
            If temps = "UNLOCKED" Then
                FormMain.scan_banks_lout(tempz) = "0"
            Else
                FormMain.scan_banks_lout(tempz) = "1"
            End If
            DataGridViewBank1.Item(e.ColumnIndex, e.RowIndex).Value = temps
        End If
        If e.ColumnIndex = 10 Then
            If temps = "OFF" Then
                temps = "ON"
            ElseIf temps = "ON" Then
                temps = "OFF"
            Else
            End If
            If temps = "OFF" Then
                FormMain.scan_banks_pri(tempz) = "0"
                FormMain.Delete_Channel(tempz)
            Else
                FormMain.scan_banks_pri(tempz) = "1"
                Set_Priority_Auto_Off(tempz)      ' Set Priority of relevant bank off
            End If
            DataGridViewBank1.Item(e.ColumnIndex, e.RowIndex).Value = temps
        End If
        Process_Data(tempz)
    End Sub
    Private Sub DataGridViewBank1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewBank1.CellEndEdit
        Dim temps As String = ""
        Dim tempi As Integer = 0
        Dim tempz As Integer = 0

        tempz = DataGridViewBank1.Item(2, e.RowIndex).Value
        temps = DataGridViewBank1.Item(e.ColumnIndex, e.RowIndex).Value

        If e.ColumnIndex = 1 Then                   ' Change Bank name for Bank Name field

            Dim all_empty As Boolean = True
            For tempi = 1 To Len(temps)
                If Mid(temps, tempi, 1) <> " " Then
                    all_empty = False
                End If
            Next
            If all_empty = True Then
                temps = ""
            End If

            Dim rmin As Integer = 0
            Dim rmax As Integer = 0
            Dim bank_no As Integer = 0
            Dim tempr As Integer = 0

            bank_no = Channel_To_Bank(tempz)

            If bank_no = 10 Then
                rmin = 451
                rmax = 500
            End If
            If bank_no = 9 Then
                rmin = 401
                rmax = 450
            End If
            If bank_no = 8 Then
                rmin = 351
                rmax = 400
            End If
            If bank_no = 7 Then
                rmin = 301
                rmax = 350
            End If
            If bank_no = 6 Then
                rmin = 251
                rmax = 300
            End If
            If bank_no = 5 Then
                rmin = 201
                rmax = 250
            End If
            If bank_no = 4 Then
                rmin = 151
                rmax = 200
            End If
            If bank_no = 3 Then
                rmin = 101
                rmax = 150
            End If
            If bank_no = 2 Then
                rmin = 51
                rmax = 100
            End If
            If bank_no = 1 Then
                rmin = 1
                rmax = 50
            End If

            FormMain.scan_banks_bank_name(bank_no) = temps
            For tempi = 1 To FormMain.number_scan_channels
                tempr = DataGridViewBank1.Item(2, tempi - 1).Value
                If (tempr >= rmin And tempr <= rmax) Then
                    DataGridViewBank1.Item(1, tempi - 1).Value = temps
                End If
            Next tempi
            Call FormMain.Set_Scan_Bank_Tool_Tips()
            Exit Sub
        End If

        If e.ColumnIndex = 2 Then                   ' Channel Display Only, no change
        End If
        If e.ColumnIndex = 3 Then                   ' Channel Name Tag
            If Len(temps) > FormMain.max_name_length Then
                System.Media.SystemSounds.Hand.Play()
                FormData_Error.name_too_long(temps)
                temps = Mid(temps, 1, FormMain.max_name_length)
                DataGridViewBank1.Item(e.ColumnIndex, e.RowIndex).Value = temps
            End If
            Dim chars_are_valid As Boolean = True
            Dim temps_old As String = temps

            For tempi = 1 To Len(temps)
                If InStr(FormMain.valid_name_chars, (Mid(temps, tempi, 1))) = 0 Then
                    Mid(temps, tempi, 1) = "#"
                    chars_are_valid = False
                    DataGridViewBank1.Item(e.ColumnIndex, e.RowIndex).Value = temps
                End If
            Next
            If chars_are_valid = False Then
                System.Media.SystemSounds.Hand.Play()
                FormData_Error.invalid_chars(temps_old, temps)
            End If

            If temps = "" Then                                  ' Need to have at least ONE character for name tag
                temps = " "
            End If

            FormMain.scan_banks_chan_name(tempz) = temps
        End If
        If e.ColumnIndex = 4 Then                   ' Frequency
            Dim auto_air As Boolean = False
            Dim auto_cb_uk_chan As Boolean = False
            Dim auto_cb_eu_chan As Boolean = False
            Dim auto_cb_us_chan As Boolean = False
            Dim auto_marine_chan As Boolean = False

            Dim m_cb_us_chan As String = ""
            Dim m_marine_chan As String = ""
            Dim m_chan As String = ""

            If FormMain.auto_air_band_correction Then
                auto_air = True
            End If
            If Mid(temps, 1, 2).ToLower = "ab" Then
                temps = Mid(temps, 3)
                auto_air = True
            ElseIf Mid(temps, 1, 4).ToLower = "cbuk" Then
                temps = Mid(temps, 5)
                m_cb_us_chan = temps
                auto_cb_uk_chan = True
                auto_air = False
            ElseIf Mid(temps, 1, 4).ToLower = "cbeu" Then
                temps = Mid(temps, 5)
                m_cb_us_chan = temps
                auto_cb_eu_chan = True
                auto_air = False
            ElseIf Mid(temps, 1, 4).ToLower = "cbus" Then
                temps = Mid(temps, 5)
                m_cb_us_chan = temps
                auto_cb_us_chan = True
                auto_air = False
            ElseIf Mid(temps, 1, 2).ToLower = "cb" Then
                temps = "cb" & temps
                temps = Mid(temps, 5)
                m_cb_us_chan = temps
                auto_air = False

                Select Case FormMain.default_cb_region
                    Case "cbuk"
                        auto_cb_uk_chan = True

                    Case "cbeu"
                        auto_cb_eu_chan = True

                    Case "cbus"
                        auto_cb_us_chan = True

                    Case Else
                        auto_cb_uk_chan = True

                End Select

            ElseIf Mid(temps, 1, 2).ToLower = "ma" Then
                m_marine_chan = "ma"
                temps = Mid(temps, 3)
                m_cb_us_chan = temps                            ' For Display only - not used unless there is an error
                m_cb_us_chan &= " A"
                auto_marine_chan = True
                auto_air = False
            ElseIf Mid(temps, 1, 2).ToLower = "mb" Then
                m_marine_chan = "mb"
                temps = Mid(temps, 3)
                m_cb_us_chan = temps                            ' For Display only - not used unless there is an error
                m_cb_us_chan &= " B"
                auto_marine_chan = True
                auto_air = False
            ElseIf Mid(temps, 1, 2).ToLower = "m1" Then
                m_marine_chan = "m1"
                temps = Mid(temps, 3)
                m_cb_us_chan = "M1"                             ' For Display only - not used unless there is an error
                auto_marine_chan = True
                auto_air = False
            ElseIf Mid(temps, 1, 2).ToLower = "m2" Then
                m_marine_chan = "m2"
                temps = Mid(temps, 3)
                m_cb_us_chan = "M2"                             ' For Display only - not used unless there is an error
                auto_marine_chan = True
                auto_air = False
            Else
            End If
            For tempi = 1 To Len(temps)
                If InStr(".0123456789", Mid(temps, tempi, 1)) = 0 Then
                    System.Media.SystemSounds.Hand.Play()
                    FormData_Error.invalid_digits(temps)
                    DataGridViewBank1.Item(e.ColumnIndex, e.RowIndex).Value = FormMain.FreqMHz(FormMain.scan_banks_freq(tempz))
                    Exit Sub
                End If
            Next
            If auto_air = True Then
                temps = FormMain.AirChanConvert(temps)
            ElseIf auto_cb_uk_chan = True Then
                m_chan = "CB UK Chan "
                temps = FormMain.CBUKChanConvert(temps)
            ElseIf auto_cb_eu_chan = True Then
                m_chan = "CB EU Chan "
                temps = FormMain.CBEUChanConvert(temps)
            ElseIf auto_cb_us_chan = True Then
                m_chan = "CB US Chan "
                temps = FormMain.CBUSChanConvert(temps)
            ElseIf auto_marine_chan = True Then
                m_chan = "Marine Chan "
                temps = FormMain.MarineChanConvert(m_marine_chan, temps)
            End If

            If temps = "Channel Error" Then
                DataGridViewBank1.Item(e.ColumnIndex, e.RowIndex).Value = FormMain.FreqMHz(FormMain.scan_banks_freq(tempz))
                MsgBox("The CB or Marine Channel you entered is not valid!")
                Exit Sub
            End If

            Dim freq_raw As String = ""
            Dim freq_mhz As String = ""
            Dim This_number_integer As Integer = 0

            freq_raw = FormMain.FreqRaw(temps)
            freq_mhz = FormMain.FreqMHz(freq_raw)

            This_number_integer = freq_raw      ' Convert from string to integer

            DataGridViewBank1.Item(e.ColumnIndex, e.RowIndex).Value = freq_mhz

            If FormMain.Check_out_of_band(This_number_integer) Then
                DataGridViewBank1.Item(e.ColumnIndex, e.RowIndex).Value = FormMain.FreqMHz(FormMain.scan_banks_freq(tempz))
                Exit Sub
            End If
            FormMain.scan_banks_freq(tempz) = freq_raw

            If auto_cb_uk_chan = True Then
                DataGridViewBank1.Item(e.ColumnIndex + 1, e.RowIndex).Value = "FM"
                FormMain.scan_banks_mod(tempz) = "FM"
            End If
            If auto_cb_eu_chan = True Then
                DataGridViewBank1.Item(e.ColumnIndex + 1, e.RowIndex).Value = "FM"
                FormMain.scan_banks_mod(tempz) = "FM"
            End If
            If auto_cb_us_chan = True Then
                DataGridViewBank1.Item(e.ColumnIndex + 1, e.RowIndex).Value = "AM"
                FormMain.scan_banks_mod(tempz) = "AM"
            End If
            If auto_marine_chan = True Then
                DataGridViewBank1.Item(e.ColumnIndex + 1, e.RowIndex).Value = "FM"
                FormMain.scan_banks_mod(tempz) = "FM"
            End If

            If auto_marine_chan = True Or auto_cb_uk_chan = True Or auto_cb_eu_chan = True Or auto_cb_us_chan = True Then
                FormMain.scan_banks_chan_name(tempz) = m_chan & m_cb_us_chan.PadLeft(2, FormMain.pad_zero)
            End If

            FormMain.scan_banks_lout(tempz) = "0"

            If FormMain.duplicate_entry_warn_flag = True Then
                Dim dup_chan As Integer = 0
                Dim dup_warnings As String = ""
                Dim dup_exists As Boolean = False

                dup_warnings = "WARNING!" & vbNewLine & vbNewLine
                dup_warnings = dup_warnings & "Frequency " & freq_mhz & "MHz already exists in Channels" & vbNewLine & vbNewLine
                dup_warnings = dup_warnings & "Chan // Name" & vbNewLine

                For dup_chan = 1 To FormMain.number_scan_channels
                    If dup_chan <> tempz Then
                        If freq_raw = FormMain.scan_banks_freq(dup_chan) Then
                            dup_exists = True
                            dup_warnings = dup_warnings & FormMain.scan_banks_chan(dup_chan) & " ---- " & FormMain.scan_banks_chan_name(dup_chan) & vbNewLine
                        End If
                    End If
                Next

                If dup_exists = True Then
                    MsgBox(dup_warnings)
                End If
            End If

        End If

        If e.ColumnIndex = 5 Then                   ' Modulation
            If (FormMain.ubc125xlt Or FormMain.ae125h) And temps = "NFM" Then
                DataGridViewBank1.Item(e.ColumnIndex, e.RowIndex).Value = "AUTO"
                temps = "AUTO"
            End If
            FormMain.scan_banks_mod(tempz) = temps
        End If
        If e.ColumnIndex = 6 Then                               ' CTCSS/DCS Tone
            If temps = "NONE" Then
                FormMain.scan_banks_tone(tempz) = "0"
                DataGridViewBank1.Item(e.ColumnIndex + 1, e.RowIndex).Value = ""
            End If
            If temps = "SEARCH" Then
                FormMain.scan_banks_tone(tempz) = "127"
                DataGridViewBank1.Item(e.ColumnIndex + 1, e.RowIndex).Value = ""
            End If
            If temps = "DCS" Then
                Call FormDCSTable.ShowDialog()
                If FormMain.dcs_table_value <> FormMain.scan_banks_tone(tempz) Then
                    FormMain.scan_banks_tone(tempz) = FormMain.CTCSS_DCS_Code_Value(FormMain.dcs_table_value)
                    DataGridViewBank1.Item(e.ColumnIndex + 1, e.RowIndex).Value = FormMain.dcs_table_value
                End If
            End If
            If temps = "CTCSS" Then
                Call FormCTCSSTable.ShowDialog()
                If FormMain.ctcss_table_value <> FormMain.scan_banks_tone(tempz) Then
                    FormMain.scan_banks_tone(tempz) = FormMain.CTCSS_DCS_Code_Value(FormMain.ctcss_table_value)
                    DataGridViewBank1.Item(e.ColumnIndex + 1, e.RowIndex).Value = FormMain.ctcss_table_value
                End If
            End If
            If temps = "NO TONE" Then
                FormMain.scan_banks_tone(tempz) = "240"
                DataGridViewBank1.Item(e.ColumnIndex + 1, e.RowIndex).Value = ""
            End If
        End If
        If e.ColumnIndex = 7 Then
        End If
        If e.ColumnIndex = 8 Then
            FormMain.scan_banks_delay(tempz) = temps
        End If
        If e.ColumnIndex = 9 Then
            If temps = "UNLOCKED" Then
                FormMain.scan_banks_lout(tempz) = "0"
            Else
                FormMain.scan_banks_lout(tempz) = "1"
            End If
        End If
        If e.ColumnIndex = 10 Then
            If temps = "OFF" Then
                FormMain.scan_banks_pri(tempz) = "0"
                FormMain.Delete_Channel(tempz)
            Else
                FormMain.scan_banks_pri(tempz) = "1"
                Call Set_Priority_Auto_Off(tempz)      ' Set Priority of relevant bank off
            End If
        End If
        If e.ColumnIndex = 11 Then
            If temps = "False" Then
                If FormMain.select_check_count > 0 Then
                    FormMain.select_check_count = FormMain.select_check_count - 1
                End If
            Else
                If DataGridViewBank1.Item(11, e.RowIndex).Value Then
                    FormMain.select_check_count = FormMain.select_check_count + 1
                End If
            End If
            Select_Button_Control("UPDATE")
        Else
            Process_Data(tempz)
        End If

    End Sub
    Private Sub Set_Priority_Auto_Off(ByVal cellno As Integer)
        Dim templ As Integer = 0
        Dim tempu As Integer = 0
        Dim tempi As Integer = 0
        Dim tempr As Integer = 0
        Dim tempc As Integer = 0

        tempc = cellno                  ' Get the current channel number

        If tempc >= 1 And tempc <= 50 Then
            templ = 1                   ' Get the bank channel range
            tempu = 50
        ElseIf tempc >= 51 And tempc <= 100 Then
            templ = 51
            tempu = 100
        ElseIf tempc >= 101 And tempc <= 150 Then
            templ = 101
            tempu = 150
        ElseIf tempc >= 151 And tempc <= 200 Then
            templ = 151
            tempu = 200
        ElseIf tempc >= 201 And tempc <= 250 Then
            templ = 201
            tempu = 250
        ElseIf tempc >= 251 And tempc <= 300 Then
            templ = 251
            tempu = 300
        ElseIf tempc >= 301 And tempc <= 350 Then
            templ = 301
            tempu = 350
        ElseIf tempc >= 351 And tempc <= 400 Then
            templ = 351
            tempu = 400
        ElseIf tempc >= 401 And tempc <= 450 Then
            templ = 401
            tempu = 450
        ElseIf tempc >= 451 And tempc <= 500 Then
            templ = 451
            tempu = 500
        End If

        For tempi = 0 To FormMain.number_scan_channels - 1       ' Check all channels in Bank with number >= templ and <= tempu
            tempr = DataGridViewBank1.Item(2, tempi).Value
            If tempr <> cellno Then                 ' Ignore the current channel
                If (tempr >= templ And tempr <= tempu) Then
                    If CStr(DataGridViewBank1.Item(10, tempi).Value) = "ON" Then
                        DataGridViewBank1.Item(10, tempi).Value = "OFF"
                        FormMain.scan_banks_pri(tempr) = "0"
                    End If
                End If
            End If
        Next tempi
    End Sub

    Private Sub FormScanChannels_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        FormMain.scan_banks_form_pos_x = Me.Location.X
        FormMain.scan_banks_form_pos_y = Me.Location.Y

        If FormFind.Visible Then
            FormFind.Close()
        End If
        If FormStoreInformation.Visible Then
            FormStoreInformation.Close()
        End If
        If FormMain.store_pending Then
            FormMain.store_pending = False
            FormMain.ButtonStore.Text = "Store"
            FormMain.ButtonStore.BackColor = SystemColors.Control
            ButtonStore.Enabled = False
            ButtonStore.BackColor = SystemColors.Control
        End If
        FormBankSort.Close()
    End Sub
    Private Sub DataGridViewBank1_CellMouseMove(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewBank1.CellMouseMove
        Dim tempi As Single = 0

        Me.Cursor = Cursors.Arrow

        If e.RowIndex >= 0 And e.ColumnIndex >= 0 Then
            If e.ColumnIndex > 4 And e.ColumnIndex < 11 Then
                tempi = DataGridViewBank1.Item(4, e.RowIndex).Value           ' Get Channel freq
                If tempi = 0 Then
                    DataGridViewBank1.Item(e.ColumnIndex, e.RowIndex).ReadOnly = True  ' *** Do Nothing LIVE ***
                    Me.Cursor = Cursors.No
                Else
                    DataGridViewBank1.Item(e.ColumnIndex, e.RowIndex).ReadOnly = False
                    Me.Cursor = Cursors.Arrow
                End If
            End If
        Else
            Me.Cursor = Cursors.Arrow
        End If
    End Sub

    Private Sub DataGridViewBank1_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridViewBank1.CurrentCellDirtyStateChanged
        Select Case DataGridViewBank1.CurrentCell.ColumnIndex
            Case 5, 6, 8 To 11
                DataGridViewBank1.EndEdit()
        End Select
    End Sub

    Private Sub Enter_chan_to_Grid(ByVal cellno As Integer)
        Dim cellnom1 As Integer = 0
        Dim chan_bank As String = ""
        Dim chan_no As String = ""
        Dim bank_no As Integer = 0

        cellnom1 = cellno - 1           ' Define Datagrid as starting at ROW 0 (ie one less than channel)
        chan_bank = Bank_And_Channel(cellno)
        bank_no = Channel_To_Bank(cellno)

        Call FormMain.Set_Scan_Bank_Tool_Tips()
        chan_no = cellno.ToString.PadLeft(3, FormMain.pad_zero)

        FormMain.scan_banks_bank(cellno) = chan_bank                                ' Channel Bank
        DataGridViewBank1.Item(0, cellnom1).Value = chan_bank                       ' Bank
        DataGridViewBank1.Item(1, cellnom1).Value = FormMain.scan_banks_bank_name(bank_no) ' Bank Name Tag
        DataGridViewBank1.Item(2, cellnom1).Value = chan_no                         ' Channel Number
        DataGridViewBank1.Item(3, cellnom1).Value = FormMain.scan_banks_chan_name(cellno)       ' Channel Name Tag
        DataGridViewBank1.Item(4, cellnom1).Value = FormMain.FreqMHz(FormMain.scan_banks_freq(cellno))           ' Channel Frequency
        DataGridViewBank1.Item(5, cellnom1).Value = FormMain.scan_banks_mod(cellno)       ' Channel Modulation
        DataGridViewBank1.Item(6, cellnom1).Value = FormMain.CTCSS_DCS_Decode(FormMain.scan_banks_tone(cellno))     ' Channel Tone
        DataGridViewBank1.Item(7, cellnom1).Value = FormMain.CTCSS_DCS_Decode_Value(FormMain.scan_banks_tone(cellno))     ' Channel Tone Value
        DataGridViewBank1.Item(8, cellnom1).Value = FormMain.scan_banks_delay(cellno)     ' Channel Delay
        DataGridViewBank1.Item(9, cellnom1).Value = FormMain.scan_banks_lout(cellno)
        If FormMain.scan_banks_lout(cellno) = "0" Then
            DataGridViewBank1.Item(9, cellnom1).Value = "UNLOCKED"
        Else
            DataGridViewBank1.Item(9, cellnom1).Value = "LOCKED"
        End If
        DataGridViewBank1.Item(10, cellnom1).Value = FormMain.scan_banks_pri(cellno)      ' Channel Priority
        If FormMain.scan_banks_pri(cellno) = "0" Then
            DataGridViewBank1.Item(10, cellnom1).Value = "OFF"
        Else
            DataGridViewBank1.Item(10, cellnom1).Value = "ON"
        End If
        DataGridViewBank1.Item(11, cellnom1).Value = False                          ' Delete Tickbox
    End Sub

    Private Sub ButtonSelectAll_Click(sender As Object, e As EventArgs) Handles ButtonSelectAll.Click
        Dim i As Integer = 1

        If select_all = False Then
            For i = 1 To FormMain.number_scan_banks
                Sub_Select(i)
            Next
        Else
            For i = 1 To FormMain.number_scan_banks
                Sub_Deselect(i)
            Next
            copy_pending = False
        End If
        View_Bank(1)
        Select_Button_Control("UPDATE")

        Debug.Print("Check Count = " & FormMain.select_check_count)
    End Sub

    Private Sub ButtonDelete_Click(sender As Object, e As EventArgs) Handles ButtonDelete.Click
        Dim i As Integer = 0
        Dim rowzero As Integer = 0
        Dim tempb As Boolean = False

        If FormMain.select_check_count = 0 Then
            MsgBox("No Channels Selected To Delete", MsgBoxStyle.Exclamation, FormMain.app_name & " - Select Error")
            Exit Sub
        End If
        DialogDeleteChannel.ShowDialog()      ' Delete Channel CONFIRM DIALOG
        If FormMain.delete_channel_flag = False Then
            Exit Sub
        End If

        DataGridViewBank1.ReadOnly = True
        For i = 0 To FormMain.number_scan_channels - 1                  ' Bank channel reference number is i+1
            rowzero = DataGridViewBank1.Item(2, i).Value                ' DataGrid Row is i, Bank Chan Ref = i+1
            tempb = DataGridViewBank1.Item(11, i).Value                 ' Get the Select Checkbox for Bank Chan Ref = i + 1
            If tempb = True Then
                FormMain.scan_banks_chan_name(rowzero) = ""
                FormMain.scan_banks_freq(rowzero) = "00000000"
                FormMain.scan_banks_mod(rowzero) = "AUTO"
                FormMain.scan_banks_tone(rowzero) = "0"
                FormMain.scan_banks_delay(rowzero) = "2"
                FormMain.scan_banks_lout(rowzero) = "1"
                FormMain.scan_banks_pri(rowzero) = "0"
                Call Enter_chan_to_Grid(rowzero)
                FormMain.Delete_Channel(rowzero)                        ' Delete Channel rowzero from Get UBC
                FormMain.select_check_count = FormMain.select_check_count - 1
                If FormMain.select_check_count = 0 Then                 ' Nothing checked
                    ButtonDelete.Enabled = False
                End If
            End If
        Next
        Debug.Print("Check Count = " & FormMain.select_check_count)
        Select_Button_Control("RESET")

    End Sub

    Public Function Channel_To_Bank(ByVal chan_no As Integer) As Integer        ' Return Bank Number 1 to FormMain.number_scan_banks
        Dim tempi As Integer = 0        ' Chanbank

        If chan_no <= 500 Then tempi = 10
        If chan_no <= 450 Then tempi = 9
        If chan_no <= 400 Then tempi = 8
        If chan_no <= 350 Then tempi = 7
        If chan_no <= 300 Then tempi = 6
        If chan_no <= 250 Then tempi = 5
        If chan_no <= 200 Then tempi = 4
        If chan_no <= 150 Then tempi = 3
        If chan_no <= 100 Then tempi = 2
        If chan_no <= 50 Then tempi = 1

        Return tempi
    End Function

    Public Function Bank_And_Channel(ByVal channel As Integer) As String        ' Return Bank and Channel String - Called Ref.
        Dim chan_bank As Integer = 0
        Dim chan_channel As Integer = 0
        Dim x As Integer = 0
        Dim tempchanz As String = ""

        If channel > 0 And channel <= 50 Then
            chan_bank = 1
            chan_channel = channel - (0)
        End If
        If channel > 50 And channel <= 100 Then
            chan_bank = 2
            chan_channel = channel - (50)
        End If
        If channel > 100 And channel <= 150 Then
            chan_bank = 3
            chan_channel = channel - (100)
        End If
        If channel > 150 And channel <= 200 Then
            chan_bank = 4
            chan_channel = channel - (150)
        End If
        If channel > 200 And channel <= 250 Then
            chan_bank = 5
            chan_channel = channel - (200)
        End If
        If channel > 250 And channel <= 300 Then
            chan_bank = 6
            chan_channel = channel - (250)
        End If
        If channel > 300 And channel <= 350 Then
            chan_bank = 7
            chan_channel = channel - (300)
        End If
        If channel > 350 And channel <= 400 Then
            chan_bank = 8
            chan_channel = channel - (350)
        End If
        If channel > 400 And channel <= 450 Then
            chan_bank = 9
            chan_channel = channel - (400)
        End If
        If channel > 450 And channel <= 500 Then
            chan_bank = 10
            chan_channel = channel - (450)
        End If

        tempchanz = chan_bank & " - " & chan_channel.ToString.PadLeft(2, FormMain.pad_zero)
        Return tempchanz
    End Function

    Private Sub DataGridViewBank1_MouseHover(sender As Object, e As EventArgs) Handles MyBase.MouseHover
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub ButtonGoToBank1_Click(sender As Object, e As EventArgs) Handles ButtonGoToBank1.Click
        View_Bank(1)
    End Sub
    Private Sub ButtonGoToBank2_Click(sender As Object, e As EventArgs) Handles ButtonGoToBank2.Click
        View_Bank(2)
    End Sub
    Private Sub ButtonGotoBank3_Click(sender As Object, e As EventArgs) Handles ButtonGotoBank3.Click
        View_Bank(3)
    End Sub
    Private Sub ButtonGoToBank4_Click(sender As Object, e As EventArgs) Handles ButtonGoToBank4.Click
        View_Bank(4)
    End Sub
    Private Sub ButtonGotoBank5_Click(sender As Object, e As EventArgs) Handles ButtonGotoBank5.Click
        View_Bank(5)
    End Sub
    Private Sub ButtonGotoBank6_Click(sender As Object, e As EventArgs) Handles ButtonGotoBank6.Click
        View_Bank(6)
    End Sub
    Private Sub ButtonGotoBank7_Click(sender As Object, e As EventArgs) Handles ButtonGotoBank7.Click
        View_Bank(7)
    End Sub
    Private Sub ButtonGotoBank8_Click(sender As Object, e As EventArgs) Handles ButtonGotoBank8.Click
        View_Bank(8)
    End Sub
    Private Sub ButtonGotoBank9_Click(sender As Object, e As EventArgs) Handles ButtonGotoBank9.Click
        View_Bank(9)
    End Sub
    Private Sub ButtonGotoBank10_Click(sender As Object, e As EventArgs) Handles ButtonGotoBank10.Click
        View_Bank(10)
    End Sub

    Private Sub Sub_Select(bank As Integer)
        Dim tempi As Integer = 0
        Dim templ As Integer = 0
        Dim tempu As Integer = 0
        Dim tempb As Boolean = False

        View_Bank(bank)

        Select Case bank
            Case 1
                templ = 1
                tempu = 50
                select_bank1 = True
                ButtonSelectB1.Text = "Deselect B1"
                ButtonSelectB1.BackColor = Color.LightGreen
            Case 2
                templ = 51
                tempu = 100
                select_bank2 = True
                ButtonSelectB2.Text = "Deselect B2"
                ButtonSelectB2.BackColor = Color.LightGreen
            Case 3
                templ = 101
                tempu = 150
                select_bank3 = True
                ButtonSelectB3.Text = "Deselect B3"
                ButtonSelectB3.BackColor = Color.LightGreen
            Case 4
                templ = 151
                tempu = 200
                select_bank4 = True
                ButtonSelectB4.Text = "Deselect B4"
                ButtonSelectB4.BackColor = Color.LightGreen
            Case 5
                templ = 201
                tempu = 250
                select_bank5 = True
                ButtonSelectB5.Text = "Deselect B5"
                ButtonSelectB5.BackColor = Color.LightGreen
            Case 6
                templ = 251
                tempu = 300
                select_bank6 = True
                ButtonSelectB6.Text = "Deselect B6"
                ButtonSelectB6.BackColor = Color.LightGreen
            Case 7
                templ = 301
                tempu = 350
                select_bank7 = True
                ButtonSelectB7.Text = "Deselect B7"
                ButtonSelectB7.BackColor = Color.LightGreen
            Case 8
                templ = 351
                tempu = 400
                select_bank8 = True
                ButtonSelectB8.Text = "Deselect B8"
                ButtonSelectB8.BackColor = Color.LightGreen
            Case 9
                templ = 401
                tempu = 450
                select_bank9 = True
                ButtonSelectB9.Text = "Deselect B9"
                ButtonSelectB9.BackColor = Color.LightGreen
            Case 10
                templ = 451
                tempu = 500
                select_bank10 = True
                ButtonSelectB10.Text = "Deselect B10"
                ButtonSelectB10.BackColor = Color.LightGreen
            Case Else
                templ = 0
                tempu = 0
        End Select

        For tempi = templ - 1 To tempu - 1
            tempb = DataGridViewBank1.Item(11, tempi).Value         ' Get the Select Checkbox
            If tempb = False Then
                DataGridViewBank1.Item(11, tempi).Value = True
                FormMain.select_check_count = FormMain.select_check_count + 1
            End If
        Next tempi
        Select_Button_Control("UPDATE")
    End Sub

    Private Sub Sub_Deselect(bank As Integer)
        Dim tempi As Integer = 0
        Dim templ As Integer = 0
        Dim tempu As Integer = 0
        Dim tempb As Boolean = False        ' Temp Checkbox

        View_Bank(bank)

        Select Case bank
            Case 1
                templ = 1
                tempu = 50
                select_bank1 = False
                ButtonSelectB1.Text = "Select B1"
                ButtonSelectB1.BackColor = SystemColors.Control
            Case 2
                templ = 51
                tempu = 100
                select_bank2 = False
                ButtonSelectB2.Text = "Select B2"
                ButtonSelectB2.BackColor = SystemColors.Control
            Case 3
                templ = 101
                tempu = 150
                select_bank3 = False
                ButtonSelectB3.Text = "Select B3"
                ButtonSelectB3.BackColor = SystemColors.Control
            Case 4
                templ = 151
                tempu = 200
                select_bank4 = False
                ButtonSelectB4.Text = "Select B4"
                ButtonSelectB4.BackColor = SystemColors.Control
            Case 5
                templ = 201
                tempu = 250
                select_bank5 = False
                ButtonSelectB5.Text = "Select B5"
                ButtonSelectB5.BackColor = SystemColors.Control
            Case 6
                templ = 251
                tempu = 300
                select_bank6 = False
                ButtonSelectB6.Text = "Select B6"
                ButtonSelectB6.BackColor = SystemColors.Control
            Case 7
                templ = 301
                tempu = 350
                select_bank7 = False
                ButtonSelectB7.Text = "Select B7"
                ButtonSelectB7.BackColor = SystemColors.Control
            Case 8
                templ = 351
                tempu = 400
                select_bank8 = False
                ButtonSelectB8.Text = "Select B8"
                ButtonSelectB8.BackColor = SystemColors.Control
            Case 9
                templ = 401
                tempu = 450
                select_bank9 = False
                ButtonSelectB9.Text = "Select B9"
                ButtonSelectB9.BackColor = SystemColors.Control
            Case 10
                templ = 451
                tempu = 500
                select_bank10 = False
                ButtonSelectB10.Text = "Select B10"
                ButtonSelectB10.BackColor = SystemColors.Control
            Case Else
                templ = 0
                tempu = 0
        End Select

        For tempi = templ - 1 To tempu - 1
            tempb = DataGridViewBank1.Item(11, tempi).Value         ' Get the Select Checkbox
            If tempb = True Then
                DataGridViewBank1.Item(11, tempi).Value = False
                FormMain.select_check_count = FormMain.select_check_count - 1
            End If
        Next tempi
        Select_Button_Control("UPDATE")
    End Sub

    Private Sub ButtonSelectB1_Click(sender As Object, e As EventArgs) Handles ButtonSelectB1.Click
        If select_bank1 = False Then
            Sub_Select(1)
        Else
            Sub_Deselect(1)
        End If
    End Sub
    Private Sub ButtonSelectB2_Click(sender As Object, e As EventArgs) Handles ButtonSelectB2.Click
        If select_bank2 = False Then
            Sub_Select(2)
        Else
            Sub_Deselect(2)
        End If
    End Sub
    Private Sub ButtonSelectB3_Click(sender As Object, e As EventArgs) Handles ButtonSelectB3.Click
        If select_bank3 = False Then
            Sub_Select(3)
        Else
            Sub_Deselect(3)
        End If
    End Sub
    Private Sub ButtonSelectB4_Click(sender As Object, e As EventArgs) Handles ButtonSelectB4.Click
        If select_bank4 = False Then
            Sub_Select(4)
        Else
            Sub_Deselect(4)
        End If
    End Sub
    Private Sub ButtonSelectB5_Click(sender As Object, e As EventArgs) Handles ButtonSelectB5.Click
        If select_bank5 = False Then
            Sub_Select(5)
        Else
            Sub_Deselect(5)
        End If
    End Sub
    Private Sub ButtonSelectB6_Click(sender As Object, e As EventArgs) Handles ButtonSelectB6.Click
        If select_bank6 = False Then
            Sub_Select(6)
        Else
            Sub_Deselect(6)
        End If
    End Sub
    Private Sub ButtonSelectB7_Click(sender As Object, e As EventArgs) Handles ButtonSelectB7.Click
        If select_bank7 = False Then
            Sub_Select(7)
        Else
            Sub_Deselect(7)
        End If
    End Sub
    Private Sub ButtonSelectB8_Click(sender As Object, e As EventArgs) Handles ButtonSelectB8.Click
        If select_bank8 = False Then
            Sub_Select(8)
        Else
            Sub_Deselect(8)
        End If
    End Sub
    Private Sub ButtonSelectB9_Click(sender As Object, e As EventArgs) Handles ButtonSelectB9.Click
        If select_bank9 = False Then
            Sub_Select(9)
        Else
            Sub_Deselect(9)
        End If
    End Sub
    Private Sub ButtonSelectB10_Click(sender As Object, e As EventArgs) Handles ButtonSelectB10.Click
        If select_bank10 = False Then
            Sub_Select(10)
        Else
            Sub_Deselect(10)
        End If
    End Sub

    Private Sub Select_Button_Control(input_cmd As String)        ' Used by SELECT buttion to setup active buttons

        ButtonDelete.Enabled = False
        ButtonDelete.BackColor = SystemColors.Control
        ButtonSaveToFile.Enabled = False
        ButtonSaveToFile.BackColor = SystemColors.Control
        ButtonCopy.Enabled = False
        ButtonCopy.BackColor = SystemColors.Control
        ButtonPaste.Enabled = False
        ButtonPaste.BackColor = SystemColors.Control
        ButtonMove.Enabled = False
        ButtonMove.BackColor = SystemColors.Control

        If copy_pending = True Then
            ButtonCopy.BackColor = Color.Yellow
            ButtonPaste.Enabled = True
            ButtonPaste.BackColor = Color.LightGreen
            ButtonMove.Enabled = True
            ButtonMove.BackColor = Color.LightGreen
            DataGridViewBank1.SelectionMode = DataGridViewSelectionMode.RowHeaderSelect
        Else
            If FormMain.select_check_count > 0 Then
                ButtonDelete.Enabled = True
                ButtonDelete.BackColor = Color.LightGreen
                ButtonSaveToFile.Enabled = True
                ButtonSaveToFile.BackColor = Color.LightGreen
                copy_pending = False
                ButtonCopy.Enabled = True
                ButtonCopy.BackColor = Color.LightGreen
            End If
            DataGridViewBank1.SelectionMode = DataGridViewSelectionMode.CellSelect
        End If

        TextBoxSelectCount.Text = FormMain.select_check_count                      ' Update the number of items on CHECK Box Select

        If input_cmd = "UPDATE" Then
            If select_bank1 = True Or select_bank2 = True Or select_bank3 = True Or select_bank4 = True Or select_bank5 = True Or select_bank6 = True Or select_bank7 = True Or select_bank8 = True Or select_bank9 = True Or select_bank10 = True Or FormMain.select_check_count > 0 Then
                ButtonSelectAll.Text = "Deselect All"
                ButtonSelectAll.BackColor = Color.LightGreen
                select_all = True
            Else
                ButtonSelectAll.Text = "Select All"
                ButtonSelectAll.BackColor = SystemColors.Control
                select_all = False
            End If

        End If

        If input_cmd = "RESET" Then
            DataGridViewBank1.ReadOnly = False
            select_all = False
            ButtonSelectAll.Text = "Select All"
            ButtonSelectAll.BackColor = SystemColors.Control
            select_bank1 = False
            ButtonSelectB1.Text = "Select B1"
            ButtonSelectB1.BackColor = SystemColors.Control
            select_bank2 = False
            ButtonSelectB2.Text = "Select B2"
            ButtonSelectB2.BackColor = SystemColors.Control
            select_bank3 = False
            ButtonSelectB3.Text = "Select B3"
            ButtonSelectB3.BackColor = SystemColors.Control
            select_bank4 = False
            ButtonSelectB4.Text = "Select B4"
            ButtonSelectB4.BackColor = SystemColors.Control
            select_bank5 = False
            ButtonSelectB5.Text = "Select B5"
            ButtonSelectB5.BackColor = SystemColors.Control
            select_bank6 = False
            ButtonSelectB6.Text = "Select B6"
            ButtonSelectB6.BackColor = SystemColors.Control
            select_bank7 = False
            ButtonSelectB7.Text = "Select B7"
            ButtonSelectB7.BackColor = SystemColors.Control
            select_bank8 = False
            ButtonSelectB8.Text = "Select B8"
            ButtonSelectB8.BackColor = SystemColors.Control
            select_bank9 = False
            ButtonSelectB9.Text = "Select B9"
            ButtonSelectB9.BackColor = SystemColors.Control
            select_bank10 = False
            ButtonSelectB10.Text = "Select B10"
            ButtonSelectB10.BackColor = SystemColors.Control
            DataGridViewBank1.SelectionMode = DataGridViewSelectionMode.CellSelect

        End If

    End Sub
    Public Sub View_Bank(bank As Integer)
        Dim temp_channel As Integer = 0
        Select Case bank
            Case 1
                temp_channel = 0
            Case 2
                temp_channel = 50
            Case 3
                temp_channel = 100
            Case 4
                temp_channel = 150
            Case 5
                temp_channel = 200
            Case 6
                temp_channel = 250
            Case 7
                temp_channel = 300
            Case 8
                temp_channel = 350
            Case 9
                temp_channel = 400
            Case 10
                temp_channel = 450
            Case Else
                temp_channel = 0
        End Select

        DataGridViewBank1.Sort(Me.DataGridViewBank1.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
        DataGridViewBank1.CurrentCell = DataGridViewBank1.Rows(temp_channel).Cells(0)
        DataGridViewBank1.FirstDisplayedScrollingRowIndex = temp_channel
    End Sub


    Private Sub ButtonSaveToFile_Click(sender As Object, e As EventArgs) Handles ButtonSaveToFile.Click
        Dim tempst As String = ""
        Do
            SaveFileDialog1.InitialDirectory = FormMain.file_directory
            SaveFileDialog1.FileName = ""
            If csv_format = True Then
                SaveFileDialog1.Filter = "CSV File (*.csv)|*.csv"
            Else
                SaveFileDialog1.Filter = "Text File (*.txt)|*.txt"      ' Filter that can be chosen
            End If
            SaveFileDialog1.AddExtension = True             ' Force Validation on Any Condition
            SaveFileDialog1.ValidateNames = True        ' Force Validation on Any Condition
            SaveFileDialog1.ShowDialog()         ' Start the SaveFileDialog window

            If IsNothing(SaveFileDialog1.FileName) = False Then
                tempst = SaveFileDialog1.FileName
                If tempst = "" Then
                    Exit Sub
                Else
                    FormMain.file_directory = Path.GetDirectoryName(tempst)
                    DataGridViewBank1.ReadOnly = True
                    Save_To_File(tempst)
                    Exit Do
                End If
            End If
        Loop
        Select_Button_Control("RESET")
    End Sub
    Private Sub Save_To_File(input_dir_file As String)
        Dim tempo As String = ""
        Dim tempr As Integer = 0
        Dim tempz As Integer = 0
        Dim tempb As Boolean = False
        Dim bank_array(10) As Boolean

        If csv_format = True Then

        Else
            tempo = "! Scan125 Scanner Data File - " & FormMain.valid_file_header & " - " & FormMain.valid_file_data_part & vbNewLine
            tempo = tempo & "! comments added to this file will be removed!" & vbNewLine
            tempo = tempo & "! PLEASE DO NOT EDIT OR MESS WITH THIS FILE" & vbNewLine
            tempo = tempo & "MDL=" & FormMain.model & vbNewLine
        End If

        For tempr = 0 To FormMain.number_scan_channels - 1                  ' DataGrid Row is tempr
            tempz = DataGridViewBank1.Item(2, tempr).Value                  ' Bank Chan Ref = tempr + 1
            tempb = DataGridViewBank1.Item(11, tempr).Value                 ' Get the Select Checkbox for Bank Chan Ref = tempr + 1
            If tempb = True Then
                If tempz > 450 And tempz <= 500 Then
                    bank_array(10) = True
                End If
                If tempz > 400 And tempz <= 450 Then
                    bank_array(9) = True
                End If
                If tempz > 350 And tempz <= 400 Then
                    bank_array(8) = True
                End If
                If tempz > 300 And tempz <= 350 Then
                    bank_array(7) = True
                End If
                If tempz > 250 And tempz <= 300 Then
                    bank_array(6) = True
                End If
                If tempz > 200 And tempz <= 250 Then
                    bank_array(5) = True
                End If
                If tempz > 150 And tempz <= 200 Then
                    bank_array(4) = True
                End If
                If tempz > 100 And tempz <= 150 Then
                    bank_array(3) = True
                End If
                If tempz > 50 And tempz <= 100 Then
                    bank_array(2) = True
                End If
                If tempz > 0 And tempz <= 50 Then
                    bank_array(1) = True
                End If
                If csv_format = True Then
                    tempo = tempo & FormMain.FreqMHz(FormMain.scan_banks_freq(tempz)) & "," & FormMain.scan_banks_mod(tempz) & "," & FormMain.scan_banks_chan_name(tempz) & vbNewLine
                Else
                    tempo = tempo & "CIN=" & FormMain.scan_banks_chan(tempz) & "," & FormMain.scan_banks_chan_name(tempz) & "," & FormMain.scan_banks_freq(tempz) & "," & FormMain.scan_banks_mod(tempz) & "," & FormMain.scan_banks_tone(tempz) & "," & FormMain.scan_banks_delay(tempz) & "," & FormMain.scan_banks_lout(tempz) & "," & FormMain.scan_banks_pri(tempz) & vbNewLine
                End If

                DataGridViewBank1.Item(11, tempr).Value = False
                FormMain.select_check_count = FormMain.select_check_count - 1
                tempi = FormMain.select_check_count
            End If
        Next tempr

        If csv_format = False Then
            For tempr = 1 To FormMain.number_scan_banks
                If bank_array(tempr) = True Then
                    If bank_array(tempr) = True Then
                        tempo = tempo & "SBN=" & (tempr).ToString.PadLeft(2, FormMain.pad_zero) & "," & FormMain.scan_banks_bank_name(tempr) & vbNewLine
                    End If
                End If
            Next tempr
        End If

        Try
            My.Computer.FileSystem.WriteAllText(input_dir_file, tempo, False)
        Catch ex As Exception
            MsgBox("File " + input_dir_file + " Write Error : " + ex.Message, MsgBoxStyle.Exclamation, FormMain.app_name & " - File Write Error")
        End Try
    End Sub

    Private Sub ButtonCopy_Click(sender As Object, e As EventArgs) Handles ButtonCopy.Click
        Dim tempi As Integer = 0
        Dim tempz As Integer = 0
        Dim tempb As Boolean = False

        If FormMain.select_check_count = 0 Then
            MsgBox("No Channels Selected To Copy", MsgBoxStyle.Exclamation, FormMain.app_name & " - Select Error")
            Exit Sub
        End If
        If FormMain.select_check_count > FormMain.copy_banks_size Then
            MsgBox("Maximum Number of Channels that can be selected to COPY is " & FormMain.copy_banks_size, MsgBoxStyle.Exclamation, FormMain.app_name & " - Select Error")
            Exit Sub
        End If

        DataGridViewBank1.ReadOnly = True
        For tempi = 1 To FormMain.copy_banks_size
            FormMain.copy_banks_chan(tempi) = ""
            FormMain.copy_banks_freq(tempi) = ""
            FormMain.copy_banks_mod(tempi) = ""
            FormMain.copy_banks_tone(tempi) = ""
            FormMain.copy_banks_delay(tempi) = ""
            FormMain.copy_banks_lout(tempi) = ""
            FormMain.copy_banks_pri(tempi) = ""
        Next
        copy_counter = 0
        For tempi = 0 To FormMain.number_scan_channels - 1
            tempz = DataGridViewBank1.Item(2, tempi).Value
            tempb = DataGridViewBank1.Item(11, tempi).Value
            If tempb = True Then
                copy_counter = copy_counter + 1
                FormMain.copy_banks_chan(copy_counter) = FormMain.scan_banks_chan(tempz)
                FormMain.copy_banks_chan_name(copy_counter) = FormMain.scan_banks_chan_name(tempz)
                FormMain.copy_banks_freq(copy_counter) = FormMain.scan_banks_freq(tempz)
                FormMain.copy_banks_mod(copy_counter) = FormMain.scan_banks_mod(tempz)
                FormMain.copy_banks_tone(copy_counter) = FormMain.scan_banks_tone(tempz)
                FormMain.copy_banks_delay(copy_counter) = FormMain.scan_banks_delay(tempz)
                FormMain.copy_banks_lout(copy_counter) = FormMain.scan_banks_lout(tempz)
                FormMain.copy_banks_pri(copy_counter) = FormMain.scan_banks_pri(tempz)
            End If
        Next tempi
        copy_pending = True
        Select_Button_Control("UPDATE")
    End Sub

    Private Sub ButtonPaste_Click(sender As Object, e As EventArgs) Handles ButtonPaste.Click
        Dim tempi As Integer = 0
        Dim tempz As Integer = 0
        Dim tempq As Integer = 0

        If copy_location = 0 Then
            Exit Sub
        End If
        If copy_pending = False Then
            Exit Sub
        End If

        copy_pending = False

        For tempi = 1 To copy_counter
            tempq = FormMain.copy_banks_chan(tempi)
            tempz = copy_location - 1 + tempi
            FormMain.scan_banks_chan_name(tempz) = FormMain.copy_banks_chan_name(tempi)
            FormMain.scan_banks_freq(tempz) = FormMain.copy_banks_freq(tempi)
            FormMain.scan_banks_mod(tempz) = FormMain.copy_banks_mod(tempi)
            FormMain.scan_banks_tone(tempz) = FormMain.copy_banks_tone(tempi)
            FormMain.scan_banks_delay(tempz) = FormMain.copy_banks_delay(tempi)
            FormMain.scan_banks_lout(tempz) = FormMain.copy_banks_lout(tempi)
            FormMain.scan_banks_pri(tempz) = FormMain.copy_banks_pri(tempi)

            If FormMain.scan_banks_pri(tempz) = "1" Then
                Call Set_Priority_Auto_Off(tempz)      ' Set Priority of relevant bank off
            End If

            DataGridViewBank1.Item(11, tempq - 1).Value = False          ' In datagrid minus 1 from chan value
            FormMain.select_check_count = FormMain.select_check_count - 1

            Enter_chan_to_Grid(tempz)
            Process_Data(tempz)

        Next
        Select_Button_Control("RESET")
    End Sub

    Private Sub ButtonMove_Click(sender As Object, e As EventArgs) Handles ButtonMove.Click
        Dim tempi As Integer = 0
        Dim tempz As Integer = 0
        Dim tempq As Integer = 0

        If copy_location = 0 Then
            Exit Sub
        End If
        If copy_pending = False Then
            Exit Sub
        End If

        copy_pending = False

        For tempi = 1 To copy_counter
            tempq = FormMain.copy_banks_chan(tempi)
            tempz = copy_location - 1 + tempi
            FormMain.scan_banks_chan_name(tempz) = FormMain.copy_banks_chan_name(tempi)
            FormMain.scan_banks_freq(tempz) = FormMain.copy_banks_freq(tempi)
            FormMain.scan_banks_mod(tempz) = FormMain.copy_banks_mod(tempi)
            FormMain.scan_banks_tone(tempz) = FormMain.copy_banks_tone(tempi)
            FormMain.scan_banks_delay(tempz) = FormMain.copy_banks_delay(tempi)
            FormMain.scan_banks_lout(tempz) = FormMain.copy_banks_lout(tempi)
            FormMain.scan_banks_pri(tempz) = FormMain.copy_banks_pri(tempi)

            If FormMain.scan_banks_pri(tempz) = "1" Then
                Call Set_Priority_Auto_Off(tempz)      ' Set Priority of relevant bank off
            End If

            DataGridViewBank1.Item(11, tempq - 1).Value = False          ' In datagrid minus 1 from chan value
            FormMain.select_check_count = FormMain.select_check_count - 1

            Enter_chan_to_Grid(tempz)
            Process_Data(tempz)

            If tempq < copy_location Or tempq > copy_location + copy_counter - 1 Then
                FormMain.scan_banks_chan_name(tempq) = ""           ' Clear DATA
                FormMain.scan_banks_freq(tempq) = "00000000"
                FormMain.scan_banks_mod(tempq) = "AUTO"
                FormMain.scan_banks_tone(tempq) = "0"
                FormMain.scan_banks_delay(tempq) = "2"
                FormMain.scan_banks_lout(tempq) = "1"
                FormMain.scan_banks_pri(tempq) = "0"
                Enter_chan_to_Grid(tempq)
                FormMain.Delete_Channel(tempq)
            End If
        Next
        Select_Button_Control("RESET")

    End Sub

    Private Sub DataGridViewBank1_RowHeaderMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewBank1.RowHeaderMouseClick
        Dim temp_chan_no As Integer = 0
        Dim temp_cell_no As Integer = 0

        If copy_pending = False And FormMain.store_pending = False And FormMain.store_cc_pending = False Then
            Exit Sub
        End If

        temp_chan_no = DataGridViewBank1.Item(2, e.RowIndex).Value

        If copy_pending = True Then
            If temp_chan_no + copy_counter - 1 > FormMain.number_scan_channels Then
                MsgBox("Not enough space to copy " & copy_counter & " channels to this location. Please select another location no higher than Channel " & FormMain.number_scan_channels - copy_counter + 1, MsgBoxStyle.Exclamation, FormMain.app_name & " - Select Error")
                Exit Sub
            End If
            copy_location = temp_chan_no
            ButtonPaste.Enabled = True
            ButtonPaste.BackColor = Color.LightGreen
            ButtonMove.Enabled = True
            ButtonMove.BackColor = Color.LightGreen
        End If

        If FormMain.store_pending Or FormMain.store_cc_pending Then

            'Check the Store is empty

            If FormMain.scan_banks_chan_name(temp_chan_no).Trim <> "" Or FormMain.scan_banks_freq(temp_chan_no) <> "00000000" Then
                MsgBox("Selected Store Location is not empty!  Please select another location.", MsgBoxStyle.Exclamation, FormMain.app_name & " - Select Error")
                Exit Sub
            End If
            store_location = temp_chan_no
            ButtonStore.Enabled = True

        End If
    End Sub

    Private Sub ButtonFind_Click(sender As Object, e As EventArgs) Handles ButtonFind.Click

        Find_Data()

    End Sub
    Public Sub Find_Data()
        Dim tempy As Integer = 0
        Dim tempx As Integer = 0
        Dim tempz As Integer = 0
        Dim temps As Integer = 0
        Dim tempq As Integer = 0
        Dim tempr As Integer = 0
        Dim tempo As Integer = 0
        Dim tempp As Integer = 0
        Dim tempn As String = ""
        Dim tempm As Integer = 0
        Dim tempc As String = ""

        FormFind.Show()

        DataGridViewBank1.Rows(find_row_last).Selected = False

        If FormFind.TextBoxFindText.Text <> "" Or FormFind.TextBoxFindFreq.Text <> "" Then                                 ' Allow for either text or frequency to be entered

            find_text = LCase(FormFind.TextBoxFindText.Text).Trim       ' get the entered string and lower case and trim spaces
            If find_text = "" Then
                find_text = "ZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZ"
            End If

            find_freq = LCase(FormFind.TextBoxFindFreq.Text).Trim       ' get the entered string and lower case and trim spaces
            If find_freq <> "" Then
                find_freq = FormMain.FreqRaw(find_freq)
                FormFind.TextBoxFindFreq.Text = FormMain.FreqMHz(find_freq)
            Else
                find_freq = "ZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZ"
            End If

            For tempy = find_start_row To FormMain.number_scan_channels - 1
                tempx = tempy + 1                       ' Chan Numbers - Not Array Index (adj to grid view)
                For tempz = find_start_col To 4
                    tempq = 0                           ' COL = 0 not checked, else COL = Col number string found in
                    If tempz = 3 Then                   ' Only checking COLUMN 3 for a string
                        tempn = LCase(FormMain.scan_banks_chan_name(tempx)).Trim        ' Get the name and force lower case plus trim
                        tempm = InStr(tempn, find_text)
                        If tempm > 0 Then
                            tempo = tempy
                            tempq = tempz
                            DataGridViewBank1.Rows(tempo).Selected = True
                            DataGridViewBank1.FirstDisplayedScrollingRowIndex = tempo
                            DataGridViewBank1.Item(tempq, tempo).Style.BackColor = Color.LightBlue          ' highlight the cell with string
                        End If
                        tempn = ""
                    End If
                    If tempz = 4 Then                   ' Only checking COLUMN 4 for a frequency - COLUMN 3 holds the string
                        tempc = LCase(FormMain.scan_banks_freq(tempx)).Trim        ' Get the frequency and force lower case plus trim
                        tempp = InStr(tempc, find_freq)
                        If tempp > 0 Then
                            tempo = tempy
                            tempq = tempz
                            DataGridViewBank1.Rows(tempo).Selected = True
                            DataGridViewBank1.FirstDisplayedScrollingRowIndex = tempo
                            DataGridViewBank1.Item(tempq, tempo).Style.BackColor = Color.LightBlue          ' highlight the cell with string
                        End If
                        tempc = ""
                    End If
                Next tempz

                If tempm > 0 Or tempp > 0 Then      ' A text or frequency string was found so break out of loop and wait for NEXT command 
                    find_start_row = tempy + 1      ' Save the current ROW number for the next "NEXT" search
                    If find_all = False Then        ' Is this a FIND ALL loop - no find_all = False so break out of loop and wait
                        Exit For
                    End If
                End If
            Next
        End If

        find_row_last = tempo

        If tempy >= 499 And tempz >= 4 Then
            find_start_row = 0      ' Start a new search
            find_start_col = 0
            find_row_last = 0
            tempy = 0
            tempz = 0
        End If

    End Sub

    Private Sub ButtonTune_Click(sender As Object, e As EventArgs) Handles ButtonTune.Click
        Dim tempint As Integer = 0
        Dim tempz As Integer = DataGridViewBank1.CurrentRow.Index
        tempint = DataGridViewBank1.Item(2, tempz).Value

        Scan_Channel_Tune(tempint)
    End Sub
    Private Sub Scan_Channel_Tune(cell_no As Integer)
        Dim tempz As String = ""
        Dim tempi As Integer = 0
        Dim tempc As Integer = 0

        FormMain.Key_Press("H")
        FormMain.Key_Press("S")
        FormMain.Key_Press("H")
        tempz = cell_no
        tempi = Len(tempz)
        For tempc = 1 To tempi
            FormMain.Key_Press(Mid(tempz, tempc, 1))
        Next
        FormMain.Key_Press("H")
    End Sub
    Private Sub ButtonStore_Click(sender As Object, e As EventArgs) Handles ButtonStore.Click
        If store_location = 0 Then
            Exit Sub
        End If
        If FormMain.store_pending = False And FormMain.store_cc_pending = False Then
            Exit Sub
        End If

        FormMain.scan_banks_chan_name(store_location) = FormMain.store_tag_name
        FormMain.scan_banks_freq(store_location) = FormMain.store_frequency
        FormMain.scan_banks_mod(store_location) = FormMain.store_modulation
        FormMain.scan_banks_tone(store_location) = "0"
        FormMain.scan_banks_delay(store_location) = "2"
        FormMain.scan_banks_lout(store_location) = "0"
        FormMain.scan_banks_pri(store_location) = "0"
        Enter_chan_to_Grid(store_location)
        Process_Data(store_location)

        If FormMain.store_pending Then
            FormMain.store_pending = False
            FormMain.ButtonStore.Text = "STO"
            FormMain.ButtonStore.BackColor = SystemColors.Control
        End If

        If FormMain.store_cc_pending = True Then
            FormMain.store_cc_pending = False
            FormCloseCallBank.ButtonCCStore.Text = "Store"
            FormCloseCallBank.ButtonCCStore.BackColor = SystemColors.Control
        End If

        ButtonStore.Enabled = False
        ButtonStore.BackColor = SystemColors.Control
        GroupBoxChannelSelect.Enabled = True
        GroupBoxSelectFunctions.Enabled = True
        GroupBoxFastTune.Enabled = True
        If FormStoreInformation.Visible = True Then
            FormStoreInformation.Close()
        End If
    End Sub


    Private Sub FormScanChannels_Move(sender As Object, e As EventArgs) Handles Me.Move
        Dim tempp As Integer = FormMain.form_snap_size
        Dim work_area As Rectangle = Screen.PrimaryScreen.WorkingArea

        If FormMain.form_snap_size = 0 Then
            Exit Sub
        End If

        If Me.Left <= work_area.Left + tempp AndAlso Me.Left > work_area.Left - tempp Then
            Me.Left = work_area.Left
        ElseIf Me.Right >= work_area.Right - tempp AndAlso Me.Right < work_area.Right + tempp Then
            Me.Left = work_area.Right - Me.Width
        End If

        If Me.Top <= work_area.Top + tempp AndAlso Me.Top > work_area.Top - tempp Then
            Me.Top = work_area.Top
        ElseIf Me.Bottom >= work_area.Bottom - tempp AndAlso Me.Bottom < work_area.Bottom + tempp Then
            Me.Top = work_area.Bottom - Me.Height
        End If
    End Sub

    Private Sub CheckBoxCSV_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxCSV.CheckedChanged
        If CheckBoxCSV.Checked = True Then
            csv_format = True
        Else
            csv_format = False
        End If
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim bm As New Bitmap(DataGridViewBank1.Width, DataGridViewBank1.Height)       '# Size of the printing area
        DataGridViewBank1.DrawToBitmap(bm, New Rectangle(0, 0, DataGridViewBank1.Width, DataGridViewBank1.Height))
        e.Graphics.DrawImage(bm, 0, 0)
        bm.Dispose()
    End Sub

    Private Sub ButtomPBank1_Click(sender As Object, e As EventArgs) Handles ButtomPBank1.Click
        Print_Bank(1)
    End Sub
    Private Sub ButtomPBank2_Click(sender As Object, e As EventArgs) Handles ButtomPBank2.Click
        Print_Bank(2)
    End Sub
    Private Sub ButtomPBank3_Click(sender As Object, e As EventArgs) Handles ButtomPBank3.Click
        Print_Bank(3)
    End Sub
    Private Sub ButtomPBank4_Click(sender As Object, e As EventArgs) Handles ButtomPBank4.Click
        Print_Bank(4)
    End Sub
    Private Sub ButtomPBank5_Click(sender As Object, e As EventArgs) Handles ButtomPBank5.Click
        Print_Bank(5)
    End Sub
    Private Sub ButtomPBank6_Click(sender As Object, e As EventArgs) Handles ButtomPBank6.Click
        Print_Bank(6)
    End Sub
    Private Sub ButtomPBank7_Click(sender As Object, e As EventArgs) Handles ButtomPBank7.Click
        Print_Bank(7)
    End Sub
    Private Sub ButtomPBank8_Click(sender As Object, e As EventArgs) Handles ButtomPBank8.Click
        Print_Bank(8)
    End Sub
    Private Sub ButtomPBank9_Click(sender As Object, e As EventArgs) Handles ButtomPBank9.Click
        Print_Bank(9)
    End Sub
    Private Sub ButtomPBank10_Click(sender As Object, e As EventArgs) Handles ButtomPBank10.Click
        Print_Bank(10)
    End Sub
    Private Sub ButtomPBankAll_Click(sender As Object, e As EventArgs) Handles ButtomPBankAll.Click
        Dim tempi As Integer = 0
        For tempi = 1 To FormMain.number_scan_banks
            Print_Bank(tempi)
        Next
    End Sub

    Private Sub Print_Bank(bankno As Integer)

        Dim templ As Integer = 0
        Dim tempu As Integer = 0

        templ = (bankno - 1) * FormMain.number_scan_channels_per_bank
        tempu = templ + 25

        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Margins.Left = 1
            PrintDocument1.DefaultPageSettings.Margins.Right = 1
            PrintDocument1.DefaultPageSettings.Margins.Top = 1
            PrintDocument1.DefaultPageSettings.Margins.Bottom = 1
            PrintDocument1.DefaultPageSettings.Landscape = True
            PrintDocument1.DocumentName = "SCAN CHANNEL BANKS"
        Else
            Exit Sub
        End If

        DataGridViewBank1.Sort(Me.DataGridViewBank1.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
        DataGridViewBank1.CurrentCell = DataGridViewBank1.Rows(templ).Cells(0)            ' Get FIRST Channel in Bank and set TOP Row
        DataGridViewBank1.FirstDisplayedScrollingRowIndex = templ
        Application.DoEvents()
        PrintDocument1.Print()

        DataGridViewBank1.Sort(Me.DataGridViewBank1.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
        DataGridViewBank1.CurrentCell = DataGridViewBank1.Rows(tempu).Cells(0)             ' Get LAST Channel in Bank and set TOP Row
        DataGridViewBank1.FirstDisplayedScrollingRowIndex = tempu
        Application.DoEvents()
        PrintDocument1.Print()
    End Sub

    Private Sub CheckBoxDupFreqWarn_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxDupFreqWarn.CheckedChanged
        If CheckBoxDupFreqWarn.Checked = False Then
            FormMain.duplicate_entry_warn_flag = False
        Else
            FormMain.duplicate_entry_warn_flag = True
        End If
    End Sub

    Private Sub ButtonCtrlC_Click(sender As Object, e As EventArgs) Handles ButtonCtrlC.Click
        Control_CopyCtrlC()
    End Sub
    Private Sub ButtonCtrlV_Click(sender As Object, e As EventArgs) Handles ButtonCtrlV.Click
        Control_CopyCtrlV()
    End Sub
    Private Sub DataGridViewBank1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridViewBank1.KeyDown
        Try
            If (e.Control And e.KeyCode = Keys.C) Then
                Control_CopyCtrlC()
            ElseIf (e.Control And e.KeyCode = Keys.V) Then
                Control_CopyCtrlV()
            End If
        Catch ex As Exception
            MsgBox("Copy/Paste Error : " & ex.Message, MsgBoxStyle.Exclamation, FormMain.app_name & " - Copy/Paste Error")
        End Try
    End Sub

    Private Sub Control_CopyCtrlC()
        If (DataGridViewBank1.GetCellCount(DataGridViewElementStates.Selected) = 1) Then
            Try
                Clipboard.SetDataObject(DataGridViewBank1.GetClipboardContent())
            Catch ex As System.Runtime.InteropServices.ExternalException
                MsgBox("The Clipboard could not be accessed. Please try again.")
            End Try
        Else
            MsgBox("Please select a SINGLE Cell to copy to the Clipboard")
        End If
        DataGridViewBank1.ClearSelection()
    End Sub

    Private Sub Control_CopyCtrlV()
        Dim tempr As Integer = 0
        Dim tempc As Integer = 0
        Dim tempo As String = ""
        Dim tempt As String = ""
        Dim tempv As Boolean = True

        tempo = Clipboard.GetText()
        tempt = tempo.ToUpper()
        tempr = DataGridViewBank1.CurrentCell.RowIndex
        tempc = DataGridViewBank1.CurrentCell.ColumnIndex

        If tempo = "" Then
            MsgBox("Clipboard is empty.  Nothing to Paste")
            Exit Sub
        End If

        If tempc = 0 Or tempc = 2 Or tempc = 7 Or tempc = 11 Then           ' Check we are not PASTING to the wrong COLUMN
            MsgBox("You can not PASTE into this cell")
            Exit Sub
        End If

        Select Case tempc           ' Verify the contents PASTING is correct
            Case 5
                If tempt <> "AUTO" And tempt <> "AM" And tempt <> "FM" And tempt <> "NFM" Then
                    tempv = False
                End If
            Case 6
                If tempt <> "NONE" And tempt <> "SEARCH" And tempt <> "DCS" And tempt <> "CTCSS" And tempt <> "NO TONE" Then
                    tempv = False
                End If
            Case 7
            Case 8
                If tempt <> "-10" And tempt <> "-5" And tempt <> "0" And tempt <> "1" And tempt <> "2" And tempt <> "3" And tempt <> "4" And tempt <> "5" Then
                    tempv = False
                End If
            Case 9
                If tempt <> "UNLOCKED" And tempt <> "LOCKED" Then
                    tempv = False
                End If
            Case 10
                If tempt <> "OFF" And tempt <> "ON" Then
                    tempv = False
                End If
            Case Else
        End Select
        If tempv = False Then           ' data to be pasted is invalid
            MsgBox("The data value " & tempt & " is not valid for this cell!")
            Exit Sub
        End If
        If tempc >= 5 Then tempo = tempt

        If (DataGridViewBank1.GetCellCount(System.Windows.Forms.DataGridViewElementStates.Selected) = 1) Then
            Try
                If tempo <> "" Then
                    tempr = DataGridViewBank1.CurrentCell.RowIndex
                    tempc = DataGridViewBank1.CurrentCell.ColumnIndex
                    DataGridViewBank1.BeginEdit(True)
                    DataGridViewBank1.CurrentCell.Value = tempo
                    DataGridViewBank1.EndEdit()
                Else
                    MsgBox("Clipboard is empty.  Nothing to Paste")
                End If
            Catch ex As System.Runtime.InteropServices.ExternalException
                MsgBox("The Clipboard could not be accessed. Please try again.")
            End Try
        Else
            MsgBox("Please select a SINGLE Cell to Paste into from the Clipboard")
        End If
    End Sub

    Private Sub DataGridViewBank1_CellMouseClick(sender As Object, e As DataGridViewCellMouseEventArgs) Handles DataGridViewBank1.CellMouseClick
        If FormMain.store_pending = True Or copy_pending = True Then
            If e.ColumnIndex <> -1 Then
                MsgBox("Channel Store/Copy/Move Pending - Please Select the Channel Prefix Field on the far left of the data grid.")
            End If
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then        ' Check for Right Mouse button is press - else nothing
            If DataGridViewBank1.GetCellCount(DataGridViewElementStates.Selected) < 1 Then      ' Make sure at least one cell is Selected for Operation
                If e.ColumnIndex <> -1 And e.RowIndex <> -1 Then    ' Check a cell is selected
                    DataGridViewBank1.ClearSelection()              ' Clear all prev. cell selections
                    DataGridViewBank1.CurrentCell = DataGridViewBank1(e.ColumnIndex, e.RowIndex)      ' Select the Current Cell
                    ContextMenuStrip1.Show(CType(sender, Control), e.Location)                       ' Display ContextMenu if at least one cell selected
                End If
            Else
                Dim cellcount As Integer = DataGridViewBank1.GetCellCount(DataGridViewElementStates.Selected)     ' Figure out number of cells to process for delete
                ContextMenuStrip1.Show(CType(sender, Control), e.Location)                       ' Display ContextMenu if at least one cell selected
            End If
        End If              ' Otherwise - do nothing!
    End Sub

    Private Sub ContextMenuStrip1_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles ContextMenuStrip1.ItemClicked
        Dim tempv As String = e.ClickedItem.ToString

        Select Case tempv
            Case "Copy"
                Control_CopyCtrlC()
            Case "Paste"
                Control_CopyCtrlV()
            Case "Cancel"

            Case Else

        End Select
        ContextMenuStrip1.Close()

    End Sub

    Private Sub ContextMenuStrip1_Opening(sender As Object, e As CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub ButtonSortBank_Click(sender As Object, e As EventArgs) Handles ButtonSortBank.Click
        FormBankSort.Show()
    End Sub
End Class
