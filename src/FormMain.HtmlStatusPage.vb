' Builds a self-refreshing HTML status page showing the scanner's current tag, frequency,
' modulation and clock times, and optionally the entry shown before it, then writes the page to a
' local file. ftp_html keeps the values it last wrote in form-level fields, so each new write
' moves them into the "previously" section before storing the current state; a reset call blanks
' both sections. Before writing, it waits until the file can be opened exclusively, then
' overwrites it whole. Dispose releases the designer's component container before the base form.
Partial Public Class FormMain
    Inherits System.Windows.Forms.Form

#Region "Variables"


#End Region

    ''' <summary>
    ''' Declared WithEvents so that handlers with Handles clauses on these controls are attached
    ''' automatically.
    ''' </summary>
    Friend WithEvents TextBoxVolumeDB As TextBox
    Friend WithEvents CheckBoxVolumeLock As CheckBox
    Friend WithEvents GroupBoxFreq As GroupBox

    ''' <summary>
    ''' Rebuilds the whole page on each call rather than patching it. With reset_screen True it
    ''' always writes a blank page. Otherwise it writes only when show_prev is True, the frequency
    ''' differs from the last one written and the audio is not muted.
    ''' </summary>
    Private Sub ftp_html(ByVal show_prev As Boolean, ByVal reset_screen As Boolean)

        'show_prev = TRUE/FALSE show previous frequencies in window

        Dim fpath As String
        ' Relative path, so the file lands in the process's current working directory.
        fpath = "ScannerFTP.html"

        Dim ts_v1 As String
        Dim ts_v2 As String
        Dim ts_v3 As String
        Dim ts_v4 As String
        Dim ts_v5 As String

        Dim ts_r0 As String = "<!DOCTYPE html>" & vbCrLf
        Dim ts_r1 As String = "<html dir=""ltr"" lang=""en-gb"">" & vbCrLf
        Dim ts_r2 As String = "<head>" & vbCrLf
        Dim ts_r2a As String = "<meta http-equiv=""content-type"" content=""text/html; charset=utf-8"">" & vbCrLf
        Dim ts_r2b As String = "<meta name=""viewport"" content=""width=device-width, initial-scale=1"">" & vbCrLf
        Dim ts_r3 As String = "<meta content=""" & banner_txt & """ name=""author"">" & vbCrLf
        Dim ts_r4 As String = "<meta http-equiv=""cache-control"" content=""no-cache"">" & vbCrLf
        Dim ts_r5 As String = "<title>Scan125 Control Program Monitoring</title>" & vbCrLf
        Dim ts_r6 As String = "<meta content=""Scan125 Control Program Monitoring"" name=""description"">" & vbCrLf
        Dim ts_r6a As String = "<meta name=""keywords"" content=""Scanner Monitoring"">" & vbCrLf
        ' Makes the browser reload the page every ftp_html_refresh_period seconds, so new writes
        ' appear without user action.
        Dim ts_r7 As String = "<meta http-equiv=""refresh"" content=""" & ftp_html_refresh_period & """>" & vbCrLf
        Dim ts_r8 As String = "<style>" & vbCrLf
        Dim ts_r9 As String = "h1 {font-size:" & ftp_html_h1_px & "px}" & vbCrLf
        Dim ts_r10 As String = "p.cur {font-size:" & ftp_html_p1_px & "px}" & vbCrLf
        Dim ts_r11 As String = "h2 {font-size:" & ftp_html_h2_px & "px}" & vbCrLf
        Dim ts_r12 As String = "p.prev {font-size:" & ftp_html_p2_px & "px}" & vbCrLf
        Dim ts_r13 As String = "p.foot {font-size:" & ftp_html_f1_px & "px}" & vbCrLf

        ' Turns each colour into a CSS rgb() value from its components. For example, R=0, G=0,
        ' B=128 gives "rgb(0,0,128)".
        Dim tr_p_back As String = "rgb(" & ftp_html_back_colour.R & "," & ftp_html_back_colour.G & "," & ftp_html_back_colour.B & ")"
        Dim tr_p_fore As String = "rgb(" & ftp_html_fore_colour.R & "," & ftp_html_fore_colour.G & "," & ftp_html_fore_colour.B & ")"

        Dim ts_r14 As String = "body {background-color: " & tr_p_back & "}" & vbCrLf
        Dim ts_r15 As String = "body {color: " & tr_p_fore & "}" & vbCrLf
        Dim ts_r17 As String = "</style>" & vbCrLf
        Dim ts_r18 As String = "</head>" & vbCrLf
        Dim ts_r19 As String = "<body>" & vbCrLf
        Dim ts_r20 As String = "<h1>" & "Scan125 Currently Monitoring </h1>" & vbCrLf
        Dim ts_r21 As String = "<p class=cur>" & vbCrLf
        Dim ts_r23 As String = "<b>" & vbCrLf
        Dim ts_r24 As String = "</b>" & vbCrLf
        Dim ts_r25 As String = "</p>" & vbCrLf
        Dim ts_r27 As String = "<h2>" & "Previously Monitoring </h2>" & vbCrLf
        Dim ts_r28 As String = "<p class=prev>" & vbCrLf
        Dim ts_r31 As String = "</p>" & vbCrLf
        Dim ts_r33 As String = "<p class=foot>" & vbCrLf
        Dim ts_r34 As String = "If this view goes blank then please" & "<br>" & vbCrLf
        Dim ts_r35 As String = "refresh your browser.&nbsp &nbsp &nbsp (V" & program_version & ")" & "<br>" & vbCrLf
        Dim ts_r36 As String = "<a href=http://www.alex-morgan.example/scan125/ target='_blank' >Scan125 © Alex Morgan 2013-2021</a>"
        Dim ts_r37 As String = "</p>" & vbCrLf
        Dim ts_r38 As String = "</body>" & vbCrLf
        Dim ts_r39 As String = "</html>" & vbCrLf
        Dim ts_r40 As String = ""

        Dim vydat_ro As Boolean
        Dim vydat As System.IO.FileInfo
        vydat = New System.IO.FileInfo(fpath)
        vydat_ro = vydat.IsReadOnly

        ' On reset, the "previously" section is blanked too, so the page shows nothing from
        ' before.
        If reset_screen = True Then
            ts_v1 = ""
            ts_v2 = ""
            ts_v3 = ""
            ts_v4 = ""
            ts_v5 = ""
        Else
            If show_prev = False Then Exit Sub

            ' Comparing against the last written frequency stops repeated calls on the same
            ' channel from pushing the current entry into the previous slot.
            If current_frequency = ftp_html_freq_last Then Exit Sub

            If mute_status = True Then Exit Sub

            ' The stored values must be copied out before they are overwritten below, because they
            ' become the "previously monitoring" entry.
            ts_v1 = ftp_html_tag
            ts_v2 = ftp_html_freq
            ts_v3 = ftp_html_mod
            ts_v4 = ftp_html_gmt
            ts_v5 = ftp_html_lcl

        End If

        If reset_screen = True Then
            ftp_html_tag = ""
            ftp_html_freq = ""
            ' Set after ftp_html_freq has been updated, so the skip test above compares against
            ' what this write puts on the page.
            ftp_html_freq_last = ftp_html_freq
            ftp_html_mod = ""
            ftp_html_gmt = ""
            ftp_html_lcl = ""
        Else
            ' Times are taken from the on-screen clock text boxes, so they appear exactly as the
            ' form displays them.
            ftp_html_tag = screen_tag_name
            ftp_html_freq = current_frequency
            ftp_html_freq_last = ftp_html_freq
            ftp_html_mod = current_modulation
            ftp_html_gmt = TextBoxClockGMT.Text
            ftp_html_lcl = TextBoxClock.Text
        End If

        ' Assembles the page in document order: head with meta tags and styles, then body, current
        ' entry, optional previous entry and footer.
        ts_r40 = ts_r40 & ts_r0 & ts_r1 & ts_r2 & ts_r2a & ts_r2b & ts_r3

        ts_r40 = ts_r40 & ts_r4 & ts_r5 & ts_r6 & ts_r6a & ts_r7

        ts_r40 = ts_r40 & ts_r8
        ts_r40 = ts_r40 & ts_r9 & ts_r10
        ts_r40 = ts_r40 & ts_r11 & ts_r12
        ts_r40 = ts_r40 & ts_r13 & ts_r14 & ts_r15 & ts_r17 & ts_r18 & ts_r19 & ts_r20

        ts_r40 = ts_r40 & ts_r21
        ts_r40 = ts_r40 & ts_r23
        ts_r40 = ts_r40 & "Tag : " & ftp_html_tag & "<br>" & vbCrLf
        ts_r40 = ts_r40 & "Freq: " & FreqMHz(ftp_html_freq) & " MHz " & "<br>" & vbCrLf
        ts_r40 = ts_r40 & "Mod : " & ftp_html_mod & "<br>" & vbCrLf

        'GMT time may be required, LCL time may be required
        'Local time enabled, GMT time enabled, display time
        '0                 , 0               , none
        '0                 , 1               , GMT
        '1                 , 0               , LCL
        '1                 , 1               , GMT & LCL (but GMT first then LCL)

        ts_r40 = ts_r40 & ts_r24

        ' Each time line is added independently, so either, both or neither appear, with GMT
        ' always before LCL.
        If ftp_html_GMT_time_enable Then ts_r40 = ts_r40 & "GMT : " & ftp_html_gmt & "<br>" & vbCrLf
        If ftp_html_LCL_time_enable Then ts_r40 = ts_r40 & "LCL : " & ftp_html_lcl & "<br>" & vbCrLf

        ts_r40 = ts_r40 & ts_r25

        ' When disabled, the previous values are still tracked in the fields but are not rendered.
        If ftp_html_prev_info_enable = True Then

            ts_r40 = ts_r40 & ts_r27
            ts_r40 = ts_r40 & ts_r28

            ts_r40 = ts_r40 & ts_r23
            ts_r40 = ts_r40 & "Tag : " & ts_v1 & "<br>" & vbCrLf
            ts_r40 = ts_r40 & "Freq: " & FreqMHz(ts_v2) & " MHz" & "<br>" & vbCrLf
            ts_r40 = ts_r40 & "Mod : " & ts_v3 & "<br>" & vbCrLf
            ts_r40 = ts_r40 & ts_r24

            If ftp_html_GMT_time_enable Then ts_r40 = ts_r40 & "GMT : " & ts_v4 & "<br>" & vbCrLf
            If ftp_html_LCL_time_enable Then ts_r40 = ts_r40 & "LCL : " & ts_v5 & "<br>" & vbCrLf

            ts_r40 = ts_r40 & ts_r31

        End If

        ' The footer text asks viewers to refresh if the page goes blank, which can happen if the
        ' browser reloads during a rewrite.
        ts_r40 = ts_r40 & ts_r33 & ts_r34 & ts_r35 & ts_r36 & ts_r37

        ts_r40 = ts_r40 & ts_r38 & ts_r39

' Loops until an exclusive open succeeds, with no limit on the number of attempts.
lbl_retry:

        Dim file_has_problem As Boolean
        file_has_problem = False
        'Check to see if we can write to the file
        If System.IO.File.Exists(fpath) Then
            Try
                ' Opening with FileShare.None fails while any other process holds the file.
                ' Closing it straight away leaves it free for the write below.
                Using stream As New IO.FileStream(fpath, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.None)
                    'If we get to here then the file can be opened with WriteOnly/ReadOnly OK
                End Using
            Catch
                file_has_problem = True
                ' Keeps the form responsive to window messages while the loop waits for the file
                ' to be released.
                Application.DoEvents()
            End Try
            If file_has_problem Then GoTo lbl_retry
        End If

        ' Append is False, so the file is replaced completely on each call.
        Try : My.Computer.FileSystem.WriteAllText(fpath, ts_r40, False)
        Catch ex As Exception
            ' A write failure is reported to the user, and the page stays as it was until the next
            ' successful call.
            MsgBox("File " & fpath & " Write Error : " & ex.Message, MsgBoxStyle.Exclamation + vbOKOnly, app_name & " - DATA File Write Error")
        End Try

    End Sub

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
