' Stand-in for the scanner device: its keys, menus and display. KEY and QSH change what the
' scanner is doing; STS shows it as six 16-character lines, GLG as the reception fields.
'
' Keys, as the program uses them:
'   S bank scan, R custom search, F then R service search
'   H hold / resume; in hold, digits then H (or E) go to that channel, or to that frequency in
'     MHz when a "." was typed
'   "." in hold with nothing typed shows the close call hits, register 1; "<" and ">" step
'     through them (10 registers, wrapping)
'   "<" ">" in hold: previous / next channel or frequency step; in a menu: previous / next item
'   digits while scanning: turn that bank (0 = bank 10) on or off for the running scan
'   L in hold: no lockout -> temporary lockout (TL/O) -> lockout (L/O) -> none
'   F then E opens the menu; E enters an item; H leaves the menu; F then 9 swaps AM/FM for the
'     band of the held frequency
' Menu: "Close Call Hits" > "Clear Hits" > "No"/"Yes"; "Modulation" and "Step Size" list the
' 25 bands of the current band plan ("25-28M" + value from the 9th character); E on a band lists
' its choices ("Modulation AM", " 6.25kHz", ...) and E on a choice stores it.
' STS puts the highlighted menu line on line 3 with the 16-star attribute.
Partial Public Class Scanner

    Private Enum ScanKind
        Bank
        Search
        Service
    End Enum

    ' The scan that runs, or that H resumes after a hold.
    Private scanning As ScanKind
    Private held As Boolean
    ' In hold: the channel (1-500), or 0 for a frequency hold on holdFreq.
    Private holdChannel As Integer
    Private holdFreq, holdMod, holdTitle As String
    ' Where a bank scan stops when held.
    Private scanChannel As Integer
    Private functionKey As Boolean
    Private entry As String
    ' Close call hits register shown, or 0.
    Private ccRegister As Integer
    ' "" when no menu is open; else "TOP", "CC", "CLEAR", "BANDS" or "CHOICES".
    Private menu As String
    Private menuIndex As Integer
    Private menuKind As String  ' "MOD" or "STEP" for BANDS and CHOICES
    Private menuBand As Integer
    Private tempChannels As HashSet(Of Integer)
    Private tempFreqs As HashSet(Of String)

    ' Transmitters on the air around the scanner: the frequencies its close call hits hold at
    ' power-on.
    Private Shared ReadOnly OnAir As String() = {"01465200", "01215000", "04625625"}
    Private Shared ReadOnly TopMenu As String() = {"(unused 1)", "Close Call Hits", "(unused 3)", "Modulation", "Step Size"}
    Private Shared ReadOnly StepCodes As String() = {"05.00", "06.25", "08.33", "10.00", "12.50", "20.00"}
    Private Shared ReadOnly StepTexts As String() = {" 5.0 kHz", " 6.25kHz", " 8.33kHz", "10.0 kHz", "12.5 kHz", "20.0 kHz"}
    ' Band edges in MHz, as the program's AM/FM button reads them (bands 1 to 25).
    Private Shared ReadOnly BandLow As Double() = {25, 28, 30.2, 50, 80, 83, 84, 108, 137, 138, 144, 146, 156, 157.4375, 158, 160.6, 162.0312, 162.6, 225, 400, 440, 450, 466, 470, 806}
    Private Shared ReadOnly BandHigh As Double() = {28, 30.2, 50, 80, 83, 84, 88, 137, 138, 144, 146, 156, 157.4375, 158, 160.6, 162.0312, 162.6, 174, 400, 440, 450, 466, 470, 512, 960}

    Private Sub ResetDisplay()
        scanning = ScanKind.Bank
        held = False
        holdChannel = 1
        holdFreq = "00000000"
        holdMod = "AUTO"
        holdTitle = ""
        scanChannel = 1
        functionKey = False
        entry = ""
        ccRegister = 0
        menu = ""
        tempChannels = New HashSet(Of Integer)
        tempFreqs = New HashSet(Of String)
    End Sub

    Private Function KeyCommand(a As String()) As String
        If a.Length <> 3 OrElse a(2) <> "P" OrElse a(1).Length <> 1 OrElse Not "0123456789.EFHSRL<>".Contains(a(1)) Then Return "KEY,NG"
        Press(a(1))
        Return "KEY,OK"
    End Function

    Private Sub Press(k As String)
        If menu <> "" Then
            MenuKey(k)
            Return
        End If
        If functionKey Then
            functionKey = False
            Select Case k
                Case "E" : OpenMenu("TOP", 0) : Return
                Case "R" : StartScan(ScanKind.Service) : Return
                Case "9" : SwapBandModulation() : Return
                Case "F" : Return
            End Select
        End If
        Select Case k
            Case "F" : functionKey = True
            Case "S" : StartScan(ScanKind.Bank)
            Case "R" : StartScan(ScanKind.Search)
            Case "H" : HoldKey()
            Case "E" : If held AndAlso ccRegister = 0 AndAlso entry <> "" Then EnterTyped()
            Case "L" : LockKey()
            Case "<", ">" : StepKey(If(k = ">", 1, -1))
            Case "."
                If held AndAlso ccRegister = 0 AndAlso entry = "" Then
                    ccRegister = 1
                ElseIf held AndAlso ccRegister = 0 AndAlso Not entry.Contains(".") Then
                    entry &= "."
                End If
            Case Else ' digits
                If Not held Then
                    ToggleBank(If(k = "0", 10, CInt(k)))
                ElseIf ccRegister = 0 AndAlso entry.Length < 9 Then
                    entry &= k
                End If
        End Select
    End Sub

    Private Sub StartScan(kind As ScanKind)
        menu = ""
        ccRegister = 0
        functionKey = False
        entry = ""
        held = False
        scanning = kind
    End Sub

    Private Sub HoldKey()
        If ccRegister > 0 Then
            ccRegister = 0
        ElseIf held AndAlso entry <> "" Then
            EnterTyped()
        ElseIf held Then
            held = False
        Else
            held = True
            Select Case scanning
                Case ScanKind.Bank
                    holdChannel = scanChannel
                Case ScanKind.Search
                    ' Stops at the start of the first custom search range that is on.
                    Dim bank As Integer = settings("CSG").IndexOf("0"c) + 1
                    holdChannel = 0
                    holdFreq = searchStart(If(bank = 0, 1, bank))
                    holdMod = "AUTO"
                Case ScanKind.Service
                    holdChannel = 0
                    holdMod = "AUTO"
            End Select
            holdTitle = ScanTitle()
        End If
    End Sub

    ''' <summary>Goes to the channel number or the frequency (MHz, with ".") typed in hold.</summary>
    Private Sub EnterTyped()
        Dim value As Decimal
        If entry.Contains(".") Then
            If Decimal.TryParse(entry, NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture, value) AndAlso value > 0 AndAlso value < 10000 Then
                holdChannel = 0
                holdFreq = CLng(Math.Round(value * 10000)).ToString("00000000")
                holdMod = "AUTO"
                holdTitle = "Direct Entry"
            End If
        ElseIf Decimal.TryParse(entry, value) AndAlso value >= 1 AndAlso value <= 500 Then
            holdChannel = CInt(value)
            scanChannel = holdChannel
        End If
        entry = ""
    End Sub

    Private Sub StepKey(direction As Integer)
        If ccRegister > 0 Then
            ccRegister = (ccRegister + 9 + direction) Mod 10 + 1
        ElseIf held AndAlso holdChannel > 0 Then
            holdChannel = (holdChannel + 499 + direction) Mod 500 + 1
            scanChannel = holdChannel
        ElseIf held Then
            Dim band As Integer = BandOf(holdFreq)
            Dim code As String = If(band = 0, "05.00", bandStep(Plan(), band))
            Dim stepHz As Double = If(code = "08.33", 25000 / 3, Double.Parse(code, CultureInfo.InvariantCulture) * 1000)
            ' To the next point of the band's step grid (the frequency is kept to 100 Hz).
            Dim k As Double = CLng(holdFreq) * 100 / stepHz
            k = If(direction > 0, Math.Floor(k + 0.02) + 1, Math.Ceiling(k - 0.02) - 1)
            Dim units As Long = CLng(Math.Round(k * stepHz / 100, MidpointRounding.AwayFromZero))
            If units > 0 AndAlso units <= 99999999 Then holdFreq = units.ToString("00000000")
        End If
        ' While scanning, "<" and ">" only set the scan direction, which nothing reads back.
    End Sub

    ''' <summary>Turns a bank of the running scan on or off ("0" in the bank string is on).</summary>
    Private Sub ToggleBank(bank As Integer)
        Dim words As String() = {"SCG", "CSG", "SSG"}
        Dim word As String = words(CInt(scanning))
        Dim banks As Char() = settings(word).ToCharArray()
        If bank > banks.Length Then Return
        banks(bank - 1) = If(banks(bank - 1) = "0"c, "1"c, "0"c)
        settings(word) = New String(banks)
    End Sub

    ''' <summary>0 none, 1 temporary lockout, 2 lockout, for what is held.</summary>
    Private Function LockState() As Integer
        If Not held OrElse ccRegister > 0 Then Return 0
        If holdChannel > 0 Then
            If tempChannels.Contains(holdChannel) Then Return 1
            Return If(channels(holdChannel)(5) = "1", 2, 0)
        End If
        If tempFreqs.Contains(holdFreq) Then Return 1
        Return If(lockouts.Contains(holdFreq), 2, 0)
    End Function

    ''' <summary>L: none -> TL/O -> L/O -> none. A channel's L/O is its CIN lockout field; a
    ''' frequency's L/O is an entry in the global lockout list.</summary>
    Private Sub LockKey()
        Dim state As Integer = LockState()
        If Not held OrElse ccRegister > 0 Then Return
        If holdChannel > 0 Then
            Select Case state
                Case 0 : tempChannels.Add(holdChannel)
                Case 1 : tempChannels.Remove(holdChannel) : channels(holdChannel)(5) = "1"
                Case 2 : channels(holdChannel)(5) = "0"
            End Select
        Else
            Select Case state
                Case 0 : tempFreqs.Add(holdFreq)
                Case 1
                    tempFreqs.Remove(holdFreq)
                    If Not lockouts.Contains(holdFreq) Then lockouts.Add(holdFreq)
                Case 2 : lockouts.Remove(holdFreq)
            End Select
        End If
    End Sub

    ''' <summary>F 9: AM becomes FM (and FM AM) for the band of the held frequency; the air band
    ''' (band 8) stays AM. A held frequency then follows its band.</summary>
    Private Sub SwapBandModulation()
        If Not held OrElse ccRegister > 0 Then Return
        Dim freq As String = If(holdChannel > 0, channels(holdChannel)(1), holdFreq)
        Dim band As Integer = BandOf(freq)
        If band = 0 OrElse band = 8 Then Return
        bandMod(Plan(), band) = If(bandMod(Plan(), band) = "AM", "FM", "AM")
        If holdChannel = 0 Then holdMod = "AUTO"
    End Sub

    Private Function QuickHoldCommand(a As String()) As String
        ' QSH,freq,rsv,mod,att,dly,rsv,code_search,bsc,rep,rsv,agc_analog,agc_digital,p25waiting
        If a.Length <> 14 OrElse Not IsFreq(a(1)) OrElse a(1) = "00000000" _
            OrElse Array.IndexOf({"AUTO", "AM", "FM", "NFM", "-"}, a(3)) < 0 Then Return "QSH,NG"
        StartScan(scanning)
        held = True
        holdChannel = 0
        holdFreq = a(1)
        holdMod = If(a(3) = "-", "AUTO", a(3))
        holdTitle = "Quick Search"
        Return "QSH,OK"
    End Function

    ' ---- menus ----

    Private Sub OpenMenu(name As String, index As Integer)
        menu = name
        menuIndex = index
    End Sub

    Private Sub MenuKey(k As String)
        Dim count As Integer = MenuItems().Length
        Select Case k
            Case ">" : menuIndex = (menuIndex + 1) Mod count
            Case "<" : menuIndex = (menuIndex + count - 1) Mod count
            Case "E" : MenuEnter()
            Case "H" : menu = ""
            Case "S" : StartScan(ScanKind.Bank)
            Case "R" : StartScan(ScanKind.Search)
        End Select
    End Sub

    Private Sub MenuEnter()
        Select Case menu
            Case "TOP"
                Select Case menuIndex
                    Case 1 : OpenMenu("CC", 0)
                    Case 3, 4
                        menuKind = If(menuIndex = 3, "MOD", "STEP")
                        OpenMenu("BANDS", 0)
                End Select
            Case "CC"
                OpenMenu("CLEAR", 0)
            Case "CLEAR"
                If menuIndex = 1 Then
                    For r As Integer = 1 To 10
                        ccFreq(r) = ""
                        ccMod(r) = ""
                        ccTone(r) = ""
                    Next
                End If
                menu = ""
            Case "BANDS"
                menuBand = menuIndex + 1
                Dim current As String = BandValueText(menuBand)
                OpenMenu("CHOICES", Math.Max(0, Array.IndexOf(MenuItems(), current)))
            Case "CHOICES"
                Dim choice As String = MenuItems()(menuIndex)
                If menuKind = "MOD" Then
                    bandMod(Plan(), menuBand) = Mid(choice, 12)
                Else
                    bandStep(Plan(), menuBand) = StepCodes(Array.IndexOf(StepTexts, choice))
                End If
                OpenMenu("BANDS", menuBand - 1)
        End Select
    End Sub

    Private Function MenuTitle() As String
        Select Case menu
            Case "TOP" : Return "Menu"
            Case "CC" : Return "Close Call Hits"
            Case "CLEAR" : Return "Clear Hits?"
            Case "BANDS" : Return If(menuKind = "MOD", "Modulation", "Step Size")
            Case Else : Return BandLabel(menuBand)
        End Select
    End Function

    Private Function MenuItems() As String()
        Select Case menu
            Case "TOP" : Return TopMenu
            Case "CC" : Return {"Clear Hits"}
            Case "CLEAR" : Return {"No", "Yes"}
            Case "BANDS"
                Return Enumerable.Range(1, 25).Select(Function(b) BandLabel(b).PadRight(8) & If(menuKind = "MOD", bandMod(Plan(), b).PadLeft(8), StepTexts(Array.IndexOf(StepCodes, bandStep(Plan(), b))))).ToArray()
            Case Else ' CHOICES for menuBand; the program offers the same per band
                If menuKind = "MOD" Then Return If(menuBand = 8, {"Modulation AM"}, {"Modulation AM", "Modulation FM"})
                Dim steps As Integer() = If(menuBand = 7, {0, 1, 3, 4, 5}, If(menuBand = 8, {2, 4}, {0, 1, 3, 4}))
                Return steps.Select(Function(i) StepTexts(i)).ToArray()
        End Select
    End Function

    ''' <summary>The band's current value as its CHOICES line.</summary>
    Private Function BandValueText(band As Integer) As String
        If menuKind = "MOD" Then Return "Modulation " & bandMod(Plan(), band)
        Return StepTexts(Array.IndexOf(StepCodes, bandStep(Plan(), band)))
    End Function

    ' ---- display and reception ----

    Private Function Status() As String
        Dim lines(5) As String
        Dim highlight As Integer = -1
        Dim icons As Char() = New String(" "c, 16).ToCharArray()
        If functionKey Then icons(0) = "?"c
        If held Then
            For i As Integer = 1 To 4 : icons(i) = "?"c : Next
        End If
        Select Case LockState()
            Case 1 : For i As Integer = 5 To 8 : icons(i) = "?"c : Next
            Case 2 : For i As Integer = 6 To 8 : icons(i) = "?"c : Next
        End Select
        If Split(settings("KBP"), ",")(1) = "1" Then icons(12) = "?"c : icons(13) = "?"c
        lines(0) = New String(icons)

        If menu <> "" Then
            Dim items As String() = MenuItems()
            lines(1) = MenuTitle()
            For i As Integer = 0 To 3
                If menuIndex + i < items.Length Then lines(2 + i) = items(menuIndex + i)
            Next
            highlight = 2
        ElseIf ccRegister > 0 Then
            lines(1) = "Close Call Hits"
            lines(2) = "CC" & ccRegister.ToString("00") & " " & If(ccFreq(ccRegister) = "", "(empty)", MHz(ccFreq(ccRegister)))
            lines(3) = ccMod(ccRegister)
        ElseIf held AndAlso holdChannel > 0 Then
            Dim c As String() = channels(holdChannel)
            lines(1) = c(0)
            lines(2) = "CH" & holdChannel.ToString("000") & " " & MHz(c(1))
            lines(3) = Modulation(c(1), c(2))
        ElseIf held Then
            lines(1) = holdTitle
            lines(2) = Space(6) & MHz(holdFreq)
            lines(3) = Modulation(holdFreq, holdMod)
        Else
            lines(1) = ScanTitle()
        End If
        If menu = "" AndAlso entry <> "" Then lines(4) = "Enter " & entry

        Dim reply As New StringBuilder("STS,000000")
        For i As Integer = 0 To 5
            Dim text As String = If(lines(i), "").Replace(","c, " "c)
            reply.Append(",").Append(Left(text.PadRight(16), 16))
            reply.Append(",").Append(If(i = highlight, New String("*"c, 16), ""))
        Next
        Return reply.ToString()
    End Function

    ''' <summary>GLG,freq,mod,att,tone,name1,name2,name3,squelch,mute,-,channel. Held on a
    ''' frequency that is on the air, or with squelch level 0 holding it open, squelch is 1 and mute
    ''' 0; otherwise squelch is 0 and mute 1. While scanning the tuning fields are empty.</summary>
    Private Function Reception() As String
        Dim g As String() = {"GLG", "", "", "", "", "", "", "", "0", "1", "", ""}
        If ccRegister > 0 Then
            g(1) = ccFreq(ccRegister)
            g(2) = ccMod(ccRegister)
            g(4) = ccTone(ccRegister)
        ElseIf held AndAlso holdChannel > 0 Then
            Dim c As String() = channels(holdChannel)
            g(1) = c(1) : g(2) = Modulation(c(1), c(2)) : g(3) = "0" : g(4) = c(3) : g(11) = CStr(holdChannel)
        ElseIf held Then
            g(1) = holdFreq : g(2) = Modulation(holdFreq, holdMod) : g(3) = "0" : g(4) = "0"
        End If
        If held AndAlso ccRegister = 0 AndAlso (settings("SQL") = "0" OrElse Array.IndexOf(OnAir, g(1)) >= 0) Then g(8) = "1" : g(9) = "0"
        Return String.Join(",", g)
    End Function

    Private Function ScanTitle() As String
        Select Case scanning
            Case ScanKind.Bank : Return "Scan"
            Case ScanKind.Search : Return "Custom Search"
            Case Else
                ' The first service bank that is on.
                Dim i As Integer = settings("SSG").IndexOf("0"c)
                Return services(Math.Max(i, 0))
        End Select
    End Function

    ''' <summary>AUTO follows the band plan's modulation for the frequency's band.</summary>
    Private Function Modulation(freq As String, setting As String) As String
        If setting <> "AUTO" Then Return setting
        Dim band As Integer = BandOf(freq)
        Return If(band = 0, "FM", bandMod(Plan(), band))
    End Function

    ''' <summary>Band 1-25 holding the frequency, or 0.</summary>
    Private Shared Function BandOf(freq As String) As Integer
        Dim mhz As Double = CLng(freq) / 10000.0
        For b As Integer = 25 To 1 Step -1
            If mhz >= BandLow(b - 1) Then Return If(mhz <= BandHigh(b - 1), b, 0)
        Next
        Return 0
    End Function

    Private Shared Function BandLabel(band As Integer) As String
        Return Fix(BandLow(band - 1)) & "-" & Fix(BandHigh(band - 1)) & "M"
    End Function

    ''' <summary>Band plan 1 or 2 (the BC125AT calls them 0 and 1).</summary>
    Private Function Plan() As Integer
        Return CInt(settings("BPL")) + If(bc125at, 1, 0)
    End Function

    Private Shared Function MHz(freq As String) As String
        Dim units As Long = CLng(freq)
        Return (units \ 10000) & "." & (units Mod 10000).ToString("0000")
    End Function

End Class
