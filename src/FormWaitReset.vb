''' <summary>
''' Sets FormMain's cursor to the wait cursor when this form loads and restores the default cursor
''' when it closes, spanning its lifetime.
''' </summary>
Public Class FormWaitReset
    Private Sub FormWaitReset_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormMain.Cursor = Cursors.WaitCursor
    End Sub

    Private Sub FormWaitReset_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.FormClosing
        FormMain.Cursor = Cursors.Default
    End Sub
End Class
