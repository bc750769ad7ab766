Partial Class FormMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormMain))
        Me.MenuStripMain = New System.Windows.Forms.MenuStrip()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadScannerSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetColourSchemeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ButelRTSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveRSFFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadRSFFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemOptions = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CommentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DonateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Scan125HomePageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrackBarVolume = New System.Windows.Forms.TrackBar()
        Me.GroupBoxControls = New System.Windows.Forms.GroupBox()
        Me.ButtonSquelchOnOff = New System.Windows.Forms.Button()
        Me.ButtonMute = New System.Windows.Forms.Button()
        Me.GroupBoxKeyboard = New System.Windows.Forms.GroupBox()
        Me.CheckBoxKeyBeep = New System.Windows.Forms.CheckBox()
        Me.CheckBoxKeyLock = New System.Windows.Forms.CheckBox()
        Me.TextBoxBatV = New System.Windows.Forms.TextBox()
        Me.GroupBoxPowerResetRead = New System.Windows.Forms.GroupBox()
        Me.ButtonReadScanner = New System.Windows.Forms.Button()
        Me.ButtonResetScanner = New System.Windows.Forms.Button()
        Me.ButtonPowerOff = New System.Windows.Forms.Button()
        Me.TextBoxBattery = New System.Windows.Forms.TextBox()
        Me.LabelBattChargeTime = New System.Windows.Forms.Label()
        Me.TrackBarBattery = New System.Windows.Forms.TrackBar()
        Me.LabelBacklight = New System.Windows.Forms.Label()
        Me.TextBoxBacklight = New System.Windows.Forms.TextBox()
        Me.TrackBarBacklight = New System.Windows.Forms.TrackBar()
        Me.LabelContrast = New System.Windows.Forms.Label()
        Me.TextBoxContrast = New System.Windows.Forms.TextBox()
        Me.TrackBarContrast = New System.Windows.Forms.TrackBar()
        Me.TextBoxVolume = New System.Windows.Forms.TextBox()
        Me.TextBoxSquelch = New System.Windows.Forms.TextBox()
        Me.LabelSquelch = New System.Windows.Forms.Label()
        Me.LabelVolume = New System.Windows.Forms.Label()
        Me.TrackBarSquelch = New System.Windows.Forms.TrackBar()
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.TextBoxPort = New System.Windows.Forms.TextBox()
        Me.ComboBoxPortName = New System.Windows.Forms.ComboBox()
        Me.GroupBoxClock = New System.Windows.Forms.GroupBox()
        Me.LabelClockGMT = New System.Windows.Forms.Label()
        Me.LabelClockLocal = New System.Windows.Forms.Label()
        Me.TextBoxClockGMT = New System.Windows.Forms.TextBox()
        Me.TextBoxClock = New System.Windows.Forms.TextBox()
        Me.TimerClock = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxComPort = New System.Windows.Forms.GroupBox()
        Me.ButtonPortRefresh = New System.Windows.Forms.Button()
        Me.GroupBoxBandPlan = New System.Windows.Forms.GroupBox()
        Me.RadioButtonBP2 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonBP1 = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RadioButtonPriOff = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPriDND = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPriScan = New System.Windows.Forms.RadioButton()
        Me.RadioButtonPriPlus = New System.Windows.Forms.RadioButton()
        Me.GroupBoxPriorityMode = New System.Windows.Forms.GroupBox()
        Me.GroupBoxServiceBanks = New System.Windows.Forms.GroupBox()
        Me.CheckBoxSVC10 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSVC9 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSVC8 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSVC7 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSVC6 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSVC5 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSVC4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSVC3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSVC2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSVC1 = New System.Windows.Forms.CheckBox()
        Me.ButtonScanServices = New System.Windows.Forms.Button()
        Me.GroupBoxScanBanks = New System.Windows.Forms.GroupBox()
        Me.ButtonEditScan = New System.Windows.Forms.Button()
        Me.CheckBoxSB6 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSB10 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSB9 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSB8 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSB7 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSB5 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSB4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSB3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSB2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxSB1 = New System.Windows.Forms.CheckBox()
        Me.ButtonScanBanks = New System.Windows.Forms.Button()
        Me.GroupBoxSearchBanks = New System.Windows.Forms.GroupBox()
        Me.ButtonEditCustomScan = New System.Windows.Forms.Button()
        Me.CheckBoxCSB6 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCSB10 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCSB9 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCSB8 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCSB7 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCSB5 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCSB4 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCSB3 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCSB2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCSB1 = New System.Windows.Forms.CheckBox()
        Me.ButtonScanCustom = New System.Windows.Forms.Button()
        Me.CheckBoxCCLockout = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCCAlertLight = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCCAlertBeep = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCCBand800 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCCBandUHF = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCCBandVHFHi2 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCCBandVHFHi1 = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCCBandAir = New System.Windows.Forms.CheckBox()
        Me.CheckBoxCCBandVHFLow = New System.Windows.Forms.CheckBox()
        Me.RadioButtonCCModeOnly = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCCModeDND = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCCModePRI = New System.Windows.Forms.RadioButton()
        Me.RadioButtonCCModeOff = New System.Windows.Forms.RadioButton()
        Me.ButtonGlobalLockouts = New System.Windows.Forms.Button()
        Me.GroupBoxGlobalLockouts = New System.Windows.Forms.GroupBox()
        Me.GroupBoxSearchCloseCall = New System.Windows.Forms.GroupBox()
        Me.LabelSCCDelay = New System.Windows.Forms.Label()
        Me.ComboBoxSCCDelay = New System.Windows.Forms.ComboBox()
        Me.CheckBoxCTCSSDCS = New System.Windows.Forms.CheckBox()
        Me.ButtonHold = New System.Windows.Forms.Button()
        Me.GroupBoxScanControls = New System.Windows.Forms.GroupBox()
        Me.GroupBoxWeather = New System.Windows.Forms.GroupBox()
        Me.CheckBoxWeatherAlert = New System.Windows.Forms.CheckBox()
        Me.ButtonScanUp = New System.Windows.Forms.Button()
        Me.ButtonScanDown = New System.Windows.Forms.Button()
        Me.ButtonDropBank10 = New System.Windows.Forms.Button()
        Me.ButtonDropBank9 = New System.Windows.Forms.Button()
        Me.ButtonDropBank8 = New System.Windows.Forms.Button()
        Me.ButtonDropBank5 = New System.Windows.Forms.Button()
        Me.ButtonDropBank6 = New System.Windows.Forms.Button()
        Me.ButtonDropBank7 = New System.Windows.Forms.Button()
        Me.ButtonDropBank4 = New System.Windows.Forms.Button()
        Me.ButtonDropBank3 = New System.Windows.Forms.Button()
        Me.ButtonDropBank2 = New System.Windows.Forms.Button()
        Me.ButtonDropBank1 = New System.Windows.Forms.Button()
        Me.TextBoxDispLine1 = New System.Windows.Forms.TextBox()
        Me.TextBoxDispLine2 = New System.Windows.Forms.TextBox()
        Me.TextBoxDispLine3 = New System.Windows.Forms.TextBox()
        Me.TextBoxDispLine4 = New System.Windows.Forms.TextBox()
        Me.TextBoxDispLine5 = New System.Windows.Forms.TextBox()
        Me.TextBoxDispLine6 = New System.Windows.Forms.TextBox()
        Me.GroupBoxDisplay = New System.Windows.Forms.GroupBox()
        Me.ProgressBarRSSI = New System.Windows.Forms.ProgressBar()
        Me.LabelBearcat = New System.Windows.Forms.Label()
        Me.ButtonStepDown = New System.Windows.Forms.Button()
        Me.ButtonLO = New System.Windows.Forms.Button()
        Me.ButtonTLO = New System.Windows.Forms.Button()
        Me.ButtonAMFM = New System.Windows.Forms.Button()
        Me.ButtonStore = New System.Windows.Forms.Button()
        Me.ButtonStepUp = New System.Windows.Forms.Button()
        Me.TextBoxLatency = New System.Windows.Forms.TextBox()
        Me.ButtonStepEdit = New System.Windows.Forms.Button()
        Me.GroupBoxBandStepMode = New System.Windows.Forms.GroupBox()
        Me.GroupBoxNotepad = New System.Windows.Forms.GroupBox()
        Me.ButtonLogCurrent = New System.Windows.Forms.Button()
        Me.ButtonNotepadViewEdit = New System.Windows.Forms.Button()
        Me.ButtonPlaySaved = New System.Windows.Forms.Button()
        Me.CheckBoxAutoRecord = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAutoSplit = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAutoPause = New System.Windows.Forms.CheckBox()
        Me.LabelAudioFile = New System.Windows.Forms.Label()
        Me.LabelAudioStatus = New System.Windows.Forms.Label()
        Me.ButtonPause = New System.Windows.Forms.Button()
        Me.ButtonPlay = New System.Windows.Forms.Button()
        Me.ButtonStop = New System.Windows.Forms.Button()
        Me.ButtonRecord = New System.Windows.Forms.Button()
        Me.TextBoxStatusTick = New System.Windows.Forms.TextBox()
        Me.ButtonCCBank = New System.Windows.Forms.Button()
        Me.GroupBoxCloseCall = New System.Windows.Forms.GroupBox()
        Me.GroupBoxCCBank = New System.Windows.Forms.GroupBox()
        Me.GroupBoxCCLockout = New System.Windows.Forms.GroupBox()
        Me.GroupBoxCCAlert = New System.Windows.Forms.GroupBox()
        Me.GroupBoxCCBands = New System.Windows.Forms.GroupBox()
        Me.GroupBoxCCMode = New System.Windows.Forms.GroupBox()
        Me.CheckBoxASvc = New System.Windows.Forms.CheckBox()
        Me.CheckBoxASrch = New System.Windows.Forms.CheckBox()
        Me.CheckBoxAScan = New System.Windows.Forms.CheckBox()
        Me.GroupBoxRecord = New System.Windows.Forms.GroupBox()
        Me.GroupBoxRecAuto = New System.Windows.Forms.GroupBox()
        Me.LabelScan125 = New System.Windows.Forms.Label()
        Me.LabelStatusIntervalSetting = New System.Windows.Forms.Label()
        Me.TimerStatus = New System.Windows.Forms.Timer(Me.components)
        Me.LabelSquelchIndicator = New System.Windows.Forms.Label()
        Me.LabelMute = New System.Windows.Forms.Label()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBoxBearcat = New System.Windows.Forms.GroupBox()
        Me.GroupBoxScanButtons = New System.Windows.Forms.GroupBox()
        Me.GroupBoxScannerVirtual = New System.Windows.Forms.GroupBox()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TimerRegistration = New System.Windows.Forms.Timer(Me.components)
        Me.TimerBatMeter = New System.Windows.Forms.Timer(Me.components)
        Me.TimerBatMeterSplash = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStripMain.SuspendLayout()
        CType(Me.TrackBarVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxControls.SuspendLayout()
        Me.GroupBoxKeyboard.SuspendLayout()
        Me.GroupBoxPowerResetRead.SuspendLayout()
        CType(Me.TrackBarBattery, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarBacklight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarContrast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarSquelch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxClock.SuspendLayout()
        Me.GroupBoxComPort.SuspendLayout()
        Me.GroupBoxBandPlan.SuspendLayout()
        Me.GroupBoxPriorityMode.SuspendLayout()
        Me.GroupBoxServiceBanks.SuspendLayout()
        Me.GroupBoxScanBanks.SuspendLayout()
        Me.GroupBoxSearchBanks.SuspendLayout()
        Me.GroupBoxGlobalLockouts.SuspendLayout()
        Me.GroupBoxSearchCloseCall.SuspendLayout()
        Me.GroupBoxScanControls.SuspendLayout()
        Me.GroupBoxWeather.SuspendLayout()
        Me.GroupBoxDisplay.SuspendLayout()
        Me.GroupBoxBandStepMode.SuspendLayout()
        Me.GroupBoxNotepad.SuspendLayout()
        Me.GroupBoxCloseCall.SuspendLayout()
        Me.GroupBoxCCBank.SuspendLayout()
        Me.GroupBoxCCLockout.SuspendLayout()
        Me.GroupBoxCCAlert.SuspendLayout()
        Me.GroupBoxCCBands.SuspendLayout()
        Me.GroupBoxCCMode.SuspendLayout()
        Me.GroupBoxRecord.SuspendLayout()
        Me.GroupBoxRecAuto.SuspendLayout()
        Me.GroupBoxBearcat.SuspendLayout()
        Me.GroupBoxScanButtons.SuspendLayout()
        Me.GroupBoxScannerVirtual.SuspendLayout()
        Me.SuspendLayout()
        'MenuStripMain
        Me.MenuStripMain.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.MenuStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveToolStripMenuItem, Me.LoadScannerSettingsToolStripMenuItem, Me.ResetColourSchemeToolStripMenuItem, Me.ButelRTSToolStripMenuItem, Me.ToolStripMenuItemOptions, Me.AboutToolStripMenuItem, Me.HelpToolStripMenuItem, Me.SupportToolStripMenuItem, Me.CommentsToolStripMenuItem, Me.DonateToolStripMenuItem, Me.Scan125HomePageToolStripMenuItem})
        Me.MenuStripMain.Location = New System.Drawing.Point(0, 0)
        Me.MenuStripMain.Name = "MenuStripMain"
        Me.MenuStripMain.ShowItemToolTips = True
        Me.MenuStripMain.Size = New System.Drawing.Size(955, 24)
        Me.MenuStripMain.TabIndex = 0
        Me.MenuStripMain.Text = "MenuStripMain"
        'SaveToolStripMenuItem
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(133, 20)
        Me.SaveToolStripMenuItem.Text = "Save Scanner Settings"
        Me.SaveToolStripMenuItem.ToolTipText = "Full Scanner Settings Save to file"
        'LoadScannerSettingsToolStripMenuItem
        Me.LoadScannerSettingsToolStripMenuItem.Name = "LoadScannerSettingsToolStripMenuItem"
        Me.LoadScannerSettingsToolStripMenuItem.Size = New System.Drawing.Size(135, 20)
        Me.LoadScannerSettingsToolStripMenuItem.Text = "Load Scanner Settings"
        Me.LoadScannerSettingsToolStripMenuItem.ToolTipText = "Load Scanner Settings from a File"
        'ResetColourSchemeToolStripMenuItem
        Me.ResetColourSchemeToolStripMenuItem.Name = "ResetColourSchemeToolStripMenuItem"
        Me.ResetColourSchemeToolStripMenuItem.Size = New System.Drawing.Size(131, 20)
        Me.ResetColourSchemeToolStripMenuItem.Text = "Reset Colour Scheme"
        Me.ResetColourSchemeToolStripMenuItem.ToolTipText = "Reset Colour Scheme to default"
        'ButelRTSToolStripMenuItem
        Me.ButelRTSToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveRSFFile, Me.LoadRSFFile})
        Me.ButelRTSToolStripMenuItem.Name = "ButelRTSToolStripMenuItem"
        Me.ButelRTSToolStripMenuItem.Size = New System.Drawing.Size(71, 20)
        Me.ButelRTSToolStripMenuItem.Text = "Butel .RSF"
        Me.ButelRTSToolStripMenuItem.ToolTipText = "Load or Save in Butel ARC125 file format"
        'SaveRSFFile
        Me.SaveRSFFile.Name = "SaveRSFFile"
        Me.SaveRSFFile.Size = New System.Drawing.Size(160, 22)
        Me.SaveRSFFile.Text = "Save As .RSF File"
        Me.SaveRSFFile.ToolTipText = "Save scanners settings in Butel ARC125 file format"
        'LoadRSFFile
        Me.LoadRSFFile.Name = "LoadRSFFile"
        Me.LoadRSFFile.Size = New System.Drawing.Size(160, 22)
        Me.LoadRSFFile.Text = "Load .RSF File"
        Me.LoadRSFFile.ToolTipText = "Load scanner from Butel ARC125 settings file"
        'ToolStripMenuItemOptions
        Me.ToolStripMenuItemOptions.Name = "ToolStripMenuItemOptions"
        Me.ToolStripMenuItemOptions.Size = New System.Drawing.Size(61, 20)
        Me.ToolStripMenuItemOptions.Text = "Options"
        Me.ToolStripMenuItemOptions.ToolTipText = "Change Program Options"
        'AboutToolStripMenuItem
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(52, 20)
        Me.AboutToolStripMenuItem.Text = "About"
        Me.AboutToolStripMenuItem.ToolTipText = "About, Registration and Check for Updates"
        'HelpToolStripMenuItem
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        Me.HelpToolStripMenuItem.ToolTipText = "Display Help File/User Manual"
        'SupportToolStripMenuItem
        Me.SupportToolStripMenuItem.Name = "SupportToolStripMenuItem"
        Me.SupportToolStripMenuItem.Size = New System.Drawing.Size(61, 20)
        Me.SupportToolStripMenuItem.Text = "Support"
        Me.SupportToolStripMenuItem.ToolTipText = "Open Support Page"
        'CommentsToolStripMenuItem
        Me.CommentsToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommentsToolStripMenuItem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CommentsToolStripMenuItem.Name = "CommentsToolStripMenuItem"
        Me.CommentsToolStripMenuItem.Size = New System.Drawing.Size(78, 20)
        Me.CommentsToolStripMenuItem.Text = "Comments"
        Me.CommentsToolStripMenuItem.ToolTipText = "Please send me your comments on Scan125"
        'DonateToolStripMenuItem
        Me.DonateToolStripMenuItem.Name = "DonateToolStripMenuItem"
        Me.DonateToolStripMenuItem.Size = New System.Drawing.Size(64, 20)
        Me.DonateToolStripMenuItem.Text = "DONATE"
        Me.DonateToolStripMenuItem.ToolTipText = "Please Donate To DEBRA Charity"
        'Scan125HomePageToolStripMenuItem
        Me.Scan125HomePageToolStripMenuItem.Name = "Scan125HomePageToolStripMenuItem"
        Me.Scan125HomePageToolStripMenuItem.Size = New System.Drawing.Size(81, 20)
        Me.Scan125HomePageToolStripMenuItem.Text = "Home Page"
        Me.Scan125HomePageToolStripMenuItem.ToolTipText = "Open Scan125 Home Webpage"
        'TrackBarVolume
        Me.TrackBarVolume.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBarVolume.LargeChange = 2
        Me.TrackBarVolume.Location = New System.Drawing.Point(6, 19)
        Me.TrackBarVolume.Maximum = 15
        Me.TrackBarVolume.Name = "TrackBarVolume"
        Me.TrackBarVolume.Size = New System.Drawing.Size(104, 45)
        Me.TrackBarVolume.TabIndex = 2
        Me.ToolTip1.SetToolTip(Me.TrackBarVolume, "Set Volume Level")
        'GroupBoxControls
        Me.GroupBoxControls.Controls.Add(Me.ButtonSquelchOnOff)
        Me.GroupBoxControls.Controls.Add(Me.ButtonMute)
        Me.GroupBoxControls.Controls.Add(Me.GroupBoxKeyboard)
        Me.GroupBoxControls.Controls.Add(Me.TextBoxBatV)
        Me.GroupBoxControls.Controls.Add(Me.GroupBoxPowerResetRead)
        Me.GroupBoxControls.Controls.Add(Me.TextBoxBattery)
        Me.GroupBoxControls.Controls.Add(Me.LabelBattChargeTime)
        Me.GroupBoxControls.Controls.Add(Me.TrackBarBattery)
        Me.GroupBoxControls.Controls.Add(Me.LabelBacklight)
        Me.GroupBoxControls.Controls.Add(Me.TextBoxBacklight)
        Me.GroupBoxControls.Controls.Add(Me.TrackBarBacklight)
        Me.GroupBoxControls.Controls.Add(Me.LabelContrast)
        Me.GroupBoxControls.Controls.Add(Me.TextBoxContrast)
        Me.GroupBoxControls.Controls.Add(Me.TrackBarContrast)
        Me.GroupBoxControls.Controls.Add(Me.TextBoxVolume)
        Me.GroupBoxControls.Controls.Add(Me.TextBoxSquelch)
        Me.GroupBoxControls.Controls.Add(Me.LabelSquelch)
        Me.GroupBoxControls.Controls.Add(Me.LabelVolume)
        Me.GroupBoxControls.Controls.Add(Me.TrackBarSquelch)
        Me.GroupBoxControls.Controls.Add(Me.TrackBarVolume)
        Me.GroupBoxControls.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBoxControls.Location = New System.Drawing.Point(11, 30)
        Me.GroupBoxControls.Name = "GroupBoxControls"
        Me.GroupBoxControls.Size = New System.Drawing.Size(200, 398)
        Me.GroupBoxControls.TabIndex = 3
        Me.GroupBoxControls.TabStop = False
        Me.GroupBoxControls.Text = "Scanner General Controls"
        'ButtonSquelchOnOff
        Me.ButtonSquelchOnOff.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonSquelchOnOff.Location = New System.Drawing.Point(155, 85)
        Me.ButtonSquelchOnOff.Name = "ButtonSquelchOnOff"
        Me.ButtonSquelchOnOff.Size = New System.Drawing.Size(38, 23)
        Me.ButtonSquelchOnOff.TabIndex = 32
        Me.ButtonSquelchOnOff.Text = "On"
        Me.ToolTip1.SetToolTip(Me.ButtonSquelchOnOff, "Turn Squelch On/Off")
        Me.ButtonSquelchOnOff.UseVisualStyleBackColor = True
        'ButtonMute
        Me.ButtonMute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonMute.Location = New System.Drawing.Point(155, 34)
        Me.ButtonMute.Name = "ButtonMute"
        Me.ButtonMute.Size = New System.Drawing.Size(38, 23)
        Me.ButtonMute.TabIndex = 30
        Me.ButtonMute.Text = "On"
        Me.ToolTip1.SetToolTip(Me.ButtonMute, "Turn Volume On/Off")
        Me.ButtonMute.UseVisualStyleBackColor = True
        'GroupBoxKeyboard
        Me.GroupBoxKeyboard.Controls.Add(Me.CheckBoxKeyBeep)
        Me.GroupBoxKeyboard.Controls.Add(Me.CheckBoxKeyLock)
        Me.GroupBoxKeyboard.Location = New System.Drawing.Point(7, 267)
        Me.GroupBoxKeyboard.Name = "GroupBoxKeyboard"
        Me.GroupBoxKeyboard.Size = New System.Drawing.Size(108, 62)
        Me.GroupBoxKeyboard.TabIndex = 24
        Me.GroupBoxKeyboard.TabStop = False
        Me.GroupBoxKeyboard.Text = "Key Settings"
        Me.ToolTip1.SetToolTip(Me.GroupBoxKeyboard, "Keyboard Settings")
        'CheckBoxKeyBeep
        Me.CheckBoxKeyBeep.AutoSize = True
        Me.CheckBoxKeyBeep.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxKeyBeep.Location = New System.Drawing.Point(13, 20)
        Me.CheckBoxKeyBeep.Name = "CheckBoxKeyBeep"
        Me.CheckBoxKeyBeep.Size = New System.Drawing.Size(72, 17)
        Me.CheckBoxKeyBeep.TabIndex = 19
        Me.CheckBoxKeyBeep.Text = "Key Beep"
        Me.ToolTip1.SetToolTip(Me.CheckBoxKeyBeep, "Enable/Disable Key Beep")
        Me.CheckBoxKeyBeep.UseVisualStyleBackColor = True
        'CheckBoxKeyLock
        Me.CheckBoxKeyLock.AutoSize = True
        Me.CheckBoxKeyLock.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxKeyLock.Location = New System.Drawing.Point(13, 39)
        Me.CheckBoxKeyLock.Name = "CheckBoxKeyLock"
        Me.CheckBoxKeyLock.Size = New System.Drawing.Size(71, 17)
        Me.CheckBoxKeyLock.TabIndex = 20
        Me.CheckBoxKeyLock.Text = "Key Lock"
        Me.ToolTip1.SetToolTip(Me.CheckBoxKeyLock, "Enable/Disable Key Lock")
        Me.CheckBoxKeyLock.UseVisualStyleBackColor = True
        'TextBoxBatV
        Me.TextBoxBatV.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxBatV.Location = New System.Drawing.Point(155, 266)
        Me.TextBoxBatV.Name = "TextBoxBatV"
        Me.TextBoxBatV.ReadOnly = True
        Me.TextBoxBatV.Size = New System.Drawing.Size(34, 20)
        Me.TextBoxBatV.TabIndex = 23
        'GroupBoxPowerResetRead
        Me.GroupBoxPowerResetRead.Controls.Add(Me.ButtonReadScanner)
        Me.GroupBoxPowerResetRead.Controls.Add(Me.ButtonResetScanner)
        Me.GroupBoxPowerResetRead.Controls.Add(Me.ButtonPowerOff)
        Me.GroupBoxPowerResetRead.Location = New System.Drawing.Point(7, 334)
        Me.GroupBoxPowerResetRead.Name = "GroupBoxPowerResetRead"
        Me.GroupBoxPowerResetRead.Size = New System.Drawing.Size(182, 53)
        Me.GroupBoxPowerResetRead.TabIndex = 29
        Me.GroupBoxPowerResetRead.TabStop = False
        Me.GroupBoxPowerResetRead.Text = "Power Off    Reset         Read"
        Me.ToolTip1.SetToolTip(Me.GroupBoxPowerResetRead, "Scanner Power, Reset and Read Controls")
        'ButtonReadScanner
        Me.ButtonReadScanner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonReadScanner.Location = New System.Drawing.Point(122, 20)
        Me.ButtonReadScanner.Name = "ButtonReadScanner"
        Me.ButtonReadScanner.Size = New System.Drawing.Size(50, 23)
        Me.ButtonReadScanner.TabIndex = 0
        Me.ButtonReadScanner.Text = "Read"
        Me.ToolTip1.SetToolTip(Me.ButtonReadScanner, "Read Scanner Again")
        Me.ButtonReadScanner.UseVisualStyleBackColor = True
        'ButtonResetScanner
        Me.ButtonResetScanner.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonResetScanner.Location = New System.Drawing.Point(66, 20)
        Me.ButtonResetScanner.Name = "ButtonResetScanner"
        Me.ButtonResetScanner.Size = New System.Drawing.Size(50, 23)
        Me.ButtonResetScanner.TabIndex = 0
        Me.ButtonResetScanner.Text = "Reset"
        Me.ToolTip1.SetToolTip(Me.ButtonResetScanner, "Reset Scanner to original factory data")
        Me.ButtonResetScanner.UseVisualStyleBackColor = True
        'ButtonPowerOff
        Me.ButtonPowerOff.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPowerOff.Location = New System.Drawing.Point(10, 20)
        Me.ButtonPowerOff.Name = "ButtonPowerOff"
        Me.ButtonPowerOff.Size = New System.Drawing.Size(50, 23)
        Me.ButtonPowerOff.TabIndex = 0
        Me.ButtonPowerOff.Text = "Pwr Off"
        Me.ToolTip1.SetToolTip(Me.ButtonPowerOff, "Power Scanner Off")
        Me.ButtonPowerOff.UseVisualStyleBackColor = True
        'TextBoxBattery
        Me.TextBoxBattery.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxBattery.Location = New System.Drawing.Point(115, 241)
        Me.TextBoxBattery.Name = "TextBoxBattery"
        Me.TextBoxBattery.ReadOnly = True
        Me.TextBoxBattery.Size = New System.Drawing.Size(74, 20)
        Me.TextBoxBattery.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.TextBoxBattery, "Displays Battery Charge Time Setting")
        'LabelBattChargeTime
        Me.LabelBattChargeTime.AutoSize = True
        Me.LabelBattChargeTime.Location = New System.Drawing.Point(110, 225)
        Me.LabelBattChargeTime.Name = "LabelBattChargeTime"
        Me.LabelBattChargeTime.Size = New System.Drawing.Size(77, 13)
        Me.LabelBattChargeTime.TabIndex = 15
        Me.LabelBattChargeTime.Text = "Battery Charge"
        'TrackBarBattery
        Me.TrackBarBattery.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBarBattery.LargeChange = 1
        Me.TrackBarBattery.Location = New System.Drawing.Point(7, 225)
        Me.TrackBarBattery.Maximum = 14
        Me.TrackBarBattery.Minimum = 1
        Me.TrackBarBattery.Name = "TrackBarBattery"
        Me.TrackBarBattery.Size = New System.Drawing.Size(104, 45)
        Me.TrackBarBattery.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.TrackBarBattery, "Set Battery Charge Time")
        Me.TrackBarBattery.Value = 1
        'LabelBacklight
        Me.LabelBacklight.AutoSize = True
        Me.LabelBacklight.Location = New System.Drawing.Point(110, 169)
        Me.LabelBacklight.Name = "LabelBacklight"
        Me.LabelBacklight.Size = New System.Drawing.Size(51, 13)
        Me.LabelBacklight.TabIndex = 13
        Me.LabelBacklight.Text = "Backlight"
        'TextBoxBacklight
        Me.TextBoxBacklight.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxBacklight.Location = New System.Drawing.Point(115, 185)
        Me.TextBoxBacklight.Name = "TextBoxBacklight"
        Me.TextBoxBacklight.ReadOnly = True
        Me.TextBoxBacklight.Size = New System.Drawing.Size(61, 20)
        Me.TextBoxBacklight.TabIndex = 12
        Me.ToolTip1.SetToolTip(Me.TextBoxBacklight, "Displays Backlight Setting")
        'TrackBarBacklight
        Me.TrackBarBacklight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBarBacklight.LargeChange = 1
        Me.TrackBarBacklight.Location = New System.Drawing.Point(7, 173)
        Me.TrackBarBacklight.Maximum = 4
        Me.TrackBarBacklight.Name = "TrackBarBacklight"
        Me.TrackBarBacklight.Size = New System.Drawing.Size(104, 45)
        Me.TrackBarBacklight.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.TrackBarBacklight, "Set Battery Backlight Operation")
        Me.TrackBarBacklight.Value = 1
        'LabelContrast
        Me.LabelContrast.AutoSize = True
        Me.LabelContrast.Location = New System.Drawing.Point(110, 118)
        Me.LabelContrast.Name = "LabelContrast"
        Me.LabelContrast.Size = New System.Drawing.Size(46, 13)
        Me.LabelContrast.TabIndex = 10
        Me.LabelContrast.Text = "Contrast"
        'TextBoxContrast
        Me.TextBoxContrast.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxContrast.Location = New System.Drawing.Point(115, 137)
        Me.TextBoxContrast.Name = "TextBoxContrast"
        Me.TextBoxContrast.ReadOnly = True
        Me.TextBoxContrast.Size = New System.Drawing.Size(23, 20)
        Me.TextBoxContrast.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.TextBoxContrast, "Displays Contrast Level")
        'TrackBarContrast
        Me.TrackBarContrast.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBarContrast.LargeChange = 1
        Me.TrackBarContrast.Location = New System.Drawing.Point(6, 121)
        Me.TrackBarContrast.Maximum = 15
        Me.TrackBarContrast.Minimum = 1
        Me.TrackBarContrast.Name = "TrackBarContrast"
        Me.TrackBarContrast.Size = New System.Drawing.Size(104, 45)
        Me.TrackBarContrast.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.TrackBarContrast, "Set Display Contrast")
        Me.TrackBarContrast.Value = 1
        'TextBoxVolume
        Me.TextBoxVolume.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxVolume.Location = New System.Drawing.Point(115, 36)
        Me.TextBoxVolume.Name = "TextBoxVolume"
        Me.TextBoxVolume.ReadOnly = True
        Me.TextBoxVolume.Size = New System.Drawing.Size(23, 20)
        Me.TextBoxVolume.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.TextBoxVolume, "Displays Volume Level")
        'TextBoxSquelch
        Me.TextBoxSquelch.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxSquelch.Location = New System.Drawing.Point(115, 86)
        Me.TextBoxSquelch.Name = "TextBoxSquelch"
        Me.TextBoxSquelch.ReadOnly = True
        Me.TextBoxSquelch.Size = New System.Drawing.Size(23, 20)
        Me.TextBoxSquelch.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.TextBoxSquelch, "Displays Squelch Level")
        'LabelSquelch
        Me.LabelSquelch.AutoSize = True
        Me.LabelSquelch.Location = New System.Drawing.Point(110, 70)
        Me.LabelSquelch.Name = "LabelSquelch"
        Me.LabelSquelch.Size = New System.Drawing.Size(46, 13)
        Me.LabelSquelch.TabIndex = 5
        Me.LabelSquelch.Text = "Squelch"
        'LabelVolume
        Me.LabelVolume.AutoSize = True
        Me.LabelVolume.Location = New System.Drawing.Point(110, 19)
        Me.LabelVolume.Name = "LabelVolume"
        Me.LabelVolume.Size = New System.Drawing.Size(42, 13)
        Me.LabelVolume.TabIndex = 4
        Me.LabelVolume.Text = "Volume"
        'TrackBarSquelch
        Me.TrackBarSquelch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TrackBarSquelch.LargeChange = 1
        Me.TrackBarSquelch.Location = New System.Drawing.Point(6, 70)
        Me.TrackBarSquelch.Maximum = 15
        Me.TrackBarSquelch.Name = "TrackBarSquelch"
        Me.TrackBarSquelch.Size = New System.Drawing.Size(104, 45)
        Me.TrackBarSquelch.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TrackBarSquelch, "Set Squelch Level")
        'TextBoxPort
        Me.TextBoxPort.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxPort.Location = New System.Drawing.Point(28, 17)
        Me.TextBoxPort.Name = "TextBoxPort"
        Me.TextBoxPort.ReadOnly = True
        Me.TextBoxPort.Size = New System.Drawing.Size(85, 20)
        Me.TextBoxPort.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.TextBoxPort, "Displays Current COM Port and Speed")
        'ComboBoxPortName
        Me.ComboBoxPortName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBoxPortName.FormattingEnabled = True
        Me.ComboBoxPortName.Location = New System.Drawing.Point(28, 43)
        Me.ComboBoxPortName.Name = "ComboBoxPortName"
        Me.ComboBoxPortName.Size = New System.Drawing.Size(84, 21)
        Me.ComboBoxPortName.TabIndex = 5
        Me.ComboBoxPortName.Text = "Port"
        Me.ToolTip1.SetToolTip(Me.ComboBoxPortName, "Select  COM Port")
        'GroupBoxClock
        Me.GroupBoxClock.Controls.Add(Me.LabelClockGMT)
        Me.GroupBoxClock.Controls.Add(Me.LabelClockLocal)
        Me.GroupBoxClock.Controls.Add(Me.TextBoxClockGMT)
        Me.GroupBoxClock.Controls.Add(Me.TextBoxClock)
        Me.GroupBoxClock.Location = New System.Drawing.Point(635, 345)
        Me.GroupBoxClock.Name = "GroupBoxClock"
        Me.GroupBoxClock.Size = New System.Drawing.Size(167, 83)
        Me.GroupBoxClock.TabIndex = 6
        Me.GroupBoxClock.TabStop = False
        Me.GroupBoxClock.Text = "Program/PC Clock"
        Me.ToolTip1.SetToolTip(Me.GroupBoxClock, "Program/PC Clock")
        'LabelClockGMT
        Me.LabelClockGMT.AutoSize = True
        Me.LabelClockGMT.Location = New System.Drawing.Point(4, 46)
        Me.LabelClockGMT.Name = "LabelClockGMT"
        Me.LabelClockGMT.Size = New System.Drawing.Size(31, 13)
        Me.LabelClockGMT.TabIndex = 3
        Me.LabelClockGMT.Text = "GMT"
        Me.ToolTip1.SetToolTip(Me.LabelClockGMT, "GMT Time")
        'LabelClockLocal
        Me.LabelClockLocal.AutoSize = True
        Me.LabelClockLocal.Location = New System.Drawing.Point(4, 20)
        Me.LabelClockLocal.Name = "LabelClockLocal"
        Me.LabelClockLocal.Size = New System.Drawing.Size(33, 13)
        Me.LabelClockLocal.TabIndex = 2
        Me.LabelClockLocal.Text = "Local"
        Me.ToolTip1.SetToolTip(Me.LabelClockLocal, "Local Time")
        'TextBoxClockGMT
        Me.TextBoxClockGMT.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxClockGMT.ForeColor = System.Drawing.Color.Black
        Me.TextBoxClockGMT.Location = New System.Drawing.Point(43, 46)
        Me.TextBoxClockGMT.Name = "TextBoxClockGMT"
        Me.TextBoxClockGMT.ReadOnly = True
        Me.TextBoxClockGMT.Size = New System.Drawing.Size(113, 20)
        Me.TextBoxClockGMT.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.TextBoxClockGMT, "Displays GMT/UTC Time")
        'TextBoxClock
        Me.TextBoxClock.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBoxClock.Location = New System.Drawing.Point(43, 20)
        Me.TextBoxClock.Name = "TextBoxClock"
        Me.TextBoxClock.ReadOnly = True
        Me.TextBoxClock.Size = New System.Drawing.Size(113, 20)
        Me.TextBoxClock.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.TextBoxClock, "Displays Local time as defined by PC regional settings ")
        'TimerClock
        Me.TimerClock.Enabled = True
        Me.TimerClock.Interval = default_clock_tick
        'GroupBoxComPort
        Me.GroupBoxComPort.Controls.Add(Me.ButtonPortRefresh)
        Me.GroupBoxComPort.Controls.Add(Me.ComboBoxPortName)
        Me.GroupBoxComPort.Controls.Add(Me.TextBoxPort)
        Me.GroupBoxComPort.Location = New System.Drawing.Point(818, 345)
        Me.GroupBoxComPort.Name = "GroupBoxComPort"
        Me.GroupBoxComPort.Size = New System.Drawing.Size(125, 83)
        Me.GroupBoxComPort.TabIndex = 7
        Me.GroupBoxComPort.TabStop = False
        Me.GroupBoxComPort.Text = "COM Port"
        Me.ToolTip1.SetToolTip(Me.GroupBoxComPort, "COM Port Controls")
        'ButtonPortRefresh
        Me.ButtonPortRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPortRefresh.Location = New System.Drawing.Point(7, 43)
        Me.ButtonPortRefresh.Name = "ButtonPortRefresh"
        Me.ButtonPortRefresh.Size = New System.Drawing.Size(16, 23)
        Me.ButtonPortRefresh.TabIndex = 8
        Me.ButtonPortRefresh.Text = "R"
        Me.ToolTip1.SetToolTip(Me.ButtonPortRefresh, "Refresh Port List")
        Me.ButtonPortRefresh.UseVisualStyleBackColor = True
        'GroupBoxBandPlan
        Me.GroupBoxBandPlan.Controls.Add(Me.RadioButtonBP2)
        Me.GroupBoxBandPlan.Controls.Add(Me.RadioButtonBP1)
        Me.GroupBoxBandPlan.Location = New System.Drawing.Point(217, 30)
        Me.GroupBoxBandPlan.Name = "GroupBoxBandPlan"
        Me.GroupBoxBandPlan.Size = New System.Drawing.Size(90, 60)
        Me.GroupBoxBandPlan.TabIndex = 11
        Me.GroupBoxBandPlan.TabStop = False
        Me.GroupBoxBandPlan.Text = "Band Plan"
        Me.ToolTip1.SetToolTip(Me.GroupBoxBandPlan, "Band Plan Setting")
        'RadioButtonBP2
        Me.RadioButtonBP2.AutoSize = True
        Me.RadioButtonBP2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonBP2.Location = New System.Drawing.Point(7, 36)
        Me.RadioButtonBP2.Name = "RadioButtonBP2"
        Me.RadioButtonBP2.Size = New System.Drawing.Size(55, 17)
        Me.RadioButtonBP2.TabIndex = 1
        Me.RadioButtonBP2.TabStop = True
        Me.RadioButtonBP2.Text = "Plan 2"
        Me.ToolTip1.SetToolTip(Me.RadioButtonBP2, "set by program")
        Me.RadioButtonBP2.UseVisualStyleBackColor = True
        'RadioButtonBP1
        Me.RadioButtonBP1.AutoSize = True
        Me.RadioButtonBP1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonBP1.Location = New System.Drawing.Point(7, 16)
        Me.RadioButtonBP1.Name = "RadioButtonBP1"
        Me.RadioButtonBP1.Size = New System.Drawing.Size(55, 17)
        Me.RadioButtonBP1.TabIndex = 0
        Me.RadioButtonBP1.TabStop = True
        Me.RadioButtonBP1.Text = "Plan 1"
        Me.ToolTip1.SetToolTip(Me.RadioButtonBP1, "set by program")
        Me.RadioButtonBP1.UseVisualStyleBackColor = True
        'RadioButtonPriOff
        Me.RadioButtonPriOff.AutoSize = True
        Me.RadioButtonPriOff.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonPriOff.Location = New System.Drawing.Point(7, 16)
        Me.RadioButtonPriOff.Name = "RadioButtonPriOff"
        Me.RadioButtonPriOff.Size = New System.Drawing.Size(39, 17)
        Me.RadioButtonPriOff.TabIndex = 0
        Me.RadioButtonPriOff.TabStop = True
        Me.RadioButtonPriOff.Text = "Off"
        Me.ToolTip1.SetToolTip(Me.RadioButtonPriOff, "Set Priority to Off")
        Me.RadioButtonPriOff.UseVisualStyleBackColor = True
        'RadioButtonPriDND
        Me.RadioButtonPriDND.AutoSize = True
        Me.RadioButtonPriDND.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonPriDND.Location = New System.Drawing.Point(7, 76)
        Me.RadioButtonPriDND.Name = "RadioButtonPriDND"
        Me.RadioButtonPriDND.Size = New System.Drawing.Size(49, 17)
        Me.RadioButtonPriDND.TabIndex = 1
        Me.RadioButtonPriDND.TabStop = True
        Me.RadioButtonPriDND.Text = "DND"
        Me.ToolTip1.SetToolTip(Me.RadioButtonPriDND, "Set Priority to Do Not Disturb")
        Me.RadioButtonPriDND.UseVisualStyleBackColor = True
        'RadioButtonPriScan
        Me.RadioButtonPriScan.AutoSize = True
        Me.RadioButtonPriScan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonPriScan.Location = New System.Drawing.Point(7, 36)
        Me.RadioButtonPriScan.Name = "RadioButtonPriScan"
        Me.RadioButtonPriScan.Size = New System.Drawing.Size(50, 17)
        Me.RadioButtonPriScan.TabIndex = 2
        Me.RadioButtonPriScan.TabStop = True
        Me.RadioButtonPriScan.Text = "Scan"
        Me.ToolTip1.SetToolTip(Me.RadioButtonPriScan, "Set Priority to Scan")
        Me.RadioButtonPriScan.UseVisualStyleBackColor = True
        'RadioButtonPriPlus
        Me.RadioButtonPriPlus.AutoSize = True
        Me.RadioButtonPriPlus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonPriPlus.Location = New System.Drawing.Point(7, 56)
        Me.RadioButtonPriPlus.Name = "RadioButtonPriPlus"
        Me.RadioButtonPriPlus.Size = New System.Drawing.Size(73, 17)
        Me.RadioButtonPriPlus.TabIndex = 3
        Me.RadioButtonPriPlus.TabStop = True
        Me.RadioButtonPriPlus.Text = "Scan Plus"
        Me.ToolTip1.SetToolTip(Me.RadioButtonPriPlus, "Set Priority to Scan Plus")
        Me.RadioButtonPriPlus.UseVisualStyleBackColor = True
        'GroupBoxPriorityMode
        Me.GroupBoxPriorityMode.Controls.Add(Me.RadioButtonPriPlus)
        Me.GroupBoxPriorityMode.Controls.Add(Me.RadioButtonPriScan)
        Me.GroupBoxPriorityMode.Controls.Add(Me.RadioButtonPriDND)
        Me.GroupBoxPriorityMode.Controls.Add(Me.RadioButtonPriOff)
        Me.GroupBoxPriorityMode.Location = New System.Drawing.Point(217, 170)
        Me.GroupBoxPriorityMode.Name = "GroupBoxPriorityMode"
        Me.GroupBoxPriorityMode.Size = New System.Drawing.Size(90, 100)
        Me.GroupBoxPriorityMode.TabIndex = 13
        Me.GroupBoxPriorityMode.TabStop = False
        Me.GroupBoxPriorityMode.Text = "Priority Mode"
        Me.ToolTip1.SetToolTip(Me.GroupBoxPriorityMode, "Priority Mode Settings")
        'GroupBoxServiceBanks
        Me.GroupBoxServiceBanks.Controls.Add(Me.CheckBoxSVC10)
        Me.GroupBoxServiceBanks.Controls.Add(Me.CheckBoxSVC9)
        Me.GroupBoxServiceBanks.Controls.Add(Me.CheckBoxSVC8)
        Me.GroupBoxServiceBanks.Controls.Add(Me.CheckBoxSVC7)
        Me.GroupBoxServiceBanks.Controls.Add(Me.CheckBoxSVC6)
        Me.GroupBoxServiceBanks.Controls.Add(Me.CheckBoxSVC5)
        Me.GroupBoxServiceBanks.Controls.Add(Me.CheckBoxSVC4)
        Me.GroupBoxServiceBanks.Controls.Add(Me.CheckBoxSVC3)
        Me.GroupBoxServiceBanks.Controls.Add(Me.CheckBoxSVC2)
        Me.GroupBoxServiceBanks.Controls.Add(Me.CheckBoxSVC1)
        Me.GroupBoxServiceBanks.Cursor = System.Windows.Forms.Cursors.Default
        Me.GroupBoxServiceBanks.Location = New System.Drawing.Point(208, 19)
        Me.GroupBoxServiceBanks.Name = "GroupBoxServiceBanks"
        Me.GroupBoxServiceBanks.Size = New System.Drawing.Size(95, 221)
        Me.GroupBoxServiceBanks.TabIndex = 14
        Me.GroupBoxServiceBanks.TabStop = False
        Me.GroupBoxServiceBanks.Text = "Service Banks"
        Me.ToolTip1.SetToolTip(Me.GroupBoxServiceBanks, "Service Group Settings")
        'CheckBoxSVC10
        Me.CheckBoxSVC10.AutoSize = True
        Me.CheckBoxSVC10.Location = New System.Drawing.Point(7, 200)
        Me.CheckBoxSVC10.Name = "CheckBoxSVC10"
        Me.CheckBoxSVC10.Size = New System.Drawing.Size(29, 17)
        Me.CheckBoxSVC10.TabIndex = 9
        Me.CheckBoxSVC10.Text = "-"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSVC10, "set by program")
        Me.CheckBoxSVC10.UseVisualStyleBackColor = True
        'CheckBoxSVC9
        Me.CheckBoxSVC9.AutoSize = True
        Me.CheckBoxSVC9.Location = New System.Drawing.Point(7, 181)
        Me.CheckBoxSVC9.Name = "CheckBoxSVC9"
        Me.CheckBoxSVC9.Size = New System.Drawing.Size(29, 17)
        Me.CheckBoxSVC9.TabIndex = 8
        Me.CheckBoxSVC9.Text = "-"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSVC9, "set by program")
        Me.CheckBoxSVC9.UseVisualStyleBackColor = True
        'CheckBoxSVC8
        Me.CheckBoxSVC8.AutoSize = True
        Me.CheckBoxSVC8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSVC8.Location = New System.Drawing.Point(7, 160)
        Me.CheckBoxSVC8.Name = "CheckBoxSVC8"
        Me.CheckBoxSVC8.Size = New System.Drawing.Size(29, 17)
        Me.CheckBoxSVC8.TabIndex = 7
        Me.CheckBoxSVC8.Text = "-"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSVC8, "set by program")
        Me.CheckBoxSVC8.UseVisualStyleBackColor = True
        'CheckBoxSVC7
        Me.CheckBoxSVC7.AutoSize = True
        Me.CheckBoxSVC7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSVC7.Location = New System.Drawing.Point(7, 140)
        Me.CheckBoxSVC7.Name = "CheckBoxSVC7"
        Me.CheckBoxSVC7.Size = New System.Drawing.Size(81, 17)
        Me.CheckBoxSVC7.TabIndex = 6
        Me.CheckBoxSVC7.Text = "HAM Radio"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSVC7, "set by program")
        Me.CheckBoxSVC7.UseVisualStyleBackColor = True
        'CheckBoxSVC6
        Me.CheckBoxSVC6.AutoSize = True
        Me.CheckBoxSVC6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSVC6.Location = New System.Drawing.Point(7, 120)
        Me.CheckBoxSVC6.Name = "CheckBoxSVC6"
        Me.CheckBoxSVC6.Size = New System.Drawing.Size(71, 17)
        Me.CheckBoxSVC6.TabIndex = 5
        Me.CheckBoxSVC6.Text = "CB Radio"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSVC6, "set by program")
        Me.CheckBoxSVC6.UseVisualStyleBackColor = True
        'CheckBoxSVC5
        Me.CheckBoxSVC5.AutoSize = True
        Me.CheckBoxSVC5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSVC5.Location = New System.Drawing.Point(7, 100)
        Me.CheckBoxSVC5.Name = "CheckBoxSVC5"
        Me.CheckBoxSVC5.Size = New System.Drawing.Size(59, 17)
        Me.CheckBoxSVC5.TabIndex = 4
        Me.CheckBoxSVC5.Text = "Aircraft"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSVC5, "set by program")
        Me.CheckBoxSVC5.UseVisualStyleBackColor = True
        'CheckBoxSVC4
        Me.CheckBoxSVC4.AutoSize = True
        Me.CheckBoxSVC4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSVC4.Location = New System.Drawing.Point(7, 80)
        Me.CheckBoxSVC4.Name = "CheckBoxSVC4"
        Me.CheckBoxSVC4.Size = New System.Drawing.Size(58, 17)
        Me.CheckBoxSVC4.TabIndex = 3
        Me.CheckBoxSVC4.Text = "Marine"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSVC4, "set by program")
        Me.CheckBoxSVC4.UseVisualStyleBackColor = True
        'CheckBoxSVC3
        Me.CheckBoxSVC3.AutoSize = True
        Me.CheckBoxSVC3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSVC3.Location = New System.Drawing.Point(7, 60)
        Me.CheckBoxSVC3.Name = "CheckBoxSVC3"
        Me.CheckBoxSVC3.Size = New System.Drawing.Size(50, 17)
        Me.CheckBoxSVC3.TabIndex = 2
        Me.CheckBoxSVC3.Text = "PMR"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSVC3, "set by program")
        Me.CheckBoxSVC3.UseVisualStyleBackColor = True
        'CheckBoxSVC2
        Me.CheckBoxSVC2.AutoSize = True
        Me.CheckBoxSVC2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSVC2.Location = New System.Drawing.Point(7, 40)
        Me.CheckBoxSVC2.Name = "CheckBoxSVC2"
        Me.CheckBoxSVC2.Size = New System.Drawing.Size(62, 17)
        Me.CheckBoxSVC2.TabIndex = 1
        Me.CheckBoxSVC2.Text = "Freenet"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSVC2, "set by program")
        Me.CheckBoxSVC2.UseVisualStyleBackColor = True
        'CheckBoxSVC1
        Me.CheckBoxSVC1.AutoSize = True
        Me.CheckBoxSVC1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSVC1.Location = New System.Drawing.Point(7, 20)
        Me.CheckBoxSVC1.Name = "CheckBoxSVC1"
        Me.CheckBoxSVC1.Size = New System.Drawing.Size(79, 17)
        Me.CheckBoxSVC1.TabIndex = 0
        Me.CheckBoxSVC1.Text = "Emergency"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSVC1, "set by program")
        Me.CheckBoxSVC1.UseVisualStyleBackColor = True
        'ButtonScanServices
        Me.ButtonScanServices.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonScanServices.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonScanServices.Location = New System.Drawing.Point(126, 13)
        Me.ButtonScanServices.Name = "ButtonScanServices"
        Me.ButtonScanServices.Size = New System.Drawing.Size(55, 23)
        Me.ButtonScanServices.TabIndex = 7
        Me.ButtonScanServices.Text = "Svc"
        Me.ToolTip1.SetToolTip(Me.ButtonScanServices, "Start Services Scan/Search")
        Me.ButtonScanServices.UseVisualStyleBackColor = True
        'GroupBoxScanBanks
        Me.GroupBoxScanBanks.Controls.Add(Me.ButtonEditScan)
        Me.GroupBoxScanBanks.Controls.Add(Me.CheckBoxSB6)
        Me.GroupBoxScanBanks.Controls.Add(Me.CheckBoxSB10)
        Me.GroupBoxScanBanks.Controls.Add(Me.CheckBoxSB9)
        Me.GroupBoxScanBanks.Controls.Add(Me.CheckBoxSB8)
        Me.GroupBoxScanBanks.Controls.Add(Me.CheckBoxSB7)
        Me.GroupBoxScanBanks.Controls.Add(Me.CheckBoxSB5)
        Me.GroupBoxScanBanks.Controls.Add(Me.CheckBoxSB4)
        Me.GroupBoxScanBanks.Controls.Add(Me.CheckBoxSB3)
        Me.GroupBoxScanBanks.Controls.Add(Me.CheckBoxSB2)
        Me.GroupBoxScanBanks.Controls.Add(Me.CheckBoxSB1)
        Me.GroupBoxScanBanks.Location = New System.Drawing.Point(6, 19)
        Me.GroupBoxScanBanks.Name = "GroupBoxScanBanks"
        Me.GroupBoxScanBanks.Size = New System.Drawing.Size(95, 261)
        Me.GroupBoxScanBanks.TabIndex = 15
        Me.GroupBoxScanBanks.TabStop = False
        Me.GroupBoxScanBanks.Text = "Scan Banks"
        Me.ToolTip1.SetToolTip(Me.GroupBoxScanBanks, "Scan Group Settings")
        'ButtonEditScan
        Me.ButtonEditScan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonEditScan.Location = New System.Drawing.Point(7, 228)
        Me.ButtonEditScan.Name = "ButtonEditScan"
        Me.ButtonEditScan.Size = New System.Drawing.Size(70, 23)
        Me.ButtonEditScan.TabIndex = 10
        Me.ButtonEditScan.Text = "View/Edit"
        Me.ToolTip1.SetToolTip(Me.ButtonEditScan, "View/Edit Scan Banks Channel Settings")
        Me.ButtonEditScan.UseVisualStyleBackColor = True
        'CheckBoxSB6
        Me.CheckBoxSB6.AutoSize = True
        Me.CheckBoxSB6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSB6.Location = New System.Drawing.Point(7, 120)
        Me.CheckBoxSB6.Name = "CheckBoxSB6"
        Me.CheckBoxSB6.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxSB6.TabIndex = 9
        Me.CheckBoxSB6.Text = "Bank 6"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSB6, "Enable/Disable Scan Bank 6")
        Me.CheckBoxSB6.UseVisualStyleBackColor = True
        'CheckBoxSB10
        Me.CheckBoxSB10.AutoSize = True
        Me.CheckBoxSB10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSB10.Location = New System.Drawing.Point(7, 200)
        Me.CheckBoxSB10.Name = "CheckBoxSB10"
        Me.CheckBoxSB10.Size = New System.Drawing.Size(66, 17)
        Me.CheckBoxSB10.TabIndex = 8
        Me.CheckBoxSB10.Text = "Bank 10"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSB10, "Enable/Disable Scan Bank 10")
        Me.CheckBoxSB10.UseVisualStyleBackColor = True
        'CheckBoxSB9
        Me.CheckBoxSB9.AutoSize = True
        Me.CheckBoxSB9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSB9.Location = New System.Drawing.Point(7, 180)
        Me.CheckBoxSB9.Name = "CheckBoxSB9"
        Me.CheckBoxSB9.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxSB9.TabIndex = 7
        Me.CheckBoxSB9.Text = "Bank 9"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSB9, "Enable/Disable Scan Bank 9")
        Me.CheckBoxSB9.UseVisualStyleBackColor = True
        'CheckBoxSB8
        Me.CheckBoxSB8.AutoSize = True
        Me.CheckBoxSB8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSB8.Location = New System.Drawing.Point(7, 160)
        Me.CheckBoxSB8.Name = "CheckBoxSB8"
        Me.CheckBoxSB8.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxSB8.TabIndex = 6
        Me.CheckBoxSB8.Text = "Bank 8"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSB8, "Enable/Disable Scan Bank 8")
        Me.CheckBoxSB8.UseVisualStyleBackColor = True
        'CheckBoxSB7
        Me.CheckBoxSB7.AutoSize = True
        Me.CheckBoxSB7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSB7.Location = New System.Drawing.Point(7, 140)
        Me.CheckBoxSB7.Name = "CheckBoxSB7"
        Me.CheckBoxSB7.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxSB7.TabIndex = 5
        Me.CheckBoxSB7.Text = "Bank 7"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSB7, "Enable/Disable Scan Bank 7")
        Me.CheckBoxSB7.UseVisualStyleBackColor = True
        'CheckBoxSB5
        Me.CheckBoxSB5.AutoSize = True
        Me.CheckBoxSB5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSB5.Location = New System.Drawing.Point(7, 100)
        Me.CheckBoxSB5.Name = "CheckBoxSB5"
        Me.CheckBoxSB5.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxSB5.TabIndex = 4
        Me.CheckBoxSB5.Text = "Bank 5"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSB5, "Enable/Disable Scan Bank 5")
        Me.CheckBoxSB5.UseVisualStyleBackColor = True
        'CheckBoxSB4
        Me.CheckBoxSB4.AutoSize = True
        Me.CheckBoxSB4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSB4.Location = New System.Drawing.Point(7, 80)
        Me.CheckBoxSB4.Name = "CheckBoxSB4"
        Me.CheckBoxSB4.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxSB4.TabIndex = 3
        Me.CheckBoxSB4.Text = "Bank 4"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSB4, "Enable/Disable Scan Bank 4")
        Me.CheckBoxSB4.UseVisualStyleBackColor = True
        'CheckBoxSB3
        Me.CheckBoxSB3.AutoSize = True
        Me.CheckBoxSB3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSB3.Location = New System.Drawing.Point(7, 60)
        Me.CheckBoxSB3.Name = "CheckBoxSB3"
        Me.CheckBoxSB3.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxSB3.TabIndex = 2
        Me.CheckBoxSB3.Text = "Bank 3"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSB3, "Enable/Disable Scan Bank 3")
        Me.CheckBoxSB3.UseVisualStyleBackColor = True
        'CheckBoxSB2
        Me.CheckBoxSB2.AutoSize = True
        Me.CheckBoxSB2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSB2.Location = New System.Drawing.Point(7, 40)
        Me.CheckBoxSB2.Name = "CheckBoxSB2"
        Me.CheckBoxSB2.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxSB2.TabIndex = 1
        Me.CheckBoxSB2.Text = "Bank 2"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSB2, "Enable/Disable Scan Bank 2")
        Me.CheckBoxSB2.UseVisualStyleBackColor = True
        'CheckBoxSB1
        Me.CheckBoxSB1.AutoSize = True
        Me.CheckBoxSB1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxSB1.Location = New System.Drawing.Point(7, 20)
        Me.CheckBoxSB1.Name = "CheckBoxSB1"
        Me.CheckBoxSB1.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxSB1.TabIndex = 0
        Me.CheckBoxSB1.Text = "Bank 1"
        Me.ToolTip1.SetToolTip(Me.CheckBoxSB1, "Enable/Disable Scan Bank 1")
        Me.CheckBoxSB1.UseVisualStyleBackColor = True
        'ButtonScanBanks
        Me.ButtonScanBanks.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonScanBanks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonScanBanks.Location = New System.Drawing.Point(6, 13)
        Me.ButtonScanBanks.Name = "ButtonScanBanks"
        Me.ButtonScanBanks.Size = New System.Drawing.Size(55, 23)
        Me.ButtonScanBanks.TabIndex = 11
        Me.ButtonScanBanks.Text = "Scan"
        Me.ToolTip1.SetToolTip(Me.ButtonScanBanks, "Start Scan Bank Scan")
        Me.ButtonScanBanks.UseVisualStyleBackColor = True
        'GroupBoxSearchBanks
        Me.GroupBoxSearchBanks.Controls.Add(Me.ButtonEditCustomScan)
        Me.GroupBoxSearchBanks.Controls.Add(Me.CheckBoxCSB6)
        Me.GroupBoxSearchBanks.Controls.Add(Me.CheckBoxCSB10)
        Me.GroupBoxSearchBanks.Controls.Add(Me.CheckBoxCSB9)
        Me.GroupBoxSearchBanks.Controls.Add(Me.CheckBoxCSB8)
        Me.GroupBoxSearchBanks.Controls.Add(Me.CheckBoxCSB7)
        Me.GroupBoxSearchBanks.Controls.Add(Me.CheckBoxCSB5)
        Me.GroupBoxSearchBanks.Controls.Add(Me.CheckBoxCSB4)
        Me.GroupBoxSearchBanks.Controls.Add(Me.CheckBoxCSB3)
        Me.GroupBoxSearchBanks.Controls.Add(Me.CheckBoxCSB2)
        Me.GroupBoxSearchBanks.Controls.Add(Me.CheckBoxCSB1)
        Me.GroupBoxSearchBanks.Location = New System.Drawing.Point(107, 19)
        Me.GroupBoxSearchBanks.Name = "GroupBoxSearchBanks"
        Me.GroupBoxSearchBanks.Size = New System.Drawing.Size(95, 261)
        Me.GroupBoxSearchBanks.TabIndex = 17
        Me.GroupBoxSearchBanks.TabStop = False
        Me.GroupBoxSearchBanks.Text = "Search Banks"
        Me.ToolTip1.SetToolTip(Me.GroupBoxSearchBanks, "Custom Scan Group Settings")
        'ButtonEditCustomScan
        Me.ButtonEditCustomScan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonEditCustomScan.Location = New System.Drawing.Point(7, 228)
        Me.ButtonEditCustomScan.Name = "ButtonEditCustomScan"
        Me.ButtonEditCustomScan.Size = New System.Drawing.Size(70, 23)
        Me.ButtonEditCustomScan.TabIndex = 10
        Me.ButtonEditCustomScan.Text = "View/Edit"
        Me.ToolTip1.SetToolTip(Me.ButtonEditCustomScan, "View/Edit Custom Search Bank Settings")
        Me.ButtonEditCustomScan.UseVisualStyleBackColor = True
        'CheckBoxCSB6
        Me.CheckBoxCSB6.AutoSize = True
        Me.CheckBoxCSB6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCSB6.Location = New System.Drawing.Point(7, 120)
        Me.CheckBoxCSB6.Name = "CheckBoxCSB6"
        Me.CheckBoxCSB6.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxCSB6.TabIndex = 9
        Me.CheckBoxCSB6.Text = "Bank 6"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCSB6, "Enable/Disable Custom Scan Bank 6")
        Me.CheckBoxCSB6.UseVisualStyleBackColor = True
        'CheckBoxCSB10
        Me.CheckBoxCSB10.AutoSize = True
        Me.CheckBoxCSB10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCSB10.Location = New System.Drawing.Point(7, 200)
        Me.CheckBoxCSB10.Name = "CheckBoxCSB10"
        Me.CheckBoxCSB10.Size = New System.Drawing.Size(66, 17)
        Me.CheckBoxCSB10.TabIndex = 8
        Me.CheckBoxCSB10.Text = "Bank 10"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCSB10, "Enable/Disable Custom Scan Bank 10")
        Me.CheckBoxCSB10.UseVisualStyleBackColor = True
        'CheckBoxCSB9
        Me.CheckBoxCSB9.AutoSize = True
        Me.CheckBoxCSB9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCSB9.Location = New System.Drawing.Point(7, 180)
        Me.CheckBoxCSB9.Name = "CheckBoxCSB9"
        Me.CheckBoxCSB9.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxCSB9.TabIndex = 7
        Me.CheckBoxCSB9.Text = "Bank 9"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCSB9, "Enable/Disable Custom Scan Bank 9")
        Me.CheckBoxCSB9.UseVisualStyleBackColor = True
        'CheckBoxCSB8
        Me.CheckBoxCSB8.AutoSize = True
        Me.CheckBoxCSB8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCSB8.Location = New System.Drawing.Point(7, 160)
        Me.CheckBoxCSB8.Name = "CheckBoxCSB8"
        Me.CheckBoxCSB8.Size = New System.Drawing.Size(63, 17)
        Me.CheckBoxCSB8.TabIndex = 6
        Me.CheckBoxCSB8.Text = "Bank  8"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCSB8, "Enable/Disable Custom Scan Bank 8")
        Me.CheckBoxCSB8.UseVisualStyleBackColor = True
        'CheckBoxCSB7
        Me.CheckBoxCSB7.AutoSize = True
        Me.CheckBoxCSB7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCSB7.Location = New System.Drawing.Point(7, 140)
        Me.CheckBoxCSB7.Name = "CheckBoxCSB7"
        Me.CheckBoxCSB7.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxCSB7.TabIndex = 5
        Me.CheckBoxCSB7.Text = "Bank 7"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCSB7, "Enable/Disable Custom Scan Bank 7")
        Me.CheckBoxCSB7.UseVisualStyleBackColor = True
        'CheckBoxCSB5
        Me.CheckBoxCSB5.AutoSize = True
        Me.CheckBoxCSB5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCSB5.Location = New System.Drawing.Point(7, 100)
        Me.CheckBoxCSB5.Name = "CheckBoxCSB5"
        Me.CheckBoxCSB5.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxCSB5.TabIndex = 4
        Me.CheckBoxCSB5.Text = "Bank 5"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCSB5, "Enable/Disable Custom Scan Bank 5")
        Me.CheckBoxCSB5.UseVisualStyleBackColor = True
        'CheckBoxCSB4
        Me.CheckBoxCSB4.AutoSize = True
        Me.CheckBoxCSB4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCSB4.Location = New System.Drawing.Point(7, 80)
        Me.CheckBoxCSB4.Name = "CheckBoxCSB4"
        Me.CheckBoxCSB4.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxCSB4.TabIndex = 3
        Me.CheckBoxCSB4.Text = "Bank 4"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCSB4, "Enable/Disable Custom Scan Bank 4")
        Me.CheckBoxCSB4.UseVisualStyleBackColor = True
        'CheckBoxCSB3
        Me.CheckBoxCSB3.AutoSize = True
        Me.CheckBoxCSB3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCSB3.Location = New System.Drawing.Point(7, 60)
        Me.CheckBoxCSB3.Name = "CheckBoxCSB3"
        Me.CheckBoxCSB3.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxCSB3.TabIndex = 2
        Me.CheckBoxCSB3.Text = "Bank 3"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCSB3, "Enable/Disable Custom Scan Bank 3")
        Me.CheckBoxCSB3.UseVisualStyleBackColor = True
        'CheckBoxCSB2
        Me.CheckBoxCSB2.AutoSize = True
        Me.CheckBoxCSB2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCSB2.Location = New System.Drawing.Point(7, 40)
        Me.CheckBoxCSB2.Name = "CheckBoxCSB2"
        Me.CheckBoxCSB2.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxCSB2.TabIndex = 1
        Me.CheckBoxCSB2.Text = "Bank 2"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCSB2, "Enable/Disable Custom Scan Bank 2")
        Me.CheckBoxCSB2.UseVisualStyleBackColor = True
        'CheckBoxCSB1
        Me.CheckBoxCSB1.AutoSize = True
        Me.CheckBoxCSB1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCSB1.Location = New System.Drawing.Point(7, 20)
        Me.CheckBoxCSB1.Name = "CheckBoxCSB1"
        Me.CheckBoxCSB1.Size = New System.Drawing.Size(60, 17)
        Me.CheckBoxCSB1.TabIndex = 0
        Me.CheckBoxCSB1.Text = "Bank 1"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCSB1, "Enable/Disable Custom Scan Bank 1")
        Me.CheckBoxCSB1.UseVisualStyleBackColor = True
        'ButtonScanCustom
        Me.ButtonScanCustom.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonScanCustom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonScanCustom.Location = New System.Drawing.Point(66, 13)
        Me.ButtonScanCustom.Name = "ButtonScanCustom"
        Me.ButtonScanCustom.Size = New System.Drawing.Size(55, 23)
        Me.ButtonScanCustom.TabIndex = 11
        Me.ButtonScanCustom.Text = "Srch"
        Me.ToolTip1.SetToolTip(Me.ButtonScanCustom, "Start Custom Scan/Search")
        Me.ButtonScanCustom.UseVisualStyleBackColor = True
        'CheckBoxCCLockout
        Me.CheckBoxCCLockout.AutoSize = True
        Me.CheckBoxCCLockout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCCLockout.Location = New System.Drawing.Point(7, 17)
        Me.CheckBoxCCLockout.Name = "CheckBoxCCLockout"
        Me.CheckBoxCCLockout.Size = New System.Drawing.Size(65, 17)
        Me.CheckBoxCCLockout.TabIndex = 0
        Me.CheckBoxCCLockout.Text = "Lockout"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCCLockout, "CC Lockout")
        Me.CheckBoxCCLockout.UseVisualStyleBackColor = True
        'CheckBoxCCAlertLight
        Me.CheckBoxCCAlertLight.AutoSize = True
        Me.CheckBoxCCAlertLight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCCAlertLight.Location = New System.Drawing.Point(7, 34)
        Me.CheckBoxCCAlertLight.Name = "CheckBoxCCAlertLight"
        Me.CheckBoxCCAlertLight.Size = New System.Drawing.Size(49, 17)
        Me.CheckBoxCCAlertLight.TabIndex = 1
        Me.CheckBoxCCAlertLight.Text = "Light"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCCAlertLight, "CC Alter Light")
        Me.CheckBoxCCAlertLight.UseVisualStyleBackColor = True
        'CheckBoxCCAlertBeep
        Me.CheckBoxCCAlertBeep.AutoSize = True
        Me.CheckBoxCCAlertBeep.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCCAlertBeep.Location = New System.Drawing.Point(7, 16)
        Me.CheckBoxCCAlertBeep.Name = "CheckBoxCCAlertBeep"
        Me.CheckBoxCCAlertBeep.Size = New System.Drawing.Size(51, 17)
        Me.CheckBoxCCAlertBeep.TabIndex = 0
        Me.CheckBoxCCAlertBeep.Text = "Beep"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCCAlertBeep, "CC Alert Beep")
        Me.CheckBoxCCAlertBeep.UseVisualStyleBackColor = True
        'CheckBoxCCBand800
        Me.CheckBoxCCBand800.AutoSize = True
        Me.CheckBoxCCBand800.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCCBand800.Location = New System.Drawing.Point(7, 106)
        Me.CheckBoxCCBand800.Name = "CheckBoxCCBand800"
        Me.CheckBoxCCBand800.Size = New System.Drawing.Size(66, 17)
        Me.CheckBoxCCBand800.TabIndex = 5
        Me.CheckBoxCCBand800.Text = "800MHz"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCCBand800, "set by program")
        Me.CheckBoxCCBand800.UseVisualStyleBackColor = True
        'CheckBoxCCBandUHF
        Me.CheckBoxCCBandUHF.AutoSize = True
        Me.CheckBoxCCBandUHF.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCCBandUHF.Location = New System.Drawing.Point(7, 88)
        Me.CheckBoxCCBandUHF.Name = "CheckBoxCCBandUHF"
        Me.CheckBoxCCBandUHF.Size = New System.Drawing.Size(48, 17)
        Me.CheckBoxCCBandUHF.TabIndex = 4
        Me.CheckBoxCCBandUHF.Text = "UHF"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCCBandUHF, "set by program")
        Me.CheckBoxCCBandUHF.UseVisualStyleBackColor = True
        'CheckBoxCCBandVHFHi2
        Me.CheckBoxCCBandVHFHi2.AutoSize = True
        Me.CheckBoxCCBandVHFHi2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCCBandVHFHi2.Location = New System.Drawing.Point(7, 70)
        Me.CheckBoxCCBandVHFHi2.Name = "CheckBoxCCBandVHFHi2"
        Me.CheckBoxCCBandVHFHi2.Size = New System.Drawing.Size(66, 17)
        Me.CheckBoxCCBandVHFHi2.TabIndex = 3
        Me.CheckBoxCCBandVHFHi2.Text = "VHF Hi2"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCCBandVHFHi2, "set by program")
        Me.CheckBoxCCBandVHFHi2.UseVisualStyleBackColor = True
        'CheckBoxCCBandVHFHi1
        Me.CheckBoxCCBandVHFHi1.AutoSize = True
        Me.CheckBoxCCBandVHFHi1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCCBandVHFHi1.Location = New System.Drawing.Point(7, 52)
        Me.CheckBoxCCBandVHFHi1.Name = "CheckBoxCCBandVHFHi1"
        Me.CheckBoxCCBandVHFHi1.Size = New System.Drawing.Size(66, 17)
        Me.CheckBoxCCBandVHFHi1.TabIndex = 2
        Me.CheckBoxCCBandVHFHi1.Text = "VHF Hi1"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCCBandVHFHi1, "set by program")
        Me.CheckBoxCCBandVHFHi1.UseVisualStyleBackColor = True
        'CheckBoxCCBandAir
        Me.CheckBoxCCBandAir.AutoSize = True
        Me.CheckBoxCCBandAir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCCBandAir.Location = New System.Drawing.Point(7, 34)
        Me.CheckBoxCCBandAir.Name = "CheckBoxCCBandAir"
        Me.CheckBoxCCBandAir.Size = New System.Drawing.Size(59, 17)
        Me.CheckBoxCCBandAir.TabIndex = 1
        Me.CheckBoxCCBandAir.Text = "Aircraft"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCCBandAir, "set by program")
        Me.CheckBoxCCBandAir.UseVisualStyleBackColor = True
        'CheckBoxCCBandVHFLow
        Me.CheckBoxCCBandVHFLow.AutoSize = True
        Me.CheckBoxCCBandVHFLow.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCCBandVHFLow.Location = New System.Drawing.Point(7, 16)
        Me.CheckBoxCCBandVHFLow.Name = "CheckBoxCCBandVHFLow"
        Me.CheckBoxCCBandVHFLow.Size = New System.Drawing.Size(70, 17)
        Me.CheckBoxCCBandVHFLow.TabIndex = 0
        Me.CheckBoxCCBandVHFLow.Text = "VHF Low"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCCBandVHFLow, "set by program")
        Me.CheckBoxCCBandVHFLow.UseVisualStyleBackColor = True
        'RadioButtonCCModeOnly
        Me.RadioButtonCCModeOnly.AutoSize = True
        Me.RadioButtonCCModeOnly.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonCCModeOnly.Location = New System.Drawing.Point(7, 70)
        Me.RadioButtonCCModeOnly.Name = "RadioButtonCCModeOnly"
        Me.RadioButtonCCModeOnly.Size = New System.Drawing.Size(46, 17)
        Me.RadioButtonCCModeOnly.TabIndex = 3
        Me.RadioButtonCCModeOnly.TabStop = True
        Me.RadioButtonCCModeOnly.Text = "Only"
        Me.ToolTip1.SetToolTip(Me.RadioButtonCCModeOnly, "CC Mode ONLY")
        Me.RadioButtonCCModeOnly.UseVisualStyleBackColor = True
        'RadioButtonCCModeDND
        Me.RadioButtonCCModeDND.AutoSize = True
        Me.RadioButtonCCModeDND.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonCCModeDND.Location = New System.Drawing.Point(7, 50)
        Me.RadioButtonCCModeDND.Name = "RadioButtonCCModeDND"
        Me.RadioButtonCCModeDND.Size = New System.Drawing.Size(49, 17)
        Me.RadioButtonCCModeDND.TabIndex = 2
        Me.RadioButtonCCModeDND.TabStop = True
        Me.RadioButtonCCModeDND.Text = "DND"
        Me.ToolTip1.SetToolTip(Me.RadioButtonCCModeDND, "CC Mode DND")
        Me.RadioButtonCCModeDND.UseVisualStyleBackColor = True
        'RadioButtonCCModePRI
        Me.RadioButtonCCModePRI.AutoSize = True
        Me.RadioButtonCCModePRI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonCCModePRI.Location = New System.Drawing.Point(7, 30)
        Me.RadioButtonCCModePRI.Name = "RadioButtonCCModePRI"
        Me.RadioButtonCCModePRI.Size = New System.Drawing.Size(56, 17)
        Me.RadioButtonCCModePRI.TabIndex = 1
        Me.RadioButtonCCModePRI.TabStop = True
        Me.RadioButtonCCModePRI.Text = "Priority"
        Me.ToolTip1.SetToolTip(Me.RadioButtonCCModePRI, "CC Mode Priority")
        Me.RadioButtonCCModePRI.UseVisualStyleBackColor = True
        'RadioButtonCCModeOff
        Me.RadioButtonCCModeOff.AutoSize = True
        Me.RadioButtonCCModeOff.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonCCModeOff.Location = New System.Drawing.Point(7, 12)
        Me.RadioButtonCCModeOff.Name = "RadioButtonCCModeOff"
        Me.RadioButtonCCModeOff.Size = New System.Drawing.Size(39, 17)
        Me.RadioButtonCCModeOff.TabIndex = 0
        Me.RadioButtonCCModeOff.TabStop = True
        Me.RadioButtonCCModeOff.Text = "Off"
        Me.ToolTip1.SetToolTip(Me.RadioButtonCCModeOff, "CC Mode Off")
        Me.RadioButtonCCModeOff.UseVisualStyleBackColor = True
        'ButtonGlobalLockouts
        Me.ButtonGlobalLockouts.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonGlobalLockouts.Location = New System.Drawing.Point(11, 28)
        Me.ButtonGlobalLockouts.Name = "ButtonGlobalLockouts"
        Me.ButtonGlobalLockouts.Size = New System.Drawing.Size(70, 23)
        Me.ButtonGlobalLockouts.TabIndex = 25
        Me.ButtonGlobalLockouts.Text = "View/Edit"
        Me.ToolTip1.SetToolTip(Me.ButtonGlobalLockouts, "View/Edit Global Frequency Lockouts")
        Me.ButtonGlobalLockouts.UseVisualStyleBackColor = True
        'GroupBoxGlobalLockouts
        Me.GroupBoxGlobalLockouts.Controls.Add(Me.ButtonGlobalLockouts)
        Me.GroupBoxGlobalLockouts.Location = New System.Drawing.Point(217, 368)
        Me.GroupBoxGlobalLockouts.Name = "GroupBoxGlobalLockouts"
        Me.GroupBoxGlobalLockouts.Size = New System.Drawing.Size(90, 60)
        Me.GroupBoxGlobalLockouts.TabIndex = 26
        Me.GroupBoxGlobalLockouts.TabStop = False
        Me.GroupBoxGlobalLockouts.Text = "Global Freq Lockouts"
        Me.ToolTip1.SetToolTip(Me.GroupBoxGlobalLockouts, "Global Search and Close Call Frequency Lockouts")
        'GroupBoxSearchCloseCall
        Me.GroupBoxSearchCloseCall.Controls.Add(Me.LabelSCCDelay)
        Me.GroupBoxSearchCloseCall.Controls.Add(Me.ComboBoxSCCDelay)
        Me.GroupBoxSearchCloseCall.Controls.Add(Me.CheckBoxCTCSSDCS)
        Me.GroupBoxSearchCloseCall.Location = New System.Drawing.Point(217, 280)
        Me.GroupBoxSearchCloseCall.Name = "GroupBoxSearchCloseCall"
        Me.GroupBoxSearchCloseCall.Size = New System.Drawing.Size(90, 80)
        Me.GroupBoxSearchCloseCall.TabIndex = 27
        Me.GroupBoxSearchCloseCall.TabStop = False
        Me.GroupBoxSearchCloseCall.Text = "Search/Close Call"
        Me.ToolTip1.SetToolTip(Me.GroupBoxSearchCloseCall, "Search and Close Call Settings" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        'LabelSCCDelay
        Me.LabelSCCDelay.AutoSize = True
        Me.LabelSCCDelay.Location = New System.Drawing.Point(48, 35)
        Me.LabelSCCDelay.Name = "LabelSCCDelay"
        Me.LabelSCCDelay.Size = New System.Drawing.Size(34, 13)
        Me.LabelSCCDelay.TabIndex = 2
        Me.LabelSCCDelay.Text = "Delay"
        'ComboBoxSCCDelay
        Me.ComboBoxSCCDelay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBoxSCCDelay.FormattingEnabled = True
        Me.ComboBoxSCCDelay.Items.AddRange(New Object() {"-10", "-5", "0", "1", "2", "3", "4", "5"})
        Me.ComboBoxSCCDelay.Location = New System.Drawing.Point(7, 30)
        Me.ComboBoxSCCDelay.Name = "ComboBoxSCCDelay"
        Me.ComboBoxSCCDelay.Size = New System.Drawing.Size(40, 21)
        Me.ComboBoxSCCDelay.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.ComboBoxSCCDelay, resources.GetString("ComboBoxSCCDelay.ToolTip"))
        'CheckBoxCTCSSDCS
        Me.CheckBoxCTCSSDCS.AutoSize = True
        Me.CheckBoxCTCSSDCS.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxCTCSSDCS.Location = New System.Drawing.Point(7, 61)
        Me.CheckBoxCTCSSDCS.Name = "CheckBoxCTCSSDCS"
        Me.CheckBoxCTCSSDCS.Size = New System.Drawing.Size(72, 17)
        Me.CheckBoxCTCSSDCS.TabIndex = 0
        Me.CheckBoxCTCSSDCS.Text = "SCCTone"
        Me.ToolTip1.SetToolTip(Me.CheckBoxCTCSSDCS, "Enable/Disable Search and Close Call CTCSS/DCS Search")
        Me.CheckBoxCTCSSDCS.UseVisualStyleBackColor = True
        'ButtonHold
        Me.ButtonHold.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonHold.Location = New System.Drawing.Point(66, 40)
        Me.ButtonHold.Name = "ButtonHold"
        Me.ButtonHold.Size = New System.Drawing.Size(55, 23)
        Me.ButtonHold.TabIndex = 12
        Me.ButtonHold.Text = "Hold"
        Me.ToolTip1.SetToolTip(Me.ButtonHold, "Hold Current Scan")
        Me.ButtonHold.UseVisualStyleBackColor = True
        'GroupBoxScanControls
        Me.GroupBoxScanControls.Controls.Add(Me.GroupBoxScanBanks)
        Me.GroupBoxScanControls.Controls.Add(Me.GroupBoxSearchBanks)
        Me.GroupBoxScanControls.Controls.Add(Me.GroupBoxServiceBanks)
        Me.GroupBoxScanControls.Controls.Add(Me.GroupBoxWeather)
        Me.GroupBoxScanControls.Location = New System.Drawing.Point(633, 30)
        Me.GroupBoxScanControls.Name = "GroupBoxScanControls"
        Me.GroupBoxScanControls.Size = New System.Drawing.Size(310, 286)
        Me.GroupBoxScanControls.TabIndex = 28
        Me.GroupBoxScanControls.TabStop = False
        Me.GroupBoxScanControls.Text = "Scan/Search/Service Bank Settings"
        Me.ToolTip1.SetToolTip(Me.GroupBoxScanControls, "Main Scanning Controls")
        'GroupBoxWeather
        Me.GroupBoxWeather.Controls.Add(Me.CheckBoxWeatherAlert)
        Me.GroupBoxWeather.Location = New System.Drawing.Point(208, 244)
        Me.GroupBoxWeather.Name = "GroupBoxWeather"
        Me.GroupBoxWeather.Size = New System.Drawing.Size(96, 36)
        Me.GroupBoxWeather.TabIndex = 46
        Me.GroupBoxWeather.TabStop = False
        Me.GroupBoxWeather.Text = "Weather Priority"
        Me.ToolTip1.SetToolTip(Me.GroupBoxWeather, "Weather Priorty Control")
        'CheckBoxWeatherAlert
        Me.CheckBoxWeatherAlert.AutoSize = True
        Me.CheckBoxWeatherAlert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxWeatherAlert.Location = New System.Drawing.Point(7, 13)
        Me.CheckBoxWeatherAlert.Name = "CheckBoxWeatherAlert"
        Me.CheckBoxWeatherAlert.Size = New System.Drawing.Size(68, 17)
        Me.CheckBoxWeatherAlert.TabIndex = 0
        Me.CheckBoxWeatherAlert.Text = "WX Alert"
        Me.ToolTip1.SetToolTip(Me.CheckBoxWeatherAlert, "Enable/Disable Weather Alert")
        Me.CheckBoxWeatherAlert.UseVisualStyleBackColor = True
        'ButtonScanUp
        Me.ButtonScanUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonScanUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonScanUp.Location = New System.Drawing.Point(157, 40)
        Me.ButtonScanUp.Name = "ButtonScanUp"
        Me.ButtonScanUp.Size = New System.Drawing.Size(25, 23)
        Me.ButtonScanUp.TabIndex = 30
        Me.ButtonScanUp.Text = ">"
        Me.ToolTip1.SetToolTip(Me.ButtonScanUp, "Scan Up")
        Me.ButtonScanUp.UseVisualStyleBackColor = True
        'ButtonScanDown
        Me.ButtonScanDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonScanDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonScanDown.Location = New System.Drawing.Point(6, 40)
        Me.ButtonScanDown.Name = "ButtonScanDown"
        Me.ButtonScanDown.Size = New System.Drawing.Size(25, 23)
        Me.ButtonScanDown.TabIndex = 28
        Me.ButtonScanDown.Text = "<"
        Me.ToolTip1.SetToolTip(Me.ButtonScanDown, "Scan Down")
        Me.ButtonScanDown.UseVisualStyleBackColor = True
        'ButtonDropBank10
        Me.ButtonDropBank10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDropBank10.Location = New System.Drawing.Point(165, 68)
        Me.ButtonDropBank10.Name = "ButtonDropBank10"
        Me.ButtonDropBank10.Size = New System.Drawing.Size(18, 20)
        Me.ButtonDropBank10.TabIndex = 27
        Me.ButtonDropBank10.Text = "0"
        Me.ToolTip1.SetToolTip(Me.ButtonDropBank10, "Select/Drop Bank 10")
        Me.ButtonDropBank10.UseVisualStyleBackColor = True
        'ButtonDropBank9
        Me.ButtonDropBank9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDropBank9.Location = New System.Drawing.Point(147, 68)
        Me.ButtonDropBank9.Name = "ButtonDropBank9"
        Me.ButtonDropBank9.Size = New System.Drawing.Size(18, 20)
        Me.ButtonDropBank9.TabIndex = 26
        Me.ButtonDropBank9.Text = "9"
        Me.ToolTip1.SetToolTip(Me.ButtonDropBank9, "Select/Drop Bank 9")
        Me.ButtonDropBank9.UseVisualStyleBackColor = True
        'ButtonDropBank8
        Me.ButtonDropBank8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDropBank8.Location = New System.Drawing.Point(129, 68)
        Me.ButtonDropBank8.Name = "ButtonDropBank8"
        Me.ButtonDropBank8.Size = New System.Drawing.Size(18, 20)
        Me.ButtonDropBank8.TabIndex = 25
        Me.ButtonDropBank8.Text = "8"
        Me.ToolTip1.SetToolTip(Me.ButtonDropBank8, "Select/Drop Bank 8")
        Me.ButtonDropBank8.UseVisualStyleBackColor = True
        'ButtonDropBank5
        Me.ButtonDropBank5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDropBank5.Location = New System.Drawing.Point(75, 68)
        Me.ButtonDropBank5.Name = "ButtonDropBank5"
        Me.ButtonDropBank5.Size = New System.Drawing.Size(18, 20)
        Me.ButtonDropBank5.TabIndex = 24
        Me.ButtonDropBank5.Text = "5"
        Me.ToolTip1.SetToolTip(Me.ButtonDropBank5, "Select/Drop Bank 5")
        Me.ButtonDropBank5.UseVisualStyleBackColor = True
        'ButtonDropBank6
        Me.ButtonDropBank6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDropBank6.Location = New System.Drawing.Point(93, 68)
        Me.ButtonDropBank6.Name = "ButtonDropBank6"
        Me.ButtonDropBank6.Size = New System.Drawing.Size(18, 20)
        Me.ButtonDropBank6.TabIndex = 23
        Me.ButtonDropBank6.Text = "6"
        Me.ToolTip1.SetToolTip(Me.ButtonDropBank6, "Select/Drop Bank 6")
        Me.ButtonDropBank6.UseVisualStyleBackColor = True
        'ButtonDropBank7
        Me.ButtonDropBank7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDropBank7.Location = New System.Drawing.Point(111, 68)
        Me.ButtonDropBank7.Name = "ButtonDropBank7"
        Me.ButtonDropBank7.Size = New System.Drawing.Size(18, 20)
        Me.ButtonDropBank7.TabIndex = 22
        Me.ButtonDropBank7.Text = "7"
        Me.ToolTip1.SetToolTip(Me.ButtonDropBank7, "Select/Drop Bank 7")
        Me.ButtonDropBank7.UseVisualStyleBackColor = True
        'ButtonDropBank4
        Me.ButtonDropBank4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDropBank4.Location = New System.Drawing.Point(57, 68)
        Me.ButtonDropBank4.Name = "ButtonDropBank4"
        Me.ButtonDropBank4.Size = New System.Drawing.Size(18, 20)
        Me.ButtonDropBank4.TabIndex = 21
        Me.ButtonDropBank4.Text = "4"
        Me.ToolTip1.SetToolTip(Me.ButtonDropBank4, "Select/Drop Bank 4")
        Me.ButtonDropBank4.UseVisualStyleBackColor = True
        'ButtonDropBank3
        Me.ButtonDropBank3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDropBank3.Location = New System.Drawing.Point(39, 68)
        Me.ButtonDropBank3.Name = "ButtonDropBank3"
        Me.ButtonDropBank3.Size = New System.Drawing.Size(18, 20)
        Me.ButtonDropBank3.TabIndex = 20
        Me.ButtonDropBank3.Text = "3"
        Me.ToolTip1.SetToolTip(Me.ButtonDropBank3, "Select/Drop Bank 3")
        Me.ButtonDropBank3.UseVisualStyleBackColor = True
        'ButtonDropBank2
        Me.ButtonDropBank2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDropBank2.Location = New System.Drawing.Point(21, 68)
        Me.ButtonDropBank2.Name = "ButtonDropBank2"
        Me.ButtonDropBank2.Size = New System.Drawing.Size(18, 20)
        Me.ButtonDropBank2.TabIndex = 19
        Me.ButtonDropBank2.Text = "2"
        Me.ToolTip1.SetToolTip(Me.ButtonDropBank2, "Select/Drop Bank 2")
        Me.ButtonDropBank2.UseVisualStyleBackColor = True
        'ButtonDropBank1
        Me.ButtonDropBank1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonDropBank1.Location = New System.Drawing.Point(3, 68)
        Me.ButtonDropBank1.Name = "ButtonDropBank1"
        Me.ButtonDropBank1.Size = New System.Drawing.Size(18, 20)
        Me.ButtonDropBank1.TabIndex = 18
        Me.ButtonDropBank1.Text = "1"
        Me.ToolTip1.SetToolTip(Me.ButtonDropBank1, "Select/Drop Bank 1")
        Me.ButtonDropBank1.UseVisualStyleBackColor = True
        'TextBoxDispLine1
        Me.TextBoxDispLine1.BackColor = System.Drawing.Color.Orange
        Me.TextBoxDispLine1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDispLine1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxDispLine1.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDispLine1.Location = New System.Drawing.Point(8, 25)
        Me.TextBoxDispLine1.Name = "TextBoxDispLine1"
        Me.TextBoxDispLine1.ReadOnly = True
        Me.TextBoxDispLine1.Size = New System.Drawing.Size(170, 21)
        Me.TextBoxDispLine1.TabIndex = 0
        Me.TextBoxDispLine1.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBoxDispLine1, "Display Line 1 - Click for Direct Frequency Input")
        'TextBoxDispLine2
        Me.TextBoxDispLine2.BackColor = System.Drawing.Color.Orange
        Me.TextBoxDispLine2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDispLine2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxDispLine2.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDispLine2.Location = New System.Drawing.Point(8, 52)
        Me.TextBoxDispLine2.Name = "TextBoxDispLine2"
        Me.TextBoxDispLine2.ReadOnly = True
        Me.TextBoxDispLine2.Size = New System.Drawing.Size(170, 26)
        Me.TextBoxDispLine2.TabIndex = 0
        Me.TextBoxDispLine2.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBoxDispLine2, "Display Line 2 - Click for Direct Frequency Input")
        'TextBoxDispLine3
        Me.TextBoxDispLine3.BackColor = System.Drawing.Color.Orange
        Me.TextBoxDispLine3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDispLine3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxDispLine3.Font = New System.Drawing.Font("Courier New", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDispLine3.Location = New System.Drawing.Point(8, 85)
        Me.TextBoxDispLine3.Name = "TextBoxDispLine3"
        Me.TextBoxDispLine3.ReadOnly = True
        Me.TextBoxDispLine3.Size = New System.Drawing.Size(170, 26)
        Me.TextBoxDispLine3.TabIndex = 0
        Me.TextBoxDispLine3.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBoxDispLine3, "Display Line 3 - Click for Direct Frequency Input")
        'TextBoxDispLine4
        Me.TextBoxDispLine4.BackColor = System.Drawing.Color.Orange
        Me.TextBoxDispLine4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDispLine4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxDispLine4.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDispLine4.Location = New System.Drawing.Point(8, 118)
        Me.TextBoxDispLine4.Name = "TextBoxDispLine4"
        Me.TextBoxDispLine4.ReadOnly = True
        Me.TextBoxDispLine4.Size = New System.Drawing.Size(170, 20)
        Me.TextBoxDispLine4.TabIndex = 0
        Me.TextBoxDispLine4.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBoxDispLine4, "Display Line 4 - Click for Direct Frequency Input")
        'TextBoxDispLine5
        Me.TextBoxDispLine5.BackColor = System.Drawing.Color.Orange
        Me.TextBoxDispLine5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDispLine5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxDispLine5.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDispLine5.Location = New System.Drawing.Point(8, 145)
        Me.TextBoxDispLine5.Name = "TextBoxDispLine5"
        Me.TextBoxDispLine5.ReadOnly = True
        Me.TextBoxDispLine5.Size = New System.Drawing.Size(170, 20)
        Me.TextBoxDispLine5.TabIndex = 0
        Me.TextBoxDispLine5.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBoxDispLine5, "Display Line 5 - Click for Direct Frequency Input")
        'TextBoxDispLine6
        Me.TextBoxDispLine6.BackColor = System.Drawing.Color.Orange
        Me.TextBoxDispLine6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TextBoxDispLine6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TextBoxDispLine6.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBoxDispLine6.Location = New System.Drawing.Point(8, 172)
        Me.TextBoxDispLine6.Name = "TextBoxDispLine6"
        Me.TextBoxDispLine6.ReadOnly = True
        Me.TextBoxDispLine6.Size = New System.Drawing.Size(170, 22)
        Me.TextBoxDispLine6.TabIndex = 0
        Me.TextBoxDispLine6.TabStop = False
        Me.ToolTip1.SetToolTip(Me.TextBoxDispLine6, "Display Line 6 - Click for Direct Frequency Input")
        'GroupBoxDisplay
        Me.GroupBoxDisplay.BackColor = System.Drawing.Color.Orange
        Me.GroupBoxDisplay.Controls.Add(Me.ProgressBarRSSI)
        Me.GroupBoxDisplay.Controls.Add(Me.TextBoxDispLine1)
        Me.GroupBoxDisplay.Controls.Add(Me.TextBoxDispLine6)
        Me.GroupBoxDisplay.Controls.Add(Me.TextBoxDispLine2)
        Me.GroupBoxDisplay.Controls.Add(Me.TextBoxDispLine5)
        Me.GroupBoxDisplay.Controls.Add(Me.TextBoxDispLine3)
        Me.GroupBoxDisplay.Controls.Add(Me.TextBoxDispLine4)
        Me.GroupBoxDisplay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.GroupBoxDisplay.Location = New System.Drawing.Point(12, 16)
        Me.GroupBoxDisplay.Name = "GroupBoxDisplay"
        Me.GroupBoxDisplay.Size = New System.Drawing.Size(186, 205)
        Me.GroupBoxDisplay.TabIndex = 36
        Me.GroupBoxDisplay.TabStop = False
        Me.ToolTip1.SetToolTip(Me.GroupBoxDisplay, "Scanner Display - Click For Direct Frequency Input")
        'ProgressBarRSSI
        Me.ProgressBarRSSI.BackColor = System.Drawing.Color.Orange
        Me.ProgressBarRSSI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ProgressBarRSSI.Location = New System.Drawing.Point(8, 12)
        Me.ProgressBarRSSI.Maximum = 10
        Me.ProgressBarRSSI.Name = "ProgressBarRSSI"
        Me.ProgressBarRSSI.Size = New System.Drawing.Size(170, 10)
        Me.ProgressBarRSSI.Step = 1
        Me.ProgressBarRSSI.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarRSSI.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.ProgressBarRSSI, "RSSI Signal Strength 1-10 - Click to Adjust")
        'LabelBearcat
        Me.LabelBearcat.AutoSize = True
        Me.LabelBearcat.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelBearcat.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelBearcat.Location = New System.Drawing.Point(61, 6)
        Me.LabelBearcat.Name = "LabelBearcat"
        Me.LabelBearcat.Size = New System.Drawing.Size(71, 20)
        Me.LabelBearcat.TabIndex = 38
        Me.LabelBearcat.Text = "Bearcat"
        Me.LabelBearcat.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.LabelBearcat, "Alex's Mood Light " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Left Mouse Click for Big Scanner Display" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right Mouse Click for Ribbon Display")
        'ButtonStepDown
        Me.ButtonStepDown.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonStepDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStepDown.Location = New System.Drawing.Point(36, 40)
        Me.ButtonStepDown.Name = "ButtonStepDown"
        Me.ButtonStepDown.Size = New System.Drawing.Size(25, 23)
        Me.ButtonStepDown.TabIndex = 31
        Me.ButtonStepDown.Text = "-"
        Me.ToolTip1.SetToolTip(Me.ButtonStepDown, "Step Down")
        Me.ButtonStepDown.UseVisualStyleBackColor = True
        'ButtonLO
        Me.ButtonLO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLO.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.ButtonLO.Location = New System.Drawing.Point(51, 30)
        Me.ButtonLO.Name = "ButtonLO"
        Me.ButtonLO.Size = New System.Drawing.Size(40, 20)
        Me.ButtonLO.TabIndex = 43
        Me.ButtonLO.Text = "L/O"
        Me.ToolTip1.SetToolTip(Me.ButtonLO, "Lockout Current Channel or Frequency")
        Me.ButtonLO.UseVisualStyleBackColor = True
        'ButtonTLO
        Me.ButtonTLO.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonTLO.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.ButtonTLO.Location = New System.Drawing.Point(96, 30)
        Me.ButtonTLO.Name = "ButtonTLO"
        Me.ButtonTLO.Size = New System.Drawing.Size(40, 20)
        Me.ButtonTLO.TabIndex = 42
        Me.ButtonTLO.Text = "TL/O"
        Me.ToolTip1.SetToolTip(Me.ButtonTLO, "Temporary Lockout of Current Channel or Frequency." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right Mouse Button to Turn On Automatic TL/O Opera" &
        "tion.")
        Me.ButtonTLO.UseVisualStyleBackColor = True
        'ButtonAMFM
        Me.ButtonAMFM.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonAMFM.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.ButtonAMFM.Location = New System.Drawing.Point(141, 30)
        Me.ButtonAMFM.Name = "ButtonAMFM"
        Me.ButtonAMFM.Size = New System.Drawing.Size(40, 20)
        Me.ButtonAMFM.TabIndex = 39
        Me.ButtonAMFM.Text = "MOD"
        Me.ToolTip1.SetToolTip(Me.ButtonAMFM, "Change Modulation")
        Me.ButtonAMFM.UseVisualStyleBackColor = True
        'ButtonStore
        Me.ButtonStore.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonStore.Location = New System.Drawing.Point(6, 30)
        Me.ButtonStore.Name = "ButtonStore"
        Me.ButtonStore.Size = New System.Drawing.Size(40, 20)
        Me.ButtonStore.TabIndex = 44
        Me.ButtonStore.Text = "STOR"
        Me.ToolTip1.SetToolTip(Me.ButtonStore, "Store Current Frequency")
        Me.ButtonStore.UseVisualStyleBackColor = True
        'ButtonStepUp
        Me.ButtonStepUp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonStepUp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonStepUp.Location = New System.Drawing.Point(126, 40)
        Me.ButtonStepUp.Name = "ButtonStepUp"
        Me.ButtonStepUp.Size = New System.Drawing.Size(25, 23)
        Me.ButtonStepUp.TabIndex = 32
        Me.ButtonStepUp.Text = "+"
        Me.ToolTip1.SetToolTip(Me.ButtonStepUp, "Step Up")
        Me.ButtonStepUp.UseVisualStyleBackColor = True
        'TextBoxLatency
        Me.TextBoxLatency.Location = New System.Drawing.Point(723, 321)
        Me.TextBoxLatency.Name = "TextBoxLatency"
        Me.TextBoxLatency.ReadOnly = True
        Me.TextBoxLatency.Size = New System.Drawing.Size(45, 20)
        Me.TextBoxLatency.TabIndex = 50
        Me.ToolTip1.SetToolTip(Me.TextBoxLatency, resources.GetString("TextBoxLatency.ToolTip"))
        'ButtonStepEdit
        Me.ButtonStepEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonStepEdit.Location = New System.Drawing.Point(11, 28)
        Me.ButtonStepEdit.Name = "ButtonStepEdit"
        Me.ButtonStepEdit.Size = New System.Drawing.Size(70, 23)
        Me.ButtonStepEdit.TabIndex = 10
        Me.ButtonStepEdit.Text = "View/Edit"
        Me.ToolTip1.SetToolTip(Me.ButtonStepEdit, "View/Edit Band Step Sizes and Modulation")
        Me.ButtonStepEdit.UseVisualStyleBackColor = True
        'GroupBoxBandStepMode
        Me.GroupBoxBandStepMode.Controls.Add(Me.ButtonStepEdit)
        Me.GroupBoxBandStepMode.Location = New System.Drawing.Point(217, 100)
        Me.GroupBoxBandStepMode.Name = "GroupBoxBandStepMode"
        Me.GroupBoxBandStepMode.Size = New System.Drawing.Size(90, 60)
        Me.GroupBoxBandStepMode.TabIndex = 49
        Me.GroupBoxBandStepMode.TabStop = False
        Me.GroupBoxBandStepMode.Text = "Band Step Size/Mod"
        Me.ToolTip1.SetToolTip(Me.GroupBoxBandStepMode, "Band Step Size and Modulation Settings")
        'GroupBoxNotepad
        Me.GroupBoxNotepad.Controls.Add(Me.ButtonLogCurrent)
        Me.GroupBoxNotepad.Controls.Add(Me.ButtonNotepadViewEdit)
        Me.GroupBoxNotepad.Location = New System.Drawing.Point(11, 430)
        Me.GroupBoxNotepad.Name = "GroupBoxNotepad"
        Me.GroupBoxNotepad.Size = New System.Drawing.Size(200, 53)
        Me.GroupBoxNotepad.TabIndex = 51
        Me.GroupBoxNotepad.TabStop = False
        Me.GroupBoxNotepad.Text = "Notepad and Autosave "
        Me.ToolTip1.SetToolTip(Me.GroupBoxNotepad, "Notepad and Autosave Quick Controls")
        'ButtonLogCurrent
        Me.ButtonLogCurrent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonLogCurrent.Location = New System.Drawing.Point(104, 19)
        Me.ButtonLogCurrent.Name = "ButtonLogCurrent"
        Me.ButtonLogCurrent.Size = New System.Drawing.Size(75, 23)
        Me.ButtonLogCurrent.TabIndex = 1
        Me.ButtonLogCurrent.Text = "Log Current"
        Me.ToolTip1.SetToolTip(Me.ButtonLogCurrent, "Log/Add current Tuning data to notepad")
        Me.ButtonLogCurrent.UseVisualStyleBackColor = True
        'ButtonNotepadViewEdit
        Me.ButtonNotepadViewEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonNotepadViewEdit.Location = New System.Drawing.Point(17, 19)
        Me.ButtonNotepadViewEdit.Name = "ButtonNotepadViewEdit"
        Me.ButtonNotepadViewEdit.Size = New System.Drawing.Size(75, 23)
        Me.ButtonNotepadViewEdit.TabIndex = 0
        Me.ButtonNotepadViewEdit.Text = "View/Edit"
        Me.ToolTip1.SetToolTip(Me.ButtonNotepadViewEdit, "View/Edit Notepad and Autosave Data" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "with [CTRL] key opens Frequency Log view")
        Me.ButtonNotepadViewEdit.UseVisualStyleBackColor = True
        'ButtonPlaySaved
        Me.ButtonPlaySaved.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPlaySaved.Location = New System.Drawing.Point(460, 18)
        Me.ButtonPlaySaved.Name = "ButtonPlaySaved"
        Me.ButtonPlaySaved.Size = New System.Drawing.Size(70, 23)
        Me.ButtonPlaySaved.TabIndex = 10
        Me.ButtonPlaySaved.Text = "Play Saved"
        Me.ToolTip1.SetToolTip(Me.ButtonPlaySaved, "Play Saved Audio File")
        Me.ButtonPlaySaved.UseVisualStyleBackColor = True
        'CheckBoxAutoRecord
        Me.CheckBoxAutoRecord.AutoSize = True
        Me.CheckBoxAutoRecord.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxAutoRecord.Location = New System.Drawing.Point(113, 15)
        Me.CheckBoxAutoRecord.Name = "CheckBoxAutoRecord"
        Me.CheckBoxAutoRecord.Size = New System.Drawing.Size(61, 17)
        Me.CheckBoxAutoRecord.TabIndex = 5
        Me.CheckBoxAutoRecord.Text = "Record"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAutoRecord, "Automatically start recording")
        Me.CheckBoxAutoRecord.UseVisualStyleBackColor = True
        'CheckBoxAutoSplit
        Me.CheckBoxAutoSplit.AutoSize = True
        Me.CheckBoxAutoSplit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxAutoSplit.Location = New System.Drawing.Point(66, 15)
        Me.CheckBoxAutoSplit.Name = "CheckBoxAutoSplit"
        Me.CheckBoxAutoSplit.Size = New System.Drawing.Size(46, 17)
        Me.CheckBoxAutoSplit.TabIndex = 8
        Me.CheckBoxAutoSplit.Text = "Split"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAutoSplit, "Split recording file on frequency change")
        Me.CheckBoxAutoSplit.UseVisualStyleBackColor = True
        'CheckBoxAutoPause
        Me.CheckBoxAutoPause.AutoSize = True
        Me.CheckBoxAutoPause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxAutoPause.Location = New System.Drawing.Point(6, 15)
        Me.CheckBoxAutoPause.Name = "CheckBoxAutoPause"
        Me.CheckBoxAutoPause.Size = New System.Drawing.Size(56, 17)
        Me.CheckBoxAutoPause.TabIndex = 6
        Me.CheckBoxAutoPause.Text = "Pause"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAutoPause, "Pause recording when muted")
        Me.CheckBoxAutoPause.UseVisualStyleBackColor = True
        'LabelAudioFile
        Me.LabelAudioFile.AutoSize = True
        Me.LabelAudioFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAudioFile.Location = New System.Drawing.Point(278, 33)
        Me.LabelAudioFile.Name = "LabelAudioFile"
        Me.LabelAudioFile.Size = New System.Drawing.Size(68, 16)
        Me.LabelAudioFile.TabIndex = 7
        Me.LabelAudioFile.Text = "Audio File"
        Me.ToolTip1.SetToolTip(Me.LabelAudioFile, "Audio File Information")
        'LabelAudioStatus
        Me.LabelAudioStatus.AutoSize = True
        Me.LabelAudioStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAudioStatus.Location = New System.Drawing.Point(277, 9)
        Me.LabelAudioStatus.Name = "LabelAudioStatus"
        Me.LabelAudioStatus.Size = New System.Drawing.Size(60, 16)
        Me.LabelAudioStatus.TabIndex = 4
        Me.LabelAudioStatus.Text = "Stopped"
        Me.ToolTip1.SetToolTip(Me.LabelAudioStatus, "Recorder Status")
        'ButtonPause
        Me.ButtonPause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPause.Enabled = False
        Me.ButtonPause.Location = New System.Drawing.Point(143, 18)
        Me.ButtonPause.Name = "ButtonPause"
        Me.ButtonPause.Size = New System.Drawing.Size(60, 23)
        Me.ButtonPause.TabIndex = 3
        Me.ButtonPause.Text = "Pause"
        Me.ToolTip1.SetToolTip(Me.ButtonPause, "Pause/Resume Recording/Playing ")
        Me.ButtonPause.UseVisualStyleBackColor = True
        'ButtonPlay
        Me.ButtonPlay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonPlay.Location = New System.Drawing.Point(77, 18)
        Me.ButtonPlay.Name = "ButtonPlay"
        Me.ButtonPlay.Size = New System.Drawing.Size(60, 23)
        Me.ButtonPlay.TabIndex = 2
        Me.ButtonPlay.Text = "Play"
        Me.ToolTip1.SetToolTip(Me.ButtonPlay, "Play Current/Last Recording")
        Me.ButtonPlay.UseVisualStyleBackColor = True
        'ButtonStop
        Me.ButtonStop.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonStop.Enabled = False
        Me.ButtonStop.Location = New System.Drawing.Point(211, 18)
        Me.ButtonStop.Name = "ButtonStop"
        Me.ButtonStop.Size = New System.Drawing.Size(60, 23)
        Me.ButtonStop.TabIndex = 1
        Me.ButtonStop.Text = "Stop"
        Me.ToolTip1.SetToolTip(Me.ButtonStop, "Stop Recoding/Playing")
        Me.ButtonStop.UseVisualStyleBackColor = True
        'ButtonRecord
        Me.ButtonRecord.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonRecord.Location = New System.Drawing.Point(11, 18)
        Me.ButtonRecord.Name = "ButtonRecord"
        Me.ButtonRecord.Size = New System.Drawing.Size(60, 23)
        Me.ButtonRecord.TabIndex = 0
        Me.ButtonRecord.Text = "Record"
        Me.ToolTip1.SetToolTip(Me.ButtonRecord, "Start Audio Recording")
        Me.ButtonRecord.UseVisualStyleBackColor = True
        'TextBoxStatusTick
        Me.TextBoxStatusTick.Location = New System.Drawing.Point(774, 321)
        Me.TextBoxStatusTick.Name = "TextBoxStatusTick"
        Me.TextBoxStatusTick.ReadOnly = True
        Me.TextBoxStatusTick.Size = New System.Drawing.Size(45, 20)
        Me.TextBoxStatusTick.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.TextBoxStatusTick, "Current Timer Status Interval in ms " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Value is set in Options Panel")
        'ButtonCCBank
        Me.ButtonCCBank.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ButtonCCBank.Location = New System.Drawing.Point(7, 19)
        Me.ButtonCCBank.Name = "ButtonCCBank"
        Me.ButtonCCBank.Size = New System.Drawing.Size(65, 23)
        Me.ButtonCCBank.TabIndex = 0
        Me.ButtonCCBank.Text = "View"
        Me.ToolTip1.SetToolTip(Me.ButtonCCBank, "View Close Call Bank - LIMITED functionality - See User Manual")
        Me.ButtonCCBank.UseVisualStyleBackColor = True
        'GroupBoxCloseCall
        Me.GroupBoxCloseCall.Controls.Add(Me.GroupBoxCCBank)
        Me.GroupBoxCloseCall.Controls.Add(Me.GroupBoxCCLockout)
        Me.GroupBoxCloseCall.Controls.Add(Me.GroupBoxCCAlert)
        Me.GroupBoxCloseCall.Controls.Add(Me.GroupBoxCCBands)
        Me.GroupBoxCloseCall.Controls.Add(Me.GroupBoxCCMode)
        Me.GroupBoxCloseCall.Location = New System.Drawing.Point(314, 30)
        Me.GroupBoxCloseCall.Name = "GroupBoxCloseCall"
        Me.GroupBoxCloseCall.Size = New System.Drawing.Size(96, 398)
        Me.GroupBoxCloseCall.TabIndex = 19
        Me.GroupBoxCloseCall.TabStop = False
        Me.GroupBoxCloseCall.Text = "Close Call"
        Me.ToolTip1.SetToolTip(Me.GroupBoxCloseCall, "Close Call Control Group")
        'GroupBoxCCBank
        Me.GroupBoxCCBank.Controls.Add(Me.ButtonCCBank)
        Me.GroupBoxCCBank.Location = New System.Drawing.Point(7, 338)
        Me.GroupBoxCCBank.Name = "GroupBoxCCBank"
        Me.GroupBoxCCBank.Size = New System.Drawing.Size(80, 55)
        Me.GroupBoxCCBank.TabIndex = 4
        Me.GroupBoxCCBank.TabStop = False
        Me.GroupBoxCCBank.Text = "CC Bank"
        Me.ToolTip1.SetToolTip(Me.GroupBoxCCBank, "Close Call Bank View - LIMITED functionality - See User Manual")
        'GroupBoxCCLockout
        Me.GroupBoxCCLockout.Controls.Add(Me.CheckBoxCCLockout)
        Me.GroupBoxCCLockout.Location = New System.Drawing.Point(7, 296)
        Me.GroupBoxCCLockout.Name = "GroupBoxCCLockout"
        Me.GroupBoxCCLockout.Size = New System.Drawing.Size(80, 38)
        Me.GroupBoxCCLockout.TabIndex = 3
        Me.GroupBoxCCLockout.TabStop = False
        Me.GroupBoxCCLockout.Text = "Lockout"
        Me.ToolTip1.SetToolTip(Me.GroupBoxCCLockout, "Lockout Control")
        'GroupBoxCCAlert
        Me.GroupBoxCCAlert.Controls.Add(Me.CheckBoxCCAlertLight)
        Me.GroupBoxCCAlert.Controls.Add(Me.CheckBoxCCAlertBeep)
        Me.GroupBoxCCAlert.Location = New System.Drawing.Point(7, 239)
        Me.GroupBoxCCAlert.Name = "GroupBoxCCAlert"
        Me.GroupBoxCCAlert.Size = New System.Drawing.Size(80, 56)
        Me.GroupBoxCCAlert.TabIndex = 2
        Me.GroupBoxCCAlert.TabStop = False
        Me.GroupBoxCCAlert.Text = "Alert"
        Me.ToolTip1.SetToolTip(Me.GroupBoxCCAlert, "Close Call Alert Control")
        'GroupBoxCCBands
        Me.GroupBoxCCBands.Controls.Add(Me.CheckBoxCCBand800)
        Me.GroupBoxCCBands.Controls.Add(Me.CheckBoxCCBandUHF)
        Me.GroupBoxCCBands.Controls.Add(Me.CheckBoxCCBandVHFHi2)
        Me.GroupBoxCCBands.Controls.Add(Me.CheckBoxCCBandVHFHi1)
        Me.GroupBoxCCBands.Controls.Add(Me.CheckBoxCCBandAir)
        Me.GroupBoxCCBands.Controls.Add(Me.CheckBoxCCBandVHFLow)
        Me.GroupBoxCCBands.Location = New System.Drawing.Point(7, 110)
        Me.GroupBoxCCBands.Name = "GroupBoxCCBands"
        Me.GroupBoxCCBands.Size = New System.Drawing.Size(80, 126)
        Me.GroupBoxCCBands.TabIndex = 1
        Me.GroupBoxCCBands.TabStop = False
        Me.GroupBoxCCBands.Text = "Bands"
        Me.ToolTip1.SetToolTip(Me.GroupBoxCCBands, "Close Call Band Control")
        'GroupBoxCCMode
        Me.GroupBoxCCMode.Controls.Add(Me.RadioButtonCCModeOnly)
        Me.GroupBoxCCMode.Controls.Add(Me.RadioButtonCCModeDND)
        Me.GroupBoxCCMode.Controls.Add(Me.RadioButtonCCModePRI)
        Me.GroupBoxCCMode.Controls.Add(Me.RadioButtonCCModeOff)
        Me.GroupBoxCCMode.Location = New System.Drawing.Point(7, 16)
        Me.GroupBoxCCMode.Name = "GroupBoxCCMode"
        Me.GroupBoxCCMode.Size = New System.Drawing.Size(80, 90)
        Me.GroupBoxCCMode.TabIndex = 0
        Me.GroupBoxCCMode.TabStop = False
        Me.GroupBoxCCMode.Text = "Mode"
        Me.ToolTip1.SetToolTip(Me.GroupBoxCCMode, "Close Call Mode Control")
        'CheckBoxASvc
        Me.CheckBoxASvc.AutoSize = True
        Me.CheckBoxASvc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxASvc.Location = New System.Drawing.Point(127, 94)
        Me.CheckBoxASvc.Name = "CheckBoxASvc"
        Me.CheckBoxASvc.Size = New System.Drawing.Size(55, 17)
        Me.CheckBoxASvc.TabIndex = 35
        Me.CheckBoxASvc.Text = "A-Svc"
        Me.ToolTip1.SetToolTip(Me.CheckBoxASvc, "Auto Services Scan on Start-Up")
        Me.CheckBoxASvc.UseVisualStyleBackColor = True
        'CheckBoxASrch
        Me.CheckBoxASrch.AutoSize = True
        Me.CheckBoxASrch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxASrch.Location = New System.Drawing.Point(68, 94)
        Me.CheckBoxASrch.Name = "CheckBoxASrch"
        Me.CheckBoxASrch.Size = New System.Drawing.Size(58, 17)
        Me.CheckBoxASrch.TabIndex = 34
        Me.CheckBoxASrch.Text = "A-Srch"
        Me.ToolTip1.SetToolTip(Me.CheckBoxASrch, "Auto Search on Start-Up")
        Me.CheckBoxASrch.UseVisualStyleBackColor = True
        'CheckBoxAScan
        Me.CheckBoxAScan.AutoSize = True
        Me.CheckBoxAScan.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CheckBoxAScan.Location = New System.Drawing.Point(8, 94)
        Me.CheckBoxAScan.Name = "CheckBoxAScan"
        Me.CheckBoxAScan.Size = New System.Drawing.Size(61, 17)
        Me.CheckBoxAScan.TabIndex = 33
        Me.CheckBoxAScan.Text = "A-Scan"
        Me.ToolTip1.SetToolTip(Me.CheckBoxAScan, "Auto Scan on Start-Up")
        Me.CheckBoxAScan.UseVisualStyleBackColor = True
        'GroupBoxRecord
        Me.GroupBoxRecord.Controls.Add(Me.ButtonPlaySaved)
        Me.GroupBoxRecord.Controls.Add(Me.GroupBoxRecAuto)
        Me.GroupBoxRecord.Controls.Add(Me.LabelAudioFile)
        Me.GroupBoxRecord.Controls.Add(Me.LabelAudioStatus)
        Me.GroupBoxRecord.Controls.Add(Me.ButtonPause)
        Me.GroupBoxRecord.Controls.Add(Me.ButtonPlay)
        Me.GroupBoxRecord.Controls.Add(Me.ButtonStop)
        Me.GroupBoxRecord.Controls.Add(Me.ButtonRecord)
        Me.GroupBoxRecord.Location = New System.Drawing.Point(217, 430)
        Me.GroupBoxRecord.Name = "GroupBoxRecord"
        Me.GroupBoxRecord.Size = New System.Drawing.Size(726, 53)
        Me.GroupBoxRecord.TabIndex = 52
        Me.GroupBoxRecord.TabStop = False
        Me.GroupBoxRecord.Text = "Audio Recorder and Player"
        Me.ToolTip1.SetToolTip(Me.GroupBoxRecord, "Audio Recorder and Player Controls")
        'GroupBoxRecAuto
        Me.GroupBoxRecAuto.Controls.Add(Me.CheckBoxAutoRecord)
        Me.GroupBoxRecAuto.Controls.Add(Me.CheckBoxAutoSplit)
        Me.GroupBoxRecAuto.Controls.Add(Me.CheckBoxAutoPause)
        Me.GroupBoxRecAuto.Location = New System.Drawing.Point(540, 10)
        Me.GroupBoxRecAuto.Name = "GroupBoxRecAuto"
        Me.GroupBoxRecAuto.Size = New System.Drawing.Size(180, 36)
        Me.GroupBoxRecAuto.TabIndex = 9
        Me.GroupBoxRecAuto.TabStop = False
        Me.GroupBoxRecAuto.Text = "Automatic Record Settings"
        Me.ToolTip1.SetToolTip(Me.GroupBoxRecAuto, "Automatic Record Settings")
        'LabelScan125
        Me.LabelScan125.AutoSize = True
        Me.LabelScan125.Font = New System.Drawing.Font("MS Reference Sans Serif", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelScan125.Location = New System.Drawing.Point(633, 319)
        Me.LabelScan125.Name = "LabelScan125"
        Me.LabelScan125.Size = New System.Drawing.Size(84, 20)
        Me.LabelScan125.TabIndex = 27
        Me.LabelScan125.Text = prog_short
        Me.LabelScan125.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.LabelScan125, "Scan125 by (C) Sam Example - Enjoy")
        'LabelStatusIntervalSetting
        Me.LabelStatusIntervalSetting.AutoSize = True
        Me.LabelStatusIntervalSetting.Location = New System.Drawing.Point(825, 324)
        Me.LabelStatusIntervalSetting.Name = "LabelStatusIntervalSetting"
        Me.LabelStatusIntervalSetting.Size = New System.Drawing.Size(127, 13)
        Me.LabelStatusIntervalSetting.TabIndex = 54
        Me.LabelStatusIntervalSetting.Text = "Auto/User Status Interval"
        Me.ToolTip1.SetToolTip(Me.LabelStatusIntervalSetting, "Indicates Current Status Polling Setting")
        'LabelSquelchIndicator
        Me.LabelSquelchIndicator.AutoSize = True
        Me.LabelSquelchIndicator.Location = New System.Drawing.Point(5, 10)
        Me.LabelSquelchIndicator.Name = "LabelSquelchIndicator"
        Me.LabelSquelchIndicator.Size = New System.Drawing.Size(46, 13)
        Me.LabelSquelchIndicator.TabIndex = 40
        Me.LabelSquelchIndicator.Text = "Squelch"
        Me.LabelSquelchIndicator.TextAlign = System.Drawing.ContentAlignment.TopCenter
        'LabelMute
        Me.LabelMute.AutoSize = True
        Me.LabelMute.Location = New System.Drawing.Point(147, 10)
        Me.LabelMute.Name = "LabelMute"
        Me.LabelMute.Size = New System.Drawing.Size(31, 13)
        Me.LabelMute.TabIndex = 41
        Me.LabelMute.Text = "Mute"
        'OpenFileDialog
        Me.OpenFileDialog.FileName = "OpenFileDialog"
        'GroupBoxBearcat
        Me.GroupBoxBearcat.Controls.Add(Me.ButtonStore)
        Me.GroupBoxBearcat.Controls.Add(Me.ButtonLO)
        Me.GroupBoxBearcat.Controls.Add(Me.ButtonTLO)
        Me.GroupBoxBearcat.Controls.Add(Me.LabelSquelchIndicator)
        Me.GroupBoxBearcat.Controls.Add(Me.LabelBearcat)
        Me.GroupBoxBearcat.Controls.Add(Me.LabelMute)
        Me.GroupBoxBearcat.Controls.Add(Me.ButtonAMFM)
        Me.GroupBoxBearcat.Location = New System.Drawing.Point(12, 220)
        Me.GroupBoxBearcat.Name = "GroupBoxBearcat"
        Me.GroupBoxBearcat.Size = New System.Drawing.Size(186, 60)
        Me.GroupBoxBearcat.TabIndex = 43
        Me.GroupBoxBearcat.TabStop = False
        'GroupBoxScanButtons
        Me.GroupBoxScanButtons.Controls.Add(Me.CheckBoxASvc)
        Me.GroupBoxScanButtons.Controls.Add(Me.CheckBoxASrch)
        Me.GroupBoxScanButtons.Controls.Add(Me.CheckBoxAScan)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonStepUp)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonStepDown)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonDropBank10)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonScanUp)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonDropBank9)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonScanServices)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonDropBank8)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonScanDown)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonDropBank7)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonDropBank6)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonDropBank5)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonScanCustom)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonScanBanks)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonHold)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonDropBank4)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonDropBank1)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonDropBank3)
        Me.GroupBoxScanButtons.Controls.Add(Me.ButtonDropBank2)
        Me.GroupBoxScanButtons.Location = New System.Drawing.Point(12, 280)
        Me.GroupBoxScanButtons.Name = "GroupBoxScanButtons"
        Me.GroupBoxScanButtons.Size = New System.Drawing.Size(186, 114)
        Me.GroupBoxScanButtons.TabIndex = 44
        Me.GroupBoxScanButtons.TabStop = False
        Me.GroupBoxScanButtons.Text = "Scan Control"
        'GroupBoxScannerVirtual
        Me.GroupBoxScannerVirtual.Controls.Add(Me.GroupBoxDisplay)
        Me.GroupBoxScannerVirtual.Controls.Add(Me.GroupBoxScanButtons)
        Me.GroupBoxScannerVirtual.Controls.Add(Me.GroupBoxBearcat)
        Me.GroupBoxScannerVirtual.Location = New System.Drawing.Point(416, 30)
        Me.GroupBoxScannerVirtual.Name = "GroupBoxScannerVirtual"
        Me.GroupBoxScannerVirtual.Size = New System.Drawing.Size(211, 398)
        Me.GroupBoxScannerVirtual.TabIndex = 45
        Me.GroupBoxScannerVirtual.TabStop = False
        Me.GroupBoxScannerVirtual.Text = "Scanner Virtual Console"
        'ColorDialog1
        Me.ColorDialog1.Color = System.Drawing.SystemColors.Control
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(916, 315)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Label1"
        Me.Label1.Visible = False
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Enabled = False
        Me.Label2.Location = New System.Drawing.Point(916, 329)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(39, 13)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Label2"
        Me.Label2.Visible = False
        'TimerRegistration
        Me.TimerRegistration.Interval = 600000
        'TimerBatMeter
        Me.TimerBatMeter.Interval = default_battery_meter_tick
        'TimerBatMeterSplash
        Me.TimerBatMeterSplash.Interval = default_battery_meter_splash_tick
        'FormMain
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(955, 488)
        Me.Controls.Add(Me.LabelStatusIntervalSetting)
        Me.Controls.Add(Me.TextBoxStatusTick)
        Me.Controls.Add(Me.GroupBoxRecord)
        Me.Controls.Add(Me.GroupBoxNotepad)
        Me.Controls.Add(Me.TextBoxLatency)
        Me.Controls.Add(Me.GroupBoxBandStepMode)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LabelScan125)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.GroupBoxScannerVirtual)
        Me.Controls.Add(Me.GroupBoxScanControls)
        Me.Controls.Add(Me.GroupBoxSearchCloseCall)
        Me.Controls.Add(Me.GroupBoxClock)
        Me.Controls.Add(Me.GroupBoxGlobalLockouts)
        Me.Controls.Add(Me.GroupBoxCloseCall)
        Me.Controls.Add(Me.GroupBoxPriorityMode)
        Me.Controls.Add(Me.GroupBoxBandPlan)
        Me.Controls.Add(Me.GroupBoxComPort)
        Me.Controls.Add(Me.GroupBoxControls)
        Me.Controls.Add(Me.MenuStripMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStripMain
        Me.MaximizeBox = False
        Me.Name = "FormMain"
        Me.MenuStripMain.ResumeLayout(False)
        Me.MenuStripMain.PerformLayout()
        CType(Me.TrackBarVolume, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxControls.ResumeLayout(False)
        Me.GroupBoxControls.PerformLayout()
        Me.GroupBoxKeyboard.ResumeLayout(False)
        Me.GroupBoxKeyboard.PerformLayout()
        Me.GroupBoxPowerResetRead.ResumeLayout(False)
        CType(Me.TrackBarBattery, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarBacklight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarContrast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarSquelch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxClock.ResumeLayout(False)
        Me.GroupBoxClock.PerformLayout()
        Me.GroupBoxComPort.ResumeLayout(False)
        Me.GroupBoxComPort.PerformLayout()
        Me.GroupBoxBandPlan.ResumeLayout(False)
        Me.GroupBoxBandPlan.PerformLayout()
        Me.GroupBoxPriorityMode.ResumeLayout(False)
        Me.GroupBoxPriorityMode.PerformLayout()
        Me.GroupBoxServiceBanks.ResumeLayout(False)
        Me.GroupBoxServiceBanks.PerformLayout()
        Me.GroupBoxScanBanks.ResumeLayout(False)
        Me.GroupBoxScanBanks.PerformLayout()
        Me.GroupBoxSearchBanks.ResumeLayout(False)
        Me.GroupBoxSearchBanks.PerformLayout()
        Me.GroupBoxGlobalLockouts.ResumeLayout(False)
        Me.GroupBoxSearchCloseCall.ResumeLayout(False)
        Me.GroupBoxSearchCloseCall.PerformLayout()
        Me.GroupBoxScanControls.ResumeLayout(False)
        Me.GroupBoxWeather.ResumeLayout(False)
        Me.GroupBoxWeather.PerformLayout()
        Me.GroupBoxDisplay.ResumeLayout(False)
        Me.GroupBoxDisplay.PerformLayout()
        Me.GroupBoxBandStepMode.ResumeLayout(False)
        Me.GroupBoxNotepad.ResumeLayout(False)
        Me.GroupBoxCloseCall.ResumeLayout(False)
        Me.GroupBoxCCBank.ResumeLayout(False)
        Me.GroupBoxCCLockout.ResumeLayout(False)
        Me.GroupBoxCCLockout.PerformLayout()
        Me.GroupBoxCCAlert.ResumeLayout(False)
        Me.GroupBoxCCAlert.PerformLayout()
        Me.GroupBoxCCBands.ResumeLayout(False)
        Me.GroupBoxCCBands.PerformLayout()
        Me.GroupBoxCCMode.ResumeLayout(False)
        Me.GroupBoxCCMode.PerformLayout()
        Me.GroupBoxRecord.ResumeLayout(False)
        Me.GroupBoxRecord.PerformLayout()
        Me.GroupBoxRecAuto.ResumeLayout(False)
        Me.GroupBoxRecAuto.PerformLayout()
        Me.GroupBoxBearcat.ResumeLayout(False)
        Me.GroupBoxBearcat.PerformLayout()
        Me.GroupBoxScanButtons.ResumeLayout(False)
        Me.GroupBoxScanButtons.PerformLayout()
        Me.GroupBoxScannerVirtual.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
