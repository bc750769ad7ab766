''' <summary>
''' Asks the user to confirm deleting the selected global lockout frequencies. The answer goes back
''' through the shared FormMain.lof_delete_flag, which Load resets to False. Only the OK handler
''' sets the flag to True, so every other way of closing leaves the delete turned down.
''' </summary>
Public Class DialogDeleteLOF

    ''' <summary>
    ''' Sets lof_delete_flag on FormMain; only OK unlocks the selected frequencies.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        FormMain.lof_delete_flag = True
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        FormMain.lof_delete_flag = False
        Me.Close()
    End Sub

    Private Sub DialogDeleteLOF_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Closing with the title bar counts as Cancel.
        FormMain.lof_delete_flag = False
        Me.TextBoxDelete.Text = "WARNING! - Are you sure you want to delete the selected global lockout frequencies?" & vbNewLine & vbNewLine & "ONLY SELECT OK IF YOU WISH TO DELETE THEM!"
        ' Starting focus on Cancel keeps OK from being the focused choice.
        Me.Cancel_Button.Select()
    End Sub

End Class
