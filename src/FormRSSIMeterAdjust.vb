''' <summary>
''' Edits the shared FormMain.rssi_base through a trackbar: loading copies the value into the
''' slider, and each scroll writes it back immediately, with no apply or cancel step.
''' </summary>
Public Class FormRSSIMeterAdjust
    Private Sub FormRSSIMeterAdjust_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TrackBarRSSI.Value = FormMain.rssi_base
    End Sub

    Private Sub TrackBarRSSI_Scroll(sender As Object, e As EventArgs) Handles TrackBarRSSI.Scroll
        FormMain.rssi_base = TrackBarRSSI.Value
    End Sub
End Class
