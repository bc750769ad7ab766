''' <summary>
''' Warns that a frequency is already stored in a channel and returns the user's choice in
''' FormMain.DuplicateStoreOK. Load builds the message from the four DuplicateStore fields on
''' FormMain, so they must hold the existing entry when the dialog opens. The FormClosing handler,
''' not Load, clears the flag for any close other than OK.
''' </summary>
Public Class DialogDuplicateStore

    ''' <summary>
    ''' OK keeps DuplicateStoreOK True and the store goes ahead; Cancel sets it False.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        FormMain.DuplicateStoreOK = True
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        FormMain.DuplicateStoreOK = False
        Me.Close()
    End Sub

    Private Sub DialogDuplicateStore_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        ' This runs on every close. A title-bar close leaves DialogResult as Cancel, so the flag
        ' becomes False, while an OK close keeps the True set by the button.
        If Me.DialogResult <> System.Windows.Forms.DialogResult.OK Then FormMain.DuplicateStoreOK = False
    End Sub

    Private Sub DialogDuplicateStore_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For example, 146.52 FM in channel 12 named Repeater reads "The frequency 146.52 FM is
        ' already stored in channel 12 (Repeater)."
        Me.TextBoxDuplicate.Text = "The frequency " & FormMain.DuplicateStoreFreq & " " & FormMain.DuplicateStoreMod & " is already stored in channel " & FormMain.DuplicateStoreChan & " (" & FormMain.DuplicateStoreName & ")." & vbNewLine & vbNewLine & "Select OK to store it again or Cancel to leave it."
        Me.Cancel_Button.Select()
    End Sub

End Class
