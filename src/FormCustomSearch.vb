Imports System.IO

Partial Public Class FormCustomSearch
    Public reset_defaults As Boolean = False
    Public model_index As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub FormCustomSearch_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Location = New Point(FormMain.custom_search_form_pos_x, FormMain.custom_search_form_pos_y)
        'Set the model here
        If FormMain.ubc125xlt = True Then model_index = 1
        If FormMain.bc125at = True Then model_index = 2
        If FormMain.ubc126at = True Then model_index = 3
        If FormMain.ae125h = True Then model_index = 1
        If (FormMain.ubc125xlt = False And FormMain.bc125at = False And FormMain.ubc126at = False And FormMain.ae125h = False) Then
            Exit Sub
        End If
        DataGridViewCustomSearch.RowCount = FormMain.number_custom_scan_banks
        'Read From Main Form Globals
        For i = 1 To FormMain.number_custom_scan_banks
            DataGridViewCustomSearch.Item(0, i - 1).Value = i
            DataGridViewCustomSearch.Item(1, i - 1).Value = FormMain.custom_scan_bank_name(i)
            DataGridViewCustomSearch.Item(2, i - 1).Value = FormMain.FreqMHz(FormMain.custom_scan_banks_start_freq(i))
            DataGridViewCustomSearch.Item(3, i - 1).Value = FormMain.FreqMHz(FormMain.custom_scan_banks_end_freq(i))
            DataGridViewCustomSearch.Item(4, i - 1).Value = FormMain.FreqMHz(FormMain.custom_scan_banks_default_start_freq(model_index, i))
            DataGridViewCustomSearch.Item(5, i - 1).Value = FormMain.FreqMHz(FormMain.custom_scan_banks_default_end_freq(model_index, i))
        Next
    End Sub

    Private Sub DataGridViewCustomSearch_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewCustomSearch.CellEndEdit
        Dim i As Integer = 0
        Dim cell_value As String = ""
        Dim cell_value_MHz_raw As String = ""
        Dim cell_value_MHz As String = ""
        Dim cell_value_MHz_hz As Integer = 0
        Dim array_bank As Integer = 0

        array_bank = e.RowIndex + 1
        cell_value = CStr(DataGridViewCustomSearch(e.ColumnIndex, e.RowIndex).Value)

        If e.ColumnIndex = 1 Then 'Readline Bank Name  
            'Check for a valid bank name
            Dim blanks As Boolean = True
            For i = 1 To Len(cell_value)
                If Mid$(cell_value, i, 1) <> " " Then blanks = False
            Next i
            If blanks Then cell_value = ""
            'set global value
            FormMain.custom_scan_bank_name(array_bank) = cell_value
            'Reset the Custom Bank Names Tool Tips on Main Form
            FormMain.Set_Custom_Bank_Tool_Tips()
        End If

        If e.ColumnIndex = 2 Then 'Readline Start Freq  
            'CHECK FOR VALID VALUES
            For i = 1 To Len(cell_value)
                If InStr(".0123456789", Mid$(cell_value, i, 1)) = 0 Then
                    System.Media.SystemSounds.Hand.Play()
                    FormData_Error.invalid_digits(cell_value)
                    DataGridViewCustomSearch(e.ColumnIndex, e.RowIndex).Value = FormMain.FreqMHz(FormMain.custom_scan_banks_start_freq(e.RowIndex + 1))
                    Exit Sub
                End If
            Next i
            cell_value_MHz_raw = FormMain.FreqRaw(cell_value)
            cell_value_MHz = FormMain.FreqMHz(cell_value_MHz_raw)
            cell_value_MHz_hz = CInt(cell_value_MHz_raw)
            DataGridViewCustomSearch(e.ColumnIndex, e.RowIndex).Value = cell_value_MHz
            'Check if out of allowable band limits
            If FormMain.Check_out_of_band(cell_value_MHz_hz) Then
                DataGridViewCustomSearch(e.ColumnIndex, e.RowIndex).Value = FormMain.FreqMHz(FormMain.custom_scan_banks_start_freq(e.RowIndex + 1))
                Exit Sub
            End If
            'Only Check if Start is Less Than End
            If Not (cell_value_MHz_hz < CInt(FormMain.FreqRaw(CStr(DataGridViewCustomSearch(e.ColumnIndex + 1, e.RowIndex).Value)))) Then
                System.Media.SystemSounds.Hand.Play()
                FormData_Error.start_above_end(cell_value)
                DataGridViewCustomSearch(e.ColumnIndex, e.RowIndex).Value = FormMain.FreqMHz(FormMain.custom_scan_banks_start_freq(e.RowIndex + 1))
                Exit Sub
            End If
            FormMain.custom_scan_banks_start_freq(e.RowIndex + 1) = cell_value_MHz_raw 'Set Global variable
        End If

        FormMain.Move_Reg_Loc()

        If e.ColumnIndex = 3 Then 'Readline End Freq  
            'CHECK FOR VALID VALUES
            For i = 1 To Len(cell_value)
                If InStr(".0123456789", Mid$(cell_value, i, 1)) = 0 Then
                    System.Media.SystemSounds.Hand.Play()
                    FormData_Error.invalid_digits(cell_value)
                    DataGridViewCustomSearch(e.ColumnIndex, e.RowIndex).Value = FormMain.FreqMHz(FormMain.custom_scan_banks_end_freq(e.RowIndex + 1))
                    Exit Sub
                End If
            Next i
            cell_value_MHz_raw = FormMain.FreqRaw(cell_value)
            cell_value_MHz = FormMain.FreqMHz(cell_value_MHz_raw)
            cell_value_MHz_hz = CInt(cell_value_MHz_raw)
            DataGridViewCustomSearch(e.ColumnIndex, e.RowIndex).Value = cell_value_MHz
            cell_value_MHz_hz = CInt(cell_value_MHz_raw)
            'Check if out of allowable band limits
            If FormMain.Check_out_of_band(cell_value_MHz_hz) Then
                DataGridViewCustomSearch(e.ColumnIndex, e.RowIndex).Value = FormMain.FreqMHz(FormMain.custom_scan_banks_end_freq(e.RowIndex + 1))
                Exit Sub
            End If
            'Only Check if End is Greater Than Start
            If Not (cell_value_MHz_hz > CInt(FormMain.FreqRaw(CStr(DataGridViewCustomSearch(e.ColumnIndex - 1, e.RowIndex).Value)))) Then
                System.Media.SystemSounds.Hand.Play()
                FormData_Error.end_below_start(cell_value)
                DataGridViewCustomSearch(e.ColumnIndex, e.RowIndex).Value = FormMain.FreqMHz(FormMain.custom_scan_banks_end_freq(e.RowIndex + 1))
                Exit Sub
            End If
            FormMain.custom_scan_banks_end_freq(e.RowIndex + 1) = cell_value_MHz_raw 'Set Global variable
        End If

        FormMain.Custom_Scan_Banks_Set_Settings(array_bank)
        'Reset the Custom Bank Names Tool Tips on Main Form
        FormMain.Set_Custom_Bank_Tool_Tips()
    End Sub

    Private Sub FormCustomSearch_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        'Custom Search Window Position
        FormMain.custom_search_form_pos_x = Me.Location.X
        FormMain.custom_search_form_pos_y = Me.Location.Y
    End Sub


    '********************************************************
    '********************************************************
    '** Saves the Current & Modified Data to a Text file
    '********************************************************
    '********************************************************
    Private Sub ButtonSaveToFile_Click(sender As Object, e As EventArgs) Handles ButtonSaveToFile.Click
        Dim file_save_name As String

        Do
            SaveFileDialog1.InitialDirectory = FormMain.file_directory
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.Filter = "Text File (*.txt)|*.txt"
            SaveFileDialog1.AddExtension = True
            SaveFileDialog1.ValidateNames = True
            SaveFileDialog1.ShowDialog()
            If Not IsNothing(SaveFileDialog1.FileName) Then
                file_save_name = SaveFileDialog1.FileName
                If file_save_name = "" Then Exit Sub
                'Write Custom Search Settings
                Save_Custom_Search_Settings(file_save_name)
                Exit Do
            End If
        Loop
    End Sub


    Private Sub Save_Custom_Search_Settings(ByVal file_save_name As String)
        Dim data_text As String = ""
        Dim i As Integer

        'INSERT HEADER & NOTES
        data_text = "! Scan125 Scanner Data File - " + FormMain.valid_file_header + " - " + FormMain.valid_file_data_part + ControlChars.NewLine
        data_text = data_text + FormMain.file_copyright_header + ControlChars.NewLine
        data_text = data_text & "! Comments added to this file will be removed!" + ControlChars.NewLine
        data_text = data_text & "! PLEASE DO NOT EDIT OR MESS WITH THIS FILE" + ControlChars.NewLine

        data_text = data_text & "MDL=" + FormMain.model + ControlChars.NewLine
        'Save Custom Bank Scan Band data
        For i = 1 To FormMain.number_custom_scan_banks
            data_text = data_text + "CSP=" & (FormMain.custom_scan_banks_bank(i)) & "," &
                (FormMain.custom_scan_banks_start_freq(i)) & "," &
                (FormMain.custom_scan_banks_end_freq(i)) & ControlChars.NewLine
        Next
        For i = 1 To FormMain.number_custom_scan_banks
            data_text = data_text & "CBN=" & CStr(i).PadLeft(2, FormMain.pad_zero) & "," & (FormMain.custom_scan_bank_name(i)) + ControlChars.NewLine
        Next
        'Write it out now (Overwite any current file)
        Try
            My.Computer.FileSystem.WriteAllText(file_save_name, data_text, False)
        Catch ex As Exception
            MsgBox("File " + file_save_name + " Write Error : " + ex.Message, vbExclamation, FormMain.app_name + " - File Write Error")
        End Try
        Exit Sub
    End Sub

    '*****************************************************
    '*** Print Window Contents
    '*****************************************************
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object,
           ByVal e As System.Drawing.Printing.PrintPageEventArgs) _
           Handles PrintDocument1.PrintPage
        Dim bitmap As New Bitmap(Me.DataGridViewCustomSearch.Width,
                         DataGridViewCustomSearch.Height)

        DataGridViewCustomSearch.DrawToBitmap(bitmap,
            New Rectangle(0, 0, DataGridViewCustomSearch.Width,
                          DataGridViewCustomSearch.Height))
        e.Graphics.DrawImage(bitmap, 0, 0)
        bitmap.Dispose()
    End Sub
    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        CustomSearchPrint()
    End Sub
    Private Sub CustomSearchPrint()
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK _
             Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Margins.Left = 1
            PrintDocument1.DefaultPageSettings.Margins.Right = 1
            PrintDocument1.DefaultPageSettings.Margins.Top = 1
            PrintDocument1.DefaultPageSettings.Margins.Bottom = 1
            PrintDocument1.DefaultPageSettings.Landscape = False
            PrintDocument1.DocumentName = "CUSTOM SEARCH BANKS"
        Else
            Exit Sub
        End If
        PrintDocument1.Print()
    End Sub

    '*******************************************************
    '*** Reset All Custom Band Names & Ranges
    '*******************************************************
    Private Sub ButtonResetDefaults_Click(sender As Object, e As EventArgs) Handles ButtonResetDefaults.Click
        Dim data_changed As Boolean = False
        Dim array_bank As Integer

        DialogResetCustomSearchSettings.ShowDialog()
        If Not reset_defaults Then Exit Sub

        For array_bank = 1 To FormMain.number_custom_scan_banks
            FormMain.custom_scan_bank_name(array_bank) = ""
            DataGridViewCustomSearch(1, array_bank - 1).Value = "" 'subtract 1 for grid array offset
        Next

        'Reset the Custom Bank Names Tool Tips on Main Form
        FormMain.Set_Custom_Bank_Tool_Tips()

        For array_bank = 1 To FormMain.number_custom_scan_banks
            data_changed = False
            If FormMain.custom_scan_banks_start_freq(array_bank) <> FormMain.custom_scan_banks_default_start_freq(model_index, array_bank) Then
                FormMain.custom_scan_banks_start_freq(array_bank) = FormMain.custom_scan_banks_default_start_freq(model_index, array_bank)
                DataGridViewCustomSearch(2, array_bank - 1).Value = FormMain.FreqMHz(FormMain.custom_scan_banks_start_freq(array_bank)) 'subtract 1 for grid array offset
                data_changed = True
            End If
            If FormMain.custom_scan_banks_end_freq(array_bank) <> FormMain.custom_scan_banks_default_end_freq(model_index, array_bank) Then
                FormMain.custom_scan_banks_end_freq(array_bank) = FormMain.custom_scan_banks_default_end_freq(model_index, array_bank)
                DataGridViewCustomSearch(3, array_bank - 1).Value = FormMain.FreqMHz(FormMain.custom_scan_banks_end_freq(array_bank)) 'subtract 1 for grid array offset
                data_changed = True
            End If
            'Set the Program Setting
            If data_changed Then FormMain.Custom_Scan_Banks_Set_Settings(array_bank)
        Next

    End Sub


    '******************************************************
    '******************************************************
    '** Move Form Position To Edge of Screen
    '******************************************************
    '******************************************************
    Private Sub CustomSearchFormMove(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Move
        Dim snap_pixels As Integer = FormMain.form_snap_size
        Dim desktopRect As System.Drawing.Rectangle
        desktopRect = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea()

        If FormMain.form_snap_size = 0 Then Exit Sub

        If Me.Left <= desktopRect.Left + snap_pixels AndAlso Me.Left > desktopRect.Left - snap_pixels Then
            Me.Left = desktopRect.Left
        ElseIf Me.Right >= desktopRect.Right - snap_pixels AndAlso Me.Right < desktopRect.Right + snap_pixels Then
            Me.Left = desktopRect.Right - Me.Width
        End If
        If Me.Top <= desktopRect.Top + snap_pixels AndAlso Me.Top > desktopRect.Top - snap_pixels Then
            Me.Top = desktopRect.Top
        ElseIf Me.Bottom >= desktopRect.Bottom - snap_pixels AndAlso Me.Bottom < desktopRect.Bottom + snap_pixels Then
            Me.Top = desktopRect.Bottom - Me.Height
        End If
    End Sub

End Class
