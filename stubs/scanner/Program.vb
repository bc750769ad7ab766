' Stand-in for the scanner device (UBC125XLT, BC125AT, UBC126AT, AE125H) on the other end of the
' program's serial line. It reads CR-terminated commands on standard input (socat joins it to the
' pty that the program opens as COM1, see line.sh) and writes one CR-terminated reply per command
' on standard output, with no echo. Every command and reply is appended to a log file at once.
'
' Usage: mono ScannerStandIn.exe <model> <firmware> <logfile>
'   model     MDL reply: UBC125XLT, BC125AT, UBC126AT or AE125H; another name answers as the
'             UBC125XLT does, to try a model the program does not support
'   firmware  VER reply, e.g. "Version 1.03.01"
'   logfile   one line per event: "> CMD" received, "< REPLY" sent, "# note"
Module Program

    Function Main(args As String()) As Integer
        If args.Length <> 3 Then
            Console.Error.WriteLine("usage: ScannerStandIn.exe <UBC125XLT|BC125AT|UBC126AT|AE125H|other> <firmware> <logfile>")
            Return 2
        End If

        Dim logFile As New FileStream(args(2), FileMode.OpenOrCreate, FileAccess.Write, FileShare.ReadWrite)
        If logFile.CanSeek Then logFile.Seek(0, SeekOrigin.End)
        Dim log As New StreamWriter(logFile, New UTF8Encoding(False))
        log.AutoFlush = True
        Dim device As New Scanner(args(0), args(1))
        Dim input As Stream = Console.OpenStandardInput()
        Dim output As Stream = Console.OpenStandardOutput()
        log.WriteLine("# ready pid=" & Process.GetCurrentProcess().Id & " model=" & args(0) & " firmware=" & args(1))

        ' Lines end at CR. A LF is dropped, so a tool that sends CR LF is read the same way.
        Dim line As New StringBuilder()
        Dim buffer(255) As Byte
        Do
            Dim count As Integer = input.Read(buffer, 0, buffer.Length)
            If count <= 0 Then Exit Do
            For i As Integer = 0 To count - 1
                Dim c As Char = ChrW(buffer(i))
                If c = vbCr Then
                    If line.Length > 0 Then
                        Dim command As String = line.ToString()
                        line.Clear()
                        log.WriteLine("> " & command)
                        Dim reply As String
                        Try
                            reply = device.Handle(command)
                        Catch ex As Exception
                            ' A fault in the stand-in itself: keep the line up and show it.
                            log.WriteLine("# stand-in error: " & ex.ToString().Replace(vbLf, " | "))
                            reply = "ERR"
                        End Try
                        If reply Is Nothing Then
                            log.WriteLine("# no reply: powered off")
                        Else
                            ' Logged before it is sent, so the log already holds it when the
                            ' program has read it.
                            log.WriteLine("< " & reply)
                            Dim bytes As Byte() = Encoding.ASCII.GetBytes(reply & vbCr)
                            output.Write(bytes, 0, bytes.Length)
                            output.Flush()
                        End If
                    End If
                ElseIf c <> vbLf Then
                    line.Append(c)
                End If
            Next
        Loop
        log.WriteLine("# input closed, stopping")
        log.Close()
        Return 0
    End Function

End Module
