''' <summary>
''' Asks whether to permanently delete old WAV files. The caller must assign the public directory
''' field before showing the form, because the Load handler builds the warning text from it and from
''' FormMain.auto_wav_delete_days. Load also resets the shared FormMain.wav_delete_cancel_all to
''' False. OK and Cancel close with the matching DialogResult. Cancel All sets that flag to True and
''' then clicks the form's assigned CancelButton, so the caller should check both the result and the
''' flag.
''' </summary>
Public Class DialogWAVFilesDelete

    Public directory As String

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub DialogWAVFilesDelete_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim msg_str As String = ""

        ' Set Cancel ALL flag to FALSE
        FormMain.wav_delete_cancel_all = False

        msg_str = "WAV Directory " + directory + " has old files!" & vbNewLine & vbNewLine

        msg_str = msg_str & "There are one or more WAV files over " + CStr(FormMain.auto_wav_delete_days) + " days old!" & vbNewLine

        msg_str = msg_str & vbNewLine
        msg_str = msg_str & "ONLY SELECT OK IF YOU WISH TO DELETE THESE OLD WAV FILES!" & vbNewLine

        msg_str = msg_str & vbNewLine
        msg_str = msg_str & "They WILL NOT be sent to the Recycle Bin!"

        TextBoxDelete.Text = msg_str

        Me.OK_Button.BringToFront()
    End Sub

    Private Sub ButtonCancelAll_Click(sender As Object, e As EventArgs) Handles ButtonCancelAll.Click

        ' Set Cancel ALL flag to TRUE
        FormMain.wav_delete_cancel_all = True

        ' Tell button to cancel all!
        Me.CancelButton.PerformClick()
    End Sub

End Class
