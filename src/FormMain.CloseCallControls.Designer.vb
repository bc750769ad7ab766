Partial Class FormMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents CheckBoxSB3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSB2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxSB1 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBoxSearchBanks As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxCSB6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCSB10 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCSB9 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCSB8 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCSB7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCSB5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCSB4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCSB3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCSB2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCSB1 As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonEditCustomScan As System.Windows.Forms.Button
    Friend WithEvents ButtonEditScan As System.Windows.Forms.Button
    Friend WithEvents ButtonReadScanner As System.Windows.Forms.Button
    Friend WithEvents GroupBoxCloseCall As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCCAlert As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCCBands As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxCCMode As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonCCModeOnly As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCCModeDND As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCCModePRI As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonCCModeOff As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxCCLockout As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBoxCCLockout As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCCAlertLight As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCCAlertBeep As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCCBand800 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCCBandUHF As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCCBandVHFHi2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCCBandVHFHi1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCCBandAir As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBoxCCBandVHFLow As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonGlobalLockouts As System.Windows.Forms.Button
    Friend WithEvents GroupBoxGlobalLockouts As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxSearchCloseCall As System.Windows.Forms.GroupBox
    Friend WithEvents LabelSCCDelay As System.Windows.Forms.Label
    Friend WithEvents ComboBoxSCCDelay As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBoxCTCSSDCS As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonScanBanks As System.Windows.Forms.Button
    Friend WithEvents ButtonScanCustom As System.Windows.Forms.Button
    Friend WithEvents ButtonScanServices As System.Windows.Forms.Button
    Friend WithEvents ButtonHold As System.Windows.Forms.Button
    Friend WithEvents GroupBoxScanControls As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBoxPowerResetRead As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonPowerOff As System.Windows.Forms.Button
    Friend WithEvents TextBoxDispLine1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxDispLine2 As System.Windows.Forms.TextBox

End Class
