''' <summary>
''' Shows a fixed grid of decimal strings, hands the clicked cell's text to
''' FormMain.ctcss_table_value, then closes. The form's screen position is stored in FormMain
''' fields: restored on Load and saved on close. While the form is moved, it snaps to the primary
''' screen's working area. Load fills an array indexed (column, row) and copies only the first
''' ctcss_table_rows rows and ctcss_table_cols columns into the grid, so those counts must stay
''' within the filled cells and the grid's existing columns.
''' </summary>
Public Class FormCTCSSTable

    Private Sub FormCTCSSTable_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        FormMain.ctcss_form_pos_x = Me.Location.X
        FormMain.ctcss_form_pos_y = Me.Location.Y

    End Sub

    Private Sub FormCTCSSTable_Load(sender As Object, e As EventArgs) Handles Me.Load

        Me.Location = New Point(FormMain.ctcss_form_pos_x, FormMain.ctcss_form_pos_y)

        Dim i, j As Integer
        Dim ctcsst(,) As String

        ' Bounds 10 and 20 allow indices 0 to 10 and 0 to 20. Only columns 0 to 5 and rows 0 to 8
        ' are set below, and the other cells stay Nothing.
        ReDim ctcsst(10, 20)

        ctcsst(0, 0) = "67.0"
        ctcsst(1, 0) = "69.3"
        ctcsst(2, 0) = "71.9"
        ctcsst(3, 0) = "74.4"
        ctcsst(4, 0) = "77.0"
        ctcsst(5, 0) = "79.7"
        ctcsst(0, 1) = "82.5"
        ctcsst(1, 1) = "85.4"
        ctcsst(2, 1) = "88.5"
        ctcsst(3, 1) = "91.5"
        ctcsst(4, 1) = "94.8"
        ctcsst(5, 1) = "97.4"
        ctcsst(0, 2) = "100.0"
        ctcsst(1, 2) = "103.5"
        ctcsst(2, 2) = "107.2"
        ctcsst(3, 2) = "110.9"
        ctcsst(4, 2) = "114.8"
        ctcsst(5, 2) = "118.8"
        ctcsst(0, 3) = "123.0"
        ctcsst(1, 3) = "127.3"
        ctcsst(2, 3) = "131.8"
        ctcsst(3, 3) = "136.5"
        ctcsst(4, 3) = "141.3"
        ctcsst(5, 3) = "146.2"
        ctcsst(0, 4) = "151.4"
        ctcsst(1, 4) = "156.7"
        ctcsst(2, 4) = "159.8"
        ctcsst(3, 4) = "162.2"
        ctcsst(4, 4) = "165.5"
        ctcsst(5, 4) = "167.9"
        ctcsst(0, 5) = "171.3"
        ctcsst(1, 5) = "173.8"
        ctcsst(2, 5) = "177.3"
        ctcsst(3, 5) = "179.9"
        ctcsst(4, 5) = "183.5"
        ctcsst(5, 5) = "186.2"
        ctcsst(0, 6) = "189.9"
        ctcsst(1, 6) = "192.8"
        ctcsst(2, 6) = "196.6"
        ctcsst(3, 6) = "199.5"
        ctcsst(4, 6) = "203.5"
        ctcsst(5, 6) = "206.5"
        ctcsst(0, 7) = "210.7"
        ctcsst(1, 7) = "218.1"
        ctcsst(2, 7) = "225.7"
        ctcsst(3, 7) = "229.1"
        ctcsst(4, 7) = "233.6"
        ctcsst(5, 7) = "241.8"
        ctcsst(0, 8) = "250.3"
        ctcsst(1, 8) = "254.1"
        ' The four cells after the last value hold "***", so clicking one returns that text.
        ctcsst(2, 8) = "***"
        ctcsst(3, 8) = "***"
        ctcsst(4, 8) = "***"
        ctcsst(5, 8) = "***"

        ' The rows must exist before the loop indexes them. Columns are not created here.
        DataGridCTCSSTable.RowCount = FormMain.ctcss_table_rows

        For i = 0 To FormMain.ctcss_table_rows - 1
            For j = 0 To FormMain.ctcss_table_cols - 1
                DataGridCTCSSTable(j, i).Value = ctcsst(j, i)
            Next
        Next

    End Sub

    Private Sub DataGridCTCSSTable_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridCTCSSTable.CellContentClick

        ' Header clicks report RowIndex -1, which would make the cell lookup throw.
        If e.RowIndex < 0 Then
            Return
        End If

        FormMain.ctcss_table_value = CType(DataGridCTCSSTable(e.ColumnIndex, e.RowIndex).Value, String)

        ' Closing raises FormClosing, so the position is also saved after a pick.
        Me.Close()

    End Sub

    Private Sub FormCTCSSTable_Move(sender As Object, e As EventArgs) Handles Me.Move

        Dim rc As Integer = FormMain.form_snap_size
        Dim rcScreen As Rectangle
        rcScreen = Screen.PrimaryScreen.WorkingArea
        ' A snap size of zero turns snapping off.
        If (FormMain.form_snap_size = 0) Then
            Return
        End If
        ' With rc = 10 and the work area's left edge at 0, a Left of -5 or 7 snaps to 0, while 11
        ' or -10 is left alone.
        If Me.Left <= rcScreen.Left + rc AndAlso Me.Left > rcScreen.Left - rc Then
            Me.Left = rcScreen.Left
        ElseIf Me.Right >= rcScreen.Right - rc AndAlso Me.Right < rcScreen.Right + rc Then
            Me.Left = rcScreen.Right - Me.Width
        End If
        ' Vertical snapping is checked separately from horizontal, so a corner position snaps on
        ' both axes.
        If Me.Top <= rcScreen.Top + rc AndAlso Me.Top > rcScreen.Top - rc Then
            Me.Top = rcScreen.Top
        ElseIf Me.Bottom >= rcScreen.Bottom - rc AndAlso Me.Bottom < rcScreen.Bottom + rc Then
            Me.Top = rcScreen.Bottom - Me.Height
        End If

    End Sub
End Class
