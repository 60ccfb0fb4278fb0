<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGameMode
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmGameMode))
        Me.PnlMain = New System.Windows.Forms.Panel()
        Me.BtnSwitch = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.BoxProfile = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.BtnCheckAll = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnUncheckAll = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.LnkGameFire = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.ChkWinTasks = New System.Windows.Forms.CheckBox()
        Me.ChkMemDefrag = New System.Windows.Forms.CheckBox()
        Me.LblAdvanced = New System.Windows.Forms.Label()
        Me.LblSpc = New System.Windows.Forms.Label()
        Me.ChkDefrag = New System.Windows.Forms.CheckBox()
        Me.LblHardware = New System.Windows.Forms.Label()
        Me.ChkDiagnostics = New System.Windows.Forms.CheckBox()
        Me.ChkThemes = New System.Windows.Forms.CheckBox()
        Me.ChkOther = New System.Windows.Forms.CheckBox()
        Me.ChkAero = New System.Windows.Forms.CheckBox()
        Me.ChkNetwork = New System.Windows.Forms.CheckBox()
        Me.ChkTabletPC = New System.Windows.Forms.CheckBox()
        Me.ChkWinUpdate = New System.Windows.Forms.CheckBox()
        Me.ChkWinSearch = New System.Windows.Forms.CheckBox()
        Me.ChkMediaCntr = New System.Windows.Forms.CheckBox()
        Me.LblEffects = New System.Windows.Forms.Label()
        Me.ChkScanner = New System.Windows.Forms.CheckBox()
        Me.LblFunctions = New System.Windows.Forms.Label()
        Me.ChkPrinter = New System.Windows.Forms.CheckBox()
        Me.LblIntro = New System.Windows.Forms.Label()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BWGameMode = New System.ComponentModel.BackgroundWorker()
        Me.TipGameMode = New System.Windows.Forms.ToolTip(Me.components)
        Me.HdrMain = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.BtnWinTools = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.MnuWinTools = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ItmDisplay = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sprtr1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ItmMouse = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmKeyboard = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sprtr2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ItmPower = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmStartup = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmSysPerform = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sprtr3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ItmTaskMngr = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmGameCntrl = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmDirectX = New System.Windows.Forms.ToolStripMenuItem()
        Me.PnlMain.SuspendLayout()
        CType(Me.BoxProfile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoxProfile.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxProfile.Panel.SuspendLayout()
        Me.BoxProfile.SuspendLayout()
        Me.MnuWinTools.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlMain
        '
        Me.PnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlMain.BackColor = System.Drawing.Color.White
        Me.PnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlMain.Controls.Add(Me.BtnSwitch)
        Me.PnlMain.Controls.Add(Me.BoxProfile)
        Me.PnlMain.Controls.Add(Me.LblIntro)
        Me.PnlMain.Location = New System.Drawing.Point(-2, 35)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(663, 515)
        Me.PnlMain.TabIndex = 1
        '
        'BtnSwitch
        '
        Me.BtnSwitch.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BtnSwitch.Location = New System.Drawing.Point(222, 435)
        Me.BtnSwitch.Name = "BtnSwitch"
        Me.BtnSwitch.OverrideDefault.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.SparkleApplication
        Me.BtnSwitch.OverrideDefault.Border.Rounding = 2
        Me.BtnSwitch.OverrideDefault.Content.ShortText.Color1 = System.Drawing.Color.Black
        Me.BtnSwitch.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSwitch.OverrideFocus.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.SparkleApplication
        Me.BtnSwitch.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSwitch.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleOrange
        Me.BtnSwitch.Size = New System.Drawing.Size(215, 50)
        Me.BtnSwitch.StateNormal.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.SparkleApplication
        Me.BtnSwitch.StateNormal.Border.Rounding = 2
        Me.BtnSwitch.StateNormal.Content.ShortText.Color1 = System.Drawing.Color.Black
        Me.BtnSwitch.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSwitch.StatePressed.Border.Rounding = 2
        Me.BtnSwitch.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSwitch.StateTracking.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.SparkleOrange
        Me.BtnSwitch.StateTracking.Border.Rounding = 2
        Me.BtnSwitch.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnSwitch.TabIndex = 2
        Me.BtnSwitch.Values.Text = "Switch to Gaming Mode"
        '
        'BoxProfile
        '
        Me.BoxProfile.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BoxProfile.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.BtnCheckAll, Me.BtnUncheckAll})
        Me.BoxProfile.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.PanelAlternate
        Me.BoxProfile.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.BoxProfile.HeaderVisibleSecondary = False
        Me.BoxProfile.Location = New System.Drawing.Point(39, 125)
        Me.BoxProfile.Name = "BoxProfile"
        Me.BoxProfile.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleOrange
        '
        'BoxProfile.Panel
        '
        Me.BoxProfile.Panel.AutoScroll = True
        Me.BoxProfile.Panel.Controls.Add(Me.LnkGameFire)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkWinTasks)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkMemDefrag)
        Me.BoxProfile.Panel.Controls.Add(Me.LblAdvanced)
        Me.BoxProfile.Panel.Controls.Add(Me.LblSpc)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkDefrag)
        Me.BoxProfile.Panel.Controls.Add(Me.LblHardware)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkDiagnostics)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkThemes)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkOther)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkAero)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkNetwork)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkTabletPC)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkWinUpdate)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkWinSearch)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkMediaCntr)
        Me.BoxProfile.Panel.Controls.Add(Me.LblEffects)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkScanner)
        Me.BoxProfile.Panel.Controls.Add(Me.LblFunctions)
        Me.BoxProfile.Panel.Controls.Add(Me.ChkPrinter)
        Me.BoxProfile.Size = New System.Drawing.Size(580, 285)
        Me.BoxProfile.StateNormal.Back.Color1 = System.Drawing.Color.WhiteSmoke
        Me.BoxProfile.StateNormal.HeaderPrimary.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.ControlGroupTask
        Me.BoxProfile.StateNormal.HeaderPrimary.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxProfile.TabIndex = 1
        Me.BoxProfile.ValuesPrimary.Heading = " Gaming Profile"
        Me.BoxProfile.ValuesPrimary.Image = Nothing
        '
        'BtnCheckAll
        '
        Me.BtnCheckAll.Image = CType(resources.GetObject("BtnCheckAll.Image"), System.Drawing.Image)
        Me.BtnCheckAll.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Standalone
        Me.BtnCheckAll.Text = " Check All"
        Me.BtnCheckAll.UniqueName = ""
        '
        'BtnUncheckAll
        '
        Me.BtnUncheckAll.Image = CType(resources.GetObject("BtnUncheckAll.Image"), System.Drawing.Image)
        Me.BtnUncheckAll.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Standalone
        Me.BtnUncheckAll.Text = " Uncheck All"
        Me.BtnUncheckAll.UniqueName = ""
        '
        'LnkGameFire
        '
        Me.LnkGameFire.LinkBehavior = ComponentFactory.Krypton.Toolkit.KryptonLinkBehavior.HoverUnderline
        Me.LnkGameFire.Location = New System.Drawing.Point(28, 544)
        Me.LnkGameFire.Name = "LnkGameFire"
        Me.LnkGameFire.OverrideFocus.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.LnkGameFire.OverrideNotVisited.ShortText.Color1 = System.Drawing.Color.MediumBlue
        Me.LnkGameFire.OverridePressed.ShortText.Color1 = System.Drawing.Color.RoyalBlue
        Me.LnkGameFire.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleBlue
        Me.LnkGameFire.Size = New System.Drawing.Size(198, 20)
        Me.LnkGameFire.StateNormal.ShortText.Color1 = System.Drawing.Color.MediumBlue
        Me.LnkGameFire.TabIndex = 0
        Me.LnkGameFire.TabStop = False
        Me.LnkGameFire.Values.Text = "Click for Free Games Online"
        '
        'ChkWinTasks
        '
        Me.ChkWinTasks.AutoSize = True
        Me.ChkWinTasks.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkWinTasks.Location = New System.Drawing.Point(35, 506)
        Me.ChkWinTasks.Name = "ChkWinTasks"
        Me.ChkWinTasks.Size = New System.Drawing.Size(212, 19)
        Me.ChkWinTasks.TabIndex = 14
        Me.ChkWinTasks.Text = "Optimize Windows scheduled tasks"
        Me.TipGameMode.SetToolTip(Me.ChkWinTasks, "Unnecessary Windows scheduled tasks will be temporary suspend")
        Me.ChkWinTasks.UseVisualStyleBackColor = False
        '
        'ChkMemDefrag
        '
        Me.ChkMemDefrag.AutoSize = True
        Me.ChkMemDefrag.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkMemDefrag.Location = New System.Drawing.Point(35, 481)
        Me.ChkMemDefrag.Name = "ChkMemDefrag"
        Me.ChkMemDefrag.Size = New System.Drawing.Size(311, 19)
        Me.ChkMemDefrag.TabIndex = 13
        Me.ChkMemDefrag.Text = "Defrag system memory to free up computer resources"
        Me.TipGameMode.SetToolTip(Me.ChkMemDefrag, "Free system memory form unnecessary data to save" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "memory space for running your games.")
        Me.ChkMemDefrag.UseVisualStyleBackColor = False
        '
        'LblAdvanced
        '
        Me.LblAdvanced.AutoSize = True
        Me.LblAdvanced.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblAdvanced.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAdvanced.ForeColor = System.Drawing.Color.Navy
        Me.LblAdvanced.Location = New System.Drawing.Point(25, 450)
        Me.LblAdvanced.Name = "LblAdvanced"
        Me.LblAdvanced.Size = New System.Drawing.Size(118, 17)
        Me.LblAdvanced.TabIndex = 0
        Me.LblAdvanced.Text = "Advanced Settings:"
        '
        'LblSpc
        '
        Me.LblSpc.AutoSize = True
        Me.LblSpc.Location = New System.Drawing.Point(279, 565)
        Me.LblSpc.Name = "LblSpc"
        Me.LblSpc.Size = New System.Drawing.Size(0, 15)
        Me.LblSpc.TabIndex = 0
        '
        'ChkDefrag
        '
        Me.ChkDefrag.AutoSize = True
        Me.ChkDefrag.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkDefrag.Location = New System.Drawing.Point(35, 364)
        Me.ChkDefrag.Name = "ChkDefrag"
        Me.ChkDefrag.Size = New System.Drawing.Size(244, 19)
        Me.ChkDefrag.TabIndex = 10
        Me.ChkDefrag.Text = "Suspend scheduled disk &defragmentation"
        Me.TipGameMode.SetToolTip(Me.ChkDefrag, "Scheduled defragmentation of your hard disk and" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "other hard disk ma" & _
        "nagement tools will be temporary" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "suspended to save computer power.")
        Me.ChkDefrag.UseVisualStyleBackColor = False
        '
        'LblHardware
        '
        Me.LblHardware.AutoSize = True
        Me.LblHardware.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblHardware.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHardware.ForeColor = System.Drawing.Color.Navy
        Me.LblHardware.Location = New System.Drawing.Point(25, 22)
        Me.LblHardware.Name = "LblHardware"
        Me.LblHardware.Size = New System.Drawing.Size(68, 17)
        Me.LblHardware.TabIndex = 0
        Me.LblHardware.Text = "Hardware:"
        '
        'ChkDiagnostics
        '
        Me.ChkDiagnostics.AutoSize = True
        Me.ChkDiagnostics.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkDiagnostics.Location = New System.Drawing.Point(35, 389)
        Me.ChkDiagnostics.Name = "ChkDiagnostics"
        Me.ChkDiagnostics.Size = New System.Drawing.Size(224, 19)
        Me.ChkDiagnostics.TabIndex = 11
        Me.ChkDiagnostics.Text = "Turn off &Windows Diagnostics service"
        Me.TipGameMode.SetToolTip(Me.ChkDiagnostics, "Windows Diagnostics and problem detection tools will be turned off")
        Me.ChkDiagnostics.UseVisualStyleBackColor = False
        '
        'ChkThemes
        '
        Me.ChkThemes.AutoSize = True
        Me.ChkThemes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkThemes.Location = New System.Drawing.Point(35, 170)
        Me.ChkThemes.Name = "ChkThemes"
        Me.ChkThemes.Size = New System.Drawing.Size(201, 19)
        Me.ChkThemes.TabIndex = 4
        Me.ChkThemes.Text = "Switch to classic Windows t&heme"
        Me.TipGameMode.SetToolTip(Me.ChkThemes, "Use classic Windows style for the appearance of windows, menus and buttons")
        Me.ChkThemes.UseVisualStyleBackColor = False
        '
        'ChkOther
        '
        Me.ChkOther.AutoSize = True
        Me.ChkOther.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkOther.Location = New System.Drawing.Point(35, 414)
        Me.ChkOther.Name = "ChkOther"
        Me.ChkOther.Size = New System.Drawing.Size(253, 19)
        Me.ChkOther.TabIndex = 12
        Me.ChkOther.Text = "Turn off other unneeded Windows &features"
        Me.TipGameMode.SetToolTip(Me.ChkOther, "This will turn off many of Windows features that" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "known to be unneeded for normal use.")
        Me.ChkOther.UseVisualStyleBackColor = False
        '
        'ChkAero
        '
        Me.ChkAero.AutoSize = True
        Me.ChkAero.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkAero.Location = New System.Drawing.Point(35, 195)
        Me.ChkAero.Name = "ChkAero"
        Me.ChkAero.Size = New System.Drawing.Size(292, 19)
        Me.ChkAero.TabIndex = 5
        Me.ChkAero.Text = "Turn off transparent windows with &3D glass effects"
        Me.TipGameMode.SetToolTip(Me.ChkAero, "Complex transparent, 3D effects and taskbar's thumbnails will be turned off")
        Me.ChkAero.UseVisualStyleBackColor = False
        '
        'ChkNetwork
        '
        Me.ChkNetwork.AutoSize = True
        Me.ChkNetwork.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkNetwork.Location = New System.Drawing.Point(35, 264)
        Me.ChkNetwork.Name = "ChkNetwork"
        Me.ChkNetwork.Size = New System.Drawing.Size(304, 19)
        Me.ChkNetwork.TabIndex = 6
        Me.ChkNetwork.Text = "Turn off accessing and sharing files over the &network"
        Me.TipGameMode.SetToolTip(Me.ChkNetwork, "You will not be able to share files and devices over your network" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and you will not" & _
        " be able to access shared resources.")
        Me.ChkNetwork.UseVisualStyleBackColor = False
        '
        'ChkTabletPC
        '
        Me.ChkTabletPC.AutoSize = True
        Me.ChkTabletPC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkTabletPC.Location = New System.Drawing.Point(35, 102)
        Me.ChkTabletPC.Name = "ChkTabletPC"
        Me.ChkTabletPC.Size = New System.Drawing.Size(211, 19)
        Me.ChkTabletPC.TabIndex = 3
        Me.ChkTabletPC.Text = "Limit support for &Tablet PC devices"
        Me.TipGameMode.SetToolTip(Me.ChkTabletPC, "You will not be able to use Tablet PC devices like" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the pen and other input devices.")
        Me.ChkTabletPC.UseVisualStyleBackColor = False
        '
        'ChkWinUpdate
        '
        Me.ChkWinUpdate.AutoSize = True
        Me.ChkWinUpdate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkWinUpdate.Location = New System.Drawing.Point(35, 339)
        Me.ChkWinUpdate.Name = "ChkWinUpdate"
        Me.ChkWinUpdate.Size = New System.Drawing.Size(223, 19)
        Me.ChkWinUpdate.TabIndex = 9
        Me.ChkWinUpdate.Text = "Suspend &Automatic Windows Update"
        Me.TipGameMode.SetToolTip(Me.ChkWinUpdate, "Automatic Windows Update which runs in the background" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "will be temporary suspended t" & _
        "o save computer power.")
        Me.ChkWinUpdate.UseVisualStyleBackColor = False
        '
        'ChkWinSearch
        '
        Me.ChkWinSearch.AutoSize = True
        Me.ChkWinSearch.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkWinSearch.Location = New System.Drawing.Point(35, 289)
        Me.ChkWinSearch.Name = "ChkWinSearch"
        Me.ChkWinSearch.Size = New System.Drawing.Size(290, 19)
        Me.ChkWinSearch.TabIndex = 7
        Me.ChkWinSearch.Text = "Turn off Windows searching and &indexing services"
        Me.TipGameMode.SetToolTip(Me.ChkWinSearch, "Indexing of your files and e-mails will be turned off to save computer power")
        Me.ChkWinSearch.UseVisualStyleBackColor = False
        '
        'ChkMediaCntr
        '
        Me.ChkMediaCntr.AutoSize = True
        Me.ChkMediaCntr.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkMediaCntr.Location = New System.Drawing.Point(35, 314)
        Me.ChkMediaCntr.Name = "ChkMediaCntr"
        Me.ChkMediaCntr.Size = New System.Drawing.Size(239, 19)
        Me.ChkMediaCntr.TabIndex = 8
        Me.ChkMediaCntr.Text = "Turn off Windows &Media Center services"
        Me.TipGameMode.SetToolTip(Me.ChkMediaCntr, "Windows Media Center functions like recording of TV programs" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "and TV and FM broadcast r" & _
        "eception will be turned off.")
        Me.ChkMediaCntr.UseVisualStyleBackColor = False
        '
        'LblEffects
        '
        Me.LblEffects.AutoSize = True
        Me.LblEffects.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblEffects.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblEffects.ForeColor = System.Drawing.Color.Navy
        Me.LblEffects.Location = New System.Drawing.Point(25, 140)
        Me.LblEffects.Name = "LblEffects"
        Me.LblEffects.Size = New System.Drawing.Size(87, 17)
        Me.LblEffects.TabIndex = 0
        Me.LblEffects.Text = "Visual Effects:"
        '
        'ChkScanner
        '
        Me.ChkScanner.AutoSize = True
        Me.ChkScanner.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkScanner.Location = New System.Drawing.Point(35, 77)
        Me.ChkScanner.Name = "ChkScanner"
        Me.ChkScanner.Size = New System.Drawing.Size(270, 19)
        Me.ChkScanner.TabIndex = 2
        Me.ChkScanner.Text = "Limit support for digital cameras and &scanners"
        Me.TipGameMode.SetToolTip(Me.ChkScanner, "You will not be able to import or scan images" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "from your digital camera.")
        Me.ChkScanner.UseVisualStyleBackColor = False
        '
        'LblFunctions
        '
        Me.LblFunctions.AutoSize = True
        Me.LblFunctions.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LblFunctions.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblFunctions.ForeColor = System.Drawing.Color.Navy
        Me.LblFunctions.Location = New System.Drawing.Point(25, 235)
        Me.LblFunctions.Name = "LblFunctions"
        Me.LblFunctions.Size = New System.Drawing.Size(122, 17)
        Me.LblFunctions.TabIndex = 0
        Me.LblFunctions.Text = "Windows Functions:"
        '
        'ChkPrinter
        '
        Me.ChkPrinter.AutoSize = True
        Me.ChkPrinter.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ChkPrinter.Location = New System.Drawing.Point(35, 52)
        Me.ChkPrinter.Name = "ChkPrinter"
        Me.ChkPrinter.Size = New System.Drawing.Size(270, 19)
        Me.ChkPrinter.TabIndex = 1
        Me.ChkPrinter.Text = "Limit support for &printers and network printers"
        Me.TipGameMode.SetToolTip(Me.ChkPrinter, "You will not be able to use your printer or a network printer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "during Gaming Mode.")
        Me.ChkPrinter.UseVisualStyleBackColor = False
        '
        'LblIntro
        '
        Me.LblIntro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblIntro.Location = New System.Drawing.Point(16, 23)
        Me.LblIntro.Name = "LblIntro"
        Me.LblIntro.Size = New System.Drawing.Size(630, 90)
        Me.LblIntro.TabIndex = 0
        Me.LblIntro.Text = resources.GetString("LblIntro.Text")
        '
        'BtnClose
        '
        Me.BtnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnClose.Location = New System.Drawing.Point(562, 560)
        Me.BtnClose.Name = "BtnClose"
        Me.BtnClose.Size = New System.Drawing.Size(85, 25)
        Me.BtnClose.TabIndex = 2
        Me.BtnClose.Text = "&Close"
        Me.BtnClose.UseVisualStyleBackColor = True
        '
        'BWGameMode
        '
        '
        'TipGameMode
        '
        Me.TipGameMode.AutomaticDelay = 150
        Me.TipGameMode.AutoPopDelay = 5000
        Me.TipGameMode.InitialDelay = 150
        Me.TipGameMode.ReshowDelay = 50
        Me.TipGameMode.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        Me.TipGameMode.ToolTipTitle = "Gaming Profile"
        '
        'HdrMain
        '
        Me.HdrMain.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.BtnWinTools})
        Me.HdrMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.HdrMain.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.HdrMain.Location = New System.Drawing.Point(0, 0)
        Me.HdrMain.Name = "HdrMain"
        Me.HdrMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleOrange
        Me.HdrMain.Size = New System.Drawing.Size(659, 38)
        Me.HdrMain.StateNormal.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.SparkleOrange
        Me.HdrMain.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom
        Me.HdrMain.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HdrMain.TabIndex = 0
        Me.HdrMain.TabStop = False
        Me.HdrMain.Values.Description = ""
        Me.HdrMain.Values.Heading = " Gaming Mode"
        Me.HdrMain.Values.Image = Nothing
        '
        'BtnWinTools
        '
        Me.BtnWinTools.ContextMenuStrip = Me.MnuWinTools
        Me.BtnWinTools.Image = CType(resources.GetObject("BtnWinTools.Image"), System.Drawing.Image)
        Me.BtnWinTools.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Standalone
        Me.BtnWinTools.Text = " Windows Tools"
        Me.BtnWinTools.UniqueName = ""
        '
        'MnuWinTools
        '
        Me.MnuWinTools.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuWinTools.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItmDisplay, Me.Sprtr1, Me.ItmMouse, Me.ItmKeyboard, Me.Sprtr2, Me.ItmPower, Me.ItmStartup, Me.ItmSysPerform, Me.Sprtr3, Me.ItmTaskMngr, Me.ItmGameCntrl, Me.ItmDirectX})
        Me.MnuWinTools.Name = "MnuWinTools"
        Me.MnuWinTools.Size = New System.Drawing.Size(189, 220)
        '
        'ItmDisplay
        '
        Me.ItmDisplay.Name = "ItmDisplay"
        Me.ItmDisplay.Size = New System.Drawing.Size(188, 22)
        Me.ItmDisplay.Text = "Display Settings"
        '
        'Sprtr1
        '
        Me.Sprtr1.Name = "Sprtr1"
        Me.Sprtr1.Size = New System.Drawing.Size(185, 6)
        '
        'ItmMouse
        '
        Me.ItmMouse.Name = "ItmMouse"
        Me.ItmMouse.Size = New System.Drawing.Size(188, 22)
        Me.ItmMouse.Text = "Mouse Properties"
        '
        'ItmKeyboard
        '
        Me.ItmKeyboard.Name = "ItmKeyboard"
        Me.ItmKeyboard.Size = New System.Drawing.Size(188, 22)
        Me.ItmKeyboard.Text = "Keyboard Properties"
        '
        'Sprtr2
        '
        Me.Sprtr2.Name = "Sprtr2"
        Me.Sprtr2.Size = New System.Drawing.Size(185, 6)
        '
        'ItmPower
        '
        Me.ItmPower.Name = "ItmPower"
        Me.ItmPower.Size = New System.Drawing.Size(188, 22)
        Me.ItmPower.Text = "Power Options"
        '
        'ItmStartup
        '
        Me.ItmStartup.Name = "ItmStartup"
        Me.ItmStartup.Size = New System.Drawing.Size(188, 22)
        Me.ItmStartup.Text = "Startup Programs"
        '
        'ItmSysPerform
        '
        Me.ItmSysPerform.Name = "ItmSysPerform"
        Me.ItmSysPerform.Size = New System.Drawing.Size(188, 22)
        Me.ItmSysPerform.Text = "Performance Monitor"
        '
        'Sprtr3
        '
        Me.Sprtr3.Name = "Sprtr3"
        Me.Sprtr3.Size = New System.Drawing.Size(185, 6)
        '
        'ItmTaskMngr
        '
        Me.ItmTaskMngr.Name = "ItmTaskMngr"
        Me.ItmTaskMngr.Size = New System.Drawing.Size(188, 22)
        Me.ItmTaskMngr.Text = "Task Manager"
        '
        'ItmGameCntrl
        '
        Me.ItmGameCntrl.Name = "ItmGameCntrl"
        Me.ItmGameCntrl.Size = New System.Drawing.Size(188, 22)
        Me.ItmGameCntrl.Text = "Game Controllers"
        '
        'ItmDirectX
        '
        Me.ItmDirectX.Name = "ItmDirectX"
        Me.ItmDirectX.Size = New System.Drawing.Size(188, 22)
        Me.ItmDirectX.Text = "DirectX Diagnostic"
        '
        'FrmGameMode
        '
        Me.AcceptButton = Me.BtnSwitch
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(659, 596)
        Me.ControlBox = False
        Me.Controls.Add(Me.HdrMain)
        Me.Controls.Add(Me.BtnClose)
        Me.Controls.Add(Me.PnlMain)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmGameMode"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gaming Mode"
        Me.PnlMain.ResumeLayout(False)
        CType(Me.BoxProfile.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxProfile.Panel.ResumeLayout(False)
        Me.BoxProfile.Panel.PerformLayout()
        CType(Me.BoxProfile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxProfile.ResumeLayout(False)
        Me.MnuWinTools.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

End Sub
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BWGameMode As System.ComponentModel.BackgroundWorker
    Friend WithEvents LblIntro As System.Windows.Forms.Label
    Friend WithEvents ChkDefrag As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDiagnostics As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAero As System.Windows.Forms.CheckBox
    Friend WithEvents ChkWinUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents ChkScanner As System.Windows.Forms.CheckBox
    Friend WithEvents LblFunctions As System.Windows.Forms.Label
    Friend WithEvents LblHardware As System.Windows.Forms.Label
    Friend WithEvents ChkTabletPC As System.Windows.Forms.CheckBox
    Friend WithEvents ChkOther As System.Windows.Forms.CheckBox
    Friend WithEvents ChkThemes As System.Windows.Forms.CheckBox
    Friend WithEvents ChkNetwork As System.Windows.Forms.CheckBox
    Friend WithEvents ChkWinSearch As System.Windows.Forms.CheckBox
    Friend WithEvents LblEffects As System.Windows.Forms.Label
    Friend WithEvents ChkPrinter As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMediaCntr As System.Windows.Forms.CheckBox
    Friend WithEvents TipGameMode As System.Windows.Forms.ToolTip
    Friend WithEvents HdrMain As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents BoxProfile As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents BtnCheckAll As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnUncheckAll As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents LblSpc As System.Windows.Forms.Label
    Friend WithEvents BtnSwitch As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents ChkWinTasks As System.Windows.Forms.CheckBox
    Friend WithEvents ChkMemDefrag As System.Windows.Forms.CheckBox
    Friend WithEvents LblAdvanced As System.Windows.Forms.Label
    Friend WithEvents BtnWinTools As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents MnuWinTools As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ItmDisplay As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sprtr1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItmMouse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmKeyboard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sprtr2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItmPower As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmStartup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmSysPerform As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sprtr3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItmTaskMngr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmGameCntrl As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmDirectX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LnkGameFire As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
End Class
