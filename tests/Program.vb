''' <summary>
''' Test helper: starts and closes the program as its start does, and reaches FormMain's own
''' members. Call these only inside Ui.Run.
''' </summary>
Public Module Program

    Public ReadOnly Property Main As FormMain
        Get
            Return My.MyProject.Forms.FormMain
        End Get
    End Property

    ''' <summary>Shows FormMain, which runs its Load: settings, port, scanner read.</summary>
    Public Sub Start()
        Ui.Restart()
        Ui.Run(Sub() Main.Show())
    End Sub

    ''' <summary>Closes FormMain, which runs its shut-down; the next Start makes a new one.</summary>
    Public Sub Close()
        Ui.Run(Sub() Main.Close())
    End Sub

    ''' <summary>Starts the program unless it runs.</summary>
    Public Sub Running()
        If Not IsRunning() Then Start()
    End Sub

    Public Function IsRunning() As Boolean
        Return Ui.Run(Function() My.MyProject.Forms.m_FormMain IsNot Nothing AndAlso Not My.MyProject.Forms.m_FormMain.IsDisposed)
    End Function

    ''' <summary>Calls one of FormMain's own Private members.</summary>
    Public Function Invoke(ByVal name As String, ParamArray args() As Object) As Object
        Return GetType(FormMain).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(Main, args)
    End Function

    Public Function Field(ByVal name As String) As Object
        Return GetType(FormMain).GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(Main)
    End Function

End Module
