' Stand-in for the Un4seen.Bass audio library (Bass.Net) and its sound device, which this
' machine lacks. Only the members the program calls. The recording device is a stand-in: it
' lists one default input and its capture delivers silent float buffers to the RECORDPROC at
' the requested rate and channels until stopped; WaveWriter writes a real RIFF/WAVE file.

Namespace Un4seen.Bass

    Public Enum BASSConfig
        BASS_CONFIG_REC_WASAPI = 66
    End Enum

    <Flags>
    Public Enum BASSFlag
        BASS_DEFAULT = 0
        BASS_SAMPLE_FLOAT = &H100
    End Enum

    Public Enum BASSError
        BASS_OK = 0
        BASS_ERROR_HANDLE = 5
        BASS_ERROR_INIT = 8
        BASS_ERROR_ALREADY = 14
        BASS_ERROR_ILLPARAM = 20
        BASS_ERROR_DEVICE = 23
    End Enum

    Public Delegate Function RECORDPROC(handle As Integer, buffer As IntPtr, length As Integer, user As IntPtr) As Boolean

    Public NotInheritable Class BASS_DEVICEINFO
        Public name As String
        Public driver As String
        Friend isDefaultDevice As Boolean
        Public ReadOnly Property IsDefault As Boolean
            Get
                Return isDefaultDevice
            End Get
        End Property
    End Class

    Public NotInheritable Class BassNet
        ''' <summary>
        ''' The body is empty, so both arguments are ignored, whereas Bass.Net's Registration
        ''' registers the library with them.
        ''' </summary>
        Public Shared Sub Registration(email As String, key As String)
        End Sub
    End Class

    ' One capture on the stand-in device: a thread that hands silent buffers to the RECORDPROC.
    Friend NotInheritable Class Capture
        Public ReadOnly Handle As Integer
        Public ReadOnly Freq As Integer
        Public ReadOnly Chans As Integer
        Public ReadOnly IsFloat As Boolean
        Private ReadOnly proc As RECORDPROC
        Private ReadOnly user As IntPtr
        Private ReadOnly running As New ManualResetEvent(True)
        Private stopped As Boolean
        Private ReadOnly worker As Thread

        Public Sub New(handle As Integer, freq As Integer, chans As Integer, isFloat As Boolean, proc As RECORDPROC, user As IntPtr)
            Me.Handle = handle : Me.Freq = freq : Me.Chans = chans : Me.IsFloat = isFloat
            Me.proc = proc : Me.user = user
            worker = New Thread(AddressOf Run) With {.IsBackground = True}
            worker.Start()
        End Sub

        Private Sub Run()
            ' 20 ms periods, as a sound card delivers them.
            Dim bytes As Integer = (Freq \ 50) * Chans * If(IsFloat, 4, 2)
            Dim buffer As IntPtr = Marshal.AllocHGlobal(bytes)
            Try
                Marshal.Copy(New Byte(bytes - 1) {}, 0, buffer, bytes)
                Do
                    running.WaitOne()
                    If stopped Then Exit Do
                    Thread.Sleep(20)
                    If stopped Then Exit Do
                    If running.WaitOne(0) AndAlso Not proc(Handle, buffer, bytes, user) Then Exit Do
                Loop
            Finally
                Marshal.FreeHGlobal(buffer)
            End Try
        End Sub

        Public Sub Pause()
            running.Reset()
        End Sub

        Public Sub Play()
            running.Set()
        End Sub

        Public Sub [Stop]()
            stopped = True
            running.Set()
            If Thread.CurrentThread IsNot worker Then worker.Join()
        End Sub
    End Class

    Public NotInheritable Class Bass
        Private Shared lastError As BASSError = BASSError.BASS_OK
        Private Shared recordInit As Boolean
        Private Shared nextHandle As Integer = 1
        Friend Shared ReadOnly Captures As New Dictionary(Of Integer, Capture)

        Private Shared Function Result(ok As Boolean, err As BASSError) As Boolean
            lastError = If(ok, BASSError.BASS_OK, err)
            Return ok
        End Function

        ''' <summary>
        ''' Both arguments are ignored and success is always reported, whereas BASS applies the
        ''' option and fails on an invalid one.
        ''' </summary>
        Public Shared Function BASS_SetConfig(config As BASSConfig, value As Integer) As Boolean
            Return Result(True, BASSError.BASS_OK)
        End Function

        Public Shared Function BASS_ErrorGetCode() As BASSError
            Return lastError
        End Function

        ''' <summary>
        ''' This is a fixed count of one device, whatever is attached, whereas BASS counts the
        ''' system's recording devices.
        ''' </summary>
        Public Shared Function BASS_RecordGetDeviceCount() As Integer
            lastError = BASSError.BASS_OK
            Return 1
        End Function

        Public Shared Function BASS_RecordGetDeviceInfo(device As Integer) As BASS_DEVICEINFO
            If device <> 0 Then
                lastError = BASSError.BASS_ERROR_DEVICE
                Return Nothing
            End If
            lastError = BASSError.BASS_OK
            Return New BASS_DEVICEINFO With {.name = "Default recording input", .driver = "stand-in", .isDefaultDevice = True}
        End Function

        Public Shared Function BASS_RecordInit(device As Integer) As Boolean
            If device <> -1 AndAlso device <> 0 Then Return Result(False, BASSError.BASS_ERROR_DEVICE)
            If recordInit Then Return Result(False, BASSError.BASS_ERROR_ALREADY)
            recordInit = True
            Return Result(True, BASSError.BASS_OK)
        End Function

        Public Shared Function BASS_RecordFree() As Boolean
            If Not recordInit Then Return Result(False, BASSError.BASS_ERROR_INIT)
            StopAll()
            recordInit = False
            Return Result(True, BASSError.BASS_OK)
        End Function

        Public Shared Function BASS_Free() As Boolean
            StopAll()
            recordInit = False
            Return Result(True, BASSError.BASS_OK)
        End Function

        Private Shared Sub StopAll()
            For Each c As Capture In New List(Of Capture)(Captures.Values)
                c.Stop()
            Next
            Captures.Clear()
        End Sub

        ' Input 0 of the stand-in device: a line input (type in the top byte), enabled.
        Public Shared Function BASS_RecordGetInput(input As Integer, ByRef volume As Single) As Integer
            If Not recordInit Then
                lastError = BASSError.BASS_ERROR_INIT
                Return -1
            End If
            If input <> 0 Then
                lastError = BASSError.BASS_ERROR_ILLPARAM
                Return -1
            End If
            volume = 1.0F
            lastError = BASSError.BASS_OK
            Return &H2000000
        End Function

        Public Shared Function BASS_RecordStart(freq As Integer, chans As Integer, flags As BASSFlag, proc As RECORDPROC, user As IntPtr) As Integer
            If Not recordInit Then
                lastError = BASSError.BASS_ERROR_INIT
                Return 0
            End If
            If freq <= 0 OrElse chans <= 0 Then
                lastError = BASSError.BASS_ERROR_ILLPARAM
                Return 0
            End If
            Dim handle As Integer = nextHandle
            nextHandle += 1
            Captures(handle) = New Capture(handle, freq, chans, (flags And BASSFlag.BASS_SAMPLE_FLOAT) <> 0, proc, user)
            lastError = BASSError.BASS_OK
            Return handle
        End Function

        ''' <summary>
        ''' restart is ignored here: Play only lets a paused capture go on.
        ''' </summary>
        Public Shared Function BASS_ChannelPlay(handle As Integer, restart As Boolean) As Boolean
            If Not Captures.ContainsKey(handle) Then Return Result(False, BASSError.BASS_ERROR_HANDLE)
            Captures(handle).Play()
            Return Result(True, BASSError.BASS_OK)
        End Function

        Public Shared Function BASS_ChannelPause(handle As Integer) As Boolean
            If Not Captures.ContainsKey(handle) Then Return Result(False, BASSError.BASS_ERROR_HANDLE)
            Captures(handle).Pause()
            Return Result(True, BASSError.BASS_OK)
        End Function

        Public Shared Function BASS_ChannelStop(handle As Integer) As Boolean
            If Not Captures.ContainsKey(handle) Then Return Result(False, BASSError.BASS_ERROR_HANDLE)
            Captures(handle).Stop()
            Captures.Remove(handle)
            Return Result(True, BASSError.BASS_OK)
        End Function
    End Class

End Namespace

Namespace Un4seen.Bass.Misc

    ' Writes a channel's sample data to a PCM RIFF/WAVE file at the bits per sample asked for.
    Public NotInheritable Class WaveWriter
        Implements IDisposable

        Private stream As FileStream
        Private ReadOnly bits As Integer
        Private ReadOnly chans As Integer
        Private ReadOnly freq As Integer
        Private ReadOnly sourceFloat As Boolean
        Private dataLength As Long

        Public Sub New(fileName As String, channel As Integer, bitsPerSample As Integer, rewrite As Boolean)
            Dim capture As Capture = Nothing
            If Not Bass.Captures.TryGetValue(channel, capture) Then Throw New ArgumentException("Invalid channel handle", NameOf(channel))
            If bitsPerSample <> 8 AndAlso bitsPerSample <> 16 AndAlso bitsPerSample <> 24 AndAlso bitsPerSample <> 32 Then Throw New ArgumentException("Unsupported bits per sample", NameOf(bitsPerSample))
            bits = bitsPerSample : chans = capture.Chans : freq = capture.Freq : sourceFloat = capture.IsFloat
            stream = New FileStream(fileName, If(rewrite, FileMode.Create, FileMode.CreateNew), FileAccess.Write, FileShare.Read)
            WriteHeader()
        End Sub

        Private Sub WriteHeader()
            Dim w As New BinaryWriter(stream)
            Dim blockAlign As Integer = chans * bits \ 8
            stream.Position = 0
            w.Write("RIFF".ToCharArray()) : w.Write(CUInt(36 + dataLength))
            w.Write("WAVE".ToCharArray())
            w.Write("fmt ".ToCharArray()) : w.Write(16) : w.Write(CShort(1)) : w.Write(CShort(chans))
            w.Write(freq) : w.Write(freq * blockAlign) : w.Write(CShort(blockAlign)) : w.Write(CShort(bits))
            w.Write("data".ToCharArray()) : w.Write(CUInt(dataLength))
            w.Flush()
            stream.Position = stream.Length
        End Sub

        ' buffer holds length bytes in the channel's format (float or 16-bit); each sample is
        ' converted to the file's bits.
        Public Sub Write(buffer As IntPtr, length As Integer)
            SyncLock Me
                If stream Is Nothing Then Throw New ObjectDisposedException(NameOf(WaveWriter))
                Dim raw(length - 1) As Byte
                Marshal.Copy(buffer, raw, 0, length)
                Dim sampleCount As Integer = length \ If(sourceFloat, 4, 2)
                Dim outBytes As Integer = bits \ 8
                Dim output(sampleCount * outBytes - 1) As Byte
                For i As Integer = 0 To sampleCount - 1
                    Dim s As Double = If(sourceFloat, BitConverter.ToSingle(raw, i * 4), BitConverter.ToInt16(raw, i * 2) / 32768.0)
                    s = Math.Max(-1.0, Math.Min(1.0, s))
                    If bits = 8 Then
                        output(i) = CByte(Math.Round(s * 127) + 128)
                    Else
                        Dim v As Long = CLng(Math.Round(s * ((1L << (bits - 1)) - 1)))
                        For b As Integer = 0 To outBytes - 1
                            output(i * outBytes + b) = CByte((v >> (8 * b)) And &HFF)
                        Next
                    End If
                Next
                stream.Write(output, 0, output.Length)
                dataLength += output.Length
            End SyncLock
        End Sub

        Public Sub Close()
            SyncLock Me
                If stream Is Nothing Then Return
                WriteHeader()
                stream.Close()
                stream = Nothing
            End SyncLock
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Close()
        End Sub
    End Class

End Namespace
