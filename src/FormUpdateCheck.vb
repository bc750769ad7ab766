' Checks online for a newer release. On load, the embedded browser opens a version page. When that
' page finishes loading, the number after its "Version = V" marker is compared with
' FormMain.program_version. Only a newer remote version enables the buttons, which open the
' project pages. An automatic check closes the form when nothing is newer, and each read that
' finds the marker records today's date and clears the auto flag.
Option Compare Text

Public Class FormUpdateCheck

#Region "Form Load and Unload"
    'Do once when form loaded
    Private Sub FormUpdateCheck_LOAD(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A new GUID on each load makes the query string unique, so a cached copy of the page is
        ' not reused.
        Dim guid As String = System.Guid.NewGuid.ToString
        'Attempt to stop web page caching using a generated GUID 
        Try
            Me.WebBrowser1.Navigate("http://www.scanner-updates.example/scan125/current_version.html?refreshToken=" & guid)
            Me.WebBrowser1.Refresh(WebBrowserRefreshOption.Completely)

        Catch ex As Exception
            Me.WebBrowser1.DocumentText = "There was an error in accessing current program information." & vbCrLf & " " & vbCrLf & "Please try again later" & vbCrLf
        End Try
        ButtonInfo.Enabled = False
        ButtonDownload.Enabled = False

    End Sub
#End Region

#Region "WebBrowser"
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        Dim html, findversion, RemotePV, LocalPV As String
        Dim position As Integer
        findversion = "Version = V"
        position = 0
        RemotePV = ""
        LocalPV = FormMain.program_version
        TextBoxThisVersion.Text = LocalPV

        'Check the Web Page for Current Version
        '#########################################
        ' Read the html into a string
        html = WebBrowser1.DocumentText

        'Now look for the Version String

        position = InStr(html, findversion, CompareMethod.Binary)

        ' InStr returns 0 when the marker is absent, and the date and auto flag are then left
        ' untouched.
        If position = 0 Then
            TextBoxCurrentVersion.Text = "Unknown"
            TextBoxInfo.Text = "Sorry - Current Version Information not Available.  Please try again later!"
        Else
            ' Takes the dotted number right after the marker, so "Version = V1.10.2</p>" yields
            ' "1.10.2". If no digit follows the marker, it yields an empty string.
            RemotePV = System.Text.RegularExpressions.Regex.Match(Mid(html, position + Len(findversion)), "^[0-9]+(\.[0-9]+)*").Value
            TextBoxCurrentVersion.Text = RemotePV

            Select Case CompareVersions(LocalPV, RemotePV)
                Case 1
                    TextBoxInfo.Text = "Your version is later than the official version.  No update available."
                    If FormMain.update_check_auto Then Close()
                Case 0
                    TextBoxInfo.Text = "You have the latest version so no update is required."
                    If FormMain.update_check_auto Then Close()
                Case -1
                    TextBoxInfo.Text = "Your version is NOT up to date.  V" & RemotePV & " is now AVAILABLE!"
                    ButtonInfo.Enabled = True
                    ButtonDownload.Enabled = True
            End Select
            FormMain.update_last_checked = FormMain.today
            FormMain.update_check_auto = False

        End If

    End Sub

    'Compare two version strings numerically, falling back to a text comparison
    Private Function CompareVersions(ByVal a As String, ByVal b As String) As Integer
        Dim va As Version = Nothing
        Dim vb As Version = Nothing
        ' Version.TryParse needs two to four numeric parts. Comparing "1.9" with "1.10.2"
        ' numerically gives -1, where a text comparison would rank "1.9" higher.
        If Version.TryParse(a, va) AndAlso Version.TryParse(b, vb) Then Return Math.Sign(va.CompareTo(vb))
        ' Single numbers such as "3" or an empty string fail parsing and fall back to StrComp,
        ' which is case-insensitive under Option Compare Text.
        Return StrComp(a, b)
    End Function
#End Region

#Region "Buttons"
    'Point web browser to the Download page on the website
    Private Sub buttondownload_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDownload.Click
        System.Diagnostics.Process.Start("http://www.scanner-updates.example/scan125/download")
    End Sub
    'Point web browser to the Information page on the website
    Private Sub buttoninfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonInfo.Click
        System.Diagnostics.Process.Start("http://www.scanner-updates.example/scan125/")
    End Sub
#End Region
End Class
