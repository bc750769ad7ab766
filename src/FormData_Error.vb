''' <summary>
''' Builds and shows message boxes explaining why a name or frequency entry was rejected. Each
''' public method assembles its text by concatenation, mixing the passed value with settings read
''' from FormMain such as app_name, max_name_length, valid_name_chars and the radio model flags.
''' Only the MsgBox is displayed; the methods never show this form itself. The corrections they
''' describe, truncating or replacing characters, are done by the caller, and these methods only
''' report them.
''' </summary>
Public Class FormData_Error

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    Public Sub name_too_long(ByVal name As String)
        Dim Message As String = ""
        Message = Message & "The Name " & name & " is too long!" & ControlChars.NewLine & ControlChars.NewLine
        Message = Message & "The name can be no longer than " & FormMain.max_name_length & " characters!" & ControlChars.NewLine & ControlChars.NewLine
        ' Mid is 1-based and returns the whole string when it is already short enough; with
        ' max_name_length 16, "ABCDEFGHIJKLMNOPQR" shows as "ABCDEFGHIJKLMNOP". This text matches
        ' the stored name only if the caller truncated to the same length.
        Message = Message & "The name has been truncted to " & Mid(name, 1, FormMain.max_name_length) & ControlChars.NewLine & ControlChars.NewLine
        Message = Message + "You may want to re-edit the entry."
        MsgBox(Message, MsgBoxStyle.Information, FormMain.app_name & " - Name Too Long Error")
    End Sub

    ''' <summary>
    ''' Takes both the original and the already corrected name, since the replacement with # happens
    ''' before this is called.
    ''' </summary>
    Public Sub invalid_chars(ByVal old_name As String, ByVal new_name As String)
        Dim Message As String = ""
        Message = Message & "The Name " & old_name & " contains invalid characters!" & ControlChars.NewLine & ControlChars.NewLine
        Message = Message & "The name can contain only contain the following characters!" & ControlChars.NewLine & ControlChars.NewLine
        Message = Message & FormMain.valid_name_chars & ControlChars.NewLine & ControlChars.NewLine
        Message = Message & "Invalid characters have been replace with #" & ControlChars.NewLine & ControlChars.NewLine
        Message = Message & "Name is now " & new_name & ControlChars.NewLine & ControlChars.NewLine
        Message = Message + "You may want to re-edit the entry."
        MsgBox(Message, MsgBoxStyle.Information, FormMain.app_name & " - Invalid Characters Error")
    End Sub

    ''' <summary>
    ''' The listed ranges depend on which model flag is set in FormMain rather than on the frequency
    ''' passed in.
    ''' </summary>
    Public Sub out_of_band(ByVal freq As String)
        Dim Message As String = ""
        Message = Message & "The frequency " & freq & " is out of band!" & ControlChars.NewLine & ControlChars.NewLine
        Message = Message & "In Band Frequency Ranges are:" & ControlChars.NewLine & ControlChars.NewLine
        ' The three model checks are independent Ifs, so if more than one flag is true every
        ' matching list is appended, and if none is true the message lists no ranges at all.
        If FormMain.ubc125xlt = True Or FormMain.ae125h = True Then
            Message = Message & "  25 MHz to  88 MHz" & ControlChars.NewLine
            Message = Message & " 108 MHz to 174 MHz" & ControlChars.NewLine
            Message = Message & " 225 MHz to 512 MHz" & ControlChars.NewLine
            Message = Message & " 806 MHz to 960 MHz" & ControlChars.NewLine & ControlChars.NewLine
        End If
        If FormMain.ubc126at = True Then
            Message = Message & "  25 MHz to  88 MHz" & ControlChars.NewLine
            Message = Message & " 108 MHz to 174 MHz" & ControlChars.NewLine
            Message = Message & " 225 MHz to 520 MHz" & ControlChars.NewLine
            Message = Message & " 806 MHz to 960 MHz" & ControlChars.NewLine & ControlChars.NewLine
        End If
        If FormMain.bc125at = True Then
            Message = Message & "  25 MHz to  54 MHz" & ControlChars.NewLine
            Message = Message & " 108 MHz to 174 MHz" & ControlChars.NewLine
            Message = Message & " 225 MHz to 380 MHz" & ControlChars.NewLine
            Message = Message & " 400 MHz to 512 MHz" & ControlChars.NewLine & ControlChars.NewLine
        End If
        Message = Message + "Please re-enter an In Band Frequency"
        MsgBox(Message, MsgBoxStyle.Exclamation, FormMain.app_name & " - Frequency Out Of Band Error")
    End Sub

    ''' <summary>
    ''' Only echoes the rejected text; the numeric check itself is done by the caller.
    ''' </summary>
    Public Sub invalid_digits(ByVal freq As String)
        Dim Message As String = ""
        Message = Message & "The frequency " & freq & " is not valid!" & ControlChars.NewLine & ControlChars.NewLine
        Message = Message & "Frequency can only be numeric." & ControlChars.NewLine & ControlChars.NewLine
        Message = Message + "Please re-enter a numeric Frequency"
        MsgBox(Message, MsgBoxStyle.Exclamation, FormMain.app_name & " - Invalid Digits Error")
    End Sub

    ''' <summary>
    ''' Receives just the offending frequency, so the message cannot quote the end frequency it was
    ''' compared with.
    ''' </summary>
    Public Sub start_above_end(ByVal freq As String)
        Dim Message As String = ""
        Message = Message & "The Start Frequency " & freq & " must be lower the End Frequency!" & ControlChars.NewLine & ControlChars.NewLine
        Message = Message + "Please re-enter a valid Frequency"
        MsgBox(Message, MsgBoxStyle.Exclamation, FormMain.app_name & " - Start Frequency Error")
    End Sub

    ''' <summary>
    ''' Mirror of start_above_end for the end field, shown with the same Exclamation icon as the
    ''' other frequency errors.
    ''' </summary>
    Public Sub end_below_start(ByVal freq As String)
        Dim Message As String = ""
        Message = Message & "The End Frequency " & freq & " must higher than the Start Frequency!" & ControlChars.NewLine & ControlChars.NewLine
        Message = Message + "Please re-enter a valid Frequency"
        MsgBox(Message, MsgBoxStyle.Exclamation, FormMain.app_name & " - End Frequency Error")
    End Sub

    Private Sub FormData_Error_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

End Class
