''' <summary>
''' Lets the user reorder the channels of one scan bank by sorting a grid on name or frequency, then
''' writes the new order back into FormMain's scan_banks_* arrays. A Load Bank button sets
''' bank_number, Load_Bank_Sort_Click derives the bank's channel range, and Fill_Form_Form_Bank_Sort
''' copies each channel into one grid row. Clicking the name or frequency header sorts the grid,
''' flips that column's direction for the next click, and enables Commit. ButtonCommit_Click reads
''' the rows in their displayed order, finding each source channel from column 2, and stages them in
''' the sort_bank_* arrays. It then rewrites the bank's channels in that order and reopens
''' FormScanChannels on the bank. Commit is only enabled by the header handler, which does nothing
''' until bank_loaded is set, so a bank must be loaded before anything can be written back.
''' </summary>
Public Class FormBankSort
    'Bank and channel range being sorted
    Public bank_number As Integer
    Public channel_number As Integer
    Public first_channel_number As Integer
    Public last_channel_number As Integer
    ''' <summary>
    ''' Next grid row to fill; Fill_Form_Form_Bank_Sort resets it to 0 and advances it once per
    ''' channel.
    ''' </summary>
    Public table_row As Integer

    'Flag to start
    Public bank_loaded As Boolean = False

    'Working arrays
    Public sort_bank_size As Integer = FormMain.number_scan_channels_per_bank
    Public sort_bank_counter As Integer = 0
    ''' <summary>
    ''' Each array's upper bound is sort_bank_size, so it has slots 0 through N; ButtonCommit_Click
    ''' uses only slots 1 through N.
    ''' </summary>
    Public sort_bank_chan(sort_bank_size) As String
    Public sort_bank_chan_name(sort_bank_size) As String
    Public sort_bank_freq(sort_bank_size) As String
    Public sort_bank_mod(sort_bank_size) As String
    Public sort_bank_tone(sort_bank_size) As String
    Public sort_bank_delay(sort_bank_size) As String
    Public sort_bank_lout(sort_bank_size) As String
    Public sort_bank_pri(sort_bank_size) As String

    ''' <summary>
    ''' Direction the next click on the name or frequency header will apply; each starts Ascending
    ''' and flips after every click on its column.
    ''' </summary>
    Public sort_order_default As String = "Ascending"
    Public sort_order_name As String = sort_order_default
    Public sort_order_freq As String = sort_order_default

    ''' <summary>
    ''' Commit stays disabled until a sortable header is clicked, and the grid gets exactly one row
    ''' per bank channel so every row index up to N-1 used elsewhere exists.
    ''' </summary>
    Private Sub Form_Bank_Sort_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ButtonCommit.Enabled = False
        'Declare the number of rows to be displayed in the grid view to the current number of channels per bank
        DataGridViewBank.RowCount = FormMain.number_scan_channels_per_bank
    End Sub

    ''' <summary>
    ''' Fills grid rows 0 upward with channels first_channel_number through last_channel_number, so
    ''' row k holds channel first_channel_number + k.
    ''' </summary>
    Private Sub Fill_Form_Form_Bank_Sort()
        table_row = 0
        For chan_cntr = first_channel_number To last_channel_number
            Call Load_Data_Grid_Table(table_row, chan_cntr)
            table_row = table_row + 1
        Next
    End Sub

    ''' <summary>
    ''' Writes one channel into grid row cell_counter as display text, with columns 0 to 10 holding
    ''' bank, bank name, channel, name, frequency, mode, the two tone decodes, delay, lockout and
    ''' priority.
    ''' </summary>
    Private Sub Load_Data_Grid_Table(ByVal cell_counter As Integer, ByVal ch_num As Integer)
        Dim s_bank_num As String = ""
        Dim s_chan_num As String = ""
        Dim s_cd_value As Integer = 0
        s_bank_num = CStr(bank_number)
        ' Column 2 keeps the absolute channel number; ButtonCommit_Click converts it back with
        ' CInt to find the channel's source data after sorting.
        s_chan_num = CStr(ch_num).PadLeft(3, FormMain.pad_zero)

        DataGridViewBank(0, cell_counter).Value = s_bank_num
        DataGridViewBank(1, cell_counter).Value = FormMain.scan_banks_bank_name(bank_number)
        DataGridViewBank(2, cell_counter).Value = s_chan_num
        DataGridViewBank(3, cell_counter).Value = FormMain.scan_banks_chan_name(ch_num).Trim
        DataGridViewBank(4, cell_counter).Value = FormMain.FreqMHz(FormMain.scan_banks_freq(ch_num))
        DataGridViewBank(5, cell_counter).Value = FormMain.scan_banks_mod(ch_num)
        DataGridViewBank(6, cell_counter).Value = FormMain.CTCSS_DCS_Decode(FormMain.scan_banks_tone(ch_num))
        DataGridViewBank(7, cell_counter).Value = FormMain.CTCSS_DCS_Decode_Value(FormMain.scan_banks_tone(ch_num))
        DataGridViewBank(8, cell_counter).Value = FormMain.scan_banks_delay(ch_num)
        DataGridViewBank(9, cell_counter).Value = FormMain.scan_banks_lout(ch_num)
        ' A stored lockout of "0" shows as UNLOCKED and any other value as LOCKED, replacing the
        ' raw value written just above.
        If FormMain.scan_banks_lout(ch_num) = "0" Then
            DataGridViewBank(9, cell_counter).Value = "UNLOCKED"
        Else
            DataGridViewBank(9, cell_counter).Value = "LOCKED"
        End If
        DataGridViewBank(10, cell_counter).Value = FormMain.scan_banks_pri(ch_num)
        ' Priority follows the same rule: "0" shows OFF, anything else ON.
        If FormMain.scan_banks_pri(ch_num) = "0" Then
            DataGridViewBank(10, cell_counter).Value = "OFF"
        Else
            DataGridViewBank(10, cell_counter).Value = "ON"
        End If
    End Sub

    ''' <summary>
    ''' Copies channels in displayed order into the working arrays first and only then overwrites
    ''' FormMain's arrays; writing straight back would overwrite channels that later rows still need
    ''' to read.
    ''' </summary>
    Private Sub ButtonCommit_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonCommit.Click
        'Declare counters
        Dim sort_chan_ptr As Integer = 0
        Dim cell_ptr As Integer = 0
        Dim sort_index As Integer = 0

        Me.Cursor = Cursors.WaitCursor

        'Read in sorted table
        For grid_row_counter = 0 To FormMain.number_scan_channels_per_bank - 1
            sort_chan_ptr = grid_row_counter + 1
            ' Column 2 holds the channel's original number, so the source data is found by that
            ' number and not by the grid row it has been sorted into.
            cell_ptr = CInt(DataGridViewBank(2, grid_row_counter).Value)
            sort_bank_chan(sort_chan_ptr) = FormMain.scan_banks_chan(cell_ptr)
            sort_bank_chan_name(sort_chan_ptr) = FormMain.scan_banks_chan_name(cell_ptr)
            sort_bank_freq(sort_chan_ptr) = FormMain.scan_banks_freq(cell_ptr)
            sort_bank_mod(sort_chan_ptr) = FormMain.scan_banks_mod(cell_ptr)
            sort_bank_tone(sort_chan_ptr) = FormMain.scan_banks_tone(cell_ptr)
            sort_bank_delay(sort_chan_ptr) = FormMain.scan_banks_delay(cell_ptr)
            sort_bank_lout(sort_chan_ptr) = FormMain.scan_banks_lout(cell_ptr)
            sort_bank_pri(sort_chan_ptr) = FormMain.scan_banks_pri(cell_ptr)
        Next

        ' Row order maps onto consecutive channels from the bank start. For example, with 50
        ' channels per bank and bank 2, first is 51; the row in grid position 0 that came from
        ' channel 63 goes to channel 51.
        sort_index = first_channel_number
        'Write table back to the scan banks grid view and Scan Channels Form
        For sort_chan_ptr = 1 To FormMain.number_scan_channels_per_bank
            FormMain.scan_banks_chan(sort_index) = sort_bank_chan(sort_chan_ptr)
            FormMain.scan_banks_chan_name(sort_index) = sort_bank_chan_name(sort_chan_ptr)
            FormMain.scan_banks_freq(sort_index) = sort_bank_freq(sort_chan_ptr)
            FormMain.scan_banks_mod(sort_index) = sort_bank_mod(sort_chan_ptr)
            FormMain.scan_banks_tone(sort_index) = sort_bank_tone(sort_chan_ptr)
            FormMain.scan_banks_delay(sort_index) = sort_bank_delay(sort_chan_ptr)
            FormMain.scan_banks_lout(sort_index) = sort_bank_lout(sort_chan_ptr)
            FormMain.scan_banks_pri(sort_index) = sort_bank_pri(sort_chan_ptr)
            ' The copied channel number is replaced with the channel's new position, padded to
            ' three characters, so in the example above the channel moved from 63 is renumbered
            ' "051".
            FormMain.scan_banks_chan(sort_index) = CStr(sort_index).PadLeft(3, FormMain.pad_zero)
            ' Called for each rewritten channel after all its fields are set.
            FormMain.Scan_Channel_Settings_Set(sort_index)
            sort_index = sort_index + 1
        Next
        Me.Cursor = Cursors.Default

        ' Closing and reshowing FormScanChannels before View_Bank makes it display the bank in its
        ' new order.
        FormScanChannels.Close()
        FormScanChannels.Show()
        FormScanChannels.View_Bank(bank_number)
    End Sub

    ''' <summary>
    ''' Each Load Bank button differs only in the bank number it sets before loading the same way.
    ''' </summary>
    Private Sub ButtonLoadBank1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLoadBank1.Click
        bank_number = 1
        Load_Bank_Sort_Click()
    End Sub

    Private Sub ButtonLoadBank2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLoadBank2.Click
        bank_number = 2
        Load_Bank_Sort_Click()
    End Sub

    Private Sub ButtonLoadBank3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLoadBank3.Click
        bank_number = 3
        Load_Bank_Sort_Click()
    End Sub

    Private Sub ButtonLoadBank4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLoadBank4.Click
        bank_number = 4
        Load_Bank_Sort_Click()
    End Sub

    Private Sub ButtonLoadBank5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLoadBank5.Click
        bank_number = 5
        Load_Bank_Sort_Click()
    End Sub

    Private Sub ButtonLoadBank6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLoadBank6.Click
        bank_number = 6
        Load_Bank_Sort_Click()
    End Sub

    Private Sub ButtonLoadBank7_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLoadBank7.Click
        bank_number = 7
        Load_Bank_Sort_Click()
    End Sub

    Private Sub ButtonLoadBank8_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLoadBank8.Click
        bank_number = 8
        Load_Bank_Sort_Click()
    End Sub

    Private Sub ButtonLoadBank9_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLoadBank9.Click
        bank_number = 9
        Load_Bank_Sort_Click()
    End Sub

    Private Sub ButtonLoadBank10_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonLoadBank10.Click
        bank_number = 10
        Load_Bank_Sort_Click()
    End Sub

    Private Sub Load_Bank_Sort_Click()
        'Get first and last channel per bank
        first_channel_number = (bank_number - 1) * FormMain.number_scan_channels_per_bank + 1
        ' With 50 channels per bank and bank 3, first is (3-1)*50+1 = 101 and last is 101+50-1 =
        ' 150.
        last_channel_number = first_channel_number + FormMain.number_scan_channels_per_bank - 1
        Call Fill_Form_Form_Bank_Sort()
        bank_loaded = True
    End Sub

    ''' <summary>
    ''' Handles only column header clicks and ignores them until a bank has been loaded.
    ''' </summary>
    Private Sub DataGridViewBank_CellMouseClick(ByVal sender As Object, ByVal e As DataGridViewCellMouseEventArgs) Handles DataGridViewBank.ColumnHeaderMouseClick

        If bank_loaded = False Then Exit Sub
        ' Clicking any header from channel through priority enables Commit, though only columns 3
        ' and 4 re-sort here.
        If e.ColumnIndex >= 2 And e.ColumnIndex <= 10 Then
            ButtonCommit.Enabled = True
        End If
        If e.ColumnIndex = 3 And ButtonCommit.Enabled = True Then
            If sort_order_name = "Ascending" Then
                ' Unnamed channels with a zero frequency get a run of Z characters as a temporary
                ' name, which pushes them toward the end of the ascending sort instead of the top.
                Dim kill_frqncy_0000000 As Integer = FormMain.number_scan_channels_per_bank - 1
                For killer_cntr = 0 To kill_frqncy_0000000
                    If CStr(DataGridViewBank(3, killer_cntr).Value) = "" And CStr(DataGridViewBank(4, killer_cntr).Value) = "0000.0000" Then
                        DataGridViewBank(3, killer_cntr).Value = "ZZZZZZZZZZZZZZZZ"
                    End If
                Next

                DataGridViewBank.Columns(e.ColumnIndex).HeaderCell.SortGlyphDirection = SortOrder.Ascending
                DataGridViewBank.Sort(DataGridViewBank.Columns(3), System.ComponentModel.ListSortDirection.Ascending)

                ' Restores the placeholder names to blank after sorting; the check on frequency
                ' keeps a channel that was given that placeholder text as a real name from being
                ' blanked unless its frequency is also zero.
                Dim fix_0000000_frqncy As Integer = FormMain.number_scan_channels_per_bank - 1
                For fix_cntr = 0 To fix_0000000_frqncy
                    If CStr(DataGridViewBank(3, fix_cntr).Value) = "ZZZZZZZZZZZZZZZZ" And CStr(DataGridViewBank(4, fix_cntr).Value) = "0000.0000" Then
                        DataGridViewBank(3, fix_cntr).Value = ""
                    End If
                Next
            End If

            ' Descending needs no placeholder because blank names already sort last in that
            ' direction.
            If sort_order_name = "Descending" Then
                DataGridViewBank.Columns(e.ColumnIndex).HeaderCell.SortGlyphDirection = SortOrder.Descending
                DataGridViewBank.Sort(DataGridViewBank.Columns(3), System.ComponentModel.ListSortDirection.Descending)
            End If

            ' The flip happens after sorting, so the first click sorts ascending, the second
            ' descending, and so on.
            If sort_order_name = "Ascending" Then sort_order_name = "Descending" Else sort_order_name = "Ascending"
        End If

        If e.ColumnIndex = 4 And ButtonCommit.Enabled = True Then
            ' Zero frequencies are swapped for "9999.9999" only when ascending, so empty channels
            ' land after real frequencies.
            If sort_order_freq = "Ascending" Then
                For asc_cntr = 0 To FormMain.number_scan_channels_per_bank - 1
                    If CStr(DataGridViewBank(4, asc_cntr).Value) = "0000.0000" Then
                        DataGridViewBank(4, asc_cntr).Value = "9999.9999"
                    End If
                Next
            End If

            ' This ascending sort runs in both states; when the state is Descending, the
            ' descending sort below runs afterwards and sets the final order and glyph.
            DataGridViewBank.Columns(e.ColumnIndex).HeaderCell.SortGlyphDirection = SortOrder.Ascending
            DataGridViewBank.Sort(DataGridViewBank.Columns(4), System.ComponentModel.ListSortDirection.Ascending)

            For des_cntr = 0 To FormMain.number_scan_channels_per_bank - 1
                If CStr(DataGridViewBank(4, des_cntr).Value) = "9999.9999" Then
                    DataGridViewBank(4, des_cntr).Value = "0000.0000"
                End If
            Next

            ' Descending order needs no substitution because zero frequencies already fall last.
            If sort_order_freq = "Descending" Then
                DataGridViewBank.Columns(e.ColumnIndex).HeaderCell.SortGlyphDirection = SortOrder.Descending
                DataGridViewBank.Sort(DataGridViewBank.Columns(4), System.ComponentModel.ListSortDirection.Descending)
            End If

            If sort_order_freq = "Ascending" Then sort_order_freq = "Descending" Else sort_order_freq = "Ascending"
        End If
    End Sub
End Class
