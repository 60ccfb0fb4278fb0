<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmManual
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
        Me.components = New System.ComponentModel.Container()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  Apply visual styles and effects on windows and buttons", "Med.png")
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I want transparent windows with 3D glass effects", "High.png")
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I use Windows Media Center to play movies and multimedia", "Med.png")
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I share Media Player libraries with other networked players", "Low.png")
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I want system to index and cache files for fast searching", "High.png")
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  Some of my programs are not compatible with Windows", "Med.png")
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I use System Diagnostic and Problem Detection tools", "Med.png")
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I have a printer or use a network printer", "Med.png")
        Dim ListViewItem9 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I have a scanner or a digital camera", "Med.png")
        Dim ListViewItem10 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I use Tablet PC pen and ink functionality", "Med.png")
        Dim ListViewItem11 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I want Windows to track system activity and events", "Med.png")
        Dim ListViewItem12 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I need to start processes under alternate credentials", "Med.png")
        Dim ListViewItem13 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I want to send programs error reports to Microsoft", "High.png")
        Dim ListViewItem14 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I use Windows disk defragmenting utility", "Med.png")
        Dim ListViewItem15 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  Enable the discovery and using of Bluetooth devices", "Med.png")
        Dim ListViewItem16 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  Enable Windows to verify disk corruption spots", "Low.png")
        Dim ListViewItem17 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I run virtual operating systems using Hyper-V technology", "Low.png")
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmManual))
        Dim ListViewItem18 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I use Security Center to get system security status", "Med.png")
        Dim ListViewItem19 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I want Windows Update to check for and download new updates", "High.png")
        Dim ListViewItem20 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I use Windows Defender, I do not use another Anti-Spyware", "High.png")
        Dim ListViewItem21 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I use Windows Firewall, I do not use another firewall software", "High.png")
        Dim ListViewItem22 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I use Windows Backup to backup and restore files", "Low.png")
        Dim ListViewItem23 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  Allow remote users to modify registry settings on my computer", "High.png")
        Dim ListViewItem24 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I use encrypted network connections (VPN / IPsec)", "Low.png")
        Dim ListViewItem25 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  DHCP service (Internet connectivity)", "High.png")
        Dim ListViewItem26 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  DNS Client service (Internet connectivity)", "High.png")
        Dim ListViewItem27 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  WorkStation service (Internet connectivity)", "High.png")
        Dim ListViewItem28 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  Computer Browser service (Computer networking)", "Med.png")
        Dim ListViewItem29 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  Function Discovery Resource service (Computer networking)", "Med.png")
        Dim ListViewItem30 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  Server service (Computer networking)", "Med.png")
        Dim ListViewItem31 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  TCP/IP NetBIOS Helper service (Computer networking)", "Med.png")
        Dim ListViewItem32 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  Allow remote users to connect interactively to my computer", "Low.png")
        Dim ListViewItem33 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  Allow the discovery of UPnP devices on my home network", "Med.png")
        Dim ListViewItem34 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I want to cache offline files on my local computer", "Low.png")
        Dim ListViewItem35 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  My Network uses the IPv6 protocol", "Med.png")
        Dim ListViewItem36 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  Allow programs to create, access and modify Internet-based files", "Low.png")
        Dim ListViewItem37 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  Synchronize computer date and time to the network", "Low.png")
        Dim ListViewItem38 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem("  I use wireless network to access the Internet", "High.png")
        Me.PnlMain = New System.Windows.Forms.Panel()
        Me.BoxInfo = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.TxtSrvcPath = New System.Windows.Forms.TextBox()
        Me.TxtSrvcDescription = New System.Windows.Forms.TextBox()
        Me.TxtSrvcStatus = New System.Windows.Forms.TextBox()
        Me.TxtSrvcName = New System.Windows.Forms.TextBox()
        Me.TxtSrvcDisplay = New System.Windows.Forms.TextBox()
        Me.LblSrvcDescription = New System.Windows.Forms.Label()
        Me.LblSrvcStatus = New System.Windows.Forms.Label()
        Me.LblSrvcPath = New System.Windows.Forms.Label()
        Me.LblSrvcDisplay = New System.Windows.Forms.Label()
        Me.LblSrvcName = New System.Windows.Forms.Label()
        Me.TabMain = New System.Windows.Forms.TabControl()
        Me.TabPerformance = New System.Windows.Forms.TabPage()
        Me.CboHyperV = New System.Windows.Forms.ComboBox()
        Me.CboDiskSpot = New System.Windows.Forms.ComboBox()
        Me.CboBlueTooth = New System.Windows.Forms.ComboBox()
        Me.LstPerformance = New System.Windows.Forms.ListView()
        Me.ImgLstImpact = New System.Windows.Forms.ImageList(Me.components)
        Me.CboDefrag = New System.Windows.Forms.ComboBox()
        Me.CboErrReport = New System.Windows.Forms.ComboBox()
        Me.CboSecondLogon = New System.Windows.Forms.ComboBox()
        Me.CboSystemEvent = New System.Windows.Forms.ComboBox()
        Me.CboTabletPC = New System.Windows.Forms.ComboBox()
        Me.CboScanner = New System.Windows.Forms.ComboBox()
        Me.CboPrinter = New System.Windows.Forms.ComboBox()
        Me.CboDiagnostics = New System.Windows.Forms.ComboBox()
        Me.CboCompatibility = New System.Windows.Forms.ComboBox()
        Me.CboWinSearch = New System.Windows.Forms.ComboBox()
        Me.CboMediaShare = New System.Windows.Forms.ComboBox()
        Me.CboMediaCntr = New System.Windows.Forms.ComboBox()
        Me.CboWinAero = New System.Windows.Forms.ComboBox()
        Me.CboThemes = New System.Windows.Forms.ComboBox()
        Me.TabSecurity = New System.Windows.Forms.TabPage()
        Me.LstSecurity = New System.Windows.Forms.ListView()
        Me.CboIPSec = New System.Windows.Forms.ComboBox()
        Me.CboRmtReg = New System.Windows.Forms.ComboBox()
        Me.CboWinBackup = New System.Windows.Forms.ComboBox()
        Me.CboWinFirewall = New System.Windows.Forms.ComboBox()
        Me.CboWinDefender = New System.Windows.Forms.ComboBox()
        Me.CboWinUpdate = New System.Windows.Forms.ComboBox()
        Me.CboSecCntr = New System.Windows.Forms.ComboBox()
        Me.TabNetwork = New System.Windows.Forms.TabPage()
        Me.LstNetwork = New System.Windows.Forms.ListView()
        Me.CboWirelessNet = New System.Windows.Forms.ComboBox()
        Me.CboWinTime = New System.Windows.Forms.ComboBox()
        Me.CboWebClient = New System.Windows.Forms.ComboBox()
        Me.CboIPv6 = New System.Windows.Forms.ComboBox()
        Me.CboOfflineFiles = New System.Windows.Forms.ComboBox()
        Me.CboUPnP = New System.Windows.Forms.ComboBox()
        Me.CboTerminal = New System.Windows.Forms.ComboBox()
        Me.CboNetBIOSHelper = New System.Windows.Forms.ComboBox()
        Me.CboServer = New System.Windows.Forms.ComboBox()
        Me.CboFunctionDiscovery = New System.Windows.Forms.ComboBox()
        Me.CboComputerBrowser = New System.Windows.Forms.ComboBox()
        Me.CboWorkstation = New System.Windows.Forms.ComboBox()
        Me.CboDNS = New System.Windows.Forms.ComboBox()
        Me.CboDHCP = New System.Windows.Forms.ComboBox()
        Me.BtnOptimize = New System.Windows.Forms.Button()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BWManTuneUp = New System.ComponentModel.BackgroundWorker()
        Me.HdrMain = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.BtnLock = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.BtnSearch = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.MnuSearch = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ItmSearchEngine = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmBlackViper = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnDefaults = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.BtnCProfile = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.PnlMain.SuspendLayout()
        CType(Me.BoxInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoxInfo.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxInfo.Panel.SuspendLayout()
        Me.BoxInfo.SuspendLayout()
        Me.TabMain.SuspendLayout()
        Me.TabPerformance.SuspendLayout()
        Me.TabSecurity.SuspendLayout()
        Me.TabNetwork.SuspendLayout()
        Me.MnuSearch.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlMain
        '
        Me.PnlMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PnlMain.BackColor = System.Drawing.Color.White
        Me.PnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlMain.Controls.Add(Me.BoxInfo)
        Me.PnlMain.Controls.Add(Me.TabMain)
        Me.PnlMain.Location = New System.Drawing.Point(-2, 35)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(663, 515)
        Me.PnlMain.TabIndex = 1
        '
        'BoxInfo
        '
        Me.BoxInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BoxInfo.Location = New System.Drawing.Point(14, 421)
        Me.BoxInfo.Name = "BoxInfo"
        Me.BoxInfo.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        'BoxInfo.Panel
        '
        Me.BoxInfo.Panel.AutoScroll = True
        Me.BoxInfo.Panel.Controls.Add(Me.TxtSrvcPath)
        Me.BoxInfo.Panel.Controls.Add(Me.TxtSrvcDescription)
        Me.BoxInfo.Panel.Controls.Add(Me.TxtSrvcStatus)
        Me.BoxInfo.Panel.Controls.Add(Me.TxtSrvcName)
        Me.BoxInfo.Panel.Controls.Add(Me.TxtSrvcDisplay)
        Me.BoxInfo.Panel.Controls.Add(Me.LblSrvcDescription)
        Me.BoxInfo.Panel.Controls.Add(Me.LblSrvcStatus)
        Me.BoxInfo.Panel.Controls.Add(Me.LblSrvcPath)
        Me.BoxInfo.Panel.Controls.Add(Me.LblSrvcDisplay)
        Me.BoxInfo.Panel.Controls.Add(Me.LblSrvcName)
        Me.BoxInfo.Size = New System.Drawing.Size(630, 80)
        Me.BoxInfo.TabIndex = 0
        '
        'TxtSrvcPath
        '
        Me.TxtSrvcPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSrvcPath.BackColor = System.Drawing.Color.White
        Me.TxtSrvcPath.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSrvcPath.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TxtSrvcPath.ForeColor = System.Drawing.Color.Black
        Me.TxtSrvcPath.Location = New System.Drawing.Point(110, 100)
        Me.TxtSrvcPath.Name = "TxtSrvcPath"
        Me.TxtSrvcPath.ReadOnly = True
        Me.TxtSrvcPath.ShortcutsEnabled = False
        Me.TxtSrvcPath.Size = New System.Drawing.Size(474, 16)
        Me.TxtSrvcPath.TabIndex = 0
        Me.TxtSrvcPath.TabStop = False
        Me.TxtSrvcPath.WordWrap = False
        '
        'TxtSrvcDescription
        '
        Me.TxtSrvcDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSrvcDescription.BackColor = System.Drawing.Color.White
        Me.TxtSrvcDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSrvcDescription.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TxtSrvcDescription.ForeColor = System.Drawing.Color.Black
        Me.TxtSrvcDescription.Location = New System.Drawing.Point(110, 78)
        Me.TxtSrvcDescription.Name = "TxtSrvcDescription"
        Me.TxtSrvcDescription.ReadOnly = True
        Me.TxtSrvcDescription.ShortcutsEnabled = False
        Me.TxtSrvcDescription.Size = New System.Drawing.Size(474, 16)
        Me.TxtSrvcDescription.TabIndex = 0
        Me.TxtSrvcDescription.TabStop = False
        Me.TxtSrvcDescription.WordWrap = False
        '
        'TxtSrvcStatus
        '
        Me.TxtSrvcStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSrvcStatus.BackColor = System.Drawing.Color.White
        Me.TxtSrvcStatus.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSrvcStatus.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TxtSrvcStatus.ForeColor = System.Drawing.Color.Black
        Me.TxtSrvcStatus.Location = New System.Drawing.Point(110, 56)
        Me.TxtSrvcStatus.Name = "TxtSrvcStatus"
        Me.TxtSrvcStatus.ReadOnly = True
        Me.TxtSrvcStatus.ShortcutsEnabled = False
        Me.TxtSrvcStatus.Size = New System.Drawing.Size(474, 16)
        Me.TxtSrvcStatus.TabIndex = 0
        Me.TxtSrvcStatus.TabStop = False
        Me.TxtSrvcStatus.WordWrap = False
        '
        'TxtSrvcName
        '
        Me.TxtSrvcName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSrvcName.BackColor = System.Drawing.Color.White
        Me.TxtSrvcName.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSrvcName.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TxtSrvcName.ForeColor = System.Drawing.Color.Black
        Me.TxtSrvcName.Location = New System.Drawing.Point(110, 12)
        Me.TxtSrvcName.Name = "TxtSrvcName"
        Me.TxtSrvcName.ReadOnly = True
        Me.TxtSrvcName.ShortcutsEnabled = False
        Me.TxtSrvcName.Size = New System.Drawing.Size(474, 16)
        Me.TxtSrvcName.TabIndex = 0
        Me.TxtSrvcName.TabStop = False
        Me.TxtSrvcName.WordWrap = False
        '
        'TxtSrvcDisplay
        '
        Me.TxtSrvcDisplay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSrvcDisplay.BackColor = System.Drawing.Color.White
        Me.TxtSrvcDisplay.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSrvcDisplay.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TxtSrvcDisplay.ForeColor = System.Drawing.Color.Black
        Me.TxtSrvcDisplay.Location = New System.Drawing.Point(110, 34)
        Me.TxtSrvcDisplay.Name = "TxtSrvcDisplay"
        Me.TxtSrvcDisplay.ReadOnly = True
        Me.TxtSrvcDisplay.ShortcutsEnabled = False
        Me.TxtSrvcDisplay.Size = New System.Drawing.Size(474, 16)
        Me.TxtSrvcDisplay.TabIndex = 0
        Me.TxtSrvcDisplay.TabStop = False
        Me.TxtSrvcDisplay.WordWrap = False
        '
        'LblSrvcDescription
        '
        Me.LblSrvcDescription.AutoSize = True
        Me.LblSrvcDescription.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSrvcDescription.Location = New System.Drawing.Point(15, 78)
        Me.LblSrvcDescription.Name = "LblSrvcDescription"
        Me.LblSrvcDescription.Size = New System.Drawing.Size(74, 15)
        Me.LblSrvcDescription.TabIndex = 0
        Me.LblSrvcDescription.Text = "Description:"
        '
        'LblSrvcStatus
        '
        Me.LblSrvcStatus.AutoSize = True
        Me.LblSrvcStatus.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSrvcStatus.Location = New System.Drawing.Point(15, 56)
        Me.LblSrvcStatus.Name = "LblSrvcStatus"
        Me.LblSrvcStatus.Size = New System.Drawing.Size(45, 15)
        Me.LblSrvcStatus.TabIndex = 0
        Me.LblSrvcStatus.Text = "Status:"
        '
        'LblSrvcPath
        '
        Me.LblSrvcPath.AutoSize = True
        Me.LblSrvcPath.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSrvcPath.Location = New System.Drawing.Point(15, 100)
        Me.LblSrvcPath.Name = "LblSrvcPath"
        Me.LblSrvcPath.Size = New System.Drawing.Size(35, 15)
        Me.LblSrvcPath.TabIndex = 0
        Me.LblSrvcPath.Text = "Path:"
        '
        'LblSrvcDisplay
        '
        Me.LblSrvcDisplay.AutoSize = True
        Me.LblSrvcDisplay.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSrvcDisplay.Location = New System.Drawing.Point(15, 34)
        Me.LblSrvcDisplay.Name = "LblSrvcDisplay"
        Me.LblSrvcDisplay.Size = New System.Drawing.Size(83, 15)
        Me.LblSrvcDisplay.TabIndex = 0
        Me.LblSrvcDisplay.Text = "Display name:"
        '
        'LblSrvcName
        '
        Me.LblSrvcName.AutoSize = True
        Me.LblSrvcName.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSrvcName.Location = New System.Drawing.Point(15, 12)
        Me.LblSrvcName.Name = "LblSrvcName"
        Me.LblSrvcName.Size = New System.Drawing.Size(86, 15)
        Me.LblSrvcName.TabIndex = 0
        Me.LblSrvcName.Text = "Service name:"
        '
        'TabMain
        '
        Me.TabMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabMain.Controls.Add(Me.TabPerformance)
        Me.TabMain.Controls.Add(Me.TabSecurity)
        Me.TabMain.Controls.Add(Me.TabNetwork)
        Me.TabMain.Location = New System.Drawing.Point(14, 15)
        Me.TabMain.Name = "TabMain"
        Me.TabMain.SelectedIndex = 0
        Me.TabMain.Size = New System.Drawing.Size(630, 400)
        Me.TabMain.TabIndex = 1
        '
        'TabPerformance
        '
        Me.TabPerformance.AutoScroll = True
        Me.TabPerformance.BackColor = System.Drawing.Color.White
        Me.TabPerformance.Controls.Add(Me.CboHyperV)
        Me.TabPerformance.Controls.Add(Me.CboDiskSpot)
        Me.TabPerformance.Controls.Add(Me.CboBlueTooth)
        Me.TabPerformance.Controls.Add(Me.LstPerformance)
        Me.TabPerformance.Controls.Add(Me.CboDefrag)
        Me.TabPerformance.Controls.Add(Me.CboErrReport)
        Me.TabPerformance.Controls.Add(Me.CboSecondLogon)
        Me.TabPerformance.Controls.Add(Me.CboSystemEvent)
        Me.TabPerformance.Controls.Add(Me.CboTabletPC)
        Me.TabPerformance.Controls.Add(Me.CboScanner)
        Me.TabPerformance.Controls.Add(Me.CboPrinter)
        Me.TabPerformance.Controls.Add(Me.CboDiagnostics)
        Me.TabPerformance.Controls.Add(Me.CboCompatibility)
        Me.TabPerformance.Controls.Add(Me.CboWinSearch)
        Me.TabPerformance.Controls.Add(Me.CboMediaShare)
        Me.TabPerformance.Controls.Add(Me.CboMediaCntr)
        Me.TabPerformance.Controls.Add(Me.CboWinAero)
        Me.TabPerformance.Controls.Add(Me.CboThemes)
        Me.TabPerformance.Location = New System.Drawing.Point(4, 24)
        Me.TabPerformance.Name = "TabPerformance"
        Me.TabPerformance.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPerformance.Size = New System.Drawing.Size(622, 372)
        Me.TabPerformance.TabIndex = 0
        Me.TabPerformance.Text = "Performance"
        Me.TabPerformance.UseVisualStyleBackColor = True
        '
        'CboHyperV
        '
        Me.CboHyperV.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboHyperV.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboHyperV.FormattingEnabled = True
        Me.CboHyperV.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboHyperV.Location = New System.Drawing.Point(440, 501)
        Me.CboHyperV.Name = "CboHyperV"
        Me.CboHyperV.Size = New System.Drawing.Size(155, 23)
        Me.CboHyperV.TabIndex = 18
        Me.CboHyperV.Tag = "vmickvpexchange"
        '
        'CboDiskSpot
        '
        Me.CboDiskSpot.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboDiskSpot.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDiskSpot.FormattingEnabled = True
        Me.CboDiskSpot.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboDiskSpot.Location = New System.Drawing.Point(440, 472)
        Me.CboDiskSpot.Name = "CboDiskSpot"
        Me.CboDiskSpot.Size = New System.Drawing.Size(155, 23)
        Me.CboDiskSpot.TabIndex = 17
        Me.CboDiskSpot.Tag = "svsvc"
        '
        'CboBlueTooth
        '
        Me.CboBlueTooth.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboBlueTooth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboBlueTooth.FormattingEnabled = True
        Me.CboBlueTooth.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboBlueTooth.Location = New System.Drawing.Point(440, 443)
        Me.CboBlueTooth.Name = "CboBlueTooth"
        Me.CboBlueTooth.Size = New System.Drawing.Size(155, 23)
        Me.CboBlueTooth.TabIndex = 16
        Me.CboBlueTooth.Tag = "bthserv"
        '
        'LstPerformance
        '
        Me.LstPerformance.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.LstPerformance.BackColor = System.Drawing.Color.White
        Me.LstPerformance.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LstPerformance.ForeColor = System.Drawing.Color.Black
        ListViewItem1.Tag = "Themes"
        ListViewItem1.ToolTipText = "Impact: Medium"
        ListViewItem2.Tag = "UxSms"
        ListViewItem2.ToolTipText = "Impact: High"
        ListViewItem3.Tag = "ehstart"
        ListViewItem3.ToolTipText = "Impact: Medium"
        ListViewItem4.Tag = "WMPNetworkSvc"
        ListViewItem4.ToolTipText = "Impact: Low"
        ListViewItem5.Tag = "WSearch"
        ListViewItem5.ToolTipText = "Impact: High"
        ListViewItem6.Tag = "PcaSvc"
        ListViewItem6.ToolTipText = "Impact: Medium"
        ListViewItem7.Tag = "DPS"
        ListViewItem7.ToolTipText = "Impact: Medium"
        ListViewItem8.Tag = "Spooler"
        ListViewItem8.ToolTipText = "Impact: Medium"
        ListViewItem9.Tag = "stisvc"
        ListViewItem9.ToolTipText = "Impact: Medium"
        ListViewItem10.Tag = "TabletInputService"
        ListViewItem10.ToolTipText = "Impact: Medium"
        ListViewItem11.Tag = "SENS"
        ListViewItem11.ToolTipText = "Impact: Medium"
        ListViewItem12.Tag = "seclogon"
        ListViewItem12.ToolTipText = "Impact: Medium"
        ListViewItem13.Tag = "WerSvc"
        ListViewItem13.ToolTipText = "Impact: High"
        ListViewItem14.Tag = "defragsvc"
        ListViewItem14.ToolTipText = "Impact: Medium"
        ListViewItem15.Tag = "bthserv"
        ListViewItem15.ToolTipText = "Impact: Medium"
        ListViewItem16.Tag = "svsvc"
        ListViewItem16.ToolTipText = "Impact: Low"
        ListViewItem17.Tag = "vmickvpexchange"
        ListViewItem17.ToolTipText = "Impact: Low"
        Me.LstPerformance.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8, ListViewItem9, ListViewItem10, ListViewItem11, ListViewItem12, ListViewItem13, ListViewItem14, ListViewItem15, ListViewItem16, ListViewItem17})
        Me.LstPerformance.LabelWrap = False
        Me.LstPerformance.LargeImageList = Me.ImgLstImpact
        Me.LstPerformance.Location = New System.Drawing.Point(15, 20)
        Me.LstPerformance.MultiSelect = False
        Me.LstPerformance.Name = "LstPerformance"
        Me.LstPerformance.Scrollable = False
        Me.LstPerformance.ShowItemToolTips = True
        Me.LstPerformance.Size = New System.Drawing.Size(400, 520)
        Me.LstPerformance.TabIndex = 1
        Me.LstPerformance.TileSize = New System.Drawing.Size(380, 30)
        Me.LstPerformance.UseCompatibleStateImageBehavior = False
        Me.LstPerformance.View = System.Windows.Forms.View.Tile
        '
        'ImgLstImpact
        '
        Me.ImgLstImpact.ImageStream = CType(resources.GetObject("ImgLstImpact.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLstImpact.TransparentColor = System.Drawing.Color.White
        Me.ImgLstImpact.Images.SetKeyName(0, "Low.png")
        Me.ImgLstImpact.Images.SetKeyName(1, "Med.png")
        Me.ImgLstImpact.Images.SetKeyName(2, "High.png")
        '
        'CboDefrag
        '
        Me.CboDefrag.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboDefrag.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDefrag.FormattingEnabled = True
        Me.CboDefrag.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboDefrag.Location = New System.Drawing.Point(440, 414)
        Me.CboDefrag.Name = "CboDefrag"
        Me.CboDefrag.Size = New System.Drawing.Size(155, 23)
        Me.CboDefrag.TabIndex = 15
        Me.CboDefrag.Tag = "defragsvc"
        '
        'CboErrReport
        '
        Me.CboErrReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboErrReport.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboErrReport.FormattingEnabled = True
        Me.CboErrReport.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboErrReport.Location = New System.Drawing.Point(440, 382)
        Me.CboErrReport.Name = "CboErrReport"
        Me.CboErrReport.Size = New System.Drawing.Size(155, 23)
        Me.CboErrReport.TabIndex = 14
        Me.CboErrReport.Tag = "WerSvc"
        '
        'CboSecondLogon
        '
        Me.CboSecondLogon.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboSecondLogon.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSecondLogon.FormattingEnabled = True
        Me.CboSecondLogon.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboSecondLogon.Location = New System.Drawing.Point(440, 352)
        Me.CboSecondLogon.Name = "CboSecondLogon"
        Me.CboSecondLogon.Size = New System.Drawing.Size(155, 23)
        Me.CboSecondLogon.TabIndex = 13
        Me.CboSecondLogon.Tag = "seclogon"
        '
        'CboSystemEvent
        '
        Me.CboSystemEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboSystemEvent.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSystemEvent.FormattingEnabled = True
        Me.CboSystemEvent.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboSystemEvent.Location = New System.Drawing.Point(440, 322)
        Me.CboSystemEvent.Name = "CboSystemEvent"
        Me.CboSystemEvent.Size = New System.Drawing.Size(155, 23)
        Me.CboSystemEvent.TabIndex = 12
        Me.CboSystemEvent.Tag = "SENS"
        '
        'CboTabletPC
        '
        Me.CboTabletPC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboTabletPC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTabletPC.FormattingEnabled = True
        Me.CboTabletPC.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboTabletPC.Location = New System.Drawing.Point(440, 292)
        Me.CboTabletPC.Name = "CboTabletPC"
        Me.CboTabletPC.Size = New System.Drawing.Size(155, 23)
        Me.CboTabletPC.TabIndex = 11
        Me.CboTabletPC.Tag = "TabletInputService"
        '
        'CboScanner
        '
        Me.CboScanner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboScanner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboScanner.FormattingEnabled = True
        Me.CboScanner.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboScanner.Location = New System.Drawing.Point(440, 262)
        Me.CboScanner.Name = "CboScanner"
        Me.CboScanner.Size = New System.Drawing.Size(155, 23)
        Me.CboScanner.TabIndex = 10
        Me.CboScanner.Tag = "stisvc"
        '
        'CboPrinter
        '
        Me.CboPrinter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboPrinter.FormattingEnabled = True
        Me.CboPrinter.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboPrinter.Location = New System.Drawing.Point(440, 232)
        Me.CboPrinter.Name = "CboPrinter"
        Me.CboPrinter.Size = New System.Drawing.Size(155, 23)
        Me.CboPrinter.TabIndex = 9
        Me.CboPrinter.Tag = "Spooler"
        '
        'CboDiagnostics
        '
        Me.CboDiagnostics.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboDiagnostics.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDiagnostics.FormattingEnabled = True
        Me.CboDiagnostics.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboDiagnostics.Location = New System.Drawing.Point(440, 202)
        Me.CboDiagnostics.Name = "CboDiagnostics"
        Me.CboDiagnostics.Size = New System.Drawing.Size(155, 23)
        Me.CboDiagnostics.TabIndex = 8
        Me.CboDiagnostics.Tag = "DPS"
        '
        'CboCompatibility
        '
        Me.CboCompatibility.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboCompatibility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboCompatibility.FormattingEnabled = True
        Me.CboCompatibility.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboCompatibility.Location = New System.Drawing.Point(440, 172)
        Me.CboCompatibility.Name = "CboCompatibility"
        Me.CboCompatibility.Size = New System.Drawing.Size(155, 23)
        Me.CboCompatibility.TabIndex = 7
        Me.CboCompatibility.Tag = "PcaSvc"
        '
        'CboWinSearch
        '
        Me.CboWinSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboWinSearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWinSearch.FormattingEnabled = True
        Me.CboWinSearch.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboWinSearch.Location = New System.Drawing.Point(440, 142)
        Me.CboWinSearch.Name = "CboWinSearch"
        Me.CboWinSearch.Size = New System.Drawing.Size(155, 23)
        Me.CboWinSearch.TabIndex = 6
        Me.CboWinSearch.Tag = "WSearch"
        '
        'CboMediaShare
        '
        Me.CboMediaShare.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboMediaShare.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMediaShare.FormattingEnabled = True
        Me.CboMediaShare.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboMediaShare.Location = New System.Drawing.Point(440, 112)
        Me.CboMediaShare.Name = "CboMediaShare"
        Me.CboMediaShare.Size = New System.Drawing.Size(155, 23)
        Me.CboMediaShare.TabIndex = 5
        Me.CboMediaShare.Tag = "WMPNetworkSvc"
        '
        'CboMediaCntr
        '
        Me.CboMediaCntr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboMediaCntr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMediaCntr.FormattingEnabled = True
        Me.CboMediaCntr.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboMediaCntr.Location = New System.Drawing.Point(440, 82)
        Me.CboMediaCntr.Name = "CboMediaCntr"
        Me.CboMediaCntr.Size = New System.Drawing.Size(155, 23)
        Me.CboMediaCntr.TabIndex = 4
        Me.CboMediaCntr.Tag = "ehstart"
        '
        'CboWinAero
        '
        Me.CboWinAero.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboWinAero.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWinAero.FormattingEnabled = True
        Me.CboWinAero.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboWinAero.Location = New System.Drawing.Point(440, 52)
        Me.CboWinAero.Name = "CboWinAero"
        Me.CboWinAero.Size = New System.Drawing.Size(155, 23)
        Me.CboWinAero.TabIndex = 3
        Me.CboWinAero.Tag = "UxSms"
        '
        'CboThemes
        '
        Me.CboThemes.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboThemes.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboThemes.FormattingEnabled = True
        Me.CboThemes.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboThemes.Location = New System.Drawing.Point(440, 22)
        Me.CboThemes.Name = "CboThemes"
        Me.CboThemes.Size = New System.Drawing.Size(155, 23)
        Me.CboThemes.TabIndex = 2
        Me.CboThemes.Tag = "Themes"
        '
        'TabSecurity
        '
        Me.TabSecurity.AutoScroll = True
        Me.TabSecurity.BackColor = System.Drawing.Color.White
        Me.TabSecurity.Controls.Add(Me.LstSecurity)
        Me.TabSecurity.Controls.Add(Me.CboIPSec)
        Me.TabSecurity.Controls.Add(Me.CboRmtReg)
        Me.TabSecurity.Controls.Add(Me.CboWinBackup)
        Me.TabSecurity.Controls.Add(Me.CboWinFirewall)
        Me.TabSecurity.Controls.Add(Me.CboWinDefender)
        Me.TabSecurity.Controls.Add(Me.CboWinUpdate)
        Me.TabSecurity.Controls.Add(Me.CboSecCntr)
        Me.TabSecurity.Location = New System.Drawing.Point(4, 24)
        Me.TabSecurity.Name = "TabSecurity"
        Me.TabSecurity.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSecurity.Size = New System.Drawing.Size(622, 372)
        Me.TabSecurity.TabIndex = 1
        Me.TabSecurity.Text = "Security"
        Me.TabSecurity.UseVisualStyleBackColor = True
        '
        'LstSecurity
        '
        Me.LstSecurity.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.LstSecurity.BackColor = System.Drawing.Color.White
        Me.LstSecurity.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LstSecurity.ForeColor = System.Drawing.Color.Black
        Me.LstSecurity.HideSelection = False
        ListViewItem18.Tag = "wscsvc"
        ListViewItem18.ToolTipText = "Impact: Medium"
        ListViewItem19.Tag = "wuauserv"
        ListViewItem19.ToolTipText = "Impact: High"
        ListViewItem20.Tag = "WinDefend"
        ListViewItem20.ToolTipText = "Impact: High"
        ListViewItem21.Tag = "MpsSvc"
        ListViewItem21.ToolTipText = "Impact: High"
        ListViewItem22.Tag = "SDRSVC"
        ListViewItem22.ToolTipText = "Impact: Low"
        ListViewItem23.Tag = "RemoteRegistry"
        ListViewItem23.ToolTipText = "Impact: High"
        ListViewItem24.Tag = "PolicyAgent"
        ListViewItem24.ToolTipText = "Impact: Low"
        Me.LstSecurity.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem18, ListViewItem19, ListViewItem20, ListViewItem21, ListViewItem22, ListViewItem23, ListViewItem24})
        Me.LstSecurity.LabelWrap = False
        Me.LstSecurity.LargeImageList = Me.ImgLstImpact
        Me.LstSecurity.Location = New System.Drawing.Point(15, 20)
        Me.LstSecurity.MultiSelect = False
        Me.LstSecurity.Name = "LstSecurity"
        Me.LstSecurity.Scrollable = False
        Me.LstSecurity.ShowItemToolTips = True
        Me.LstSecurity.Size = New System.Drawing.Size(400, 220)
        Me.LstSecurity.TabIndex = 1
        Me.LstSecurity.TileSize = New System.Drawing.Size(380, 30)
        Me.LstSecurity.UseCompatibleStateImageBehavior = False
        Me.LstSecurity.View = System.Windows.Forms.View.Tile
        '
        'CboIPSec
        '
        Me.CboIPSec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboIPSec.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboIPSec.FormattingEnabled = True
        Me.CboIPSec.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboIPSec.Location = New System.Drawing.Point(440, 202)
        Me.CboIPSec.Name = "CboIPSec"
        Me.CboIPSec.Size = New System.Drawing.Size(155, 23)
        Me.CboIPSec.TabIndex = 8
        Me.CboIPSec.Tag = "PolicyAgent"
        '
        'CboRmtReg
        '
        Me.CboRmtReg.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboRmtReg.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboRmtReg.FormattingEnabled = True
        Me.CboRmtReg.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboRmtReg.Location = New System.Drawing.Point(440, 172)
        Me.CboRmtReg.Name = "CboRmtReg"
        Me.CboRmtReg.Size = New System.Drawing.Size(155, 23)
        Me.CboRmtReg.TabIndex = 7
        Me.CboRmtReg.Tag = "RemoteRegistry"
        '
        'CboWinBackup
        '
        Me.CboWinBackup.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboWinBackup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWinBackup.FormattingEnabled = True
        Me.CboWinBackup.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboWinBackup.Location = New System.Drawing.Point(440, 142)
        Me.CboWinBackup.Name = "CboWinBackup"
        Me.CboWinBackup.Size = New System.Drawing.Size(155, 23)
        Me.CboWinBackup.TabIndex = 6
        Me.CboWinBackup.Tag = "SDRSVC"
        '
        'CboWinFirewall
        '
        Me.CboWinFirewall.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboWinFirewall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWinFirewall.Enabled = False
        Me.CboWinFirewall.FormattingEnabled = True
        Me.CboWinFirewall.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboWinFirewall.Location = New System.Drawing.Point(440, 112)
        Me.CboWinFirewall.Name = "CboWinFirewall"
        Me.CboWinFirewall.Size = New System.Drawing.Size(155, 23)
        Me.CboWinFirewall.TabIndex = 5
        Me.CboWinFirewall.Tag = "MpsSvc"
        '
        'CboWinDefender
        '
        Me.CboWinDefender.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboWinDefender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWinDefender.Enabled = False
        Me.CboWinDefender.FormattingEnabled = True
        Me.CboWinDefender.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboWinDefender.Location = New System.Drawing.Point(440, 82)
        Me.CboWinDefender.Name = "CboWinDefender"
        Me.CboWinDefender.Size = New System.Drawing.Size(155, 23)
        Me.CboWinDefender.TabIndex = 4
        Me.CboWinDefender.Tag = "WinDefend"
        '
        'CboWinUpdate
        '
        Me.CboWinUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboWinUpdate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWinUpdate.Enabled = False
        Me.CboWinUpdate.FormattingEnabled = True
        Me.CboWinUpdate.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboWinUpdate.Location = New System.Drawing.Point(440, 52)
        Me.CboWinUpdate.Name = "CboWinUpdate"
        Me.CboWinUpdate.Size = New System.Drawing.Size(155, 23)
        Me.CboWinUpdate.TabIndex = 3
        Me.CboWinUpdate.Tag = "wuauserv"
        '
        'CboSecCntr
        '
        Me.CboSecCntr.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboSecCntr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSecCntr.Enabled = False
        Me.CboSecCntr.FormattingEnabled = True
        Me.CboSecCntr.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboSecCntr.Location = New System.Drawing.Point(440, 22)
        Me.CboSecCntr.Name = "CboSecCntr"
        Me.CboSecCntr.Size = New System.Drawing.Size(155, 23)
        Me.CboSecCntr.TabIndex = 2
        Me.CboSecCntr.Tag = "wscsvc"
        '
        'TabNetwork
        '
        Me.TabNetwork.AutoScroll = True
        Me.TabNetwork.BackColor = System.Drawing.Color.White
        Me.TabNetwork.Controls.Add(Me.LstNetwork)
        Me.TabNetwork.Controls.Add(Me.CboWirelessNet)
        Me.TabNetwork.Controls.Add(Me.CboWinTime)
        Me.TabNetwork.Controls.Add(Me.CboWebClient)
        Me.TabNetwork.Controls.Add(Me.CboIPv6)
        Me.TabNetwork.Controls.Add(Me.CboOfflineFiles)
        Me.TabNetwork.Controls.Add(Me.CboUPnP)
        Me.TabNetwork.Controls.Add(Me.CboTerminal)
        Me.TabNetwork.Controls.Add(Me.CboNetBIOSHelper)
        Me.TabNetwork.Controls.Add(Me.CboServer)
        Me.TabNetwork.Controls.Add(Me.CboFunctionDiscovery)
        Me.TabNetwork.Controls.Add(Me.CboComputerBrowser)
        Me.TabNetwork.Controls.Add(Me.CboWorkstation)
        Me.TabNetwork.Controls.Add(Me.CboDNS)
        Me.TabNetwork.Controls.Add(Me.CboDHCP)
        Me.TabNetwork.Location = New System.Drawing.Point(4, 24)
        Me.TabNetwork.Name = "TabNetwork"
        Me.TabNetwork.Size = New System.Drawing.Size(622, 372)
        Me.TabNetwork.TabIndex = 2
        Me.TabNetwork.Text = "Internet & Network "
        Me.TabNetwork.UseVisualStyleBackColor = True
        '
        'LstNetwork
        '
        Me.LstNetwork.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.LstNetwork.BackColor = System.Drawing.Color.White
        Me.LstNetwork.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LstNetwork.ForeColor = System.Drawing.Color.Black
        Me.LstNetwork.HideSelection = False
        ListViewItem25.Tag = "Dhcp"
        ListViewItem25.ToolTipText = "Impact: High"
        ListViewItem26.Tag = "Dnscache"
        ListViewItem26.ToolTipText = "Impact: High"
        ListViewItem27.Tag = "LanmanWorkstation"
        ListViewItem27.ToolTipText = "Impact: High"
        ListViewItem28.Tag = "Browser"
        ListViewItem28.ToolTipText = "Impact: Medium"
        ListViewItem29.Tag = "FDResPub"
        ListViewItem29.ToolTipText = "Impact: Medium"
        ListViewItem30.Tag = "LanmanServer"
        ListViewItem30.ToolTipText = "Impact: Medium"
        ListViewItem31.Tag = "lmhosts"
        ListViewItem31.ToolTipText = "Impact: Medium"
        ListViewItem32.Tag = "TermService"
        ListViewItem32.ToolTipText = "Impact: Low"
        ListViewItem33.Tag = "upnphost"
        ListViewItem33.ToolTipText = "Impact: Medium"
        ListViewItem34.Tag = "CscService"
        ListViewItem34.ToolTipText = "Impact: Low"
        ListViewItem35.Tag = "iphlpsvc"
        ListViewItem35.ToolTipText = "Impact: Medium"
        ListViewItem36.Tag = "WebClient"
        ListViewItem36.ToolTipText = "Impact: Low"
        ListViewItem37.Tag = "W32Time"
        ListViewItem37.ToolTipText = "Impact: Low"
        ListViewItem38.Tag = "Wlansvc"
        ListViewItem38.ToolTipText = "Impact: High"
        Me.LstNetwork.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem25, ListViewItem26, ListViewItem27, ListViewItem28, ListViewItem29, ListViewItem30, ListViewItem31, ListViewItem32, ListViewItem33, ListViewItem34, ListViewItem35, ListViewItem36, ListViewItem37, ListViewItem38})
        Me.LstNetwork.LabelWrap = False
        Me.LstNetwork.LargeImageList = Me.ImgLstImpact
        Me.LstNetwork.Location = New System.Drawing.Point(15, 20)
        Me.LstNetwork.MultiSelect = False
        Me.LstNetwork.Name = "LstNetwork"
        Me.LstNetwork.Scrollable = False
        Me.LstNetwork.ShowItemToolTips = True
        Me.LstNetwork.Size = New System.Drawing.Size(400, 425)
        Me.LstNetwork.TabIndex = 1
        Me.LstNetwork.TileSize = New System.Drawing.Size(380, 30)
        Me.LstNetwork.UseCompatibleStateImageBehavior = False
        Me.LstNetwork.View = System.Windows.Forms.View.Tile
        '
        'CboWirelessNet
        '
        Me.CboWirelessNet.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboWirelessNet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWirelessNet.FormattingEnabled = True
        Me.CboWirelessNet.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboWirelessNet.Location = New System.Drawing.Point(440, 412)
        Me.CboWirelessNet.Name = "CboWirelessNet"
        Me.CboWirelessNet.Size = New System.Drawing.Size(155, 23)
        Me.CboWirelessNet.TabIndex = 15
        Me.CboWirelessNet.Tag = "Wlansvc"
        '
        'CboWinTime
        '
        Me.CboWinTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboWinTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWinTime.FormattingEnabled = True
        Me.CboWinTime.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboWinTime.Location = New System.Drawing.Point(440, 382)
        Me.CboWinTime.Name = "CboWinTime"
        Me.CboWinTime.Size = New System.Drawing.Size(155, 23)
        Me.CboWinTime.TabIndex = 14
        Me.CboWinTime.Tag = "W32Time"
        '
        'CboWebClient
        '
        Me.CboWebClient.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboWebClient.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWebClient.FormattingEnabled = True
        Me.CboWebClient.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboWebClient.Location = New System.Drawing.Point(440, 352)
        Me.CboWebClient.Name = "CboWebClient"
        Me.CboWebClient.Size = New System.Drawing.Size(155, 23)
        Me.CboWebClient.TabIndex = 13
        Me.CboWebClient.Tag = "WebClient"
        '
        'CboIPv6
        '
        Me.CboIPv6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboIPv6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboIPv6.FormattingEnabled = True
        Me.CboIPv6.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboIPv6.Location = New System.Drawing.Point(440, 322)
        Me.CboIPv6.Name = "CboIPv6"
        Me.CboIPv6.Size = New System.Drawing.Size(155, 23)
        Me.CboIPv6.TabIndex = 12
        Me.CboIPv6.Tag = "iphlpsvc"
        '
        'CboOfflineFiles
        '
        Me.CboOfflineFiles.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboOfflineFiles.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboOfflineFiles.FormattingEnabled = True
        Me.CboOfflineFiles.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboOfflineFiles.Location = New System.Drawing.Point(440, 292)
        Me.CboOfflineFiles.Name = "CboOfflineFiles"
        Me.CboOfflineFiles.Size = New System.Drawing.Size(155, 23)
        Me.CboOfflineFiles.TabIndex = 11
        Me.CboOfflineFiles.Tag = "CscService"
        '
        'CboUPnP
        '
        Me.CboUPnP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboUPnP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboUPnP.FormattingEnabled = True
        Me.CboUPnP.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboUPnP.Location = New System.Drawing.Point(440, 262)
        Me.CboUPnP.Name = "CboUPnP"
        Me.CboUPnP.Size = New System.Drawing.Size(155, 23)
        Me.CboUPnP.TabIndex = 10
        Me.CboUPnP.Tag = "upnphost"
        '
        'CboTerminal
        '
        Me.CboTerminal.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboTerminal.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTerminal.FormattingEnabled = True
        Me.CboTerminal.Items.AddRange(New Object() {"Yes (Automatic Startup)", "Maybe (Manual Startup)", "No (Disabled Startup)"})
        Me.CboTerminal.Location = New System.Drawing.Point(440, 232)
        Me.CboTerminal.Name = "CboTerminal"
        Me.CboTerminal.Size = New System.Drawing.Size(155, 23)
        Me.CboTerminal.TabIndex = 9
        Me.CboTerminal.Tag = "TermService"
        '
        'CboNetBIOSHelper
        '
        Me.CboNetBIOSHelper.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboNetBIOSHelper.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboNetBIOSHelper.FormattingEnabled = True
        Me.CboNetBIOSHelper.Items.AddRange(New Object() {"Automatic Startup", "Manual Startup", "Disabled Startup"})
        Me.CboNetBIOSHelper.Location = New System.Drawing.Point(440, 202)
        Me.CboNetBIOSHelper.Name = "CboNetBIOSHelper"
        Me.CboNetBIOSHelper.Size = New System.Drawing.Size(155, 23)
        Me.CboNetBIOSHelper.TabIndex = 8
        Me.CboNetBIOSHelper.Tag = "lmhosts"
        '
        'CboServer
        '
        Me.CboServer.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboServer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboServer.FormattingEnabled = True
        Me.CboServer.Items.AddRange(New Object() {"Automatic Startup", "Manual Startup", "Disabled Startup"})
        Me.CboServer.Location = New System.Drawing.Point(440, 172)
        Me.CboServer.Name = "CboServer"
        Me.CboServer.Size = New System.Drawing.Size(155, 23)
        Me.CboServer.TabIndex = 7
        Me.CboServer.Tag = "LanmanServer"
        '
        'CboFunctionDiscovery
        '
        Me.CboFunctionDiscovery.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboFunctionDiscovery.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboFunctionDiscovery.FormattingEnabled = True
        Me.CboFunctionDiscovery.Items.AddRange(New Object() {"Automatic Startup", "Manual Startup", "Disabled Startup"})
        Me.CboFunctionDiscovery.Location = New System.Drawing.Point(440, 142)
        Me.CboFunctionDiscovery.Name = "CboFunctionDiscovery"
        Me.CboFunctionDiscovery.Size = New System.Drawing.Size(155, 23)
        Me.CboFunctionDiscovery.TabIndex = 6
        Me.CboFunctionDiscovery.Tag = "FDResPub"
        '
        'CboComputerBrowser
        '
        Me.CboComputerBrowser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboComputerBrowser.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboComputerBrowser.FormattingEnabled = True
        Me.CboComputerBrowser.Items.AddRange(New Object() {"Automatic Startup", "Manual Startup", "Disabled Startup"})
        Me.CboComputerBrowser.Location = New System.Drawing.Point(440, 112)
        Me.CboComputerBrowser.Name = "CboComputerBrowser"
        Me.CboComputerBrowser.Size = New System.Drawing.Size(155, 23)
        Me.CboComputerBrowser.TabIndex = 5
        Me.CboComputerBrowser.Tag = "Browser"
        '
        'CboWorkstation
        '
        Me.CboWorkstation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboWorkstation.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWorkstation.Enabled = False
        Me.CboWorkstation.FormattingEnabled = True
        Me.CboWorkstation.Items.AddRange(New Object() {"Automatic Startup", "Manual Startup", "Disabled Startup"})
        Me.CboWorkstation.Location = New System.Drawing.Point(440, 82)
        Me.CboWorkstation.Name = "CboWorkstation"
        Me.CboWorkstation.Size = New System.Drawing.Size(155, 23)
        Me.CboWorkstation.TabIndex = 4
        Me.CboWorkstation.Tag = "LanmanWorkstation"
        '
        'CboDNS
        '
        Me.CboDNS.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboDNS.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDNS.Enabled = False
        Me.CboDNS.FormattingEnabled = True
        Me.CboDNS.Items.AddRange(New Object() {"Automatic Startup", "Manual Startup", "Disabled Startup"})
        Me.CboDNS.Location = New System.Drawing.Point(440, 52)
        Me.CboDNS.Name = "CboDNS"
        Me.CboDNS.Size = New System.Drawing.Size(155, 23)
        Me.CboDNS.TabIndex = 3
        Me.CboDNS.Tag = "Dnscache"
        '
        'CboDHCP
        '
        Me.CboDHCP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboDHCP.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboDHCP.Enabled = False
        Me.CboDHCP.FormattingEnabled = True
        Me.CboDHCP.Items.AddRange(New Object() {"Automatic Startup", "Manual Startup", "Disabled Startup"})
        Me.CboDHCP.Location = New System.Drawing.Point(440, 22)
        Me.CboDHCP.Name = "CboDHCP"
        Me.CboDHCP.Size = New System.Drawing.Size(155, 23)
        Me.CboDHCP.TabIndex = 2
        Me.CboDHCP.Tag = "Dhcp"
        '
        'BtnOptimize
        '
        Me.BtnOptimize.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOptimize.Location = New System.Drawing.Point(471, 560)
        Me.BtnOptimize.Name = "BtnOptimize"
        Me.BtnOptimize.Size = New System.Drawing.Size(85, 25)
        Me.BtnOptimize.TabIndex = 2
        Me.BtnOptimize.Text = "&Optimize"
        Me.BtnOptimize.UseVisualStyleBackColor = True
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Location = New System.Drawing.Point(562, 560)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(85, 25)
        Me.BtnClose.TabIndex = 3
        Me.BtnClose.Text = "&Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BWManTuneUp
        '
        Me.BWManTuneUp.WorkerSupportsCancellation = True
        '
        'HdrMain
        '
        Me.HdrMain.AllowButtonSpecToolTips = True
        Me.HdrMain.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.BtnLock, Me.BtnSearch, Me.BtnDefaults, Me.BtnCProfile})
        Me.HdrMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.HdrMain.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.HdrMain.Location = New System.Drawing.Point(0, 0)
        Me.HdrMain.Name = "HdrMain"
        Me.HdrMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.HdrMain.Size = New System.Drawing.Size(659, 38)
        Me.HdrMain.StateNormal.Back.ColorStyle = CType(33, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.HdrMain.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom
        Me.HdrMain.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HdrMain.TabIndex = 0
        Me.HdrMain.TabStop = False
        Me.HdrMain.Values.Description = ""
        Me.HdrMain.Values.Heading = " Manual TuneUp"
        Me.HdrMain.Values.Image = Nothing
        '
        'BtnLock
        '
        Me.BtnLock.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Unchecked
        Me.BtnLock.Image = CType(resources.GetObject("BtnLock.Image"), System.Drawing.Image)
        Me.BtnLock.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.ButtonSpec
        Me.BtnLock.Text = " Lock"
        Me.BtnLock.ToolTipBody = "Unlock the modification of critical Windows services"
        Me.BtnLock.UniqueName = ""
        '
        'BtnSearch
        '
        Me.BtnSearch.ContextMenuStrip = Me.MnuSearch
        Me.BtnSearch.Image = CType(resources.GetObject("BtnSearch.Image"), System.Drawing.Image)
        Me.BtnSearch.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.ButtonSpec
        Me.BtnSearch.Text = " Search"
        Me.BtnSearch.ToolTipBody = "Searches the selected service information"
        Me.BtnSearch.UniqueName = ""
        '
        'MnuSearch
        '
        Me.MnuSearch.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuSearch.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItmSearchEngine, Me.ItmBlackViper})
        Me.MnuSearch.Name = "MnuSearch"
        Me.MnuSearch.Size = New System.Drawing.Size(156, 48)
        '
        'ItmSearchEngine
        '
        Me.ItmSearchEngine.Name = "ItmSearchEngine"
        Me.ItmSearchEngine.Size = New System.Drawing.Size(155, 22)
        '
        'ItmBlackViper
        '
        Me.ItmBlackViper.Name = "ItmBlackViper"
        Me.ItmBlackViper.Size = New System.Drawing.Size(155, 22)
        Me.ItmBlackViper.Text = "Microsoft Answers"
        '
        'BtnDefaults
        '
        Me.BtnDefaults.Image = CType(resources.GetObject("BtnDefaults.Image"), System.Drawing.Image)
        Me.BtnDefaults.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.ButtonSpec
        Me.BtnDefaults.Text = " Defaults"
        Me.BtnDefaults.ToolTipBody = "Sets services settings to their defaults"
        Me.BtnDefaults.UniqueName = ""
        '
        'BtnCProfile
        '
        Me.BtnCProfile.Image = CType(resources.GetObject("BtnCProfile.Image"), System.Drawing.Image)
        Me.BtnCProfile.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.ButtonSpec
        Me.BtnCProfile.Text = " New Profile"
        Me.BtnCProfile.ToolTipBody = "Creates a new Services Profile"
        Me.BtnCProfile.UniqueName = ""
        '
        'FrmManual
        '
        Me.AcceptButton = Me.BtnOptimize
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(659, 596)
        Me.ControlBox = False
        Me.Controls.Add(Me.HdrMain)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.BtnOptimize)
        Me.Controls.Add(Me.PnlMain)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmManual"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Manual TuneUp"
        Me.PnlMain.ResumeLayout(False)
        CType(Me.BoxInfo.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxInfo.Panel.ResumeLayout(False)
        Me.BoxInfo.Panel.PerformLayout()
        CType(Me.BoxInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxInfo.ResumeLayout(False)
        Me.TabMain.ResumeLayout(False)
        Me.TabPerformance.ResumeLayout(False)
        Me.TabSecurity.ResumeLayout(False)
        Me.TabNetwork.ResumeLayout(False)
        Me.MnuSearch.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents TabMain As System.Windows.Forms.TabControl
    Friend WithEvents TabSecurity As System.Windows.Forms.TabPage
    Friend WithEvents TabNetwork As System.Windows.Forms.TabPage
    Friend WithEvents TabPerformance As System.Windows.Forms.TabPage
    Friend WithEvents BWManTuneUp As System.ComponentModel.BackgroundWorker
    Friend WithEvents BtnOptimize As System.Windows.Forms.Button
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents HdrMain As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents CboThemes As System.Windows.Forms.ComboBox
    Friend WithEvents CboTabletPC As System.Windows.Forms.ComboBox
    Friend WithEvents CboScanner As System.Windows.Forms.ComboBox
    Friend WithEvents CboPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents CboDiagnostics As System.Windows.Forms.ComboBox
    Friend WithEvents CboCompatibility As System.Windows.Forms.ComboBox
    Friend WithEvents CboWinSearch As System.Windows.Forms.ComboBox
    Friend WithEvents CboMediaShare As System.Windows.Forms.ComboBox
    Friend WithEvents CboMediaCntr As System.Windows.Forms.ComboBox
    Friend WithEvents CboWinAero As System.Windows.Forms.ComboBox
    Friend WithEvents CboDefrag As System.Windows.Forms.ComboBox
    Friend WithEvents CboErrReport As System.Windows.Forms.ComboBox
    Friend WithEvents CboSecondLogon As System.Windows.Forms.ComboBox
    Friend WithEvents CboSystemEvent As System.Windows.Forms.ComboBox
    Friend WithEvents CboSecCntr As System.Windows.Forms.ComboBox
    Friend WithEvents CboIPSec As System.Windows.Forms.ComboBox
    Friend WithEvents CboRmtReg As System.Windows.Forms.ComboBox
    Friend WithEvents CboWinBackup As System.Windows.Forms.ComboBox
    Friend WithEvents CboWinFirewall As System.Windows.Forms.ComboBox
    Friend WithEvents CboWinDefender As System.Windows.Forms.ComboBox
    Friend WithEvents CboWinUpdate As System.Windows.Forms.ComboBox
    Friend WithEvents CboDHCP As System.Windows.Forms.ComboBox
    Friend WithEvents CboWorkstation As System.Windows.Forms.ComboBox
    Friend WithEvents CboDNS As System.Windows.Forms.ComboBox
    Friend WithEvents CboComputerBrowser As System.Windows.Forms.ComboBox
    Friend WithEvents CboFunctionDiscovery As System.Windows.Forms.ComboBox
    Friend WithEvents CboServer As System.Windows.Forms.ComboBox
    Friend WithEvents CboNetBIOSHelper As System.Windows.Forms.ComboBox
    Friend WithEvents CboWebClient As System.Windows.Forms.ComboBox
    Friend WithEvents CboIPv6 As System.Windows.Forms.ComboBox
    Friend WithEvents CboOfflineFiles As System.Windows.Forms.ComboBox
    Friend WithEvents CboUPnP As System.Windows.Forms.ComboBox
    Friend WithEvents CboTerminal As System.Windows.Forms.ComboBox
    Friend WithEvents CboWirelessNet As System.Windows.Forms.ComboBox
    Friend WithEvents CboWinTime As System.Windows.Forms.ComboBox
    Friend WithEvents BtnDefaults As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents LstSecurity As System.Windows.Forms.ListView
    Friend WithEvents BtnSearch As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents LstPerformance As System.Windows.Forms.ListView
    Friend WithEvents LstNetwork As System.Windows.Forms.ListView
    Friend WithEvents BtnLock As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents BtnCProfile As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents MnuSearch As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ItmSearchEngine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmBlackViper As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImgLstImpact As System.Windows.Forms.ImageList
    Friend WithEvents CboHyperV As System.Windows.Forms.ComboBox
    Friend WithEvents CboDiskSpot As System.Windows.Forms.ComboBox
    Friend WithEvents CboBlueTooth As System.Windows.Forms.ComboBox
    Friend WithEvents BoxInfo As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents LblSrvcDescription As System.Windows.Forms.Label
    Friend WithEvents LblSrvcStatus As System.Windows.Forms.Label
    Friend WithEvents LblSrvcPath As System.Windows.Forms.Label
    Friend WithEvents LblSrvcDisplay As System.Windows.Forms.Label
    Friend WithEvents LblSrvcName As System.Windows.Forms.Label
    Friend WithEvents TxtSrvcDisplay As System.Windows.Forms.TextBox
    Friend WithEvents TxtSrvcName As System.Windows.Forms.TextBox
    Friend WithEvents TxtSrvcStatus As System.Windows.Forms.TextBox
    Friend WithEvents TxtSrvcDescription As System.Windows.Forms.TextBox
    Friend WithEvents TxtSrvcPath As System.Windows.Forms.TextBox
End Class
