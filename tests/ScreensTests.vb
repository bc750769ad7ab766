''' <summary>
''' The screens the main window opens: scan channels, custom search, global lockouts, close call
''' bank, band settings, notepad and frequency log, each run against the scanner's stand-in.
''' </summary>
Public Class ScreensTests

    ''' <summary>
    ''' xUnit makes an instance per test, so each test finds the program running and confirmation
    ''' dialogs answered OK unless it sets Cancel itself.
    ''' </summary>
    Public Sub New()
        If Not Program.IsRunning() Then Program.Start()
        Ui.Answer = "OK"
    End Sub

    ''' <summary>Runs one of a form's own members, as the event wired to it does.</summary>
    Private Shared Function Handler(ByVal target As Object, ByVal name As String, ParamArray args() As Object) As Object
        ' Looks the member up by name on the form's own type; GetMethod throws when the name is
        ' overloaded and gives Nothing when it is missing, so the Invoke fails.
        Return target.GetType().GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, args)
    End Function

    ''' <summary>Ends an edit of a grid cell as the grid does: the new value, then CellEndEdit.</summary>
    Private Shared Sub Edit(ByVal form As Form, ByVal grid As DataGridView, ByVal handlerName As String, ByVal column As Integer, ByVal row As Integer, ByVal value As Object)
        ' The value goes in before the handler runs, since the handler reads the cell it is told
        ' about.
        grid.Item(column, row).Value = value
        Handler(form, handlerName, grid, New DataGridViewCellEventArgs(column, row))
    End Sub

    Private Shared Function ScanChannels() As FormScanChannels
        ' My.Forms hands back a new instance once the old one is closed, so a closed Scan Channels
        ' window comes back fresh here; Show is called each time so the grid exists before any
        ' edit.
        Dim f As FormScanChannels = My.MyProject.Forms.FormScanChannels
        f.Show()
        Return f
    End Function

    Private Shared Sub EditChannel(ByVal channel As Integer, ByVal column As Integer, ByVal value As Object)
        Dim f As FormScanChannels = ScanChannels()
        ' Rows are zero-based and channels start at 1, so channel 301 is row 300; this holds only
        ' while the grid is in channel order.
        Edit(f, f.DataGridViewBank1, "DataGridViewBank1_CellEndEdit", column, channel - 1, value)
    End Sub

    Private Shared Sub SelectChannel(ByVal channel As Integer)
        ' Column 11 is the select check box; ticking it through an edit marks the channel for
        ' Delete, Copy, Move and Save.
        EditChannel(channel, 11, True)
    End Sub

    Private Shared Sub ClickRowHeader(ByVal form As Form, ByVal grid As DataGridView, ByVal handlerName As String, ByVal row As Integer)
        ' Column -1 is the row header, so this is a left click on the row's header.
        Handler(form, handlerName, grid, New DataGridViewCellMouseEventArgs(-1, row, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
    End Sub

    ''' <summary>Puts a channel on the scanner through the program.</summary>
    Private Shared Sub SetChannel(ByVal channel As Integer, ByVal name As String, ByVal freq As String, ByVal modulation As String)
        ' Tone 0, delay 2, lockout 0 and priority 0 are fixed; Process_Data then sends the
        ' channel's array entries to the scanner.
        Main.scan_banks_chan_name(channel) = name
        Main.scan_banks_freq(channel) = freq
        Main.scan_banks_mod(channel) = modulation
        Main.scan_banks_tone(channel) = "0"
        Main.scan_banks_delay(channel) = "2"
        Main.scan_banks_lout(channel) = "0"
        Main.scan_banks_pri(channel) = "0"
        ScanChannels().Process_Data(channel)
    End Sub

    ''' <summary>The channel as the scanner holds it: name, frequency, modulation, tone, delay,
    ''' lockout, priority.</summary>
    Private Shared Function OnScanner(ByVal channel As Integer) As String
        ' If the read leaves the frequency untouched, the returned string shows "?" instead of an
        ' old value.
        Main.scan_banks_freq(channel) = "?"
        Main.Scan_Channel_Settings_Get(channel)
        Return String.Join(",", Main.scan_banks_chan_name(channel), Main.scan_banks_freq(channel), Main.scan_banks_mod(channel), Main.scan_banks_tone(channel), Main.scan_banks_delay(channel), Main.scan_banks_lout(channel), Main.scan_banks_pri(channel))
    End Function

    ''' <summary>Holds the scanner on a frequency, as the tune buttons do, and reads what it receives.</summary>
    Private Shared Sub HoldOn(ByVal freq As String, ByVal modulation As String)
        ' Only frequency and modulation are given; Get_Reception_Status then refreshes fields such
        ' as current_frequency and current_channel.
        Main.QuickSearchHold(freq, "", modulation, "", "", "", "", "", "", "", "", "", "")
        Main.Get_Reception_Status()
    End Sub

    Private Shared Function LastDialog() As String
        ' Empty when no dialog was shown, so Contains checks fail plainly rather than throwing on
        ' an empty list.
        Return If(Ui.Dialogs.Count = 0, "", Ui.Dialogs(Ui.Dialogs.Count - 1))
    End Function

    ''' <summary>
    ''' Each column edit goes to the scanner on its own, then the whole channel is read back: 156.8
    ''' stored as 01568000, CTCSS row 2 as tone 76, delay 5, and priority ON as 1.
    ''' </summary>
    <Fact>
    Public Sub ScanChannelEditsAreWrittenAndReadBack()
        Ui.Run(Sub()
                   SetChannel(301, "", "00000000", "AUTO")
                   EditChannel(301, 3, "Tower")
                   EditChannel(301, 4, "156.8")
                   EditChannel(301, 5, "FM")
                   Dim table As FormCTCSSTable = My.MyProject.Forms.FormCTCSSTable
                   ' The CTCSS table opens during the column 6 edit, so the clicks are wired to
                   ' Shown beforehand; the header click at row -1 must be ignored, and row 2 is
                   ' the pick.
                   AddHandler table.Shown, Sub()
                                               Handler(table, "DataGridCTCSSTable_CellContentClick", table.DataGridCTCSSTable, New DataGridViewCellEventArgs(0, -1))
                                               Handler(table, "DataGridCTCSSTable_CellContentClick", table.DataGridCTCSSTable, New DataGridViewCellEventArgs(0, 2))
                                           End Sub
                   EditChannel(301, 6, "CTCSS")
                   EditChannel(301, 8, "5")
                   EditChannel(301, 10, "ON")
                   Assert.Equal("Tower,01568000,FM,76,5,0,1", OnScanner(301))
                   ' Column 7 shows the tone in the grid, "100.0" for that pick.
                   Assert.Equal("100.0", ScanChannels().DataGridViewBank1.Item(7, 300).Value)
                   EditChannel(301, 9, "LOCKED")
                   Assert.Equal("1", Split(OnScanner(301), ",")(5))
               End Sub)
    End Sub

    ''' <summary>
    ''' The first pick in a newly opened window goes through the grid's own ComboBox editing control
    ''' and EndEdit rather than Edit, so it follows the path a user's pick takes.
    ''' </summary>
    <Fact>
    Public Sub FirstModulationPickInANewWindowIsSent()
        Ui.Run(Sub()
                   SetChannel(302, "Pick", "01465200", "AUTO")
                   My.MyProject.Forms.FormScanChannels.Close()
                   Dim grid As DataGridView = ScanChannels().DataGridViewBank1
                   ' Column 5 is modulation; row 301 is channel 302.
                   grid.CurrentCell = grid.Item(5, 301)
                   grid.BeginEdit(True)
                   DirectCast(grid.EditingControl, ComboBox).SelectedItem = "FM"
                   grid.EndEdit()
                   Assert.Equal("FM", Split(OnScanner(302), ",")(2))
               End Sub)
    End Sub

    ''' <summary>
    ''' Bad input leaves both the cell and the scanner at 146.0000: "14x.5" fails the digit check
    ''' and "100" fails the band check.
    ''' </summary>
    <Fact>
    Public Sub ScanChannelFrequencyMustBeDigitsAndInBand()
        Ui.Run(Sub()
                   SetChannel(305, "Keep", "01460000", "FM")
                   Ui.Dialogs.Clear()
                   EditChannel(305, 4, "14x.5")
                   Assert.Contains("is not valid", LastDialog())
                   EditChannel(305, 4, "100")
                   Assert.Contains("out of band", LastDialog())
                   Assert.Equal("0146.0000", ScanChannels().DataGridViewBank1.Item(4, 304).Value)
                   Assert.Equal("01460000", Split(OnScanner(305), ",")(1))
                   ' The band list shown is the model's own.
                   Main.ubc125xlt = False
                   Main.bc125at = True
                   Try
                       Assert.True(Main.Check_out_of_band(1000000))
                       Assert.Contains("25 MHz to  54 MHz", LastDialog())
                   Finally
                       Main.bc125at = False
                       Main.ubc125xlt = True
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' "Fire,Dept" reads back as "Fire#Dept", and names are cut to 16 characters: "Sixteen letters
    ''' and more" keeps "Sixteen letters " with its trailing space.
    ''' </summary>
    <Fact>
    Public Sub ScanChannelNameKeepsValidCharactersAndLength()
        Ui.Run(Sub()
                   SetChannel(306, "", "01460000", "FM")
                   Ui.Dialogs.Clear()
                   EditChannel(306, 3, "Fire,Dept")
                   Assert.Contains("invalid characters", LastDialog())
                   Assert.Equal("Fire#Dept", Split(OnScanner(306), ",")(0))
                   EditChannel(306, 3, "Sixteen letters and more")
                   Assert.Contains("too long", Ui.Dialogs(Ui.Dialogs.Count - 1))
                   Assert.Equal("Sixteen letters ", Split(OnScanner(306), ",")(0))
               End Sub)
    End Sub

    ''' <summary>
    ''' With the flag off, channel 308 takes 462.125 while 307 holds it and no dialog appears; with
    ''' it on, 309 gets a warning naming 307's channel and the frequency as 0462.1250MHz.
    ''' </summary>
    <Fact>
    Public Sub DuplicateFrequencyWarnsOnlyWhenTurnedOn()
        Ui.Run(Sub()
                   SetChannel(307, "First", "04621250", "FM")
                   Main.duplicate_entry_warn_flag = False
                   Ui.Dialogs.Clear()
                   EditChannel(308, 4, "462.125")
                   Assert.Empty(Ui.Dialogs)
                   Main.duplicate_entry_warn_flag = True
                   Try
                       EditChannel(309, 4, "462.125")
                       Assert.Contains("First", LastDialog())
                       Assert.Contains("0462.1250MHz already exists", LastDialog())
                   Finally
                       Main.duplicate_entry_warn_flag = False
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' Cancel leaves the channel whole; OK resets it to a one-space name, 00000000, AUTO, tone 0,
    ''' delay 2, lockout 1 and priority 0, and clears the selection count.
    ''' </summary>
    <Fact>
    Public Sub DeleteAsksThenEmptiesTheSelectedChannel()
        Ui.Run(Sub()
                   SetChannel(310, "Gone", "01550000", "FM")
                   Dim f As FormScanChannels = ScanChannels()
                   SelectChannel(310)
                   Ui.Answer = "Cancel"
                   f.ButtonDelete.PerformClick()
                   Ui.Answer = "OK"
                   Assert.StartsWith("Gone,01550000", OnScanner(310))
                   f.ButtonDelete.PerformClick()
                   Assert.Equal(" ,00000000,AUTO,0,2,1,0", OnScanner(310))
                   Assert.Equal(0, Main.select_check_count)
               End Sub)
    End Sub

    ''' <summary>
    ''' Copy takes the selected channels and the row-header click picks the first target: row 311 is
    ''' channel 312, so Paste fills 312 and leaves 311, while Move fills the target and empties the
    ''' source.
    ''' </summary>
    <Fact>
    Public Sub CopyPasteAndMoveWriteTheTargetChannels()
        Ui.Run(Sub()
                   SetChannel(311, "Copied", "01571000", "FM")
                   SetChannel(312, "", "00000000", "AUTO")
                   SetChannel(313, "", "00000000", "AUTO")
                   Dim f As FormScanChannels = ScanChannels()
                   SelectChannel(311)
                   f.ButtonCopy.PerformClick()
                   ClickRowHeader(f, f.DataGridViewBank1, "DataGridViewBank1_RowHeaderMouseClick", 311)
                   f.ButtonPaste.PerformClick()
                   Assert.StartsWith("Copied,01571000,FM", OnScanner(312))
                   Assert.StartsWith("Copied,01571000,FM", OnScanner(311))
                   SelectChannel(312)
                   f.ButtonCopy.PerformClick()
                   ClickRowHeader(f, f.DataGridViewBank1, "DataGridViewBank1_RowHeaderMouseClick", 312)
                   f.ButtonMove.PerformClick()
                   Assert.StartsWith("Copied,01571000,FM", OnScanner(313))
                   Assert.StartsWith(" ,00000000", OnScanner(312))
                   ' Onto a range that overlaps the channels moved: 313 and 314 to 314 and 315.
                   SetChannel(314, "Next", "01574000", "FM")
                   ' Source 313 to 314, target 314 to 315: a move that wrote 314 before reading it
                   ' would copy "Copied" into 315 too, so 315 must hold "Next".
                   SelectChannel(313)
                   SelectChannel(314)
                   f.ButtonCopy.PerformClick()
                   ClickRowHeader(f, f.DataGridViewBank1, "DataGridViewBank1_RowHeaderMouseClick", 313)
                   f.ButtonMove.PerformClick()
                   Assert.StartsWith(" ,00000000", OnScanner(313))
                   Assert.StartsWith("Copied,01571000,FM", OnScanner(314))
                   Assert.StartsWith("Next,01574000,FM", OnScanner(315))
               End Sub)
    End Sub

    ''' <summary>
    ''' Typed as "lightHOUSE", the text still finds "Lighthouse", so the search ignores case; row
    ''' 313 is channel 314.
    ''' </summary>
    <Fact>
    Public Sub FindSelectsTheChannelHoldingTheText()
        Ui.Run(Sub()
                   SetChannel(314, "Lighthouse", "01566000", "FM")
                   Dim f As FormScanChannels = ScanChannels()
                   f.ButtonFind.PerformClick()
                   My.MyProject.Forms.FormFind.TextBoxFindText.Text = "lightHOUSE"
                   My.MyProject.Forms.FormFind.ButtonFind.PerformClick()
                   Assert.True(f.DataGridViewBank1.Rows(313).Selected)
                   My.MyProject.Forms.FormFind.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Tune holds the scanner on the current row's channel; the second half sorts by frequency so
    ''' row 314 is no longer channel 315, finds the row by the channel number in column 2, and tunes
    ''' from another frequency.
    ''' </summary>
    <Fact>
    Public Sub TuneHoldsTheScannerOnTheChannel()
        Ui.Run(Sub()
                   SetChannel(315, "Tuned", "01572000", "FM")
                   Dim f As FormScanChannels = ScanChannels()
                   f.DataGridViewBank1.CurrentCell = f.DataGridViewBank1.Item(3, 314)
                   f.ButtonTune.PerformClick()
                   Main.Get_Reception_Status()
                   Assert.Equal("315", Main.current_channel)
                   Assert.Equal("01572000", Main.current_frequency)
                   ' Sorted by frequency, the channel's row is no longer its number less one.
                   f.DataGridViewBank1.Sort(f.DataGridViewBank1.Columns(4), System.ComponentModel.ListSortDirection.Descending)
                   Dim row As DataGridViewRow = f.DataGridViewBank1.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(2).Value) = 315)
                   f.DataGridViewBank1.CurrentCell = row.Cells(3)
                   ' Held elsewhere first, so the second tune must move the scanner back to
                   ' channel 315.
                   HoldOn("01460000", "FM")
                   f.ButtonTune.PerformClick()
                   ' Sorted back by channel number so later tests can rely on row = channel - 1.
                   f.DataGridViewBank1.Sort(f.DataGridViewBank1.Columns(2), System.ComponentModel.ListSortDirection.Ascending)
                   Main.Get_Reception_Status()
                   Assert.Equal("315", Main.current_channel)
               End Sub)
    End Sub

    ''' <summary>
    ''' At 50 channels a bank, channel 316 is in bank 7 (301 to 350), hence SBN=07 in the text file;
    ''' a CSV row is frequency, modulation and name.
    ''' </summary>
    <Fact>
    Public Sub SaveToFileWritesTheSelectedChannelsAsTextOrCsv()
        Ui.Run(Sub()
                   SetChannel(316, "Saved", "01573000", "NFM")
                   Dim f As FormScanChannels = ScanChannels()
                   SelectChannel(316)
                   Handler(f, "Save_To_File", "channels.txt")
                   Assert.Contains(",Saved,01573000,NFM,0,2,0,0" & vbCrLf, File.ReadAllText("channels.txt"))
                   Assert.Contains("SBN=07,", File.ReadAllText("channels.txt"))
                   ' Selected again so the CSV save has the channel selected whatever the text
                   ' save did to the selection; CSV is switched off afterwards so later saves
                   ' write text.
                   SelectChannel(316)
                   f.CheckBoxCSV.Checked = True
                   Handler(f, "Save_To_File", "channels.csv")
                   f.CheckBoxCSV.Checked = False
                   Assert.Equal("0157.3000,NFM,Saved" & vbCrLf, File.ReadAllText("channels.csv"))
               End Sub)
    End Sub

    ''' <summary>
    ''' Bank 9 is channels 401 to 450, cleared in the program's arrays first so only the three set
    ''' below count; the header click on column 4 sorts the loaded bank, and Commit writes it back
    ''' as Low, High, then the empty channel.
    ''' </summary>
    <Fact>
    Public Sub SortBankOrdersItsChannelsOnTheScanner()
        Ui.Run(Sub()
                   For channel As Integer = 401 To 450
                       Main.scan_banks_chan_name(channel) = ""
                       Main.scan_banks_freq(channel) = "00000000"
                   Next
                   SetChannel(401, "High", "04500000", "FM")
                   SetChannel(402, "", "00000000", "AUTO")
                   SetChannel(403, "Low", "01600000", "FM")
                   ScanChannels()
                   Dim sort As FormBankSort = My.MyProject.Forms.FormBankSort
                   sort.Show()
                   sort.ButtonLoadBank9.PerformClick()
                   Handler(sort, "DataGridViewBank_CellMouseClick", sort.DataGridViewBank, New DataGridViewCellMouseEventArgs(4, -1, 0, 0, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)))
                   sort.ButtonCommit.PerformClick()
                   Assert.StartsWith("Low,01600000", OnScanner(401))
                   Assert.StartsWith("High,04500000", OnScanner(402))
                   Assert.StartsWith(" ,00000000", OnScanner(403))
               End Sub)
    End Sub

    ''' <summary>
    ''' Reset first so range 3 (row 2) starts from its default; the start 31 reaches the scanner as
    ''' 00310000, the saved file lists it in CSP and CBN lines, and a second reset restores 00302000
    ''' and an empty name.
    ''' </summary>
    <Fact>
    Public Sub CustomSearchRangeIsWrittenAndResetToDefault()
        Ui.Run(Sub()
                   Dim f As FormCustomSearch = My.MyProject.Forms.FormCustomSearch
                   f.Show()
                   f.ButtonResetDefaults.PerformClick()
                   Edit(f, f.DataGridViewCustomSearch, "DataGridViewCustomSearch_CellEndEdit", 1, 2, "Low band")
                   Edit(f, f.DataGridViewCustomSearch, "DataGridViewCustomSearch_CellEndEdit", 2, 2, "31")
                   ' Blanked so only Custom_Scan_Banks_Get_Settings can refill it from the
                   ' scanner.
                   Main.custom_scan_banks_start_freq(3) = ""
                   Program.Invoke("Custom_Scan_Banks_Get_Settings", 3)
                   Assert.Equal("00310000", Main.custom_scan_banks_start_freq(3))
                   Assert.Equal("Low band", Main.custom_scan_bank_name(3))
                   Handler(f, "Save_Custom_Search_Settings", "search.txt")
                   Assert.Contains("CSP=03,00310000,00499999" & vbCrLf, File.ReadAllText("search.txt"))
                   Assert.Contains("CBN=03,Low band" & vbCrLf, File.ReadAllText("search.txt"))
                   f.ButtonResetDefaults.PerformClick()
                   Program.Invoke("Custom_Scan_Banks_Get_Settings", 3)
                   Assert.Equal("00302000", Main.custom_scan_banks_start_freq(3))
                   Assert.Equal("", Main.custom_scan_bank_name(3))
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Row 3 is range 4, whose start after the reset is 00500000; a start of 88 is refused with a
    ''' dialog, and both the scanner and the cell keep 50 MHz.
    ''' </summary>
    <Fact>
    Public Sub CustomSearchStartMustStayBelowEnd()
        Ui.Run(Sub()
                   Dim f As FormCustomSearch = My.MyProject.Forms.FormCustomSearch
                   f.Show()
                   f.ButtonResetDefaults.PerformClick()
                   Ui.Dialogs.Clear()
                   Edit(f, f.DataGridViewCustomSearch, "DataGridViewCustomSearch_CellEndEdit", 2, 3, "88")
                   Assert.Contains("must be lower the End Frequency", LastDialog())
                   Program.Invoke("Custom_Scan_Banks_Get_Settings", 4)
                   Assert.Equal("00500000", Main.custom_scan_banks_start_freq(4))
                   Assert.Equal("0050.0000", f.DataGridViewCustomSearch.Item(2, 3).Value)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' The list is read from the scanner before the window opens so the grid and the array agree;
    ''' entries start at index 1, so grid row = index - 1, and a missing entry gives -2, which fails
    ''' row &gt;= 0.
    ''' </summary>
    <Fact>
    Public Sub GlobalLockoutsAddSaveAndDelete()
        Ui.Run(Sub()
                   Main.Lockout_Freqs_Get()
                   Dim f As FormGlobalLockouts = My.MyProject.Forms.FormGlobalLockouts
                   f.Show()
                   f.TextBoxAddFreq.Text = "460.1125"
                   f.ButtonAddFreq.PerformClick()
                   Dim row As Integer = Array.IndexOf(Main.global_lockout_freq, "04601125") - 1
                   Assert.True(row >= 0)
                   Assert.Equal("0460.1125", f.DataGridViewGlobalLockouts.Item(1, row).Value)
                   ' Ticking column 2 selects the row for both the save and the delete.
                   Edit(f, f.DataGridViewGlobalLockouts, "DataGridViewGlobalLockouts_CellEndEdit", 2, row, True)
                   Handler(f, "Global_Lockout_frequencies_SaveToFile", "lockouts.txt")
                   ' LOF numbers count from 001 at row 0, so row 4 would write LOF=005,04601125;
                   ' EndsWith needs it to be the last line.
                   Assert.EndsWith("LOF=" & CStr(row + 1).PadLeft(3, "0"c) & ",04601125" & vbCrLf, File.ReadAllText("lockouts.txt"))
                   Ui.Answer = "Cancel"
                   f.ButtonDelete.PerformClick()
                   Ui.Answer = "OK"
                   ' Read again so the check sees the scanner's list, not only the program's copy.
                   Main.Lockout_Freqs_Get()
                   Assert.Contains("04601125", Main.global_lockout_freq)
                   f.ButtonDelete.PerformClick()
                   Assert.DoesNotContain("04601125", Main.global_lockout_freq.Take(Main.global_lockout_freq_count + 1))
                   Assert.Equal(0, Main.lof_select_check_count)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' The grid shows the registers read from the scanner: the first at 146.52 with tone 100.0, the
    ''' second at 121.5 AM with no tone; storing takes two steps, CC Store on a register, then Store
    ''' in Scan Channels on the target row, here row 489, which is channel 490.
    ''' </summary>
    <Fact>
    Public Sub CloseCallBankReadsStoresAndClears()
        Ui.Run(Sub()
                   SetChannel(490, "", "00000000", "AUTO")
                   Main.ButtonCCBank.PerformClick()
                   Dim f As FormCloseCallBank = My.MyProject.Forms.FormCloseCallBank
                   Dim grid As DataGridView = f.DataGridViewCCBank
                   Assert.Equal("0146.5200", grid.Item(1, 0).Value)
                   Assert.Equal("100.0", grid.Item(3, 0).Value)
                   Assert.Equal("0121.5000", grid.Item(1, 1).Value)
                   Assert.Equal("AM", grid.Item(2, 1).Value)
                   Assert.Equal("00000", grid.Item(3, 1).Value)
                   ' CC store of register 2 into channel 490.
                   ClickRowHeader(f, grid, "DataGridViewCCBank_RowHeaderMouseClick", 1)
                   f.ButtonCCStore.PerformClick()
                   Dim channels As FormScanChannels = ScanChannels()
                   ClickRowHeader(channels, channels.DataGridViewBank1, "DataGridViewBank1_RowHeaderMouseClick", 489)
                   channels.ButtonStore.PerformClick()
                   Assert.StartsWith("CC2--", OnScanner(490))
                   Assert.Contains(",01215000,AM,", OnScanner(490))
                   ' A second store of the same register finds it in channel 490.
                   Ui.Dialogs.Clear()
                   ' Cancel on the "already stored" dialog must drop the store, so nothing is left
                   ' pending.
                   Ui.Answer = "Cancel"
                   f.ButtonCCStore.PerformClick()
                   Ui.Answer = "OK"
                   Assert.Contains("already stored in channel 490", LastDialog())
                   Assert.False(Main.store_cc_pending)
                   f.ButtonClearBank.PerformClick()
                   f.Close()
                   Assert.True(Main.Enabled)
                   ' My.Forms gives a new instance after the close, so the cleared bank is read
                   ' afresh and the first register shows zero.
                   f = My.MyProject.Forms.FormCloseCallBank
                   f.Show()
                   Assert.Equal("0000.0000", f.DataGridViewCCBank.Item(1, 0).Value)
                   f.Close()
               End Sub)
    End Sub

    ''' <summary>
    ''' Rows are bands less one: row 24 is band 25, row 2 band 3, row 0 band 1; reopening after
    ''' changing the program's copy shows the grid reads the scanner, and DEFAULT in Finally puts
    ''' bands 25 and 3 back.
    ''' </summary>
    <Fact>
    Public Sub BandSettingsReadEveryBandAndWriteAChange()
        Ui.Run(Sub()
                   Dim f As FormBandSettings = My.MyProject.Forms.FormBandSettings
                   f.Show()
                   Edit(f, f.DataGridViewBands, "DataGridViewBands_CellEndEdit", 1, 24, "06.25")
                   Edit(f, f.DataGridViewBands, "DataGridViewBands_CellEndEdit", 2, 2, "AM")
                   ' A step the scanner's menu doesn't list for band 1: one round of the menu keeps its own.
                   Edit(f, f.DataGridViewBands, "DataGridViewBands_CellEndEdit", 1, 0, "20.00")
                   f.Close()
                   ' As at a new start: the program's own copy back at the defaults.
                   Main.band_step(1, 25) = "12.50"
                   Main.band_mod(1, 3) = "FM"
                   f = My.MyProject.Forms.FormBandSettings
                   f.Show()
                   Try
                       Assert.Equal("06.25", f.DataGridViewBands.Item(1, 24).Value)
                       Assert.Equal("AM", f.DataGridViewBands.Item(2, 2).Value)
                       ' Band 1 keeps 05.00 after the 20.00 edit.
                       Assert.Equal("05.00", f.DataGridViewBands.Item(1, 0).Value)
                   Finally
                       Edit(f, f.DataGridViewBands, "DataGridViewBands_CellEndEdit", 1, 24, "DEFAULT")
                       Edit(f, f.DataGridViewBands, "DataGridViewBands_CellEndEdit", 2, 2, "DEFAULT")
                       f.Close()
                   End Try
               End Sub)
    End Sub

    ''' <summary>
    ''' The count taken before logging proves exactly one line was added to scan125-frequency.log;
    ''' Cancel on the clear keeps the text, and OK empties both notepad_text and the box.
    ''' </summary>
    <Fact>
    Public Sub NotepadLogsCurrentAndClears()
        Ui.Run(Sub()
                   HoldOn("01568000", "FM")
                   Main.ButtonNotepadViewEdit.PerformClick()
                   Dim f As FormNotepad = My.MyProject.Forms.FormNotepad
                   Assert.True(f.Visible)
                   ' The log may not exist yet on a first run.
                   Dim logged As Integer = If(File.Exists("scan125-frequency.log"), File.ReadAllLines("scan125-frequency.log").Length, 0)
                   Main.ButtonLogCurrent.PerformClick()
                   Assert.Contains(",0156.8000, FM,", f.txtNotepad.Text)
                   Assert.Contains(",0156.8000, FM,", File.ReadAllLines("scan125-frequency.log").Last())
                   Assert.Equal(logged + 1, File.ReadAllLines("scan125-frequency.log").Length)
                   Ui.Answer = "Cancel"
                   f.butNotepadClear.PerformClick()
                   Ui.Answer = "OK"
                   Assert.NotEqual("", Main.notepad_text)
                   f.butNotepadClear.PerformClick()
                   Assert.Equal("", Main.notepad_text)
                   Assert.Equal("", f.txtNotepad.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' With AutoLog off, only explicit actions add lines: Log Current keeps typed text and a
    ''' double-click stamps the held frequency; Close writes the notepad to note_file, and Start
    ''' brings the program back for later tests, both outside Ui.Run since they call it themselves.
    ''' </summary>
    <Fact>
    Public Sub NotepadKeepsTypedTextAndADoubleClickStampsALine()
        ' As a user sees it: after the first status poll has filled the display.
        Assert.True(Ui.WaitFor(Function() Main.screen_tag_name IsNot Nothing))
        Ui.Run(Sub()
                   Main.ButtonNotepadViewEdit.PerformClick()
                   Dim f As FormNotepad = My.MyProject.Forms.FormNotepad
                   f.CheckBoxAutoLog.Checked = False
                   f.txtNotepad.AppendText("my own note" & vbCrLf)
                   HoldOn("01571000", "FM")
                   Main.ButtonLogCurrent.PerformClick()
                   Assert.Contains("my own note", f.txtNotepad.Text)
                   HoldOn("01572000", "FM")
                   Handler(f, "txtNotepad_MouseDoubleClick", f.txtNotepad, New MouseEventArgs(MouseButtons.Left, 2, 5, 5, 0))
                   Assert.Contains(",0157.2000, FM,", f.txtNotepad.Text)
               End Sub)
        Program.Close()
        Assert.Contains("my own note", File.ReadAllText(FormMain.note_file))
        Program.Start()
    End Sub

    ''' <summary>
    ''' With AutoLog on, a held frequency must add a line by itself; the wait runs outside Ui.Run,
    ''' leaving the UI thread free while it polls, and Finally turns AutoLog off and tunes away so
    ''' later tests aren't logged.
    ''' </summary>
    <Fact>
    Public Sub NotepadAutoLogsActivity()
        Ui.Run(Sub()
                   Dim f As FormNotepad = My.MyProject.Forms.FormNotepad
                   f.Show()
                   f.CheckBoxAutoLog.Checked = True
                   HoldOn("04625625", "FM")
               End Sub)
        Try
            Assert.True(Ui.WaitFor(Function() Main.notepad_text.Contains(",0462.5625, FM,")))
            ' Ui.Run returns the function's value; the newest line holding the frequency is the
            ' one checked.
            Assert.Contains("AE,", Ui.Run(Function() Main.notepad_text.Split(CChar(vbLf)).Last(Function(l) l.Contains("0462.5625"))))
        Finally
            Ui.Run(Sub()
                       My.MyProject.Forms.FormNotepad.CheckBoxAutoLog.Checked = False
                       HoldOn("01460000", "FM")
                   End Sub)
        End Try
    End Sub

    ''' <summary>
    ''' With autosave on, Log Current adds the held frequency to autosaved_frequency; slots start at
    ''' 1, so grid row = slot - 1; a double-click on the row tunes back after a hold elsewhere, and
    ''' Clear empties the list and sets the next slot to 1.
    ''' </summary>
    <Fact>
    Public Sub AutosavedEntryTunesAndClears()
        Ui.Run(Sub()
                   Dim f As FormNotepad = My.MyProject.Forms.FormNotepad
                   f.Show()
                   f.CheckBoxAutosave.Checked = True
                   HoldOn("01215000", "AM")
                   Main.ButtonLogCurrent.PerformClick()
                   Dim slot As Integer = Array.LastIndexOf(Main.autosaved_frequency, "01215000")
                   Assert.True(slot > 0)
                   Assert.Equal("0121.5000", f.DataGridViewAutosaved.Item(2, slot - 1).Value)
                   HoldOn("01460000", "FM")
                   Handler(f, "DataGridViewAutosaved_CellDoubleClick", f.DataGridViewAutosaved, New DataGridViewCellEventArgs(2, slot - 1))
                   Main.Get_Reception_Status()
                   Assert.Equal("01215000", Main.current_frequency)
                   f.ButtonAutosavedClear.PerformClick()
                   Assert.DoesNotContain("01215000", Main.autosaved_frequency)
                   Assert.Equal(1, Main.autosaved_next_location)
               End Sub)
    End Sub

    ''' <summary>
    ''' Holding Ctrl while clicking the notepad button opens the frequency log instead, and it is
    ''' released at once so later clicks aren't Ctrl-clicks; Refresh must show the first line by
    ''' hand, AutoRefresh index 1 must show the second with no click, and Finally closes the window
    ''' either way.
    ''' </summary>
    <Fact>
    Public Sub FrequencyLogRefreshesByHandAndByTimer()
        Ui.Run(Sub()
                   Ui.HoldCtrl(True)
                   Main.ButtonNotepadViewEdit.PerformClick()
                   Ui.HoldCtrl(False)
                   Dim f As FormFreqLog = My.MyProject.Forms.FormFreqLog
                   Assert.True(f.Visible)
                   HoldOn("01569000", "FM")
                   Main.ButtonLogCurrent.PerformClick()
                   f.ButtonRefresh.PerformClick()
                   Assert.Contains(",0156.9000, FM,", f.TextBoxFreqLog.Text)
                   f.ComboBoxAutoRefresh.SelectedIndex = 1
                   HoldOn("01570000", "FM")
                   Main.ButtonLogCurrent.PerformClick()
               End Sub)
        Try
            Assert.True(Ui.WaitFor(Function() My.MyProject.Forms.FormFreqLog.TextBoxFreqLog.Text.Contains(",0157.0000, FM,"), 15))
        Finally
            Ui.Run(Sub() My.MyProject.Forms.FormFreqLog.Close())
        End Try
    End Sub

End Class
