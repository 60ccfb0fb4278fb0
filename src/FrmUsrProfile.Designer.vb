<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUsrProfile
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmUsrProfile))
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.HdrMain = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.BoxHardware = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.BtnColHardware = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.LblPrinter = New System.Windows.Forms.Label()
        Me.LblScanner = New System.Windows.Forms.Label()
        Me.CboPrinter = New System.Windows.Forms.ComboBox()
        Me.LblTabletPC = New System.Windows.Forms.Label()
        Me.CboScanner = New System.Windows.Forms.ComboBox()
        Me.CboTabletPC = New System.Windows.Forms.ComboBox()
        Me.PnlMain = New System.Windows.Forms.FlowLayoutPanel()
        Me.BoxSecurity = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.BtnColSecurity = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.CboWinBackup = New System.Windows.Forms.ComboBox()
        Me.LblWinBackup = New System.Windows.Forms.Label()
        Me.LblWinDefender = New System.Windows.Forms.Label()
        Me.CboWinFirewall = New System.Windows.Forms.ComboBox()
        Me.CboWinDefender = New System.Windows.Forms.ComboBox()
        Me.LblWinFirewall = New System.Windows.Forms.Label()
        Me.BoxNetwork = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.BtnColNetwork = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.CboWirelessNet = New System.Windows.Forms.ComboBox()
        Me.LblWirelessNet = New System.Windows.Forms.Label()
        Me.CboNetwork = New System.Windows.Forms.ComboBox()
        Me.LblNetwork = New System.Windows.Forms.Label()
        Me.CboInternet = New System.Windows.Forms.ComboBox()
        Me.LblInternet = New System.Windows.Forms.Label()
        Me.BoxFunctions = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.BtnColFunctions = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.CboWinUpdate = New System.Windows.Forms.ComboBox()
        Me.LblWinAero = New System.Windows.Forms.Label()
        Me.LblWinUpdate = New System.Windows.Forms.Label()
        Me.CboMediaCntr = New System.Windows.Forms.ComboBox()
        Me.LblMediaCntr = New System.Windows.Forms.Label()
        Me.CboWinAero = New System.Windows.Forms.ComboBox()
        Me.CboCompatibility = New System.Windows.Forms.ComboBox()
        Me.LblCompatibility = New System.Windows.Forms.Label()
        CType(Me.BoxHardware, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoxHardware.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxHardware.Panel.SuspendLayout()
        Me.BoxHardware.SuspendLayout()
        Me.PnlMain.SuspendLayout()
        CType(Me.BoxSecurity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoxSecurity.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxSecurity.Panel.SuspendLayout()
        Me.BoxSecurity.SuspendLayout()
        CType(Me.BoxNetwork, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoxNetwork.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxNetwork.Panel.SuspendLayout()
        Me.BoxNetwork.SuspendLayout()
        CType(Me.BoxFunctions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoxFunctions.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxFunctions.Panel.SuspendLayout()
        Me.BoxFunctions.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(447, 369)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(85, 25)
        Me.BtnCancel.TabIndex = 3
        Me.BtnCancel.Text = "&Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(356, 369)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(85, 25)
        Me.BtnOK.TabIndex = 2
        Me.BtnOK.Text = "&OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'HdrMain
        '
        Me.HdrMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.HdrMain.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.HdrMain.Location = New System.Drawing.Point(0, 0)
        Me.HdrMain.Name = "HdrMain"
        Me.HdrMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.HdrMain.Size = New System.Drawing.Size(544, 47)
        Me.HdrMain.StateNormal.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.GlassTrackingSimple
        Me.HdrMain.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom
        Me.HdrMain.StateNormal.Content.Padding = New System.Windows.Forms.Padding(10, 3, -1, 3)
        Me.HdrMain.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HdrMain.TabIndex = 0
        Me.HdrMain.TabStop = False
        Me.HdrMain.Values.Description = ""
        Me.HdrMain.Values.Heading = " User Profile Settings"
        Me.HdrMain.Values.Image = CType(resources.GetObject("HdrMain.Values.Image"), System.Drawing.Image)
        '
        'BoxHardware
        '
        Me.BoxHardware.AllowButtonSpecToolTips = True
        Me.BoxHardware.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.BtnColHardware})
        Me.BoxHardware.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.BoxHardware.HeaderVisibleSecondary = False
        Me.BoxHardware.Location = New System.Drawing.Point(13, 13)
        Me.BoxHardware.Name = "BoxHardware"
        Me.BoxHardware.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        'BoxHardware.Panel
        '
        Me.BoxHardware.Panel.Controls.Add(Me.LblPrinter)
        Me.BoxHardware.Panel.Controls.Add(Me.LblScanner)
        Me.BoxHardware.Panel.Controls.Add(Me.CboPrinter)
        Me.BoxHardware.Panel.Controls.Add(Me.LblTabletPC)
        Me.BoxHardware.Panel.Controls.Add(Me.CboScanner)
        Me.BoxHardware.Panel.Controls.Add(Me.CboTabletPC)
        Me.BoxHardware.Size = New System.Drawing.Size(520, 150)
        Me.BoxHardware.StateNormal.Back.Color1 = System.Drawing.Color.White
        Me.BoxHardware.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.None
        Me.BoxHardware.StateNormal.HeaderPrimary.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.QuarterPhase
        Me.BoxHardware.StateNormal.HeaderPrimary.Border.Rounding = 2
        Me.BoxHardware.StateNormal.HeaderPrimary.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxHardware.TabIndex = 1
        Me.BoxHardware.ValuesPrimary.Heading = " Hardware"
        Me.BoxHardware.ValuesPrimary.Image = Nothing
        '
        'BtnColHardware
        '
        Me.BtnColHardware.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonMinimize
        Me.BtnColHardware.UniqueName = ""
        '
        'LblPrinter
        '
        Me.LblPrinter.AutoSize = True
        Me.LblPrinter.BackColor = System.Drawing.Color.White
        Me.LblPrinter.Location = New System.Drawing.Point(15, 22)
        Me.LblPrinter.Name = "LblPrinter"
        Me.LblPrinter.Size = New System.Drawing.Size(213, 15)
        Me.LblPrinter.TabIndex = 0
        Me.LblPrinter.Text = "I have a printer or use a network printer"
        '
        'LblScanner
        '
        Me.LblScanner.AutoSize = True
        Me.LblScanner.BackColor = System.Drawing.Color.White
        Me.LblScanner.Location = New System.Drawing.Point(15, 54)
        Me.LblScanner.Name = "LblScanner"
        Me.LblScanner.Size = New System.Drawing.Size(192, 15)
        Me.LblScanner.TabIndex = 0
        Me.LblScanner.Text = "I have a scanner or a digital camera"
        '
        'CboPrinter
        '
        Me.CboPrinter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboPrinter.FormattingEnabled = True
        Me.CboPrinter.Items.AddRange(New Object() {"Yes", "No"})
        Me.CboPrinter.Location = New System.Drawing.Point(375, 19)
        Me.CboPrinter.Name = "CboPrinter"
        Me.CboPrinter.Size = New System.Drawing.Size(125, 23)
        Me.CboPrinter.TabIndex = 1
        '
        'LblTabletPC
        '
        Me.LblTabletPC.AutoSize = True
        Me.LblTabletPC.BackColor = System.Drawing.Color.White
        Me.LblTabletPC.Location = New System.Drawing.Point(15, 86)
        Me.LblTabletPC.Name = "LblTabletPC"
        Me.LblTabletPC.Size = New System.Drawing.Size(220, 15)
        Me.LblTabletPC.TabIndex = 0
        Me.LblTabletPC.Text = "I use Tablet PC pen and ink functionality"
        '
        'CboScanner
        '
        Me.CboScanner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboScanner.FormattingEnabled = True
        Me.CboScanner.Items.AddRange(New Object() {"Yes", "No"})
        Me.CboScanner.Location = New System.Drawing.Point(375, 51)
        Me.CboScanner.Name = "CboScanner"
        Me.CboScanner.Size = New System.Drawing.Size(125, 23)
        Me.CboScanner.TabIndex = 2
        '
        'CboTabletPC
        '
        Me.CboTabletPC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTabletPC.FormattingEnabled = True
        Me.CboTabletPC.Items.AddRange(New Object() {"Yes", "No"})
        Me.CboTabletPC.Location = New System.Drawing.Point(375, 83)
        Me.CboTabletPC.Name = "CboTabletPC"
        Me.CboTabletPC.Size = New System.Drawing.Size(125, 23)
        Me.CboTabletPC.TabIndex = 3
        '
        'PnlMain
        '
        Me.PnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlMain.BackColor = System.Drawing.Color.White
        Me.PnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlMain.Controls.Add(Me.BoxHardware)
        Me.PnlMain.Controls.Add(Me.BoxSecurity)
        Me.PnlMain.Controls.Add(Me.BoxNetwork)
        Me.PnlMain.Controls.Add(Me.BoxFunctions)
        Me.PnlMain.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.PnlMain.Location = New System.Drawing.Point(-3, 43)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Padding = New System.Windows.Forms.Padding(10)
        Me.PnlMain.Size = New System.Drawing.Size(550, 320)
        Me.PnlMain.TabIndex = 1
        Me.PnlMain.WrapContents = False
        '
        'BoxSecurity
        '
        Me.BoxSecurity.AllowButtonSpecToolTips = True
        Me.BoxSecurity.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.BtnColSecurity})
        Me.BoxSecurity.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.BoxSecurity.HeaderVisibleSecondary = False
        Me.BoxSecurity.Location = New System.Drawing.Point(13, 169)
        Me.BoxSecurity.Name = "BoxSecurity"
        Me.BoxSecurity.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        'BoxSecurity.Panel
        '
        Me.BoxSecurity.Panel.Controls.Add(Me.CboWinBackup)
        Me.BoxSecurity.Panel.Controls.Add(Me.LblWinBackup)
        Me.BoxSecurity.Panel.Controls.Add(Me.LblWinDefender)
        Me.BoxSecurity.Panel.Controls.Add(Me.CboWinFirewall)
        Me.BoxSecurity.Panel.Controls.Add(Me.CboWinDefender)
        Me.BoxSecurity.Panel.Controls.Add(Me.LblWinFirewall)
        Me.BoxSecurity.Size = New System.Drawing.Size(520, 30)
        Me.BoxSecurity.StateNormal.Back.Color1 = System.Drawing.Color.White
        Me.BoxSecurity.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.None
        Me.BoxSecurity.StateNormal.HeaderPrimary.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.QuarterPhase
        Me.BoxSecurity.StateNormal.HeaderPrimary.Border.Rounding = 2
        Me.BoxSecurity.StateNormal.HeaderPrimary.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxSecurity.TabIndex = 2
        Me.BoxSecurity.ValuesPrimary.Heading = " Security"
        Me.BoxSecurity.ValuesPrimary.Image = Nothing
        '
        'BtnColSecurity
        '
        Me.BtnColSecurity.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonExpand
        Me.BtnColSecurity.UniqueName = ""
        '
        'CboWinBackup
        '
        Me.CboWinBackup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWinBackup.FormattingEnabled = True
        Me.CboWinBackup.Items.AddRange(New Object() {"Yes", "No"})
        Me.CboWinBackup.Location = New System.Drawing.Point(375, 83)
        Me.CboWinBackup.Name = "CboWinBackup"
        Me.CboWinBackup.Size = New System.Drawing.Size(125, 23)
        Me.CboWinBackup.TabIndex = 3
        '
        'LblWinBackup
        '
        Me.LblWinBackup.AutoSize = True
        Me.LblWinBackup.Location = New System.Drawing.Point(15, 86)
        Me.LblWinBackup.Name = "LblWinBackup"
        Me.LblWinBackup.Size = New System.Drawing.Size(267, 15)
        Me.LblWinBackup.TabIndex = 0
        Me.LblWinBackup.Text = "I use Windows Backup to backup and restore files"
        '
        'LblWinDefender
        '
        Me.LblWinDefender.AutoSize = True
        Me.LblWinDefender.Location = New System.Drawing.Point(15, 22)
        Me.LblWinDefender.Name = "LblWinDefender"
        Me.LblWinDefender.Size = New System.Drawing.Size(302, 15)
        Me.LblWinDefender.TabIndex = 0
        Me.LblWinDefender.Text = "I use Windows Defender, I do not use another Anti-Virus"
        '
        'CboWinFirewall
        '
        Me.CboWinFirewall.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWinFirewall.FormattingEnabled = True
        Me.CboWinFirewall.Items.AddRange(New Object() {"Yes", "No"})
        Me.CboWinFirewall.Location = New System.Drawing.Point(375, 51)
        Me.CboWinFirewall.Name = "CboWinFirewall"
        Me.CboWinFirewall.Size = New System.Drawing.Size(125, 23)
        Me.CboWinFirewall.TabIndex = 2
        '
        'CboWinDefender
        '
        Me.CboWinDefender.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWinDefender.FormattingEnabled = True
        Me.CboWinDefender.Items.AddRange(New Object() {"Yes", "No"})
        Me.CboWinDefender.Location = New System.Drawing.Point(375, 19)
        Me.CboWinDefender.Name = "CboWinDefender"
        Me.CboWinDefender.Size = New System.Drawing.Size(125, 23)
        Me.CboWinDefender.TabIndex = 1
        '
        'LblWinFirewall
        '
        Me.LblWinFirewall.AutoSize = True
        Me.LblWinFirewall.Location = New System.Drawing.Point(15, 54)
        Me.LblWinFirewall.Name = "LblWinFirewall"
        Me.LblWinFirewall.Size = New System.Drawing.Size(279, 15)
        Me.LblWinFirewall.TabIndex = 0
        Me.LblWinFirewall.Text = "I use Windows Firewall, I do not use another firewall"
        '
        'BoxNetwork
        '
        Me.BoxNetwork.AllowButtonSpecToolTips = True
        Me.BoxNetwork.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.BtnColNetwork})
        Me.BoxNetwork.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.BoxNetwork.HeaderVisibleSecondary = False
        Me.BoxNetwork.Location = New System.Drawing.Point(13, 205)
        Me.BoxNetwork.Name = "BoxNetwork"
        Me.BoxNetwork.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        'BoxNetwork.Panel
        '
        Me.BoxNetwork.Panel.Controls.Add(Me.CboWirelessNet)
        Me.BoxNetwork.Panel.Controls.Add(Me.LblWirelessNet)
        Me.BoxNetwork.Panel.Controls.Add(Me.CboNetwork)
        Me.BoxNetwork.Panel.Controls.Add(Me.LblNetwork)
        Me.BoxNetwork.Panel.Controls.Add(Me.CboInternet)
        Me.BoxNetwork.Panel.Controls.Add(Me.LblInternet)
        Me.BoxNetwork.Size = New System.Drawing.Size(520, 30)
        Me.BoxNetwork.StateNormal.Back.Color1 = System.Drawing.Color.White
        Me.BoxNetwork.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.None
        Me.BoxNetwork.StateNormal.HeaderPrimary.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.QuarterPhase
        Me.BoxNetwork.StateNormal.HeaderPrimary.Border.Rounding = 2
        Me.BoxNetwork.StateNormal.HeaderPrimary.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxNetwork.TabIndex = 3
        Me.BoxNetwork.ValuesPrimary.Heading = " Internet & Network"
        Me.BoxNetwork.ValuesPrimary.Image = Nothing
        '
        'BtnColNetwork
        '
        Me.BtnColNetwork.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonExpand
        Me.BtnColNetwork.UniqueName = ""
        '
        'CboWirelessNet
        '
        Me.CboWirelessNet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWirelessNet.FormattingEnabled = True
        Me.CboWirelessNet.Items.AddRange(New Object() {"Yes", "No"})
        Me.CboWirelessNet.Location = New System.Drawing.Point(375, 51)
        Me.CboWirelessNet.Name = "CboWirelessNet"
        Me.CboWirelessNet.Size = New System.Drawing.Size(125, 23)
        Me.CboWirelessNet.TabIndex = 2
        '
        'LblWirelessNet
        '
        Me.LblWirelessNet.AutoSize = True
        Me.LblWirelessNet.Location = New System.Drawing.Point(15, 54)
        Me.LblWirelessNet.Name = "LblWirelessNet"
        Me.LblWirelessNet.Size = New System.Drawing.Size(236, 15)
        Me.LblWirelessNet.TabIndex = 0
        Me.LblWirelessNet.Text = "I use wireless network to access the Internet"
        '
        'CboNetwork
        '
        Me.CboNetwork.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboNetwork.FormattingEnabled = True
        Me.CboNetwork.Items.AddRange(New Object() {"Yes", "No"})
        Me.CboNetwork.Location = New System.Drawing.Point(375, 83)
        Me.CboNetwork.Name = "CboNetwork"
        Me.CboNetwork.Size = New System.Drawing.Size(125, 23)
        Me.CboNetwork.TabIndex = 3
        '
        'LblNetwork
        '
        Me.LblNetwork.AutoSize = True
        Me.LblNetwork.Location = New System.Drawing.Point(15, 86)
        Me.LblNetwork.Name = "LblNetwork"
        Me.LblNetwork.Size = New System.Drawing.Size(222, 15)
        Me.LblNetwork.TabIndex = 0
        Me.LblNetwork.Text = "I share files and devices over the network"
        '
        'CboInternet
        '
        Me.CboInternet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboInternet.FormattingEnabled = True
        Me.CboInternet.Items.AddRange(New Object() {"Yes", "No"})
        Me.CboInternet.Location = New System.Drawing.Point(375, 19)
        Me.CboInternet.Name = "CboInternet"
        Me.CboInternet.Size = New System.Drawing.Size(125, 23)
        Me.CboInternet.TabIndex = 1
        '
        'LblInternet
        '
        Me.LblInternet.AutoSize = True
        Me.LblInternet.Location = New System.Drawing.Point(15, 22)
        Me.LblInternet.Name = "LblInternet"
        Me.LblInternet.Size = New System.Drawing.Size(296, 15)
        Me.LblInternet.TabIndex = 0
        Me.LblInternet.Text = "My computer is connected to a network or the Internet"
        '
        'BoxFunctions
        '
        Me.BoxFunctions.AllowButtonSpecToolTips = True
        Me.BoxFunctions.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.BtnColFunctions})
        Me.BoxFunctions.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.BoxFunctions.HeaderVisibleSecondary = False
        Me.BoxFunctions.Location = New System.Drawing.Point(13, 241)
        Me.BoxFunctions.Name = "BoxFunctions"
        Me.BoxFunctions.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        'BoxFunctions.Panel
        '
        Me.BoxFunctions.Panel.Controls.Add(Me.CboWinUpdate)
        Me.BoxFunctions.Panel.Controls.Add(Me.LblWinAero)
        Me.BoxFunctions.Panel.Controls.Add(Me.LblWinUpdate)
        Me.BoxFunctions.Panel.Controls.Add(Me.CboMediaCntr)
        Me.BoxFunctions.Panel.Controls.Add(Me.LblMediaCntr)
        Me.BoxFunctions.Panel.Controls.Add(Me.CboWinAero)
        Me.BoxFunctions.Panel.Controls.Add(Me.CboCompatibility)
        Me.BoxFunctions.Panel.Controls.Add(Me.LblCompatibility)
        Me.BoxFunctions.Size = New System.Drawing.Size(520, 30)
        Me.BoxFunctions.StateNormal.Back.Color1 = System.Drawing.Color.White
        Me.BoxFunctions.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.None
        Me.BoxFunctions.StateNormal.HeaderPrimary.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.QuarterPhase
        Me.BoxFunctions.StateNormal.HeaderPrimary.Border.Rounding = 2
        Me.BoxFunctions.StateNormal.HeaderPrimary.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxFunctions.TabIndex = 4
        Me.BoxFunctions.ValuesPrimary.Heading = " System Functions"
        Me.BoxFunctions.ValuesPrimary.Image = Nothing
        '
        'BtnColFunctions
        '
        Me.BtnColFunctions.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonExpand
        Me.BtnColFunctions.UniqueName = ""
        '
        'CboWinUpdate
        '
        Me.CboWinUpdate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWinUpdate.FormattingEnabled = True
        Me.CboWinUpdate.Items.AddRange(New Object() {"Yes", "No"})
        Me.CboWinUpdate.Location = New System.Drawing.Point(375, 115)
        Me.CboWinUpdate.Name = "CboWinUpdate"
        Me.CboWinUpdate.Size = New System.Drawing.Size(125, 23)
        Me.CboWinUpdate.TabIndex = 4
        '
        'LblWinAero
        '
        Me.LblWinAero.AutoSize = True
        Me.LblWinAero.Location = New System.Drawing.Point(15, 22)
        Me.LblWinAero.Name = "LblWinAero"
        Me.LblWinAero.Size = New System.Drawing.Size(282, 15)
        Me.LblWinAero.TabIndex = 0
        Me.LblWinAero.Text = "I want the transparent windows with 3D glass effects"
        '
        'LblWinUpdate
        '
        Me.LblWinUpdate.AutoSize = True
        Me.LblWinUpdate.Location = New System.Drawing.Point(15, 118)
        Me.LblWinUpdate.Name = "LblWinUpdate"
        Me.LblWinUpdate.Size = New System.Drawing.Size(320, 15)
        Me.LblWinUpdate.TabIndex = 0
        Me.LblWinUpdate.Text = "Allow Windows Update to download updates automatically"
        '
        'CboMediaCntr
        '
        Me.CboMediaCntr.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboMediaCntr.FormattingEnabled = True
        Me.CboMediaCntr.Items.AddRange(New Object() {"Yes", "No"})
        Me.CboMediaCntr.Location = New System.Drawing.Point(375, 83)
        Me.CboMediaCntr.Name = "CboMediaCntr"
        Me.CboMediaCntr.Size = New System.Drawing.Size(125, 23)
        Me.CboMediaCntr.TabIndex = 3
        '
        'LblMediaCntr
        '
        Me.LblMediaCntr.AutoSize = True
        Me.LblMediaCntr.Location = New System.Drawing.Point(15, 86)
        Me.LblMediaCntr.Name = "LblMediaCntr"
        Me.LblMediaCntr.Size = New System.Drawing.Size(237, 15)
        Me.LblMediaCntr.TabIndex = 0
        Me.LblMediaCntr.Text = "I use Windows Media Center to play movies"
        '
        'CboWinAero
        '
        Me.CboWinAero.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboWinAero.FormattingEnabled = True
        Me.CboWinAero.Items.AddRange(New Object() {"Yes", "No"})
        Me.CboWinAero.Location = New System.Drawing.Point(375, 19)
        Me.CboWinAero.Name = "CboWinAero"
        Me.CboWinAero.Size = New System.Drawing.Size(125, 23)
        Me.CboWinAero.TabIndex = 1
        '
        'CboCompatibility
        '
        Me.CboCompatibility.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboCompatibility.FormattingEnabled = True
        Me.CboCompatibility.Items.AddRange(New Object() {"Yes", "No"})
        Me.CboCompatibility.Location = New System.Drawing.Point(375, 51)
        Me.CboCompatibility.Name = "CboCompatibility"
        Me.CboCompatibility.Size = New System.Drawing.Size(125, 23)
        Me.CboCompatibility.TabIndex = 2
        '
        'LblCompatibility
        '
        Me.LblCompatibility.AutoSize = True
        Me.LblCompatibility.Location = New System.Drawing.Point(15, 54)
        Me.LblCompatibility.Name = "LblCompatibility"
        Me.LblCompatibility.Size = New System.Drawing.Size(306, 15)
        Me.LblCompatibility.TabIndex = 0
        Me.LblCompatibility.Text = "Some of my programs are not compatible with Windows"
        '
        'FrmUsrProfile
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(544, 407)
        Me.Controls.Add(Me.HdrMain)
        Me.Controls.Add(Me.PnlMain)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnOK)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUsrProfile"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Profile"
        CType(Me.BoxHardware.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxHardware.Panel.ResumeLayout(False)
        Me.BoxHardware.Panel.PerformLayout()
        CType(Me.BoxHardware, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxHardware.ResumeLayout(False)
        Me.PnlMain.ResumeLayout(False)
        CType(Me.BoxSecurity.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxSecurity.Panel.ResumeLayout(False)
        Me.BoxSecurity.Panel.PerformLayout()
        CType(Me.BoxSecurity, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxSecurity.ResumeLayout(False)
        CType(Me.BoxNetwork.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxNetwork.Panel.ResumeLayout(False)
        Me.BoxNetwork.Panel.PerformLayout()
        CType(Me.BoxNetwork, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxNetwork.ResumeLayout(False)
        CType(Me.BoxFunctions.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxFunctions.Panel.ResumeLayout(False)
        Me.BoxFunctions.Panel.PerformLayout()
        CType(Me.BoxFunctions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxFunctions.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents HdrMain As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents BoxHardware As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents LblPrinter As System.Windows.Forms.Label
    Friend WithEvents LblScanner As System.Windows.Forms.Label
    Friend WithEvents CboPrinter As System.Windows.Forms.ComboBox
    Friend WithEvents LblTabletPC As System.Windows.Forms.Label
    Friend WithEvents CboScanner As System.Windows.Forms.ComboBox
    Friend WithEvents CboTabletPC As System.Windows.Forms.ComboBox
    Friend WithEvents PnlMain As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents BoxSecurity As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents CboWinBackup As System.Windows.Forms.ComboBox
    Friend WithEvents LblWinBackup As System.Windows.Forms.Label
    Friend WithEvents LblWinDefender As System.Windows.Forms.Label
    Friend WithEvents CboWinFirewall As System.Windows.Forms.ComboBox
    Friend WithEvents CboWinDefender As System.Windows.Forms.ComboBox
    Friend WithEvents LblWinFirewall As System.Windows.Forms.Label
    Friend WithEvents BoxNetwork As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents CboWirelessNet As System.Windows.Forms.ComboBox
    Friend WithEvents LblWirelessNet As System.Windows.Forms.Label
    Friend WithEvents CboNetwork As System.Windows.Forms.ComboBox
    Friend WithEvents LblNetwork As System.Windows.Forms.Label
    Friend WithEvents CboInternet As System.Windows.Forms.ComboBox
    Friend WithEvents LblInternet As System.Windows.Forms.Label
    Friend WithEvents BoxFunctions As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents CboWinUpdate As System.Windows.Forms.ComboBox
    Friend WithEvents LblWinAero As System.Windows.Forms.Label
    Friend WithEvents LblWinUpdate As System.Windows.Forms.Label
    Friend WithEvents CboMediaCntr As System.Windows.Forms.ComboBox
    Friend WithEvents LblMediaCntr As System.Windows.Forms.Label
    Friend WithEvents CboWinAero As System.Windows.Forms.ComboBox
    Friend WithEvents CboCompatibility As System.Windows.Forms.ComboBox
    Friend WithEvents LblCompatibility As System.Windows.Forms.Label
    Friend WithEvents BtnColHardware As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnColSecurity As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnColNetwork As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnColFunctions As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
End Class
