' Stand-in for the scanner device: the state it keeps (settings, 500 channels, custom search
' ranges, global lockouts, band plan settings, close call hits) and the replies to the program's
' settings and memory commands. The display side (KEY, QSH, STS, GLG, PWR) is in Display.vb.
'
' Replies follow the forms the program parses: "XXX,OK" for a write it accepts, "XXX,NG" for a
' known command with arguments it cannot take, "ERR" for an unknown command word.
Partial Public Class Scanner

    Public ReadOnly Model As String
    Public ReadOnly Firmware As String
    Private ReadOnly bc125at As Boolean
    ' Service search banks, in SSG digit order; also the line 2 text in service search.
    Private ReadOnly services As String()
    ' Close call band flags in CLC: 5 on the BC125AT, 6 on the others.
    Private ReadOnly ccBandCount As Integer
    Private ReadOnly searchDefaults As String()

    Private poweredOff As Boolean
    ' Settings read back by the same word without arguments: VOL, SQL, CNT, BLT, BSV, KBP, BPL,
    ' PRI, WXS, CLC, SCO, SCG, CSG, SSG. The value is the reply text after "XXX,".
    Private settings As Dictionary(Of String, String)
    ' Channel n (1 to 500): name, frequency, modulation, tone, delay, lockout, priority.
    Private channels(500)() As String
    Private searchStart(10), searchEnd(10) As String
    Private lockouts As List(Of String)
    Private lockoutNext As Integer
    ' Per band plan (1, 2) and band (1 to 25): step code ("05.00") and modulation ("AM", "FM").
    Private bandStep(2, 25), bandMod(2, 25) As String
    ' Close call hits registers 1 to 10: frequency ("" when empty), modulation and tone code.
    Private ccFreq(10), ccMod(10), ccTone(10) As String

    Public Sub New(model As String, firmware As String)
        Me.Model = model
        Me.Firmware = firmware
        bc125at = (model = "BC125AT")
        ccBandCount = If(bc125at, 5, 6)
        ' Names as the program labels the service banks for each model (Model_Get_Config).
        Select Case model
            Case "BC125AT"
                services = {"Police", "Emergency", "HAM Radio", "Marine", "Railroad", "Civil Air", "MIL Air", "CB Radio", "FRS/GMRS/MURS", "Racing"}
            Case "UBC126AT"
                services = {"Aircraft", "Marine", "UHF CB", "CB Radio", "Police", "Fire", "Ambulance", "Railroad", "Racing"}
            Case Else
                services = {"Emergency", "Freenet", "PMR", "Marine", "Aircraft", "CB Radio", "HAM Radio"}
        End Select
        ' Custom search ranges at reset: the program's default table for the model's coverage
        ' (Load_Custom_Bank_Default), as "start-end" pairs for banks 1 to 10.
        Select Case model
            Case "BC125AT"
                searchDefaults = Split("00250000-00279950 00280000-00296950 00297000-00499950 00500000-00540000 01080000-01369916 01370000-01439950 01440000-01479950 02250000-03800000 04060000-04499938 04500000-04699938")
            Case "UBC126AT"
                searchDefaults = Split("00250000-00279950 00280000-00299950 00300000-00699950 00700000-00880000 01080000-01369875 01370000-01479950 01480000-01740000 02250000-03999750 04000000-05200000 08060000-09600000")
            Case Else
                searchDefaults = Split("00250000-00279999 00280000-00301999 00302000-00499999 00500000-00880000 01080000-01369999 01370000-01439999 01440000-01740000 02250000-03999999 04000000-05120000 08060000-09600000")
        End Select
        Reset()
    End Sub

    ''' <summary>Power-on state, and the state CLR returns to.</summary>
    Private Sub Reset()
        settings = New Dictionary(Of String, String) From {
            {"VOL", "6"}, {"SQL", "2"}, {"CNT", "8"}, {"BLT", "AF"}, {"BSV", "14"}, {"KBP", "0,0"},
            {"BPL", If(bc125at, "0", "1")}, {"PRI", "0"}, {"WXS", "0"},
            {"CLC", "0,1,1," & New String("1"c, ccBandCount) & ",1"}, {"SCO", "2,0"},
            {"SCG", "0000000000"}, {"CSG", "0000000000"}, {"SSG", New String("0"c, services.Length)}}
        For n As Integer = 1 To 500
            channels(n) = EmptyChannel()
        Next
        For n As Integer = 1 To 10
            searchStart(n) = Split(searchDefaults(n - 1), "-")(0)
            searchEnd(n) = Split(searchDefaults(n - 1), "-")(1)
        Next
        lockouts = New List(Of String)
        lockoutNext = 0
        ' Band plan defaults as the program's SetBandPlanLimitsDefaults has them.
        Dim steps As String() = {
            "05.00 05.00 05.00 05.00 05.00 05.00 05.00 08.33 06.25 06.25 06.25 06.25 06.25 06.25 06.25 06.25 06.25 06.25 12.50 06.25 06.25 06.25 06.25 06.25 12.50",
            "05.00 05.00 05.00 05.00 05.00 05.00 20.00 08.33 05.00 05.00 12.50 10.00 12.50 12.50 12.50 12.50 10.00 10.00 12.50 06.25 06.25 10.00 10.00 06.25 12.50"}
        Dim mods As String() = {
            "FM FM FM FM FM FM FM AM FM FM FM FM FM FM FM FM FM FM AM FM FM FM FM FM FM",
            "AM AM FM FM FM FM FM AM FM FM FM FM FM FM FM FM FM FM AM FM FM FM FM FM FM"}
        For plan As Integer = 1 To 2
            For band As Integer = 1 To 25
                bandStep(plan, band) = Split(steps(plan - 1))(band - 1)
                bandMod(plan, band) = Split(mods(plan - 1))(band - 1)
            Next
        Next
        ' A few close call hits, so that reading the close call bank by keys finds something.
        For r As Integer = 1 To 10
            ccFreq(r) = ""
            ccMod(r) = ""
            ccTone(r) = ""
        Next
        ccFreq(1) = "01465200" : ccMod(1) = "FM" : ccTone(1) = "76"
        ccFreq(2) = "01215000" : ccMod(2) = "AM"
        ccFreq(3) = "04625625" : ccMod(3) = "FM"
        ResetDisplay()
    End Sub

    Private Shared Function EmptyChannel() As String()
        Return {"", "00000000", "AUTO", "0", "2", "1", "0"}
    End Function

    ''' <summary>One command line in, one reply line out (Nothing once powered off).</summary>
    Public Function Handle(command As String) As String
        If poweredOff Then Return Nothing
        Dim a As String() = command.Split(","c)
        Dim word As String = a(0)
        Select Case word
            Case "MDL" : Return If(a.Length = 1, "MDL," & Model, "MDL,NG")
            Case "VER" : Return If(a.Length = 1, "VER," & Firmware, "VER,NG")
            Case "PRG", "EPG" : Return If(a.Length = 1, word & ",OK", word & ",NG")
            Case "BAV" : Return If(a.Length = 1, "BAV,514", "BAV,NG") ' about 2.6 V
            Case "POF"
                If a.Length <> 1 Then Return "POF,NG"
                poweredOff = True
                Return "POF,OK"
            Case "CLR"
                If a.Length <> 1 Then Return "CLR,NG"
                Reset()
                Return "CLR,OK"
            Case "VOL", "SQL", "CNT", "BLT", "BSV", "KBP", "BPL", "PRI", "WXS", "CLC", "SCO", "SCG", "CSG", "SSG"
                If a.Length = 1 Then Return word & "," & settings(word)
                Dim value As String = Checked(word, a)
                If value Is Nothing Then Return word & ",NG"
                settings(word) = value
                Return word & ",OK"
            Case "CIN" : Return ChannelCommand(a)
            Case "DCH"
                Dim n As Integer = ChannelNumber(a, 2)
                If n = 0 Then Return "DCH,NG"
                channels(n) = EmptyChannel()
                tempChannels.Remove(n)
                Return "DCH,OK"
            Case "CSP" : Return SearchRangeCommand(a)
            Case "GLF" : Return LockoutListCommand(a)
            Case "LOF", "ULF"
                If a.Length <> 2 OrElse Not IsFreq(a(1)) Then Return word & ",NG"
                If word = "LOF" AndAlso Not lockouts.Contains(a(1)) Then lockouts.Add(a(1))
                If word = "ULF" Then lockouts.Remove(a(1))
                tempFreqs.Remove(a(1))
                Return word & ",OK"
            Case "KEY" : Return KeyCommand(a)
            Case "QSH" : Return QuickHoldCommand(a)
            Case "STS" : Return If(a.Length = 1, Status(), "STS,NG")
            Case "GLG" : Return If(a.Length = 1, Reception(), "GLG,NG")
            Case "PWR" : Return If(a.Length = 1, "PWR,0," & Reception().Split(","c)(1).PadLeft(8, "0"c), "PWR,NG")
            Case Else : Return "ERR"
        End Select
    End Function

    ''' <summary>The value to store for a settings write, or Nothing when the scanner refuses it.</summary>
    Private Function Checked(word As String, a As String()) As String
        Select Case word
            Case "VOL", "SQL" : Return If(a.Length = 2, Number(a(1), 0, 15), Nothing)
            Case "CNT" : Return If(a.Length = 2, Number(a(1), 1, 15), Nothing)
            Case "BSV" : Return If(a.Length = 2, Number(a(1), 1, If(bc125at, 16, 14)), Nothing)
            Case "PRI" : Return If(a.Length = 2, Number(a(1), 0, 3), Nothing)
            Case "WXS" : Return If(a.Length = 2, Number(a(1), 0, 1), Nothing)
            Case "BLT"
                ' Slider index 0-4 or the two-letter mode; stored and read back as sent.
                Dim v As String = If(a.Length = 2, a(1).Trim(), "")
                Return If(Array.IndexOf({"0", "1", "2", "3", "4", "AF", "SQ", "KY", "KS", "AO"}, v) >= 0, v, Nothing)
            Case "BPL"
                Dim v As String = If(a.Length = 2, a(1).Trim(), "")
                Return If(Array.IndexOf(If(bc125at, {"0", "1"}, {"1", "2"}), v) >= 0, v, Nothing)
            Case "KBP"
                ' Beep level (0 = auto, 99 = off) and key lock. An empty lock keeps the current one.
                If a.Length <> 3 Then Return Nothing
                Dim beep As String = Number(a(1), 0, 99)
                Dim lock As String = If(a(2).Trim() = "", Split(settings("KBP"), ",")(1), Number(a(2), 0, 1))
                Return If(beep Is Nothing OrElse lock Is Nothing, Nothing, beep & "," & lock)
            Case "CLC"
                ' mode, beep, light, band flags, lockout
                If a.Length <> 6 OrElse Number(a(1), 0, 3) Is Nothing OrElse Not Bits(a(2), 1) OrElse Not Bits(a(3), 1) _
                    OrElse Not Bits(a(4), ccBandCount) OrElse Not Bits(a(5), 1) Then Return Nothing
                Return String.Join(",", a, 1, 5)
            Case "SCO"
                ' close call delay, CTCSS/DCS code search
                If a.Length <> 3 OrElse Array.IndexOf({"-10", "-5", "0", "1", "2", "3", "4", "5"}, a(1)) < 0 OrElse Not Bits(a(2), 1) Then Return Nothing
                Return a(1) & "," & a(2)
            Case "SCG", "CSG"
                Return If(a.Length = 2 AndAlso Bits(a(1), 10), a(1), Nothing)
            Case "SSG"
                ' The program may send the bank string with its "#" padding to 10 characters.
                Dim v As String = If(a.Length = 2, a(1).TrimEnd("#"c), "")
                Return If(Bits(v, services.Length), v, Nothing)
        End Select
        Return Nothing
    End Function

    Private Function ChannelCommand(a As String()) As String
        Dim n As Integer = ChannelNumber(a, a.Length)
        If n = 0 OrElse (a.Length <> 2 AndAlso a.Length <> 9) Then Return "CIN,NG"
        If a.Length = 9 Then
            ' n, name, frequency, modulation, tone, delay, lockout, priority
            If Not IsFreq(a(3)) OrElse Array.IndexOf({"AUTO", "AM", "FM", "NFM"}, a(4)) < 0 _
                OrElse Number(a(5), 0, 255) Is Nothing OrElse Array.IndexOf({"-10", "-5", "0", "1", "2", "3", "4", "5"}, a(6)) < 0 _
                OrElse Not Bits(a(7), 1) OrElse Not Bits(a(8), 1) Then Return "CIN,NG"
            channels(n) = {Left(a(2), 16), a(3), a(4), Number(a(5), 0, 255), a(6), a(7), a(8)}
            Return "CIN,OK"
        End If
        Return "CIN," & n & "," & String.Join(",", channels(n))
    End Function

    ''' <summary>The channel number in a(1), read as a number ("007" is 7); 0 if the command does
    ''' not have exactly <paramref name="length"/> fields or the number is not 1 to 500.</summary>
    Private Function ChannelNumber(a As String(), length As Integer) As Integer
        If a.Length <> length OrElse a.Length < 2 Then Return 0
        Dim v As String = Number(a(1), 1, 500)
        Return If(v Is Nothing, 0, CInt(v))
    End Function

    Private Function SearchRangeCommand(a As String()) As String
        Dim v As String = If(a.Length >= 2, Number(a(1), 1, 10), Nothing)
        If v Is Nothing Then Return "CSP,NG"
        Dim n As Integer = CInt(v)
        If a.Length = 2 Then Return "CSP," & n & "," & searchStart(n) & "," & searchEnd(n)
        If a.Length <> 4 OrElse Not IsFreq(a(2)) OrElse Not IsFreq(a(3)) Then Return "CSP,NG"
        searchStart(n) = a(2)
        searchEnd(n) = a(3)
        Return "CSP,OK"
    End Function

    ''' <summary>"GLF,***" starts the list over; each bare "GLF" gives the next entry, then "GLF,-1".</summary>
    Private Function LockoutListCommand(a As String()) As String
        If a.Length = 2 AndAlso a(1) = "***" Then
            lockoutNext = 0
            Return "GLF,OK"
        End If
        If a.Length <> 1 Then Return "GLF,NG"
        If lockoutNext >= lockouts.Count Then Return "GLF,-1"
        lockoutNext += 1
        Return "GLF," & lockouts(lockoutNext - 1)
    End Function

    ''' <summary>The number as plain digits ("07" gives "7"), or Nothing if it is not a whole
    ''' number from low to high.</summary>
    Private Shared Function Number(text As String, low As Integer, high As Integer) As String
        Dim n As Integer
        If Integer.TryParse(text.Trim(), NumberStyles.AllowLeadingSign Or NumberStyles.AllowLeadingWhite Or NumberStyles.AllowTrailingWhite, CultureInfo.InvariantCulture, n) _
            AndAlso n >= low AndAlso n <= high Then Return CStr(n)
        Return Nothing
    End Function

    Private Shared Function Bits(text As String, length As Integer) As Boolean
        Return text.Length = length AndAlso text.All(Function(c) c = "0"c OrElse c = "1"c)
    End Function

    ''' <summary>An 8-digit frequency in 100 Hz units: "01460000" is 146.0000 MHz.</summary>
    Private Shared Function IsFreq(text As String) As Boolean
        Return text.Length = 8 AndAlso text.All(Function(c) Char.IsDigit(c))
    End Function

End Class
