' Shows and edits the step size and modulation of each band in one band plan, stored in FormMain's
' band_step and band_mod arrays, and moves those values to and from the scanner by sending menu
' key presses. On load it builds a combo cell in each row, reads every band's modulation and then
' every band's step from the scanner's menu, and fills the grid from FormMain's arrays. Editing a
' step or modulation cell, or resetting to defaults, writes the arrays and calls Process_Data,
' which walks the menu to that band and selects the matching entry. While it talks to the scanner
' the form disables itself and FormMain, and usually FormMain's status timer, so that key
' sequences from here and status polling do not interleave.
Imports System.Drawing.Printing
Imports System.Windows.Forms.DataGridView
Imports System.Windows.Forms.VisualStyles.VisualStyleElement

''' <summary>
''' Band Settings Form
''' </summary>
Public Class FormBandSettings
    ''' <summary>
    ''' Copied from FormMain.band_plan once, in New, and used as the first index into all of
    ''' FormMain's band arrays, so later changes to FormMain.band_plan do not affect an open form.
    ''' </summary>
    Public band_plan As Integer
    ''' <summary>
    ''' Set False in New and read after DialogResetBandSettings closes; the reset loop runs only
    ''' when it is True, and nothing in this class sets it True.
    ''' </summary>
    Public reset_defaults As Boolean


    Public Sub New()
        band_plan = CInt(FormMain.band_plan)
        reset_defaults = False
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Saves the position that the next load restores, so the form reopens where it was closed.
    ''' </summary>
    Private Sub FormBandSettings_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        FormMain.band_form_pos_x = Me.Location.X
        FormMain.band_form_pos_y = Me.Location.Y
    End Sub

    Private Sub FormBandSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim band_loop As Integer = 0

        ' The form, FormMain and its status timer stay disabled until both read passes and the
        ' grid fill are done, so no other key presses or status polls reach the scanner during the
        ' read.
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor

        FormMain.Enabled = False
        FormMain.TimerStatus.Enabled = False

        Me.Cursor = Cursors.WaitCursor

        ' Read_Band_Plan_Settings advances this wait form's progress bar, so it must be shown
        ' before the reads start.
        FormWaitReadingBandSettings.Show()

        Me.Text = "Band Plan " & band_plan & " Band Settings"

        Me.Location = New Point(FormMain.band_form_pos_x, FormMain.band_form_pos_y) 'Form position
        ' One row per band, with row index equal to band number minus one.
        DataGridViewBands.RowCount = FormMain.band_number

        For band_loop = 1 To FormMain.band_number
            Dim row_number As Integer = band_loop - 1
            Dim combo_box_step As New DataGridViewComboBoxCell
            Dim combo_box_mod As New DataGridViewComboBoxCell
            ' Band 7 also offers a 20.00 step, band 8 offers only 08.33 and 12.50 steps and AM
            ' only, and every other band gets five steps and AM or FM. Items are zero-padded to
            ' match the strings that Read_Band_Plan_Settings stores. A value that is not among a
            ' cell's items makes the DataGridView raise a data error.
            Select Case band_loop
                Case 7
                    combo_box_step.Items.Add("DEFAULT")
                    combo_box_step.Items.Add("05.00")
                    combo_box_step.Items.Add("06.25")
                    combo_box_step.Items.Add("10.00")
                    combo_box_step.Items.Add("12.50")
                    combo_box_step.Items.Add("20.00")
                    DataGridViewBands.Item(1, row_number) = combo_box_step
                    combo_box_mod.Items.Add("DEFAULT")
                    combo_box_mod.Items.Add("AM")
                    combo_box_mod.Items.Add("FM")
                    DataGridViewBands.Item(2, row_number) = combo_box_mod
                Case 8
                    combo_box_step.Items.Add("DEFAULT")
                    combo_box_step.Items.Add("08.33")
                    combo_box_step.Items.Add("12.50")
                    DataGridViewBands.Item(1, row_number) = combo_box_step
                    combo_box_mod.Items.Add("DEFAULT")
                    combo_box_mod.Items.Add("AM")
                    DataGridViewBands.Item(2, row_number) = combo_box_mod
                Case Else
                    combo_box_step.Items.Add("DEFAULT")
                    combo_box_step.Items.Add("05.00")
                    combo_box_step.Items.Add("06.25")
                    combo_box_step.Items.Add("10.00")
                    combo_box_step.Items.Add("12.50")
                    DataGridViewBands.Item(1, row_number) = combo_box_step
                    combo_box_mod.Items.Add("DEFAULT")
                    combo_box_mod.Items.Add("AM")
                    combo_box_mod.Items.Add("FM")
                    DataGridViewBands.Item(2, row_number) = combo_box_mod
            End Select
        Next

        ' Two passes, modulation first and then step. Each pass advances the progress bar
        ' band_number times.
        Read_Band_Plan_Settings(band_plan, "MOD")
        Read_Band_Plan_Settings(band_plan, "STEP")

        ' Runs after both passes. When the port is off, both reads return at once and the grid
        ' shows whatever the arrays already held.
        For band_loop = 1 To FormMain.band_number
            Update_GUI(band_loop)
        Next
        Me.Enabled = True
        Me.Cursor = Cursors.Default
        FormWaitReadingBandSettings.Close()
        FormMain.Enabled = True
        Me.Cursor = Cursors.Default
        FormMain.TimerStatus.Enabled = True
    End Sub

    ''' <summary>
    ''' Fills one row from FormMain's arrays: column 0 range, 1 current step, 2 current modulation,
    ''' 3 default step, 4 default modulation. For example, band 7 fills row 6.
    ''' </summary>
    Private Sub Update_GUI(band_no As Integer)
        Dim row_number As Integer = 0
        row_number = band_no - 1
        DataGridViewBands.Item(0, row_number).Value = FormMain.band_range(band_plan, band_no)
        DataGridViewBands.Item(1, row_number).Value = FormMain.band_step(band_plan, band_no)
        DataGridViewBands.Item(2, row_number).Value = FormMain.band_mod(band_plan, band_no)
        DataGridViewBands.Item(3, row_number).Value = FormMain.band_step_default(band_plan, band_no)
        DataGridViewBands.Item(4, row_number).Value = FormMain.band_mod_default(band_plan, band_no)
    End Sub

    Private Sub DataGridViewBands_CellContentDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewBands.CellContentDoubleClick
        Dim band_param As String = ""
        Dim row_no As Integer = 0
        Dim index_band As Integer = 0
    End Sub

    ''' <summary>
    ''' Steps through the scanner's band menu and copies each displayed value into band_step or
    ''' band_mod for this band plan. It takes one reading per "&gt;" press, for bands 1 to
    ''' band_number, and advances the wait form's progress bar once per band.
    ''' </summary>
    Public Sub Read_Band_Plan_Settings(band_plan As Integer, parameter As String)
        ' With the port disabled, nothing is read, the arrays are unchanged and the progress bar
        ' does not move.
        If Not FormMain.port_enabled Then Exit Sub
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim menu_name As String = ""
        Dim menu_position As Integer = 0
        Dim press_count As Integer = 0
        Dim band_loop As Integer = 0
        Dim beep_disabled As Boolean = False
        ' When key_beep is "0", KeyStat_Set gets "99," plus the key lock before the key presses
        ' and "0," after them. Otherwise it gets only "99," at the end.
        If FormMain.key_beep = "0" Then
            beep_disabled = True
            FormMain.KeyStat_Set("99," & FormMain.key_lock)
        End If
        ' H, then a quick search hold with fixed parameters, puts the scanner in a known state
        ' before the menu is opened.
        FormMain.Key_Press("H")
        Dim hold_freq As String = "00250000"
        Dim hold_mod As String = "FM"
        Dim hold_att As String = "2"
        Dim hold_delay As String = "0"
        FormMain.QuickSearchHold(hold_freq, "", hold_mod, "", hold_att, "", hold_delay, "", "", "", "", "", "")
        ' F and E, then menu_position presses of ">" and a further E, reach the band list of the
        ' chosen setting: 3 presses for Modulation and 4 for Step Size. For any other parameter no
        ' ">" is sent and nothing is stored.
        FormMain.Key_Press("F")
        FormMain.Key_Press("E")
        Select Case parameter
            Case "STEP"
                menu_name = "Step Size"
                menu_position = 4
            Case "MOD"
                menu_name = "Modulation"
                menu_position = 3
        End Select
        For key_loop As Integer = 1 To menu_position
            FormMain.Key_Press(">")
        Next
        FormMain.Key_Press("E")
        ' Band k is read after k-1 ">" presses in the band list, which is the same count
        ' Process_Data uses to reach band k.
        For band_loop = 1 To FormMain.band_number
            Dim menu_text As String = ""
            FormMain.Get_Status()
            FormMain.Display()
            Application.DoEvents()
            menu_text = FormMain.display_active_menu_item
            Select Case parameter
                Case "STEP"
                    Dim step_value As String = ""
                    ' Takes the text from the 9th character on, strips spaces and the letters k, H
                    ' and z, and pads the short forms. For example, " 6.25kHz" becomes "6.25" and
                    ' is stored as "06.25". A value with no mapping is stored as it was trimmed.
                    step_value = Mid(menu_text, 9).Trim(" "c, "k"c, "H"c, "z"c)
                    If step_value = "5.0" Then step_value = "05.00"
                    If step_value = "6.25" Then step_value = "06.25"
                    If step_value = "8.33" Then step_value = "08.33"
                    If step_value = "10.0" Then step_value = "10.00"
                    If step_value = "12.5" Then step_value = "12.50"
                    If step_value = "20.0" Then step_value = "20.00"
                    FormMain.band_step(band_plan, band_loop) = step_value
                Case "MOD"
                    Dim mod_value As String = ""
                    ' Keeps the trimmed text from the 9th character on.
                    mod_value = Trim(Mid(menu_text, 9))
                    FormMain.band_mod(band_plan, band_loop) = mod_value
            End Select
            FormMain.Key_Press(">")
            ' The two passes add 2 × band_number in total, so the bar's Maximum must allow that or
            ' setting Value throws.
            FormWaitReadingBandSettings.ProgressBarReadBandSettings.Value = FormWaitReadingBandSettings.ProgressBarReadBandSettings.Value + 1
        Next
        ' Restores the beep setting that was in force before the read.
        If beep_disabled Then
            FormMain.KeyStat_Set("0," & FormMain.key_lock)
        Else
            FormMain.KeyStat_Set("99," & FormMain.key_lock)
        End If
        Me.Enabled = True
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Writes one band's stored step or modulation to the scanner. It uses the same menu path as
    ''' Read_Band_Plan_Settings, presses "&gt;" band_no-1 times and E, then cycles through the
    ''' entries until the one matching the array value is shown. For example, band 3 with step
    ''' "12.50" gives 4 presses, E, 2 presses, E, and then a search for "12.5 kHz".
    ''' </summary>
    Public Sub Process_Data(band_no As Integer, parameter As String)
        If Not FormMain.port_enabled Then Exit Sub
        Me.Enabled = False
        Me.Cursor = Cursors.WaitCursor
        Dim menu_name As String = ""
        Dim menu_target As String = ""
        Dim menu_position As Integer = 0
        Dim band_presses As Integer = 0
        Dim beep_disabled As Boolean = False
        If FormMain.key_beep = "0" Then
            beep_disabled = True
            FormMain.KeyStat_Set("99," & FormMain.key_lock)
        End If
        ' Unlike the read pass, this method stops the status timer itself, because it is called
        ' from edit and reset handlers that do not.
        FormMain.TimerStatus.Enabled = False
        FormMain.Key_Press("H")
        Dim hold_freq As String = "00250000"
        Dim hold_mod As String = "FM"
        Dim hold_att As String = "2"
        Dim hold_delay As String = "0"
        FormMain.QuickSearchHold(hold_freq, "", hold_mod, "", hold_att, "", hold_delay, "", "", "", "", "", "")
        FormMain.Key_Press("F")
        FormMain.Key_Press("E")
        Dim menu_text As String
        Select Case parameter
            Case "STEP"
                menu_name = "Step Size"
                menu_position = 4
            Case "MOD"
                menu_name = "Modulation"
                menu_position = 3
        End Select
        For key_loop As Integer = 1 To menu_position
            FormMain.Key_Press(">")
        Next
        FormMain.Key_Press("E")
        ' Band 1 needs no presses, because the band list opens on the first band.
        band_presses = band_no - 1
        For band_loop As Integer = 1 To band_presses
            FormMain.Key_Press(">")
        Next
        FormMain.Key_Press("E")
        ' A value with no mapping leaves menu_target empty, so the loop below goes all the way
        ' round and E keeps the starting entry.
        Select Case parameter
            Case "STEP"
                If FormMain.band_step(band_plan, band_no) = "05.00" Then menu_target = " 5.0 kHz"
                If FormMain.band_step(band_plan, band_no) = "06.25" Then menu_target = " 6.25kHz"
                If FormMain.band_step(band_plan, band_no) = "08.33" Then menu_target = " 8.33kHz"
                If FormMain.band_step(band_plan, band_no) = "10.00" Then menu_target = "10.0 kHz"
                If FormMain.band_step(band_plan, band_no) = "12.50" Then menu_target = "12.5 kHz"
                If FormMain.band_step(band_plan, band_no) = "20.00" Then menu_target = "20.0 kHz"
            Case "MOD"
                If FormMain.band_mod(band_plan, band_no) = "AM" Then menu_target = "Modulation AM"
                If FormMain.band_mod(band_plan, band_no) = "FM" Then menu_target = "Modulation FM"
        End Select
        FormMain.Get_Status()
        FormMain.Display()
        Application.DoEvents()
        ' Records the entry shown on opening so that the loop can detect one full cycle.
        menu_text = FormMain.display_active_menu_item
        ' Presses ">" and re-reads the display until the active menu item equals menu_target, or
        ' until the menu comes round again to the item it opened on, which E then keeps.
        Do While FormMain.display_active_menu_item <> menu_target
            FormMain.Key_Press(">")
            FormMain.Display()
            FormMain.Get_Status()
            FormMain.Display()
            Application.DoEvents()
            If FormMain.display_active_menu_item = menu_text Then Exit Do
        Loop
        ' Confirms whichever entry is on the display, either the target or the starting entry
        ' after a full cycle.
        FormMain.Key_Press("E")
        If beep_disabled Then
            FormMain.KeyStat_Set("0," & FormMain.key_lock)
        Else
            FormMain.KeyStat_Set("99," & FormMain.key_lock)
        End If
        Me.Enabled = True
        Me.Cursor = Cursors.Default
        FormMain.TimerStatus.Enabled = True
    End Sub

    ''' <summary>
    ''' Row r is band r+1. Choosing DEFAULT puts the band's default into both the cell and the array
    ''' before it is sent, so "DEFAULT" itself is never stored or sent. Column 0 edits do nothing.
    ''' </summary>
    Private Sub DataGridViewBands_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewBands.CellEndEdit
        Dim cell_value As String = ""
        Dim band_no As Integer = 0
        band_no = e.RowIndex + 1

        cell_value = CStr(DataGridViewBands.Item(e.ColumnIndex, e.RowIndex).Value)
        If e.ColumnIndex = 0 Then
        End If
        If e.ColumnIndex = 1 Then
            If cell_value = "DEFAULT" Then
                DataGridViewBands.Item(e.ColumnIndex, e.RowIndex).Value = FormMain.band_step_default(band_plan, band_no)
                FormMain.band_step(band_plan, band_no) = FormMain.band_step_default(band_plan, band_no)
            Else
                FormMain.band_step(band_plan, band_no) = cell_value
            End If
            Process_Data(band_no, "STEP")
        End If
        If e.ColumnIndex = 2 Then
            If cell_value = "DEFAULT" Then
                DataGridViewBands.Item(e.ColumnIndex, e.RowIndex).Value = FormMain.band_mod_default(band_plan, band_no)
                FormMain.band_mod(band_plan, band_no) = FormMain.band_mod_default(band_plan, band_no)
            Else
                FormMain.band_mod(band_plan, band_no) = cell_value
            End If
            Process_Data(band_no, "MOD")
        End If
    End Sub

    ''' <summary>
    ''' Ends the edit as soon as a step or modulation combo changes, so CellEndEdit sends the value
    ''' on selection and not when the user leaves the cell.
    ''' </summary>
    Private Sub DataGridViewBands_CurrentCellDirtyStateChanged(sender As Object, e As EventArgs) Handles DataGridViewBands.CurrentCellDirtyStateChanged
        Select Case DataGridViewBands.CurrentCell.ColumnIndex
            Case 1
                DataGridViewBands.EndEdit()
            Case 2
                DataGridViewBands.EndEdit()
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Prints one page: the grid is drawn at its on-screen size to a bitmap and placed at the page
    ''' origin. HasMorePages is not set, so any part that does not fit is cut off.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(sender As Object, e As Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim memoryBIT As New Bitmap(DataGridViewBands.Width, DataGridViewBands.Height)
        DataGridViewBands.DrawToBitmap(memoryBIT, New Rectangle(0, 0, DataGridViewBands.Width, DataGridViewBands.Height))
        e.Graphics.DrawImage(memoryBIT, 0, 0)
        memoryBIT.Dispose()
    End Sub

    Private Sub ButtonPrint_Click(sender As Object, e As EventArgs) Handles ButtonPrint.Click
        PrintDataGridView()
    End Sub
    Private Sub PrintDataGridView()
        ' Printing happens only when the dialog returns OK. Cancel returns without printing.
        If PrintDialog1.ShowDialog = DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Margins.Left = 1
            PrintDocument1.DefaultPageSettings.Margins.Right = 1
            PrintDocument1.DefaultPageSettings.Margins.Top = 1
            PrintDocument1.DefaultPageSettings.Margins.Bottom = 1
            PrintDocument1.DefaultPageSettings.Landscape = False
            PrintDocument1.DocumentName = "BAND SETTINGS"
        Else
            Return
        End If
        PrintDocument1.Print()
    End Sub

    ''' <summary>
    ''' Only bands whose current value differs from the default are changed, each followed by a
    ''' Process_Data call and a cell update, so bands already at their defaults send no key presses.
    ''' </summary>
    Private Sub ButtonResetDefault_Click(sender As Object, e As EventArgs) Handles ButtonResetDefault.Click
        DialogResetBandSettings.ShowDialog()
        If reset_defaults = True Then
            Me.Enabled = False
            For band_loop = 1 To FormMain.band_number
                Dim row_number As Integer = band_loop - 1
                If FormMain.band_step(band_plan, band_loop) <> FormMain.band_step_default(band_plan, band_loop) Then
                    FormMain.band_step(band_plan, band_loop) = FormMain.band_step_default(band_plan, band_loop)
                    Process_Data(band_loop, "STEP")
                    DataGridViewBands.Item(1, row_number).Value = FormMain.band_step(band_plan, band_loop)
                End If
                If FormMain.band_mod(band_plan, band_loop) <> FormMain.band_mod_default(band_plan, band_loop) Then
                    FormMain.band_mod(band_plan, band_loop) = FormMain.band_mod_default(band_plan, band_loop)
                    Process_Data(band_loop, "MOD")
                    DataGridViewBands.Item(2, row_number).Value = FormMain.band_mod(band_plan, band_loop)
                End If
            Next
            Me.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Snaps to the primary screen's working area when an edge lies within snap_size pixels of it,
    ''' checking left before right and top before bottom. For example, with a snap size of 20 and
    ''' the area's left at 0, a Left of 15 becomes 0, while -25 is left alone. A snap size of 0
    ''' turns snapping off.
    ''' </summary>
    Private Sub FormBandSettings_Move(sender As Object, e As EventArgs) Handles Me.Move
        'Snap form to edge of screen
        Dim snap_size As Integer
        snap_size = FormMain.form_snap_size
        Dim workingArea As Rectangle = Screen.PrimaryScreen.WorkingArea
        If FormMain.form_snap_size = 0 Then
            Exit Sub
        End If
        If Me.Left <= workingArea.Left + snap_size AndAlso Me.Left > workingArea.Left - snap_size Then
            Me.Left = workingArea.Left
        ElseIf Me.Right >= workingArea.Right - snap_size AndAlso Me.Right < workingArea.Right + snap_size Then
            Me.Left = workingArea.Right - Me.Width
        End If
        If Me.Top <= workingArea.Top + snap_size AndAlso Me.Top > workingArea.Top - snap_size Then
            Me.Top = workingArea.Top
        ElseIf Me.Bottom >= workingArea.Bottom - snap_size AndAlso Me.Bottom < workingArea.Bottom + snap_size Then
            Me.Top = workingArea.Bottom - Me.Height
        End If
    End Sub
End Class
