''' <summary>
''' Shows, on load, the frequency (FormMain.store_frequency formatted by FreqMHz) and modulation
''' waiting to be stored, with instructions for storing them.
''' </summary>
Public Class FormStoreInformation


    Private Sub storeinformation(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Label1.Text = "Frequency and Modulation to be stored are:"
        Label2.Text = "Frequency : = " & FormMain.FreqMHz(FormMain.store_frequency) & " MHz"
        Label3.Text = "Modulation: = " & FormMain.store_modulation
        Label4.Text = "Select Channel Row and click the STORE button"
    End Sub

End Class
