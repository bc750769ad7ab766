''' <summary>
''' About dialog that fills its labels from the assembly's application info and shows the licence
''' text in a rich text box. It also holds a hidden way to set a position: while the user name is
''' editable and not empty, clicks on the four product labels each step one digit from 0 to 9. OK
''' then turns those digits into X and Y and moves FormMain.Label2. The user name box writes
''' straight into FormMain.user on every edit. A registered, non-empty user makes the box read-only,
''' which turns off all four digit clicks.
''' </summary>
Public NotInheritable Class AboutBox

    ''' <summary>
    ''' Digit counters for the four labels, in order Ax, Bx, Cx, Dx. The value -1 means that label
    ''' has not been clicked yet; OK only moves the label once all four are 0 or more.
    ''' </summary>
    Dim Ax As Integer = -1
    Dim Bx As Integer = -1
    Dim Cx As Integer = -1
    Dim Dx As Integer = -1
    ''' <summary>
    ''' Set by Ready the first time any digit label is clicked, so the reminder text is written only
    ''' once.
    ''' </summary>
    Dim Px As Boolean = False

    Private Sub AboutBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' If the assembly has no Title, the assembly name without its extension is used for the
        ' caption instead.
        If My.Application.Info.Title <> "" Then
            applicationTitle = My.Application.Info.Title
        Else
            applicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("About {0}", applicationTitle)
        ' Initialize all of the text displayed on the About Box.
        Me.LabelProductName.Text = "Product Name     : " & My.Application.Info.ProductName
        Me.LabelVersion.Text = "Product Version  : " & String.Format("Version {0}", My.Application.Info.Version.ToString)
        Me.LabelCopyright.Text = "Product Copyright: " & My.Application.Info.Copyright
        Me.LabelCompanyName.Text = "Product Author   : " & My.Application.Info.CompanyName
        ' Starts as unregistered; the check below may replace it.
        Me.Label1.Text = "Unregistered"
        Me.TextBoxUser.Text = FormMain.user
        ' Both conditions are needed: a registered flag at FormMain.reg_ix and a non-empty user
        ' name. Locking the text box also blocks the four label click handlers, because each exits
        ' when ReadOnly is True.
        If (FormMain.registered(FormMain.reg_ix) And Me.TextBoxUser.Text <> "") Then
            Me.Label1.Text = "Registered  "
            TextBoxUser.ReadOnly = True
        End If
        ' Paragraphs are joined by vbCrLf, a line holding one space, and vbCrLf again, giving a
        ' blank-looking line between them.
        Dim S As String = "Scan125 Control Program Copyright (c) Alex Morgan  2013-2015" & vbCrLf & " " & vbCrLf & "A program to control and manage the Uniden UBC125XLT and BC125AT Scanners.  " & vbCrLf & " " & vbCrLf & "In using the Program you are agreeing to accept all of the terms and conditions stated herein." & vbCrLf & " " & vbCrLf & "WARRANTY, LIABILITY and LICENCE AGREEMENTS" & vbCrLf & " " & vbCrLf & "The Scan125 Control Program is here into referred to as the 'Program'." & vbCrLf & " " & vbCrLf & "In using the Program you are agreeing to accept all of the terms and conditions stated herein." & vbCrLf & " " & vbCrLf & "The Program is currently Freeware (see http://en.wikipedia.org/wiki/Freeware) and operates with some time limited functions.  The author reserves the right to change the program status and limitations on any future release.  Existing releases will retain their status and your right to use them but support may not be available." & vbCrLf & " " & vbCrLf & "The Program Is supplied 'ASIS' and the author neither accepts, implies nor offers any warranty, liability or any other responsibility for any damages, loss or other claim of any type in respect of this Program, its usage or consequence of its usage." & vbCrLf & " " & vbCrLf & "**You use it at your own risk**." & vbCrLf & " " & vbCrLf & "The Program has no guarantee of support or implied right to support." & vbCrLf & " " & vbCrLf & "The Program is the sole Copyright of the author and all rights are reserved.   The author's Copyright is restricted to those files containing 'Scan125' in their name and any other file clearly written by the author.  The Copyright includes the intended operation, design and function of the Program.   The Program requires other runtime files to function and the Copyright of these files belongs to their respective owners/authors." & vbCrLf & " " & vbCrLf & "This product contains Uniden proprietary and/or copyright control codes. Used with permission." & vbCrLf & " " & vbCrLf & "The creator of this Program asserts that the appearance of the user interface screens is a work art and therefore attracts Copyright protection under EU law." & vbCrLf & " " & vbCrLf & "You may not give, loan, share, sell, rent or otherwise charge for any Registration Data (Username and KEY) you possess." & vbCrLf & " " & vbCrLf & "You may not disassemble, reverse engineer or otherwise interfere with any of the Program executable files." & vbCrLf & " " & vbCrLf & "You may not use this Program for any illegal or unlawful purpose." & vbCrLf & " " & vbCrLf & "You may not sell, rent or otherwise charge for this Program." & vbCrLf & " " & vbCrLf & "The preferred availability and distribution of the Program is from the authors website to which you and others should refer to." & vbCrLf & " " & vbCrLf & "You may however freely distribute the Program but must do so entirely free of charge, save for any reasonable charge in respect of any physical media used in its distribution.  All electronic or other non physical media distribution must be free of all charges.  You may not alter, modify, remove, or in any way change any of the files that comprise the Scan125 Program Control Package as released by the author.  You may add your own text or other information files but these must be clearly identifiable as yours, added by you and in such a manner that they do not in any way form part of the Scan125 Control Program or could easily be considered to be part of the Scan125 Control Program.  Neither must they infringe the Copyrights of any author, person or organisation and must not contain offensive, illegal or other illicit material." & vbCrLf & " " & vbCrLf & "Should you believe that your version of the Program package has been subject to any infringement of the above conditions then please contact the author immediately providing as much information as possible." & vbCrLf & " " & vbCrLf & "Prior to release, the author has to his satisfaction checked that the Program is free of any Virus or other potentially destructive software/code, but this is not guaranteed." & vbCrLf & "Before using the Program you are advised to Virus check the version of the Program you have prior to using it.  The author's Website may also carry MD5 checksums for the critical files.  You are advised to verify these as well." & vbCrLf & " " & vbCrLf & "You are requested to fully read this and any other documentation prior to installing and using the Program.  In using the Program you are agreeing to accept all of the terms and conditions stated herein." & vbCrLf & " " & vbCrLf & "The author hopes that you find Scan125 Control Program both easy to use, reliable and of assistance to you and your Uniden Scanner.  " & vbCrLf & " " & vbCrLf & "He can be contacted via the Email address on his website at http://www.scan125-author.example/scan125" & vbCrLf & " " & vbCrLf & "Please remember.  The Program is supplied 'ASIS' and you use it a your own risk." & vbCrLf & " " & vbCrLf & "* Visual Basic, Windows XP/Vista7, .NET are trademarks of the Microsoft Corporation" & vbCrLf & "* This product contains Uniden proprietary and/or copyright control codes. Used with permission." & vbCrLf
        ' The text is assigned as plain Text, not Rtf, so no rich text formatting is applied.
        Me.RichTextBoxDescription.Text = S
    End Sub


    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        ' Each counter starts at -1, so OK leaves Label2 where it is until every one of the four
        ' labels has been clicked at least once.
        If (Ax >= 0 And Bx >= 0 And Cx >= 0 And Dx >= 0) Then
            ' Digits are joined as strings, not added. For example, Ax=3 and Bx=7 give "37", so X
            ' is 37. Cx=0 and Dx=5 give "05", so Y is 5. Each coordinate is therefore 0 to 99.
            FormMain.Label2.Location = New Point(CInt(Ax & Bx), CInt(Cx & Dx))
        End If
        Me.Close()
    End Sub

    Private Sub TextBoxUser_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUser.TextChanged
        ' Leading spaces are removed as the user types. Assigning Text here raises TextChanged
        ' again; the second pass finds nothing left to trim.
        Me.TextBoxUser.Text = LTrim(Me.TextBoxUser.Text)
        Dim X As Integer = Len(Me.TextBoxUser.Text)
        ' FormMain.user follows the box on every change, before the length check.
        FormMain.user = Me.TextBoxUser.Text
        ' A name longer than 24 characters clears the box completely rather than cutting it short.
        ' Clearing raises this handler again, which stores the empty string in FormMain.user.
        If (X > 24) Then
            Me.TextBoxUser.Text = ""
            X = 0
        End If
    End Sub

    Private Sub LabelProductName_Click(sender As Object, e As EventArgs) Handles LabelProductName.Click
        ' Digit entry works only while the name can still be edited and is not empty.
        If (Me.TextBoxUser.ReadOnly = True Or Me.TextBoxUser.Text = "") Then
            Exit Sub
        End If
        ' Ready must run before Mid, because Mid writes into the leading spaces of the reminder
        ' text that Ready puts in place.
        Ready()

        ' The counter cycles -1, 0, 1, …, 9, 0, so the first click shows 0.
        Ax += 1
        If (Ax = 10) Then
            Ax = 0
        End If
        ' The Mid statement replaces one character in place and keeps the text length, so the
        ' reminder after the leading spaces stays visible. This label uses position 1.
        Mid(Me.Label1.Text, 1, 1) = CStr(Ax)
        ' DoEvents lets the highlight colour paint before the 100 ms sleep blocks the UI thread.
        ' The colour is then put back, giving a short flash for each click.
        Me.BackColor = SystemColors.ActiveCaption
        Application.DoEvents()
        Threading.Thread.Sleep(100)
        Me.BackColor = SystemColors.Control

    End Sub

    Private Sub LabelVersion_Click(sender As Object, e As EventArgs) Handles LabelVersion.Click
        If (Me.TextBoxUser.ReadOnly = True Or Me.TextBoxUser.Text = "") Then
            Exit Sub
        End If
        Ready()

        Bx += 1
        If (Bx = 10) Then
            Bx = 0
        End If
        ' Position 2 holds the Bx digit, which becomes the second digit of X.
        Mid(Me.Label1.Text, 2, 1) = CStr(Bx)
        Me.BackColor = SystemColors.ActiveCaption
        Application.DoEvents()
        Threading.Thread.Sleep(100)
        Me.BackColor = SystemColors.Control

    End Sub

    Private Sub LabelCopyright_Click(sender As Object, e As EventArgs) Handles LabelCopyright.Click

        If (Me.TextBoxUser.ReadOnly = True Or Me.TextBoxUser.Text = "") Then
            Exit Sub
        End If
        Ready()

        Cx += 1
        If (Cx = 10) Then
            Cx = 0
        End If
        ' Position 3 holds the Cx digit, which becomes the first digit of Y.
        Mid(Me.Label1.Text, 3, 1) = CStr(Cx)
        Me.BackColor = SystemColors.ActiveCaption
        Application.DoEvents()
        Threading.Thread.Sleep(100)
        Me.BackColor = SystemColors.Control

    End Sub

    Private Sub LabelCompanyName_Click(sender As Object, e As EventArgs) Handles LabelCompanyName.Click
        If (Me.TextBoxUser.ReadOnly = True Or Me.TextBoxUser.Text = "") Then
            Exit Sub
        End If
        Ready()

        Dx += 1
        If (Dx = 10) Then
            Dx = 0
        End If
        ' Position 4 holds the Dx digit, which becomes the second digit of Y.
        Mid(Me.Label1.Text, 4, 1) = CStr(Dx)
        Me.BackColor = SystemColors.ActiveCaption
        Application.DoEvents()
        Threading.Thread.Sleep(100)
        Me.BackColor = SystemColors.Control
    End Sub

    Private Sub Ready()
        ' The Px flag keeps later clicks from writing the reminder again, which would wipe out
        ' digits already shown in the first four positions.
        If (Px = False) Then
            Me.Px = True
            ' The first ten characters are spaces, so all four digit positions fall in blank space
            ' ahead of the message.
            Me.Label1.Text = "          REMEMBER TO CLICK 'OK' AND THEN CLOSE AND RESTART PROGRAM"
        End If
    End Sub

    Private Sub ButtonCheckForUpdate_Click(sender As Object, e As EventArgs) Handles ButtonCheckForUpdate.Click
        ' Show opens the update check form without blocking, so the About box stays usable while
        ' it is open.
        FormUpdateCheck.Show()

    End Sub
End Class
