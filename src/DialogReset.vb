''' <summary>
''' Dialog Reset Whole Scanner. Show a confirmation warning before the user is allowed to reset the scanner
''' </summary>
Public Class DialogReset

    'OK Button Click. Sets reset_scanner_flag to True so the main form knows that the user confirmed the reset.
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        'Return OK to indicate that the OK command button was clicked by the user
        Me.DialogResult = Windows.Forms.DialogResult.OK

        ' The main form reads reset_scanner_flag once the dialog returns; closing by the title bar
        ' runs neither handler and leaves the flag unchanged.
        FormMain.reset_scanner_flag = True
        Me.Close()

    End Sub

    'Cancel Button Click. Sets reset_scanner_flag to False so the main form knows that the user cancelled.
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        'Set the form to Cancelled and unload the form
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        ' Escape runs this handler through CancelButton, while Enter maps to OK_Button on this
        ' form, unlike DialogPwrOff.
        FormMain.reset_scanner_flag = False
        Me.Close()

    End Sub

    'Dialog Load. fill in the dialog
    Private Sub DialogReset_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim resetwarning As String = ""

        resetwarning += "WARNING!- Are you sure you want to reset the scanner?" & ControlChars.CrLf
        resetwarning += "Resetting the scanner clears all data and settings you have entered!  "
        resetwarning += "Scanner is reset to factory original settings!" & ControlChars.CrLf + ControlChars.CrLf
        resetwarning += "ONLY SELECT OK IF YOU WISH TO RESET THE SCANNER!"

        'Place text in the Dialog TextBox
        TextBoxReset.Text = resetwarning

        'Bring the cancel button to the front so accessible
        Cancel_Button.BringToFront()

    End Sub

End Class
