''' <summary>
''' Shows a frequency log file from the working directory in a text box, reloading it on request or
''' on a timer whose period in seconds comes from a combo box. Read_Frequency_Log reads the whole
''' file into s_file_load, and the load handler and refresh button then copy that text into the box.
''' Timer ticks go through the refresh button, so manual and automatic reloads take the same path.
''' Each refresh checks the text length and can switch automatic refresh off. The window position is
''' read from and written back to FormMain fields, and moving the window snaps it to the edges of
''' the primary screen's working area.
''' </summary>
Public Class FormFreqLog
    ''' <summary>
    ''' Holds the text from the last successful read; a missing file or failed read leaves the
    ''' previous text here.
    ''' </summary>
    Dim s_file_load As String = ""
    Dim timer_auto_refresh_enabled As Boolean = False
    ''' <summary>
    ''' Compared against a character count, so the default limit is 2 * 1048576 = 2097152
    ''' characters.
    ''' </summary>
    Dim file_size_of_interest_mb As Integer = 2

    Private Sub FormFreqLog_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(FormMain.freq_log_form_pos_x, FormMain.freq_log_form_pos_y)
        Read_Frequency_Log()
        TextBoxFreqLog.Text = s_file_load
        ' Puts the caret at the end so the newest entries are in view.
        TextBoxFreqLog.SelectionStart = TextBoxFreqLog.TextLength + 1
        FormMain.freqlog_bottom_request = True
    End Sub
    Sub Read_Frequency_Log()
        Dim ex_error As Exception

        If My.Computer.FileSystem.FileExists("scan125-frequency.log") = True Then
            Try
                s_file_load = My.Computer.FileSystem.ReadAllText("scan125-frequency.log")
            Catch ex_error
                MsgBox("Frequency File Read Error : " & ex_error.Message, vbOKOnly + vbExclamation, FormMain.app_name & " - Frequency Log File Read Error")
                Exit Sub
            End Try
        End If
    End Sub

    Private Sub ButtonTop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonTop.Click
        TextBoxFreqLog.SelectionStart = 0
        TextBoxFreqLog.ScrollToCaret()

    End Sub
    Private Sub ButtonBottom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonBottom.Click
        FormMain.freqlog_bottom_request = False
        TextBoxFreqLog.SelectionStart = TextBoxFreqLog.TextLength
        TextBoxFreqLog.ScrollToCaret()
    End Sub

    Private Sub ButtonRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRefresh.Click
        Read_Frequency_Log()
        TextBoxFreqLog.Text = s_file_load
        ' Reuses the bottom button's handler, which also clears FormMain.freqlog_bottom_request.
        ButtonBottom.PerformClick()
        Check_File_Size(s_file_load)
    End Sub

    Private Sub ComboBoxAutoRefresh_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxAutoRefresh.MouseHover
        Check_File_Size(s_file_load)
    End Sub

    Private Sub ComboBoxAutoRefresh_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBoxAutoRefresh.SelectedIndexChanged
        Dim i_interval As Integer = 0

        ' The text is in seconds, so "5" gives 5000 ms; zero or less turns the timer off.
        i_interval = CInt(ComboBoxAutoRefresh.Text) * 1000
        If i_interval > 0 Then
            TimerAutoRefresh.Interval = i_interval
            timer_auto_refresh_enabled = True
            TimerAutoRefresh.Enabled = True
        Else
            timer_auto_refresh_enabled = False
            TimerAutoRefresh.Enabled = False
        End If
    End Sub

    Private Sub TimerAutoRefresh_Tick(sender As System.Object, e As System.EventArgs) Handles TimerAutoRefresh.Tick
        ' Checking this flag lets Check_File_Size stop refreshes without touching the timer
        ' itself.
        If timer_auto_refresh_enabled Then
            ButtonRefresh.PerformClick()
        End If
    End Sub

    Private Sub Check_File_Size(ByVal Buff As String)
        Dim local_file_size As Integer = 0
        Dim multiply_factor_to_mb As Integer = (1024 * 1024)

        local_file_size = Len(Buff)
        ' Only acts while auto refresh is on, so a large file is still shown by manual refresh.
        If (local_file_size > file_size_of_interest_mb * multiply_factor_to_mb) And timer_auto_refresh_enabled = True Then
            timer_auto_refresh_enabled = False
            ' Nothing in this class enables the combo box again.
            ComboBoxAutoRefresh.Enabled = False
            MsgBox("Frequency Log File exceeds " & file_size_of_interest_mb & "MB.  Auto Refresh can not enabled.  Reduce log file size if you want to use Auto Refresh!", vbOKOnly)
        End If
    End Sub

    Private Sub FormFreqLog_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Saved so the next Load puts the window back at the same place.
        FormMain.freq_log_form_pos_x = Me.Location.X
        FormMain.freq_log_form_pos_y = Me.Location.Y
    End Sub
    Private Sub Form_Move(sender As Object, e As EventArgs) Handles Me.Move
        Dim form_snap_size As Integer = FormMain.form_snap_size
        Dim screen_area As Rectangle = Screen.PrimaryScreen.WorkingArea

        ' A snap size of zero turns snapping off.
        If FormMain.form_snap_size = 0 Then
            Exit Sub
        End If
        ' With snap size 10 and the working area's left edge at 0, a Left from -9 to 10 snaps to
        ' 0; the right edge is tested only when the left edge did not snap.
        If Me.Left <= screen_area.Left + form_snap_size And Me.Left > screen_area.Left - form_snap_size Then
            Me.Left = screen_area.Left
        ElseIf Me.Right >= screen_area.Right - form_snap_size And Me.Right < screen_area.Right + form_snap_size Then
            Me.Left = screen_area.Right - Me.Width

        End If

        ' Same rule as above for the vertical edges; the top edge takes priority over the bottom.
        If Me.Top <= screen_area.Top + form_snap_size And Me.Top > screen_area.Top - form_snap_size Then
            Me.Top = screen_area.Top
        ElseIf Me.Bottom >= screen_area.Bottom - form_snap_size And Me.Bottom < screen_area.Bottom + form_snap_size Then
            Me.Top = screen_area.Bottom - Me.Height
        End If
    End Sub

End Class
