''' <summary>
''' The Power Off Scanner Window. Show a confirmation warning before the user is allowed to power the scanner off
''' </summary>
Public Class DialogPwrOff

    'OK Button Click. Sets pwroff_scanner_flag to True so the main form knows that the user confirmed the power off.
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        'Return OK to indicate that the OK command button was clicked by the user
        Me.DialogResult = Windows.Forms.DialogResult.OK

        ' The main form reads pwroff_scanner_flag once the dialog returns. Closing by the title
        ' bar runs neither handler, so the flag keeps whatever value it last had.
        FormMain.pwroff_scanner_flag = True
        Me.Close()

    End Sub

    'Cancel Button Click. Sets pwroff_scanner_flag to False so the main form knows that the user cancelled.
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click

        'Set the form to Cancelled and unload the form
        Me.DialogResult = Windows.Forms.DialogResult.Cancel

        ' Escape, and Enter unless OK has focus, both map to Cancel_Button on this form, so either
        ' key lands here and clears the flag.
        FormMain.pwroff_scanner_flag = False
        Me.Close()

    End Sub

    'Dialog Load. Fill in the dialog with the warning text
    Private Sub DialogPwrOff_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim pwroffwarning As String = ""

        pwroffwarning += "WARNING!- Are you sure you want to Power OFF the scanner?" & ControlChars.CrLf
        pwroffwarning += "Powering OFF the scanner can not be reversed via the program!"
        pwroffwarning += "Scanner will require turning ON via it's power switch!" & ControlChars.CrLf + ControlChars.CrLf
        pwroffwarning += "ONLY SELECT OK TO CONFIRM SCANNER POWER *OFF*!"

        'Place text in the Dialog TextBox
        TextBoxPwrOff.Text = pwroffwarning

        'Bring the ok button to the front so accessible
        OK_Button.BringToFront()

    End Sub


End Class
