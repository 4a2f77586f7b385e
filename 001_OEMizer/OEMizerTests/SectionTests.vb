''' <summary>Each section writes its entries once its navPanel item is checked.</summary>
Public Class SectionTests
    Inherits OEMizerTest

    <Fact>
    Public Sub AutorunWritesItsKeysAndConfigTxt()
        ' Each test fills only its own panel and checks one navPanel item through Build or
        ' Preview; controls it does not set keep values from earlier tests.
        form.setAutoRunCfg.Text = "\Windows\config.txt"
        form.setAutoRunExe.Text = "\Windows\autorun.exe"
        form.ConfigTxt.Text = "LOC: \Windows"
        Dim rgu As String = Build(0)
        ' Device paths are written as registry strings with every backslash doubled, under
        ' HKLM\COMM with AutoRunCFG before AutoRun.
        Assert.Contains("[HKEY_LOCAL_MACHINE\COMM]" + vbCrLf + "  ""AutoRunCFG""=""\\Windows\\config.txt""" + vbCrLf + "  ""AutoRun""=""\\Windows\\autorun.exe""", rgu)
        ' The text of ConfigTxt is copied into Config.txt in the package folder.
        Assert.StartsWith("LOC: \Windows", File.ReadAllText("PersonalOEM/Config.txt"))
    End Sub

    <Fact>
    Public Sub CalibrationWithoutTimeZoneLeavesClockAndNitzOut()
        form.setSkipWelcome.Checked = True
        form.setPreCalStylus.Checked = True
        form.setSkipAutorun.Checked = False
        form.syncTime.Checked = True
        form.setTZone.Text = "Do Not Set"
        Dim rgu As String = Preview(1)
        ' Skipping the welcome writes Disable as all ones and precalibrating writes a fixed
        ' five-point string; an unchecked setSkipAutorun writes no AutoRunFlag, and with the zone
        ' left at Do Not Set neither offset nor NITZ keys appear even though syncTime is checked.
        Assert.Contains("""Disable""=dword:FFFFFFFF", rgu)
        Assert.Contains("""CalibrationData""=""1978,2016 3428,3108 3405,931 543,982 545,3119""", rgu)
        Assert.DoesNotContain("AutoRunFlag", rgu)
        Assert.DoesNotContain("GMT_OFFSET", rgu)
        Assert.DoesNotContain("NITZEnable", rgu)
    End Sub

    <Fact>
    Public Sub OwnerInfoWritesAPaddedBlobAndDefaultDeviceName()
        form.ownerName.Text = "Jo"
        form.ownercompany.Text = "Co"
        form.OwnerAddress.Text = ""
        form.ownerPhone.Text = "555"
        form.OwnerEmail.Text = "a@b"
        form.ownerDeviceID.Text = ""
        Dim rgu As String = Preview(2)
        ' 12 is the length of the text "Owner"=hex: so start lands on the first byte.
        Dim start As Integer = rgu.IndexOf("""Owner""=hex:") + 12
        ' Hex values wrap with a trailing backslash and CRLF; removing those and the spaces leaves
        ' one comma-separated list of bytes up to the E-mail value.
        Dim blob() As String = rgu.Substring(start, rgu.IndexOf(vbCrLf + "  ""E-mail""", start) - start).Replace("\" + vbCrLf, "").Replace(" ", "").Split(","c)
        ' Fields of 72, 72, 372, 50 and 73 bytes, each starting at a fixed offset.
        Assert.Equal(639, blob.Length)
        ' Text is UTF-16 little-endian and zero-padded: "Jo" gives 4A,00,6F,00 then zeros, and the
        ' company starts at byte 72.
        Assert.Equal({"4A", "00", "6F", "00", "00"}, blob.Take(5))
        Assert.Equal({"43", "00", "6F", "00", "00"}, blob.Skip(72).Take(5))
        ' The address is empty, so bytes 144 to 515 are all padding; the phone starts at 144 + 372
        ' = 516, the e-mail at 516 + 50 = 566, and 566 + 73 = 639 bytes in all.
        Assert.Equal({"35", "00", "35"}, blob.Skip(516).Take(3))
        Assert.Equal({"61", "00", "40"}, blob.Skip(566).Take(3))
        ' The same fields are also written as plain strings after the blob.
        Assert.Contains("""E-mail""=""a@b""" + vbCrLf + "  ""Telephone""=""555""" + vbCrLf + "  ""Name""=""Jo""", rgu)
        ' With ownerDeviceID empty, a default device name is written under HKLM\Ident.
        Assert.Contains("[HKEY_LOCAL_MACHINE\Ident]" + vbCrLf + "  ""Name""=""Apache""", rgu)
    End Sub

    <Fact>
    Public Sub TodayWritesIconsColorItemsAndClock()
        form.setTdySingleDate.Checked = True
        form.setHideComm.Checked = True
        ' The tap dots colour is stored as hex R, G, B then 00, so (255, 0, 16) gives FF,00,10,00.
        form.setTapDots.BackColor = Drawing.Color.FromArgb(255, 0, 16)
        form.setTodayTheme.Text = "\Windows\my.tsk"
        form.setTBClock.Text = "Hide"
        ' Checking Today row 1 enables Inbox with order 1, while the unchecked Tasks row is
        ' written disabled with order 6.
        form.tdyItems.Items(1).Checked = True
        Dim rgu As String = Preview(3)
        Assert.Contains("""AutoSingleLineDatePlugin""=dword:00000001", rgu)
        ' setHideComm writes Keep 0 for the wireless manager and Keep 1 for power.
        Assert.Contains("[HKEY_LOCAL_MACHINE\Services\WirelessMgr]" + vbCrLf + "  ""Keep""=dword:00000000", rgu)
        Assert.Contains("[HKEY_LOCAL_MACHINE\Services\Power]" + vbCrLf + "  ""Keep""=dword:00000001", rgu)
        Assert.Contains("""40""=hex:FF,00,10,00", rgu)
        Assert.Contains("""Skin""=""\\Windows\\my.tsk""", rgu)
        Assert.Contains("Today\Items\""Inbox""]" + vbCrLf + "  ""Enabled""=dword:00000001" + vbCrLf + "  ""Order""=dword:00000001", rgu)
        Assert.Contains("Today\Items\""Tasks""]" + vbCrLf + "  ""Enabled""=dword:00000000" + vbCrLf + "  ""Order""=dword:00000006", rgu)
        ' Hide turns the title-bar clock off and sets LimitedClock.
        Assert.Contains("""ShowTitleBarClock""=dword:00000000", rgu)
        Assert.Contains("""LimitedClock""=dword:00000001", rgu)
    End Sub

    <Fact>
    Public Sub SoundsWriteMuteFlagsAndChosenFiles()
        form.setSoundEvents.Checked = True
        form.setSoundPrograms.Checked = True
        form.setSoundAlarms.Checked = False
        form.setSoundTaps.Text = "Off"
        form.setSoundHardbuttons.Text = "Loud"
        form.setIndividualSounds.Checked = True
        form.soundList.Items(0).SubItems(1).Text = "\Windows\ring.wma"
        form.soundList.Items(1).SubItems(1).Text = "\Windows\data.wav"
        Dim rgu As String = Preview(4)
        ' The mute flags, the tap level and the hardware-button level land in one key in this
        ' order; the choices Off and Loud give the Screen and Key values shown.
        Assert.Contains("""Mute""=dword:00000006" + vbCrLf + "  ""Screen""=dword:00010000" + vbCrLf + "  ""Key""=dword:00010002", rgu)
        ' With setIndividualSounds checked, soundList row 0 sets the ring tone and row 1 a
        ' notification's Wave, each path with doubled backslashes.
        Assert.Contains("[HKEY_CURRENT_USER\ControlPanel\Sounds\RingTone0]" + vbCrLf + "  ""Sound""=""\\Windows\\ring.wma""", rgu)
        Assert.Contains("Notifications\{8ddf46e7-56ed-4750-9e58-afc6ce486d03}]" + vbCrLf + "  ""Wave""=""\\Windows\\data.wav""", rgu)
    End Sub

    <Fact>
    Public Sub MapButtonsWritesCheckedButtonsAndSoftKeys()
        form.buttonList.Items(1).Checked = True
        form.buttonList.Items(1).SubItems(1).Text = "\Windows\camera.exe"
        form.lkey.Checked = True
        form.setSKLeftName.Text = "Phone"
        form.setSKLeftFunction.Text = "\Windows\cprog.exe"
        form.rkey.Checked = False
        Dim rgu As String = Preview(5)
        ' Only checked buttonList rows are written: row 1 maps to key 40C2, and the unchecked row
        ' for 40C1 is left out.
        Assert.Contains("[HKEY_LOCAL_MACHINE\Software\Microsoft\Shell\Keys\40C2]" + vbCrLf + "  @=""\\Windows\\camera.exe""", rgu)
        Assert.DoesNotContain("40C1", rgu)
        ' lkey writes Today\Keys\112 with the label as default value and the program as Open; with
        ' rkey unchecked, 113 is left out.
        Assert.Contains("Today\Keys\112]" + vbCrLf + "  @=""Phone""" + vbCrLf + "  ""Open""=""\\Windows\\cprog.exe""", rgu)
        Assert.DoesNotContain("Today\Keys\113", rgu)
    End Sub

    <Fact>
    Public Sub BluetoothWritesBitpoolScanModeAndBeams()
        form.setBTbitPool.Text = "53"
        form.setBTJointStereo.Checked = False
        form.setBTHardReset.Checked = True
        form.setBTVisible.Checked = False
        form.setAcceptBeams.Checked = True
        Dim rgu As String = Preview(6)
        ' The bitpool text is parsed and written as hex, so 53 becomes 00000035.
        Assert.Contains("""Bitpool""=dword:00000035" + vbCrLf + "  ""UseJointStereo""=dword:00000000", rgu)
        ' Hard reset checked with visibility off gives ScanMode 5, and accepting beams writes
        ' IsEnabled 1.
        Assert.Contains("""ScanMode""=dword:00000005", rgu)
        Assert.Contains("""IsEnabled""=dword:00000001", rgu)
    End Sub

    <Fact>
    Public Sub PhoneWritesAutoAnswerBubbleAndTimer()
        form.setAutoAnswer.Checked = True
        form.setAutoAnswerRings.Text = "3"
        form.setDisableConnectionBubble.Checked = True
        form.setDataTimer.Checked = True
        form.speedDial.Checked = False
        form.setDisableData.Checked = False
        Dim rgu As String = Preview(7)
        ' The ring-count text "3" becomes AutoPick_RingTimes 3.
        Assert.Contains("""AutoPick""=dword:00000001" + vbCrLf + "  ""AutoPick_RingTimes""=dword:00000003", rgu)
        Assert.Contains("{8ddf46e7-56ed-4750-9e58-afc6ce486d03}]" + vbCrLf + "  ""Options""=dword:00000000", rgu)
        ' setDataTimer writes Flags2 as dword:16; speedDial and setDisableData stay off, so this
        ' section needs no provisioning file.
        Assert.Contains("""Flags2""=dword:16", rgu)
    End Sub

    <Fact>
    Public Sub MessagingWritesEachOptionAndInvertsTrash()
        form.setSMSUseCallback.Checked = True
        form.setSMSDeliveryNotify.Checked = False
        form.setSMSTrash.Checked = True
        Dim rgu As String = Preview(8)
        Assert.Contains("""SMSUseCallback""=dword:00000001" + vbCrLf + "  ""SMSDeliveryNotify""=dword:00000000", rgu)
        ' Trash is inverted: a checked setSMSTrash writes TrashEmpty 0, while the other messaging
        ' options map straight to 1 or 0.
        Assert.Contains("""TrashEmpty""=dword:00000000", rgu)
    End Sub

    <Fact>
    Public Sub InternetWritesLimitsHomePageHistoryAndFolders()
        form.setIEWarnSecure.Checked = True
        form.setPIEConnections.Text = "4"
        form.setPIERequests.Text = "2"
        form.setPiePage.Text = "http://example.org/"
        form.setHistoryDays.Text = "7 days"
        form.pieWarning.Checked = True
        form.pieCache.Text = "\Storage Card\Cache"
        Dim rgu As String = Preview(9)
        Assert.Contains("""WarnOnZoneCrossing""=dword:00000001", rgu)
        ' Connection and thread limits are taken from the text boxes as numbers and written as
        ' hex.
        Assert.Contains("""MaxConnectionsPerServer""=dword:00000004" + vbCrLf + "  ""MaxRequestThreads""=dword:00000002", rgu)
        Assert.Contains("""home_0409""=""http://example.org/""", rgu)
        ' The history choice keeps only its number of days, so "7 days" gives 7.
        Assert.Contains("""DaysToKeep""=dword:00000007", rgu)
        Assert.Contains("""Cache""=""\\Storage Card\\Cache""", rgu)
    End Sub

    <Fact>
    Public Sub PowerWritesTimeoutsInSecondsAndBrightness()
        form.setACScreenOut.Text = "5 mins"
        form.setBatteryScreenOut.Text = "30 secs"
        form.setACPowerOut.Text = "Do Not Turn Off"
        form.setBatteryPowerOut.Text = "1 min"
        form.setACBright.Value = 7
        form.setBatteryBright.Value = 3
        Dim rgu As String = Preview(10)
        ' Timeouts are converted to seconds and written as hex: "5 mins" gives 300 = 0x12C with
        ' ACTimeoutChecked 1, and "30 secs" gives 0x1E.
        Assert.Contains("""ACTimeout""=dword:0000012C" + vbCrLf + "  ""ACTimeoutChecked""=dword:00000001", rgu)
        Assert.Contains("""BatteryTimeout""=dword:0000001E", rgu)
        ' Trackbar values are written unchanged, 7 and 3.
        Assert.Contains("""ACBrightness""=dword:00000007" + vbCrLf + "  ""Brightness""=dword:00000003", rgu)
        ' Do Not Turn Off writes 0, while "1 min" gives 60 = 0x3C.
        Assert.Contains("""ExtPoweroff""=dword:00000000" + vbCrLf + "  ""BattPoweroff""=dword:0000003C", rgu)
    End Sub

    <Fact>
    Public Sub FilesAreCopiedShortcutsCreatedAndListed()
        ' Tag holds the full local path of a file row and the device target of a shortcut row; the
        ' third column is the device folder.
        File.WriteAllText("source.exe", "program")
        form.filesList.Items.Clear()
        Dim program As ListViewItem = form.filesList.Items.Add("app.exe")
        program.SubItems.AddRange({"File", "\Windows\Start Menu"})
        program.Tag = Path.GetFullPath("source.exe")
        Dim shortcut As ListViewItem = form.filesList.Items.Add("App")
        shortcut.SubItems.AddRange({"Shortcut", "\Windows\Start Menu\Programs"})
        shortcut.Tag = "\Windows\app.exe"
        Build(12)
        Dim init As String = File.ReadAllText("PersonalOEM/initflashfiles.txt")
        ' Each row becomes one initflashfiles line that places an item in its folder from a copy
        ' in \Windows; a shortcut becomes name.lnk.
        Assert.Contains("Directory(""\Windows\Start Menu""):-File(""app.exe"",""\Windows\app.exe"")", init)
        Assert.Contains("Directory(""\Windows\Start Menu\Programs""):-File(""App.lnk"",""\Windows\App.lnk"")", init)
        ' The file row's source is copied into the package under the row's name.
        Assert.Equal("program", File.ReadAllText("PersonalOEM/app.exe"))
        ' The .lnk text holds the quoted target after the 23# prefix.
        Assert.StartsWith("23#""\Windows\app.exe""", File.ReadAllText("PersonalOEM/App.lnk"))
        ' A second build copies the changed source again, so an existing package copy is
        ' overwritten.
        File.WriteAllText("source.exe", "program 2")
        compileRGU(False)
        Assert.Equal("program 2", File.ReadAllText("PersonalOEM/app.exe"))
        ' Form1 is shared across tests, so these rows are cleared to keep later builds from
        ' copying them.
        form.filesList.Items.Clear()
    End Sub

    <Fact>
    Public Sub AdditionalEntriesComeLastWithTheirHeaderCommentedOut()
        form.regBox.Text = "REGEDIT4" + vbCrLf + "[HKEY_LOCAL_MACHINE\Test]" + vbCrLf + """A""=dword:00000001"
        ' Item 13 appends the regBox text last, under a marker line.
        Dim rgu As String = Preview(13)
        Assert.Contains(";<<<<<----- Your Additional Entries ----->>>>>" + vbCrLf + ";REGEDIT4" + vbCrLf + "[HKEY_LOCAL_MACHINE\Test]", rgu)
        ' Splitting on REGEDIT4 gives one more part than there are matches, so 1 here means
        ' exactly two: the file's own header and the user's, written commented out as ;REGEDIT4.
        Assert.Equal(1, rgu.Split({"REGEDIT4"}, StringSplitOptions.None).Length - 2)
    End Sub
End Class
