''' <summary>
''' Takes a typed frequency, checks that it holds only digits and dots, converts it with FormMain's
''' FreqRaw and FreqMHz helpers, and tunes to it through FormMain.QuickSearchHold unless
''' FormMain.Check_out_of_band rejects it. On load it puts FormMain into hold, and it keeps its
''' window position in FormMain fields so the next opening reappears in the same place. Enter in the
''' text box runs the same path as the button.
''' </summary>
Public Class FormDirectFreqInput
    Private Sub FormDirectFreqInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Location = New Point(FormMain.direct_freq_input_form_pos_x, FormMain.direct_freq_input_form_pos_y)

        ' The hold button toggles, so it is clicked only when hold is off; clicking it while hold
        ' is on would release hold.
        If Not FormMain.hold_active Then
            FormMain.ButtonHold.PerformClick()
        End If

        TextBoxFreqInput.Text = ""
        TextBoxFreqInput.Focus()
    End Sub

    Private Sub FormDirectFreqInput_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        FormMain.direct_freq_input_form_pos_x = Me.Location.X
        FormMain.direct_freq_input_form_pos_y = Me.Location.Y
    End Sub

    Private Sub TextBoxFreqInput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFreqInput.TextChanged

    End Sub

    Private Sub TextBoxFreqInput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFreqInput.Click

    End Sub

    Private Sub ButtonFreqEnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFreqEnter.Click
        Dim ind As Integer
        Dim limit As Integer
        Dim frequency As String = ""
        Dim freq_raw As String = ""
        Dim freq_data As String = ""
        Dim freq_raw_int As Integer = 0

        frequency = TextBoxFreqInput.Text
        limit = Len(frequency)
        For ind = 1 To limit
            ' Mid is 1-based and each character is checked against the allowed set, so "145,5"
            ' fails at the comma: a sound plays, the error form reports it, the box is cleared and
            ' nothing is tuned.
            If InStr(".0123456789", Mid(frequency, ind, 1)) = 0 Then
                System.Media.SystemSounds.Hand.Play()
                FormData_Error.invalid_digits(frequency)
                TextBoxFreqInput.Text = ""
                Exit Sub
            End If
        Next

        freq_raw = FormMain.FreqRaw(frequency)
        freq_data = FormMain.FreqMHz(freq_raw)

        ' The band check works on this integer form of the raw value, not on the MHz text.
        freq_raw_int = CInt(freq_raw)

        TextBoxFreqInput.Text = freq_data

        If FormMain.Check_out_of_band(freq_raw_int) = True Then
            TextBoxFreqInput.Text = ""
        Else
            If FormMain.auto_air_band_correction = True Then
                ' The raw value is rebuilt from the corrected MHz text, so the corrected frequency
                ' is tuned rather than the typed one.
                freq_data = FormMain.AirChanConvert(freq_data)
                freq_raw = FormMain.FreqRaw(freq_data)
            End If

            FormMain.QuickSearchHold(freq_raw, "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", "-", "-")          'tune to new frequency
            TextBoxFreqInput.Text = ""
        End If
    End Sub

    Private Sub TextBoxFreqInput_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFreqInput.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Suppressing the key press stops Enter from also reaching the text box, and
            ' PerformClick reuses the button's validation and tuning.
            e.SuppressKeyPress = True
            ButtonFreqEnter.PerformClick()
        End If

    End Sub
End Class
