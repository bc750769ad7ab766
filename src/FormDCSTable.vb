''' <summary>
''' Shows a grid of three-digit code strings, hands the clicked code back to FormMain and remembers
''' where the window was. Load rebuilds the code table on every open and places the form at the
''' position FormMain holds. A click on a cell stores its text in FormMain.dcs_table_value and
''' closes the form. Closing writes the current location back to FormMain and calls Move_Reg_Loc to
''' persist it, so the next Load opens where this one closed. While the form is dragged it snaps to
''' the edges of the primary screen's working area.
''' </summary>
Public Class FormDCSTable

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Runs on every close, including the one triggered by a cell click, so the saved position
    ''' always reflects where the form last was.
    ''' </summary>
    Private Sub FormDCSTable_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        'Update the form.location variables so the registry gets updated.
        FormMain.dcs_form_pos_x = Me.Location.X
        FormMain.dcs_form_pos_y = Me.Location.Y
        'Update the registry
        FormMain.Move_Reg_Loc()
    End Sub

    ''' <summary>
    ''' Reads the position fields before filling the grid, so they must be set before the form is
    ''' first shown.
    ''' </summary>
    Private Sub FormDCSTable_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set form position
        Me.Location = New System.Drawing.Point(FormMain.dcs_form_pos_x, FormMain.dcs_form_pos_y)
        ' Setup DCS Table
        Dim row, col As Integer
        ' VB array bounds are inclusive, so this allocates 11 columns by 21 rows, and only columns
        ' 0 to 7 and rows 0 to 12 are filled below; unfilled slots stay Nothing and show as empty
        ' cells.
        Dim dcs_table(10, 20) As String
        ' Each statement line fills one grid row left to right with eight codes, the first index
        ' being the column; for example dcs_table(3, 1) = "065" lands in row 1, column 3.
        dcs_table(0, 0) = "023" : dcs_table(1, 0) = "025" : dcs_table(2, 0) = "026" : dcs_table(3, 0) = "031" : dcs_table(4, 0) = "032" : dcs_table(5, 0) = "036" : dcs_table(6, 0) = "043" : dcs_table(7, 0) = "047"
        dcs_table(0, 1) = "051" : dcs_table(1, 1) = "053" : dcs_table(2, 1) = "054" : dcs_table(3, 1) = "065" : dcs_table(4, 1) = "071" : dcs_table(5, 1) = "072" : dcs_table(6, 1) = "073" : dcs_table(7, 1) = "074"
        dcs_table(0, 2) = "114" : dcs_table(1, 2) = "115" : dcs_table(2, 2) = "116" : dcs_table(3, 2) = "122" : dcs_table(4, 2) = "125" : dcs_table(5, 2) = "131" : dcs_table(6, 2) = "132" : dcs_table(7, 2) = "134"
        dcs_table(0, 3) = "143" : dcs_table(1, 3) = "145" : dcs_table(2, 3) = "152" : dcs_table(3, 3) = "155" : dcs_table(4, 3) = "156" : dcs_table(5, 3) = "162" : dcs_table(6, 3) = "165" : dcs_table(7, 3) = "172"
        dcs_table(0, 4) = "174" : dcs_table(1, 4) = "205" : dcs_table(2, 4) = "212" : dcs_table(3, 4) = "223" : dcs_table(4, 4) = "225" : dcs_table(5, 4) = "226" : dcs_table(6, 4) = "243" : dcs_table(7, 4) = "244"
        dcs_table(0, 5) = "245" : dcs_table(1, 5) = "246" : dcs_table(2, 5) = "251" : dcs_table(3, 5) = "252" : dcs_table(4, 5) = "255" : dcs_table(5, 5) = "261" : dcs_table(6, 5) = "263" : dcs_table(7, 5) = "265"
        dcs_table(0, 6) = "266" : dcs_table(1, 6) = "271" : dcs_table(2, 6) = "274" : dcs_table(3, 6) = "306" : dcs_table(4, 6) = "311" : dcs_table(5, 6) = "315" : dcs_table(6, 6) = "325" : dcs_table(7, 6) = "331"
        dcs_table(0, 7) = "332" : dcs_table(1, 7) = "343" : dcs_table(2, 7) = "346" : dcs_table(3, 7) = "351" : dcs_table(4, 7) = "356" : dcs_table(5, 7) = "364" : dcs_table(6, 7) = "365" : dcs_table(7, 7) = "371"
        dcs_table(0, 8) = "411" : dcs_table(1, 8) = "412" : dcs_table(2, 8) = "413" : dcs_table(3, 8) = "423" : dcs_table(4, 8) = "431" : dcs_table(5, 8) = "432" : dcs_table(6, 8) = "445" : dcs_table(7, 8) = "446"
        dcs_table(0, 9) = "452" : dcs_table(1, 9) = "454" : dcs_table(2, 9) = "455" : dcs_table(3, 9) = "462" : dcs_table(4, 9) = "464" : dcs_table(5, 9) = "465" : dcs_table(6, 9) = "466" : dcs_table(7, 9) = "503"
        dcs_table(0, 10) = "506" : dcs_table(1, 10) = "516" : dcs_table(2, 10) = "523" : dcs_table(3, 10) = "526" : dcs_table(4, 10) = "532" : dcs_table(5, 10) = "546" : dcs_table(6, 10) = "565" : dcs_table(7, 10) = "606"
        dcs_table(0, 11) = "612" : dcs_table(1, 11) = "624" : dcs_table(2, 11) = "627" : dcs_table(3, 11) = "631" : dcs_table(4, 11) = "632" : dcs_table(5, 11) = "654" : dcs_table(6, 11) = "662" : dcs_table(7, 11) = "664"
        dcs_table(0, 12) = "703" : dcs_table(1, 12) = "712" : dcs_table(2, 12) = "723" : dcs_table(3, 12) = "731" : dcs_table(4, 12) = "732" : dcs_table(5, 12) = "734" : dcs_table(6, 12) = "743" : dcs_table(7, 12) = "754"
        ' The row count and the loop bounds come from FormMain, so dcs_table_cols must not exceed
        ' 11 and dcs_table_rows must not exceed 21 or the array lookup throws, and the grid must
        ' already have that many columns.
        DataGridDCSTable.RowCount = FormMain.dcs_table_rows
        For row = 0 To FormMain.dcs_table_rows - 1
            For col = 0 To FormMain.dcs_table_cols - 1
                ' DataGridView.Item takes column then row, matching the array's index order.
                DataGridDCSTable.Item(col, row).Value = dcs_table(col, row)
            Next col
        Next row
    End Sub

    ''' <summary>
    ''' Picking a code is a single click on cell content; there is no separate OK step.
    ''' </summary>
    Private Sub DataGridDCSTable_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridDCSTable.CellContentClick
        ' Ignore clicks on the header cells
        If e.RowIndex < 0 OrElse e.ColumnIndex < 0 Then Exit Sub
        ' An empty cell yields Nothing here, which is stored as the chosen value.
        Dim myvalue As String = DataGridDCSTable.Item(e.ColumnIndex, e.RowIndex).Value
        FormMain.dcs_table_value = myvalue
        ' Closing raises FormClosing, which saves the window position before the form goes away.
        Me.Close()
    End Sub

    Private Sub FormDCSTable_Move(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Move
        ' Make the form "Stick" to the edges of the screen.
        Dim SSize As Integer = FormMain.form_snap_size
        Dim ScreenSize As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' A snap size of zero turns snapping off entirely.
        If FormMain.form_snap_size = 0 Then Exit Sub
        ' A snap zone reaches SSize pixels either side of each edge; with SSize 20 and the working
        ' area's left at 0, Left = 15 snaps to 0 but Left = -25 does not. The left edge is tested
        ' first, so a form narrower than the zone near both sides goes left. Setting Left raises
        ' Move again, but the form is then already aligned, so it settles. Right example: right
        ' edge 1920, width 300, Right = 1910 gives Left = 1620.
        If Me.Left <= ScreenSize.Left + SSize AndAlso Me.Left > ScreenSize.Left - SSize Then
            ' Snap Left Edge
            Me.Left = ScreenSize.Left
        ElseIf Me.Right >= ScreenSize.Right - SSize AndAlso Me.Right < ScreenSize.Right + SSize Then
            ' Snap Right Edge
            Me.Left = ScreenSize.Right - Me.Width
        End If
        ' Vertical snapping is tested separately, so a form can snap to a corner.
        If Me.Top <= ScreenSize.Top + SSize AndAlso Me.Top > ScreenSize.Top - SSize Then
            ' Snap Top Edge
            Me.Top = ScreenSize.Top
        ElseIf Me.Bottom >= ScreenSize.Bottom - SSize AndAlso Me.Bottom < ScreenSize.Bottom + SSize Then
            ' Snap Bottom Edge
            Me.Top = ScreenSize.Bottom - Me.Height
        End If
    End Sub
End Class
