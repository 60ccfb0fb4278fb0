<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSrvcMngr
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
        Dim GrpMicrosoft As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Microsoft Windows Services", System.Windows.Forms.HorizontalAlignment.Left)
        Dim GrpOther As System.Windows.Forms.ListViewGroup = New System.Windows.Forms.ListViewGroup("Other Services", System.Windows.Forms.HorizontalAlignment.Left)
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSrvcMngr))
        Me.MnuMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ItmNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sprtr1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ItmStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmStop = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmPause = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmResume = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmRestart = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sprtr2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ItmSearch = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmExport = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sprtr3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ItmBackup = New System.Windows.Forms.ToolStripMenuItem()
        Me.MnuStartup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ItmAutomatic = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmManual = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmDisabled = New System.Windows.Forms.ToolStripMenuItem()
        Me.HdrMain = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.BtnHighlight = New ComponentFactory.Krypton.Toolkit.ButtonSpecAny()
        Me.BoxMain = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.BtnBackup = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnSearch = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnSprtr2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnDelete = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnStartup = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnPause = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnStop = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnStart = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnSprtr1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnNew = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.SplitPnl = New System.Windows.Forms.SplitContainer()
        Me.LstServices = New System.Windows.Forms.ListView()
        Me.ColDisplayName = New System.Windows.Forms.ColumnHeader()
        Me.ColName = New System.Windows.Forms.ColumnHeader()
        Me.ColStatus = New System.Windows.Forms.ColumnHeader()
        Me.ColStartup = New System.Windows.Forms.ColumnHeader()
        Me.ColCompany = New System.Windows.Forms.ColumnHeader()
        Me.TxtSrvcInfo = New System.Windows.Forms.TextBox()
        Me.HdrSrvcInfo = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.TmrWait = New System.Windows.Forms.Timer(Me.components)
        Me.StsServices = New System.Windows.Forms.StatusStrip()
        Me.LblSrvcNum = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MnuMain.SuspendLayout()
        Me.MnuStartup.SuspendLayout()
        CType(Me.BoxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoxMain.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxMain.Panel.SuspendLayout()
        Me.BoxMain.SuspendLayout()
        CType(Me.SplitPnl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPnl.Panel1.SuspendLayout()
        Me.SplitPnl.Panel2.SuspendLayout()
        Me.SplitPnl.SuspendLayout()
        Me.StsServices.SuspendLayout()
        Me.SuspendLayout()
        '
        'MnuMain
        '
        Me.MnuMain.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItmNew, Me.Sprtr1, Me.ItmStart, Me.ItmStop, Me.ItmPause, Me.ItmResume, Me.ItmRestart, Me.ItmDelete, Me.Sprtr2, Me.ItmSearch, Me.ItmExport, Me.ItmRefresh, Me.Sprtr3, Me.ItmBackup})
        Me.MnuMain.Name = "MnuMain"
        Me.MnuMain.Size = New System.Drawing.Size(182, 264)
        '
        'ItmNew
        '
        Me.ItmNew.Name = "ItmNew"
        Me.ItmNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ItmNew.Size = New System.Drawing.Size(181, 22)
        Me.ItmNew.Text = "New Service"
        '
        'Sprtr1
        '
        Me.Sprtr1.Name = "Sprtr1"
        Me.Sprtr1.Size = New System.Drawing.Size(178, 6)
        '
        'ItmStart
        '
        Me.ItmStart.Name = "ItmStart"
        Me.ItmStart.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ItmStart.Size = New System.Drawing.Size(181, 22)
        Me.ItmStart.Text = "Start"
        '
        'ItmStop
        '
        Me.ItmStop.Name = "ItmStop"
        Me.ItmStop.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.ItmStop.Size = New System.Drawing.Size(181, 22)
        Me.ItmStop.Text = "Stop"
        '
        'ItmPause
        '
        Me.ItmPause.Name = "ItmPause"
        Me.ItmPause.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ItmPause.Size = New System.Drawing.Size(181, 22)
        Me.ItmPause.Text = "Pause"
        '
        'ItmResume
        '
        Me.ItmResume.Name = "ItmResume"
        Me.ItmResume.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ItmResume.Size = New System.Drawing.Size(181, 22)
        Me.ItmResume.Text = "Resume"
        '
        'ItmRestart
        '
        Me.ItmRestart.Name = "ItmRestart"
        Me.ItmRestart.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.ItmRestart.Size = New System.Drawing.Size(181, 22)
        Me.ItmRestart.Text = "Restart"
        '
        'ItmDelete
        '
        Me.ItmDelete.Name = "ItmDelete"
        Me.ItmDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.ItmDelete.Size = New System.Drawing.Size(181, 22)
        Me.ItmDelete.Text = "Delete"
        '
        'Sprtr2
        '
        Me.Sprtr2.Name = "Sprtr2"
        Me.Sprtr2.Size = New System.Drawing.Size(178, 6)
        '
        'ItmSearch
        '
        Me.ItmSearch.Name = "ItmSearch"
        Me.ItmSearch.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.ItmSearch.Size = New System.Drawing.Size(181, 22)
        Me.ItmSearch.Text = "Search"
        '
        'ItmExport
        '
        Me.ItmExport.Name = "ItmExport"
        Me.ItmExport.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ItmExport.Size = New System.Drawing.Size(181, 22)
        Me.ItmExport.Text = "Export"
        '
        'ItmRefresh
        '
        Me.ItmRefresh.Name = "ItmRefresh"
        Me.ItmRefresh.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ItmRefresh.Size = New System.Drawing.Size(181, 22)
        Me.ItmRefresh.Text = "Refresh"
        '
        'Sprtr3
        '
        Me.Sprtr3.Name = "Sprtr3"
        Me.Sprtr3.Size = New System.Drawing.Size(178, 6)
        '
        'ItmBackup
        '
        Me.ItmBackup.Name = "ItmBackup"
        Me.ItmBackup.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.ItmBackup.Size = New System.Drawing.Size(181, 22)
        Me.ItmBackup.Text = "Backup"
        '
        'MnuStartup
        '
        Me.MnuStartup.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuStartup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItmAutomatic, Me.ItmManual, Me.ItmDisabled})
        Me.MnuStartup.Name = "MnuStartup"
        Me.MnuStartup.Size = New System.Drawing.Size(131, 70)
        '
        'ItmAutomatic
        '
        Me.ItmAutomatic.Name = "ItmAutomatic"
        Me.ItmAutomatic.Size = New System.Drawing.Size(130, 22)
        Me.ItmAutomatic.Text = "Automatic"
        '
        'ItmManual
        '
        Me.ItmManual.Name = "ItmManual"
        Me.ItmManual.Size = New System.Drawing.Size(130, 22)
        Me.ItmManual.Text = "Manual"
        '
        'ItmDisabled
        '
        Me.ItmDisabled.Name = "ItmDisabled"
        Me.ItmDisabled.Size = New System.Drawing.Size(130, 22)
        Me.ItmDisabled.Text = "Disabled"
        '
        'HdrMain
        '
        Me.HdrMain.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecAny() {Me.BtnHighlight})
        Me.HdrMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.HdrMain.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.HdrMain.Location = New System.Drawing.Point(0, 0)
        Me.HdrMain.Name = "HdrMain"
        Me.HdrMain.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.HdrMain.Size = New System.Drawing.Size(694, 47)
        Me.HdrMain.StateNormal.Back.ColorStyle = CType(33, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.HdrMain.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom
        Me.HdrMain.StateNormal.Content.Padding = New System.Windows.Forms.Padding(10, 3, -1, 3)
        Me.HdrMain.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HdrMain.TabIndex = 0
        Me.HdrMain.TabStop = False
        Me.HdrMain.Values.Description = ""
        Me.HdrMain.Values.Heading = " Services Manager"
        Me.HdrMain.Values.Image = CType(resources.GetObject("HdrMain.Values.Image"), System.Drawing.Image)
        '
        'BtnHighlight
        '
        Me.BtnHighlight.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked
        Me.BtnHighlight.Image = CType(resources.GetObject("BtnHighlight.Image"), System.Drawing.Image)
        Me.BtnHighlight.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnHighlight.Text = "Highlight"
        Me.BtnHighlight.UniqueName = ""
        '
        'BoxMain
        '
        Me.BoxMain.AllowButtonSpecToolTips = True
        Me.BoxMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BoxMain.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.BtnBackup, Me.BtnSearch, Me.BtnSprtr2, Me.BtnDelete, Me.BtnStartup, Me.BtnPause, Me.BtnStop, Me.BtnStart, Me.BtnSprtr1, Me.BtnNew})
        Me.BoxMain.GroupBackStyle = CType(35, ComponentFactory.Krypton.Toolkit.PaletteBackStyle)
        Me.BoxMain.GroupBorderStyle = CType(23, ComponentFactory.Krypton.Toolkit.PaletteBorderStyle)
        Me.BoxMain.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.BoxMain.HeaderVisibleSecondary = False
        Me.BoxMain.Location = New System.Drawing.Point(12, 55)
        Me.BoxMain.Name = "BoxMain"
        Me.BoxMain.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
        '
        'BoxMain.Panel
        '
        Me.BoxMain.Panel.Controls.Add(Me.SplitPnl)
        Me.BoxMain.Size = New System.Drawing.Size(670, 498)
        Me.BoxMain.StateNormal.Back.ColorStyle = CType(29, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.BoxMain.StateNormal.Border.DrawBorders = CType(((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Left) _
            Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Right), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.BoxMain.StateNormal.Border.Rounding = 2
        Me.BoxMain.StateNormal.HeaderPrimary.Back.ColorStyle = CType(11, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.BoxMain.StateNormal.HeaderPrimary.Border.Rounding = 2
        Me.BoxMain.TabIndex = 1
        Me.BoxMain.ValuesPrimary.Heading = ""
        Me.BoxMain.ValuesPrimary.Image = Nothing
        '
        'BtnBackup
        '
        Me.BtnBackup.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.BtnBackup.Image = CType(resources.GetObject("BtnBackup.Image"), System.Drawing.Image)
        Me.BtnBackup.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnBackup.Text = " &Backup"
        Me.BtnBackup.ToolTipBody = "Backups Windows services settings"
        Me.BtnBackup.UniqueName = ""
        '
        'BtnSearch
        '
        Me.BtnSearch.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.BtnSearch.Image = CType(resources.GetObject("BtnSearch.Image"), System.Drawing.Image)
        Me.BtnSearch.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnSearch.Text = " &Search"
        Me.BtnSearch.ToolTipBody = "Searches information about the selected service"
        Me.BtnSearch.UniqueName = ""
        '
        'BtnSprtr2
        '
        Me.BtnSprtr2.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.BtnSprtr2.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.BtnSprtr2.Text = "|"
        Me.BtnSprtr2.UniqueName = ""
        '
        'BtnDelete
        '
        Me.BtnDelete.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.BtnDelete.Image = CType(resources.GetObject("BtnDelete.Image"), System.Drawing.Image)
        Me.BtnDelete.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnDelete.Text = " Delete"
        Me.BtnDelete.ToolTipBody = "Deletes the selected service permanently"
        Me.BtnDelete.UniqueName = ""
        '
        'BtnStartup
        '
        Me.BtnStartup.ContextMenuStrip = Me.MnuStartup
        Me.BtnStartup.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.BtnStartup.Image = CType(resources.GetObject("BtnStartup.Image"), System.Drawing.Image)
        Me.BtnStartup.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnStartup.Text = " Startup"
        Me.BtnStartup.ToolTipBody = "Specifies the selected service startup type"
        Me.BtnStartup.UniqueName = ""
        '
        'BtnPause
        '
        Me.BtnPause.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.BtnPause.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.BtnPause.Image = CType(resources.GetObject("BtnPause.Image"), System.Drawing.Image)
        Me.BtnPause.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnPause.Text = " &Pause"
        Me.BtnPause.ToolTipBody = "Pauses the execution of the selected service"
        Me.BtnPause.UniqueName = ""
        '
        'BtnStop
        '
        Me.BtnStop.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.BtnStop.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.BtnStop.Image = CType(resources.GetObject("BtnStop.Image"), System.Drawing.Image)
        Me.BtnStop.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnStop.Text = " St&op"
        Me.BtnStop.ToolTipBody = "Stops the execution of the selected service"
        Me.BtnStop.UniqueName = ""
        '
        'BtnStart
        '
        Me.BtnStart.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.BtnStart.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.BtnStart.Image = CType(resources.GetObject("BtnStart.Image"), System.Drawing.Image)
        Me.BtnStart.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnStart.Text = " St&art"
        Me.BtnStart.ToolTipBody = "Starts/Resumes the execution of the selected service"
        Me.BtnStart.UniqueName = ""
        '
        'BtnSprtr1
        '
        Me.BtnSprtr1.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.BtnSprtr1.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.BtnSprtr1.Text = "|"
        Me.BtnSprtr1.UniqueName = ""
        '
        'BtnNew
        '
        Me.BtnNew.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Inherit
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.Style = CType(12, ComponentFactory.Krypton.Toolkit.PaletteButtonStyle)
        Me.BtnNew.Text = " &New Service"
        Me.BtnNew.ToolTipBody = "Installs a new Windows service"
        Me.BtnNew.UniqueName = ""
        '
        'SplitPnl
        '
        Me.SplitPnl.BackColor = System.Drawing.Color.White
        Me.SplitPnl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitPnl.Location = New System.Drawing.Point(0, 0)
        Me.SplitPnl.Name = "SplitPnl"
        Me.SplitPnl.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitPnl.Panel1
        '
        Me.SplitPnl.Panel1.Controls.Add(Me.LstServices)
        Me.SplitPnl.Panel1MinSize = 250
        '
        'SplitPnl.Panel2
        '
        Me.SplitPnl.Panel2.Controls.Add(Me.TxtSrvcInfo)
        Me.SplitPnl.Panel2.Controls.Add(Me.HdrSrvcInfo)
        Me.SplitPnl.Size = New System.Drawing.Size(666, 461)
        Me.SplitPnl.SplitterDistance = 333
        Me.SplitPnl.SplitterWidth = 2
        Me.SplitPnl.TabIndex = 1
        Me.SplitPnl.TabStop = False
        '
        'LstServices
        '
        Me.LstServices.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.LstServices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LstServices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColDisplayName, Me.ColName, Me.ColStatus, Me.ColStartup, Me.ColCompany})
        Me.LstServices.ContextMenuStrip = Me.MnuMain
        Me.LstServices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstServices.FullRowSelect = True
        Me.LstServices.GridLines = True
        GrpMicrosoft.Header = "Microsoft Windows Services"
        GrpMicrosoft.Name = "GrpMicrosoft"
        GrpOther.Header = "Other Services"
        GrpOther.Name = "GrpOther"
        Me.LstServices.Groups.AddRange(New System.Windows.Forms.ListViewGroup() {GrpMicrosoft, GrpOther})
        Me.LstServices.LabelWrap = False
        Me.LstServices.Location = New System.Drawing.Point(0, 0)
        Me.LstServices.MultiSelect = False
        Me.LstServices.Name = "LstServices"
        Me.LstServices.Size = New System.Drawing.Size(666, 333)
        Me.LstServices.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LstServices.TabIndex = 1
        Me.LstServices.UseCompatibleStateImageBehavior = False
        Me.LstServices.View = System.Windows.Forms.View.Details
        '
        'ColDisplayName
        '
        Me.ColDisplayName.Text = "Display name"
        Me.ColDisplayName.Width = 220
        '
        'ColName
        '
        Me.ColName.Text = "Registry Name"
        Me.ColName.Width = 110
        '
        'ColStatus
        '
        Me.ColStatus.Text = "Status"
        Me.ColStatus.Width = 80
        '
        'ColStartup
        '
        Me.ColStartup.Text = "Startup"
        Me.ColStartup.Width = 85
        '
        'ColCompany
        '
        Me.ColCompany.Text = "Vendor"
        Me.ColCompany.Width = 110
        '
        'TxtSrvcInfo
        '
        Me.TxtSrvcInfo.BackColor = System.Drawing.Color.White
        Me.TxtSrvcInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TxtSrvcInfo.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.TxtSrvcInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TxtSrvcInfo.ForeColor = System.Drawing.Color.Black
        Me.TxtSrvcInfo.Location = New System.Drawing.Point(0, 26)
        Me.TxtSrvcInfo.Multiline = True
        Me.TxtSrvcInfo.Name = "TxtSrvcInfo"
        Me.TxtSrvcInfo.ReadOnly = True
        Me.TxtSrvcInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtSrvcInfo.Size = New System.Drawing.Size(666, 100)
        Me.TxtSrvcInfo.TabIndex = 0
        Me.TxtSrvcInfo.TabStop = False
        '
        'HdrSrvcInfo
        '
        Me.HdrSrvcInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.HdrSrvcInfo.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.HdrSrvcInfo.Location = New System.Drawing.Point(0, 0)
        Me.HdrSrvcInfo.Name = "HdrSrvcInfo"
        Me.HdrSrvcInfo.PaletteMode = CType(7, ComponentFactory.Krypton.Toolkit.PaletteMode)
        Me.HdrSrvcInfo.Size = New System.Drawing.Size(666, 26)
        Me.HdrSrvcInfo.StateNormal.Back.ColorStyle = CType(11, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.HdrSrvcInfo.StateNormal.Border.DrawBorders = CType((ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Top Or ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom), ComponentFactory.Krypton.Toolkit.PaletteDrawBorders)
        Me.HdrSrvcInfo.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HdrSrvcInfo.TabIndex = 0
        Me.HdrSrvcInfo.TabStop = False
        Me.HdrSrvcInfo.Values.Description = ""
        Me.HdrSrvcInfo.Values.Heading = " Service Information"
        Me.HdrSrvcInfo.Values.Image = Nothing
        '
        'TmrWait
        '
        Me.TmrWait.Interval = 500
        '
        'StsServices
        '
        Me.StsServices.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StsServices.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LblSrvcNum})
        Me.StsServices.Location = New System.Drawing.Point(0, 565)
        Me.StsServices.Name = "StsServices"
        Me.StsServices.Size = New System.Drawing.Size(694, 22)
        Me.StsServices.SizingGrip = False
        Me.StsServices.TabIndex = 0
        '
        'LblSrvcNum
        '
        Me.LblSrvcNum.BackColor = System.Drawing.SystemColors.Control
        Me.LblSrvcNum.Name = "LblSrvcNum"
        Me.LblSrvcNum.Size = New System.Drawing.Size(113, 17)
        Me.LblSrvcNum.Text = "Windows Services: 0"
        '
        'FrmSrvcMngr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(694, 587)
        Me.Controls.Add(Me.StsServices)
        Me.Controls.Add(Me.BoxMain)
        Me.Controls.Add(Me.HdrMain)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(710, 625)
        Me.Name = "FrmSrvcMngr"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Services Manager"
        Me.MnuMain.ResumeLayout(False)
        Me.MnuStartup.ResumeLayout(False)
        CType(Me.BoxMain.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxMain.Panel.ResumeLayout(False)
        CType(Me.BoxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxMain.ResumeLayout(False)
        Me.SplitPnl.Panel1.ResumeLayout(False)
        Me.SplitPnl.Panel2.ResumeLayout(False)
        Me.SplitPnl.Panel2.PerformLayout()
        CType(Me.SplitPnl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPnl.ResumeLayout(False)
        Me.StsServices.ResumeLayout(False)
        Me.StsServices.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MnuStartup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ItmAutomatic As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmManual As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmDisabled As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ItmStart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmStop As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmSearch As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmRefresh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmBackup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sprtr2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Sprtr3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HdrMain As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents BoxMain As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents BtnStart As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnStop As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnStartup As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnDelete As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnSearch As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnBackup As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnNew As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnPause As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents SplitPnl As System.Windows.Forms.SplitContainer
    Friend WithEvents LstServices As System.Windows.Forms.ListView
    Friend WithEvents ColDisplayName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColStatus As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColStartup As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColCompany As System.Windows.Forms.ColumnHeader
    Friend WithEvents TxtSrvcInfo As System.Windows.Forms.TextBox
    Friend WithEvents HdrSrvcInfo As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents BtnSprtr2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnSprtr1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents ItmNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sprtr1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TmrWait As System.Windows.Forms.Timer
    Friend WithEvents StsServices As System.Windows.Forms.StatusStrip
    Friend WithEvents LblSrvcNum As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents BtnHighlight As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents ItmPause As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmResume As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmRestart As System.Windows.Forms.ToolStripMenuItem
End Class
