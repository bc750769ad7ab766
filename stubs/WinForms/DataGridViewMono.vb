' Stand-in for two behaviours of Windows Forms' DataGridView that are seen to fail under Mono; it
' is compiled into the program only when not building on Windows.
' - Mono never raises RowHeaderMouseClick: a click on a row header only selects the row. The grids
'   that pick a row by its header hand such a click on to their RowHeaderMouseClick handler.
' - Mono creates a form's BindingContext on its first use. When that first use is a combo box cell
'   starting its edit, the new context ends the edit at once and the cell takes an empty value. The
'   scan channels and band settings grids make the context when their form loads.
Partial Public Class FormScanChannels

    Private Sub DataGridViewBank1_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridViewBank1.MouseClick
        Dim hit As DataGridView.HitTestInfo = DataGridViewBank1.HitTest(e.X, e.Y)
        If hit.Type = DataGridViewHitTestType.RowHeader Then DataGridViewBank1_RowHeaderMouseClick(sender, New DataGridViewCellMouseEventArgs(-1, hit.RowIndex, e.X, e.Y, e))
    End Sub

    Private Sub FormScanChannels_BindingContext(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim context As BindingContext = DataGridViewBank1.BindingContext
    End Sub

End Class

Partial Public Class FormCloseCallBank

    Private Sub DataGridViewCCBank_MouseClick(sender As Object, e As MouseEventArgs) Handles DataGridViewCCBank.MouseClick
        Dim hit As DataGridView.HitTestInfo = DataGridViewCCBank.HitTest(e.X, e.Y)
        If hit.Type = DataGridViewHitTestType.RowHeader Then DataGridViewCCBank_RowHeaderMouseClick(sender, New DataGridViewCellMouseEventArgs(-1, hit.RowIndex, e.X, e.Y, e))
    End Sub

End Class

Partial Public Class FormBandSettings

    Private Sub FormBandSettings_BindingContext(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim context As BindingContext = DataGridViewBands.BindingContext
    End Sub

End Class
