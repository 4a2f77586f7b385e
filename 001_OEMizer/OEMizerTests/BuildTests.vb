''' <summary>
''' Checks the output of compileRGU as a whole rather than any one section. A full build fills the
''' PersonalOEM folder with the registry file, option.xml, a .dsm and a batch file. A preview writes
''' only PersonalOEM-RGU.txt unless a provisioning section forces the folder. Through OEMizerTest,
''' each test starts in a fresh working folder with every navPanel item unchecked, but other
''' controls of the shared Form1 keep whatever earlier tests left in them.
''' </summary>
Public Class BuildTests
    Inherits OEMizerTest

    <Fact>
    Public Sub FullBuildWritesThePackageFolder()
        form.projectName.Text = "My OEM"
        form.projectAuthor.Text = "Me"
        form.projectVersion.Text = "1.2"
        compileRGU(False)
        Dim rgu As Byte() = File.ReadAllBytes("PersonalOEM/" + OEM_Guid + ".rgu")
        ' FF FE is the UTF-16 little-endian byte order mark, so the rest is decoded as Unicode
        ' from byte 2 on.
        Assert.Equal(New Byte() {&HFF, &HFE}, rgu.Take(2).ToArray())
        Assert.StartsWith("REGEDIT4", Text.Encoding.Unicode.GetString(rgu, 2, rgu.Length - 2))
        Dim optionXml As String = File.ReadAllText("PersonalOEM/option.xml")
        Assert.Contains("<Item name=""My OEM""", optionXml)
        Assert.Contains("<Guid type=""p"">" + OEM_Guid + "</Guid>", optionXml)
        Assert.Contains("<OEMAuthor>Me</OEMAuthor>", optionXml)
        Assert.Contains("<OEMVersion>1.2</OEMVersion>", optionXml)
        ' No navPanel item is checked, yet option.xml still carries the project fields; no date
        ' element is written at all.
        Assert.DoesNotContain("<OEMDate>", optionXml)
        ' The .dsm is written empty; the batch file builds it by passing the package folder name
        ' to the tool.
        Assert.Equal(0, New FileInfo("PersonalOEM/" + OEM_Guid + ".dsm").Length)
        Assert.Contains("..\Tools\buildDSM.exe ""PersonalOEM""", File.ReadAllText("OEMizer-BuildDSM.bat"))
    End Sub

    <Fact>
    Public Sub PreviewWritesTextOnlyAndNoUncheckedSection()
        form.setSkipWelcome.Checked = True
        compileRGU(True)
        ' setSkipWelcome is set but its section stays unchecked, so nothing of it may appear; the
        ' marker is the additional-entries header that appears only when item 13 is checked.
        Assert.DoesNotContain(";<<<<<-----", File.ReadAllText("PersonalOEM-RGU.txt"))
        Assert.False(Directory.Exists("PersonalOEM"))
    End Sub

    <Fact>
    Public Sub FirstPreviewWithAProvisioningSectionMakesTheProjectFolder()
        form.popList.Items.Clear()
        form.popList.Items.Add(New ListViewItem(New String() {"Home", "me", "POP3", "pop.example.org", "smtp.example.org", "", "Me", "secret", "me@example.org", "", "Never", "1", "False", "", "", "", "5", "100"}))
        ' Item 14 is the e-mail panel in navPanel order, and even a preview writes its
        ' provisioning file, which creates PersonalOEM.
        Preview(14)
        Assert.Contains("pop.example.org", File.ReadAllText("PersonalOEM/mxip_myProv_100.provxml"))
    End Sub

    <Theory>
    <InlineData(True)>
    <InlineData(False)>
    Public Sub GuidBoxDecidesTheGuidOfTheNextBuild(ByVal ffff As Boolean)
        ' CheckedChanged fires only on a change, so the GUID is regenerated only when this flips
        ' the box; either way every file of the next build must share one GUID.
        form.useFFF.Checked = ffff
        compileRGU(False)
        ' Single throws unless exactly one .rgu exists, which holds because each test starts in an
        ' empty folder.
        Dim guid As String = Path.GetFileNameWithoutExtension(Directory.GetFiles("PersonalOEM", "*.rgu").Single())
        Assert.Equal(ffff, guid.StartsWith("ffffffff-"))
        Assert.True(File.Exists("PersonalOEM/" + guid + ".dsm"))
        Assert.Contains("<Guid type=""p"">" + guid + "</Guid>", File.ReadAllText("PersonalOEM/option.xml"))
    End Sub

    <Fact>
    Public Sub SavedSettingsLoadBack()
        form.ownerName.Text = "Jo Smith"
        form.ConfigTxt.Text = "line one" + vbCrLf + "line two"
        form.setBTJointStereo.Checked = True
        form.setACBright.Value = 7
        form.setTZone.Text = "(GMT-05:00) Eastern Standard Time"
        form.navPanel.Items(9).Checked = True
        form.soundList.Items(0).SubItems(1).Text = "\Windows\ring.wma"
        form.sdList.Items.Clear()
        form.sdList.Items.Add(New ListViewItem(New String() {"Home", "2", "555-1234"}))
        saveSettings()
        form.ownerName.Text = ""
        form.ConfigTxt.Text = ""
        form.setBTJointStereo.Checked = False
        form.setACBright.Value = 0
        form.setTZone.Text = "Do Not Set"
        form.navPanel.Items(9).Checked = False
        form.soundList.Items(0).SubItems(1).Text = ""
        form.sdList.Items.Clear()
        ' parseIni reads back what saveSettings wrote, restoring multi-line text, check boxes, the
        ' trackbar, combo text, navPanel checks, list sub-items and whole rows.
        parseIni()
        Assert.Equal("Jo Smith", form.ownerName.Text)
        Assert.Equal("line one" + vbCrLf + "line two", form.ConfigTxt.Text)
        Assert.True(form.setBTJointStereo.Checked)
        Assert.Equal(7, form.setACBright.Value)
        Assert.Equal("(GMT-05:00) Eastern Standard Time", form.setTZone.Text)
        Assert.True(form.navPanel.Items(9).Checked)
        Assert.Equal("\Windows\ring.wma", form.soundList.Items(0).SubItems(1).Text)
        ' Every sub-item of the restored row is compared in order, so the row must come back with
        ' all three columns intact.
        Assert.Equal({"Home", "2", "555-1234"}, From s As ListViewItem.ListViewSubItem In form.sdList.Items(0).SubItems Select s.Text)
    End Sub
End Class
