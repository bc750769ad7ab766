''' <summary>
''' Shows the radio's close call bank in a grid, reading each channel from the radio by sending key
''' presses through FormMain and copying the frequency, modulation and tone that FormMain then
''' reports. On load, FormMain is disabled, the bank is read into FormMain's 1-based cc_banks
''' arrays, and the grid is filled from those arrays; closing saves the window position and
''' re-enables FormMain. Clear sends a key sequence to the radio and blanks the grid, print renders
''' the grid as one image, and CC Store passes the row picked by its row header to FormScanChannels
''' through FormMain's store fields, toggling the store_cc_pending flag that both forms use.
''' </summary>
Public Class FormCloseCallBank

    Public sleep_time As Integer = 500
    ''' <summary>
    ''' Zero-based grid row from the last row-header click; store adds 1 because the cc_banks arrays
    ''' start at 1, so the default 0 means bank 1.
    ''' </summary>
    Public selected_row As Integer = 0

    Private Sub FormCloseCallBank_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(FormMain.cc_bank_form_pos_x, FormMain.cc_bank_form_pos_y)
        ' FormMain stays disabled while this window is open; FormClosing re-enables it.
        FormMain.Enabled = False
        ' Both buttons start disabled, and fill_cc_bank_datagrid enables them only if some bank
        ' holds a frequency.
        ButtonClearBank.Enabled = False
        ButtonCCStore.Enabled = False
        ' The read must come before the fill, because the fill only shows what the arrays already
        ' hold.
        get_close_call_bank()
        fill_cc_bank_datagrid()
    End Sub

    Private Sub fill_cc_bank_datagrid()

        ' Bank n goes in grid row n-1, so with 10 banks rows 0 to 9 show banks 1 to 10.
        DataGridViewCCBank.RowCount = FormMain.cc_banks_number
        Dim chan_name As String = ""
        Dim row As Integer = 0
        For row = 1 To FormMain.cc_banks_number
            DataGridViewCCBank.Item(0, row - 1).Value = row
            DataGridViewCCBank.Item(1, row - 1).Value = (FormMain.FreqMHz(FormMain.cc_banks_freq(row)))
            DataGridViewCCBank.Item(2, row - 1).Value = (FormMain.cc_banks_mod(row))
            DataGridViewCCBank.Item(3, row - 1).Value = (FormMain.CTCSS_DCS_Decode_Value(FormMain.cc_banks_tone(row)).PadLeft(5, FormMain.pad_zero))

            ' "00000000" marks an empty bank; any non-empty bank enables both Clear and Store.
            If FormMain.cc_banks_freq(row) <> "00000000" Then
                ButtonClearBank.Enabled = True
                ButtonCCStore.Enabled = True
            End If
        Next
    End Sub

    Private Sub get_close_call_bank()
        ' Without an open port the arrays are left as they are, and the grid shows their current
        ' contents.
        If FormMain.port_enabled = False Then Exit Sub

        ' The form and the status timer are paused so that periodic polling cannot interleave with
        ' this key sequence.
        Me.Enabled = False
        FormMain.TimerStatus.Enabled = False
        ' H is pressed first only when FormMain does not report hold as active, before the fixed
        ' sequence of keys is sent.
        If FormMain.hold_active = False Then FormMain.Key_Press("H")
        FormMain.Key_Press("S")
        FormMain.Key_Press("H")
        FormMain.Key_Press("1")
        FormMain.Key_Press("E")
        FormMain.Key_Press(".")
        ' Each "<" steps once and the channel shown is stored, counting down, so with 10 banks the
        ' first reading fills slot 10 and the last fills slot 1.
        For close_call_bank_chan_loaded = FormMain.cc_banks_number To 1 Step -1
            FormMain.Key_Press("<")
            ' DoEvents lets pending events run before the status is read and after the display is
            ' refreshed.
            Application.DoEvents()
            FormMain.Get_Reception_Status()
            FormMain.Display()
            Application.DoEvents()
            Dim loaded_frequency As String = FormMain.current_frequency
            Dim loaded_mod As String = FormMain.current_modulation
            FormMain.cc_banks_freq(close_call_bank_chan_loaded) = FormMain.current_frequency
            FormMain.cc_banks_mod(close_call_bank_chan_loaded) = FormMain.current_modulation
            FormMain.cc_banks_tone(close_call_bank_chan_loaded) = FormMain.current_tone
        Next
        Me.Enabled = True
        FormMain.TimerStatus.Enabled = True
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Only the grid's visible area is captured, and it is drawn at the page origin on a single
        ' page.
        Dim DataGridViewCCBank_image As New Bitmap(DataGridViewCCBank.Width, DataGridViewCCBank.Height)
        DataGridViewCCBank.DrawToBitmap(DataGridViewCCBank_image, New Rectangle(0, 0, DataGridViewCCBank.Width, DataGridViewCCBank.Height))
        e.Graphics.DrawImage(DataGridViewCCBank_image, 0, 0)
        DataGridViewCCBank_image.Dispose()
    End Sub

    Private Sub ButtonPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonPrint.Click
        print_form()
    End Sub

    Private Sub print_form()
        ' If the dialog is cancelled, nothing is printed.
        If PrintDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            PrintDocument1.PrinterSettings = PrintDialog1.PrinterSettings
            PrintDocument1.DefaultPageSettings.Margins.Left = 1
            PrintDocument1.DefaultPageSettings.Margins.Right = 1
            PrintDocument1.DefaultPageSettings.Margins.Top = 1
            PrintDocument1.DefaultPageSettings.Margins.Bottom = 1
            PrintDocument1.DefaultPageSettings.Landscape = False
            PrintDocument1.DocumentName = "CLOSE CALL BANK"
        Else
            Exit Sub
        End If
        PrintDocument1.Print()
    End Sub

    Private Sub FormCloseCallBank_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        FormMain.cc_bank_form_pos_x = Me.Location.X
        FormMain.cc_bank_form_pos_y = Me.Location.Y
        FormMain.Enabled = True
    End Sub

    Private Sub FormCloseCallBank_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Move
        ' Snap example: with a snap size of 20 and a working-area left edge of 0, a Left of 15
        ' snaps to 0, while -25 stays as it is. The left-edge test is checked before the
        ' right-edge test, and the top before the bottom.
        Dim screen_size As Integer = FormMain.form_snap_size

        Dim screen_work As Rectangle = System.Windows.Forms.Screen.PrimaryScreen.WorkingArea

        ' A snap size of zero turns snapping off.
        If FormMain.form_snap_size = 0 Then
            Exit Sub
        End If

        If Me.Left <= screen_work.Left + screen_size AndAlso Me.Left > screen_work.Left - screen_size Then
            Me.Left = screen_work.Left
        ElseIf Me.Right >= screen_work.Right - screen_size AndAlso Me.Right < screen_work.Right + screen_size Then
            Me.Left = screen_work.Right - Me.Width
        End If

        If Me.Top <= screen_work.Top + screen_size AndAlso Me.Top > screen_work.Top - screen_size Then
            Me.Top = screen_work.Top
        ElseIf Me.Bottom >= screen_work.Bottom - screen_size AndAlso Me.Bottom < screen_work.Bottom + screen_size Then
            Me.Top = screen_work.Bottom - Me.Height
        End If
    End Sub

    Private Sub ButtonClearBank_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClearBank.Click
        If FormMain.port_enabled = False Then Exit Sub
        Me.Enabled = False
        ' The grid is reset to frequency "0", AUTO and tone "0" without reading the radio back
        ' afterwards.
        FormMain.Key_Press("F")
        FormMain.Key_Press("E")
        FormMain.Key_Press(">")
        FormMain.Key_Press("E")
        FormMain.Key_Press("E")
        FormMain.Key_Press(">")
        FormMain.Key_Press("E")
        For cc_chan = 1 To FormMain.cc_banks_number
            DataGridViewCCBank.Item(0, cc_chan - 1).Value = cc_chan
            DataGridViewCCBank.Item(1, cc_chan - 1).Value = (FormMain.FreqMHz("0"))
            DataGridViewCCBank.Item(2, cc_chan - 1).Value = ("AUTO")
            DataGridViewCCBank.Item(3, cc_chan - 1).Value = (FormMain.CTCSS_DCS_Decode_Value("0").PadLeft(5, FormMain.pad_zero))
            ButtonClearBank.Enabled = False
            ButtonCCStore.Enabled = False
        Next
        Me.Enabled = True
    End Sub

    Private Sub ButtonCCStore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCCStore.Click
        ' The tag is "CC", the 1-based bank number, "--", then the first ten characters of the
        ' local time string.
        FormMain.store_tag_name = "CC" & (selected_row + 1) & "--" & Mid(My.Computer.Clock.LocalTime, 1, 10)
        FormMain.store_frequency = FormMain.cc_banks_freq(selected_row + 1)
        FormMain.store_modulation = FormMain.cc_banks_mod(selected_row + 1)

        ' An empty bank stores nothing, and the pending state does not change.
        If FormMain.store_frequency = "00000000" Then Exit Sub

        ' The duplicate check runs only when a store is started, not when a pending one is
        ' cancelled.
        If FormMain.store_cc_pending = False Then
            FormMain.DuplicateStoreOK = True
            For check_for_duplicate = 1 To FormMain.number_scan_channels
                ' On a frequency and modulation match, the dialog sets DuplicateStoreOK: false
                ' aborts the store, and true stops the search at that first match.
                If (FormMain.store_frequency = FormMain.scan_banks_freq(check_for_duplicate)) And (FormMain.store_modulation = FormMain.scan_banks_mod(check_for_duplicate)) Then
                    FormMain.DuplicateStoreFreq = FormMain.FreqMHz(FormMain.store_frequency)
                    FormMain.DuplicateStoreMod = FormMain.store_modulation
                    FormMain.DuplicateStoreChan = (check_for_duplicate).ToString.PadLeft(3, FormMain.pad_zero)
                    FormMain.DuplicateStoreName = FormMain.scan_banks_chan_name(check_for_duplicate)
                    DialogDuplicateStore.ShowDialog()
                    If FormMain.DuplicateStoreOK = False Then Exit Sub
                    If FormMain.DuplicateStoreOK = True Then Exit For
                End If
            Next
        End If

        ' The click toggles: a pending store is cancelled and FormScanChannels' controls are
        ' restored; otherwise a store becomes pending, both Store buttons turn green, the other
        ' groups on FormScanChannels are locked, and both forms are shown.
        If FormMain.store_cc_pending = True Then
            FormMain.store_cc_pending = False
            ButtonCCStore.Text = "CC Store"
            ButtonCCStore.BackColor = System.Drawing.SystemColors.Control
            FormScanChannels.ButtonStore.Enabled = False
            FormScanChannels.ButtonStore.BackColor = System.Drawing.SystemColors.Control
            FormScanChannels.GroupBoxChannelSelect.Enabled = True
            FormScanChannels.GroupBoxSelectFunctions.Enabled = True
            FormScanChannels.GroupBoxFastTune.Enabled = True
        Else
            FormMain.store_cc_pending = True
            ButtonCCStore.Text = "Cancel"
            ButtonCCStore.BackColor = Color.LightGreen
            FormScanChannels.ButtonStore.BackColor = Color.LightGreen
            FormScanChannels.GroupBoxChannelSelect.Enabled = False
            FormScanChannels.GroupBoxSelectFunctions.Enabled = False
            FormScanChannels.GroupBoxFastTune.Enabled = False
            FormScanChannels.Show()
            FormStoreInformation.Show()
        End If

    End Sub

    Private Sub DataGridViewCCBank_RowHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridViewCCBank.RowHeaderMouseClick
        selected_row = e.RowIndex
    End Sub

End Class
