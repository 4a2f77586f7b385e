''' <summary>Builds that read the time-zone and provisioning templates through readResource.</summary>
Public Class TemplateTests
    Inherits OEMizerTest

    ''' <summary>
    ''' Each row gives a zone, its bias in minutes as hex, an AppInfo index byte and the first eight
    ''' TimeZoneInformation bytes: GMT-08:00 is 480 = 0x1E0 minutes, stored little-endian as
    ''' E0,01,00,00 and followed by "Pa" in UTF-16.
    ''' </summary>
    <Theory>
    <InlineData("(GMT-08:00) Pacific Standard Time", "000001E0", "04", "E0,01,00,00,50,00,61,00")>
    <InlineData("(GMT-05:00) Eastern Standard Time", "0000012C", "23", "2C,01,00,00,45,00,61,00")>
    <InlineData("(GMT-06:00) Central Standard Time", "00000168", "14", "68,01,00,00,43,00,65,00")>
    Public Sub ChosenTimeZoneWritesOffsetZoneInformationAndNitz(ByVal zone As String, ByVal offset As String, ByVal index As String, ByVal information As String)
        form.setSkipWelcome.Checked = False
        form.setPreCalStylus.Checked = False
        form.syncTime.Checked = True
        form.setTZone.Text = zone
        ' With welcome and calibration off, only the time-zone part of section 1 is exercised, and
        ' its data comes from the template read through readResource.
        Dim rgu As String = Preview(1)
        ' GMT_OFFSET is followed directly by AppInfo, whose ninth byte is the index from the row.
        Assert.Contains("""GMT_OFFSET""=dword:" + offset + vbCrLf + "  ""AppInfo""=hex:01,00,00,00,80,01,00,00," + index + ",", rgu)
        ' Bias in minutes, the same as GMT_OFFSET, then the zone's name in UTF-16.
        Assert.Contains("""HomeDST""=dword:00000001" + vbCrLf + "[HKEY_LOCAL_MACHINE\Time]" + vbCrLf + "  ""TimeZoneInformation""=hex:" + information, rgu)
        ' A set zone together with syncTime enables both NITZ and system time sync.
        Assert.Contains("""NITZEnable""=dword:00000001", rgu)
        Assert.Contains("""SyncSystemTime""=dword:00000001", rgu)
    End Sub

    <Fact>
    Public Sub ProvisioningFileHoldsOneFilledBlockPerAccountAndTheUsersText()
        form.popList.Items.Clear()
        For Each account As String In {"Home", "Work"}
            ' Both accounts use the same values apart from the name; these rows give LINGER 0 and
            ' SMTPALTENABLED 1, and each account becomes one EMAIL2 block.
            form.popList.Items.Add(New ListViewItem(New String() {account, "me", "POP3", "pop.example.org", "smtp.example.org", "", "Me", "secret", "me@example.org", "", "Never", "1", "True", "alt", "altpass", "", "5", "100"}))
        Next
        form.exchangeList.Items.Clear()
        form.exchangeList.Items.Add(New ListViewItem(New String() {"me", "mail.example.org", "CORP", "secret", "True", "True", "False", "True", "0", "5120", "1024", "0"}))
        form.sdList.Items.Clear()
        ' The Tel value drops the parentheses and the dash, so "(555) 123-4567" becomes "555
        ' 1234567".
        form.sdList.Items.Add(New ListViewItem(New String() {"Home", "2", "(555) 123-4567"}))
        form.sdList.Items.Add(New ListViewItem(New String() {"Office", "3", "555-7654"}))
        form.speedDial.Checked = True
        form.setDisableData.Checked = True
        ' Disabling data writes a nocharacteristic for the chosen provider with a suffix added to
        ' its name.
        form.setDataProvider.Text = "Sprint"
        form.provBox.Text = "<wap-provisioningdoc><characteristic type=""Mine""/></wap-provisioningdoc>"
        form.navPanel.Items(14).Checked = True
        form.navPanel.Items(15).Checked = True
        form.navPanel.Items(16).Checked = True
        ' Build(7) together with items 14 to 16 writes phone, e-mail, Exchange and the user's
        ' provBox text into one file.
        Build(7)
        Dim xml As String = File.ReadAllText("PersonalOEM/mxip_myProv_100.provxml")
        Assert.Equal(2, Regex.Matches(xml, "type=""EMAIL2""").Count)
        Assert.Contains("<parm name=""LINGER"" value=""0""/>", xml)
        Assert.Contains("<parm name=""SMTPALTENABLED"" value=""1""/>", xml)
        Assert.Equal(1, Regex.Matches(xml, "type=""Sync""").Count)
        Assert.Contains("<parm name=""Server"" value=""mail.example.org""/>", xml)
        Assert.Matches("type=""Calendar"">\s*<parm name=""Enabled"" value=""0""/>", xml)
        Assert.Matches("type=""Home"">\s*<parm name=""Key"" value=""2""/>\s*<parm name=""Tel"" value=""555 1234567""/>", xml)
        Assert.Contains("type=""Office""", xml)
        Assert.Contains("<nocharacteristic type=""Sprint Vision""/>", xml)
        Assert.Contains("<characteristic type=""Mine""/>", xml)
        ' No %name% template placeholder may be left unfilled, and the user's own
        ' wap-provisioningdoc wrapper is merged, so the file has one root that closes last.
        Assert.DoesNotMatch("%\w+%", xml)
        Assert.Equal(1, Regex.Matches(xml, "<wap-provisioningdoc>").Count)
        Assert.EndsWith("</wap-provisioningdoc>", xml.TrimEnd())
    End Sub

    ''' <summary>
    ''' Items 14, 15 and 16 always write the file, even with empty lists; item 7 writes it only when
    ''' speedDial or setDisableData is checked.
    ''' </summary>
    <Theory>
    <InlineData(14, False, False, True)>
    <InlineData(15, False, False, True)>
    <InlineData(16, False, False, True)>
    <InlineData(7, True, False, True)>
    <InlineData(7, False, True, True)>
    <InlineData(7, False, False, False)>
    Public Sub ProvisioningFileIsWrittenOnlyWhenASectionAsksForIt(ByVal section As Integer, ByVal speedDial As Boolean, ByVal disableData As Boolean, ByVal written As Boolean)
        form.popList.Items.Clear()
        form.exchangeList.Items.Clear()
        form.sdList.Items.Clear()
        form.speedDial.Checked = speedDial
        form.setDisableData.Checked = disableData
        ' The lists are emptied, so only the section and the two boxes decide whether the file
        ' appears.
        Build(section)
        Assert.Equal(written, File.Exists("PersonalOEM/mxip_myProv_100.provxml"))
    End Sub
End Class
