' Turns the settings chosen on Form1 into the files of a device customization package: a registry
' script (.rgu), a provisioning XML, an initflashfiles list, an autorun config, an option.xml, an
' empty .dsm and a batch file that runs the DSM builder. compileRGU drives a build by calling each
' rgu* function in a fixed order; each returns nothing unless its navPanel item is checked, and
' otherwise returns registry text framed by header comments, which is appended to the shared RGU
' string while progress goes to Form1.oemstatus. The helpers writeReg, writeEntry, fillDword,
' StringToHex, fillHex and splitHex produce the .reg lines and hex byte lists those functions
' need. OEM_Guid ties the .rgu name, the .dsm name and the Guid element together, and OEM_FOLDER
' plus projectFolder.Text locate the output. saveSettings and parseIni store the form's control
' values in OEMizer.ini and restore them, matching on panel Tag and control name.
Imports CabLib
Imports System.IO

Module Module1
    ''' <summary>
    ''' Created when the module loads, and again by Form1 whenever useFFF changes. The .rgu, the
    ''' .dsm and the Guid element in option.xml all use it, so they match.
    ''' </summary>
    Public OEM_Guid As String = GenerateGUID()
    ''' <summary>
    ''' Path prefix placed directly before projectFolder.Text with no separator in between, so a
    ''' non-empty value has to end in a separator; while it is empty the project folder resolves
    ''' against the working directory. The batch file written by compileRGU also changes into this
    ''' folder and reaches the Tools folder one level above it.
    ''' </summary>
    Public OEM_FOLDER As String = ""
    ''' <summary>
    ''' Registry text of the current build; compileRGU empties it before calling the rgu* functions
    ''' and writes it after the banner of the .rgu.
    ''' </summary>
    Public RGU As String = ""
    Public mode As String = "Full"

    ''' <summary>
    ''' Root element of the provisioning document. rguPROVXML writes it once around everything, and
    ''' cleanProvxml removes these exact tags from the user's pasted XML so the pasted part doesn't
    ''' open a second root.
    ''' </summary>
    Public Const PROVXML_START As String = "<wap-provisioningdoc>"
    Public Const PROVXML_END As String = "</wap-provisioningdoc>"
    ''' <summary>
    ''' Lengths handed to fillHex as maxChars for the five Owner fields, counted in characters of
    ''' the comma-separated hex text, where each byte takes three characters. With OwnerMax 216 any
    ''' name that fits comes out as 215 characters, that is 72 bytes; fillHex shows the trace.
    ''' </summary>
    Public Const OwnerMax As Integer = 216
    Public Const AddressMax As Integer = 1116
    Public Const phoneMax As Integer = 150
    Public Const emailMax As Integer = 221
    Public Const companymax As Integer = 216
    Public Const WorkNetwork As String = "{18AD9FBD-F716-ACB6-FD8A-1965DB95B814}"
    Public Const Internet As String = "{436EF144-B4FB-4863-A041-8F905A62C572}"

    ''' <summary>
    ''' Dword values kept as text. Beyond the Volume Mute flags in rguSounds, several are reused
    ''' just for their digits: allmute as any zero dword, programOn as the value 2, eventOn as
    ''' TZIndex in every time zone case, and AllOn as ScanMode in rguBTnBeam, so editing one of
    ''' these changes those entries as well.
    ''' </summary>
    Public Const eventOn As String = "00000004"
    Public Const programAndNotifyOn As String = "00000003" ''B & C be on for Sounds
    Public Const eventAndProgramOn As String = "00000006" ''A & B be on for sounds
    Public Const AllOn As String = "00000007"  'ALL BE ON
    Public Const programOn As String = "00000002"
    Public Const allmute As String = "00000000"
    ''' <summary>
    ''' Values for the Screen and Key entries of the Volume key, picked in rguSounds from the Off,
    ''' Soft or Loud text of the two combo boxes.
    ''' </summary>
    Public Const keyOnLoud As String = "00010002"
    Public Const keyOnSoft As String = "0000001"
    Public Const keyMute As String = "00010000"

    ''' <summary>
    ''' Filled by parseIni from index 0, one element per key line of OEMizer.ini, and then read back
    ''' in a second pass; slots never filled hold Nothing and are skipped. Indices run 0 to 1000.
    ''' </summary>
    Public settings(1000) As setting 'array of settings to be saved

    ''' <summary>
    ''' One key of OEMizer.ini: name is the key, setTo the value kept as text, group the section it
    ''' belongs to, which for form controls is the Tag of the panel holding the control.
    ''' </summary>
    Public Class setting
        Public name As String
        Public setTo As String
        Public group As String
    End Class
#Region "Functions"

    ''' <summary>
    ''' Reads two hex digits at positions 1, 4, 7 and so on, so it expects bytes separated by one
    ''' character, as in "41,42"; each pair goes through Val with an &amp;H prefix and then Chr. For
    ''' "41,42" the loop reads "41" then "42" and returns "AB". parseIni passes one two-digit piece
    ''' at a time, so only position 1 is read there.
    ''' </summary>
    Public Function HexToString(ByVal HexToStr As String) As String
        Dim i As Long
        Dim HexToStr1 As String = ""
        ' Step 3 jumps over two digits and their separator.
        For i = 1 To Len(HexToStr) Step 3
            HexToStr1 = HexToStr1 & Chr(Val("&H" & Mid(HexToStr, i, 2)))
        Next
        Return HexToStr1
    End Function
    ''' <summary>
    ''' Encodes each character as its Asc code in two hex digits followed by a 00 byte, so text
    ''' becomes a comma-separated list of two-byte units with a zero high byte. For "Hi": H is 72,
    ''' hex 48, giving "48,00,"; i then reaches the last position, which adds "69,00" with no
    ''' trailing comma, for "48,00,69,00". An empty string skips the loop and returns empty.
    ''' </summary>
    Public Function StringToHex(ByVal StrToHex As String) As String
        Dim i As Long
        Dim str1 As String
        Dim StrToHex1 As String = ""
        For i = 1 To StrToHex.Length
            str1 = Hex(Asc(Mid(StrToHex, i, 1)))
            ' Hex drops the leading zero for codes below 16, so a tab (9) would otherwise come out
            ' as one digit and shift every later byte.
            If str1.Length() = 1 Then
                str1 = "0" + str1
            End If
            If i = 1 Then
                ' The first character opens the list with its unit and a trailing comma; middle
                ' characters add the same, and the last one adds its unit without a comma so the
                ' list ends on a byte.
                StrToHex1 = str1 + ",00,"
            ElseIf i <> 1 And i <> StrToHex.Length Then
                StrToHex1 = StrToHex1 + str1 + ",00,"
            ElseIf i = StrToHex.Length Then
                StrToHex1 = StrToHex1 + str1 + ",00"
            End If
        Next
        Return StrToHex1
    End Function
    Public Function splitHex(ByVal inString As String, ByVal whereToSplit As Integer, ByVal wheretosplit2 As Integer) As String

        Dim i As Integer
        ' The first cut covers whereToSplit bytes; the remainder is then shortened line by line.
        splitHex = inString.Substring(0, whereToSplit * 3) + "\" + vbCrLf + "      "
        Dim tempstring As String = ""
        inString = inString.Substring(whereToSplit * 3)
        ' Stops once no more than one full line (wheretosplit2*3 characters) remains; that
        ' remainder becomes the last line without a trailing backslash, which ends the value.
        While inString.Length > whereToSplit * 3
            tempstring = inString.Substring(0, wheretosplit2 * 3) + "\" + vbCrLf + "      "
            inString = inString.Substring(wheretosplit2 * 3)
            splitHex = splitHex + tempstring
            On Error GoTo L0
        End While
L0:
        ' With i at its default of 0 this appends the whole remainder.
        splitHex = splitHex + inString.Substring(i, inString.Length - i)
    End Function
    ''' <summary>
    ''' Pads a hex list with ",00" bytes up to a fixed width so each Owner field occupies the same
    ''' number of bytes regardless of its text. The loop adds three characters while the total stays
    ''' below maxChars - 3. Trace for an empty field with 216: temp grows by 3 until it reaches 213,
    ''' then "00" is put in front, giving 215 characters, 72 bytes. For "Al" (11 characters of hex)
    ''' temp stops at 204, again 215 in all. Input already at or past the width is returned
    ''' unchanged, not cut.
    ''' </summary>
    Public Function fillHex(ByVal inString As String, ByVal maxChars As Integer) As String
        Dim temp As String = ""
        While temp.Length() + inString.Length() < maxChars - 3
            temp = temp + ",00"
        End While
        ' Substituting "00" after the loop keeps an empty field the same width as a filled one:
        ' the loop counted it as length 0, and StringToHex output for n characters has length
        ' 6n-1, which leaves the same remainder mod 3 as the two characters of "00".
        If inString = "" Then
            inString = "00"
        End If
        Return inString + temp
    End Function
    ''' <summary>
    ''' Left-pads with zeros to the eight digits a .reg dword needs, e.g. Hex(300) "12C" becomes
    ''' "0000012C". The text is not converted, so callers pass Hex output or text that is already
    ''' what they want written; eight or more characters come back unchanged.
    ''' </summary>
    Public Function fillDword(ByVal instring As String) As String


        While instring.Length < 8
            instring = "0" + instring
        End While
        Return instring
    End Function
    ''' <summary>
    ''' Each rgu* function wraps non-empty output between a titled call, which opens its section,
    ''' and an untitled call, which closes it and adds a blank line.
    ''' </summary>
    Public Function addHeaderComment(Optional ByVal inString As String = "") As String
        Dim returnString As String
        If inString = "" Then
            returnString = ";>>>>>-------------------------------<<<<<" + vbCrLf + vbCrLf
        Else
            returnString = ";<<<<<----- " + inString + " ----->>>>>" + vbCrLf
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' With text: the text as a ';' comment line followed by a '=' rule. Without: a single '-'
    ''' rule, used after some blocks as a separator.
    ''' </summary>
    Public Function addComment(Optional ByVal inString As String = "") As String
        Dim returnString As String
        If inString = "" Then
            returnString = ";--------------------------------------------" + vbCrLf
        Else
            returnString = ";" + inString + vbCrLf + ";=============================================================" + vbCrLf
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' Opens a new key block: blank line, optional comment, the key line (the caller supplies the
    ''' brackets), then the first value. Further values for the same key are added with writeEntry
    ''' right after, since a .reg file assigns each value line to the last key line above it.
    ''' </summary>
    Public Function writeReg(ByVal regKey As String, ByVal regEntry As String, ByVal regValue As String, ByVal regType As String, Optional ByVal regComment As String = "") As String
        Dim returnString As String
        If Not regComment = "" Then
            returnString = vbCrLf + addComment(regComment) + regKey + vbCrLf + writeEntry(regEntry, regValue, regType)
        Else
            returnString = vbCrLf + regKey + vbCrLf + writeEntry(regEntry, regValue, regType)
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' Formats one value line indented by two spaces. regType is the .reg prefix put before the
    ''' value: "dword:" or "hex:" leave the value bare, an empty type means a string and adds
    ''' quotes, and "(Default)" writes the name without quotes for @. Examples:
    ''' ("Mute","00000000","dword:") gives "Mute"=dword:00000000; ("Sound","a","") gives
    ''' "Sound"="a"; ("@","a","(Default)") gives @="a". Backslashes in string values must already be
    ''' doubled, as the callers do with Replace.
    ''' </summary>
    Public Function writeEntry(ByVal regEntry As String, ByVal regvalue As String, ByVal regtype As String) As String
        Dim skipQuote As String = ""
        Dim returnString As String
        If regtype = "" Or regtype = "(Default)" Then
            skipQuote = """"
        End If
        If regtype = "(Default)" Then
            returnString = "  " + regEntry + "=" + skipQuote + regvalue + skipQuote + vbCrLf
        Else
            returnString = "  """ + regEntry + """=" + regtype + skipQuote + regvalue + skipQuote + vbCrLf
        End If

        Return returnString
    End Function
    ''' <summary>
    ''' Starts from a fresh random GUID. When useFFF is checked its first group of eight hex digits
    ''' becomes ffffffff, e.g. "0f8fad5b-d9cb-..." turns into "ffffffff-d9cb-..."; Substring(8)
    ''' keeps everything from the first hyphen on. The field initializer of OEM_Guid calls this when
    ''' the module loads, and if reading the checkbox throws, the Catch returns the same ffffffff
    ''' form.
    ''' </summary>
    Public Function GenerateGUID() As String
        Dim GUID As String
        Dim normGUID As String = System.Guid.NewGuid.ToString()
        Try
            If Form1.useFFF.Checked Then

                GUID = "ffffffff" + normGUID.Substring(8)
            Else
                GUID = normGUID
            End If
        Catch
            GUID = "ffffffff" + normGUID.Substring(8)
        End Try
        Return GUID
    End Function
    ''' <summary>
    ''' Turns a string of binary digits into lowercase hex: an optional leading '-' is set aside,
    ''' leading zeros are dropped, the rest is padded on the left to a multiple of four, and each
    ''' group of four is converted by bin2dec and looked up in hextable. Example: "101101" becomes
    ''' "00101101", then "0010" gives 2 and "1101" gives 13, so the result is "2d"; "-101" gives
    ''' "-5". Empty or all-zero input returns "0".
    ''' </summary>
    Public Function bin2hex(ByVal num As String) As String
        Dim hextable(15) As String
        Dim isNeg As Boolean

        hextable(0) = "0"

        hextable(1) = "1"

        hextable(2) = "2"

        hextable(3) = "3"

        hextable(4) = "4"

        hextable(5) = "5"

        hextable(6) = "6"

        hextable(7) = "7"

        hextable(8) = "8"

        hextable(9) = "9"

        hextable(10) = "a"

        hextable(11) = "b"

        hextable(12) = "c"

        hextable(13) = "d"

        hextable(14) = "e"

        hextable(15) = "f"

        ' The sign is removed before converting and put back in front of the hex result.
        If Left(num, 1) = "-" Then
            isNeg = True
            num = Right(num, Len(num) - 1)
        Else
            isNeg = False
        End If

        ' Dropping leading zeros lets all-zero input end up empty and take the zero branch below.
        Do While Left(num, 1) = "0"

            num = Right(num, Len(num) - 1)

        Loop
        Dim hexString As String
        Dim fourBin As String
        If Len(num) = 0 Then

            ' The integer 0 is converted to the String return value, so this branch yields "0".
            bin2hex = 0

        Else
            hexString = ""
            fourBin = ""

            ' Padding on the left keeps the groups aligned to the low bits: "101" becomes "0101",
            ' not "1010".
            Do While Len(num) Mod 4 <> 0

                num = "0" + num

            Loop

            Do While Len(num) >= 4

                fourBin = Left(num, 4)

                ' bin2dec returns a String that is converted back to an index into hextable, which
                ' holds 0 to f.
                hexString += hextable(bin2dec(fourBin))

                num = Right(num, Len(num) - 4)

            Loop
            If isNeg Then
                hexString = "-" + hexString
            End If
            bin2hex = hexString

        End If
    End Function
    ''' <summary>
    ''' Reads digits from the right, adding the current weight for each '1' and doubling the weight
    ''' each step; any other character counts as 0. "1101" gives 1 + 0 + 4 + 8 = 13. A leading '-'
    ''' is reapplied through CLng, and empty or all-zero input returns 0. The Long result is
    ''' converted to the String return type.
    ''' </summary>
    Public Function bin2dec(ByVal bin As String) As String
        Dim binTest As String
        Dim decValue As Long = 0
        Dim position As Long = 1
        Dim isNeg As Boolean
        If Left(bin, 1) = "-" Then
            isNeg = True
            binTest = Right(bin, Len(bin) - 1)
        Else
            isNeg = False
            binTest = bin

        End If

        Do While Left(binTest, 1) = "0"

            binTest = Right(binTest, Len(binTest) - 1)

        Loop

        If Len(binTest) = 0 Then

            Return 0

        Else

            Do While Len(binTest) > 0

                ' Only the exact digit 1 adds weight; any other character just moves on to the
                ' next weight.
                If Right(binTest, 1) = "1" Then

                    decValue += position

                End If

                binTest = Left(binTest, Len(binTest) - 1)

                position *= 2

            Loop
            If isNeg Then
                decValue = CLng("-" & decValue)
            End If
            Return decValue

        End If

    End Function
#End Region
#Region "OEM Writes"
    ''' <summary>
    ''' Registry blocks built once when the module loads and reused by rguCalibration whenever their
    ''' checkbox is ticked.
    ''' </summary>
    Public skipWelcome As String = writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Welcome]", "Disable", "FFFFFFFF", "dword:", "Skip Welcome Screen")
    ''' <summary>
    ''' Two key blocks, the touch calibration string written verbatim and the Stylus Group dword,
    ''' followed by a separator rule.
    ''' </summary>
    Public calibrateStylus As String = writeReg("[HKEY_LOCAL_MACHINE\HARDWARE\DEVICEMAP\TOUCH]", "CalibrationData", "1978,2016 3428,3108 3405,931 543,982 545,3119", "", "Stylus Calibration") + writeReg("[HKEY_LOCAL_MACHINE\ControlPanel\Stylus]", "Group", "00000001", "dword:", "") + addComment() + vbCrLf
    Public disableAutoRun As String = writeReg("[HKEY_LOCAL_MACHINE\COMM]", "AutoRunFlag", "00000001", "dword:", "Disable AutoRun")

    ''' <summary>
    ''' Runs only when navPanel item 1 is checked. Appends the ticked fixed blocks, then for a
    ''' chosen time zone a Clock key block, the zone's resource text and optionally the network time
    ''' entries; status text goes to oemstatus.
    ''' </summary>
    Public Function rguCalibration() As String
        Dim returnString As String = ""
        If Form1.navPanel.Items(1).Checked Then
            Form1.oemstatus.Text = Form1.oemstatus.Text + "Adding FirstBoot->Calibrations Settings To The RGU..."
            Form1.oemstatus.ScrollToCaret()
            ' The fixed blocks are appended in the order welcome screen, stylus calibration,
            ' autorun flag.
            If Form1.setSkipWelcome.Checked = True Then
                returnString = returnString + skipWelcome + vbCrLf
            End If
            If Form1.setPreCalStylus.Checked = True Then
                returnString = returnString + calibrateStylus + vbCrLf
            End If
            If Form1.setSkipAutorun.Checked = True Then
                returnString = returnString + disableAutoRun + vbCrLf
            End If
            ' Resource text for the chosen zone, added after the Clock values once the Select
            ' ends.
            Dim tzString As String = ""
            Select Case Form1.setTZone.Text
                Case "Do Not Set"
                    ' Jumping to bail skips the zone resource and the syncTime entries too, so
                    ' network time sync is written only when a zone is chosen.
                    GoTo bail
                Case ""
                    GoTo bail
                ' Each zone case writes the same five Clock values and differs only in the
                ' GMT_OFFSET dword, a few AppInfo bytes and the resource file. The AppInfo literal
                ' carries its own backslash and CRLF, so the hex value spans two lines in the
                ' .rgu. Zone text that matches no case leaves tzString empty and writes no Clock
                ' block, yet still reaches the syncTime check.
                Case "(GMT-03:30) Newfoundland Standard Time"
                    tzString = Form1.readResource("nst.txt")
                    returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Clock]", "GMT_OFFSET", "000000D2", "dword:")
                    returnString += writeEntry("AppInfo", "01,00,00,00,80,01,00,00,3C,00,00,00,00,00,00,00,01,00,00,00,3A,01,00,\" + vbCrLf + "00,69,00,00,00,00,00,00,00,00,00,00,00", "hex:")
                    returnString += writeEntry("AppState", "11", "hex:")
                    returnString += writeEntry("TZIndex", eventOn, "dword:")
                    returnString += writeEntry("HomeDST", "00000001", "dword:")
                    Exit Select
                Case "(GMT-04:00) Atlantic Standard Time"
                    tzString = Form1.readResource("ast.txt")
                    returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Clock]", "GMT_OFFSET", "000000F0", "dword:")
                    returnString += writeEntry("AppInfo", "01,00,00,00,80,01,00,00,32,00,00,00,00,00,00,00,01,00,00,00,3A,01,00,\" + vbCrLf + "00,69,00,00,00,00,00,00,00,00,00,00,00", "hex:")
                    returnString += writeEntry("AppState", "11", "hex:")
                    returnString += writeEntry("TZIndex", eventOn, "dword:")
                    returnString += writeEntry("HomeDST", "00000001", "dword:")
                    Exit Select
                Case "(GMT-05:00) Eastern Standard Time"
                    tzString = Form1.readResource("est.txt")
                    returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Clock]", "GMT_OFFSET", "0000012C", "dword:")
                    returnString += writeEntry("AppInfo", "01,00,00,00,80,01,00,00,23,00,00,00,00,00,00,00,01,00,00,00,3A,01,00,\" + vbCrLf + "00,69,00,00,00,00,00,00,00,01,00,00,00", "hex:")
                    returnString += writeEntry("AppState", "11", "hex:")
                    returnString += writeEntry("TZIndex", eventOn, "dword:")
                    returnString += writeEntry("HomeDST", "00000001", "dword:")
                    Exit Select
                Case "(GMT-06:00) Central Standard Time"
                    tzString = Form1.readResource("cst.txt")
                    returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Clock]", "GMT_OFFSET", "00000168", "dword:")
                    returnString += writeEntry("AppInfo", "01,00,00,00,80,01,00,00,14,00,00,00,00,00,00,00,01,00,00,00,3A,01,00,\" + vbCrLf + "00,69,00,00,00,00,00,00,00,01,00,00,00", "hex:")
                    returnString += writeEntry("AppState", "11", "hex:")
                    returnString += writeEntry("TZIndex", eventOn, "dword:")
                    returnString += writeEntry("HomeDST", "00000001", "dword:")
                    Exit Select
                Case "(GMT-07:00) Mountain Standard Time"
                    tzString = Form1.readResource("mst.txt")
                    returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Clock]", "GMT_OFFSET", "000001A4", "dword:")
                    returnString += writeEntry("AppInfo", "01,00,00,00,80,01,00,00,0A,00,00,00,00,00,00,00,01,00,00,00,3A,01,00,\" + vbCrLf + "00,69,00,00,00,00,00,00,00,00,00,00,00", "hex:")
                    returnString += writeEntry("AppState", "11", "hex:")
                    returnString += writeEntry("TZIndex", eventOn, "dword:")
                    returnString += writeEntry("HomeDST", "00000001", "dword:")
                    Exit Select
                Case "(GMT-08:00) Pacific Standard Time"
                    tzString = Form1.readResource("pst.txt")
                    returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Clock]", "GMT_OFFSET", "000001E0", "dword:")
                    returnString += writeEntry("AppInfo", "01,00,00,00,80,01,00,00,04,00,00,00,00,00,00,00,01,00,00,00,3A,01,00,\" + vbCrLf + "00,69,00,00,00,00,00,00,00,00,00,00,00", "hex:")
                    returnString += writeEntry("AppState", "11", "hex:")
                    returnString += writeEntry("TZIndex", eventOn, "dword:")
                    returnString += writeEntry("HomeDST", "00000001", "dword:")
                    Exit Select
                Case "(GMT-09:00) Alaskan Standard Time"
                    tzString = Form1.readResource("alk.txt")
                    returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Clock]", "GMT_OFFSET", "0000021C", "dword:")
                    returnString += writeEntry("AppInfo", "01,00,00,00,80,01,00,00,03,00,00,00,00,00,00,00,01,00,00,00,3A,01,00,\" + vbCrLf + "00,69,00,00,00,00,00,00,00,00,00,00,00", "hex:")
                    returnString += writeEntry("AppState", "11", "hex:")
                    returnString += writeEntry("TZIndex", eventOn, "dword:")
                    returnString += writeEntry("HomeDST", "00000001", "dword:")
                    Exit Select
            End Select
            returnString += tzString
            ' NITZEnable and SyncSystemTime go in separate key blocks, each opened by writeReg.
            If Form1.syncTime.Checked Then
                returnString += writeReg("[HKEY_LOCAL_MACHINE\Drivers\BuiltIn\RIL]", "NITZEnable", "00000001", "dword:")
                returnString += writeReg("[HKEY_CURRENT_USER\CONTROLPANEL\PHONEEXTENDFUNCTION\CDMA]", "SyncSystemTime", "00000001", "dword:")
            End If
bail:
            ' Reached from the Select and from both GoTo jumps, so a checked section always
            ' reports completion.
            Form1.oemstatus.Text = Form1.oemstatus.Text + "(Completed)" + vbCrLf
            Form1.oemstatus.ScrollToCaret()
        End If
        ' When the section is unchecked nothing was appended and no header pair is emitted; the
        ' same test ends every rgu* function.
        If Not returnString = "" Then
            returnString = addHeaderComment("First Boot Settings") + returnString + addHeaderComment()
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' Runs when navPanel item 2 is checked. Builds the binary Owner value from five fields, name,
    ''' company, address, phone and e-mail in that order, each converted by StringToHex and padded
    ''' by fillHex to its width, so fields that fit keep fixed byte offsets. The joined list is
    ''' wrapped by splitHex and followed by plain string copies of e-mail, phone and name under the
    ''' same key, then the device name under Ident.
    ''' </summary>
    Public Function rguOwner() As String

        Dim returnString As String = ""
        If Form1.navPanel.Items(2).Checked Then
            Form1.oemstatus.Text = Form1.oemstatus.Text + "Adding Personal->Owner Info To The RGU..."
            Form1.oemstatus.ScrollToCaret()
            Dim owner As String = ""
            ' The comma after each padded field joins it to the next; the last field has none, so
            ' the list ends on a byte.
            owner = fillHex(StringToHex(Form1.ownerName.Text), OwnerMax) + ","
            owner = owner + fillHex(StringToHex(Form1.ownercompany.Text), companymax) + ","
            owner = owner + fillHex(StringToHex(Form1.OwnerAddress.Text), AddressMax) + ","
            owner = owner + fillHex(StringToHex(Form1.ownerPhone.Text), phoneMax) + ","
            owner = owner + fillHex(StringToHex(Form1.OwnerEmail.Text), emailMax)
            ' 23 bytes on the first line and 25 on each later one.
            owner = splitHex(owner, 23, 25)
            ' The three string values follow the hex value directly, so they land under the same
            ' Owner key.
            returnString = returnString + writeReg("[HKEY_CURRENT_USER\ControlPanel\Owner]", "Owner", owner, "hex:") + writeEntry("E-mail", Form1.OwnerEmail.Text, "") + writeEntry("Telephone", Form1.ownerPhone.Text, "") + writeEntry("Name", Form1.ownerName.Text, "")
            Form1.oemstatus.Text = Form1.oemstatus.Text + "(Completed)" + vbCrLf
            Form1.oemstatus.ScrollToCaret()
            Dim deviceName As String = ""
            ' A blank device ID falls back to a fixed default name, so the Ident Name entry is
            ' always written for this section.
            If Form1.ownerDeviceID.Text = "" Then
                deviceName = "Apache"
            Else
                deviceName = Form1.ownerDeviceID.Text
            End If

            returnString += writeReg("[HKEY_LOCAL_MACHINE\Ident]", "Name", deviceName, "", "Device Name")
        End If
        If Not returnString = "" Then
            returnString = addHeaderComment("Owner Info") + returnString + addHeaderComment()
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' Runs when navPanel item 4 is checked. Chooses the Mute dword from the events, programs and
    ''' alarms checkboxes, writes the Screen and Key click volumes, and optionally per-event sound
    ''' files.
    ''' </summary>
    Public Function rguSounds() As String
        Dim returnString As String = ""
        Dim muteFlags As String = allmute
        If Form1.navPanel.Items(4).Checked Then
            Form1.oemstatus.Text = Form1.oemstatus.Text + "Adding Personal->Sound & Notifications Settings To RGU..."
            Form1.oemstatus.ScrollToCaret()
            ' All three ticked gives AllOn; events and programs gives eventAndProgramOn whatever
            ' alarms is; programs and alarms without events gives programAndNotifyOn; programs
            ' alone gives programOn; none gives allmute. Events alone, alarms alone and events
            ' with alarms match no branch and keep the initial allmute.
            If Form1.setSoundEvents.Checked = True And Form1.setSoundPrograms.Checked = True And Form1.setSoundAlarms.Checked = True Then
                muteFlags = AllOn
            ElseIf Form1.setSoundEvents.Checked = True And Form1.setSoundPrograms.Checked = True Then
                muteFlags = eventAndProgramOn
            ElseIf Form1.setSoundEvents.Checked = False And Form1.setSoundPrograms.Checked = True And Form1.setSoundAlarms.Checked = True Then
                muteFlags = programAndNotifyOn
            ElseIf Form1.setSoundEvents.Checked = False And Form1.setSoundPrograms.Checked = True And Form1.setSoundAlarms.Checked = False Then
                muteFlags = programOn
            ElseIf Form1.setSoundEvents.Checked = False And Form1.setSoundPrograms.Checked = False And Form1.setSoundAlarms.Checked = False Then
                muteFlags = allmute
            End If
            ' Opens the Volume key; the Screen and Key values below are appended under it.
            returnString = returnString + writeReg("[HKEY_CURRENT_USER\ControlPanel\Volume]", "Mute", muteFlags, "dword:")
            ' Combo text other than Off, Soft or Loud writes no Screen entry; the Key select below
            ' behaves the same.
            Select Case Form1.setSoundTaps.Text
                Case "Off"
                    returnString = returnString + writeEntry("Screen", keyMute, "dword:")
                Case "Soft"
                    returnString = returnString + writeEntry("Screen", keyOnSoft, "dword:")
                Case "Loud"
                    returnString = returnString + writeEntry("Screen", keyOnLoud, "dword:")
            End Select
            Select Case Form1.setSoundHardbuttons.Text
                Case "Off"
                    returnString = returnString + writeEntry("Key", keyMute, "dword:")
                Case "Soft"
                    returnString = returnString + writeEntry("Key", keyOnSoft, "dword:")
                Case "Loud"
                    returnString = returnString + writeEntry("Key", keyOnLoud, "dword:")
            End Select

            If Form1.setIndividualSounds.Checked Then
                ' Each row's Tag is a notification GUID without braces or the word RingTone, and
                ' SubItems(1) is the sound file path, whose backslashes are doubled for .reg.
                ' Every notification row opens its own key; the ring tone goes to RingTone0 under
                ' Sounds.
                For Each sound As ListViewItem In Form1.soundList.Items
                    If sound.Tag <> "RingTone" Then
                        returnString += writeReg("[HKEY_CURRENT_USER\ControlPanel\Notifications\{" + sound.Tag.ToString + "}]", "Wave", sound.SubItems(1).Text.Replace("\", "\\"), "")
                    Else
                        returnString += writeReg("[HKEY_CURRENT_USER\ControlPanel\Sounds\RingTone0]", "Sound", sound.SubItems(1).Text.Replace("\", "\\"), "")
                    End If
                Next

            End If
            Form1.oemstatus.Text = Form1.oemstatus.Text + "(Completed)" + vbCrLf
            Form1.oemstatus.ScrollToCaret()
        End If
        If Not returnString = "" Then
            returnString = addHeaderComment("Sounds and Notifications") + returnString + addHeaderComment()
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' Runs when navPanel item 6 is checked and writes A2DP options, the Bluetooth ScanMode and the
    ''' Obex beam switch.
    ''' </summary>
    Public Function rguBTnBeam() As String
        Dim returnString As String = ""
        If Form1.navPanel.Items(6).Checked Then
            Form1.oemstatus.Text = Form1.oemstatus.Text + "Adding Communication->Bluetooth & Beam Settings To The RGU..."
            Form1.oemstatus.ScrollToCaret()
            ' Hex converts the bitpool text as a number, so "32" becomes "20" and fillDword gives
            ' "00000020".
            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Bluetooth\A2DP\Settings]", "Bitpool", fillDword(Hex(Form1.setBTbitPool.Text)), "dword:", "Bluetooth A2DP Settings")
            If Form1.setBTJointStereo.Checked Then
                ' Joint stereo goes under the A2DP Settings key just opened for Bitpool.
                returnString += writeEntry("UseJointStereo", "00000001", "dword:")
            Else
                returnString += writeEntry("UseJointStereo", allmute, "dword:")
            End If
            ' Hard reset with visible writes 7, hard reset alone 5, anything else 0, so the
            ' visible box has no effect without hard reset.
            If Form1.setBTHardReset.Checked And Form1.setBTVisible.Checked Then
                returnString += writeReg("[HKEY_CURRENT_USER\Software\Microsoft\Bluetooth\Settings]", "ScanMode", AllOn, "dword:", "Bluetooth Enable/Disable")
            ElseIf Form1.setBTHardReset.Checked And Not Form1.setBTVisible.Checked Then
                returnString += writeReg("[HKEY_CURRENT_USER\Software\Microsoft\Bluetooth\Settings]", "ScanMode", "00000005", "dword:", "Bluetooth Enable/Disable")
            Else
                returnString += writeReg("[HKEY_CURRENT_USER\Software\Microsoft\Bluetooth\Settings]", "ScanMode", allmute, "dword:", "Bluetooth Enable/Disable")
            End If
            Dim acceptBeamsReg As String = "0"
            If Form1.setAcceptBeams.Checked = True Then
                acceptBeamsReg = "1"
            End If
            ' The one-digit flag is padded to "00000001" or "00000000".
            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Obex]", "IsEnabled", fillDword(acceptBeamsReg), "dword:", "Accept All Beams")
            Form1.oemstatus.Text = Form1.oemstatus.Text + "(Completed)" + vbCrLf
            Form1.oemstatus.ScrollToCaret()
        End If
        If Not returnString = "" Then
            returnString = addHeaderComment("Bluetooth and Beam") + returnString + addHeaderComment()
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' Runs when navPanel item 7 is checked. Writes auto-answer and the optional connection bubble
    ''' and data timer entries; the disable-data and speed-dial options of the same section go to
    ''' the provxml through rguPROVXML.
    ''' </summary>
    Public Function rguPhoneNdata() As String
        Dim returnString As String = ""
        If Form1.navPanel.Items(7).Checked Then
            Form1.oemstatus.Text = Form1.oemstatus.Text + "Adding Communication->Phone & Data Settings To The RGU..."
            Form1.oemstatus.ScrollToCaret()
            If Form1.setAutoAnswer.Checked = True Then
                returnString += writeReg("[HKEY_CURRENT_USER\ControlPanel\PhoneExtendFunction\CDMA]", "AutoPick", "00000001", "dword:", "Phone AutoAnswer")
                ' The ring count text is padded as typed, not converted to hex, and a separator
                ' rule closes the block.
                returnString = returnString + writeEntry("AutoPick_RingTimes", fillDword(Form1.setAutoAnswerRings.Text), "dword:") + addComment()
            Else
                returnString += writeReg("[HKEY_CURRENT_USER\ControlPanel\PhoneExtendFunction\CDMA]", "AutoPick", allmute, "dword:", "Phone AutoAnswer")
            End If
            If Form1.setDisableConnectionBubble.Checked Then
                returnString += writeReg("[HKEY_CURRENT_USER\ControlPanel\Notifications\{8ddf46e7-56ed-4750-9e58-afc6ce486d03}]", "Options", allmute, "dword:", "Disable Connection Bubble")
            End If
            If Form1.setDataTimer.Checked Then
                returnString += writeReg("[HKEY_LOCAL_MACHINE\CONTROLPANEL\PHONE]", "Flags2", "16", "dword:", "Show Disconnect Button and Timer")
            End If
            Form1.oemstatus.Text = Form1.oemstatus.Text + "(Completed)" + vbCrLf
            Form1.oemstatus.ScrollToCaret()
        End If
        If Not returnString = "" Then
            returnString = addHeaderComment("Phone & Data") + returnString + addHeaderComment()
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' Runs when navPanel item 8 is checked. Every value lands under the Inbox Settings key opened
    ''' by the first writeReg; each checkbox writes 1 when ticked and 0 when not, except TrashEmpty.
    ''' </summary>
    Public Function rguMessaging() As String
        Dim returnString As String = ""
        If Form1.navPanel.Items(8).Checked Then
            Form1.oemstatus.Text = Form1.oemstatus.Text + "Adding Communication->Messaging Settings To The RGU..."
            Form1.oemstatus.ScrollToCaret()
            If Form1.setSMSUseCallback.Checked = True Then
                returnString += writeReg("[HKEY_CURRENT_USER\Software\Microsoft\Inbox\Settings]", "SMSUseCallback", "00000001", "dword:", "Messaging (Inbox) Settings")
            Else
                returnString += writeReg("[HKEY_CURRENT_USER\Software\Microsoft\Inbox\Settings]", "SMSUseCallback", allmute, "dword:", "Messaging (Inbox) Settings")
            End If
            If Form1.setSMSDeliveryNotify.Checked = True Then
                returnString += writeEntry("SMSDeliveryNotify", "00000001", "dword:")
            Else
                returnString += writeEntry("SMSDeliveryNotify", allmute, "dword:")
            End If
            If Form1.setSMSIncludeOriginal.Checked = True Then
                returnString += writeEntry("IncludeOriginal", "00000001", "dword:")
            Else
                returnString += writeEntry("IncludeOriginal", allmute, "dword:")
            End If
            If Form1.setSMSShowDateTime.Checked = True Then
                returnString += writeEntry("ShowDateTime", "00000001", "dword:")
            Else
                returnString += writeEntry("ShowDateTime", allmute, "dword:")
            End If
            If Form1.setSMSSaveSent.Checked = True Then
                returnString += writeEntry("SaveSent", "00000001", "dword:")
            Else
                returnString += writeEntry("SaveSent", allmute, "dword:")
            End If
            If Form1.setSMSIndentBody.Checked = True Then
                returnString += writeEntry("IndentBody", "00000001", "dword:")
            Else
                returnString += writeEntry("IndentBody", allmute, "dword:")
            End If
            ' Inverted: a ticked setSMSTrash writes TrashEmpty 0.
            If Form1.setSMSTrash.Checked = True Then
                returnString += writeEntry("TrashEmpty", allmute, "dword:")
            Else
                returnString += writeEntry("TrashEmpty", "00000001", "dword:")
            End If
            Form1.oemstatus.Text = Form1.oemstatus.Text + "(Completed)" + vbCrLf
            Form1.oemstatus.ScrollToCaret()
        End If
        If Not returnString = "" Then
            returnString = addHeaderComment("Messaging") + returnString + addHeaderComment()
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' Runs when navPanel item 9 is checked. Writes browser warnings and cookies, the connection
    ''' and request limits, the home page, history days and, when pieWarning is ticked, the Cache,
    ''' Cookies and History folder paths.
    ''' </summary>
    Public Function rguPIE() As String
        Dim returnString As String = ""
        If Form1.navPanel.Items(9).Checked Then
            Form1.oemstatus.Text = Form1.oemstatus.Text + "Adding Communications->Internet & PIE Settings To The RGU..."
            Form1.oemstatus.ScrollToCaret()
            If Form1.setIEWarnSecure.Checked = True Then
                returnString += writeReg("[HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Internet Settings]", "WarnOnZoneCrossing", "00000001", "dword:", "PIE Settings")
            Else
                returnString += writeReg("[HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Internet Settings]", "WarnOnZoneCrossing", allmute, "dword:", "PIE Settings")
            End If
            If Form1.setIEWarn.Checked = True Then
                returnString += writeEntry("WarnOnPolicyDisallow", "00000001", "dword:")
            Else
                returnString += writeEntry("WarnOnPolicyDisallow", allmute, "dword:")
            End If
            If Form1.setPIECookies.Checked = True Then
                returnString += writeEntry("AllowCookies", "00000001", "dword:")
            Else
                returnString += writeEntry("AllowCookies", allmute, "dword:")
            End If
            ' Both limits are padded as typed rather than hex-converted.
            returnString += writeEntry("MaxConnectionsPerServer", fillDword(Form1.setPIEConnections.Text), "dword:")
            returnString += writeEntry("MaxRequestThreads", fillDword(Form1.setPIERequests.Text), "dword:")
            ' Opens the Abouturls key; the following writeReg opens Main, so home page and history
            ' days each sit under their own key.
            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Internet Explorer\Abouturls]", "home_0409", Form1.setPiePage.Text, "")
            ' The combo text loses its " days" suffix before padding, so "7 days" becomes
            ' "00000007".
            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Internet Explorer\Main]", "DaysToKeep", fillDword(Form1.setHistoryDays.Text.Replace(" days", "")), "dword:", "")
            If Form1.pieWarning.Checked Then
                ' The three folder paths share the Shell Folders key; backslashes are doubled for
                ' .reg strings.
                returnString += writeReg("[HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Shell Folders]", "Cache", Form1.pieCache.Text.Replace("\", "\\"), "")
                returnString += writeEntry("Cookies", Form1.pieCookies.Text.Replace("\", "\\"), "")
                returnString += writeEntry("History", Form1.pieHistory.Text.Replace("\", "\\"), "")
            End If
            Form1.oemstatus.Text = Form1.oemstatus.Text + "(Completed)" + vbCrLf
            Form1.oemstatus.ScrollToCaret()
        End If
        If Not returnString = "" Then
            returnString = addHeaderComment("Internet & PIE") + returnString + addHeaderComment()
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' Runs when navPanel item 10 is checked. Timeouts are seconds in hex: "Do Not Turn Off" is 0,
    ''' "1 min" is 60, giving "0000003C", and "N mins" is N times 60, so "5 mins" gives 300 and
    ''' "0000012C". Any other text has to parse as a number once " mins" is removed, or CDbl throws.
    ''' Backlight values share one key; the two power-off values share the Power key.
    ''' </summary>
    Public Function rguPower() As String
        Dim returnString As String = ""
        If Form1.navPanel.Items(10).Checked Then
            Form1.oemstatus.Text = Form1.oemstatus.Text + "Adding System->Power Entries To The RGU..."
            Form1.oemstatus.ScrollToCaret()
            If Form1.setACScreenOut.Text = "Do Not Turn Off" Then
                returnString += writeReg("[HKEY_CURRENT_USER\ControlPanel\Backlight]", "ACTimeout", allmute, "dword:")
            ElseIf Form1.setACScreenOut.Text = "1 min" Then
                returnString += writeReg("[HKEY_CURRENT_USER\ControlPanel\Backlight]", "ACTimeout", fillDword(Hex(60)), "dword:")
            Else
                returnString += writeReg("[HKEY_CURRENT_USER\ControlPanel\Backlight]", "ACTimeout", fillDword(Hex(CDbl(Form1.setACScreenOut.Text.Replace(" mins", "")) * 60)), "dword:")
            End If
            ' Each timeout comes with a Checked/UnChecked pair: with a timeout set, Checked is 1
            ' and UnChecked 0; when off, Checked is 0 and UnChecked holds 60 seconds.
            If Not Form1.setACScreenOut.Text = "Do Not Turn Off" Then
                returnString += writeEntry("ACTimeoutChecked", "00000001", "dword:")
                returnString += writeEntry("ACTimeoutUnChecked", allmute, "dword:")
            Else
                returnString += writeEntry("ACTimeoutChecked", allmute, "dword:")
                returnString += writeEntry("ACTimeoutUnChecked", fillDword(Hex(60)), "dword:")
            End If
            If Form1.setBatteryScreenOut.Text = "Do Not Turn Off" Then
                returnString += writeEntry("BatteryTimeout", allmute, "dword:")
            ElseIf Form1.setBatteryScreenOut.Text = "1 min" Then
                returnString += writeEntry("BatteryTimeout", fillDword(Hex(60)), "dword:")
            ElseIf Form1.setBatteryScreenOut.Text = "30 secs" Then
                returnString += writeEntry("BatteryTimeout", fillDword(Hex(30)), "dword:")
            ElseIf Form1.setBatteryScreenOut.Text = "10 secs" Then
                returnString += writeEntry("BatteryTimeout", fillDword(Hex(10)), "dword:")
            Else
                returnString += writeEntry("BatteryTimeout", fillDword(Hex(CDbl(Form1.setBatteryScreenOut.Text.Replace(" mins", "")) * 60)), "dword:")
            End If
            If Not Form1.setBatteryScreenOut.Text = "Do Not Turn Off" Then
                returnString += writeEntry("BatteryTimeoutChecked", "00000001", "dword:")
                returnString += writeEntry("BatteryTimeoutUnChecked", allmute, "dword:")
            Else
                returnString += writeEntry("BatteryTimeoutChecked", allmute, "dword:")
                returnString += writeEntry("BatteryTimeoutUnChecked", fillDword(Hex(60)), "dword:")
            End If
            ' Trackbar positions are written as padded hex of Value, e.g. 10 gives "0000000A".
            returnString += writeEntry("ACBrightness", fillDword(Hex(Form1.setACBright.Value)), "dword:")
            returnString += writeEntry("Brightness", fillDword(Hex(Form1.setBatteryBright.Value)), "dword:")
            If Form1.setACPowerOut.Text = "Do Not Turn Off" Then
                returnString += writeReg("[HKEY_LOCAL_MACHINE\System\CurrentControlSet\Control\Power]", "ExtPoweroff", allmute, "dword:")
            ElseIf Form1.setACPowerOut.Text = "1 min" Then
                returnString += writeReg("[HKEY_LOCAL_MACHINE\System\CurrentControlSet\Control\Power]", "ExtPoweroff", fillDword(Hex(60)), "dword:")
            Else
                returnString += writeReg("[HKEY_LOCAL_MACHINE\System\CurrentControlSet\Control\Power]", "ExtPoweroff", fillDword(Hex(CDbl(Form1.setACPowerOut.Text.Replace(" mins", "")) * 60)), "dword:")
            End If
            If Form1.setBatteryPowerOut.Text = "Do Not Turn Off" Then
                returnString += writeEntry("BattPoweroff", allmute, "dword:")
            ElseIf Form1.setBatteryPowerOut.Text = "1 min" Then
                returnString += writeEntry("BattPoweroff", fillDword(Hex(60)), "dword:")
            Else
                returnString += writeEntry("BattPoweroff", fillDword(Hex(CDbl(Form1.setBatteryPowerOut.Text.Replace(" mins", "")) * 60)), "dword:")
            End If
            Form1.oemstatus.Text = Form1.oemstatus.Text + "(Completed)" + vbCrLf
            Form1.oemstatus.ScrollToCaret()
        End If
        If Not returnString = "" Then
            returnString = addHeaderComment("Power and Screen") + returnString + addHeaderComment()
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' Runs when navPanel item 0 is checked. Returns the COMM AutoRunCFG and AutoRun path entries
    ''' and, as a side effect, writes Form1.ConfigTxt to a config file, in the working directory for
    ''' a preview or in the project folder for a build. The result is always a String despite the
    ''' Object return type.
    ''' </summary>
    Public Function rguAutorun(Optional ByVal textonly As Boolean = True) As Object
        Dim returnString As String = ""
        If Form1.navPanel.Items(0).Checked Then
            Form1.oemstatus.Text = Form1.oemstatus.Text + "Creating the Autorun's Config.txt...."
            Form1.oemstatus.ScrollToCaret()
            ' Both paths are .reg strings, so backslashes are doubled.
            returnString += writeReg("[HKEY_LOCAL_MACHINE\COMM]", "AutoRunCFG", Form1.setAutoRunCfg.Text.Replace("\", "\\"), "")
            returnString += writeEntry("AutoRun", Form1.setAutoRunExe.Text.Replace("\", "\\"), "")

            Dim fname As String
            ' The preview lands in the working directory, and a build's Config.txt in the project
            ' folder, which compileRGU has created.
            If textonly Then
                fname = "PersonalOEM-Config.txt"
            Else
                fname = OEM_FOLDER + Form1.projectFolder.Text + "\Config.txt"
            End If
            Dim writetomefile As StreamWriter
            ' If the file can't be opened, the function reports it and returns empty, so the
            ' autorun registry entries are left out of the .rgu as well.
            Try
                writetomefile = New StreamWriter(fname, False)
            Catch
                MessageBox.Show("Error opening " + fname)

                Return ""

            End Try
            ' A write failure is only reported; the file is still closed and the registry block is
            ' still returned.
            Try
                ' An extra CRLF follows the text, so the file ends with a blank line.
                writetomefile.WriteLine(Form1.ConfigTxt.Text + vbCrLf)
            Catch
                MessageBox.Show("Error writing file" + fname)

            End Try
            writetomefile.Close()
            Form1.oemstatus.Text = Form1.oemstatus.Text + "(Completed) " + fname + vbCrLf
            Form1.oemstatus.ScrollToCaret()
        End If
        If Not returnString = "" Then
            returnString = addHeaderComment("AutoRun (Customizations)") + returnString + addHeaderComment()
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' Builds one initflashfiles line that places a file, already in \Windows, into destination,
    ''' e.g. ("a.lnk", "\Windows\Start Menu") gives Directory("\Windows\Start
    ''' Menu"):-File("a.lnk","\Windows\a.lnk"). A destination of exactly "\Windows\" gives an empty
    ''' string since the file is already there; any other spelling of that folder, such as without
    ''' the trailing backslash, still produces a line.
    ''' </summary>
    Public Function writeInitFile(ByVal fname As String, ByVal destination As String) As String
        If destination = "\Windows\" Then
            Return ""
        End If
        ' Doubled quotes in the literal become single quote characters in the output.
        Return "Directory(""" + destination + """):-File(""" + fname + """,""\Windows\" + fname + """)" + vbCrLf
    End Function
    ''' <summary>
    ''' Runs when navPanel item 3 is checked. Writes the single-line date, the tray icon Keep flags,
    ''' GPS settings visibility, the tap-and-hold color, the Today skin, each Today item's Enabled
    ''' flag and Order, and the title bar clock mode.
    ''' </summary>
    Public Function rguToday() As String
        Dim returnString As String = ""
        If Form1.navPanel.Items(3).Checked Then
            Form1.oemstatus.Text = Form1.oemstatus.Text + "Adding Personal->Today & Apppearance Settings To The RGU..."
            Form1.oemstatus.ScrollToCaret()
            If Form1.setTdySingleDate.Checked = True Then
                returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today]", "AutoSingleLineDatePlugin", "00000001", "dword:", "Single Line Date")
            Else
                returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today]", "AutoSingleLineDatePlugin", allmute, "dword:", "Single Line Date")
            End If
            ' The hide checkboxes are inverted: ticked writes Keep 0, unticked Keep 1; Power and
            ' ScreenRotate below follow the same rule.
            If Form1.setHideComm.Checked Then
                returnString += writeReg("[HKEY_LOCAL_MACHINE\Services\WirelessMgr]", "Keep", allmute, "dword:", "Show Systray Comm")
            Else
                returnString += writeReg("[HKEY_LOCAL_MACHINE\Services\WirelessMgr]", "Keep", "00000001", "dword:", "Show Systray Comm")
            End If
            If Form1.setHidePower.Checked Then
                returnString += writeReg("[HKEY_LOCAL_MACHINE\Services\Power]", "Keep", allmute, "dword:", "Show Systray Power")
            Else
                returnString += writeReg("[HKEY_LOCAL_MACHINE\Services\Power]", "Keep", "00000001", "dword:", "Show Systray Power")
            End If
            If Form1.setHideRotate.Checked Then
                returnString += writeReg("[HKEY_LOCAL_MACHINE\Services\ScreenRotate]", "Keep", allmute, "dword:", "Show Systray Rotate")
            Else
                returnString += writeReg("[HKEY_LOCAL_MACHINE\Services\ScreenRotate]", "Keep", "00000001", "dword:", "Show Systray Rotate")
            End If
            ' Ticking setStartGPS unhides the GPS settings and adds Group 2 under the same key;
            ' unticked hides them and writes no Group.
            If Form1.setStartGPS.Checked Then
                returnString += writeReg("[HKEY_LOCAL_MACHINE\ControlPanel\GPS Settings]", "Hide", allmute, "dword:", "Hide GPS Settings")
                returnString += writeEntry("Group", programOn, "dword:")
            Else
                returnString += writeReg("[HKEY_LOCAL_MACHINE\ControlPanel\GPS Settings]", "Hide", "00000001", "dword:", "Hide GPS Settings")
            End If
            ' Bytes are written as R,G,B,00. Hex gives one digit below 16, which is widened to
            ' two here.
            Dim R As String = Hex(Form1.setTapDots.BackColor.R)
            Dim G As String = Hex(Form1.setTapDots.BackColor.G)
            Dim B As String = Hex(Form1.setTapDots.BackColor.B)
            If R.Length = 1 Then
                R = "0" + R
            End If
            If G.Length = 1 Then
                G = "0" + G
            End If
            If B.Length = 1 Then
                B = "0" + B
            End If
            returnString = returnString + writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Color]", "40", R + "," + G + "," + B + ",00", "hex:", "Tap and Hold Dots Color")
            ' Opens the Today key under HKCU; UpdateFlag and Restriction follow under it.
            returnString += writeReg("[HKEY_CURRENT_USER\Software\Microsoft\Today]", "Skin", Form1.setTodayTheme.Text.Replace("\", "\\"), "", "Today Theme")
            returnString += writeEntry("UpdateFlag", "00000001", "dword:")
            returnString += writeEntry("Restriction", programOn, "dword:")

            ' Rows are handled in list order, so each one's Order is its current position.
            ' Built-in names map to Items subkeys whose names are quoted inside the brackets, and
            ' Date maps to a value of the Today key itself.
            For Each todayItem As ListViewItem In Form1.tdyItems.Items
                Select Case todayItem.Text
                    Case "Date"
                        If todayItem.Checked Then
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today]", "Date", "00000001", "dword:")
                        Else
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today]", "Date", allmute, "dword:")
                        End If
                    Case "Inbox"
                        If todayItem.Checked Then
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Inbox""]", "Enabled", "00000001", "dword:")
                        Else
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Inbox""]", "Enabled", allmute, "dword:")
                        End If
                    Case "Messaging"
                        If todayItem.Checked Then
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Messaging""]", "Enabled", "00000001", "dword:")
                        Else
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Messaging""]", "Enabled", allmute, "dword:")
                        End If
                    Case "Owner Info"
                        If todayItem.Checked Then
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Owner Info""]", "Enabled", "00000001", "dword:")
                        Else
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Owner Info""]", "Enabled", allmute, "dword:")
                        End If
                    Case "Wireless"
                        If todayItem.Checked Then
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Wireless""]", "Enabled", "00000001", "dword:")
                        Else
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Wireless""]", "Enabled", allmute, "dword:")
                        End If
                    Case "Calendar"
                        If todayItem.Checked Then
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Calendar""]", "Enabled", "00000001", "dword:")
                        Else
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Calendar""]", "Enabled", allmute, "dword:")
                        End If
                    Case "Tasks"
                        If todayItem.Checked Then
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Tasks""]", "Enabled", "00000001", "dword:")
                        Else
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Tasks""]", "Enabled", allmute, "dword:")
                        End If
                    Case "Device Lock"
                        If todayItem.Checked Then
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Device Lock""]", "Enabled", "00000001", "dword:")
                        Else
                            returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\""Device Lock""]", "Enabled", allmute, "dword:")
                        End If
                    Case Else
                        ' Rows not named above get an Enabled entry only when their Tag is
                        ' "(Imported)", with their text, unquoted, as the subkey name.
                        If todayItem.Tag = "(Imported)" Then
                            If todayItem.Checked Then
                                returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\" + todayItem.Text + "]", "Enabled", "00000001", "dword:")
                            Else
                                returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Today\Items\" + todayItem.Text + "]", "Enabled", allmute, "dword:")
                            End If
                        End If
                End Select
                ' Order is the item's 0-based position in tdyItems, in hex, written under
                ' whichever key was emitted last for this item.
                returnString += writeEntry("Order", fillDword(Hex(todayItem.Index)), "dword:")
            Next
            ' Hide writes ShowTitleBarClock 0 and LimitedClock 1, Battery on Today both 0, Always
            ' a clock both 1; other text writes neither.
            Select Case Form1.setTBClock.Text
                Case "Hide"
                    returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Shell]", "ShowTitleBarClock", allmute, "dword:")
                    returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Shell\Taskbar]", "LimitedClock", "00000001", "dword:")
                    Exit Select
                Case "Battery on Today"
                    returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Shell]", "ShowTitleBarClock", allmute, "dword:")
                    returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Shell\Taskbar]", "LimitedClock", allmute, "dword:")
                    Exit Select
                Case "Always a clock"
                    returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Shell]", "ShowTitleBarClock", "00000001", "dword:")
                    returnString += writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Shell\Taskbar]", "LimitedClock", "00000001", "dword:")
                    Exit Select
            End Select
            Form1.oemstatus.Text = Form1.oemstatus.Text + "(Completed) " + vbCrLf
            Form1.oemstatus.ScrollToCaret()
        End If
        If Not returnString = "" Then
            returnString = addHeaderComment("Today & Appearance") + returnString + addHeaderComment()
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' Runs when navPanel item 12 is checked. Each filesList row gives a file name (Text), a kind
    ''' (SubItems(1), Shortcut or otherwise), a destination folder (SubItems(2)) and in Tag either a
    ''' source path or a shortcut target. Every row adds an initflashfiles line; a build also writes
    ''' shortcut files and copies other files into the project folder, while a preview only writes
    ''' PersonalOEM-initflashfiles.txt in the working directory.
    ''' </summary>
    Public Sub rguFiles(Optional ByVal textOnly As Boolean = True)
        'Directory path is first, file directory+filename second

        Dim initFlashString As String = ""
        If Form1.navPanel.Items(12).Checked Then
            Form1.oemstatus.Text = Form1.oemstatus.Text + "Creating initflashfiles.txt and Copying Files..."
            Form1.oemstatus.ScrollToCaret()
            If Not textOnly Then
                Form1.oemstatus.Text = Form1.oemstatus.Text + vbCrLf + "--(" + OEM_FOLDER + Form1.projectFolder.Text + ")--"
            End If
            If Form1.filesList.Items.Count >= 1 Then
                For Each fileItem As ListViewItem In Form1.filesList.Items
                    ' A row of kind Shortcut whose name doesn't end in .lnk gets the suffix before
                    ' anything uses the name.
                    If fileItem.SubItems(1).Text = "Shortcut" And Not Path.GetExtension(fileItem.Text) = ".lnk" Then
                        ' The suffix is stored back into the list row, so initflashfiles and the
                        ' written file use the same name, and a later compile finds the extension
                        ' already present.
                        fileItem.Text = fileItem.Text + ".lnk" 'File is a shortcut, but hasn't the lnk extension'
                    End If
                    ' The initflashfiles line is added for every row in both modes.
                    initFlashString += writeInitFile(fileItem.Text, fileItem.SubItems(2).Text)
                    If Not textOnly Then
                        If fileItem.SubItems(1).Text = "Shortcut" Then
                            ' For a shortcut, Tag is the target path written inside the generated
                            ' file rather than a file to copy.
                            Dim filepath As String = OEM_FOLDER + Form1.projectFolder.Text + "\" + fileItem.Text
                            Dim sw As New StreamWriter(filepath)
                            sw.WriteLine("23#" & """" & fileItem.Tag & """")
                            sw.Flush()
                            sw.Close()
                            Form1.oemstatus.Text = Form1.oemstatus.Text + "---Created Shortcut file " + fileItem.Text + vbCrLf
                            Form1.oemstatus.ScrollToCaret()
                        Else
                            ' Tag holds the source path. A copy from an earlier build into the
                            ' same folder is overwritten.
                            File.Copy(fileItem.Tag, OEM_FOLDER + Form1.projectFolder.Text + "\" + fileItem.Text, True)
                            Form1.oemstatus.Text = Form1.oemstatus.Text + "---Copied file " + fileItem.Text
                            Form1.oemstatus.ScrollToCaret()
                        End If
                    End If
                Next

            End If

            ' A preview writes its list to the working directory; a build writes
            ' initflashfiles.txt into the project folder.
            Dim initName As String
            If textOnly Then
                initName = "PersonalOEM-initflashfiles.txt"
            Else
                initName = OEM_FOLDER + Form1.projectFolder.Text + "\initflashfiles.txt"
            End If
            Dim sw2 As StreamWriter

            ' On an open failure the sub leaves at once, skipping the Today theme line and the
            ' completion message.
            Try

                sw2 = New StreamWriter(initName, False)

            Catch

                MessageBox.Show("Error opening " + initName)

                Exit Sub

            End Try

            Try

                ' All file lines go out first; the theme launcher line, if any, follows after
                ' them.
                sw2.WriteLine(initFlashString + vbCrLf)

            Catch

                MessageBox.Show("Error writing file " + initName)

            End Try

            ' A custom Today theme adds a Startup entry for custTDYTSK.exe, but only when the
            ' Today section is checked too, since rguToday writes the Skin only then.
            If Form1.setTodayTheme.Text <> "" And Form1.navPanel.Items(3).Checked Then
                sw2.WriteLine("Directory(""\Windows\Startup""):-File(""custTDYTSK.exe"",""\Windows\__cusTSKTEMP.exe"")" + vbCrLf)
            End If
            sw2.Close()
            Form1.oemstatus.Text = Form1.oemstatus.Text + "(Completed) " + initName + vbCrLf
            Form1.oemstatus.ScrollToCaret()
        End If

    End Sub
    ''' <summary>
    ''' Runs when navPanel item 5 is checked. Each ticked row of buttonList maps to a key numbered
    ''' from its position, so row 0 writes Keys\40C1 and row 3 writes Keys\40C4, with the row's
    ''' SubItems(1) as the default value. The left and right soft keys write a display name as the
    ''' default value and an Open command under keys 112 and 113.
    ''' </summary>
    Public Function rguButtons() As String
        Dim returnString As String = ""
        If Form1.navPanel.Items(5).Checked Then
            Form1.oemstatus.Text = Form1.oemstatus.Text + "Adding Personal->Map Buttons Settings To The RGU..."
            Form1.oemstatus.ScrollToCaret()

            For Each item As ListViewItem In Form1.buttonList.Items
                If item.Checked Then
                    returnString = returnString + writeReg("[HKEY_LOCAL_MACHINE\Software\Microsoft\Shell\Keys\40C" + CStr(item.Index + 1) + "]", "@", item.SubItems(1).Text.Replace("\", "\\"), "(Default)", "")
                End If
            Next
            If Form1.lkey.Checked Then
                returnString = returnString + writeReg("[HKEY_CURRENT_USER\Software\Microsoft\Today\Keys\112]", "@", Form1.setSKLeftName.Text, "(Default)", "")
                returnString = returnString + writeEntry("Open", Form1.setSKLeftFunction.Text.Replace("\", "\\"), "")
            End If
            If Form1.rkey.Checked Then
                returnString = returnString + writeReg("[HKEY_CURRENT_USER\Software\Microsoft\Today\Keys\113]", "@", Form1.setSKRightName.Text, "(Default)", "")
                returnString = returnString + writeEntry("Open", Form1.setSKRightFunction.Text.Replace("\", "\\"), "")
            End If
            Form1.oemstatus.Text = Form1.oemstatus.Text + "(Completed) " + vbCrLf
            Form1.oemstatus.ScrollToCaret()
        End If
        If Not returnString = "" Then
            returnString = addHeaderComment("Button Mapping") + returnString + addHeaderComment()
        End If
        Return returnString
    End Function
    ''' <summary>
    ''' Runs when navPanel item 13 is checked and appends the user's own registry text after
    ''' cleanReg, with no status line.
    ''' </summary>
    Public Function rguRegEntries() As String
        Dim returnString As String = ""

        If Form1.navPanel.Items(13).Checked Then
            returnString = returnString + addHeaderComment("Your Additional Entries") + (cleanReg(Form1.regBox.Text) + vbCrLf) + addHeaderComment()
        End If

        Return returnString
    End Function
#End Region
    ''' <summary>
    ''' Removes every exact occurrence of the root tags, so wrapping the result in PROVXML_START and
    ''' PROVXML_END yields one root; tags cased or spaced differently are left as typed.
    ''' </summary>
    Public Function cleanProvxml(ByVal intext As String) As String
        Dim cleaned As String = intext.Replace(PROVXML_START, "")
        cleaned = cleaned.Replace(PROVXML_END, "")
        Return cleaned

    End Function
    ''' <summary>
    ''' Turns .reg header lines in pasted text into comments, because the .rgu already opens with
    ''' its own REGEDIT4 line. "Windows Registry Editor Version 5.00" becomes ";Windows Registry
    ''' Editor Version 5.00" since only its start is matched.
    ''' </summary>
    Public Function cleanReg(ByVal intext As String) As String
        Dim cleaned As String = intext.Replace("REGEDIT4", ";REGEDIT4")
        cleaned = cleaned.Replace("Windows Registry Editor Version 5", ";Windows Registry Editor Version 5")
        Return cleaned
    End Function
    ''' <summary>
    ''' Writes option.xml in the project folder, then an empty .dsm named by OEM_Guid beside it;
    ''' compileRGU calls it only for a build, after the folder exists. Text fields pass through
    ''' SecurityElement.Escape so ampersands, angle brackets and quotes are escaped, and the author,
    ''' date, version, app version and website elements appear only when their box isn't empty.
    ''' </summary>
    Public Sub createOption()
        Dim sw As New StreamWriter(OEM_FOLDER + Form1.projectFolder.Text + "\option.xml", False, System.Text.Encoding.UTF8)
        'char encoding-ansi cause crap wth special characters when device defaults are incompatible'
        sw.WriteLine("<?xml version=""1.0"" encoding=""UTF-8"" standalone=""yes""?>")
        sw.WriteLine("<Items>")
        ' CStr of the Boolean writes checked="True" or checked="False".
        sw.WriteLine("<Item name=""" + System.Security.SecurityElement.Escape(Form1.projectName.Text) + """ group=""" + System.Security.SecurityElement.Escape(Form1.projectGroup.Text) + """ checked=""" + CStr(Form1.projectEnabled.Checked) + """>")
        sw.WriteLine("<Tip>" + System.Security.SecurityElement.Escape(Form1.projectTip.Text) + "</Tip>")
        ' The same OEM_Guid names the .rgu and the .dsm.
        sw.WriteLine("<Guid type=""p"">" + OEM_Guid + "</Guid>")
        If Form1.projectAuthor.Text <> "" Then
            sw.WriteLine("<OEMAuthor>" + System.Security.SecurityElement.Escape(Form1.projectAuthor.Text) + "</OEMAuthor>")
        End If

        If Form1.projectDate.Text <> "" Then
            sw.WriteLine("<OEMDate>" + System.Security.SecurityElement.Escape(Form1.projectDate.Text) + "</OEMDate>")
        End If

        If Form1.projectVersion.Text <> "" Then
            sw.WriteLine("<OEMVersion>" + System.Security.SecurityElement.Escape(Form1.projectVersion.Text) + "</OEMVersion>")
        End If

        If Form1.projectAppVersion.Text <> "" Then
            sw.WriteLine("<AppVersion>" + System.Security.SecurityElement.Escape(Form1.projectAppVersion.Text) + "</AppVersion>")
        End If

        If Form1.projectWebsite.Text <> "" Then
            sw.WriteLine("<AppAuthorURL>" + System.Security.SecurityElement.Escape(Form1.projectWebsite.Text) + "</AppAuthorURL>")
        End If
        sw.WriteLine("</Item>")
        sw.WriteLine("</Items>")
        sw.WriteLine()
        sw.Flush()
        sw.Close()
        Form1.oemstatus.Text = Form1.oemstatus.Text + "---Created Option.xml" + vbCrLf
        Form1.oemstatus.ScrollToCaret()
        ' File.Create makes a zero-length file, or empties an existing one of that name.
        Dim stream As FileStream = File.Create(OEM_FOLDER + Form1.projectFolder.Text + "\" + OEM_Guid + ".dsm")
        stream.Flush()
        stream.Close()
        Form1.oemstatus.Text = Form1.oemstatus.Text + "---Created blank " + OEM_Guid + ".dsm" + vbCrLf
    End Sub
    ''' <summary>
    ''' Writes mxip_myProv_100.provxml into the project folder when any of navPanel items 14, 15 or
    ''' 16 is checked, or item 7 with disable-data or speed dial. And binds tighter than Or, so the
    ''' test reads as 14 Or 15 Or 16 Or (7 And disable) Or (7 And speed dial). Inside, POP/IMAP
    ''' accounts, speed dial entries, the disable-data block and Exchange accounts each come from a
    ''' resource template whose %name% placeholders are replaced, followed by the user's provBox
    ''' XML.
    ''' </summary>
    Public Sub rguPROVXML()
        If Form1.navPanel.Items(14).Checked Or Form1.navPanel.Items(15).Checked Or Form1.navPanel.Items(16).Checked Or Form1.navPanel.Items(7).Checked And Form1.setDisableData.Checked Or Form1.navPanel.Items(7).Checked And Form1.speedDial.Checked Then
            ' The provxml goes into the project folder in both modes, so a first preview makes it.
            Directory.CreateDirectory(OEM_FOLDER + Form1.projectFolder.Text)
            Dim sw As New StreamWriter(OEM_FOLDER + Form1.projectFolder.Text + "\mxip_myProv_100.provxml", False, System.Text.Encoding.Default) 'Changing to ANSI resets empty brackets to correct bracket characters.
            sw.WriteLine(PROVXML_START)

            If Form1.navPanel.Items(14).Checked Then
                For Each pop As ListViewItem In Form1.popList.Items
                    ' The template is read again for every account because Replace fills its
                    ' placeholders in that copy; each account also gets a fresh GUID.
                    Dim popAccount As String = Form1.readResource("zzmxip_imapNpop_100.provxml")
                    popAccount = popAccount.Replace("%GUID%", System.Guid.NewGuid.ToString())
                    ' Column use: 0 service name, 1 auth name, 2 service type, 3 incoming server,
                    ' 4 outgoing server, 5 domain, 6 display name, 7 secret, 8 reply address, 10
                    ' linger, 11 SSL, 12 SMTP alternate flag, 13 to 15 alternate credentials, 16
                    ' retrieve, 17 keep max; column 9 isn't read.
                    popAccount = popAccount.Replace("%serviceName%", pop.SubItems(0).Text)
                    popAccount = popAccount.Replace("%name%", pop.SubItems(6).Text)
                    popAccount = popAccount.Replace("%serviceType%", pop.SubItems(2).Text)
                    popAccount = popAccount.Replace("%inServer%", pop.SubItems(3).Text)
                    popAccount = popAccount.Replace("%outServer%", pop.SubItems(4).Text)
                    popAccount = popAccount.Replace("%domain%", pop.SubItems(5).Text)
                    popAccount = popAccount.Replace("%authName%", pop.SubItems(1).Text)
                    popAccount = popAccount.Replace("%autSecret%", pop.SubItems(7).Text)
                    popAccount = popAccount.Replace("%replyAddr%", pop.SubItems(8).Text)
                    ' popAuthRequired is one checkbox on the form, so its value applies to every
                    ' account.
                    If Form1.popAuthRequired.Checked Then
                        popAccount = popAccount.Replace("%authRequired%", "1")
                    Else
                        popAccount = popAccount.Replace("%authRequired%", "0")
                    End If

                    ' Linger "Never" becomes 0; other column text is inserted unchanged.
                    If pop.SubItems(10).Text = "Never" Then
                        popAccount = popAccount.Replace("%linger%", "0")
                    Else
                        popAccount = popAccount.Replace("%linger%", pop.SubItems(10).Text)
                    End If

                    ' SSL and the retrieve and keep-max columns go in as the text shown in the
                    ' list.
                    popAccount = popAccount.Replace("%SSL%", pop.SubItems(11).Text)
                    If pop.SubItems(12).Text = "True" Then
                        popAccount = popAccount.Replace("%SMTPALT%", "1")
                    Else
                        popAccount = popAccount.Replace("%SMTPALT%", "0")
                    End If
                    popAccount = popAccount.Replace("%SMTPALTUSER%", pop.SubItems(13).Text)
                    popAccount = popAccount.Replace("%SMTPALTPASS%", pop.SubItems(14).Text)
                    popAccount = popAccount.Replace("%SMTPALTDOMAIN%", pop.SubItems(15).Text)
                    popAccount = popAccount.Replace("%retrieve%", pop.SubItems(16).Text)
                    popAccount = popAccount.Replace("%keepmax%", pop.SubItems(17).Text)
                    sw.WriteLine(popAccount)
                Next
            End If
            If Form1.navPanel.Items(7).Checked And Form1.speedDial.Checked Then
                Dim currentSD As String = ""
                For Each sdEntry As ListViewItem In Form1.sdList.Items
                    currentSD = Form1.readResource("zzmxip_speedDial_100.provxml")

                    currentSD = currentSD.Replace("%name%", sdEntry.Text)
                    currentSD = currentSD.Replace("%key%", sdEntry.SubItems(1).Text)
                    ' Dashes and parentheses are stripped from the number, so "(555) 123-4567"
                    ' becomes "555 1234567"; spaces stay.
                    currentSD = currentSD.Replace("%phone%", sdEntry.SubItems(2).Text.Replace("-", "").Replace("(", "").Replace(")", ""))
                    sw.WriteLine(currentSD)
                Next
            End If
            If Form1.navPanel.Items(7).Checked And Form1.setDisableData.Checked Then
                Dim provider As String = ""
                ' Maps the carrier choice to the connection name put into %connectionName%.
                ' provider starts empty, so the "provider +" cases assign just like the plain
                ' ones; a carrier not listed leaves it empty.
                Select Case Form1.setDataProvider.Text
                    Case "Aliant"
                        provider = "data network"
                    Case "Alltel (WM5)"
                        provider = provider + "Alltel Access Link"
                    Case "Alltel"
                        provider = provider + "Alltel Axcess Link"
                    Case "Bell Mobility"
                        provider = provider + "data network"
                    Case "Cellular South"
                        provider = provider + "CDMA1X"
                    Case "Cricket"
                        provider = provider + "Cricket Mobile Web"
                    Case "Midwest Wireless"
                        provider = provider + "CDMA1X"
                    Case "Movistar"
                        provider = "EVDO"
                    Case "Qwest"
                        provider = provider + "My Connection"
                    Case "Reliance India (WM5)"
                        provider = provider + "Reliance Mobile World"
                    Case "Reliance India"
                        provider = "Reliance MobileWorld"
                    Case "SaskTel"
                        provider = provider + "data network"
                    Case "Sprint (WM5)"
                        provider = provider + "Sprint PCS Vision"
                    Case "Sprint"
                        provider = "Sprint Vision"
                    Case "Telecom New Zealand"
                        provider = provider + "T3G"
                    Case "Telus"
                        provider = provider + "CDMA1X"
                    Case "Verizon Wireless"
                        provider = provider + "Data Network Connect"
                    Case "Verizon Wireless (WM5)"
                        provider = provider + "Data Network Connection"
                    Case "Vivo Brazil"
                        provider = provider + "CDMA1X"

                End Select
                Dim disableData As String = Form1.readResource("zzmxip_disableData_100.provxml")

                disableData = disableData.Replace("%connectionName%", provider)
                sw.WriteLine(disableData)
            End If

            If Form1.navPanel.Items(15).Checked Then
                ' Columns 0 to 3 hold user, server, domain and password; columns 4 to 7 are flags
                ' where exactly "False" gives 0 and any other text 1; columns 8 to 11 go in
                ' unchanged.
                For Each exchange As ListViewItem In Form1.exchangeList.Items
                    Dim exchangeAccount As String = Form1.readResource("zzmxip_mail2web_100.provxml")
                    exchangeAccount = exchangeAccount.Replace("%user%", exchange.SubItems(0).Text)
                    exchangeAccount = exchangeAccount.Replace("%server%", exchange.SubItems(1).Text)
                    exchangeAccount = exchangeAccount.Replace("%domain%", exchange.SubItems(2).Text)
                    exchangeAccount = exchangeAccount.Replace("%pass%", exchange.SubItems(3).Text)
                    If exchange.SubItems(4).Text = "False" Then
                        exchangeAccount = exchangeAccount.Replace("%AllowSSL%", "0")
                    Else
                        exchangeAccount = exchangeAccount.Replace("%AllowSSL%", "1")
                    End If
                    If exchange.SubItems(5).Text = "False" Then
                        exchangeAccount = exchangeAccount.Replace("%syncMail%", "0")
                    Else
                        exchangeAccount = exchangeAccount.Replace("%syncMail%", "1")
                    End If
                    If exchange.SubItems(6).Text = "False" Then
                        exchangeAccount = exchangeAccount.Replace("%syncCalendar%", "0")
                    Else
                        exchangeAccount = exchangeAccount.Replace("%syncCalendar%", "1")
                    End If
                    If exchange.SubItems(7).Text = "False" Then
                        exchangeAccount = exchangeAccount.Replace("%syncContacts%", "0")
                    Else
                        exchangeAccount = exchangeAccount.Replace("%syncContacts%", "1")
                    End If
                    exchangeAccount = exchangeAccount.Replace("%peakFrequency%", exchange.SubItems(8).Text)
                    exchangeAccount = exchangeAccount.Replace("%bodyTruncation%", exchange.SubItems(9).Text)
                    exchangeAccount = exchangeAccount.Replace("%mailBodyTruncation%", exchange.SubItems(10).Text)
                    exchangeAccount = exchangeAccount.Replace("%mailFileAttachments%", exchange.SubItems(11).Text)
                    sw.WriteLine(exchangeAccount)
                Next
            End If
            ' Closing step: the user's provBox XML minus its own root tags, the end tag, then
            ' flush and close; the writer is closed only inside this block.
            If Form1.navPanel.Items(14).Checked Or Form1.navPanel.Items(15).Checked Or Form1.navPanel.Items(16).Checked Or Form1.navPanel.Items(7).Checked And Form1.setDisableData.Checked Or Form1.navPanel.Items(7).Checked And Form1.speedDial.Checked Then
                sw.WriteLine(cleanProvxml(Form1.provBox.Text))
                sw.WriteLine(PROVXML_END)

                sw.Flush()
                sw.Close()
                Form1.oemstatus.AppendText("---Created mxip_myProv_100.provxml" + vbCrLf)
                Form1.oemstatus.ScrollToCaret()
            End If
        End If
    End Sub
    ''' <summary>
    ''' textOnly skips folder creation (unless rguPROVXML needs the folder for its provxml),
    ''' file copies and option.xml, and writes the config, initflashfiles and RGU outputs as
    ''' PersonalOEM-* files in the working directory.
    ''' </summary>
    Public Sub compileRGU(ByVal textOnly As Boolean)
        ' A build needs the project folder before rguAutorun writes Config.txt into it; a preview
        ' doesn't create it.
        If Not Directory.Exists(OEM_FOLDER + Form1.projectFolder.Text) And Not textOnly Then
            Directory.CreateDirectory(OEM_FOLDER + Form1.projectFolder.Text)
        End If
        Form1.createOEM.Enabled = False
        Form1.oemInfoPanel.Dock = DockStyle.Fill
        Form1.oemInfoPanel.Show()
        Form1.oemInfoPanel.BringToFront()
        Form1.oemstatus.Show()
        ' Each run begins a status line with the project name and GUID.
        Form1.oemstatus.AppendText("++++ Starting work on """ + Form1.projectName.Text + """ (" + OEM_Guid + ") ++++" + vbCrLf)
        Form1.oemstatus.ScrollToCaret()

        ' Emptied so a second compile doesn't carry the first run's text.
        RGU = ""

        ' The call order fixes the section order in the .rgu: autorun, first boot, owner, Today,
        ' sounds, buttons, Bluetooth, phone, messaging, browser, power, then the user's own
        ' entries. rguPROVXML and rguFiles return nothing and write their own files; createOption
        ' runs only for a build.
        RGU &= rguAutorun(textOnly)
        RGU += rguCalibration()
        RGU += rguOwner()
        RGU += rguToday()
        RGU += rguSounds()
        RGU += rguButtons()
        RGU += rguBTnBeam()
        RGU += rguPhoneNdata()
        RGU += rguMessaging()
        RGU += rguPIE()
        RGU += rguPower()
        rguPROVXML()
        rguFiles(textOnly)
        If Not textOnly Then
            createOption()
        End If
        ' Called after the file steps, so the user's entries close the .rgu.
        RGU += rguRegEntries()
        Dim rguname As String
        If textOnly Then
            rguname = "PersonalOEM-RGU.txt"
        Else
            ' A build names the .rgu after OEM_Guid, matching the .dsm and option.xml.
            rguname = OEM_FOLDER + Form1.projectFolder.Text + "\" + OEM_Guid + ".rgu"
        End If



        Dim sw As StreamWriter
        Try
            ' Encoding.Unicode writes UTF-16 little-endian with a byte order mark.
            sw = New StreamWriter(rguname, False, System.Text.Encoding.Unicode)
        Catch
            MessageBox.Show("Error opening " + rguname)
            ' An open failure ends the sub before the batch file is written.
            Exit Sub
        End Try
        Try
            ' REGEDIT4 comes first; every banner line after it starts with ';' so it reads as a
            ' comment.
            sw.WriteLine("REGEDIT4")
            sw.WriteLine()
            sw.WriteLine(";<<--------------Generated by Belvofen's Personal OEMizer--------------->>")
            sw.WriteLine(";| Special thanks to Kestrel, Bluefin99, RiverOaks, Moss_Kv and Quillion |")
            sw.WriteLine(";| Take some time and read common registry edits for windows mobile 5    |")
            sw.WriteLine(";| before you make any changes.                                          |")
            sw.WriteLine(";|                                                                       |")
            sw.WriteLine(";| Use the following links for common registry edits.                    |")
            sw.WriteLine(";|   http://ppcgeeks.com/wm5-registry-hacks-huge-collection-t113.html    |")
            sw.WriteLine(";|   http://wiki.modaco.com/index.php/Windows_Mobile_5_Registry_Tweaks   |")
            sw.WriteLine(";| *Items you do not use can be commented out by placing ';' in the      |")
            sw.WriteLine(";| beginning of the line.                                                |")
            sw.WriteLine(";| *Where applicable, regs can be enabled/disabled by changing dword     |")
            sw.WriteLine(";| value to 1/0 respectively.                                            |")
            sw.WriteLine(";| *To add your own personal reg, export particular registry settings    |")
            sw.WriteLine(";| from your PPC and save it to the desktop. Open it with notepad and use|")
            sw.WriteLine(";| copy and paste to move the desired settings to this file.             |")
            sw.WriteLine(";| IMPORTANT: Keep A Blank Line At The Bottom Of This File!!!!!!!!!!!!!! |")
            sw.WriteLine(";| Enjoy :)                                                              |")
            sw.WriteLine(";-------------------------------------------------------------------------")
            sw.Write(RGU)
            ' The final WriteLine leaves the blank last line that the banner asks to keep.
            sw.WriteLine()
            Form1.oemstatus.AppendText("RGU written to " + rguname + vbCrLf)
            Form1.oemstatus.ScrollToCaret()
        Catch
            MessageBox.Show("Error writing file " + rguname)
        End Try
        sw.Flush()
        sw.Close()

        ' Written in the working directory in both modes. Line one switches to the drive of the
        ' application folder, the first two characters of its root such as "C:"; the next lines
        ' change into OEM_FOLDER and run buildDSM.exe from the Tools folder one level above it,
        ' passing the project folder name.
        Dim cab As New StreamWriter("OEMizer-BuildDSM.bat", False)
        cab.WriteLine(Left(System.IO.Path.GetPathRoot(My.Application.Info.DirectoryPath), 2))
        cab.WriteLine("cd " + """" + OEM_FOLDER + """")
        cab.WriteLine("..\Tools\buildDSM.exe """ + Form1.projectFolder.Text + """")
        'Tools folder may need to be changved to your location!'

        cab.Flush()
        cab.Close()

    End Sub
    ''' <summary>
    ''' Writes OEMizer.ini from the form. Every Panel directly inside SplitContainer2.Panel2, except
    ''' the one tagged Files, contributes its TrackBars, TextBoxes, ComboBoxes and CheckBoxes under
    ''' a section named by the panel's Tag; navPanel items follow under OEMizer with fixed key
    ''' names, then AlwaysSave, the sound paths and, if any, the speed dial entries. parseIni reads
    ''' the same layout back.
    ''' </summary>
    Public Sub saveSettings()
        Dim i As Integer = 0
        Dim group As String = ""
        Dim groupTemp As String
        ' Room for up to 5001 entries; unused slots stay Nothing and are skipped when writing.
        Dim setItems(5000) As setting
        ' item and item2 are untyped, so Tag, name, value, text and checked are reached through
        ' late binding.
        For Each item In Form1.SplitContainer2.Panel2.Controls
            If item.GetType Is GetType(Panel) Then
                For Each item2 In item.Controls
                    ' group is set from the panel's Tag for each control, so every entry carries
                    ' its panel's section.
                    group = item.tag ' get panel name'
                    If group <> "Files" Then
                        If item2.GetType Is GetType(TrackBar) Then
                            setItems(i) = New setting
                            setItems(i).group = group
                            setItems(i).name = item2.name
                            setItems(i).setTo = item2.value
                            i += 1
                        ElseIf item2.GetType Is GetType(ComboBox) Or item2.GetType Is GetType(TextBox) Then
                            If item2.GetType Is GetType(TextBox) Then
                                If item2.multiline = False Then
                                    setItems(i) = New setting
                                    setItems(i).group = group
                                    setItems(i).name = item2.name
                                    setItems(i).setTo = item2.text
                                    i += 1
                                Else
                                    setItems(i) = New setting
                                    setItems(i).group = group
                                    setItems(i).name = item2.name
                                    ' Multi-line text is stored as StringToHex output so line
                                    ' breaks can't split the value across ini lines; parseIni
                                    ' decodes it.
                                    setItems(i).setTo = StringToHex(item2.text)
                                    i += 1

                                End If
                            End If
                            ' A second test because the branch above admits both ComboBox and
                            ' TextBox; this part stores the ComboBox text.
                            If item2.GetType IsNot GetType(TextBox) Then
                                setItems(i) = New setting
                                setItems(i).group = group
                                setItems(i).name = item2.name
                                setItems(i).setTo = item2.text
                                i += 1
                            End If
                        ElseIf item2.GetType Is GetType(CheckBox) Then
                            setItems(i) = New setting
                            setItems(i).group = group
                            setItems(i).name = item2.name
                            ' A Boolean assigned to a String field becomes "True" or "False".
                            setItems(i).setTo = item2.checked
                            i += 1
                        End If
                    End If
                Next
            End If
        Next
        ' navPanel items are stored by their caption under fixed key names; parseIni maps those
        ' names back to fixed item indices.
        For Each item As ListViewItem In Form1.navPanel.Items
            Select Case item.Text
                Case "OEM Info"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "OEMInfo"
                    setItems(i).setTo = item.Checked
                    i += 1
                Case "Calibration"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "Calibration"
                    setItems(i).setTo = item.Checked
                    i += 1
                Case "Autorun (Customizations)"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "Autorun"
                    setItems(i).setTo = item.Checked
                    i += 1
                Case "Files & Shortcuts"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "Files"
                    setItems(i).setTo = item.Checked
                    i += 1
                Case "Additional Registry Entries"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "RegEntries"
                    setItems(i).setTo = item.Checked
                    i += 1
                Case "Owner Info"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "Owner"
                    setItems(i).setTo = item.Checked
                    i += 1
                Case "Today & Appearance"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "Today"
                    setItems(i).setTo = item.Checked
                    i += 1
                Case "Sounds & Notifications"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "Sounds"
                    setItems(i).setTo = item.Checked
                    i += 1
                Case "Map Buttons"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "Buttons"
                    setItems(i).setTo = item.Checked
                    i += 1
                Case "Messaging"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "Messaging"
                    setItems(i).setTo = item.Checked
                    i += 1
                Case "Bluetooth & Beam"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "BTnBeam"
                    setItems(i).setTo = item.Checked
                    i += 1
                Case "Phone & Data"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "Phone"
                    setItems(i).setTo = item.Checked
                    i += 1
                Case "Internet & PIE"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "Internet"
                    setItems(i).setTo = item.Checked
                    i += 1
                Case "Power"
                    setItems(i) = New setting
                    setItems(i).group = "OEMizer"
                    setItems(i).name = "Power"
                    setItems(i).setTo = item.Checked
                    i += 1
            End Select
        Next
        ' AlwaysSave takes the next free slot; i isn't advanced since nothing follows.
        setItems(i) = New setting
        setItems(i).setTo = Form1.AlwaysSaveSettingsOnExitToolStripMenuItem.Checked
        setItems(i).name = "AlwaysSave"
        setItems(i).group = "OEMizer"

        Dim SW As New StreamWriter("OEMizer.ini", False)

        groupTemp = ""
        ' A section header is written whenever the group differs from the previous entry's, so
        ' entries of one panel stay under one header as they were collected panel by panel.
        For Each item As setting In setItems
            If Not item Is Nothing Then
                If item.group <> groupTemp Then
                    groupTemp = item.group
                    SW.WriteLine(vbCrLf + "[" + item.group + "]")
                End If
                ' Each line reads name = "value"; parseIni splits at the first space and at " = "
                ' and drops every quote character.
                SW.WriteLine(item.name + " = " + """" + item.setTo + """")
            End If
        Next
        ' Sound rows are saved by position, so parseIni can put each path back only onto a list
        ' with the same rows in the same order.
        Dim soundString As String = vbCrLf + "[SoundEvents]" + vbCrLf
        For Each item As ListViewItem In Form1.soundList.Items
            ' Each line carries the row index and the path, e.g. Sound = "2:\Windows\alarm.wav".
            soundString += "Sound = """ + CStr(item.Index) + ":" + item.SubItems(1).Text + """" + vbCrLf

        Next
        SW.WriteLine(soundString)
        If Form1.sdList.Items.Count > 0 Then
            Dim speedString As String = vbCrLf + "[SpeedDial]" + vbCrLf
            For Each item As ListViewItem In Form1.sdList.Items
                ' The SpeedDial section is written only when the list has rows; each Entry holds
                ' SubItems(1) without dashes or parentheses, SubItems(2) and the name, separated
                ' by ':'.
                speedString += "Entry = """ + item.SubItems(1).Text.Replace("-", "").Replace("(", "").Replace(")", "") + ":" + item.SubItems(2).Text + ":" + item.Text + """" + vbCrLf

            Next
            SW.WriteLine(speedString)
        End If
        SW.Close()
    End Sub
    ''' <summary>
    ''' Restores the form from OEMizer.ini, if the file exists, in two passes: every line is first
    ''' parsed into the settings array, then each entry is applied by section. OEMizer entries set
    ''' navPanel checkboxes and the AlwaysSave menu item, SoundEvents and SpeedDial entries fill
    ''' their lists, and any other section is matched against panels whose Tag equals the section
    ''' name and controls whose name equals the key.
    ''' </summary>
    Public Sub parseIni()
        If File.Exists("OEMizer.ini") Then 'Check if ini file exists first
            Dim i As Integer = 0
            Dim sr As StreamReader
            Dim line As String
            Dim panelGroup As String
            Dim group As String = ""
            Dim item As Object

            sr = New StreamReader("OEMizer.ini")
            line = ""
            While Not sr.EndOfStream
                line = sr.ReadLine
                ' A line containing a space is a key line; any other line, including an empty one,
                ' sets the current section after removing brackets, so section names must contain
                ' no space and a blank line resets the section to empty until the next header.
                If line.Contains(" ") Then
                    settings(i) = New setting
                    ' The key is the text before the first space and the value the text after the
                    ' first " = ", with all quotes removed: Power = "True" gives name Power and
                    ' value True.
                    settings(i).name = line.Substring(0, line.IndexOf(" "))
                    settings(i).group = group
                    settings(i).setTo = line.Substring(line.IndexOf(" = ") + 3).Replace("""", "")
                    i += 1
                Else
                    group = line.Replace("[", "").Replace("]", "")
                End If

            End While
            sr.Close()

            For Each line2 As setting In settings
                ' lets check our main navigation boxes First'
                If Not line2 Is Nothing Then
                    If line2.group = "OEMizer" Then
                        Select Case line2.name
                            Case "AlwaysSave"
                                ' Late-bound assignment converts the text True or False to Boolean
                                ' for Checked.
                                Form1.AlwaysSaveSettingsOnExitToolStripMenuItem.Checked = line2.setTo
                            Case "Autorun"
                                ' Keys map to fixed navPanel indices, the same ones the rgu*
                                ' functions test, so the navigation order must match.
                                Form1.navPanel.Items(0).Checked = line2.setTo
                            Case "Power"
                                Form1.navPanel.Items(10).Checked = line2.setTo
                            Case "Today"
                                Form1.navPanel.Items(3).Checked = line2.setTo
                            Case "Phone"
                                Form1.navPanel.Items(7).Checked = line2.setTo
                            Case "Buttons"
                                Form1.navPanel.Items(5).Checked = line2.setTo
                            Case "Calibration"
                                Form1.navPanel.Items(1).Checked = line2.setTo
                            Case "Internet"
                                Form1.navPanel.Items(9).Checked = line2.setTo
                            Case "Messaging"
                                Form1.navPanel.Items(8).Checked = line2.setTo
                            Case "Sounds"
                                Form1.navPanel.Items(4).Checked = line2.setTo
                            Case "BTnBeam"
                                Form1.navPanel.Items(6).Checked = line2.setTo
                            Case "Owner"
                                Form1.navPanel.Items(2).Checked = line2.setTo
                            Case "Files"
                                Form1.navPanel.Items(12).Checked = line2.setTo
                            Case "RegEntries"
                                Form1.navPanel.Items(13).Checked = line2.setTo
                        End Select
                    ElseIf line2.group = "SoundEvents" Then
                        Dim soundIndex As Integer
                        Dim soundName As String
                        Select Case line2.name
                            Case "Sound"
                                ' The row index and path come from the first two ':' pieces; a
                                ' value without ':' is ignored.
                                If line2.setTo.Split(CChar(":")).Length > 1 Then
                                    soundIndex = CInt(line2.setTo.Split(CChar(":"))(0))
                                    soundName = line2.setTo.Split(CChar(":"))(1)
                                    ' The index picks the row in soundList, whose rows must
                                    ' already exist on the form.
                                    Form1.soundList.Items.Item(soundIndex).SubItems(1).Text = soundName
                                End If
                        End Select
                    ElseIf line2.group = "SpeedDial" Then
                        Dim phoneNumber As String
                        Dim phoneKey As String
                        Dim contactName As String
                        Dim currItem As ListViewItem
                        Dim alreadyInList As Boolean

                        Select Case line2.name
                            Case "Entry"
                                ' Field positions survive the round trip: the first goes back to
                                ' SubItems(1), the second to SubItems(2), the third to the row
                                ' text. A row whose SubItems(2) already equals the second field is
                                ' not added again, so reloading doesn't duplicate entries.
                                If line2.setTo.Split(CChar(":")).Length > 1 Then
                                    phoneNumber = line2.setTo.Split(CChar(":"))(0)
                                    phoneKey = line2.setTo.Split(CChar(":"))(1)
                                    contactName = line2.setTo.Split(CChar(":"))(2)
                                    currItem = New ListViewItem
                                    currItem.Text = contactName
                                    currItem.SubItems.Add(phoneNumber)
                                    currItem.SubItems.Add(phoneKey)
                                    alreadyInList = False
                                    For Each tdy As ListViewItem In Form1.sdList.Items
                                        If tdy.SubItems(2).Text = phoneKey Then
                                            alreadyInList = True
                                            Exit For
                                        End If
                                    Next
                                    If Not alreadyInList Then Form1.sdList.Items.Add(currItem)
                                End If
                        End Select
                    Else

                        ' Every setting scans all panels; a key present under two panels is
                        ' applied only where the Tag matches its section.
                        For Each item In Form1.SplitContainer2.Panel2.Controls
                            If item.GetType Is GetType(Panel) Then
                                For Each item2 In item.Controls
                                    panelGroup = item.tag
                                    ' A control matches only when its name equals the key and its
                                    ' panel's Tag equals the section.
                                    If item2.name = line2.name And line2.group = panelGroup Then
                                        If item2.GetType Is GetType(TrackBar) Then
                                            ' Late binding converts the stored text to the
                                            ' TrackBar's Integer Value, and below to Boolean for
                                            ' Checked.
                                            item2.value = line2.setTo
                                            i += 1
                                        ElseIf item2.GetType Is GetType(ComboBox) Or item2.GetType Is GetType(TextBox) Then
                                            If item2.GetType Is GetType(TextBox) Then
                                                If item2.multiline = True Then
                                                    ' Splitting on "," yields two-digit pieces, each
                                                    ' decoded on its own, less the "00" byte that
                                                    ' StringToHex puts after each character. The
                                                    ' result is appended to whatever the box already
                                                    ' holds.
                                                    Dim pieces() As String = Split(line2.setTo, ",")
                                                    Dim piece As String
                                                    For Each piece In pieces
                                                        If piece <> "00" Then item2.Text = item2.Text & HexToString(piece)
                                                    Next
                                                Else
                                                    ' Single-line boxes and combo boxes take the value
                                                    ' as stored.
                                                    item2.text = line2.setTo
                                                End If
                                            Else
                                                item2.text = line2.setTo
                                            End If
                                            i += 1
                                        ElseIf item2.GetType Is GetType(CheckBox) Then
                                            item2.checked = line2.setTo
                                            i += 1
                                        End If

                                    End If
                                Next
                            End If

                        Next
                    End If
                End If
            Next
        End If
    End Sub
End Module
