''' <summary>
''' Registration reminder dialog that pauses scanner status updates on FormMain while it is open and
''' restores them when it closes. The dialogregopen flag and FormMain.scanner_status_allowed are set
''' on load and reset on closing. The message states a time limit derived from
''' FormMain.TimerRegistration. OK leaves FormMain.registration_prompt True. The do-not-prompt
''' button sets it False so the main form can skip later reminders.
''' </summary>
Public Class DialogRegistration

    ''' <summary>
    ''' Tracks whether this dialog is showing; Load sets it and FormClosing clears it.
    ''' </summary>
    Public dialogregopen As Boolean = False


    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        FormMain.registration_prompt = True
        Me.Close()

    End Sub
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        FormMain.registration_prompt = True
        Me.Close()

    End Sub

    ''' <summary>
    ''' FormClosing fires on every close path, including OK and ButtonDND, so scanner status updates
    ''' are re-enabled however the dialog is dismissed.
    ''' </summary>
    Private Sub DialogRegistration_Formclosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        dialogregopen = False

        FormMain.scanner_status_allowed = True

    End Sub

    Private Sub DialogRegistration_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        dialogregopen = True
        FormMain.scanner_status_allowed = False

        Me.Focus()

        ' Interval is in milliseconds, so dividing by 1000 and by 60 gives minutes, for example
        ' 900000 gives 15. The / operator yields a Double, so 90000 would show as 1.5.
        TextBoxRegInfo.Text = "The Scanner Virtual Console is only available for a " & (FormMain.TimerRegistration.Interval / 1000 / 60) & " minute period after each program start. " & ControlChars.CrLf & ControlChars.CrLf & _
            "You can start and stop the program as many times as you wish but if you want no time restriction on the Scanner Virtual Console then you can Register the program for FREE by pressing the [Register Now] Button below.  You will be supplied with a Username and KEY that will remove the time restriction." & ControlChars.CrLf & ControlChars.CrLf & _
            "I hope that will consider registering the program as this is really the only way I can judge how many people are actually using the program and thus if I may be wasting wasting my time and effort in providing any new functions or support.  Any new functions or support that I may provide will be focussed on Registered Users of the program." & ControlChars.CrLf & ControlChars.CrLf & _
            "The lack of Registation will not affect your ability to Load, Save or Edit scanner settings." & ControlChars.CrLf & ControlChars.CrLf & _
            "If you click the [Do Not Prompt Again] button then you will not be bothered again but your Scanner Virtual Console will only be operative for the limited time period stated." & ControlChars.CrLf & ControlChars.CrLf & _
            "If you decide not to register I still hope that you still enjoy the program and it enhances your scanner ownership."

    End Sub


    ''' <summary>
    ''' Only this button clears registration_prompt, which tells FormMain to stop showing this
    ''' reminder.
    ''' </summary>
    Private Sub ButtonDND_Click(sender As Object, e As EventArgs) Handles ButtonDND.Click
        FormMain.registration_prompt = False
        Me.Close()
    End Sub

    Private Sub ButtonRegister_Click(sender As Object, e As EventArgs) Handles ButtonRegister.Click
        Process.Start("http://www.scannerconsole.example/scan125/register")
    End Sub


End Class
