Option Explicit On
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing

Public Class FormGlobalLockouts

    Public Sub New()
        ' MyBase.New constructor call must be placed first in sub new
        MyBase.New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Public lof_select_all As Boolean = False

    Private Sub FormGlobalLockouts_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Location = New Point(FormMain.global_lockouts_form_pos_x, FormMain.global_lockouts_form_pos_y)

        ButtonDelete.Enabled = False
        ButtonSaveToFile.Enabled = False

        FormMain.lof_select_check_count = 0

        FormMain.Move_Reg_Loc()

        DataGridViewGlobalLockouts.RowCount = FormMain.global_lockout_freq_count

        Dim status_msg As String = ""
        Dim x As Integer = 0

        For x = 1 To FormMain.global_lockout_freq_count
            DataGridViewGlobalLockouts.Item(0, x - 1).Value = x
            DataGridViewGlobalLockouts.Item(1, x - 1).Value = FormMain.FreqMHz(FormMain.global_lockout_freq(x))
        Next x

    End Sub

    Private Sub FormGlobalLockouts_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        FormMain.global_lockouts_form_pos_x = Me.Location.X
        FormMain.global_lockouts_form_pos_y = Me.Location.Y
    End Sub

    Private Sub ButtonAddFreq_Click(sender As Object, e As EventArgs) Handles ButtonAddFreq.Click

        Dim lof_freq As String = ""
        Dim lof_freq_raw As Integer = 0
        Dim lof_freq_raw_str As String = ""
        Dim lof_freq_f As String = ""

        lof_freq = TextBoxAddFreq.Text
        If lof_freq = "" Then Exit Sub

        For x As Integer = 1 To Len(lof_freq)
            If InStr(".0123456789", Mid(lof_freq, x, 1)) = 0 Then
                System.Media.SystemSounds.Hand.Play()
                FormData_Error.invalid_digits(lof_freq)
                Exit Sub
            End If
        Next

        lof_freq_raw_str = FormMain.FreqRaw(lof_freq)
        lof_freq_f = FormMain.FreqMHz(lof_freq_raw_str)

        lof_freq_raw = CInt(lof_freq_raw_str)

        TextBoxAddFreq.Text = lof_freq_f
        If (FormMain.Check_out_of_band(lof_freq_raw) = True) Then
            TextBoxAddFreq.Text = ""
            Exit Sub
        End If
        TextBoxAddFreq.Text = ""

        FormMain.Global_Lockout_Frequency_Set(FormMain.FreqRaw(lof_freq))

        lof_data_update()

    End Sub

    Private Sub lof_data_update()

        DataGridViewGlobalLockouts.RowCount = FormMain.global_lockout_freq_count

        Dim x As Integer = 0
        Dim i As Integer = FormMain.global_lockout_freq_count - 1

        For x = 1 To FormMain.global_lockout_freq_count
            DataGridViewGlobalLockouts.Item(0, x - 1).Value = x
            DataGridViewGlobalLockouts.Item(1, x - 1).Value = FormMain.FreqMHz(FormMain.global_lockout_freq(x))
        Next x

        If (i >= 0) Then
            DataGridViewGlobalLockouts.Sort(DataGridViewGlobalLockouts.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
            DataGridViewGlobalLockouts.CurrentCell = DataGridViewGlobalLockouts.Rows(i).Cells(0)
            DataGridViewGlobalLockouts.FirstDisplayedScrollingRowIndex = i
        End If

    End Sub

    Private Sub DataGridViewGlobalLockouts_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) _
             Handles DataGridViewGlobalLockouts.CellEndEdit

        Dim cValue As String = ""
        Dim index_num As Integer = 0
        Dim lof_freq_int As Integer = 0

        cValue = DataGridViewGlobalLockouts(e.ColumnIndex, e.RowIndex).Value

        If e.ColumnIndex = 2 Then
            If cValue = "False" Then
                'uncheckbox
                If (FormMain.lof_select_check_count > 0) Then
                    FormMain.lof_select_check_count -= 1
                End If
            Else
                'checkbox
                If CBool(DataGridViewGlobalLockouts(2, e.RowIndex).Value) Then
                    FormMain.lof_select_check_count += 1
                End If
            End If

            lof_select_update("UPDATE")

            Debug.Print("Check Count = " + CStr(FormMain.lof_select_check_count))

            Exit Sub
        Else
            Exit Sub
        End If

    End Sub


    Private Sub DataGridViewGlobalLockouts_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) _
             Handles DataGridViewGlobalLockouts.CurrentCellDirtyStateChanged

        Dim i As Integer = Me.DataGridViewGlobalLockouts.CurrentCell.ColumnIndex

        ' check to see if the current cell is in the check box column
        If (i = 2) Then
            ' commits the edit so that the CellEndEdit event processes it
            Me.DataGridViewGlobalLockouts.EndEdit()
        End If

    End Sub

    Private Sub lof_select_update(mode As String)

        ButtonDelete.Enabled = False
        ButtonDelete.BackColor = SystemColors.Control
        ButtonSaveToFile.Enabled = False
        ButtonSaveToFile.BackColor = SystemColors.Control

        If (FormMain.lof_select_check_count > 0) Then
            ButtonDelete.Enabled = True
            ButtonDelete.BackColor = Color.LightGreen
            ButtonSaveToFile.Enabled = True
            ButtonSaveToFile.BackColor = Color.LightGreen
        End If

        Debug.Print(CStr(FormMain.lof_select_check_count))

        If mode = "UPDATE" Then
            If (FormMain.lof_select_check_count > 0) Then
                ButtonSelectAll.Text = "Deselect All"
                ButtonSelectAll.BackColor = Color.LightGreen
                lof_select_all = True
            Else
                ButtonSelectAll.Text = "Select All"
                ButtonSelectAll.BackColor = SystemColors.Control
                lof_select_all = False
            End If
        End If

        If (mode = "RESET") Then
            lof_select_all = False
            ButtonSelectAll.Text = "Select All"
            ButtonSelectAll.BackColor = SystemColors.Control
        End If

    End Sub


    Private Sub TextBoxAddFreq_TextChanged(sender As Object, e As EventArgs) Handles TextBoxAddFreq.TextChanged

    End Sub

    Private Sub ButtonSelectAll_Click(sender As Object, e As EventArgs) Handles ButtonSelectAll.Click

        Dim x As Integer = 1
        Dim check_value As Boolean = False

        'select all
        If (lof_select_all = False) Then
            For x = 1 To FormMain.global_lockout_freq_count
                check_value = CBool(DataGridViewGlobalLockouts.Item(2, x - 1).Value)
                If (check_value = False) Then
                    DataGridViewGlobalLockouts.Item(2, x - 1).Value = True
                    FormMain.lof_select_check_count += 1
                End If
            Next x
            lof_select_all = True
        Else
            'deselect all
            For x = 1 To FormMain.global_lockout_freq_count
                check_value = CBool(DataGridViewGlobalLockouts.Item(2, x - 1).Value)
                If (check_value = True) Then
                    DataGridViewGlobalLockouts.Item(2, x - 1).Value = False
                    FormMain.lof_select_check_count -= 1
                End If
            Next x
            lof_select_all = False
        End If

        lof_select_update("UPDATE")

    End Sub

    Private Sub ButtonDelete_Click(sender As Object, e As EventArgs) Handles ButtonDelete.Click

        Dim y As Integer = 0
        Dim lof_index As Integer = 0
        Dim lof_frequency As String
        Dim lof_size As Integer = FormMain.global_lockout_freq_count
        Dim lof_check As Boolean = False

        DialogDeleteLOF.ShowDialog()

        If (FormMain.lof_delete_flag = False) Then Exit Sub

        Dim i = lof_size - 1
        For y = 0 To i
            lof_index = CInt(DataGridViewGlobalLockouts.Item(0, y).Value)
            lof_frequency = CStr(DataGridViewGlobalLockouts.Item(1, y).Value)
            lof_check = CBool(DataGridViewGlobalLockouts.Item(2, y).Value)
            If lof_check = True Then
                FormMain.global_lockout_freq(lof_index) = ""
                FormMain.Global_Lockout_Frequency_Unlock(FormMain.FreqRaw(lof_frequency))
                DataGridViewGlobalLockouts.Item(2, y).Value = False
                FormMain.lof_select_check_count -= 1
                If FormMain.lof_select_check_count = 0 Then ButtonDelete.Enabled = False
            End If
        Next y

        Debug.Print("Check Count = " + CStr(FormMain.lof_select_check_count))

        FormMain.Lockout_Freqs_Get()
        lof_data_update()
        lof_select_update("RESET")

    End Sub

    Private Sub ButtonSaveToFile_Click(sender As Object, e As EventArgs) Handles ButtonSaveToFile.Click

        While True

            SaveFileDialog1.InitialDirectory = FormMain.file_directory
            SaveFileDialog1.FileName = ""
            SaveFileDialog1.Filter = "Text File (*.txt)|*.txt"
            SaveFileDialog1.AddExtension = True
            SaveFileDialog1.ValidateNames = True
            SaveFileDialog1.ShowDialog()
            If Not IsNothing(SaveFileDialog1.FileName) Then
                Dim file_name As String = SaveFileDialog1.FileName
                If file_name = "" Then         'ignore the cancel button
                    Exit Sub
                Else
                    Global_Lockout_frequencies_SaveToFile(file_name)
                    Exit While
                End If
            End If
        End While

    End Sub

    Private Sub Global_Lockout_frequencies_SaveToFile(file_name As String)

        Dim file_out As String = ""

        'load file header/copyright
        file_out = "! Scan125 Scanner Data File - " + FormMain.valid_file_header + " - " + FormMain.valid_file_data_part + vbCrLf
        file_out += (FormMain.file_copyright_header + vbCrLf)
        file_out += ("! Comments added to this file will be removed!" + vbCrLf)
        file_out += "! PLEASE DO NOT EDIT OR MESS WITH THIS FILE" + vbCrLf

        Dim n As Integer = 0
        Dim z As Integer
        Dim freq_lockout As Integer
        Dim lockout_flag As Boolean

        n = FormMain.global_lockout_freq_count

        file_out += ("MDL=" + CStr(FormMain.model) + vbCrLf)
        For z = 0 To n - 1
            freq_lockout = CInt(DataGridViewGlobalLockouts.Item(0, z).Value)
            lockout_flag = CBool(DataGridViewGlobalLockouts.Item(2, z).Value)
            If (lockout_flag = True) Then
                file_out += "LOF=" + CStr(freq_lockout).PadLeft(3, FormMain.pad_zero) + "," + FormMain.global_lockout_freq(freq_lockout) + vbCrLf
            End If
        Next z

        Try
            My.Computer.FileSystem.WriteAllText(file_name, file_out, False)
        Catch e As Exception
            MsgBox("File " + file_name + " Write Error : " + e.Message, MsgBoxStyle.Exclamation, FormMain.app_name + " - Global LOF File Write Error")
            Exit Sub
        End Try

    End Sub

    Private Sub PrintForm1_PrintPage(sender As System.Object, e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim formImage As New Bitmap(Me.DataGridViewGlobalLockouts.Width, _
                                    Me.DataGridViewGlobalLockouts.Height)
        Me.DataGridViewGlobalLockouts.DrawToBitmap(formImage, _
                                New Rectangle(0, 0, Me.DataGridViewGlobalLockouts.Width, _
                                Me.DataGridViewGlobalLockouts.Height))
        e.Graphics.DrawImage(formImage, 0, 0)
        formImage.Dispose()

    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        PrintFormGlobalLockouts()
    End Sub

    Private Sub PrintFormGlobalLockouts()

        If (PrintDialog1.ShowDialog() <> DialogResult.OK) Then
            Exit Sub
        End If

        PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings

        PrintDocument1.DefaultPageSettings.Margins.Left = 1
        PrintDocument1.DefaultPageSettings.Margins.Right = 1
        PrintDocument1.DefaultPageSettings.Margins.Top = 1
        PrintDocument1.DefaultPageSettings.Margins.Bottom = 1
        PrintDocument1.DefaultPageSettings.Landscape = False
        PrintDocument1.DocumentName = "GLOBAL LOCKOUTS"

        PrintDocument1.Print()

    End Sub

    Private Sub FormGlobalLockouts_Move(sender As Object, e As EventArgs) Handles MyBase.Move

        Dim x As Integer = FormMain.form_snap_size
        Dim screen_rect As Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea

        If FormMain.form_snap_size = 0 Then
            Exit Sub
        End If

        If (Me.Left <= screen_rect.Left + x) AndAlso (Me.Left > screen_rect.Left - x) Then
            Me.Left = screen_rect.Left               'left
        ElseIf (Me.Right >= screen_rect.Right - x) AndAlso (Me.Right < screen_rect.Right + x) Then
            Me.Left = screen_rect.Right - Me.Width   'right
        End If

        If (Me.Top <= screen_rect.Top + x) AndAlso (Me.Top > screen_rect.Top - x) Then
            Me.Top = screen_rect.Top               'up
        ElseIf (Me.Bottom >= screen_rect.Bottom - x) AndAlso (Me.Bottom < screen_rect.Bottom + x) Then
            Me.Top = screen_rect.Bottom - Me.Height   'down
        End If

    End Sub
End Class
