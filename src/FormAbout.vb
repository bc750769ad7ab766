Public Class FormAbout

    ''' <summary>
    ''' Each of the four counters holds one digit chosen by clicking one of the four info labels,
    ''' and -1 means that label has not been clicked yet, so the first click yields 0 and later
    ''' clicks cycle through 0 to 9.
    ''' </summary>
    Dim counter0 As Integer = -1
    Dim counter1 As Integer = -1
    Dim counter2 As Integer = -1
    Dim counter3 As Integer = -1

    ''' <summary>
    ''' Set on the first label click so that ShowKeyEntry resets the key display and shows the
    ''' instruction only once per form instance, and later clicks do not wipe digits already
    ''' entered.
    ''' </summary>
    Dim registered_flag As Boolean = False

    Private Sub FormAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Set the title of the form.
        Dim applicationTitle As String
        ' When the assembly has no title, the form falls back to the assembly name with its last
        ' extension stripped, so a name like "a.b" becomes "a".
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
        Me.LabelProductAuthor.Text = "Product Author   : " & My.Application.Info.CompanyName
        ' The instruction label starts empty and is filled only by ShowKeyEntry once digit entry
        ' begins.
        LabelInstruction.Text = ""
        ' The user and key controls are shown only when FormMain says registration is required,
        ' and are hidden and disabled otherwise.
        If FormMain.registration_required = True Then
            LabelKey.Text = "Unregistered"
            ButtonRegister.Enabled = True
            TextBoxUser.Text = FormMain.user
            ' Both a true registered entry at FormMain.reg_ix and a non-empty user name are needed
            ' to show the registered state; the read-only box then also blocks the label-click
            ' digit entry below.
            If FormMain.registered(FormMain.reg_ix) = True And TextBoxUser.Text <> vbNullString Then
                LabelKey.Text = "Registered  "
                TextBoxUser.ReadOnly = True
                ButtonRegister.Enabled = False
            End If

        Else
            LabelUser.Visible = False
            LabelKey.Visible = False
            ButtonRegister.Visible = False
            ButtonRegister.Enabled = False
            TextBoxUser.Visible = False
            TextBoxUser.Enabled = False
        End If

        Dim strLicense1 As String = "Scan125 Control Program Copyright (c) Alex Example  2013-2021" & Chr(13) & Chr(10) & " " & Chr(13) & Chr(10) & _
        "A program to control and manage the Uniden UBC125XLT, BC125AT, UBC126AT and Albrecht  AE125H Scanners." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "In using the Program you are agreeing to accept all of the terms and conditions stated herein." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "WARRANTY, LIABILITY and LICENCE AGREEMENTS" & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "The Scan125 Control Program is here into referred to as the 'Program'." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "In using the Program you are agreeing to accept all of the terms and conditions stated herein." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "The Program is currently Freeware (see http://en.wikipedia.org/wiki/Freeware) with a Careware/Charity status and objective (see http://en.wikipedia.org/wiki/Careware) and operates with no limitations.  The author reserves the right to change the program status and limitations on any future release.  Existing releases will retain their status and your right to use them but support may not be available." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "The Program Is supplied 'ASIS' and the author neither accepts, implies nor offers any warranty, liability or any other responsibility for any damages, loss or other claim of any type in respect of this Program, its usage or consequence of its usage." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "**You use it at your own risk**." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "The Program has no guarantee of support or implied right to support." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "The Program is the sole Copyright of the author and all rights are reserved.   The author's Copyright is restricted to those files containing 'Scan125' in their name and any other file clearly written by the author.  The Copyright includes the intended operation, design and function of the Program.   The Program requires other runtime files to function and the Copyright of these files belongs to their respective owners/authors." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "This product contains Uniden proprietary and/or copyright control codes. Used with permission." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "The creator of this Program asserts that the appearance of the user interface screens is/are a work art and therefore attracts Copyright protection under UK and EU law." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "You may not disassemble, reverse engineer or otherwise interfere with any of the Program executable files." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "You may not use this Program for any illegal or unlawful purpose." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "You may not sell, rent or otherwise charge for this Program." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "The preferred availability and distribution of the Program is from the authors website to which you and others should refer to." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "You may however freely distribute the Program but must do so entirely free of charge, save for any reasonable charge in respect of any physical media used in its distribution.  All electronic or other non physical media distribution must be free of all charges.  You may not alter, modify, remove, or in any way change any of the files that comprise the Scan125 Program Control Package as released by the author.  You may add your own text or other information files but these must be clearly identifiable as yours, added by you and in such a manner that they do not in any way form part of the Scan125 Control Program or could easily be considered to be part of the Scan125 Control Program.  Neither must they infringe the Copyrights of any author, person or organisation and must not contain offensive, illegal or other illicit material." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "Should you believe that your version of the Program package has been subject to any infringement of the above conditions then please contact the author immediately providing as much information as possible." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "Prior to release, the author has to his satisfaction checked that the Program is free of any Virus or other potentially destructive software/code, but this is not guaranteed." & Chr(13) & Chr(10) & _
        "Before using the Program you are advised to Virus check the version of the Program you have prior to using it.  The author's Website may also carry MD5 checksums for the critical files.  You are advised to verify these as well." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "You are requested to fully read this and any other documentation prior to installing and using the Program.  In using the Program you are agreeing to accept all of the terms and conditions stated herein." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "The author hopes that you find Scan125 Control Program both easy to use, reliable and of assistance to you and your Uniden Scanner.  " & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "He can be contacted via the Email address on his website at http://www.scanner-author.example/scan125" & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "Please remember.  The Program is supplied 'ASIS' and you use it at your own risk." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "* Visual Basic, Windows XP/Vista/7/8/8.1/10, .NET are trademarks of the Microsoft Corporation" & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "* This product contains Uniden proprietary and/or copyright control codes. © Uniden Corporation.  Used with permission." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "* This product contains Un4Seen BASS Library functions. © un4seen developments - All rights reserved.  Used under license." & Chr(13) & Chr(10) & _
        " " & Chr(13) & Chr(10) & _
        "* This product contains radio24 BASS.NET Library functions. © radio42, Germany - All rights reserved.  Used under license." & Chr(13) & Chr(10)

        ' The licence text is written in full at every load and carries its own CRLF line breaks
        ' with blank spacer lines between paragraphs.
        RichTextBoxDescription.Text = strLicense1

    End Sub

    Private Sub ButtonOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

        ' Digits are applied only after every one of the four labels has been clicked at least
        ' once, since any counter still at -1 skips the move.
        If counter0 >= 0 And counter1 >= 0 And counter2 >= 0 And counter3 >= 0 Then
            ' Each pair of digits is joined as a string and then converted to an Integer, so
            ' counters 4, 7, 0, 3 give "47" and "03" and place FormMain.Label2 at (47, 3).
            FormMain.Label2.Location = New Point(counter0 & counter1, _
           counter2 & counter3)
        End If
        Me.Close()

    End Sub

    Private Sub TextBoxUser_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxUser.TextChanged
        Dim x As Integer

        ' Leading spaces are removed before the length check, so " abc" is stored as "abc";
        ' trailing spaces are kept.
        TextBoxUser.Text = LTrim(TextBoxUser.Text)
        x = Len(TextBoxUser.Text)
        ' FormMain.user is updated on every change, before the length check, so the shared name
        ' always matches what the box last held.
        FormMain.user = TextBoxUser.Text
        ' Text longer than 24 characters, such as a pasted 30-character name, is discarded
        ' entirely. Clearing the box raises TextChanged again, which then sets FormMain.user to an
        ' empty string.
        If x > 24 Then TextBoxUser.Text = "" : x = 0

    End Sub

    Private Sub LabelProductName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelProductName.Click

        ' Digit entry works only for an editable, non-empty user name, which means it is off once
        ' the load step has shown the registered state.
        If TextBoxUser.ReadOnly = True Or TextBoxUser.Text = vbNullString Then Exit Sub
        ' ShowKeyEntry must run before Mid$ so that LabelKey holds the four-character "----" and
        ' position 1 exists; the longer "Unregistered" text would otherwise be overwritten only in
        ' part.
        ShowKeyEntry()
        counter0 = counter0 + 1
        ' Wraps the digit so that ten clicks bring the position back to where it started, for
        ' example 9 plus one click gives 0.
        If counter0 = 10 Then counter0 = 0
        ' The Mid$ statement replaces only the first character with the digit's text and leaves
        ' the other three positions as they are.
        Mid$(LabelKey.Text, 1, 1) = counter0
        Me.BackColor = SystemColors.ActiveCaption
        ' DoEvents lets the new back colour paint before the thread sleeps, so a brief flash
        ' confirms the click; the form does not respond during the 100 ms pause.
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(100)
        Me.BackColor = SystemColors.Control

    End Sub

    Private Sub LabelVersion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelVersion.Click

        ' Same guard as the product-name label, and this label sets the second digit, counter1,
        ' which becomes the units of the X coordinate.
        If TextBoxUser.ReadOnly = True Or TextBoxUser.Text = vbNullString Then Exit Sub
        ShowKeyEntry()
        counter1 = counter1 + 1
        If counter1 = 10 Then counter1 = 0
        ' Writes the second key position; the wrap step above keeps the value to one character.
        Mid$(LabelKey.Text, 2, 1) = counter1
        Me.BackColor = SystemColors.ActiveCaption
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(100)
        Me.BackColor = SystemColors.Control

    End Sub

    Private Sub LabelCopyright_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelCopyright.Click

        ' This label sets the third digit, counter2, which becomes the tens of the Y coordinate.
        If TextBoxUser.ReadOnly = True Or TextBoxUser.Text = vbNullString Then Exit Sub
        ShowKeyEntry()
        counter2 = counter2 + 1
        If counter2 = 10 Then counter2 = 0
        ' Writes the third key position; the wrap step above keeps the value to one character.
        Mid$(LabelKey.Text, 3, 1) = counter2
        Me.BackColor = SystemColors.ActiveCaption
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(100)
        Me.BackColor = SystemColors.Control

    End Sub

    Private Sub LabelProductAuthor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelProductAuthor.Click

        ' This label sets the fourth digit, counter3, which becomes the units of the Y coordinate.
        If TextBoxUser.ReadOnly = True Or TextBoxUser.Text = vbNullString Then Exit Sub
        ShowKeyEntry()
        counter3 = counter3 + 1
        If counter3 = 10 Then counter3 = 0
        ' Writes the fourth and last key position, matching the four dashes set by ShowKeyEntry.
        Mid$(LabelKey.Text, 4, 1) = counter3
        Me.BackColor = SystemColors.ActiveCaption
        System.Windows.Forms.Application.DoEvents()
        System.Threading.Thread.Sleep(100)
        Me.BackColor = SystemColors.Control

    End Sub

    ''' <summary>
    ''' Prepares the key display on the first digit click only: it replaces the registration text
    ''' with four placeholders, one for each label, and tells the user the entered digits take
    ''' effect only after OK and a restart.
    ''' </summary>
    Private Sub ShowKeyEntry()

        If registered_flag = False Then
            registered_flag = True
            LabelKey.Text = "----"
            LabelInstruction.Text = "          REMEMBER TO CLICK 'OK' AND THEN CLOSE AND RESTART PROGRAM"
        End If

    End Sub

    Private Sub ButtonCheckForUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCheckForUpdate.Click

        ' Opens the update-check form without blocking, so the About form stays usable while it is
        ' open.
        FormUpdateCheck.Show()

    End Sub

    Private Sub ButtonRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRegister.Click

        ' Hands the registration web address to the operating system shell, which opens it in the
        ' default browser.
        System.Diagnostics.Process.Start("http://www.scanner-author.example/scan125/register")

    End Sub

End Class
