''' <summary>
''' Scanner data files: Save/Load Scanner Settings (.txt) with the PREV backup, Butel .RSF Save As
''' and Load, and the header check. Each round trip sets a state through the program, saves it,
''' changes the scanner through the program, loads the file and reads the scanner back.
''' </summary>
Public Class DataFileTests

    ''' <summary>
    ''' Shared by the class under the temp folder and never emptied, so files from earlier runs can
    ''' sit beside a test's own.
    ''' </summary>
    Private ReadOnly folder As String = Path.Combine(Path.GetTempPath(), "scan125-datafiles")

    ''' <summary>
    ''' xUnit builds an instance per test, so this runs before each one; Running starts FormMain
    ''' only when none is live, so one program and its scanner state carry across tests.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(folder)
        Program.Running()
    End Sub

    ''' <summary>
    ''' State A is saved, then state B is set so each checked value differs; the load path must
    ''' bring A back on the scanner, and SyncScanner reads it into FormMain's fields.
    ''' </summary>
    <Fact>
    Public Sub SettingsFileLoadPutsSavedStateBackOnScanner()
        Dim file As String = Path.Combine(folder, "settings.txt")
        Ui.Run(Sub()
                   SetState(True)
                   Program.Invoke("Scanner_Data_File_Save", file)
                   SetState(False)
                   ' As Load Scanner Settings does with autoprev on: the backup, then the read.
                   Dim directory As String = Main.file_directory
                   ' LoadPREVfile writes into a prev folder under file_directory, as the lookup
                   ' after Ui.Run shows; pointing it here keeps the backup in the test folder, and
                   ' the old path goes back before the read.
                   Main.file_directory = folder
                   Program.Invoke("LoadPREVfile")
                   Main.file_directory = directory
                   Program.Invoke("Scanner_Data_File_Read", file)
                   ' The bank names live in the program only; the rest is read back from the scanner.
                   Assert.Equal("City", Main.scan_banks_bank_name(1))
                   Assert.Equal("Air", Main.custom_scan_bank_name(2))
                   Program.Invoke("SyncScanner")
                   ' State B gave each of these another value, so none can pass by being left as
                   ' it was.
                   Assert.Equal({"9", "4", "10", "KY", "10", "99,1", "2", "2"}, {Main.volume, Main.squelch, Main.contrast, Main.backlight, Main.battery, Main.keystat, Main.band_plan, Main.priority_mode})
                   Assert.Equal({"2,0,1,101010,0", "-5,1", "0101000###", "0100000001", "1000000010"}, {Main.cc_settings, Main.scc_settings, Main.service_banks, Main.scan_banks, Main.custom_scan_banks})
                   Assert.Equal({"Tower", "01465200", "FM", "64", "3", "0", "1"}, Channel(7))
                   Assert.Equal({"01500000", "01600000"}, {Main.custom_scan_banks_start_freq(10), Main.custom_scan_banks_end_freq(10)})
                   ' Locked frequencies start at index 1, so Take(count + 1) spans index 0 to the
                   ' last filled one: a count of 3 takes indices 0 to 3 and skips stale entries
                   ' beyond.
                   Assert.Contains("01624000", Main.global_lockout_freq.Take(Main.global_lockout_freq_count + 1))
               End Sub)
        ' The backup holds the state from before the load.
        Dim backup As String = Directory.GetFiles(Path.Combine(folder, "prev"), "PREV*.txt").OrderBy(Function(f) IO.File.GetLastWriteTime(f)).Last()
        ' VOL=3 is state B's volume; the CrLf keeps a value such as VOL=30 from matching.
        Assert.Contains("VOL=3" & vbCrLf, IO.File.ReadAllText(backup))
    End Sub

    ''' <summary>
    ''' The same round trip through a .rsf file; channel 7 and range 10 are then emptied in the
    ''' program and read back from the scanner alone.
    ''' </summary>
    <Fact>
    Public Sub RsfLoadPutsSavedChannelsAndRangesBackOnScanner()
        Dim file As String = Path.Combine(folder, "channels.rsf")
        Ui.Run(Sub()
                   SetState(True)
                   Program.Invoke("RSF_Data_File_Save", file)
                   SetState(False)
                   Program.Invoke("RSF_Data_File_Read", file)
                   Assert.Equal("City", Main.scan_banks_bank_name(1))
                   ' Read back from the scanner into emptied fields.
                   For Each field As String() In {Main.scan_banks_chan_name, Main.scan_banks_freq, Main.scan_banks_mod, Main.scan_banks_tone, Main.scan_banks_delay, Main.scan_banks_lout, Main.scan_banks_pri}
                       field(7) = ""
                   Next
                   Main.custom_scan_banks_start_freq(10) = ""
                   Main.custom_scan_banks_end_freq(10) = ""
                   Main.Scan_Channel_Settings_Get(7)
                   Program.Invoke("Custom_Scan_Banks_Get_Settings", 10)
                   Assert.Equal({"Tower", "01465200", "FM", "64", "3", "0", "1"}, Channel(7))
                   Assert.Equal({"01500000", "01600000"}, {Main.custom_scan_banks_start_freq(10), Main.custom_scan_banks_end_freq(10)})
               End Sub)
    End Sub

    ''' <summary>
    ''' A .txt without its header, a .rsf without its header, and a .txt with the header but another
    ''' model's MDL line: each needs its own dialog and no scanner traffic.
    ''' </summary>
    <Fact>
    Public Sub FileWithoutItsHeaderOrForAnotherModelIsRefused()
        Dim text As String = Path.Combine(folder, "other.txt")
        Dim rsf As String = Path.Combine(folder, "other.rsf")
        Dim model As String = Path.Combine(folder, "model.txt")
        IO.File.WriteAllText(text, "Some other file" & vbCrLf & "VOL=1" & vbCrLf)
        ' The body holds a channel line, so a read that got past the header would log a CIN
        ' command.
        IO.File.WriteAllText(rsf, "Some other file" & vbCrLf & "[C-CHAN],7,""146.5200"",""X"",""FM""" & vbCrLf)
        ' The header line is the expected one, so only MDL=BC125AT against the running UBC125XLT
        ' can cause the refusal.
        IO.File.WriteAllText(model, "! Scan125 Scanner Data File - #scan125# - #full#" & vbCrLf & "MDL=BC125AT" & vbCrLf & "VOL=1" & vbCrLf)
        ' The log holds earlier tests' traffic, so only lines after this count are checked.
        Dim sent As Integer = LogLines().Length
        Ui.Dialogs.Clear()
        Ui.Run(Sub()
                   Program.Invoke("Scanner_Data_File_Read", text)
                   Program.Invoke("RSF_Data_File_Read", rsf)
                   Program.Invoke("Scanner_Data_File_Read", model)
               End Sub)
        Assert.Contains(Ui.Dialogs, Function(d) d.Contains("not a valid file.  Missing #scan125# header!"))
        Assert.Contains(Ui.Dialogs, Function(d) d.Contains("not a valid file.  Missing RS file V header!"))
        Assert.Contains(Ui.Dialogs, Function(d) d.Contains("is for a BC125AT scanner and not valid for your UBC125XLT scanner!"))
        Assert.DoesNotContain(LogLines().Skip(sent), Function(l) l.StartsWith("> VOL,") OrElse l.StartsWith("> CIN,"))
    End Sub

    <Fact>
    Public Sub PrevBackupsCycleUpToPrevnnnnMax()
        Dim dir As String = Path.Combine(folder, "cycle")
        If Directory.Exists(dir) Then Directory.Delete(dir, True)
        Directory.CreateDirectory(dir)
        Dim count As Integer
        Ui.Run(Sub()
                   Dim directory As String = Main.file_directory
                   Dim max As Integer = Main.prevnnnn_max
                   Main.file_directory = dir
                   Main.prevnnnn_max = 2
                   ' A non-public field, set by reflection; zero makes the numbering start at
                   ' PREV0001 whatever earlier tests left.
                   GetType(FormMain).GetField("prevnnnn", BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(Main, 0)
                   For i As Integer = 1 To 3
                       Program.Invoke("LoadPREVfile")
                   Next
                   ' Read before the directory and limit go back to the program's own values for
                   ' later tests.
                   count = CInt(Program.Field("prevnnnn"))
                   Main.file_directory = directory
                   Main.prevnnnn_max = max
               End Sub)
        Assert.Equal({"PREV0001.txt", "PREV0002.txt"}, Directory.GetFiles(Path.Combine(dir, "prev")).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Assert.Equal(1, count)
    End Sub

    ''' <summary>
    ''' State A (True) or another state B, set through the program's own setters, so the scanner
    ''' holds it: settings, bank enables, channel 7, search range 10, a global lockout, bank names.
    ''' </summary>
    Private Shared Sub SetState(ByVal a As Boolean)
        ' Each setter is reached by name through Send, so values go to the scanner as the program
        ' sends them; multi-part settings travel as one comma-separated string.
        Send("Volume_Set", If(a, "9", "3"))
        Send("Squelch_Set", If(a, "4", "1"))
        Send("Contrast_Set", If(a, "10", "5"))
        Send("Backlight_Set", If(a, "KY", "AO"))
        Send("Battery_Set", If(a, "10", "12"))
        Send("KeyStat_Set", If(a, "99,1", "0,0"))
        Send("Band_Plan_Set", If(a, "2", "1"))
        Send("Priority_Mode_Set_Plan", If(a, "2", "0"))
        Send("Close_Call_Settings_Set", If(a, "2,0,1,101010,0", "0,1,1,111111,1"))
        Send("Search_Close_Call_Settings_Set", If(a, "-5,1", "2,0"))
        Send("Service_Banks_Set", If(a, "0101000###", "0000000###"))
        Send("Scan_Banks_Set", If(a, "0100000001", "0000000000"))
        Send("Custom_Scan_Banks_Set", If(a, "1000000010", "0000000000"))
        Dim values As String() = If(a, {"Tower", "01465200", "FM", "64", "3", "0", "1"}, {"Other", "04000000", "AM", "0", "2", "1", "0"})
        Main.scan_banks_chan_name(7) = values(0)
        Main.scan_banks_freq(7) = values(1)
        Main.scan_banks_mod(7) = values(2)
        Main.scan_banks_tone(7) = values(3)
        Main.scan_banks_delay(7) = values(4)
        Main.scan_banks_lout(7) = values(5)
        Main.scan_banks_pri(7) = values(6)
        ' Sends slot 7 of the arrays, so they must be filled first; range 10 below works the same
        ' way.
        Main.Scan_Channel_Settings_Set(7)
        Main.custom_scan_banks_start_freq(10) = If(a, "01500000", "08060000")
        Main.custom_scan_banks_end_freq(10) = If(a, "01600000", "09600000")
        Main.Custom_Scan_Banks_Set_Settings(10)
        ' A locks the frequency and B unlocks it, so a load of A must lock it again.
        If a Then Main.Global_Lockout_Frequency_Set("01624000") Else Main.Global_Lockout_Frequency_Unlock("01624000")
        Main.scan_banks_bank_name(1) = If(a, "City", "Town")
        Main.custom_scan_bank_name(2) = If(a, "Air", "Sea")
    End Sub

    Private Shared Function Channel(ByVal n As Integer) As String()
        Return {Main.scan_banks_chan_name(n), Main.scan_banks_freq(n), Main.scan_banks_mod(n), Main.scan_banks_tone(n), Main.scan_banks_delay(n), Main.scan_banks_lout(n), Main.scan_banks_pri(n)}
    End Function

    ''' <summary>Calls a FormMain member chosen by name and argument count (some names are overloaded).</summary>
    Private Shared Sub Send(ByVal name As String, ParamArray args() As Object)
        ' Matches on name and argument count only; First throws when none match, and of two
        ' overloads with that count the first one found is used.
        GetType(FormMain).GetMethods(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public) _
            .First(Function(m) m.Name = name AndAlso m.GetParameters().Length = args.Length).Invoke(Main, args)
    End Sub

    Private Shared Function LogLines() As String()
        ' FileShare.ReadWrite lets the log be read while the program writes it; splitting on vbLf
        ' leaves any CR at each line's end, which doesn't affect the StartsWith checks.
        Using stream As New FileStream("scanner.log", FileMode.Open, FileAccess.Read, FileShare.ReadWrite), reader As New StreamReader(stream)
            Return reader.ReadToEnd().Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        End Using
    End Function

End Class
