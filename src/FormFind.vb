''' <summary>
''' Search dialog for the channel grid on FormScanChannels. Either text box having text enables Find
''' and Find All. Both buttons set FormScanChannels.find_all and call its Find_Data, which works
''' from search position fields kept on that form. While this dialog is open, the scan form's own
''' Find button is disabled. Closing the dialog clears those fields, re-enables that button and
''' resets the back colour of columns 3 and 4 to white in every scan channel row.
''' </summary>
Public Class FormFind
    Private Sub FormFind_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim ind As Integer
        Dim colour As Integer

        'reset form data
        TextBoxFindText.Text = ""
        ' Zeroing the start row, column and last row makes the next search begin again from the
        ' top of the grid.
        FormScanChannels.find_start_row = 0
        FormScanChannels.find_start_col = 0
        FormScanChannels.find_row_last = 0
        FormScanChannels.find_all = False

        FormScanChannels.ButtonFind.Enabled = True

        'reset channel colour
        For ind = 0 To FormMain.number_scan_channels - 1
            ' Only columns 3 and 4 are reset, for rows 0 to number_scan_channels - 1.
            For colour = 3 To 4
                FormScanChannels.DataGridViewBank1(colour, ind).Style.BackColor = Color.White
            Next
        Next
    End Sub

    Private Sub FormFind_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Location = New Point(0, 0)

        'this should ensure button has correct state on form load as
        'control only softvalidate on change
        FormScanChannels.ButtonFind.Enabled = False
        ButtonFind.Enabled = False
        ButtonFindAll.Enabled = False
    End Sub

    Private Sub ButtonFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFind.Click
        FormScanChannels.find_all = False       'set to find next identical row
        FormScanChannels.Find_Data()
    End Sub

    Private Sub ButtonFindAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonFindAll.Click
        FormScanChannels.find_all = True        'set to find all identical row
        FormScanChannels.Find_Data()
    End Sub

    Private Sub textbox_findtext_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFindText.TextChanged
        If TextBoxFindText.Text = "" And TextBoxFindFreq.Text = "" Then
            ButtonFind.Enabled = False
            ButtonFindAll.Enabled = False
        Else
            ButtonFind.Enabled = True
            ButtonFindAll.Enabled = True
        End If
    End Sub

    Private Sub textbox_findfreq_changed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxFindFreq.TextChanged
        Dim fin As Integer = 0           'limit of loop

        fin = Len(TextBoxFindFreq.Text)
        If fin > 0 Then
            ' Only the last character is checked, because each keystroke is handled as it arrives.
            ' An invalid one is cut off, so "121a" becomes "121". Setting Text raises this handler
            ' again, and that call checks the new last character.
            If InStr(FormMain.valid_freq_digits, Mid(TextBoxFindFreq.Text, fin, 1)) = 0 Then      'check for invalid keys
                If fin = 1 Then
                    TextBoxFindFreq.Text = ""
                Else
                    TextBoxFindFreq.Text = Mid(TextBoxFindFreq.Text, 1, fin - 1)
                End If
            End If
        End If

        ' Either box being non-empty enables searching, matching the rule in the find text
        ' handler.
        If TextBoxFindFreq.Text = "" And TextBoxFindText.Text = "" Then
            ButtonFind.Enabled = False
            ButtonFindAll.Enabled = False
        Else
            ButtonFind.Enabled = True
            ButtonFindAll.Enabled = True
        End If
    End Sub

End Class
