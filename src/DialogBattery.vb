''' <summary>
''' Shows the battery state held in FormMain's shared fields: on load it labels the low, mid and
''' high voltage thresholds, shows the current voltage and charge status, and scales a progress bar
''' to the low–high range. FormMain.bat_meter_open is True while this dialog is loaded and set False
''' as it closes.
''' </summary>
Public Class DialogBattery

    ' Handles OK_Button.Click
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ' Battery Meter is Going to close - so process now
    Private Sub DialogBattery_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        FormMain.bat_meter_open = False

    End Sub

    Private Sub DialogBattery_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim Temp_String As String

        FormMain.bat_meter_open = True

        ' Set LowBatV 
        Temp_String = FormMain.battery_charged_low_voltage
        ' A one-character value such as "3" becomes "3.0", so whole-volt thresholds show one
        ' decimal place.
        If Len(Temp_String) = 1 Then Temp_String = Temp_String & ".0"
        LabelLowBatV.Text = Temp_String & "V"

        ' Set MidV
        Temp_String = FormMain.battery_charged_mid_voltage
        If Len(Temp_String) = 1 Then Temp_String = Temp_String & ".0"
        LabelMidBatV.Text = Temp_String & "V"

        ' Set HighBatV
        Temp_String = FormMain.battery_charged_high_voltage
        If Len(Temp_String) = 1 Then Temp_String = Temp_String & ".0"
        LabelHighBatV.Text = Temp_String & "V"

        ' Re-Calibrate Battery Meter 100 inner  
        ProgressBarBattery.Minimum = FormMain.battery_charged_low_voltage * 100
        ' Voltages are multiplied by 100 so the integer bar keeps two decimal places; a 3.0 to 4.2
        ' range becomes 300 to 420.
        ProgressBarBattery.Maximum = FormMain.battery_charged_high_voltage * 100

        ' Display Charge Status
        If FormMain.battery_voltage >= FormMain.battery_charged_voltage Then
            LabelCharged.Text = "| Fully Charged"
        Else
            LabelCharged.Text = "|"
        End If

        ' Display BatV
        TextBoxBatV.Text = (Mid(FormMain.battery_voltage, 1, 4)) & "V"

        ' Calculate Meter Bar Value if BatV is within the low / high range
        If FormMain.battery_voltage >= FormMain.battery_charged_low_voltage And FormMain.battery_voltage <= FormMain.battery_charged_high_voltage Then

            ' set value
            ProgressBarBattery.Value = FormMain.battery_voltage * 100

            ' set colour
            If ProgressBarBattery.Value >= 190 Then ProgressBarBattery.ForeColor = Color.Red
            If ProgressBarBattery.Value >= 230 Then ProgressBarBattery.ForeColor = Color.Orange
            If ProgressBarBattery.Value >= 270 Then ProgressBarBattery.ForeColor = Color.Green

        End If

        ' Limit 
        If FormMain.battery_voltage > FormMain.battery_charged_high_voltage Then ProgressBarBattery.Value = FormMain.battery_charged_high_voltage * 100

    End Sub
End Class
