' Stand-in for two members of Visual Basic's My.Computer that are seen to fail under Mono; it
' is compiled into the program only when not building on Windows.
' - Ports.SerialPortNames: Mono lists /dev/tty* paths and never a COMn name. The scanner's
'   stand-in line is a link named COMn in the working folder, so those entries are listed.
' - FileSystem.CopyFile with UI options: Mono's runtime copies a directory there and fails on a
'   file. The other FileSystem members the program uses are handed on to the runtime.
Namespace My

    Partial Friend Class MyComputer

        Public Shadows ReadOnly Property Ports As New PortsStandIn

        Public Shadows ReadOnly Property FileSystem As New FileSystemStandIn

    End Class

    Friend NotInheritable Class PortsStandIn

        Public ReadOnly Property SerialPortNames As System.Collections.ObjectModel.ReadOnlyCollection(Of String)
            Get
                Dim names As New List(Of String)
                For Each entry As String In System.IO.Directory.GetFileSystemEntries(".", "COM*")
                    names.Add(System.IO.Path.GetFileName(entry))
                Next
                names.Sort()
                Return names.AsReadOnly()
            End Get
        End Property

    End Class

    Friend NotInheritable Class FileSystemStandIn

        Public ReadOnly Property SpecialDirectories As Microsoft.VisualBasic.MyServices.SpecialDirectoriesProxy
            Get
                Return New Microsoft.VisualBasic.Devices.ServerComputer().FileSystem.SpecialDirectories
            End Get
        End Property

        ' As the shell copy with OnlyErrorDialogs does, an existing file is replaced.
        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String, ByVal showUI As Microsoft.VisualBasic.FileIO.UIOption, ByVal onUserCancel As Microsoft.VisualBasic.FileIO.UICancelOption)
            Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName, True)
        End Sub

        Public Sub CreateDirectory(ByVal directory As String)
            Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(directory)
        End Sub

        Public Function FileExists(ByVal file As String) As Boolean
            Return Microsoft.VisualBasic.FileIO.FileSystem.FileExists(file)
        End Function

        Public Function ReadAllText(ByVal file As String) As String
            Return Microsoft.VisualBasic.FileIO.FileSystem.ReadAllText(file)
        End Function

        Public Sub WriteAllText(ByVal file As String, ByVal text As String, ByVal append As Boolean)
            Microsoft.VisualBasic.FileIO.FileSystem.WriteAllText(file, text, append)
        End Sub

    End Class

End Namespace
