''' <summary>
''' Asks the user to confirm deleting the selected channels and records the answer both in its own
''' DialogResult and in FormMain's delete_channel_flag before closing.
''' </summary>
Public Class DialogDeleteChannel

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        ' Setting the shared flag lets FormMain see the choice even without checking the dialog's
        ' result.
        FormMain.delete_channel_flag = True
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        FormMain.delete_channel_flag = False
        Me.Close()
    End Sub

    Private Sub DialogDeleteChannel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim display_text As String = ""

        display_text &= "WARNING!- Are you sure you want to delete selected channels?" & vbNewLine
        display_text &= vbNewLine
        display_text &= "ONLY SELECT OK IF YOU WISH TO DELETE SELECTED CHANNELS!"

        Me.TextBoxDelete.Text = display_text

        ' Puts Cancel above any overlapping control so it stays visible.
        Me.Cancel_Button.BringToFront()

    End Sub

End Class
