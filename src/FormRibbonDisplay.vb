Public Class FormRibbonDisplay

    Public Const min_width = 840
    Public Const min_height = 60
    Public Const number_font_sizes = 8
    ''' <summary>
    ''' The upper bound is 8, so the array holds nine entries.
    ''' </summary>
    Public font_sizes(number_font_sizes) As Integer

    Public def_line1_font_size As Integer = 6
    Public def_line2_font_size As Integer = 8
    Public def_line3_font_size As Integer = 8
    Public def_line4_font_size As Integer = 6
    Public def_line5_font_size As Integer = 8
    Public def_line6_font_size As Integer = 8


    '## When form gets closed ##
    '===========================
    Private Sub FormRibbonDisplay_FormClosing(ByVal sender As System.Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        'Set flag so that main form knows display has been hidden
        FormMain.ribbon_display_enabled = False
        '*save the screen position of our ribbon display*
        FormMain.ribbon_display_form_pos_x = Me.Location.X
        ' These are read back in Load to restore the strip next time it opens.
        FormMain.ribbon_display_form_pos_y = Me.Location.Y
        FormMain.ribbon_display_form_size_x = Me.Width
        FormMain.ribbon_display_form_size_y = Me.Height
    End Sub

    '## When form gets loaded ##
    '===========================
    Private Sub FormRibbonDisplay_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        'set the screen position of our ribbon display*
        Me.Location = New System.Drawing.Point(FormMain.ribbon_display_form_pos_x, FormMain.ribbon_display_form_pos_y)
        Me.Size = New System.Drawing.Size(FormMain.ribbon_display_form_size_x, FormMain.ribbon_display_form_size_y)
        'Set flag so that main form knows display has been created
        FormMain.ribbon_display_enabled = True

        ' Sets the fonts even when the saved size matches the current one and raises no Resize.
        Call set_display_width()

        ' The value must lie within this bar's 0 to 15 range, or the assignment throws.
        Me.TrackBarVolume.Value = FormMain.TrackBarVolume.Value

    End Sub

    Private Sub FormRibbonDisplay_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Call set_display_width()
        ' At the 845 minimum form width this gives 100, the volume bar's designer width.
        Me.TrackBarVolume.Width = Me.Width - 745
    End Sub

    Private Sub set_display_width()
        Dim form_width As Integer
        ' set the font size based on the current form width

        form_width = Me.Width

        If form_width >= 1700 Then
            Call set_font_size(9)
        ElseIf form_width >= 1600 Then
            Call set_font_size(8)
        ElseIf form_width >= 1500 Then
            Call set_font_size(7)
        ElseIf form_width >= 1400 Then
            Call set_font_size(6)
        ElseIf form_width >= 1300 Then
            Call set_font_size(5)
        ElseIf form_width >= 1200 Then
            Call set_font_size(4)
        ElseIf form_width >= 1100 Then
            Call set_font_size(3)
        ElseIf form_width >= 1000 Then
            Call set_font_size(2)
        ElseIf form_width >= 900 Then
            Call set_font_size(1)
        Else
            Call set_font_size(0)
        End If
    End Sub

    Private Sub set_font_size(font_increase As Integer)
        ' Sizes start from the def_line fields, not the current font, so repeated calls never add
        ' up. Every line is made bold.
        Call replace_font(Me.RichTextBox1, def_line1_font_size + font_increase)
        Call replace_font(Me.RichTextBox2, def_line2_font_size + font_increase)
        Call replace_font(Me.RichTextBox3, def_line3_font_size + font_increase)
        Call replace_font(Me.RichTextBox4, def_line4_font_size + font_increase)
        Call replace_font(Me.RichTextBox5, def_line5_font_size + font_increase)
        Call replace_font(Me.RichTextBox6, def_line6_font_size + font_increase)
    End Sub

    Friend Shared Sub replace_font(box As RichTextBox, size As Integer)
        Dim old_font As Font = box.Font
        box.Font = New Font(old_font.Name, size, FontStyle.Bold)
        ' Keep an inherited parent font alive; only the box's own font is released.
        If box.Parent IsNot Nothing AndAlso old_font IsNot box.Parent.Font Then old_font.Dispose()
    End Sub

    '## snap the from to the edge of the screen if it moves close to an edge ##
    '==========================================================================
    Private Sub form_ribbon_display_Move(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Move
        Dim snap_size As Integer = FormMain.form_snap_size
        ' Only the primary screen's work area is used, so on other monitors it is still the
        ' primary screen's edges that snap.
        Dim screen_area As Rectangle = Screen.PrimaryScreen.WorkingArea

        ' A snap size of zero turns snapping off.
        If FormMain.form_snap_size = 0 Then
            Exit Sub
        End If


        'Check if form is close to left side and move it to the edge if so
        If (Me.Left <= screen_area.Left + snap_size And Me.Left > screen_area.Left - snap_size) Then
            Me.Left = screen_area.Left
        'Check if form is close to right side and move it to the edge if so
        ElseIf (Me.Right >= screen_area.Right - snap_size And Me.Right < screen_area.Right + snap_size) Then
            Me.Left = screen_area.Right - Me.Width
        End If

        'Check if form is close to top and move it to the edge if so
        If (Me.Top <= screen_area.Top + snap_size And Me.Top > screen_area.Top - snap_size) Then
            Me.Top = screen_area.Top
        'Check if form is close to bottom and move it to the edge if so
        ElseIf (Me.Bottom >= screen_area.Bottom - snap_size And Me.Bottom < screen_area.Bottom + snap_size) Then
            Me.Top = screen_area.Bottom - Me.Height
        End If
    End Sub

    '## form mouse event handlers ##
    '===============================
    Private Sub ProgressBar1_MouseClick(ByVal sender As System.Object, ByVal e As MouseEventArgs) Handles ProgressBar1.MouseClick
        ' A left click holds, and a right click minimises or restores the main window.
        If e.Button = MouseButtons.Left Then FormMain.ButtonHold.PerformClick()
        If e.Button = MouseButtons.Right Then
            If FormMain.WindowState = FormWindowState.Minimized Then
                FormMain.WindowState = FormWindowState.Normal
            Else
                FormMain.WindowState = FormWindowState.Minimized
            End If
        End If
    End Sub


    Private Sub RichTextBox1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox1.Click
        FormMain.ButtonHold.PerformClick()
    End Sub

    Private Sub RichTextBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox2.Click
        FormMain.ButtonHold.PerformClick()
    End Sub
    Private Sub RichTextBox3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox3.Click
        FormMain.ButtonHold.PerformClick()
    End Sub

    Private Sub RichTextBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox4.Click
        FormMain.ButtonHold.PerformClick()
    End Sub

    Private Sub RichTextBox5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox5.Click
        FormMain.ButtonHold.PerformClick()
    End Sub

    Private Sub RichTextBox6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles RichTextBox6.Click
        FormMain.ButtonHold.PerformClick()
    End Sub

    '## Volume trackbar ##
    '=====================
    Private Sub TrackBarVolume_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles TrackBarVolume.Scroll
        ' Scroll fires only on user moves, so the copy made at load does not echo back here.
        FormMain.TrackBarVolume.Value = Me.TrackBarVolume.Value
    End Sub
    Private Sub TrackBarVolume_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles TrackBarVolume.MouseClick
        ' Only the right button mutes. Left clicks just move the bar.
        If e.Button = MouseButtons.Right Then FormMain.ButtonMute.PerformClick()
    End Sub
    Private Sub RibbonDisplay_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Me.TrackBarVolume.Width = Me.Width - 745
    End Sub

End Class
