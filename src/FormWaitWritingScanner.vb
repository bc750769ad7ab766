''' <summary>
''' Keeps FormMain showing a wait cursor while this form is open: loading sets it, and the Closing
''' event restores the default.
''' </summary>
Public Class FormWaitWritingScanner
    Private Sub FormWaitWritingScanner_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FormMain.Cursor = Cursors.WaitCursor
    End Sub

    Private Sub FormWaitWritingScanner_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        FormMain.Cursor = Cursors.Default
    End Sub
End Class
