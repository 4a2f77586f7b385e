<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Date")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Inbox")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Messaging")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Owner Info")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Wireless")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Calendar")
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Tasks")
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Device Lock")
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Ring Tone", ""}, -1)
        ListViewItem9.Tag = "RingTone"
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Data Connection", ""}, -1)
        ListViewItem10.Tag = "8ddf46e7-56ed-4750-9e58-afc6ce486d03"
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Button 1", ""}, -1)
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Button 2", ""}, -1)
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Button 3", ""}, -1)
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Button 4", ""}, -1)
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Button 5", ""}, -1)
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Button 6", ""}, -1)
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Autorun (Customizations)")
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Calibration")
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Owner Info")
        Dim ListViewItem20 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Today & Appearance")
        Dim ListViewItem21 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Sounds & Notifications")
        Dim ListViewItem22 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Map Buttons")
        Dim ListViewItem23 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Bluetooth & Beam")
        Dim ListViewItem24 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Phone & Data")
        Dim ListViewItem25 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Messaging")
        Dim ListViewItem26 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Internet & PIE")
        Dim ListViewItem27 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Power")
        Dim ListViewItem28 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("OEM Info")
        Dim ListViewItem29 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Files & Shortcuts")
        Dim ListViewItem30 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Additional Registry Entries")
        Dim ListViewItem31 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("E-mail Accounts")
        Dim ListViewItem32 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Exchange Server")
        Dim ListViewItem33 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("Provisioning XML")
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveSettingsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlwaysSaveSettingsOnExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.navPanel = New System.Windows.Forms.ListView()
        Me.ColumnHeader0 = New System.Windows.Forms.ColumnHeader()
        Me.createOEM = New System.Windows.Forms.Button()
        Me.createPreview = New System.Windows.Forms.Button()
        Me.autorunPanel = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.setAutoRunCfg = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.setAutoRunExe = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ConfigTxt = New System.Windows.Forms.TextBox()
        Me.calibrationPanel = New System.Windows.Forms.Panel()
        Me.setSkipWelcome = New System.Windows.Forms.CheckBox()
        Me.setPreCalStylus = New System.Windows.Forms.CheckBox()
        Me.setSkipAutorun = New System.Windows.Forms.CheckBox()
        Me.syncTime = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.setTZone = New System.Windows.Forms.ComboBox()
        Me.ownerPanel = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ownerName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ownercompany = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.OwnerAddress = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ownerPhone = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.OwnerEmail = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ownerDeviceID = New System.Windows.Forms.TextBox()
        Me.todayPanel = New System.Windows.Forms.Panel()
        Me.setTdySingleDate = New System.Windows.Forms.CheckBox()
        Me.setHideComm = New System.Windows.Forms.CheckBox()
        Me.setHidePower = New System.Windows.Forms.CheckBox()
        Me.setHideRotate = New System.Windows.Forms.CheckBox()
        Me.setStartGPS = New System.Windows.Forms.CheckBox()
        Me.setTapDots = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.setTodayTheme = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.setTBClock = New System.Windows.Forms.ComboBox()
        Me.tdyItems = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.addTdyItem = New System.Windows.Forms.Button()
        Me.removeTdyItem = New System.Windows.Forms.Button()
        Me.soundsPanel = New System.Windows.Forms.Panel()
        Me.setSoundEvents = New System.Windows.Forms.CheckBox()
        Me.setSoundPrograms = New System.Windows.Forms.CheckBox()
        Me.setSoundAlarms = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.setSoundTaps = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.setSoundHardbuttons = New System.Windows.Forms.ComboBox()
        Me.setIndividualSounds = New System.Windows.Forms.CheckBox()
        Me.soundList = New System.Windows.Forms.ListView()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.setSound = New System.Windows.Forms.Button()
        Me.buttonsPanel = New System.Windows.Forms.Panel()
        Me.buttonList = New System.Windows.Forms.ListView()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.setButtonProgram = New System.Windows.Forms.Button()
        Me.lkey = New System.Windows.Forms.CheckBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.setSKLeftName = New System.Windows.Forms.TextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.setSKLeftFunction = New System.Windows.Forms.TextBox()
        Me.rkey = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.setSKRightName = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.setSKRightFunction = New System.Windows.Forms.TextBox()
        Me.btPanel = New System.Windows.Forms.Panel()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.setBTbitPool = New System.Windows.Forms.TextBox()
        Me.setBTJointStereo = New System.Windows.Forms.CheckBox()
        Me.setBTHardReset = New System.Windows.Forms.CheckBox()
        Me.setBTVisible = New System.Windows.Forms.CheckBox()
        Me.setAcceptBeams = New System.Windows.Forms.CheckBox()
        Me.phonePanel = New System.Windows.Forms.Panel()
        Me.setAutoAnswer = New System.Windows.Forms.CheckBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.setAutoAnswerRings = New System.Windows.Forms.ComboBox()
        Me.setDisableConnectionBubble = New System.Windows.Forms.CheckBox()
        Me.setDataTimer = New System.Windows.Forms.CheckBox()
        Me.setDisableData = New System.Windows.Forms.CheckBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.setDataProvider = New System.Windows.Forms.ComboBox()
        Me.speedDial = New System.Windows.Forms.CheckBox()
        Me.sdList = New System.Windows.Forms.ListView()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader7 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.addSpeedDial = New System.Windows.Forms.Button()
        Me.removeSpeedDial = New System.Windows.Forms.Button()
        Me.messagingPanel = New System.Windows.Forms.Panel()
        Me.setSMSUseCallback = New System.Windows.Forms.CheckBox()
        Me.setSMSDeliveryNotify = New System.Windows.Forms.CheckBox()
        Me.setSMSIncludeOriginal = New System.Windows.Forms.CheckBox()
        Me.setSMSShowDateTime = New System.Windows.Forms.CheckBox()
        Me.setSMSSaveSent = New System.Windows.Forms.CheckBox()
        Me.setSMSIndentBody = New System.Windows.Forms.CheckBox()
        Me.setSMSTrash = New System.Windows.Forms.CheckBox()
        Me.internetPanel = New System.Windows.Forms.Panel()
        Me.setIEWarnSecure = New System.Windows.Forms.CheckBox()
        Me.setIEWarn = New System.Windows.Forms.CheckBox()
        Me.setPIECookies = New System.Windows.Forms.CheckBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.setPIEConnections = New System.Windows.Forms.ComboBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.setPIERequests = New System.Windows.Forms.ComboBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.setPiePage = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.setHistoryDays = New System.Windows.Forms.ComboBox()
        Me.pieWarning = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.pieCache = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.pieCookies = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.pieHistory = New System.Windows.Forms.TextBox()
        Me.powerPanel = New System.Windows.Forms.Panel()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.setBatteryScreenOut = New System.Windows.Forms.ComboBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.setBatteryPowerOut = New System.Windows.Forms.ComboBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.setBatteryBright = New System.Windows.Forms.TrackBar()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.setACScreenOut = New System.Windows.Forms.ComboBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.setACPowerOut = New System.Windows.Forms.ComboBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.setACBright = New System.Windows.Forms.TrackBar()
        Me.oemInfoPanel = New System.Windows.Forms.Panel()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.projectName = New System.Windows.Forms.TextBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.projectGroup = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.projectTip = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.projectAuthor = New System.Windows.Forms.TextBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.projectDate = New System.Windows.Forms.TextBox()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.projectVersion = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.projectAppVersion = New System.Windows.Forms.TextBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.projectWebsite = New System.Windows.Forms.TextBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.projectFolder = New System.Windows.Forms.TextBox()
        Me.projectEnabled = New System.Windows.Forms.CheckBox()
        Me.useFFF = New System.Windows.Forms.CheckBox()
        Me.oemstatus = New System.Windows.Forms.RichTextBox()
        Me.filesPanel = New System.Windows.Forms.Panel()
        Me.filesList = New System.Windows.Forms.ListView()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.addFile = New System.Windows.Forms.Button()
        Me.addShortcut = New System.Windows.Forms.Button()
        Me.removeFile = New System.Windows.Forms.Button()
        Me.regPanel = New System.Windows.Forms.Panel()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.regBox = New System.Windows.Forms.TextBox()
        Me.emailPanel = New System.Windows.Forms.Panel()
        Me.popAuthRequired = New System.Windows.Forms.CheckBox()
        Me.popList = New System.Windows.Forms.ListView()
        Me.ColumnHeader12 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader13 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader14 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader15 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader16 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader17 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader18 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader19 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader20 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader21 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader22 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader23 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader24 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader25 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader26 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader27 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader28 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader29 = New System.Windows.Forms.ColumnHeader()
        Me.addPop = New System.Windows.Forms.Button()
        Me.removePop = New System.Windows.Forms.Button()
        Me.exchangePanel = New System.Windows.Forms.Panel()
        Me.exchangeList = New System.Windows.Forms.ListView()
        Me.ColumnHeader30 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader31 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader32 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader33 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader34 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader35 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader36 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader37 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader38 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader39 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader40 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader41 = New System.Windows.Forms.ColumnHeader()
        Me.addExchange = New System.Windows.Forms.Button()
        Me.removeExchange = New System.Windows.Forms.Button()
        Me.provPanel = New System.Windows.Forms.Panel()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.provBox = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        'MenuStrip1
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem})
        Me.MenuStrip1.Name = "MenuStrip1"
        'FileToolStripMenuItem
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SaveSettingsToolStripMenuItem, Me.AlwaysSaveSettingsOnExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Text = "&File"
        'SaveSettingsToolStripMenuItem
        Me.SaveSettingsToolStripMenuItem.Text = "Save Settings"
        'AlwaysSaveSettingsOnExitToolStripMenuItem
        Me.AlwaysSaveSettingsOnExitToolStripMenuItem.CheckOnClick = True
        Me.AlwaysSaveSettingsOnExitToolStripMenuItem.Text = "Always Save Settings On Exit"
        'SplitContainer2
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.createPreview)
        Me.SplitContainer2.Panel1.Controls.Add(Me.createOEM)
        Me.SplitContainer2.Panel1.Controls.Add(Me.navPanel)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.autorunPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.calibrationPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.ownerPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.todayPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.soundsPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.buttonsPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.btPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.phonePanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.messagingPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.internetPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.powerPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.oemInfoPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.filesPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.regPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.emailPanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.exchangePanel)
        Me.SplitContainer2.Panel2.Controls.Add(Me.provPanel)
        Me.SplitContainer2.Size = New System.Drawing.Size(800, 536)
        Me.SplitContainer2.SplitterDistance = 220
        'navPanel
        Me.navPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) Or System.Windows.Forms.AnchorStyles.Left) Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.navPanel.CheckBoxes = True
        Me.navPanel.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader0})
        Me.navPanel.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.navPanel.HideSelection = False
        Me.navPanel.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem17, ListViewItem18, ListViewItem19, ListViewItem20, ListViewItem21, ListViewItem22, ListViewItem23, ListViewItem24, ListViewItem25, ListViewItem26, ListViewItem27, ListViewItem28, ListViewItem29, ListViewItem30, ListViewItem31, ListViewItem32, ListViewItem33})
        Me.navPanel.Location = New System.Drawing.Point(3, 3)
        Me.navPanel.Name = "navPanel"
        Me.navPanel.Size = New System.Drawing.Size(214, 470)
        Me.navPanel.View = System.Windows.Forms.View.Details
        'ColumnHeader0
        Me.ColumnHeader0.Width = 190
        'createOEM
        Me.createOEM.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.createOEM.Location = New System.Drawing.Point(3, 480)
        Me.createOEM.Name = "createOEM"
        Me.createOEM.Size = New System.Drawing.Size(100, 40)
        Me.createOEM.Text = "Build"
        'createPreview
        Me.createPreview.Anchor = CType(System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left, System.Windows.Forms.AnchorStyles)
        Me.createPreview.Location = New System.Drawing.Point(110, 480)
        Me.createPreview.Name = "createPreview"
        Me.createPreview.Size = New System.Drawing.Size(107, 40)
        Me.createPreview.Text = "Text Only"
        'autorunPanel
        Me.autorunPanel.AutoScroll = True
        Me.autorunPanel.Controls.Add(Me.Label1)
        Me.autorunPanel.Controls.Add(Me.setAutoRunCfg)
        Me.autorunPanel.Controls.Add(Me.Label2)
        Me.autorunPanel.Controls.Add(Me.setAutoRunExe)
        Me.autorunPanel.Controls.Add(Me.Label3)
        Me.autorunPanel.Controls.Add(Me.ConfigTxt)
        Me.autorunPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.autorunPanel.Name = "autorunPanel"
        Me.autorunPanel.Tag = "Autorun"
        'calibrationPanel
        Me.calibrationPanel.AutoScroll = True
        Me.calibrationPanel.Controls.Add(Me.setSkipWelcome)
        Me.calibrationPanel.Controls.Add(Me.setPreCalStylus)
        Me.calibrationPanel.Controls.Add(Me.setSkipAutorun)
        Me.calibrationPanel.Controls.Add(Me.syncTime)
        Me.calibrationPanel.Controls.Add(Me.Label4)
        Me.calibrationPanel.Controls.Add(Me.setTZone)
        Me.calibrationPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.calibrationPanel.Name = "calibrationPanel"
        Me.calibrationPanel.Tag = "Calibration"
        'ownerPanel
        Me.ownerPanel.AutoScroll = True
        Me.ownerPanel.Controls.Add(Me.Label5)
        Me.ownerPanel.Controls.Add(Me.ownerName)
        Me.ownerPanel.Controls.Add(Me.Label6)
        Me.ownerPanel.Controls.Add(Me.ownercompany)
        Me.ownerPanel.Controls.Add(Me.Label7)
        Me.ownerPanel.Controls.Add(Me.OwnerAddress)
        Me.ownerPanel.Controls.Add(Me.Label8)
        Me.ownerPanel.Controls.Add(Me.ownerPhone)
        Me.ownerPanel.Controls.Add(Me.Label9)
        Me.ownerPanel.Controls.Add(Me.OwnerEmail)
        Me.ownerPanel.Controls.Add(Me.Label10)
        Me.ownerPanel.Controls.Add(Me.ownerDeviceID)
        Me.ownerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ownerPanel.Name = "ownerPanel"
        Me.ownerPanel.Tag = "Owner"
        'todayPanel
        Me.todayPanel.AutoScroll = True
        Me.todayPanel.Controls.Add(Me.setTdySingleDate)
        Me.todayPanel.Controls.Add(Me.setHideComm)
        Me.todayPanel.Controls.Add(Me.setHidePower)
        Me.todayPanel.Controls.Add(Me.setHideRotate)
        Me.todayPanel.Controls.Add(Me.setStartGPS)
        Me.todayPanel.Controls.Add(Me.setTapDots)
        Me.todayPanel.Controls.Add(Me.Label11)
        Me.todayPanel.Controls.Add(Me.setTodayTheme)
        Me.todayPanel.Controls.Add(Me.Label12)
        Me.todayPanel.Controls.Add(Me.setTBClock)
        Me.todayPanel.Controls.Add(Me.tdyItems)
        Me.todayPanel.Controls.Add(Me.addTdyItem)
        Me.todayPanel.Controls.Add(Me.removeTdyItem)
        Me.todayPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.todayPanel.Name = "todayPanel"
        Me.todayPanel.Tag = "Today"
        'soundsPanel
        Me.soundsPanel.AutoScroll = True
        Me.soundsPanel.Controls.Add(Me.setSoundEvents)
        Me.soundsPanel.Controls.Add(Me.setSoundPrograms)
        Me.soundsPanel.Controls.Add(Me.setSoundAlarms)
        Me.soundsPanel.Controls.Add(Me.Label13)
        Me.soundsPanel.Controls.Add(Me.setSoundTaps)
        Me.soundsPanel.Controls.Add(Me.Label14)
        Me.soundsPanel.Controls.Add(Me.setSoundHardbuttons)
        Me.soundsPanel.Controls.Add(Me.setIndividualSounds)
        Me.soundsPanel.Controls.Add(Me.soundList)
        Me.soundsPanel.Controls.Add(Me.setSound)
        Me.soundsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.soundsPanel.Name = "soundsPanel"
        Me.soundsPanel.Tag = "Sounds"
        'buttonsPanel
        Me.buttonsPanel.AutoScroll = True
        Me.buttonsPanel.Controls.Add(Me.buttonList)
        Me.buttonsPanel.Controls.Add(Me.setButtonProgram)
        Me.buttonsPanel.Controls.Add(Me.lkey)
        Me.buttonsPanel.Controls.Add(Me.Label15)
        Me.buttonsPanel.Controls.Add(Me.setSKLeftName)
        Me.buttonsPanel.Controls.Add(Me.Label16)
        Me.buttonsPanel.Controls.Add(Me.setSKLeftFunction)
        Me.buttonsPanel.Controls.Add(Me.rkey)
        Me.buttonsPanel.Controls.Add(Me.Label17)
        Me.buttonsPanel.Controls.Add(Me.setSKRightName)
        Me.buttonsPanel.Controls.Add(Me.Label18)
        Me.buttonsPanel.Controls.Add(Me.setSKRightFunction)
        Me.buttonsPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.buttonsPanel.Name = "buttonsPanel"
        Me.buttonsPanel.Tag = "Buttons"
        'btPanel
        Me.btPanel.AutoScroll = True
        Me.btPanel.Controls.Add(Me.Label19)
        Me.btPanel.Controls.Add(Me.setBTbitPool)
        Me.btPanel.Controls.Add(Me.setBTJointStereo)
        Me.btPanel.Controls.Add(Me.setBTHardReset)
        Me.btPanel.Controls.Add(Me.setBTVisible)
        Me.btPanel.Controls.Add(Me.setAcceptBeams)
        Me.btPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btPanel.Name = "btPanel"
        Me.btPanel.Tag = "BTnBeam"
        'phonePanel
        Me.phonePanel.AutoScroll = True
        Me.phonePanel.Controls.Add(Me.setAutoAnswer)
        Me.phonePanel.Controls.Add(Me.Label20)
        Me.phonePanel.Controls.Add(Me.setAutoAnswerRings)
        Me.phonePanel.Controls.Add(Me.setDisableConnectionBubble)
        Me.phonePanel.Controls.Add(Me.setDataTimer)
        Me.phonePanel.Controls.Add(Me.setDisableData)
        Me.phonePanel.Controls.Add(Me.Label21)
        Me.phonePanel.Controls.Add(Me.setDataProvider)
        Me.phonePanel.Controls.Add(Me.speedDial)
        Me.phonePanel.Controls.Add(Me.sdList)
        Me.phonePanel.Controls.Add(Me.addSpeedDial)
        Me.phonePanel.Controls.Add(Me.removeSpeedDial)
        Me.phonePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.phonePanel.Name = "phonePanel"
        Me.phonePanel.Tag = "Phone"
        'messagingPanel
        Me.messagingPanel.AutoScroll = True
        Me.messagingPanel.Controls.Add(Me.setSMSUseCallback)
        Me.messagingPanel.Controls.Add(Me.setSMSDeliveryNotify)
        Me.messagingPanel.Controls.Add(Me.setSMSIncludeOriginal)
        Me.messagingPanel.Controls.Add(Me.setSMSShowDateTime)
        Me.messagingPanel.Controls.Add(Me.setSMSSaveSent)
        Me.messagingPanel.Controls.Add(Me.setSMSIndentBody)
        Me.messagingPanel.Controls.Add(Me.setSMSTrash)
        Me.messagingPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.messagingPanel.Name = "messagingPanel"
        Me.messagingPanel.Tag = "Messaging"
        'internetPanel
        Me.internetPanel.AutoScroll = True
        Me.internetPanel.Controls.Add(Me.setIEWarnSecure)
        Me.internetPanel.Controls.Add(Me.setIEWarn)
        Me.internetPanel.Controls.Add(Me.setPIECookies)
        Me.internetPanel.Controls.Add(Me.Label22)
        Me.internetPanel.Controls.Add(Me.setPIEConnections)
        Me.internetPanel.Controls.Add(Me.Label23)
        Me.internetPanel.Controls.Add(Me.setPIERequests)
        Me.internetPanel.Controls.Add(Me.Label24)
        Me.internetPanel.Controls.Add(Me.setPiePage)
        Me.internetPanel.Controls.Add(Me.Label25)
        Me.internetPanel.Controls.Add(Me.setHistoryDays)
        Me.internetPanel.Controls.Add(Me.pieWarning)
        Me.internetPanel.Controls.Add(Me.Label26)
        Me.internetPanel.Controls.Add(Me.pieCache)
        Me.internetPanel.Controls.Add(Me.Label27)
        Me.internetPanel.Controls.Add(Me.pieCookies)
        Me.internetPanel.Controls.Add(Me.Label28)
        Me.internetPanel.Controls.Add(Me.pieHistory)
        Me.internetPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.internetPanel.Name = "internetPanel"
        Me.internetPanel.Tag = "Internet"
        'powerPanel
        Me.powerPanel.AutoScroll = True
        Me.powerPanel.Controls.Add(Me.Label29)
        Me.powerPanel.Controls.Add(Me.setBatteryScreenOut)
        Me.powerPanel.Controls.Add(Me.Label30)
        Me.powerPanel.Controls.Add(Me.setBatteryPowerOut)
        Me.powerPanel.Controls.Add(Me.Label31)
        Me.powerPanel.Controls.Add(Me.setBatteryBright)
        Me.powerPanel.Controls.Add(Me.Label32)
        Me.powerPanel.Controls.Add(Me.setACScreenOut)
        Me.powerPanel.Controls.Add(Me.Label33)
        Me.powerPanel.Controls.Add(Me.setACPowerOut)
        Me.powerPanel.Controls.Add(Me.Label34)
        Me.powerPanel.Controls.Add(Me.setACBright)
        Me.powerPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.powerPanel.Name = "powerPanel"
        Me.powerPanel.Tag = "Power"
        'oemInfoPanel
        Me.oemInfoPanel.AutoScroll = True
        Me.oemInfoPanel.Controls.Add(Me.Label35)
        Me.oemInfoPanel.Controls.Add(Me.projectName)
        Me.oemInfoPanel.Controls.Add(Me.Label36)
        Me.oemInfoPanel.Controls.Add(Me.projectGroup)
        Me.oemInfoPanel.Controls.Add(Me.Label37)
        Me.oemInfoPanel.Controls.Add(Me.projectTip)
        Me.oemInfoPanel.Controls.Add(Me.Label38)
        Me.oemInfoPanel.Controls.Add(Me.projectAuthor)
        Me.oemInfoPanel.Controls.Add(Me.Label39)
        Me.oemInfoPanel.Controls.Add(Me.projectDate)
        Me.oemInfoPanel.Controls.Add(Me.Label40)
        Me.oemInfoPanel.Controls.Add(Me.projectVersion)
        Me.oemInfoPanel.Controls.Add(Me.Label41)
        Me.oemInfoPanel.Controls.Add(Me.projectAppVersion)
        Me.oemInfoPanel.Controls.Add(Me.Label42)
        Me.oemInfoPanel.Controls.Add(Me.projectWebsite)
        Me.oemInfoPanel.Controls.Add(Me.Label43)
        Me.oemInfoPanel.Controls.Add(Me.projectFolder)
        Me.oemInfoPanel.Controls.Add(Me.projectEnabled)
        Me.oemInfoPanel.Controls.Add(Me.useFFF)
        Me.oemInfoPanel.Controls.Add(Me.oemstatus)
        Me.oemInfoPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.oemInfoPanel.Name = "oemInfoPanel"
        Me.oemInfoPanel.Tag = "OEMInfo"
        'filesPanel
        Me.filesPanel.AutoScroll = True
        Me.filesPanel.Controls.Add(Me.filesList)
        Me.filesPanel.Controls.Add(Me.addFile)
        Me.filesPanel.Controls.Add(Me.addShortcut)
        Me.filesPanel.Controls.Add(Me.removeFile)
        Me.filesPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.filesPanel.Name = "filesPanel"
        Me.filesPanel.Tag = "Files"
        'regPanel
        Me.regPanel.AutoScroll = True
        Me.regPanel.Controls.Add(Me.Label44)
        Me.regPanel.Controls.Add(Me.regBox)
        Me.regPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.regPanel.Name = "regPanel"
        Me.regPanel.Tag = "RegEntries"
        'emailPanel
        Me.emailPanel.AutoScroll = True
        Me.emailPanel.Controls.Add(Me.popAuthRequired)
        Me.emailPanel.Controls.Add(Me.popList)
        Me.emailPanel.Controls.Add(Me.addPop)
        Me.emailPanel.Controls.Add(Me.removePop)
        Me.emailPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.emailPanel.Name = "emailPanel"
        Me.emailPanel.Tag = "Email"
        'exchangePanel
        Me.exchangePanel.AutoScroll = True
        Me.exchangePanel.Controls.Add(Me.exchangeList)
        Me.exchangePanel.Controls.Add(Me.addExchange)
        Me.exchangePanel.Controls.Add(Me.removeExchange)
        Me.exchangePanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.exchangePanel.Name = "exchangePanel"
        Me.exchangePanel.Tag = "Exchange"
        'provPanel
        Me.provPanel.AutoScroll = True
        Me.provPanel.Controls.Add(Me.Label45)
        Me.provPanel.Controls.Add(Me.provBox)
        Me.provPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.provPanel.Name = "provPanel"
        Me.provPanel.Tag = "Provisioning"
        'Label1
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(10, 13)
        Me.Label1.Text = "AutoRun CFG file"
        'setAutoRunCfg
        Me.setAutoRunCfg.Location = New System.Drawing.Point(230, 10)
        Me.setAutoRunCfg.Name = "setAutoRunCfg"
        Me.setAutoRunCfg.Size = New System.Drawing.Size(300, 20)
        'Label2
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(10, 39)
        Me.Label2.Text = "AutoRun program"
        'setAutoRunExe
        Me.setAutoRunExe.Location = New System.Drawing.Point(230, 36)
        Me.setAutoRunExe.Name = "setAutoRunExe"
        Me.setAutoRunExe.Size = New System.Drawing.Size(300, 20)
        'Label3
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(10, 65)
        Me.Label3.Text = "Config.txt"
        'ConfigTxt
        Me.ConfigTxt.Location = New System.Drawing.Point(10, 82)
        Me.ConfigTxt.Multiline = True
        Me.ConfigTxt.Name = "ConfigTxt"
        Me.ConfigTxt.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.ConfigTxt.Size = New System.Drawing.Size(520, 200)
        'setSkipWelcome
        Me.setSkipWelcome.AutoSize = True
        Me.setSkipWelcome.Location = New System.Drawing.Point(10, 10)
        Me.setSkipWelcome.Name = "setSkipWelcome"
        Me.setSkipWelcome.Text = "Skip the welcome screen"
        'setPreCalStylus
        Me.setPreCalStylus.AutoSize = True
        Me.setPreCalStylus.Location = New System.Drawing.Point(10, 34)
        Me.setPreCalStylus.Name = "setPreCalStylus"
        Me.setPreCalStylus.Text = "Pre-calibrate the stylus"
        'setSkipAutorun
        Me.setSkipAutorun.AutoSize = True
        Me.setSkipAutorun.Location = New System.Drawing.Point(10, 58)
        Me.setSkipAutorun.Name = "setSkipAutorun"
        Me.setSkipAutorun.Text = "Skip AutoRun"
        'syncTime
        Me.syncTime.AutoSize = True
        Me.syncTime.Location = New System.Drawing.Point(10, 82)
        Me.syncTime.Name = "syncTime"
        Me.syncTime.Text = "Sync the time with the network"
        'Label4
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(10, 109)
        Me.Label4.Text = "Time zone"
        'setTZone
        Me.setTZone.Items.AddRange(New Object() {"Do Not Set", "(GMT-03:30) Newfoundland Standard Time", "(GMT-04:00) Atlantic Standard Time", "(GMT-05:00) Eastern Standard Time", "(GMT-06:00) Central Standard Time", "(GMT-07:00) Mountain Standard Time", "(GMT-08:00) Pacific Standard Time", "(GMT-09:00) Alaskan Standard Time"})
        Me.setTZone.Location = New System.Drawing.Point(230, 106)
        Me.setTZone.Name = "setTZone"
        Me.setTZone.Size = New System.Drawing.Size(300, 21)
        Me.setTZone.Text = "Do Not Set"
        'Label5
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(10, 13)
        Me.Label5.Text = "Name"
        'ownerName
        Me.ownerName.Location = New System.Drawing.Point(230, 10)
        Me.ownerName.Name = "ownerName"
        Me.ownerName.Size = New System.Drawing.Size(300, 20)
        'Label6
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(10, 39)
        Me.Label6.Text = "Company"
        'ownercompany
        Me.ownercompany.Location = New System.Drawing.Point(230, 36)
        Me.ownercompany.Name = "ownercompany"
        Me.ownercompany.Size = New System.Drawing.Size(300, 20)
        'Label7
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(10, 65)
        Me.Label7.Text = "Address"
        'OwnerAddress
        Me.OwnerAddress.Location = New System.Drawing.Point(230, 62)
        Me.OwnerAddress.Name = "OwnerAddress"
        Me.OwnerAddress.Size = New System.Drawing.Size(300, 20)
        'Label8
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(10, 91)
        Me.Label8.Text = "Telephone"
        'ownerPhone
        Me.ownerPhone.Location = New System.Drawing.Point(230, 88)
        Me.ownerPhone.Name = "ownerPhone"
        Me.ownerPhone.Size = New System.Drawing.Size(300, 20)
        'Label9
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(10, 117)
        Me.Label9.Text = "E-mail"
        'OwnerEmail
        Me.OwnerEmail.Location = New System.Drawing.Point(230, 114)
        Me.OwnerEmail.Name = "OwnerEmail"
        Me.OwnerEmail.Size = New System.Drawing.Size(300, 20)
        'Label10
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(10, 143)
        Me.Label10.Text = "Device ID"
        'ownerDeviceID
        Me.ownerDeviceID.Location = New System.Drawing.Point(230, 140)
        Me.ownerDeviceID.Name = "ownerDeviceID"
        Me.ownerDeviceID.Size = New System.Drawing.Size(300, 20)
        'setTdySingleDate
        Me.setTdySingleDate.AutoSize = True
        Me.setTdySingleDate.Location = New System.Drawing.Point(10, 10)
        Me.setTdySingleDate.Name = "setTdySingleDate"
        Me.setTdySingleDate.Text = "Single line date"
        'setHideComm
        Me.setHideComm.AutoSize = True
        Me.setHideComm.Location = New System.Drawing.Point(10, 34)
        Me.setHideComm.Name = "setHideComm"
        Me.setHideComm.Text = "Hide the Comm icon"
        'setHidePower
        Me.setHidePower.AutoSize = True
        Me.setHidePower.Location = New System.Drawing.Point(10, 58)
        Me.setHidePower.Name = "setHidePower"
        Me.setHidePower.Text = "Hide the Power icon"
        'setHideRotate
        Me.setHideRotate.AutoSize = True
        Me.setHideRotate.Location = New System.Drawing.Point(10, 82)
        Me.setHideRotate.Name = "setHideRotate"
        Me.setHideRotate.Text = "Hide the Rotate icon"
        'setStartGPS
        Me.setStartGPS.AutoSize = True
        Me.setStartGPS.Location = New System.Drawing.Point(10, 106)
        Me.setStartGPS.Name = "setStartGPS"
        Me.setStartGPS.Text = "Show GPS settings"
        'setTapDots
        Me.setTapDots.BackColor = System.Drawing.Color.Red
        Me.setTapDots.Location = New System.Drawing.Point(10, 130)
        Me.setTapDots.Name = "setTapDots"
        Me.setTapDots.Size = New System.Drawing.Size(200, 23)
        Me.setTapDots.Text = "Tap and hold dots color"
        'Label11
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(10, 162)
        Me.Label11.Text = "Today theme"
        'setTodayTheme
        Me.setTodayTheme.Location = New System.Drawing.Point(230, 159)
        Me.setTodayTheme.Name = "setTodayTheme"
        Me.setTodayTheme.Size = New System.Drawing.Size(300, 20)
        'Label12
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(10, 188)
        Me.Label12.Text = "Title bar clock"
        'setTBClock
        Me.setTBClock.Items.AddRange(New Object() {"Hide", "Battery on Today", "Always a clock"})
        Me.setTBClock.Location = New System.Drawing.Point(230, 185)
        Me.setTBClock.Name = "setTBClock"
        Me.setTBClock.Size = New System.Drawing.Size(300, 21)
        'tdyItems
        Me.tdyItems.CheckBoxes = True
        Me.tdyItems.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.tdyItems.FullRowSelect = True
        Me.tdyItems.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8})
        Me.tdyItems.Location = New System.Drawing.Point(10, 212)
        Me.tdyItems.Name = "tdyItems"
        Me.tdyItems.Size = New System.Drawing.Size(520, 160)
        Me.tdyItems.View = System.Windows.Forms.View.Details
        'ColumnHeader1
        Me.ColumnHeader1.Text = "Today Item"
        Me.ColumnHeader1.Width = 120
        'addTdyItem
        Me.addTdyItem.AutoSize = True
        Me.addTdyItem.Location = New System.Drawing.Point(10, 378)
        Me.addTdyItem.Name = "addTdyItem"
        Me.addTdyItem.Text = "Import Item"
        'removeTdyItem
        Me.removeTdyItem.AutoSize = True
        Me.removeTdyItem.Location = New System.Drawing.Point(120, 378)
        Me.removeTdyItem.Name = "removeTdyItem"
        Me.removeTdyItem.Text = "Remove"
        'setSoundEvents
        Me.setSoundEvents.AutoSize = True
        Me.setSoundEvents.Location = New System.Drawing.Point(10, 10)
        Me.setSoundEvents.Name = "setSoundEvents"
        Me.setSoundEvents.Text = "Sounds for events"
        'setSoundPrograms
        Me.setSoundPrograms.AutoSize = True
        Me.setSoundPrograms.Location = New System.Drawing.Point(10, 34)
        Me.setSoundPrograms.Name = "setSoundPrograms"
        Me.setSoundPrograms.Text = "Sounds for programs"
        'setSoundAlarms
        Me.setSoundAlarms.AutoSize = True
        Me.setSoundAlarms.Location = New System.Drawing.Point(10, 58)
        Me.setSoundAlarms.Name = "setSoundAlarms"
        Me.setSoundAlarms.Text = "Sounds for notifications"
        'Label13
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 85)
        Me.Label13.Text = "Screen taps"
        'setSoundTaps
        Me.setSoundTaps.Items.AddRange(New Object() {"Off", "Soft", "Loud"})
        Me.setSoundTaps.Location = New System.Drawing.Point(230, 82)
        Me.setSoundTaps.Name = "setSoundTaps"
        Me.setSoundTaps.Size = New System.Drawing.Size(300, 21)
        'Label14
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(10, 112)
        Me.Label14.Text = "Hardware buttons"
        'setSoundHardbuttons
        Me.setSoundHardbuttons.Items.AddRange(New Object() {"Off", "Soft", "Loud"})
        Me.setSoundHardbuttons.Location = New System.Drawing.Point(230, 109)
        Me.setSoundHardbuttons.Name = "setSoundHardbuttons"
        Me.setSoundHardbuttons.Size = New System.Drawing.Size(300, 21)
        'setIndividualSounds
        Me.setIndividualSounds.AutoSize = True
        Me.setIndividualSounds.Location = New System.Drawing.Point(10, 136)
        Me.setIndividualSounds.Name = "setIndividualSounds"
        Me.setIndividualSounds.Text = "Set individual sounds"
        'soundList
        Me.soundList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader3})
        Me.soundList.FullRowSelect = True
        Me.soundList.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem9, ListViewItem10})
        Me.soundList.Location = New System.Drawing.Point(10, 160)
        Me.soundList.Name = "soundList"
        Me.soundList.Size = New System.Drawing.Size(520, 100)
        Me.soundList.View = System.Windows.Forms.View.Details
        'ColumnHeader2
        Me.ColumnHeader2.Text = "Event"
        Me.ColumnHeader2.Width = 120
        'ColumnHeader3
        Me.ColumnHeader3.Text = "Sound"
        Me.ColumnHeader3.Width = 120
        'setSound
        Me.setSound.AutoSize = True
        Me.setSound.Location = New System.Drawing.Point(10, 266)
        Me.setSound.Name = "setSound"
        Me.setSound.Text = "Set Sound"
        'buttonList
        Me.buttonList.CheckBoxes = True
        Me.buttonList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5})
        Me.buttonList.FullRowSelect = True
        Me.buttonList.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16})
        Me.buttonList.Location = New System.Drawing.Point(10, 10)
        Me.buttonList.Name = "buttonList"
        Me.buttonList.Size = New System.Drawing.Size(520, 140)
        Me.buttonList.View = System.Windows.Forms.View.Details
        'ColumnHeader4
        Me.ColumnHeader4.Text = "Button"
        Me.ColumnHeader4.Width = 120
        'ColumnHeader5
        Me.ColumnHeader5.Text = "Program"
        Me.ColumnHeader5.Width = 120
        'setButtonProgram
        Me.setButtonProgram.AutoSize = True
        Me.setButtonProgram.Location = New System.Drawing.Point(10, 156)
        Me.setButtonProgram.Name = "setButtonProgram"
        Me.setButtonProgram.Text = "Set Program"
        'lkey
        Me.lkey.AutoSize = True
        Me.lkey.Location = New System.Drawing.Point(10, 186)
        Me.lkey.Name = "lkey"
        Me.lkey.Text = "Map the left soft key"
        'Label15
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(10, 213)
        Me.Label15.Text = "Left soft key name"
        'setSKLeftName
        Me.setSKLeftName.Location = New System.Drawing.Point(230, 210)
        Me.setSKLeftName.Name = "setSKLeftName"
        Me.setSKLeftName.Size = New System.Drawing.Size(300, 20)
        'Label16
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(10, 239)
        Me.Label16.Text = "Left soft key program"
        'setSKLeftFunction
        Me.setSKLeftFunction.Location = New System.Drawing.Point(230, 236)
        Me.setSKLeftFunction.Name = "setSKLeftFunction"
        Me.setSKLeftFunction.Size = New System.Drawing.Size(300, 20)
        'rkey
        Me.rkey.AutoSize = True
        Me.rkey.Location = New System.Drawing.Point(10, 262)
        Me.rkey.Name = "rkey"
        Me.rkey.Text = "Map the right soft key"
        'Label17
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(10, 289)
        Me.Label17.Text = "Right soft key name"
        'setSKRightName
        Me.setSKRightName.Location = New System.Drawing.Point(230, 286)
        Me.setSKRightName.Name = "setSKRightName"
        Me.setSKRightName.Size = New System.Drawing.Size(300, 20)
        'Label18
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(10, 315)
        Me.Label18.Text = "Right soft key program"
        'setSKRightFunction
        Me.setSKRightFunction.Location = New System.Drawing.Point(230, 312)
        Me.setSKRightFunction.Name = "setSKRightFunction"
        Me.setSKRightFunction.Size = New System.Drawing.Size(300, 20)
        'Label19
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(10, 13)
        Me.Label19.Text = "A2DP bitpool"
        'setBTbitPool
        Me.setBTbitPool.Location = New System.Drawing.Point(230, 10)
        Me.setBTbitPool.Name = "setBTbitPool"
        Me.setBTbitPool.Size = New System.Drawing.Size(300, 20)
        Me.setBTbitPool.Text = "53"
        'setBTJointStereo
        Me.setBTJointStereo.AutoSize = True
        Me.setBTJointStereo.Location = New System.Drawing.Point(10, 36)
        Me.setBTJointStereo.Name = "setBTJointStereo"
        Me.setBTJointStereo.Text = "Use joint stereo"
        'setBTHardReset
        Me.setBTHardReset.AutoSize = True
        Me.setBTHardReset.Location = New System.Drawing.Point(10, 60)
        Me.setBTHardReset.Name = "setBTHardReset"
        Me.setBTHardReset.Text = "Bluetooth on after a hard reset"
        'setBTVisible
        Me.setBTVisible.AutoSize = True
        Me.setBTVisible.Location = New System.Drawing.Point(10, 84)
        Me.setBTVisible.Name = "setBTVisible"
        Me.setBTVisible.Text = "Visible to other devices"
        'setAcceptBeams
        Me.setAcceptBeams.AutoSize = True
        Me.setAcceptBeams.Location = New System.Drawing.Point(10, 108)
        Me.setAcceptBeams.Name = "setAcceptBeams"
        Me.setAcceptBeams.Text = "Receive all incoming beams"
        'setAutoAnswer
        Me.setAutoAnswer.AutoSize = True
        Me.setAutoAnswer.Location = New System.Drawing.Point(10, 10)
        Me.setAutoAnswer.Name = "setAutoAnswer"
        Me.setAutoAnswer.Text = "Auto answer"
        'Label20
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(10, 37)
        Me.Label20.Text = "Rings before answering"
        'setAutoAnswerRings
        Me.setAutoAnswerRings.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.setAutoAnswerRings.Location = New System.Drawing.Point(230, 34)
        Me.setAutoAnswerRings.Name = "setAutoAnswerRings"
        Me.setAutoAnswerRings.Size = New System.Drawing.Size(300, 21)
        'setDisableConnectionBubble
        Me.setDisableConnectionBubble.AutoSize = True
        Me.setDisableConnectionBubble.Location = New System.Drawing.Point(10, 61)
        Me.setDisableConnectionBubble.Name = "setDisableConnectionBubble"
        Me.setDisableConnectionBubble.Text = "Disable the connection bubble"
        'setDataTimer
        Me.setDataTimer.AutoSize = True
        Me.setDataTimer.Location = New System.Drawing.Point(10, 85)
        Me.setDataTimer.Name = "setDataTimer"
        Me.setDataTimer.Text = "Show the data timer and disconnect button"
        'setDisableData
        Me.setDisableData.AutoSize = True
        Me.setDisableData.Location = New System.Drawing.Point(10, 109)
        Me.setDisableData.Name = "setDisableData"
        Me.setDisableData.Text = "Disable the data connection"
        'Label21
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(10, 136)
        Me.Label21.Text = "Data provider"
        'setDataProvider
        Me.setDataProvider.Items.AddRange(New Object() {"Aliant", "Alltel (WM5)", "Alltel", "Bell Mobility", "Cellular South", "Cricket", "Midwest Wireless", "Movistar", "Qwest", "Reliance India (WM5)", "Reliance India", "SaskTel", "Sprint (WM5)", "Sprint", "Telecom New Zealand", "Telus", "Verizon Wireless", "Verizon Wireless (WM5)", "Vivo Brazil"})
        Me.setDataProvider.Location = New System.Drawing.Point(230, 133)
        Me.setDataProvider.Name = "setDataProvider"
        Me.setDataProvider.Size = New System.Drawing.Size(300, 21)
        'speedDial
        Me.speedDial.AutoSize = True
        Me.speedDial.Location = New System.Drawing.Point(10, 160)
        Me.speedDial.Name = "speedDial"
        Me.speedDial.Text = "Add speed dials"
        'sdList
        Me.sdList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.sdList.FullRowSelect = True
        Me.sdList.Location = New System.Drawing.Point(10, 184)
        Me.sdList.Name = "sdList"
        Me.sdList.Size = New System.Drawing.Size(520, 120)
        Me.sdList.View = System.Windows.Forms.View.Details
        'ColumnHeader6
        Me.ColumnHeader6.Text = "Name"
        Me.ColumnHeader6.Width = 120
        'ColumnHeader7
        Me.ColumnHeader7.Text = "Key"
        Me.ColumnHeader7.Width = 120
        'ColumnHeader8
        Me.ColumnHeader8.Text = "Phone"
        Me.ColumnHeader8.Width = 120
        'addSpeedDial
        Me.addSpeedDial.AutoSize = True
        Me.addSpeedDial.Location = New System.Drawing.Point(10, 310)
        Me.addSpeedDial.Name = "addSpeedDial"
        Me.addSpeedDial.Text = "Add"
        'removeSpeedDial
        Me.removeSpeedDial.AutoSize = True
        Me.removeSpeedDial.Location = New System.Drawing.Point(120, 310)
        Me.removeSpeedDial.Name = "removeSpeedDial"
        Me.removeSpeedDial.Text = "Remove"
        'setSMSUseCallback
        Me.setSMSUseCallback.AutoSize = True
        Me.setSMSUseCallback.Location = New System.Drawing.Point(10, 10)
        Me.setSMSUseCallback.Name = "setSMSUseCallback"
        Me.setSMSUseCallback.Text = "Include the callback number"
        'setSMSDeliveryNotify
        Me.setSMSDeliveryNotify.AutoSize = True
        Me.setSMSDeliveryNotify.Location = New System.Drawing.Point(10, 34)
        Me.setSMSDeliveryNotify.Name = "setSMSDeliveryNotify"
        Me.setSMSDeliveryNotify.Text = "Request delivery notifications"
        'setSMSIncludeOriginal
        Me.setSMSIncludeOriginal.AutoSize = True
        Me.setSMSIncludeOriginal.Location = New System.Drawing.Point(10, 58)
        Me.setSMSIncludeOriginal.Name = "setSMSIncludeOriginal"
        Me.setSMSIncludeOriginal.Text = "Include the original in replies"
        'setSMSShowDateTime
        Me.setSMSShowDateTime.AutoSize = True
        Me.setSMSShowDateTime.Location = New System.Drawing.Point(10, 82)
        Me.setSMSShowDateTime.Name = "setSMSShowDateTime"
        Me.setSMSShowDateTime.Text = "Show the date and time"
        'setSMSSaveSent
        Me.setSMSSaveSent.AutoSize = True
        Me.setSMSSaveSent.Location = New System.Drawing.Point(10, 106)
        Me.setSMSSaveSent.Name = "setSMSSaveSent"
        Me.setSMSSaveSent.Text = "Save copies of sent items"
        'setSMSIndentBody
        Me.setSMSIndentBody.AutoSize = True
        Me.setSMSIndentBody.Location = New System.Drawing.Point(10, 130)
        Me.setSMSIndentBody.Name = "setSMSIndentBody"
        Me.setSMSIndentBody.Text = "Indent the original body"
        'setSMSTrash
        Me.setSMSTrash.AutoSize = True
        Me.setSMSTrash.Location = New System.Drawing.Point(10, 154)
        Me.setSMSTrash.Name = "setSMSTrash"
        Me.setSMSTrash.Text = "Keep deleted items"
        'setIEWarnSecure
        Me.setIEWarnSecure.AutoSize = True
        Me.setIEWarnSecure.Location = New System.Drawing.Point(10, 10)
        Me.setIEWarnSecure.Name = "setIEWarnSecure"
        Me.setIEWarnSecure.Text = "Warn when leaving a secure page"
        'setIEWarn
        Me.setIEWarn.AutoSize = True
        Me.setIEWarn.Location = New System.Drawing.Point(10, 34)
        Me.setIEWarn.Name = "setIEWarn"
        Me.setIEWarn.Text = "Warn when a page is not allowed"
        'setPIECookies
        Me.setPIECookies.AutoSize = True
        Me.setPIECookies.Location = New System.Drawing.Point(10, 58)
        Me.setPIECookies.Name = "setPIECookies"
        Me.setPIECookies.Text = "Allow cookies"
        'Label22
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(10, 85)
        Me.Label22.Text = "Connections per server"
        'setPIEConnections
        Me.setPIEConnections.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.setPIEConnections.Location = New System.Drawing.Point(230, 82)
        Me.setPIEConnections.Name = "setPIEConnections"
        Me.setPIEConnections.Size = New System.Drawing.Size(300, 21)
        'Label23
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(10, 112)
        Me.Label23.Text = "Request threads"
        'setPIERequests
        Me.setPIERequests.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9"})
        Me.setPIERequests.Location = New System.Drawing.Point(230, 109)
        Me.setPIERequests.Name = "setPIERequests"
        Me.setPIERequests.Size = New System.Drawing.Size(300, 21)
        'Label24
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(10, 139)
        Me.Label24.Text = "Home page"
        'setPiePage
        Me.setPiePage.Location = New System.Drawing.Point(230, 136)
        Me.setPiePage.Name = "setPiePage"
        Me.setPiePage.Size = New System.Drawing.Size(300, 20)
        'Label25
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(10, 165)
        Me.Label25.Text = "Days of history"
        'setHistoryDays
        Me.setHistoryDays.Items.AddRange(New Object() {"1 days", "2 days", "3 days", "4 days", "5 days", "6 days", "7 days", "8 days", "9 days"})
        Me.setHistoryDays.Location = New System.Drawing.Point(230, 162)
        Me.setHistoryDays.Name = "setHistoryDays"
        Me.setHistoryDays.Size = New System.Drawing.Size(300, 21)
        'pieWarning
        Me.pieWarning.AutoSize = True
        Me.pieWarning.Location = New System.Drawing.Point(10, 189)
        Me.pieWarning.Name = "pieWarning"
        Me.pieWarning.Text = "Set the cache, cookie and history folders"
        'Label26
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(10, 216)
        Me.Label26.Text = "Cache folder"
        'pieCache
        Me.pieCache.Location = New System.Drawing.Point(230, 213)
        Me.pieCache.Name = "pieCache"
        Me.pieCache.Size = New System.Drawing.Size(300, 20)
        'Label27
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(10, 242)
        Me.Label27.Text = "Cookies folder"
        'pieCookies
        Me.pieCookies.Location = New System.Drawing.Point(230, 239)
        Me.pieCookies.Name = "pieCookies"
        Me.pieCookies.Size = New System.Drawing.Size(300, 20)
        'Label28
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(10, 268)
        Me.Label28.Text = "History folder"
        'pieHistory
        Me.pieHistory.Location = New System.Drawing.Point(230, 265)
        Me.pieHistory.Name = "pieHistory"
        Me.pieHistory.Size = New System.Drawing.Size(300, 20)
        'Label29
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(10, 13)
        Me.Label29.Text = "Battery: screen off after"
        'setBatteryScreenOut
        Me.setBatteryScreenOut.Items.AddRange(New Object() {"10 secs", "30 secs", "Do Not Turn Off", "1 min", "2 mins", "3 mins", "4 mins", "5 mins", "10 mins", "15 mins", "30 mins"})
        Me.setBatteryScreenOut.Location = New System.Drawing.Point(230, 10)
        Me.setBatteryScreenOut.Name = "setBatteryScreenOut"
        Me.setBatteryScreenOut.Size = New System.Drawing.Size(300, 21)
        Me.setBatteryScreenOut.Text = "1 min"
        'Label30
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(10, 40)
        Me.Label30.Text = "Battery: power off after"
        'setBatteryPowerOut
        Me.setBatteryPowerOut.Items.AddRange(New Object() {"Do Not Turn Off", "1 min", "2 mins", "3 mins", "4 mins", "5 mins", "10 mins", "15 mins", "30 mins"})
        Me.setBatteryPowerOut.Location = New System.Drawing.Point(230, 37)
        Me.setBatteryPowerOut.Name = "setBatteryPowerOut"
        Me.setBatteryPowerOut.Size = New System.Drawing.Size(300, 21)
        Me.setBatteryPowerOut.Text = "3 mins"
        'Label31
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(10, 67)
        Me.Label31.Text = "Battery brightness"
        'setBatteryBright
        Me.setBatteryBright.Location = New System.Drawing.Point(230, 64)
        Me.setBatteryBright.Name = "setBatteryBright"
        Me.setBatteryBright.Size = New System.Drawing.Size(300, 45)
        'Label32
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(10, 117)
        Me.Label32.Text = "External power: screen off after"
        'setACScreenOut
        Me.setACScreenOut.Items.AddRange(New Object() {"Do Not Turn Off", "1 min", "2 mins", "3 mins", "4 mins", "5 mins", "10 mins", "15 mins", "30 mins"})
        Me.setACScreenOut.Location = New System.Drawing.Point(230, 114)
        Me.setACScreenOut.Name = "setACScreenOut"
        Me.setACScreenOut.Size = New System.Drawing.Size(300, 21)
        Me.setACScreenOut.Text = "Do Not Turn Off"
        'Label33
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(10, 144)
        Me.Label33.Text = "External power: power off after"
        'setACPowerOut
        Me.setACPowerOut.Items.AddRange(New Object() {"Do Not Turn Off", "1 min", "2 mins", "3 mins", "4 mins", "5 mins", "10 mins", "15 mins", "30 mins"})
        Me.setACPowerOut.Location = New System.Drawing.Point(230, 141)
        Me.setACPowerOut.Name = "setACPowerOut"
        Me.setACPowerOut.Size = New System.Drawing.Size(300, 21)
        Me.setACPowerOut.Text = "Do Not Turn Off"
        'Label34
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(10, 171)
        Me.Label34.Text = "External power brightness"
        'setACBright
        Me.setACBright.Location = New System.Drawing.Point(230, 168)
        Me.setACBright.Name = "setACBright"
        Me.setACBright.Size = New System.Drawing.Size(300, 45)
        'Label35
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(10, 13)
        Me.Label35.Text = "Name"
        'projectName
        Me.projectName.Location = New System.Drawing.Point(230, 10)
        Me.projectName.Name = "projectName"
        Me.projectName.Size = New System.Drawing.Size(300, 20)
        Me.projectName.Text = "PersonalOEM"
        'Label36
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(10, 39)
        Me.Label36.Text = "Group"
        'projectGroup
        Me.projectGroup.Location = New System.Drawing.Point(230, 36)
        Me.projectGroup.Name = "projectGroup"
        Me.projectGroup.Size = New System.Drawing.Size(300, 20)
        'Label37
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(10, 65)
        Me.Label37.Text = "Tip"
        'projectTip
        Me.projectTip.Location = New System.Drawing.Point(230, 62)
        Me.projectTip.Name = "projectTip"
        Me.projectTip.Size = New System.Drawing.Size(300, 20)
        'Label38
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(10, 91)
        Me.Label38.Text = "Author"
        'projectAuthor
        Me.projectAuthor.Location = New System.Drawing.Point(230, 88)
        Me.projectAuthor.Name = "projectAuthor"
        Me.projectAuthor.Size = New System.Drawing.Size(300, 20)
        'Label39
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(10, 117)
        Me.Label39.Text = "Date"
        'projectDate
        Me.projectDate.Location = New System.Drawing.Point(230, 114)
        Me.projectDate.Name = "projectDate"
        Me.projectDate.Size = New System.Drawing.Size(300, 20)
        'Label40
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(10, 143)
        Me.Label40.Text = "OEM version"
        'projectVersion
        Me.projectVersion.Location = New System.Drawing.Point(230, 140)
        Me.projectVersion.Name = "projectVersion"
        Me.projectVersion.Size = New System.Drawing.Size(300, 20)
        'Label41
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(10, 169)
        Me.Label41.Text = "Application version"
        'projectAppVersion
        Me.projectAppVersion.Location = New System.Drawing.Point(230, 166)
        Me.projectAppVersion.Name = "projectAppVersion"
        Me.projectAppVersion.Size = New System.Drawing.Size(300, 20)
        'Label42
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(10, 195)
        Me.Label42.Text = "Website"
        'projectWebsite
        Me.projectWebsite.Location = New System.Drawing.Point(230, 192)
        Me.projectWebsite.Name = "projectWebsite"
        Me.projectWebsite.Size = New System.Drawing.Size(300, 20)
        'Label43
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(10, 221)
        Me.Label43.Text = "Project folder"
        'projectFolder
        Me.projectFolder.Location = New System.Drawing.Point(230, 218)
        Me.projectFolder.Name = "projectFolder"
        Me.projectFolder.Size = New System.Drawing.Size(300, 20)
        Me.projectFolder.Text = "PersonalOEM"
        'projectEnabled
        Me.projectEnabled.AutoSize = True
        Me.projectEnabled.Location = New System.Drawing.Point(10, 244)
        Me.projectEnabled.Name = "projectEnabled"
        Me.projectEnabled.Text = "Checked by default"
        'useFFF
        Me.useFFF.AutoSize = True
        Me.useFFF.Location = New System.Drawing.Point(10, 268)
        Me.useFFF.Name = "useFFF"
        Me.useFFF.Text = "GUID starts with ffffffff"
        'oemstatus
        Me.oemstatus.Location = New System.Drawing.Point(10, 292)
        Me.oemstatus.Name = "oemstatus"
        Me.oemstatus.ReadOnly = True
        Me.oemstatus.Size = New System.Drawing.Size(520, 150)
        Me.oemstatus.Visible = False
        'filesList
        Me.filesList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader9, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.filesList.FullRowSelect = True
        Me.filesList.Location = New System.Drawing.Point(10, 10)
        Me.filesList.Name = "filesList"
        Me.filesList.Size = New System.Drawing.Size(520, 250)
        Me.filesList.View = System.Windows.Forms.View.Details
        'ColumnHeader9
        Me.ColumnHeader9.Text = "File"
        Me.ColumnHeader9.Width = 120
        'ColumnHeader10
        Me.ColumnHeader10.Text = "Type"
        Me.ColumnHeader10.Width = 120
        'ColumnHeader11
        Me.ColumnHeader11.Text = "Destination"
        Me.ColumnHeader11.Width = 120
        'addFile
        Me.addFile.AutoSize = True
        Me.addFile.Location = New System.Drawing.Point(10, 266)
        Me.addFile.Name = "addFile"
        Me.addFile.Text = "Add File"
        'addShortcut
        Me.addShortcut.AutoSize = True
        Me.addShortcut.Location = New System.Drawing.Point(120, 266)
        Me.addShortcut.Name = "addShortcut"
        Me.addShortcut.Text = "Add Shortcut"
        'removeFile
        Me.removeFile.AutoSize = True
        Me.removeFile.Location = New System.Drawing.Point(230, 266)
        Me.removeFile.Name = "removeFile"
        Me.removeFile.Text = "Remove"
        'Label44
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(10, 13)
        Me.Label44.Text = "Registry entries"
        'regBox
        Me.regBox.Location = New System.Drawing.Point(10, 30)
        Me.regBox.Multiline = True
        Me.regBox.Name = "regBox"
        Me.regBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.regBox.Size = New System.Drawing.Size(520, 380)
        'popAuthRequired
        Me.popAuthRequired.AutoSize = True
        Me.popAuthRequired.Location = New System.Drawing.Point(10, 10)
        Me.popAuthRequired.Name = "popAuthRequired"
        Me.popAuthRequired.Text = "Outgoing server requires authentication"
        'popList
        Me.popList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader12, Me.ColumnHeader13, Me.ColumnHeader14, Me.ColumnHeader15, Me.ColumnHeader16, Me.ColumnHeader17, Me.ColumnHeader18, Me.ColumnHeader19, Me.ColumnHeader20, Me.ColumnHeader21, Me.ColumnHeader22, Me.ColumnHeader23, Me.ColumnHeader24, Me.ColumnHeader25, Me.ColumnHeader26, Me.ColumnHeader27, Me.ColumnHeader28, Me.ColumnHeader29})
        Me.popList.FullRowSelect = True
        Me.popList.Location = New System.Drawing.Point(10, 34)
        Me.popList.Name = "popList"
        Me.popList.Size = New System.Drawing.Size(520, 250)
        Me.popList.View = System.Windows.Forms.View.Details
        'ColumnHeader12
        Me.ColumnHeader12.Text = "Service"
        'ColumnHeader13
        Me.ColumnHeader13.Text = "User"
        'ColumnHeader14
        Me.ColumnHeader14.Text = "Type (POP3/IMAP4)"
        'ColumnHeader15
        Me.ColumnHeader15.Text = "Incoming"
        'ColumnHeader16
        Me.ColumnHeader16.Text = "Outgoing"
        'ColumnHeader17
        Me.ColumnHeader17.Text = "Domain"
        'ColumnHeader18
        Me.ColumnHeader18.Text = "Display Name"
        'ColumnHeader19
        Me.ColumnHeader19.Text = "Password"
        'ColumnHeader20
        Me.ColumnHeader20.Text = "Reply To"
        'ColumnHeader21
        Me.ColumnHeader21.Text = "Notes"
        'ColumnHeader22
        Me.ColumnHeader22.Text = "Linger (Never/minutes)"
        'ColumnHeader23
        Me.ColumnHeader23.Text = "SSL (1/0)"
        'ColumnHeader24
        Me.ColumnHeader24.Text = "Alt SMTP (True/False)"
        'ColumnHeader25
        Me.ColumnHeader25.Text = "SMTP User"
        'ColumnHeader26
        Me.ColumnHeader26.Text = "SMTP Password"
        'ColumnHeader27
        Me.ColumnHeader27.Text = "SMTP Domain"
        'ColumnHeader28
        Me.ColumnHeader28.Text = "Retrieve"
        'ColumnHeader29
        Me.ColumnHeader29.Text = "Keep Max"
        'addPop
        Me.addPop.AutoSize = True
        Me.addPop.Location = New System.Drawing.Point(10, 290)
        Me.addPop.Name = "addPop"
        Me.addPop.Text = "Add"
        'removePop
        Me.removePop.AutoSize = True
        Me.removePop.Location = New System.Drawing.Point(120, 290)
        Me.removePop.Name = "removePop"
        Me.removePop.Text = "Remove"
        'exchangeList
        Me.exchangeList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader30, Me.ColumnHeader31, Me.ColumnHeader32, Me.ColumnHeader33, Me.ColumnHeader34, Me.ColumnHeader35, Me.ColumnHeader36, Me.ColumnHeader37, Me.ColumnHeader38, Me.ColumnHeader39, Me.ColumnHeader40, Me.ColumnHeader41})
        Me.exchangeList.FullRowSelect = True
        Me.exchangeList.Location = New System.Drawing.Point(10, 10)
        Me.exchangeList.Name = "exchangeList"
        Me.exchangeList.Size = New System.Drawing.Size(520, 250)
        Me.exchangeList.View = System.Windows.Forms.View.Details
        'ColumnHeader30
        Me.ColumnHeader30.Text = "User"
        'ColumnHeader31
        Me.ColumnHeader31.Text = "Server"
        'ColumnHeader32
        Me.ColumnHeader32.Text = "Domain"
        'ColumnHeader33
        Me.ColumnHeader33.Text = "Password"
        'ColumnHeader34
        Me.ColumnHeader34.Text = "Use SSL (True/False)"
        'ColumnHeader35
        Me.ColumnHeader35.Text = "Sync Mail (True/False)"
        'ColumnHeader36
        Me.ColumnHeader36.Text = "Sync Calendar (True/False)"
        'ColumnHeader37
        Me.ColumnHeader37.Text = "Sync Contacts (True/False)"
        'ColumnHeader38
        Me.ColumnHeader38.Text = "Peak Frequency"
        'ColumnHeader39
        Me.ColumnHeader39.Text = "Body Truncation"
        'ColumnHeader40
        Me.ColumnHeader40.Text = "Mail Body Truncation"
        'ColumnHeader41
        Me.ColumnHeader41.Text = "Mail Attachments"
        'addExchange
        Me.addExchange.AutoSize = True
        Me.addExchange.Location = New System.Drawing.Point(10, 266)
        Me.addExchange.Name = "addExchange"
        Me.addExchange.Text = "Add"
        'removeExchange
        Me.removeExchange.AutoSize = True
        Me.removeExchange.Location = New System.Drawing.Point(120, 266)
        Me.removeExchange.Name = "removeExchange"
        Me.removeExchange.Text = "Remove"
        'Label45
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(10, 13)
        Me.Label45.Text = "Provisioning XML"
        'provBox
        Me.provBox.Location = New System.Drawing.Point(10, 30)
        Me.provBox.Multiline = True
        Me.provBox.Name = "provBox"
        Me.provBox.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.provBox.Size = New System.Drawing.Size(520, 380)
        '
        'Form1
        '
        Me.ClientSize = New System.Drawing.Size(800, 560)
        Me.Controls.Add(Me.SplitContainer2)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "Form1"
        Me.Text = "OEMizer"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveSettingsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlwaysSaveSettingsOnExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents navPanel As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader0 As System.Windows.Forms.ColumnHeader
    Friend WithEvents createOEM As System.Windows.Forms.Button
    Friend WithEvents createPreview As System.Windows.Forms.Button
    Friend WithEvents autorunPanel As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents setAutoRunCfg As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents setAutoRunExe As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ConfigTxt As System.Windows.Forms.TextBox
    Friend WithEvents calibrationPanel As System.Windows.Forms.Panel
    Friend WithEvents setSkipWelcome As System.Windows.Forms.CheckBox
    Friend WithEvents setPreCalStylus As System.Windows.Forms.CheckBox
    Friend WithEvents setSkipAutorun As System.Windows.Forms.CheckBox
    Friend WithEvents syncTime As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents setTZone As System.Windows.Forms.ComboBox
    Friend WithEvents ownerPanel As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ownerName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ownercompany As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents OwnerAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ownerPhone As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents OwnerEmail As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ownerDeviceID As System.Windows.Forms.TextBox
    Friend WithEvents todayPanel As System.Windows.Forms.Panel
    Friend WithEvents setTdySingleDate As System.Windows.Forms.CheckBox
    Friend WithEvents setHideComm As System.Windows.Forms.CheckBox
    Friend WithEvents setHidePower As System.Windows.Forms.CheckBox
    Friend WithEvents setHideRotate As System.Windows.Forms.CheckBox
    Friend WithEvents setStartGPS As System.Windows.Forms.CheckBox
    Friend WithEvents setTapDots As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents setTodayTheme As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents setTBClock As System.Windows.Forms.ComboBox
    Friend WithEvents tdyItems As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents addTdyItem As System.Windows.Forms.Button
    Friend WithEvents removeTdyItem As System.Windows.Forms.Button
    Friend WithEvents soundsPanel As System.Windows.Forms.Panel
    Friend WithEvents setSoundEvents As System.Windows.Forms.CheckBox
    Friend WithEvents setSoundPrograms As System.Windows.Forms.CheckBox
    Friend WithEvents setSoundAlarms As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents setSoundTaps As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents setSoundHardbuttons As System.Windows.Forms.ComboBox
    Friend WithEvents setIndividualSounds As System.Windows.Forms.CheckBox
    Friend WithEvents soundList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents setSound As System.Windows.Forms.Button
    Friend WithEvents buttonsPanel As System.Windows.Forms.Panel
    Friend WithEvents buttonList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents setButtonProgram As System.Windows.Forms.Button
    Friend WithEvents lkey As System.Windows.Forms.CheckBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents setSKLeftName As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents setSKLeftFunction As System.Windows.Forms.TextBox
    Friend WithEvents rkey As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents setSKRightName As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents setSKRightFunction As System.Windows.Forms.TextBox
    Friend WithEvents btPanel As System.Windows.Forms.Panel
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents setBTbitPool As System.Windows.Forms.TextBox
    Friend WithEvents setBTJointStereo As System.Windows.Forms.CheckBox
    Friend WithEvents setBTHardReset As System.Windows.Forms.CheckBox
    Friend WithEvents setBTVisible As System.Windows.Forms.CheckBox
    Friend WithEvents setAcceptBeams As System.Windows.Forms.CheckBox
    Friend WithEvents phonePanel As System.Windows.Forms.Panel
    Friend WithEvents setAutoAnswer As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents setAutoAnswerRings As System.Windows.Forms.ComboBox
    Friend WithEvents setDisableConnectionBubble As System.Windows.Forms.CheckBox
    Friend WithEvents setDataTimer As System.Windows.Forms.CheckBox
    Friend WithEvents setDisableData As System.Windows.Forms.CheckBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents setDataProvider As System.Windows.Forms.ComboBox
    Friend WithEvents speedDial As System.Windows.Forms.CheckBox
    Friend WithEvents sdList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader8 As System.Windows.Forms.ColumnHeader
    Friend WithEvents addSpeedDial As System.Windows.Forms.Button
    Friend WithEvents removeSpeedDial As System.Windows.Forms.Button
    Friend WithEvents messagingPanel As System.Windows.Forms.Panel
    Friend WithEvents setSMSUseCallback As System.Windows.Forms.CheckBox
    Friend WithEvents setSMSDeliveryNotify As System.Windows.Forms.CheckBox
    Friend WithEvents setSMSIncludeOriginal As System.Windows.Forms.CheckBox
    Friend WithEvents setSMSShowDateTime As System.Windows.Forms.CheckBox
    Friend WithEvents setSMSSaveSent As System.Windows.Forms.CheckBox
    Friend WithEvents setSMSIndentBody As System.Windows.Forms.CheckBox
    Friend WithEvents setSMSTrash As System.Windows.Forms.CheckBox
    Friend WithEvents internetPanel As System.Windows.Forms.Panel
    Friend WithEvents setIEWarnSecure As System.Windows.Forms.CheckBox
    Friend WithEvents setIEWarn As System.Windows.Forms.CheckBox
    Friend WithEvents setPIECookies As System.Windows.Forms.CheckBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents setPIEConnections As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents setPIERequests As System.Windows.Forms.ComboBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents setPiePage As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents setHistoryDays As System.Windows.Forms.ComboBox
    Friend WithEvents pieWarning As System.Windows.Forms.CheckBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents pieCache As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents pieCookies As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents pieHistory As System.Windows.Forms.TextBox
    Friend WithEvents powerPanel As System.Windows.Forms.Panel
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents setBatteryScreenOut As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents setBatteryPowerOut As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents setBatteryBright As System.Windows.Forms.TrackBar
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents setACScreenOut As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents setACPowerOut As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents setACBright As System.Windows.Forms.TrackBar
    Friend WithEvents oemInfoPanel As System.Windows.Forms.Panel
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents projectName As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents projectGroup As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents projectTip As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents projectAuthor As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents projectDate As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents projectVersion As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents projectAppVersion As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents projectWebsite As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents projectFolder As System.Windows.Forms.TextBox
    Friend WithEvents projectEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents useFFF As System.Windows.Forms.CheckBox
    Friend WithEvents oemstatus As System.Windows.Forms.RichTextBox
    Friend WithEvents filesPanel As System.Windows.Forms.Panel
    Friend WithEvents filesList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader9 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents addFile As System.Windows.Forms.Button
    Friend WithEvents addShortcut As System.Windows.Forms.Button
    Friend WithEvents removeFile As System.Windows.Forms.Button
    Friend WithEvents regPanel As System.Windows.Forms.Panel
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents regBox As System.Windows.Forms.TextBox
    Friend WithEvents emailPanel As System.Windows.Forms.Panel
    Friend WithEvents popAuthRequired As System.Windows.Forms.CheckBox
    Friend WithEvents popList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader12 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader13 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader14 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader15 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader16 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader18 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader19 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader20 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader21 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader22 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader23 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader24 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader25 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader26 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader27 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader28 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader29 As System.Windows.Forms.ColumnHeader
    Friend WithEvents addPop As System.Windows.Forms.Button
    Friend WithEvents removePop As System.Windows.Forms.Button
    Friend WithEvents exchangePanel As System.Windows.Forms.Panel
    Friend WithEvents exchangeList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader30 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader31 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader32 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader33 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader34 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader35 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader36 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader37 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader38 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader39 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader40 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader41 As System.Windows.Forms.ColumnHeader
    Friend WithEvents addExchange As System.Windows.Forms.Button
    Friend WithEvents removeExchange As System.Windows.Forms.Button
    Friend WithEvents provPanel As System.Windows.Forms.Panel
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents provBox As System.Windows.Forms.TextBox
End Class
