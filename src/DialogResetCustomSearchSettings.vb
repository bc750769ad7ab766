''' <summary>
''' Confirmation dialog for resetting custom search band settings: OK sets
''' FormCustomSearch.reset_defaults to True, Cancel sets it to False, and each closes with the
''' matching DialogResult.
''' </summary>
Public Class DialogResetCustomSearchSettings

    Private Sub CustomResetDialog_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' The title includes FormMain.model so the user sees which model's settings are reset.
        Me.Text = "Reset Custom Search " & FormMain.model & " Band Settings"
        Cancel_Button.BringToFront()

    End Sub

    Private Sub OKButton_Click(sender As Object, e As EventArgs) Handles OK_Button.Click

        DialogResult = DialogResult.OK
        FormCustomSearch.reset_defaults = True
        Close()

    End Sub

    Private Sub CancelButton_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click

        DialogResult = DialogResult.Cancel
        FormCustomSearch.reset_defaults = False
        Close()

    End Sub

End Class
