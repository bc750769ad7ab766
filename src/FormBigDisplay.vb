''' <summary>
''' A secondary window that shows six rich text boxes whose font sizes grow with the window width,
''' and that sends clicks and volume changes back to controls on FormMain. On load it restores a
''' position and size stored on FormMain and sets FormMain's big_display_enabled flag. On closing it
''' writes the current position and size back and clears that flag, so FormMain keeps the geometry
''' between openings. Every resize recomputes one font increment from the width and adds it to each
''' box's base size. Every move snaps the window's edges to the primary screen's working area,
''' unless FormMain's snap distance is zero.
''' </summary>
Public Class FormBigDisplay

#Region "Variables Declarations"

    ''' <summary>
    ''' Also acts as the 300-pixel step in set_font_sizes, where it selects increment 5. Changing it
    ''' moves that step out of the regular 20-pixel ladder, and a value above 320 would make it
    ''' unreachable there.
    ''' </summary>
    Public Const min_width As Integer = 300
    Public Const min_height As Integer = 390
    Public Const number_font_sizes As Integer = 8

    ''' <summary>
    ''' In VB the bound given is the upper index, so this array has nine elements, indexed 0 through
    ''' 8.
    ''' </summary>
    Public font_sizes(number_font_sizes) As Integer
    Public def_line1_font_size As Integer = 9
    Public def_line2_font_size As Integer = 12
    Public def_line3_font_size As Integer = 12
    Public def_line4_font_size As Integer = 8
    Public def_line5_font_size As Integer = 8
    Public def_line6_font_size As Integer = 9

#End Region


    ''' <summary>
    ''' Saves the geometry that the next Load reads back from FormMain. If it were not saved here, a
    ''' reopened window would return to the previously stored place and size.
    ''' </summary>
    Private Sub FormBigDisplay_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormMain.big_display_enabled = False

        FormMain.big_display_form_pos_x = Me.Location.X
        FormMain.big_display_form_pos_y = Me.Location.Y

        FormMain.big_display_form_size_x = Me.Width
        FormMain.big_display_form_size_y = Me.Height

    End Sub

    ''' <summary>
    ''' The stored geometry is applied before the fonts are set, so set_font_sizes works from the
    ''' restored width rather than the designer width. Assigning Size can also raise Resize, which
    ''' recomputes the fonts on its own.
    ''' </summary>
    Private Sub FormBigDisplay_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Me.Location = New Point(My.Forms.FormMain.big_display_form_pos_x, FormMain.big_display_form_pos_y)
        Me.Size = New System.Drawing.Size(FormMain.big_display_form_size_x, My.Forms.FormMain.big_display_form_size_y)

        FormMain.big_display_enabled = True

        ' set the font sizes
        Call set_font_sizes()

        ' set volume control value the same as main display volume
        Me.TrackBarVolume.Value = FormMain.TrackBarVolume.Value

    End Sub

    ''' <summary>
    ''' The volume track bar is kept 20 pixels narrower than the form, so it stays inside the border
    ''' as the width changes.
    ''' </summary>
    Private Sub FormBigDisplay_Resize(sender As Object, e As System.EventArgs) Handles Me.Resize

        ' set the font sizes
        Call set_font_sizes()

        Me.TrackBarVolume.Width = Me.Width - 20

    End Sub

    ''' <summary>
    ''' Maps Width to an increment in 20-pixel steps from 200, equal to (Width - 200) \ 20 and
    ''' capped at 75 from 1700 upward. For example, a width of 735 first matches "&gt;= 720", giving
    ''' 26. The cases are tested top-down and the first match wins, so the thresholds must stay in
    ''' descending order. Widths below 200 match no case, and the fonts are left as they were.
    ''' </summary>
    Private Sub set_font_sizes()
        Select Case Me.Width
            Case Is >= 1700
                Call set_fonts(75)
            Case Is >= 1680
                Call set_fonts(74)
            Case Is >= 1660
                Call set_fonts(73)
            Case Is >= 1640
                Call set_fonts(72)
            Case Is >= 1620
                Call set_fonts(71)
            Case Is >= 1600
                Call set_fonts(70)
            Case Is >= 1580
                Call set_fonts(69)
            Case Is >= 1560
                Call set_fonts(68)
            Case Is >= 1540
                Call set_fonts(67)
            Case Is >= 1520
                Call set_fonts(66)
            Case Is >= 1500
                Call set_fonts(65)
            Case Is >= 1480
                Call set_fonts(64)
            Case Is >= 1460
                Call set_fonts(63)
            Case Is >= 1440
                Call set_fonts(62)
            Case Is >= 1420
                Call set_fonts(61)
            Case Is >= 1400
                Call set_fonts(60)
            Case Is >= 1380
                Call set_fonts(59)
            Case Is >= 1360
                Call set_fonts(58)
            Case Is >= 1340
                Call set_fonts(57)
            Case Is >= 1320
                Call set_fonts(56)
            Case Is >= 1300
                Call set_fonts(55)
            Case Is >= 1280
                Call set_fonts(54)
            Case Is >= 1260
                Call set_fonts(53)
            Case Is >= 1240
                Call set_fonts(52)
            Case Is >= 1220
                Call set_fonts(51)
            Case Is >= 1200
                Call set_fonts(50)
            Case Is >= 1180
                Call set_fonts(49)
            Case Is >= 1160
                Call set_fonts(48)
            Case Is >= 1140
                Call set_fonts(47)
            Case Is >= 1120
                Call set_fonts(46)
            Case Is >= 1100
                Call set_fonts(45)
            Case Is >= 1080
                Call set_fonts(44)
            Case Is >= 1060
                Call set_fonts(43)
            Case Is >= 1040
                Call set_fonts(42)
            Case Is >= 1020
                Call set_fonts(41)
            Case Is >= 1000
                Call set_fonts(40)
            Case Is >= 980
                Call set_fonts(39)
            Case Is >= 960
                Call set_fonts(38)
            Case Is >= 940
                Call set_fonts(37)
            Case Is >= 920
                Call set_fonts(36)
            Case Is >= 900
                Call set_fonts(35)
            Case Is >= 880
                Call set_fonts(34)
            Case Is >= 860
                Call set_fonts(33)
            Case Is >= 840
                Call set_fonts(32)
            Case Is >= 820
                Call set_fonts(31)
            Case Is >= 800
                Call set_fonts(30)
            Case Is >= 780
                Call set_fonts(29)
            Case Is >= 760
                Call set_fonts(28)
            Case Is >= 740
                Call set_fonts(27)
            Case Is >= 720
                Call set_fonts(26)
            Case Is >= 700
                Call set_fonts(25)
            Case Is >= 680
                Call set_fonts(24)
            Case Is >= 660
                Call set_fonts(23)
            Case Is >= 640
                Call set_fonts(22)
            Case Is >= 620
                Call set_fonts(21)
            Case Is >= 600
                Call set_fonts(20)
            Case Is >= 580
                Call set_fonts(19)
            Case Is >= 560
                Call set_fonts(18)
            Case Is >= 540
                Call set_fonts(17)
            Case Is >= 520
                Call set_fonts(16)
            Case Is >= 500
                Call set_fonts(15)
            Case Is >= 480
                Call set_fonts(14)
            Case Is >= 460
                Call set_fonts(13)
            Case Is >= 440
                Call set_fonts(12)
            Case Is >= 420
                Call set_fonts(11)
            Case Is >= 400
                Call set_fonts(10)
            Case Is >= 380
                Call set_fonts(9)
            Case Is >= 360
                Call set_fonts(8)
            Case Is >= 340
                Call set_fonts(7)
            Case Is >= 320
                Call set_fonts(6)
            Case Is >= min_width
                Call set_fonts(5)
            Case Is >= 280
                Call set_fonts(4)
            Case Is >= 260
                Call set_fonts(3)
            Case Is >= 240
                Call set_fonts(2)
            Case Is >= 220
                Call set_fonts(1)
            Case Is >= 200
                Call set_fonts(0)
        End Select
    End Sub

    ''' <summary>
    ''' Passes each box and its base size plus incr to FormRibbonDisplay.replace_font. All six boxes
    ''' therefore grow by the same number of points, and their relative sizes are kept.
    ''' </summary>
    Private Sub set_fonts(ByVal incr As Integer)
        Call FormRibbonDisplay.replace_font(Me.RichTextBox1, def_line1_font_size + incr)
        Call FormRibbonDisplay.replace_font(Me.RichTextBox2, def_line2_font_size + incr)
        Call FormRibbonDisplay.replace_font(Me.RichTextBox3, def_line3_font_size + incr)
        Call FormRibbonDisplay.replace_font(Me.RichTextBox4, def_line4_font_size + incr)
        Call FormRibbonDisplay.replace_font(Me.RichTextBox5, def_line5_font_size + incr)
        Call FormRibbonDisplay.replace_font(Me.RichTextBox6, def_line6_font_size + incr)
    End Sub

    ''' <summary>
    ''' A zero snap size turns snapping off completely. Each edge snaps when it lies within distance
    ''' of the matching working-area edge: on the near side up to and including distance, on the far
    ''' side strictly less. For example, with the left edge of the area at 0, distance 10 and Left
    ''' at 7, Left becomes 0. The horizontal and vertical checks are independent, so a window can
    ''' snap into a corner. The left edge is tested before the right edge, and the top before the
    ''' bottom. Only the primary screen is considered.
    ''' </summary>
    Private Sub FormBigDisplay_Move(sender As Object, e As System.EventArgs) Handles Me.Move
        Dim distance As Integer = My.Forms.FormMain.form_snap_size
        Dim desktop_working_area As System.Drawing.Rectangle = Screen.PrimaryScreen.WorkingArea

        If My.Forms.FormMain.form_snap_size = 0 Then
            Exit Sub
        End If

        ' Snap To left
        If Me.Left <= desktop_working_area.Left + distance AndAlso Me.Left > desktop_working_area.Left - distance Then
            'snap to left
            Me.Left = desktop_working_area.Left
        ElseIf Me.Right >= desktop_working_area.Right - distance AndAlso Me.Right < desktop_working_area.Right + distance Then
            'snap to right
            Me.Left = desktop_working_area.Right - Me.Width
        End If

        ' Snap to top/Bottom
        If Me.Top <= desktop_working_area.Top + distance AndAlso Me.Top > desktop_working_area.Top - distance Then
            'snap to Top
            Me.Top = desktop_working_area.Top

        ElseIf Me.Bottom >= desktop_working_area.Bottom - distance AndAlso Me.Bottom < desktop_working_area.Bottom + distance Then
            'snap to Bottom
            Me.Top = desktop_working_area.Bottom - Me.Height

        End If

    End Sub

    ' used in maximum minimise commands
    Private Sub ProgressBar1_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles ProgressBar1.MouseClick
        ' ♛♛♛ click main form control directly
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' A left click on the progress bar acts exactly like pressing the main form's Hold
            ' button.
            FormMain.ButtonHold.PerformClick()
        End If

        ' A right click restores the main form if it is minimized. Otherwise it minimizes the
        ' form, and a maximized main form is minimized as well.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If FormMain.WindowState = FormWindowState.Minimized Then
                FormMain.WindowState = FormWindowState.Normal
            Else
                FormMain.WindowState = FormWindowState.Minimized
            End If
        End If


    End Sub

    ''' <summary>
    ''' A click in any of the six text boxes does the same as a left click on the progress bar.
    ''' </summary>
    Private Sub RichTextBox1_Click(sender As Object, e As EventArgs) Handles RichTextBox1.Click
        ' ♛♛♛ click main form control directly
        FormMain.ButtonHold.PerformClick()
    End Sub

    Private Sub RichTextBox2_Click(sender As Object, e As EventArgs) Handles RichTextBox2.Click
        ' ♛♛♛ click main form control directly
        FormMain.ButtonHold.PerformClick()

    End Sub

    Private Sub RichTextBox3_Click(sender As Object, e As EventArgs) Handles RichTextBox3.Click
        ' ♛♛♛ click main form control directly
        FormMain.ButtonHold.PerformClick()

    End Sub

    Private Sub RichTextBox4_Click(sender As Object, e As EventArgs) Handles RichTextBox4.Click
        ' ♛♛♛ click main form control directly
        FormMain.ButtonHold.PerformClick()

    End Sub

    Private Sub RichTextBox5_Click(sender As Object, e As EventArgs) Handles RichTextBox5.Click
        ' ♛♛♛ click main form control directly
        FormMain.ButtonHold.PerformClick()

    End Sub

    Private Sub RichTextBox6_Click(sender As Object, e As EventArgs) Handles RichTextBox6.Click
        ' ♛♛♛ click main form control directly
        FormMain.ButtonHold.PerformClick()

    End Sub

    ''' <summary>
    ''' Copies this track bar's value to the main volume control. Load copies the value the other
    ''' way. Only user scrolling is forwarded, so a value set from code here does not reach
    ''' FormMain.
    ''' </summary>
    Private Sub TrackBarVolume_Scroll(sender As Object, e As EventArgs) Handles TrackBarVolume.Scroll
        ' ♛♛♛ click main form control directly
        FormMain.TrackBarVolume.Value = TrackBarVolume.Value

    End Sub

    ''' <summary>
    ''' A right click on the volume bar presses the main form's Mute button instead of changing the
    ''' volume.
    ''' </summary>
    Private Sub TrackBarVolume_MouseClick(sender As Object, e As MouseEventArgs) Handles TrackBarVolume.MouseClick
        ' ♛♛♛ click main form control directly
        If e.Button = Windows.Forms.MouseButtons.Right Then
            FormMain.ButtonMute.PerformClick()
        End If

    End Sub
End Class
