''' <summary>
''' Confirms deletion of the run log. OK sets the shared FormMain.runlog_delete_flag to True and
''' closes with DialogResult.OK. Cancel closes with DialogResult.Cancel and leaves the flag alone,
''' which this form never resets. Cancel takes focus on load, so pressing Enter straight away
''' declines.
''' </summary>
Public Class DialogRunlogDelete
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK

        ' Set runlog delete flag to TRUE
        FormMain.runlog_delete_flag = True
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DialogRunlogDelete_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cancel_Button.Select()
    End Sub
End Class
