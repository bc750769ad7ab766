''' <summary>
''' Asks the user to confirm clearing the Notepad. The answer goes back through the shared
''' FormMain.notebook_clear_ok flag, which Load resets to False. Only the OK handler sets it to
''' True, so the caller clears the Notepad only after an explicit OK.
''' </summary>
Public Class DialogNotebookClear

    ''' <summary>
    ''' Sets notebook_clear_ok on FormMain; only OK clears the notepad.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        FormMain.notebook_clear_ok = True
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        FormMain.notebook_clear_ok = False
        Me.Close()
    End Sub

    Private Sub DialogNotebookClear_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Closing with the title bar counts as Cancel.
        FormMain.notebook_clear_ok = False
        Me.TextBoxClear.Text = "WARNING! - Are you sure you want to clear the Notepad?" & vbNewLine & vbNewLine & "ONLY SELECT OK IF YOU WISH TO CLEAR THE NOTEPAD!"
        ' Focus starts on Cancel, so OK is never the button that already has focus.
        Me.Cancel_Button.Select()
    End Sub

End Class
