Public Class FormWaitReadingScanner

#Region "Form Load and Unload"
    ''' <summary>
    ''' The main form cursor is restored only on closing, so close this form rather than hiding it.
    ''' </summary>
    Private Sub FormWaitReadingScanner_LOAD(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        'Change to wait cursor on the main form
        FormMain.Cursor = Cursors.WaitCursor
    End Sub

    'Change back to the default cursor on the main form
    Private Sub FormWaitReadingScanner_CLOSING(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FormClosing
        FormMain.Cursor = Cursors.Default
    End Sub
#End Region

End Class
