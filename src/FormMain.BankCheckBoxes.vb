' Event handlers for the scan-bank and custom-scan-bank check boxes turn a tick into one character
' of a flag string and pass the whole edited string on. The scan-bank boxes edit a copy of
' scan_banks and call Scan_Banks_Set. The custom boxes edit a copy of custom_scan_banks and call
' Custom_Scan_Banks_Set. All of these handlers do nothing while scanner_sync or scanner_load is
' True, and two buttons open the scan-channel and custom-search forms. Two decoding functions turn
' a numeric tone code into a type label and into its value text.
Imports Un4seen.Bass
Imports Un4seen.Bass.AddOn
Imports Un4seen.BassWasapi
Imports Un4seen.Bass.AddOn.Tags
Imports Scan125.ACSIIEncoding
Imports System.Net.Sockets

Partial Public Class FormMain
    Inherits System.Windows.Forms.Form


    'SCAN BANKS

    Private Sub CheckBoxSB7_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxSB7.CheckedChanged
        ' Scan bank 7 is character 7 of scan_banks, counting from 1. Only that character is
        ' changed, and the whole string goes to Scan_Banks_Set, so the other positions are sent as they stand.
        Dim cad As String
        ' Mid on a String can't change it in place, so it builds a new string for cad. scan_banks
        ' keeps its old text until Scan_Banks_Set is called with the edited copy.
        cad = scan_banks

        ' While either flag is True, a change to the box sends nothing. This means code can set
        ' the boxes under those flags without calling Scan_Banks_Set again. Or evaluates both
        ' operands, which is harmless for these Boolean fields.
        If scanner_sync Or scanner_load Then Exit Sub

        ' The flag is inverted: a tick writes "0" and a clear box writes "1". A box in the
        ' Indeterminate state also falls to the Else branch and writes "1". For example, if
        ' scan_banks is "1111111111", ticking this box sends "1111110111".
        If Me.CheckBoxSB7.CheckState = CheckState.Checked Then
            Mid(cad, 7, 1) = "0"
        Else
            Mid(cad, 7, 1) = "1"
        End If

        ' The setter gets all positions at once, so a change from the user to one box can't drop
        ' the states of the other banks that are held in the copied string.
        Scan_Banks_Set(cad)
    End Sub

    ''' <summary>
    ''' This handler repeats the SB7 pattern at position 8. The scan-bank handlers here write
    ''' positions 7 through 10 of the same string, so scan_banks must already be at least ten
    ''' characters long. Mid never lengthens a string.
    ''' </summary>
    Private Sub CheckBoxSB8_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxSB8.CheckedChanged
        Dim cad As String
        cad = scan_banks

        If scanner_sync Or scanner_load Then Exit Sub

        If Me.CheckBoxSB8.CheckState = CheckState.Checked Then
            ' A tick writes "0" at position 8; Unchecked or Indeterminate writes "1".
            Mid(cad, 8, 1) = "0"
        Else
            Mid(cad, 8, 1) = "1"
        End If

        Scan_Banks_Set(cad)
    End Sub

    ''' <summary>
    ''' This handler repeats the scan-bank pattern at position 9 of scan_banks.
    ''' </summary>
    Private Sub CheckBoxSB9_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxSB9.CheckedChanged
        Dim cad As String
        cad = scan_banks

        If scanner_sync Or scanner_load Then Exit Sub

        If Me.CheckBoxSB9.CheckState = CheckState.Checked Then
            Mid(cad, 9, 1) = "0"
        Else
            Mid(cad, 9, 1) = "1"
        End If

        Scan_Banks_Set(cad)
    End Sub

    ''' <summary>
    ''' This handler repeats the scan-bank pattern at position 10, the last position these handlers
    ''' write.
    ''' </summary>
    Private Sub CheckBoxSB10_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxSB10.CheckedChanged
        Dim cad As String
        cad = scan_banks

        If scanner_sync Or scanner_load Then Exit Sub

        If Me.CheckBoxSB10.CheckState = CheckState.Checked Then
            Mid(cad, 10, 1) = "0"
        Else
            Mid(cad, 10, 1) = "1"
        End If

        ' If the user toggles two boxes quickly, each handler starts again from scan_banks. The
        ' second edit keeps the first only if Scan_Banks_Set has already updated scan_banks.
        Scan_Banks_Set(cad)
    End Sub

    'CUSTOM SCAN BANKS

    Private Sub CheckBoxCSB1_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxCSB1.CheckedChanged
        ' Custom scan bank n is character n of custom_scan_banks, and the result goes to Custom_Scan_Banks_Set, not
        ' Scan_Banks_Set. The flag is inverted here too: ticked writes "0", unticked writes "1".
        Dim cad As String
        ' The copy is taken from custom_scan_banks, a separate string from scan_banks, so the two
        ' groups of boxes never overwrite each other's flags.
        cad = custom_scan_banks

        ' This uses the same guard as the scan-bank boxes. With scanner_sync or scanner_load set,
        ' the box can change without sending anything.
        If scanner_sync Or scanner_load Then Exit Sub

        ' For example, if custom_scan_banks is "0000000000", unticking this box sends
        ' "1000000000".
        If Me.CheckBoxCSB1.CheckState = CheckState.Checked Then
            Mid(cad, 1, 1) = "0"
        Else
            Mid(cad, 1, 1) = "1"
        End If

        ' The full custom string is sent, so positions 2 to 10 go on unchanged from the copy.
        Custom_Scan_Banks_Set(cad)
    End Sub

    ''' <summary>
    ''' This handler repeats the custom pattern at position 2. The custom handlers cover positions 1
    ''' through 10, so custom_scan_banks must hold at least ten characters.
    ''' </summary>
    Private Sub CheckBoxCSB2_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxCSB2.CheckedChanged
        Dim cad As String
        cad = custom_scan_banks

        If scanner_sync Or scanner_load Then Exit Sub

        If Me.CheckBoxCSB2.CheckState = CheckState.Checked Then
            Mid(cad, 2, 1) = "0"
        Else
            Mid(cad, 2, 1) = "1"
        End If

        Custom_Scan_Banks_Set(cad)
    End Sub

    Private Sub CheckBoxCSB3_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxCSB3.CheckedChanged
        Dim cad As String
        cad = custom_scan_banks

        If scanner_sync Or scanner_load Then Exit Sub

        If Me.CheckBoxCSB3.CheckState = CheckState.Checked Then
            Mid(cad, 3, 1) = "0"
        Else
            Mid(cad, 3, 1) = "1"
        End If

        Custom_Scan_Banks_Set(cad)
    End Sub

    Private Sub CheckBoxCSB4_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxCSB4.CheckedChanged
        Dim cad As String
        cad = custom_scan_banks

        If scanner_sync Or scanner_load Then Exit Sub

        If Me.CheckBoxCSB4.CheckState = CheckState.Checked Then
            Mid(cad, 4, 1) = "0"
        Else
            Mid(cad, 4, 1) = "1"
        End If

        Custom_Scan_Banks_Set(cad)
    End Sub

    ''' <summary>
    ''' This handler repeats the custom pattern at position 5 of custom_scan_banks.
    ''' </summary>
    Private Sub CheckBoxCSB5_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxCSB5.CheckedChanged
        Dim cad As String
        cad = custom_scan_banks

        If scanner_sync Or scanner_load Then Exit Sub

        If Me.CheckBoxCSB5.CheckState = CheckState.Checked Then
            Mid(cad, 5, 1) = "0"
        Else
            Mid(cad, 5, 1) = "1"
        End If

        Custom_Scan_Banks_Set(cad)
    End Sub

    Private Sub CheckBoxCSB6_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxCSB6.CheckedChanged
        Dim cad As String
        cad = custom_scan_banks

        If scanner_sync Or scanner_load Then Exit Sub

        If Me.CheckBoxCSB6.CheckState = CheckState.Checked Then
            Mid(cad, 6, 1) = "0"
        Else
            Mid(cad, 6, 1) = "1"
        End If

        Custom_Scan_Banks_Set(cad)
    End Sub

    Private Sub CheckBoxCSB7_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxCSB7.CheckedChanged
        Dim cad As String
        cad = custom_scan_banks

        If scanner_sync Or scanner_load Then Exit Sub

        If Me.CheckBoxCSB7.CheckState = CheckState.Checked Then
            Mid(cad, 7, 1) = "0"
        Else
            Mid(cad, 7, 1) = "1"
        End If

        Custom_Scan_Banks_Set(cad)
    End Sub

    ''' <summary>
    ''' This handler repeats the custom pattern at position 8 of custom_scan_banks.
    ''' </summary>
    Private Sub CheckBoxCSB8_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxCSB8.CheckedChanged
        Dim cad As String
        cad = custom_scan_banks

        If scanner_sync Or scanner_load Then Exit Sub

        If Me.CheckBoxCSB8.CheckState = CheckState.Checked Then
            Mid(cad, 8, 1) = "0"
        Else
            Mid(cad, 8, 1) = "1"
        End If

        Custom_Scan_Banks_Set(cad)
    End Sub

    Private Sub CheckBoxCSB9_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxCSB9.CheckedChanged
        Dim cad As String
        cad = custom_scan_banks

        If scanner_sync Or scanner_load Then Exit Sub

        If Me.CheckBoxCSB9.CheckState = CheckState.Checked Then
            Mid(cad, 9, 1) = "0"
        Else
            Mid(cad, 9, 1) = "1"
        End If

        Custom_Scan_Banks_Set(cad)
    End Sub

    ''' <summary>
    ''' This handler repeats the custom pattern at position 10. It is the last position written, so
    ''' it needs the string to be ten characters or longer.
    ''' </summary>
    Private Sub CheckBoxCSB10_CheckedChanged(ByVal sender As System.Object, ByVal e As EventArgs) Handles CheckBoxCSB10.CheckedChanged
        Dim cad As String
        cad = custom_scan_banks

        If scanner_sync Or scanner_load Then Exit Sub

        If Me.CheckBoxCSB10.CheckState = CheckState.Checked Then
            Mid(cad, 10, 1) = "0"
        Else
            Mid(cad, 10, 1) = "1"
        End If

        Custom_Scan_Banks_Set(cad)
    End Sub

    Private Sub ButtonEditCustomScan_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ButtonEditCustomScan.Click
        'INVOCA AL FORMULARIO DE BUSQUEDA PERSONALIZADA

        FormCustomSearch.Show()
        ' Show is non-modal, so the main form stays usable while the search form is open. Focus
        ' then gives the shown form input focus, including when it was already open.
        FormCustomSearch.Focus()
    End Sub


    Private Sub ButtonEditScan_Click(ByVal sender As System.Object, ByVal e As EventArgs) Handles ButtonEditScan.Click
        'Tomo los valores del Banco de Scán y la Custom Scan para La frecuencia elegida.
        'Formulario FORMSCANCHANNELS

        FormScanChannels.Show()
        ' Like the custom-search button, this opens the form without blocking and then focuses it.
        FormScanChannels.Focus()

    End Sub

    'CONVERTIR A TEXTO

    'DEVUELVE EL TIPO DE TONO CTCSS o DCS
    Public Function CTCSS_DCS_Decode(ByVal tone_value As String) As String
        Dim I As Integer
        Dim cad As String

        ' There is no empty-string guard here, unlike CTCSS_DCS_Decode_Value, so tone_value must
        ' be numeric text for CInt to convert.
        I = CInt(tone_value)
        cad = ""

        ' The exact codes 0, 127 and 240 are tested before the two ranges. None of them falls
        ' inside a range, so the order of the Case lines does not change the result.
        Select Case I
            Case 0
                cad = "NONE"
            Case 127
                cad = "SEARCH"
            Case 240
                cad = "NO TONE"
            ' Codes 64 through 113 give "CTCSS", so 76 gives "CTCSS". Codes 128 through 231 give
            ' "DCS", so 128 gives "DCS".
            Case 64 To 113
                cad = "CTCSS"
            Case 128 To 231
                cad = "DCS"
            ' Any other code gives "?", for example 120, which lies between the two ranges, or
            ' 250.
            Case Else
                cad = "?"
        End Select
        Return cad
    End Function

    'DEVUELVE EL VALOR DEL CTCSS O DCS
    Public Function CTCSS_DCS_Decode_Value(ByVal tone_value As String) As String
        Dim I As Integer
        Dim cad As String

        ' An empty string is treated as code 0 so that CInt does not fail, and the function then
        ' returns "".
        If tone_value = "" Then tone_value = "0"
        ' Every If below is tested in turn with no Else, and only one value can match I. A code
        ' with no line leaves cad as "".
        I = CInt(tone_value)
        cad = ""

        ' cad is already "" at this point, so code 0 returns "" whether or not this line runs.
        If I = 0 Then cad = ""

        ' Codes 64 to 113 each have one line, so every code that CTCSS_DCS_Decode labels "CTCSS"
        ' gets non-empty text. For example, 76 returns "100.0".
        If I = 64 Then cad = "67.0"
        If I = 65 Then cad = "69.3"
        If I = 66 Then cad = "71.9"
        If I = 67 Then cad = "74.4"
        If I = 68 Then cad = "77.0"
        If I = 69 Then cad = "79.7"
        If I = 70 Then cad = "82.5"
        If I = 71 Then cad = "85.4"
        If I = 72 Then cad = "88.5"
        If I = 73 Then cad = "91.5"
        If I = 74 Then cad = "94.8"
        If I = 75 Then cad = "97.4"
        If I = 76 Then cad = "100.0"
        If I = 77 Then cad = "103.5"
        If I = 78 Then cad = "107.2"
        If I = 79 Then cad = "110.9"
        If I = 80 Then cad = "114.8"
        If I = 81 Then cad = "118.8"
        If I = 82 Then cad = "123.0"
        If I = 83 Then cad = "127.3"
        If I = 84 Then cad = "131.8"
        If I = 85 Then cad = "136.5"
        If I = 86 Then cad = "141.3"
        If I = 87 Then cad = "146.2"
        If I = 88 Then cad = "151.4"
        If I = 89 Then cad = "156.7"
        If I = 90 Then cad = "159.8"
        If I = 91 Then cad = "162.2"
        If I = 92 Then cad = "165.5"
        If I = 93 Then cad = "167.9"
        If I = 94 Then cad = "171.3"
        If I = 95 Then cad = "173.8"
        If I = 96 Then cad = "177.3"
        If I = 97 Then cad = "179.9"
        If I = 98 Then cad = "183.5"
        If I = 99 Then cad = "186.2"
        If I = 100 Then cad = "189.9"
        If I = 101 Then cad = "192.8"
        If I = 102 Then cad = "196.6"
        If I = 103 Then cad = "199.5"
        If I = 104 Then cad = "203.5"
        If I = 105 Then cad = "206.5"
        If I = 106 Then cad = "210.7"
        If I = 107 Then cad = "218.1"
        If I = 108 Then cad = "225.7"
        If I = 109 Then cad = "229.1"
        If I = 110 Then cad = "233.6"
        If I = 111 Then cad = "241.8"
        If I = 112 Then cad = "250.3"
        If I = 113 Then cad = "254.1"

        ' Codes 128 to 231 each have one line, matching the "DCS" range of CTCSS_DCS_Decode. The
        ' text keeps three digits with leading zeros, so 128 returns "023", not "23".
        If I = 128 Then cad = "023"
        If I = 129 Then cad = "025"
        If I = 130 Then cad = "026"
        If I = 131 Then cad = "031"
        If I = 132 Then cad = "032"
        If I = 133 Then cad = "036"
        If I = 134 Then cad = "043"
        If I = 135 Then cad = "047"
        If I = 136 Then cad = "051"
        If I = 137 Then cad = "053"
        If I = 138 Then cad = "054"
        If I = 139 Then cad = "065"
        If I = 140 Then cad = "071"
        If I = 141 Then cad = "072"
        If I = 142 Then cad = "073"
        If I = 143 Then cad = "074"
        If I = 144 Then cad = "114"
        If I = 145 Then cad = "115"
        If I = 146 Then cad = "116"
        If I = 147 Then cad = "122"
        If I = 148 Then cad = "125"
        If I = 149 Then cad = "131"
        If I = 150 Then cad = "132"
        If I = 151 Then cad = "134"
        If I = 152 Then cad = "143"
        If I = 153 Then cad = "145"
        If I = 154 Then cad = "152"
        If I = 155 Then cad = "155"
        If I = 156 Then cad = "156"
        If I = 157 Then cad = "162"
        If I = 158 Then cad = "165"
        If I = 159 Then cad = "172"
        If I = 160 Then cad = "174"
        If I = 161 Then cad = "205"
        If I = 162 Then cad = "212"
        If I = 163 Then cad = "223"
        If I = 164 Then cad = "225"
        If I = 165 Then cad = "226"
        If I = 166 Then cad = "243"
        If I = 167 Then cad = "244"
        If I = 168 Then cad = "245"
        If I = 169 Then cad = "246"
        If I = 170 Then cad = "251"
        If I = 171 Then cad = "252"
        If I = 172 Then cad = "255"
        If I = 173 Then cad = "261"
        If I = 174 Then cad = "263"
        If I = 175 Then cad = "265"
        If I = 176 Then cad = "266"
        If I = 177 Then cad = "271"
        If I = 178 Then cad = "274"
        If I = 179 Then cad = "306"
        If I = 180 Then cad = "311"
        If I = 181 Then cad = "315"
        If I = 182 Then cad = "325"
        If I = 183 Then cad = "331"
        If I = 184 Then cad = "332"
        If I = 185 Then cad = "343"
        If I = 186 Then cad = "346"
        If I = 187 Then cad = "351"
        If I = 188 Then cad = "356"
        If I = 189 Then cad = "364"
        If I = 190 Then cad = "365"
        If I = 191 Then cad = "371"
        If I = 192 Then cad = "411"
        If I = 193 Then cad = "412"
        If I = 194 Then cad = "413"
        If I = 195 Then cad = "423"
        If I = 196 Then cad = "431"
        If I = 197 Then cad = "432"
        If I = 198 Then cad = "445"
        If I = 199 Then cad = "446"
        If I = 200 Then cad = "452"
        If I = 201 Then cad = "454"
        If I = 202 Then cad = "455"
        If I = 203 Then cad = "462"
        If I = 204 Then cad = "464"
        If I = 205 Then cad = "465"
        If I = 206 Then cad = "466"
        If I = 207 Then cad = "503"
        If I = 208 Then cad = "506"
        If I = 209 Then cad = "516"
        If I = 210 Then cad = "523"
        If I = 211 Then cad = "526"
        If I = 212 Then cad = "532"
        If I = 213 Then cad = "546"
        If I = 214 Then cad = "565"
        If I = 215 Then cad = "606"
        If I = 216 Then cad = "612"
        If I = 217 Then cad = "624"
        If I = 218 Then cad = "627"
        If I = 219 Then cad = "631"
        If I = 220 Then cad = "632"
        If I = 221 Then cad = "654"
        If I = 222 Then cad = "662"
        If I = 223 Then cad = "664"
        If I = 224 Then cad = "703"
        If I = 225 Then cad = "712"
        If I = 226 Then cad = "723"
        If I = 227 Then cad = "731"
        If I = 228 Then cad = "732"
        If I = 229 Then cad = "734"
        If I = 230 Then cad = "743"
        If I = 231 Then cad = "754"

        ' Codes labelled "NONE", "SEARCH", "NO TONE" or "?" by CTCSS_DCS_Decode return "" here,
        ' for example 0, 127, 240 or 120.
        Return cad
    End Function

End Class
