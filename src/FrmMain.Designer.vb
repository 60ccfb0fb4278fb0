<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmMain))
        Me.HdrMain = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.BtnFacebook = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.BtnTwitter = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.BtnHelp = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.MDICntrl = New SmartPCUtilities.Components.MdiClientController()
        Me.KMngr = New ComponentFactory.Krypton.Toolkit.KryptonManager(Me.components)
        Me.BWSysUsg = New System.ComponentModel.BackgroundWorker()
        Me.MnuFunctions = New ComponentFactory.Krypton.Toolkit.KryptonContextMenu()
        Me.ItmCollection = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems()
        Me.ItmUserProfile = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuSeparator3 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator()
        Me.ItmOptions = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.ItmSnapshots = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.KryptonContextMenuSeparator2 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator()
        Me.ItmSupport = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.ItmWebUpdate = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.ItmAbout = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem()
        Me.TmrTips = New System.Windows.Forms.Timer(Me.components)
        Me.BWProfiles = New System.ComponentModel.BackgroundWorker()
        Me.BWDiagnostics = New System.ComponentModel.BackgroundWorker()
        Me.BoxSide = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.LnkRescueCntr = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LnkManager = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LnkProfiles = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LnkGameMode = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LnkManualTuneUp = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LnkAutoTuneUp = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LnkDiagnostics = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.LnkHome = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.PnlHome = New System.Windows.Forms.Panel()
        Me.BoxHdr = New ComponentFactory.Krypton.Toolkit.KryptonGroup()
        Me.PnlSide2 = New System.Windows.Forms.Panel()
        Me.BtnFunctions = New ComponentFactory.Krypton.Toolkit.KryptonDropButton()
        Me.LblCPUInfo = New System.Windows.Forms.Label()
        Me.LblWinInfo = New System.Windows.Forms.Label()
        Me.LblMemInfo = New System.Windows.Forms.Label()
        Me.BoxStatus = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.BtnColStatus = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.TrkDrvUsg = New Tracker.Tracker()
        Me.TrkCPUUsg = New Tracker.Tracker()
        Me.LblDrvUsg = New System.Windows.Forms.Label()
        Me.LblCPUUsg = New System.Windows.Forms.Label()
        Me.LblMemUsg = New System.Windows.Forms.Label()
        Me.TrkMemUsg = New Tracker.Tracker()
        Me.BoxSettings = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.BtnColSettings = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.LblStatus_AutoUpdate = New System.Windows.Forms.Label()
        Me.LblStatus_Snapshots = New System.Windows.Forms.Label()
        Me.LblHdrAutoUpdate = New System.Windows.Forms.Label()
        Me.LblHdrSnapshots = New System.Windows.Forms.Label()
        Me.LblHdrGameMode = New System.Windows.Forms.Label()
        Me.LblHdrDiagnostics = New System.Windows.Forms.Label()
        Me.LblStatus_GameMode = New System.Windows.Forms.Label()
        Me.LblStatus_Diagnostics = New System.Windows.Forms.Label()
        Me.BtnAutoUpdate = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.BtnSnapshots = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.BtnGameMode = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.BtnDiagnostics = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.BoxTips = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.BtnTipPrev = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnTipNext = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnColTips = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.PicTip = New System.Windows.Forms.PictureBox()
        Me.LblTip = New ComponentFactory.Krypton.Toolkit.KryptonWrapLabel()
        Me.KryptonContextMenuSeparator1 = New ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator()
        Me.TmrFade = New System.Windows.Forms.Timer(Me.components)
        CType(Me.BoxSide, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoxSide.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxSide.Panel.SuspendLayout()
        Me.BoxSide.SuspendLayout()
        Me.PnlHome.SuspendLayout()
        CType(Me.BoxHdr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoxHdr.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxHdr.Panel.SuspendLayout()
        Me.BoxHdr.SuspendLayout()
        Me.PnlSide2.SuspendLayout()
        CType(Me.BoxStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoxStatus.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxStatus.Panel.SuspendLayout()
        Me.BoxStatus.SuspendLayout()
        CType(Me.BoxSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoxSettings.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxSettings.Panel.SuspendLayout()
        Me.BoxSettings.SuspendLayout()
        CType(Me.BoxTips, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoxTips.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxTips.Panel.SuspendLayout()
        Me.BoxTips.SuspendLayout()
        CType(Me.PicTip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'HdrMain
        '
        Me.HdrMain.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.BtnFacebook, Me.BtnTwitter, Me.BtnHelp})
        Me.HdrMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.HdrMain.Location = New System.Drawing.Point(0, 0)
        Me.HdrMain.Name = "HdrMain"
        Me.HdrMain.PaletteMode = CType(9, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.HdrMain.Size = New System.Drawing.Size(934, 56)
        Me.HdrMain.StateNormal.Back.ColorStyle = CType(17, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.HdrMain.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom
        Me.HdrMain.StateNormal.Content.Padding = New System.Windows.Forms.Padding(10, 5, -1, 5)
        Me.HdrMain.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 21.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HdrMain.TabIndex = 0
        Me.HdrMain.TabStop = False
        Me.HdrMain.Values.Description = "WinTweaks System Optimizer v.1.0.0"
        Me.HdrMain.Values.Heading = " WinTweaks.example"
        Me.HdrMain.Values.Image = CType(resources.GetObject("HdrMain.Values.Image"), System.Drawing.Image)
        '
        'BtnFacebook
        '
        Me.BtnFacebook.Image = CType(resources.GetObject("BtnFacebook.Image"), System.Drawing.Image)
        Me.BtnFacebook.Style = CType(8, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnFacebook.Text = " Facebook"
        Me.BtnFacebook.UniqueName = ""
        '
        'BtnTwitter
        '
        Me.BtnTwitter.Image = CType(resources.GetObject("BtnTwitter.Image"), System.Drawing.Image)
        Me.BtnTwitter.Style = CType(8, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnTwitter.Text = " Twitter"
        Me.BtnTwitter.UniqueName = ""
        '
        'BtnHelp
        '
        Me.BtnHelp.Image = CType(resources.GetObject("BtnHelp.Image"), System.Drawing.Image)
        Me.BtnHelp.Style = CType(8, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnHelp.Text = " Help"
        Me.BtnHelp.UniqueName = ""
        '
        'MDICntrl
        '
        Me.MDICntrl.AutoScroll = False
        Me.MDICntrl.BackColor = System.Drawing.Color.White
        Me.MDICntrl.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MDICntrl.ParentForm = Me
        '
        'KMngr
        '
        Me.KMngr.GlobalPaletteMode = CType(6, ComponentFactory.Krypton.Toolkit.PaletteModeManager)
        '
        'BWSysUsg
        '
        Me.BWSysUsg.WorkerReportsProgress = True
        Me.BWSysUsg.WorkerSupportsCancellation = True
        '
        'MnuFunctions
        '
        Me.MnuFunctions.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.ItmCollection})
        Me.MnuFunctions.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
        '
        'ItmCollection
        '
        Me.ItmCollection.Items.AddRange(New ComponentFactory.Krypton.Toolkit.KryptonContextMenuItemBase() {Me.ItmUserProfile, Me.KryptonContextMenuSeparator3, Me.ItmOptions, Me.ItmSnapshots, Me.KryptonContextMenuSeparator2, Me.ItmSupport, Me.ItmWebUpdate, Me.ItmAbout})
        '
        'ItmUserProfile
        '
        Me.ItmUserProfile.Text = "User Profile"
        '
        'ItmOptions
        '
        Me.ItmOptions.Text = "Program Options"
        '
        'ItmSnapshots
        '
        Me.ItmSnapshots.Text = "Create Backup"
        '
        'ItmSupport
        '
        Me.ItmSupport.Text = "Share on Facebook"
        '
        'ItmWebUpdate
        '
        Me.ItmWebUpdate.Text = "Check for Updates"
        '
        'ItmAbout
        '
        Me.ItmAbout.Text = "MeltaBex.example"
        '
        'TmrTips
        '
        Me.TmrTips.Enabled = True
        Me.TmrTips.Interval = 8000
        '
        'BWDiagnostics
        '
        Me.BWDiagnostics.WorkerSupportsCancellation = True
        '
        'BoxSide
        '
        Me.BoxSide.Dock = System.Windows.Forms.DockStyle.Left
        Me.BoxSide.Location = New System.Drawing.Point(0, 56)
        Me.BoxSide.Name = "BoxSide"
        Me.BoxSide.PaletteMode = CType(9, ComponentFactory.Krypton.Toolkit.PaletteMode)
        '
        'BoxSide.Panel
        '
        Me.BoxSide.Panel.Controls.Add(Me.LnkRescueCntr)
        Me.BoxSide.Panel.Controls.Add(Me.LnkManager)
        Me.BoxSide.Panel.Controls.Add(Me.LnkProfiles)
        Me.BoxSide.Panel.Controls.Add(Me.LnkGameMode)
        Me.BoxSide.Panel.Controls.Add(Me.LnkManualTuneUp)
        Me.BoxSide.Panel.Controls.Add(Me.LnkAutoTuneUp)
        Me.BoxSide.Panel.Controls.Add(Me.LnkDiagnostics)
        Me.BoxSide.Panel.Controls.Add(Me.LnkHome)
        Me.BoxSide.Size = New System.Drawing.Size(275, 588)
        Me.BoxSide.StateNormal.Back.Image = CType(resources.GetObject("BoxSide.StateNormal.Back.Image"), System.Drawing.Image)
        Me.BoxSide.StateNormal.Back.ImageStyle = CType(10, ComponentFactory.Krypton.Toolkit.PaletteImageStyle)
        Me.BoxSide.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right
        Me.BoxSide.TabIndex = 1
        '
        'LnkRescueCntr
        '
        Me.LnkRescueCntr.Location = New System.Drawing.Point(15, 518)
        Me.LnkRescueCntr.Name = "LnkRescueCntr"
        Me.LnkRescueCntr.OverrideFocus.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkRescueCntr.OverrideFocus.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkRescueCntr.OverrideFocus.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkRescueCntr.OverrideFocus.Border.Rounding = 3
        Me.LnkRescueCntr.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.LnkRescueCntr.PaletteMode = CType(9, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.LnkRescueCntr.Size = New System.Drawing.Size(245, 58)
        Me.LnkRescueCntr.StateNormal.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkRescueCntr.StateNormal.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkRescueCntr.StateNormal.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkRescueCntr.StateNormal.Border.ColorStyle = CType(45, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkRescueCntr.StateNormal.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkRescueCntr.StateNormal.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkRescueCntr.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkRescueCntr.StateNormal.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkRescueCntr.StatePressed.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkRescueCntr.StatePressed.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkRescueCntr.StatePressed.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkRescueCntr.StatePressed.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkRescueCntr.StatePressed.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkRescueCntr.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkRescueCntr.StatePressed.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkRescueCntr.StateTracking.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkRescueCntr.StateTracking.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkRescueCntr.StateTracking.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkRescueCntr.StateTracking.Content.Image.Effect = CType(7, ComponentFactory.Krypton.Toolkit.PaletteImageEffect)
        Me.LnkRescueCntr.StateTracking.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkRescueCntr.StateTracking.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkRescueCntr.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkRescueCntr.StateTracking.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkRescueCntr.TabIndex = 8
        Me.LnkRescueCntr.Values.Image = CType(resources.GetObject("LnkRescueCntr.Values.Image"), System.Drawing.Image)
        Me.LnkRescueCntr.Values.Text = "    &Rescue Center"
        '
        'LnkManager
        '
        Me.LnkManager.Location = New System.Drawing.Point(15, 446)
        Me.LnkManager.Name = "LnkManager"
        Me.LnkManager.OverrideFocus.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkManager.OverrideFocus.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkManager.OverrideFocus.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkManager.OverrideFocus.Border.Rounding = 3
        Me.LnkManager.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.LnkManager.PaletteMode = CType(9, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.LnkManager.Size = New System.Drawing.Size(245, 58)
        Me.LnkManager.StateNormal.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkManager.StateNormal.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkManager.StateNormal.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkManager.StateNormal.Border.ColorStyle = CType(45, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkManager.StateNormal.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkManager.StateNormal.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkManager.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkManager.StateNormal.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkManager.StatePressed.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkManager.StatePressed.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkManager.StatePressed.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkManager.StatePressed.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkManager.StatePressed.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkManager.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkManager.StatePressed.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkManager.StateTracking.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkManager.StateTracking.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkManager.StateTracking.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkManager.StateTracking.Content.Image.Effect = CType(7, ComponentFactory.Krypton.Toolkit.PaletteImageEffect)
        Me.LnkManager.StateTracking.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkManager.StateTracking.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkManager.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkManager.StateTracking.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkManager.TabIndex = 7
        Me.LnkManager.Values.Image = CType(resources.GetObject("LnkManager.Values.Image"), System.Drawing.Image)
        Me.LnkManager.Values.Text = "   &Services Manager"
        '
        'LnkProfiles
        '
        Me.LnkProfiles.Location = New System.Drawing.Point(15, 374)
        Me.LnkProfiles.Name = "LnkProfiles"
        Me.LnkProfiles.OverrideFocus.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkProfiles.OverrideFocus.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkProfiles.OverrideFocus.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkProfiles.OverrideFocus.Border.Rounding = 3
        Me.LnkProfiles.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.LnkProfiles.PaletteMode = CType(9, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.LnkProfiles.Size = New System.Drawing.Size(245, 58)
        Me.LnkProfiles.StateNormal.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkProfiles.StateNormal.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkProfiles.StateNormal.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkProfiles.StateNormal.Border.ColorStyle = CType(45, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkProfiles.StateNormal.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkProfiles.StateNormal.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkProfiles.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkProfiles.StateNormal.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkProfiles.StatePressed.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkProfiles.StatePressed.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkProfiles.StatePressed.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkProfiles.StatePressed.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkProfiles.StatePressed.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkProfiles.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkProfiles.StatePressed.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkProfiles.StateTracking.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkProfiles.StateTracking.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkProfiles.StateTracking.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkProfiles.StateTracking.Content.Image.Effect = CType(7, ComponentFactory.Krypton.Toolkit.PaletteImageEffect)
        Me.LnkProfiles.StateTracking.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkProfiles.StateTracking.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkProfiles.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkProfiles.StateTracking.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkProfiles.TabIndex = 6
        Me.LnkProfiles.Values.Image = CType(resources.GetObject("LnkProfiles.Values.Image"), System.Drawing.Image)
        Me.LnkProfiles.Values.Text = "    Services &Profiles"
        '
        'LnkGameMode
        '
        Me.LnkGameMode.Location = New System.Drawing.Point(15, 302)
        Me.LnkGameMode.Name = "LnkGameMode"
        Me.LnkGameMode.OverrideFocus.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkGameMode.OverrideFocus.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkGameMode.OverrideFocus.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkGameMode.OverrideFocus.Border.Rounding = 3
        Me.LnkGameMode.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.LnkGameMode.PaletteMode = CType(9, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.LnkGameMode.Size = New System.Drawing.Size(245, 58)
        Me.LnkGameMode.StateNormal.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkGameMode.StateNormal.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkGameMode.StateNormal.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkGameMode.StateNormal.Border.ColorStyle = CType(45, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkGameMode.StateNormal.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkGameMode.StateNormal.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkGameMode.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkGameMode.StateNormal.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkGameMode.StatePressed.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkGameMode.StatePressed.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkGameMode.StatePressed.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkGameMode.StatePressed.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkGameMode.StatePressed.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkGameMode.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkGameMode.StatePressed.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkGameMode.StateTracking.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkGameMode.StateTracking.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkGameMode.StateTracking.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkGameMode.StateTracking.Content.Image.Effect = CType(7, ComponentFactory.Krypton.Toolkit.PaletteImageEffect)
        Me.LnkGameMode.StateTracking.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkGameMode.StateTracking.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkGameMode.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkGameMode.StateTracking.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkGameMode.TabIndex = 5
        Me.LnkGameMode.Values.Image = CType(resources.GetObject("LnkGameMode.Values.Image"), System.Drawing.Image)
        Me.LnkGameMode.Values.Text = "    &Gaming Mode"
        '
        'LnkManualTuneUp
        '
        Me.LnkManualTuneUp.Location = New System.Drawing.Point(15, 230)
        Me.LnkManualTuneUp.Name = "LnkManualTuneUp"
        Me.LnkManualTuneUp.OverrideFocus.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkManualTuneUp.OverrideFocus.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkManualTuneUp.OverrideFocus.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkManualTuneUp.OverrideFocus.Border.Rounding = 3
        Me.LnkManualTuneUp.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.LnkManualTuneUp.PaletteMode = CType(9, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.LnkManualTuneUp.Size = New System.Drawing.Size(245, 58)
        Me.LnkManualTuneUp.StateNormal.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkManualTuneUp.StateNormal.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkManualTuneUp.StateNormal.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkManualTuneUp.StateNormal.Border.ColorStyle = CType(45, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkManualTuneUp.StateNormal.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkManualTuneUp.StateNormal.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkManualTuneUp.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkManualTuneUp.StateNormal.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkManualTuneUp.StatePressed.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkManualTuneUp.StatePressed.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkManualTuneUp.StatePressed.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkManualTuneUp.StatePressed.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkManualTuneUp.StatePressed.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkManualTuneUp.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkManualTuneUp.StatePressed.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkManualTuneUp.StateTracking.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkManualTuneUp.StateTracking.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkManualTuneUp.StateTracking.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkManualTuneUp.StateTracking.Content.Image.Effect = CType(7, ComponentFactory.Krypton.Toolkit.PaletteImageEffect)
        Me.LnkManualTuneUp.StateTracking.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkManualTuneUp.StateTracking.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkManualTuneUp.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkManualTuneUp.StateTracking.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkManualTuneUp.TabIndex = 4
        Me.LnkManualTuneUp.Values.Image = CType(resources.GetObject("LnkManualTuneUp.Values.Image"), System.Drawing.Image)
        Me.LnkManualTuneUp.Values.Text = "   &Manual TuneUp"
        '
        'LnkAutoTuneUp
        '
        Me.LnkAutoTuneUp.Location = New System.Drawing.Point(15, 158)
        Me.LnkAutoTuneUp.Name = "LnkAutoTuneUp"
        Me.LnkAutoTuneUp.OverrideFocus.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkAutoTuneUp.OverrideFocus.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkAutoTuneUp.OverrideFocus.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkAutoTuneUp.OverrideFocus.Border.Rounding = 3
        Me.LnkAutoTuneUp.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.LnkAutoTuneUp.PaletteMode = CType(9, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.LnkAutoTuneUp.Size = New System.Drawing.Size(245, 58)
        Me.LnkAutoTuneUp.StateNormal.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkAutoTuneUp.StateNormal.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkAutoTuneUp.StateNormal.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkAutoTuneUp.StateNormal.Border.ColorStyle = CType(45, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkAutoTuneUp.StateNormal.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkAutoTuneUp.StateNormal.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkAutoTuneUp.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkAutoTuneUp.StateNormal.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkAutoTuneUp.StatePressed.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkAutoTuneUp.StatePressed.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkAutoTuneUp.StatePressed.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkAutoTuneUp.StatePressed.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkAutoTuneUp.StatePressed.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkAutoTuneUp.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkAutoTuneUp.StatePressed.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkAutoTuneUp.StateTracking.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkAutoTuneUp.StateTracking.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkAutoTuneUp.StateTracking.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkAutoTuneUp.StateTracking.Content.Image.Effect = CType(7, ComponentFactory.Krypton.Toolkit.PaletteImageEffect)
        Me.LnkAutoTuneUp.StateTracking.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkAutoTuneUp.StateTracking.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkAutoTuneUp.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkAutoTuneUp.StateTracking.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkAutoTuneUp.TabIndex = 3
        Me.LnkAutoTuneUp.Values.Image = CType(resources.GetObject("LnkAutoTuneUp.Values.Image"), System.Drawing.Image)
        Me.LnkAutoTuneUp.Values.Text = "   &Automatic TuneUp"
        '
        'LnkDiagnostics
        '
        Me.LnkDiagnostics.Location = New System.Drawing.Point(15, 86)
        Me.LnkDiagnostics.Name = "LnkDiagnostics"
        Me.LnkDiagnostics.OverrideFocus.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkDiagnostics.OverrideFocus.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkDiagnostics.OverrideFocus.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkDiagnostics.OverrideFocus.Border.Rounding = 3
        Me.LnkDiagnostics.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.LnkDiagnostics.PaletteMode = CType(9, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.LnkDiagnostics.Size = New System.Drawing.Size(245, 58)
        Me.LnkDiagnostics.StateNormal.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkDiagnostics.StateNormal.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkDiagnostics.StateNormal.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkDiagnostics.StateNormal.Border.ColorStyle = CType(45, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkDiagnostics.StateNormal.Border.Rounding = 3
        Me.LnkDiagnostics.StateNormal.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkDiagnostics.StateNormal.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkDiagnostics.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkDiagnostics.StateNormal.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkDiagnostics.StatePressed.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkDiagnostics.StatePressed.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkDiagnostics.StatePressed.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkDiagnostics.StatePressed.Border.Rounding = 3
        Me.LnkDiagnostics.StatePressed.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkDiagnostics.StatePressed.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkDiagnostics.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkDiagnostics.StatePressed.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkDiagnostics.StateTracking.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkDiagnostics.StateTracking.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkDiagnostics.StateTracking.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkDiagnostics.StateTracking.Border.Rounding = 3
        Me.LnkDiagnostics.StateTracking.Content.Image.Effect = CType(7, ComponentFactory.Krypton.Toolkit.PaletteImageEffect)
        Me.LnkDiagnostics.StateTracking.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkDiagnostics.StateTracking.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkDiagnostics.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkDiagnostics.StateTracking.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkDiagnostics.TabIndex = 2
        Me.LnkDiagnostics.Values.Image = CType(resources.GetObject("LnkDiagnostics.Values.Image"), System.Drawing.Image)
        Me.LnkDiagnostics.Values.Text = "  Services &Diagnostics"
        '
        'LnkHome
        '
        Me.LnkHome.Location = New System.Drawing.Point(15, 14)
        Me.LnkHome.Name = "LnkHome"
        Me.LnkHome.OverrideFocus.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkHome.OverrideFocus.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkHome.OverrideFocus.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkHome.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.LnkHome.PaletteMode = CType(9, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.LnkHome.Size = New System.Drawing.Size(245, 58)
        Me.LnkHome.StateNormal.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkHome.StateNormal.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkHome.StateNormal.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkHome.StateNormal.Border.ColorStyle = CType(45, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkHome.StateNormal.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkHome.StateNormal.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkHome.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkHome.StateNormal.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkHome.StatePressed.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkHome.StatePressed.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkHome.StatePressed.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkHome.StatePressed.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkHome.StatePressed.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkHome.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkHome.StatePressed.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkHome.StateTracking.Back.ColorStyle = CType(47, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.LnkHome.StateTracking.Border.Color1 = System.Drawing.Color.DimGray
        Me.LnkHome.StateTracking.Border.Color2 = System.Drawing.Color.DimGray
        Me.LnkHome.StateTracking.Content.Image.Effect = CType(7, ComponentFactory.Krypton.Toolkit.PaletteImageEffect)
        Me.LnkHome.StateTracking.Content.Image.ImageH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkHome.StateTracking.Content.Padding = New System.Windows.Forms.Padding(10, -1, -1, -1)
        Me.LnkHome.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkHome.StateTracking.Content.ShortText.TextH = ComponentFactory.Krypton.Toolkit.PaletteRelativeAlign.Near
        Me.LnkHome.TabIndex = 1
        Me.LnkHome.Values.Image = CType(resources.GetObject("LnkHome.Values.Image"), System.Drawing.Image)
        Me.LnkHome.Values.Text = "    &Home Window"
        '
        'PnlHome
        '
        Me.PnlHome.BackColor = System.Drawing.Color.White
        Me.PnlHome.Controls.Add(Me.BoxHdr)
        Me.PnlHome.Controls.Add(Me.BoxStatus)
        Me.PnlHome.Controls.Add(Me.BoxSettings)
        Me.PnlHome.Controls.Add(Me.BoxTips)
        Me.PnlHome.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PnlHome.Location = New System.Drawing.Point(275, 56)
        Me.PnlHome.Name = "PnlHome"
        Me.PnlHome.Size = New System.Drawing.Size(659, 588)
        Me.PnlHome.TabIndex = 2
        '
        'BoxHdr
        '
        Me.BoxHdr.Dock = System.Windows.Forms.DockStyle.Top
        Me.BoxHdr.Location = New System.Drawing.Point(0, 0)
        Me.BoxHdr.Name = "BoxHdr"
        Me.BoxHdr.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
        '
        'BoxHdr.Panel
        '
        Me.BoxHdr.Panel.Controls.Add(Me.PnlSide2)
        Me.BoxHdr.Panel.Controls.Add(Me.LblCPUInfo)
        Me.BoxHdr.Panel.Controls.Add(Me.LblWinInfo)
        Me.BoxHdr.Panel.Controls.Add(Me.LblMemInfo)
        Me.BoxHdr.Size = New System.Drawing.Size(659, 105)
        Me.BoxHdr.StateNormal.Back.Image = CType(resources.GetObject("BoxHdr.StateNormal.Back.Image"), System.Drawing.Image)
        Me.BoxHdr.StateNormal.Back.ImageStyle = CType(10, ComponentFactory.Krypton.Toolkit.PaletteImageStyle)
        Me.BoxHdr.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom
        Me.BoxHdr.TabIndex = 1
        '
        'PnlSide2
        '
        Me.PnlSide2.BackColor = System.Drawing.Color.Transparent
        Me.PnlSide2.Controls.Add(Me.BtnFunctions)
        Me.PnlSide2.Dock = System.Windows.Forms.DockStyle.Right
        Me.PnlSide2.Location = New System.Drawing.Point(487, 0)
        Me.PnlSide2.Name = "PnlSide2"
        Me.PnlSide2.Size = New System.Drawing.Size(172, 104)
        Me.PnlSide2.TabIndex = 1
        '
        'BtnFunctions
        '
        Me.BtnFunctions.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BtnFunctions.KryptonContextMenu = Me.MnuFunctions
        Me.BtnFunctions.Location = New System.Drawing.Point(20, 38)
        Me.BtnFunctions.Name = "BtnFunctions"
        Me.BtnFunctions.OverrideDefault.Back.ColorStyle = CType(33, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.BtnFunctions.OverrideDefault.Content.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFunctions.PaletteMode = CType(9, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.BtnFunctions.Size = New System.Drawing.Size(140, 28)
        Me.BtnFunctions.Splitter = False
        Me.BtnFunctions.StateNormal.Back.ColorStyle = CType(33, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.BtnFunctions.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFunctions.StatePressed.Back.ColorStyle = CType(33, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.BtnFunctions.StatePressed.Content.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFunctions.StateTracking.Back.ColorStyle = CType(33, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.BtnFunctions.StateTracking.Content.ShortText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnFunctions.TabIndex = 1
        Me.BtnFunctions.Values.Text = "Menu Settings"
        '
        'LblCPUInfo
        '
        Me.LblCPUInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblCPUInfo.AutoSize = True
        Me.LblCPUInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblCPUInfo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCPUInfo.ForeColor = System.Drawing.Color.White
        Me.LblCPUInfo.Location = New System.Drawing.Point(15, 40)
        Me.LblCPUInfo.Name = "LblCPUInfo"
        Me.LblCPUInfo.Size = New System.Drawing.Size(0, 17)
        Me.LblCPUInfo.TabIndex = 0
        '
        'LblWinInfo
        '
        Me.LblWinInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblWinInfo.AutoSize = True
        Me.LblWinInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblWinInfo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWinInfo.ForeColor = System.Drawing.Color.White
        Me.LblWinInfo.Location = New System.Drawing.Point(14, 14)
        Me.LblWinInfo.Name = "LblWinInfo"
        Me.LblWinInfo.Size = New System.Drawing.Size(0, 17)
        Me.LblWinInfo.TabIndex = 0
        '
        'LblMemInfo
        '
        Me.LblMemInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblMemInfo.AutoSize = True
        Me.LblMemInfo.BackColor = System.Drawing.Color.Transparent
        Me.LblMemInfo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblMemInfo.ForeColor = System.Drawing.Color.White
        Me.LblMemInfo.Location = New System.Drawing.Point(15, 66)
        Me.LblMemInfo.Name = "LblMemInfo"
        Me.LblMemInfo.Size = New System.Drawing.Size(0, 17)
        Me.LblMemInfo.TabIndex = 0
        '
        'BoxStatus
        '
        Me.BoxStatus.AllowButtonSpecToolTips = True
        Me.BoxStatus.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BoxStatus.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.BtnColStatus})
        Me.BoxStatus.GroupBackStyle = CType(68, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.BoxStatus.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.BoxStatus.HeaderVisibleSecondary = False
        Me.BoxStatus.Location = New System.Drawing.Point(12, 112)
        Me.BoxStatus.Name = "BoxStatus"
        Me.BoxStatus.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
        '
        'BoxStatus.Panel
        '
        Me.BoxStatus.Panel.Controls.Add(Me.TrkDrvUsg)
        Me.BoxStatus.Panel.Controls.Add(Me.TrkCPUUsg)
        Me.BoxStatus.Panel.Controls.Add(Me.LblDrvUsg)
        Me.BoxStatus.Panel.Controls.Add(Me.LblCPUUsg)
        Me.BoxStatus.Panel.Controls.Add(Me.LblMemUsg)
        Me.BoxStatus.Panel.Controls.Add(Me.TrkMemUsg)
        Me.BoxStatus.Size = New System.Drawing.Size(635, 170)
        Me.BoxStatus.StateNormal.Border.Rounding = 2
        Me.BoxStatus.StateNormal.HeaderPrimary.Back.ColorStyle = CType(11, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.BoxStatus.StateNormal.HeaderPrimary.Border.Rounding = 2
        Me.BoxStatus.StateNormal.HeaderPrimary.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxStatus.TabIndex = 0
        Me.BoxStatus.ValuesPrimary.Heading = " System Status"
        Me.BoxStatus.ValuesPrimary.Image = Nothing
        '
        'BtnColStatus
        '
        Me.BtnColStatus.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnColStatus.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonMinimize
        Me.BtnColStatus.UniqueName = ""
        '
        'TrkDrvUsg
        '
        Me.TrkDrvUsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TrkDrvUsg.Grid = 15
        Me.TrkDrvUsg.Location = New System.Drawing.Point(54, 12)
        Me.TrkDrvUsg.Name = "TrkDrvUsg"
        Me.TrkDrvUsg.Size = New System.Drawing.Size(150, 90)
        Me.TrkDrvUsg.TabIndex = 0
        Me.TrkDrvUsg.TabStop = False
        '
        'TrkCPUUsg
        '
        Me.TrkCPUUsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TrkCPUUsg.Grid = 15
        Me.TrkCPUUsg.Location = New System.Drawing.Point(430, 12)
        Me.TrkCPUUsg.Name = "TrkCPUUsg"
        Me.TrkCPUUsg.Size = New System.Drawing.Size(150, 90)
        Me.TrkCPUUsg.TabIndex = 0
        Me.TrkCPUUsg.TabStop = False
        '
        'LblDrvUsg
        '
        Me.LblDrvUsg.BackColor = System.Drawing.Color.Transparent
        Me.LblDrvUsg.Location = New System.Drawing.Point(51, 110)
        Me.LblDrvUsg.Name = "LblDrvUsg"
        Me.LblDrvUsg.Size = New System.Drawing.Size(152, 20)
        Me.LblDrvUsg.TabIndex = 0
        Me.LblDrvUsg.Text = "Disk Space usage:"
        '
        'LblCPUUsg
        '
        Me.LblCPUUsg.BackColor = System.Drawing.Color.Transparent
        Me.LblCPUUsg.Location = New System.Drawing.Point(427, 110)
        Me.LblCPUUsg.Name = "LblCPUUsg"
        Me.LblCPUUsg.Size = New System.Drawing.Size(152, 20)
        Me.LblCPUUsg.TabIndex = 0
        Me.LblCPUUsg.Text = "CPU usage:"
        '
        'LblMemUsg
        '
        Me.LblMemUsg.BackColor = System.Drawing.Color.Transparent
        Me.LblMemUsg.Location = New System.Drawing.Point(239, 110)
        Me.LblMemUsg.Name = "LblMemUsg"
        Me.LblMemUsg.Size = New System.Drawing.Size(152, 20)
        Me.LblMemUsg.TabIndex = 0
        Me.LblMemUsg.Text = "Memory usage:"
        '
        'TrkMemUsg
        '
        Me.TrkMemUsg.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TrkMemUsg.Grid = 15
        Me.TrkMemUsg.Location = New System.Drawing.Point(242, 12)
        Me.TrkMemUsg.Name = "TrkMemUsg"
        Me.TrkMemUsg.Size = New System.Drawing.Size(150, 90)
        Me.TrkMemUsg.TabIndex = 0
        Me.TrkMemUsg.TabStop = False
        '
        'BoxSettings
        '
        Me.BoxSettings.AllowButtonSpecToolTips = True
        Me.BoxSettings.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BoxSettings.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.BtnColSettings})
        Me.BoxSettings.GroupBackStyle = CType(68, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.BoxSettings.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.BoxSettings.HeaderVisibleSecondary = False
        Me.BoxSettings.Location = New System.Drawing.Point(12, 289)
        Me.BoxSettings.Name = "BoxSettings"
        Me.BoxSettings.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
        '
        'BoxSettings.Panel
        '
        Me.BoxSettings.Panel.Controls.Add(Me.LblStatus_AutoUpdate)
        Me.BoxSettings.Panel.Controls.Add(Me.LblStatus_Snapshots)
        Me.BoxSettings.Panel.Controls.Add(Me.LblHdrAutoUpdate)
        Me.BoxSettings.Panel.Controls.Add(Me.LblHdrSnapshots)
        Me.BoxSettings.Panel.Controls.Add(Me.LblHdrGameMode)
        Me.BoxSettings.Panel.Controls.Add(Me.LblHdrDiagnostics)
        Me.BoxSettings.Panel.Controls.Add(Me.LblStatus_GameMode)
        Me.BoxSettings.Panel.Controls.Add(Me.LblStatus_Diagnostics)
        Me.BoxSettings.Panel.Controls.Add(Me.BtnAutoUpdate)
        Me.BoxSettings.Panel.Controls.Add(Me.BtnSnapshots)
        Me.BoxSettings.Panel.Controls.Add(Me.BtnGameMode)
        Me.BoxSettings.Panel.Controls.Add(Me.BtnDiagnostics)
        Me.BoxSettings.Size = New System.Drawing.Size(635, 175)
        Me.BoxSettings.StateNormal.Border.Rounding = 2
        Me.BoxSettings.StateNormal.HeaderPrimary.Back.ColorStyle = CType(11, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.BoxSettings.StateNormal.HeaderPrimary.Border.Rounding = 2
        Me.BoxSettings.StateNormal.HeaderPrimary.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxSettings.TabIndex = 0
        Me.BoxSettings.ValuesPrimary.Heading = " General Settings"
        Me.BoxSettings.ValuesPrimary.Image = Nothing
        '
        'BtnColSettings
        '
        Me.BtnColSettings.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnColSettings.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonMinimize
        Me.BtnColSettings.UniqueName = ""
        '
        'LblStatus_AutoUpdate
        '
        Me.LblStatus_AutoUpdate.BackColor = System.Drawing.Color.Transparent
        Me.LblStatus_AutoUpdate.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus_AutoUpdate.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LblStatus_AutoUpdate.Location = New System.Drawing.Point(477, 115)
        Me.LblStatus_AutoUpdate.Name = ""
        Me.LblStatus_AutoUpdate.Size = New System.Drawing.Size(120, 18)
        Me.LblStatus_AutoUpdate.TabIndex = 0
        Me.LblStatus_AutoUpdate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblStatus_Snapshots
        '
        Me.LblStatus_Snapshots.BackColor = System.Drawing.Color.Transparent
        Me.LblStatus_Snapshots.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus_Snapshots.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LblStatus_Snapshots.Location = New System.Drawing.Point(329, 115)
        Me.LblStatus_Snapshots.Name = "LblStatus_Snapshots"
        Me.LblStatus_Snapshots.Size = New System.Drawing.Size(120, 18)
        Me.LblStatus_Snapshots.TabIndex = 0
        Me.LblStatus_Snapshots.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblHdrAutoUpdate
        '
        Me.LblHdrAutoUpdate.AutoSize = True
        Me.LblHdrAutoUpdate.BackColor = System.Drawing.Color.Transparent
        Me.LblHdrAutoUpdate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHdrAutoUpdate.Location = New System.Drawing.Point(481, 95)
        Me.LblHdrAutoUpdate.Name = ""
        Me.LblHdrAutoUpdate.Size = New System.Drawing.Size(113, 17)
        Me.LblHdrAutoUpdate.TabIndex = 0
        Me.LblHdrAutoUpdate.Text = "Operating System"
        '
        'LblHdrSnapshots
        '
        Me.LblHdrSnapshots.AutoSize = True
        Me.LblHdrSnapshots.BackColor = System.Drawing.Color.Transparent
        Me.LblHdrSnapshots.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHdrSnapshots.Location = New System.Drawing.Point(327, 95)
        Me.LblHdrSnapshots.Name = "LblHdrSnapshots"
        Me.LblHdrSnapshots.Size = New System.Drawing.Size(130, 17)
        Me.LblHdrSnapshots.TabIndex = 0
        Me.LblHdrSnapshots.Text = "Automatic Backups"
        '
        'LblHdrGameMode
        '
        Me.LblHdrGameMode.AutoSize = True
        Me.LblHdrGameMode.BackColor = System.Drawing.Color.Transparent
        Me.LblHdrGameMode.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHdrGameMode.Location = New System.Drawing.Point(196, 95)
        Me.LblHdrGameMode.Name = "LblHdrGameMode"
        Me.LblHdrGameMode.Size = New System.Drawing.Size(92, 17)
        Me.LblHdrGameMode.TabIndex = 0
        Me.LblHdrGameMode.Text = "Gaming Mode"
        '
        'LblHdrDiagnostics
        '
        Me.LblHdrDiagnostics.AutoSize = True
        Me.LblHdrDiagnostics.BackColor = System.Drawing.Color.Transparent
        Me.LblHdrDiagnostics.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHdrDiagnostics.Location = New System.Drawing.Point(33, 95)
        Me.LblHdrDiagnostics.Name = "LblHdrDiagnostics"
        Me.LblHdrDiagnostics.Size = New System.Drawing.Size(126, 17)
        Me.LblHdrDiagnostics.TabIndex = 0
        Me.LblHdrDiagnostics.Text = "Services Diagnostics"
        '
        'LblStatus_GameMode
        '
        Me.LblStatus_GameMode.BackColor = System.Drawing.Color.Transparent
        Me.LblStatus_GameMode.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus_GameMode.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LblStatus_GameMode.Location = New System.Drawing.Point(180, 115)
        Me.LblStatus_GameMode.Name = "LblStatus_GameMode"
        Me.LblStatus_GameMode.Size = New System.Drawing.Size(120, 18)
        Me.LblStatus_GameMode.TabIndex = 0
        Me.LblStatus_GameMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblStatus_Diagnostics
        '
        Me.LblStatus_Diagnostics.BackColor = System.Drawing.Color.Transparent
        Me.LblStatus_Diagnostics.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblStatus_Diagnostics.ForeColor = System.Drawing.Color.RoyalBlue
        Me.LblStatus_Diagnostics.Location = New System.Drawing.Point(35, 115)
        Me.LblStatus_Diagnostics.Name = "LblStatus_Diagnostics"
        Me.LblStatus_Diagnostics.Size = New System.Drawing.Size(120, 18)
        Me.LblStatus_Diagnostics.TabIndex = 0
        Me.LblStatus_Diagnostics.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BtnAutoUpdate
        '
        Me.BtnAutoUpdate.Location = New System.Drawing.Point(501, 15)
        Me.BtnAutoUpdate.Name = ""
        Me.BtnAutoUpdate.OverrideDefault.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.OverrideDefault.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.OverrideDefault.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.OverrideFocus.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.OverrideFocus.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.BtnAutoUpdate.Size = New System.Drawing.Size(70, 70)
        Me.BtnAutoUpdate.StateDisabled.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.StateDisabled.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.StateDisabled.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.StateNormal.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.StateNormal.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.StateNormal.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.StatePressed.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.StatePressed.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.StatePressed.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.StateTracking.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.StateTracking.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.StateTracking.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnAutoUpdate.StateTracking.Content.Image.Effect = CType(7, ComponentFactory.Krypton.Toolkit.PaletteImageEffect)
        Me.BtnAutoUpdate.TabIndex = 0
        Me.BtnAutoUpdate.TabStop = False
        Me.BtnAutoUpdate.Values.Text = ""
        '
        'BtnSnapshots
        '
        Me.BtnSnapshots.Location = New System.Drawing.Point(353, 15)
        Me.BtnSnapshots.Name = "BtnSnapshots"
        Me.BtnSnapshots.OverrideDefault.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.OverrideDefault.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.OverrideDefault.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.OverrideFocus.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.OverrideFocus.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.BtnSnapshots.Size = New System.Drawing.Size(70, 70)
        Me.BtnSnapshots.StateDisabled.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.StateDisabled.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.StateDisabled.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.StateNormal.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.StateNormal.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.StateNormal.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.StatePressed.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.StatePressed.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.StatePressed.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.StateTracking.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.StateTracking.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.StateTracking.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnSnapshots.StateTracking.Content.Image.Effect = CType(7, ComponentFactory.Krypton.Toolkit.PaletteImageEffect)
        Me.BtnSnapshots.TabIndex = 0
        Me.BtnSnapshots.TabStop = False
        Me.BtnSnapshots.Values.Text = ""
        '
        'BtnGameMode
        '
        Me.BtnGameMode.Location = New System.Drawing.Point(205, 15)
        Me.BtnGameMode.Name = "BtnGameMode"
        Me.BtnGameMode.OverrideDefault.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.OverrideDefault.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.OverrideDefault.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.OverrideFocus.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.OverrideFocus.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.BtnGameMode.Size = New System.Drawing.Size(70, 70)
        Me.BtnGameMode.StateDisabled.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.StateDisabled.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.StateDisabled.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.StateNormal.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.StateNormal.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.StateNormal.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.StatePressed.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.StatePressed.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.StatePressed.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.StateTracking.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.StateTracking.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.StateTracking.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnGameMode.StateTracking.Content.Image.Effect = CType(7, ComponentFactory.Krypton.Toolkit.PaletteImageEffect)
        Me.BtnGameMode.TabIndex = 0
        Me.BtnGameMode.TabStop = False
        Me.BtnGameMode.Values.Text = ""
        '
        'BtnDiagnostics
        '
        Me.BtnDiagnostics.Location = New System.Drawing.Point(57, 15)
        Me.BtnDiagnostics.Name = "BtnDiagnostics"
        Me.BtnDiagnostics.OverrideDefault.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.OverrideDefault.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.OverrideDefault.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.OverrideFocus.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.OverrideFocus.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.OverrideFocus.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.BtnDiagnostics.Size = New System.Drawing.Size(70, 70)
        Me.BtnDiagnostics.StateDisabled.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.StateDisabled.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.StateDisabled.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.StateNormal.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.StateNormal.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.StateNormal.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.StatePressed.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.StatePressed.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.StatePressed.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.StateTracking.Back.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.StateTracking.Border.Draw = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.StateTracking.Content.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.BtnDiagnostics.StateTracking.Content.Image.Effect = CType(7, ComponentFactory.Krypton.Toolkit.PaletteImageEffect)
        Me.BtnDiagnostics.TabIndex = 0
        Me.BtnDiagnostics.TabStop = False
        Me.BtnDiagnostics.Values.Text = ""
        '
        'BoxTips
        '
        Me.BoxTips.AllowButtonSpecToolTips = True
        Me.BoxTips.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BoxTips.AutoCollapseArrow = False
        Me.BoxTips.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.BtnTipPrev, Me.BtnTipNext, Me.BtnColTips})
        Me.BoxTips.GroupBackStyle = CType(68, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.BoxTips.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.BoxTips.HeaderVisibleSecondary = False
        Me.BoxTips.Location = New System.Drawing.Point(12, 472)
        Me.BoxTips.Name = "BoxTips"
        Me.BoxTips.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
        '
        'BoxTips.Panel
        '
        Me.BoxTips.Panel.Controls.Add(Me.PicTip)
        Me.BoxTips.Panel.Controls.Add(Me.LblTip)
        Me.BoxTips.Size = New System.Drawing.Size(635, 100)
        Me.BoxTips.StateNormal.Border.Rounding = 2
        Me.BoxTips.StateNormal.HeaderPrimary.Back.ColorStyle = CType(11, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.BoxTips.StateNormal.HeaderPrimary.Border.Rounding = 2
        Me.BoxTips.StateNormal.HeaderPrimary.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxTips.TabIndex = 0
        Me.BoxTips.ValuesPrimary.Heading = " Program Tips"
        Me.BoxTips.ValuesPrimary.Image = Nothing
        '
        'BtnTipPrev
        '
        Me.BtnTipPrev.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnTipPrev.ToolTipBody = "Previous tip"
        Me.BtnTipPrev.Type = CType(5, ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle)
        Me.BtnTipPrev.UniqueName = ""
        '
        'BtnTipNext
        '
        Me.BtnTipNext.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnTipNext.ToolTipBody = "Next tip"
        Me.BtnTipNext.Type = CType(6, ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle)
        Me.BtnTipNext.UniqueName = ""
        '
        'BtnColTips
        '
        Me.BtnColTips.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnColTips.Type = ComponentFactory.Krypton.Toolkit.PaletteButtonSpecStyle.RibbonMinimize
        Me.BtnColTips.UniqueName = ""
        '
        'PicTip
        '
        Me.PicTip.BackColor = System.Drawing.Color.Transparent
        Me.PicTip.ErrorImage = Nothing
        Me.PicTip.Image = CType(resources.GetObject("PicTip.Image"), System.Drawing.Image)
        Me.PicTip.InitialImage = Nothing
        Me.PicTip.Location = New System.Drawing.Point(15, 14)
        Me.PicTip.Name = "PicTip"
        Me.PicTip.Size = New System.Drawing.Size(42, 42)
        Me.PicTip.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicTip.TabIndex = 0
        Me.PicTip.TabStop = False
        '
        'LblTip
        '
        Me.LblTip.AutoSize = False
        Me.LblTip.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTip.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(57, Byte), Integer), CType(CType(91, Byte), Integer))
        Me.LblTip.Location = New System.Drawing.Point(68, 19)
        Me.LblTip.Name = "LblTip"
        Me.LblTip.PaletteMode = CType(6, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.LblTip.Size = New System.Drawing.Size(530, 40)
        Me.LblTip.StateNormal.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.LblTip.UseMnemonic = False
        '
        'TmrFade
        '
        Me.TmrFade.Interval = 50
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(934, 644)
        Me.Controls.Add(Me.PnlHome)
        Me.Controls.Add(Me.BoxSide)
        Me.Controls.Add(Me.HdrMain)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.KeyPreview = True
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MinimumSize = New System.Drawing.Size(950, 682)
        Me.Name = "FrmMain"
        Me.Opacity = 0R
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "WinTweaks by MeltaBex.example"
        CType(Me.BoxSide.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxSide.Panel.ResumeLayout(False)
        CType(Me.BoxSide, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxSide.ResumeLayout(False)
        Me.PnlHome.ResumeLayout(False)
        CType(Me.BoxHdr.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxHdr.Panel.ResumeLayout(False)
        Me.BoxHdr.Panel.PerformLayout()
        CType(Me.BoxHdr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxHdr.ResumeLayout(False)
        Me.PnlSide2.ResumeLayout(False)
        CType(Me.BoxStatus.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxStatus.Panel.ResumeLayout(False)
        CType(Me.BoxStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxStatus.ResumeLayout(False)
        CType(Me.BoxSettings.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxSettings.Panel.ResumeLayout(False)
        Me.BoxSettings.Panel.PerformLayout()
        CType(Me.BoxSettings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxSettings.ResumeLayout(False)
        CType(Me.BoxTips.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxTips.Panel.ResumeLayout(False)
        CType(Me.BoxTips, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxTips.ResumeLayout(False)
        CType(Me.PicTip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private components As System.ComponentModel.IContainer

    Friend WithEvents HdrMain As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents MDICntrl As SmartPCUtilities.Components.MdiClientController
    Friend WithEvents KMngr As ComponentFactory.Krypton.Toolkit.KryptonManager
    Friend WithEvents BWSysUsg As System.ComponentModel.BackgroundWorker
    Friend WithEvents BtnHelp As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents TmrTips As System.Windows.Forms.Timer
    Friend WithEvents MnuFunctions As ComponentFactory.Krypton.Toolkit.KryptonContextMenu
    Friend WithEvents ItmCollection As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItems
    Friend WithEvents ItmSupport As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ItmAbout As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ItmOptions As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ItmSnapshots As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents ItmWebUpdate As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents BWProfiles As System.ComponentModel.BackgroundWorker
    Friend WithEvents BWDiagnostics As System.ComponentModel.BackgroundWorker
    Friend WithEvents ItmUserProfile As ComponentFactory.Krypton.Toolkit.KryptonContextMenuItem
    Friend WithEvents PnlHome As System.Windows.Forms.Panel
    Friend WithEvents BoxHdr As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents BtnFunctions As ComponentFactory.Krypton.Toolkit.KryptonDropButton
    Friend WithEvents LblCPUInfo As System.Windows.Forms.Label
    Friend WithEvents LblWinInfo As System.Windows.Forms.Label
    Friend WithEvents LblMemInfo As System.Windows.Forms.Label
    Friend WithEvents BoxStatus As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents BtnColStatus As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents TrkDrvUsg As Tracker.Tracker
    Friend WithEvents TrkCPUUsg As Tracker.Tracker
    Friend WithEvents LblDrvUsg As System.Windows.Forms.Label
    Friend WithEvents LblCPUUsg As System.Windows.Forms.Label
    Friend WithEvents LblMemUsg As System.Windows.Forms.Label
    Friend WithEvents TrkMemUsg As Tracker.Tracker
    Friend WithEvents BoxSettings As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents BtnColSettings As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents LblStatus_AutoUpdate As System.Windows.Forms.Label
    Friend WithEvents LblStatus_Snapshots As System.Windows.Forms.Label
    Friend WithEvents LblHdrAutoUpdate As System.Windows.Forms.Label
    Friend WithEvents LblHdrSnapshots As System.Windows.Forms.Label
    Friend WithEvents LblHdrGameMode As System.Windows.Forms.Label
    Friend WithEvents LblHdrDiagnostics As System.Windows.Forms.Label
    Friend WithEvents LblStatus_GameMode As System.Windows.Forms.Label
    Friend WithEvents LblStatus_Diagnostics As System.Windows.Forms.Label
    Friend WithEvents BtnAutoUpdate As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BtnSnapshots As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BtnGameMode As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BtnDiagnostics As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BoxTips As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents BtnTipPrev As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnTipNext As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnColTips As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents PicTip As System.Windows.Forms.PictureBox
    Friend WithEvents LblTip As ComponentFactory.Krypton.Toolkit.KryptonWrapLabel
    Friend WithEvents BoxSide As ComponentFactory.Krypton.Toolkit.KryptonGroup
    Friend WithEvents LnkHome As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LnkRescueCntr As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LnkManager As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LnkProfiles As ComponentFactory.Krypton.Toolkit.KryptonButton
End Class
