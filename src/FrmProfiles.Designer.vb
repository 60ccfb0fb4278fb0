<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProfiles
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmProfiles))
        Me.MnuMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ItmNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sprtr1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ItmPreview = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmApply = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sprtr2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ItmDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmEdit = New System.Windows.Forms.ToolStripMenuItem()
        Me.ItmValidate = New System.Windows.Forms.ToolStripMenuItem()
        Me.Sprtr3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ItmImport = New System.Windows.Forms.ToolStripMenuItem()
        Me.BWProfiles = New System.ComponentModel.BackgroundWorker()
        Me.HdrMain = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.OpenFileDlg = New System.Windows.Forms.OpenFileDialog()
        Me.BoxMain = New ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup()
        Me.BtnImport = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnSprtr3 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnValidate = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnEdit = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnDelete = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnSprtr2 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnApply = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnPreview = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnSprtr1 = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.BtnNew = New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup()
        Me.LstProfiles = New System.Windows.Forms.ListView()
        Me.ColProfiles = New System.Windows.Forms.ColumnHeader()
        Me.ColVersion = New System.Windows.Forms.ColumnHeader()
        Me.ColDate = New System.Windows.Forms.ColumnHeader()
        Me.ColDescription = New System.Windows.Forms.ColumnHeader()
        Me.LblIntro = New System.Windows.Forms.Label()
        Me.StsProfiles = New System.Windows.Forms.StatusStrip()
        Me.LblProfilesNum = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MnuMain.SuspendLayout()
        CType(Me.BoxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BoxMain.Panel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BoxMain.Panel.SuspendLayout()
        Me.BoxMain.SuspendLayout()
        Me.StsProfiles.SuspendLayout()
        Me.SuspendLayout()
        '
        'MnuMain
        '
        Me.MnuMain.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.MnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ItmNew, Me.Sprtr1, Me.ItmPreview, Me.ItmApply, Me.Sprtr2, Me.ItmDelete, Me.ItmEdit, Me.ItmValidate, Me.Sprtr3, Me.ItmImport})
        Me.MnuMain.Name = "MnuMain"
        Me.MnuMain.Size = New System.Drawing.Size(179, 176)
        '
        'ItmNew
        '
        Me.ItmNew.Name = "ItmNew"
        Me.ItmNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.ItmNew.Size = New System.Drawing.Size(178, 22)
        Me.ItmNew.Text = "New Profile"
        '
        'Sprtr1
        '
        Me.Sprtr1.Name = "Sprtr1"
        Me.Sprtr1.Size = New System.Drawing.Size(175, 6)
        '
        'ItmPreview
        '
        Me.ItmPreview.Name = "ItmPreview"
        Me.ItmPreview.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.ItmPreview.Size = New System.Drawing.Size(178, 22)
        Me.ItmPreview.Text = "Preview"
        '
        'ItmApply
        '
        Me.ItmApply.Name = "ItmApply"
        Me.ItmApply.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ItmApply.Size = New System.Drawing.Size(178, 22)
        Me.ItmApply.Text = "Apply"
        '
        'Sprtr2
        '
        Me.Sprtr2.Name = "Sprtr2"
        Me.Sprtr2.Size = New System.Drawing.Size(175, 6)
        '
        'ItmDelete
        '
        Me.ItmDelete.Name = "ItmDelete"
        Me.ItmDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.ItmDelete.Size = New System.Drawing.Size(178, 22)
        Me.ItmDelete.Text = "Delete"
        '
        'ItmEdit
        '
        Me.ItmEdit.Name = "ItmEdit"
        Me.ItmEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.ItmEdit.Size = New System.Drawing.Size(178, 22)
        Me.ItmEdit.Text = "Edit"
        '
        'ItmValidate
        '
        Me.ItmValidate.Name = "ItmValidate"
        Me.ItmValidate.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.ItmValidate.Size = New System.Drawing.Size(178, 22)
        Me.ItmValidate.Text = "Validate"
        '
        'Sprtr3
        '
        Me.Sprtr3.Name = "Sprtr3"
        Me.Sprtr3.Size = New System.Drawing.Size(175, 6)
        '
        'ItmImport
        '
        Me.ItmImport.Name = "ItmImport"
        Me.ItmImport.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.ItmImport.Size = New System.Drawing.Size(178, 22)
        Me.ItmImport.Text = "Import"
        '
        'BWProfiles
        '
        Me.BWProfiles.WorkerSupportsCancellation = True
        '
        'HdrMain
        '
        Me.HdrMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.HdrMain.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.HdrMain.Location = New System.Drawing.Point(0, 0)
        Me.HdrMain.Name = "HdrMain"
        Me.HdrMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.HdrMain.Size = New System.Drawing.Size(684, 47)
        Me.HdrMain.StateNormal.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.RectangularGradientBorder
        Me.HdrMain.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom
        Me.HdrMain.StateNormal.Content.Padding = New System.Windows.Forms.Padding(10, 3, -1, 3)
        Me.HdrMain.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HdrMain.TabIndex = 0
        Me.HdrMain.TabStop = False
        Me.HdrMain.Values.Description = ""
        Me.HdrMain.Values.Heading = " Services Profiles"
        Me.HdrMain.Values.Image = CType(resources.GetObject("HdrMain.Values.Image"), System.Drawing.Image)
        '
        'OpenFileDlg
        '
        Me.OpenFileDlg.DefaultExt = "wsp"
        Me.OpenFileDlg.Filter = "Services Profile|*.wsp"
        Me.OpenFileDlg.Title = "Import Services Profile"
        '
        'BoxMain
        '
        Me.BoxMain.AllowButtonSpecToolTips = True
        Me.BoxMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.BoxMain.ButtonSpecs.AddRange(New ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup() {Me.BtnImport, Me.BtnSprtr3, Me.BtnValidate, Me.BtnEdit, Me.BtnDelete, Me.BtnSprtr2, Me.BtnApply, Me.BtnPreview, Me.BtnSprtr1, Me.BtnNew})
        Me.BoxMain.GroupBackStyle = ComponentFactory.Krypton.Toolkit.PaletteBackStyle.HeaderSecondaryForm
        Me.BoxMain.GroupBorderStyle = ComponentFactory.Krypton.Toolkit.PaletteBorderStyle.HeaderSecondaryForm
        Me.BoxMain.HeaderStylePrimary = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.BoxMain.HeaderVisibleSecondary = False
        Me.BoxMain.Location = New System.Drawing.Point(22, 150)
        Me.BoxMain.Name = "BoxMain"
        Me.BoxMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        '
        'BoxMain.Panel
        '
        Me.BoxMain.Panel.Controls.Add(Me.LstProfiles)
        Me.BoxMain.Size = New System.Drawing.Size(640, 370)
        Me.BoxMain.StateNormal.Border.Rounding = 2
        Me.BoxMain.StateNormal.HeaderPrimary.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.LinearSigmaRight
        Me.BoxMain.StateNormal.HeaderPrimary.Border.Rounding = 2
        Me.BoxMain.TabIndex = 1
        Me.BoxMain.ValuesPrimary.Heading = ""
        Me.BoxMain.ValuesPrimary.Image = Nothing
        '
        'BtnImport
        '
        Me.BtnImport.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.BtnImport.Image = CType(resources.GetObject("BtnImport.Image"), System.Drawing.Image)
        Me.BtnImport.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Cluster
        Me.BtnImport.Text = " &Import"
        Me.BtnImport.ToolTipBody = "Imports an existing Services Profile"
        Me.BtnImport.UniqueName = ""
        '
        'BtnSprtr3
        '
        Me.BtnSprtr3.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.BtnSprtr3.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.BtnSprtr3.Text = "|"
        Me.BtnSprtr3.UniqueName = ""
        '
        'BtnValidate
        '
        Me.BtnValidate.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.BtnValidate.Image = CType(resources.GetObject("BtnValidate.Image"), System.Drawing.Image)
        Me.BtnValidate.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Cluster
        Me.BtnValidate.Text = " &Validate"
        Me.BtnValidate.ToolTipBody = "Validates the selected Services Profile for compatibility and integrity"
        Me.BtnValidate.UniqueName = ""
        '
        'BtnEdit
        '
        Me.BtnEdit.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.BtnEdit.Image = CType(resources.GetObject("BtnEdit.Image"), System.Drawing.Image)
        Me.BtnEdit.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Cluster
        Me.BtnEdit.Text = " &Edit"
        Me.BtnEdit.ToolTipBody = "Edits services settings of the selected Services Profile"
        Me.BtnEdit.UniqueName = ""
        '
        'BtnDelete
        '
        Me.BtnDelete.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.BtnDelete.Image = CType(resources.GetObject("BtnDelete.Image"), System.Drawing.Image)
        Me.BtnDelete.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Cluster
        Me.BtnDelete.Text = " Delete"
        Me.BtnDelete.ToolTipBody = "Removes the selected Services Profile from the local disk"
        Me.BtnDelete.UniqueName = ""
        '
        'BtnSprtr2
        '
        Me.BtnSprtr2.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.BtnSprtr2.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.BtnSprtr2.Text = "|"
        Me.BtnSprtr2.UniqueName = ""
        '
        'BtnApply
        '
        Me.BtnApply.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.BtnApply.Image = CType(resources.GetObject("BtnApply.Image"), System.Drawing.Image)
        Me.BtnApply.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Cluster
        Me.BtnApply.Text = " &Apply"
        Me.BtnApply.ToolTipBody = "Applies services settings of the selected Services Profile"
        Me.BtnApply.UniqueName = ""
        '
        'BtnPreview
        '
        Me.BtnPreview.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.BtnPreview.Image = CType(resources.GetObject("BtnPreview.Image"), System.Drawing.Image)
        Me.BtnPreview.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Cluster
        Me.BtnPreview.Text = " &Preview"
        Me.BtnPreview.ToolTipBody = "Previews services settings of the selected Services Profile"
        Me.BtnPreview.UniqueName = ""
        '
        'BtnSprtr1
        '
        Me.BtnSprtr1.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.BtnSprtr1.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
        Me.BtnSprtr1.Text = "|"
        Me.BtnSprtr1.UniqueName = ""
        '
        'BtnNew
        '
        Me.BtnNew.Edge = ComponentFactory.Krypton.Toolkit.PaletteRelativeEdgeAlign.Near
        Me.BtnNew.Image = CType(resources.GetObject("BtnNew.Image"), System.Drawing.Image)
        Me.BtnNew.Style = ComponentFactory.Krypton.Toolkit.PaletteButtonStyle.Cluster
        Me.BtnNew.Text = " &New Profile"
        Me.BtnNew.ToolTipBody = "Creates a new Services Profile"
        Me.BtnNew.UniqueName = ""
        '
        'LstProfiles
        '
        Me.LstProfiles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LstProfiles.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColProfiles, Me.ColVersion, Me.ColDate, Me.ColDescription})
        Me.LstProfiles.ContextMenuStrip = Me.MnuMain
        Me.LstProfiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstProfiles.FullRowSelect = True
        Me.LstProfiles.GridLines = True
        Me.LstProfiles.Location = New System.Drawing.Point(0, 0)
        Me.LstProfiles.MultiSelect = False
        Me.LstProfiles.Name = "LstProfiles"
        Me.LstProfiles.Size = New System.Drawing.Size(636, 333)
        Me.LstProfiles.Sorting = System.Windows.Forms.SortOrder.Ascending
        Me.LstProfiles.TabIndex = 1
        Me.LstProfiles.UseCompatibleStateImageBehavior = False
        Me.LstProfiles.View = System.Windows.Forms.View.Details
        '
        'ColProfiles
        '
        Me.ColProfiles.Text = "Profile name"
        Me.ColProfiles.Width = 135
        '
        'ColVersion
        '
        Me.ColVersion.Text = "Version"
        Me.ColVersion.Width = 90
        '
        'ColDate
        '
        Me.ColDate.Text = "Date created"
        Me.ColDate.Width = 135
        '
        'ColDescription
        '
        Me.ColDescription.Text = "Description"
        Me.ColDescription.Width = 260
        '
        'LblIntro
        '
        Me.LblIntro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblIntro.Location = New System.Drawing.Point(18, 65)
        Me.LblIntro.Name = "LblIntro"
        Me.LblIntro.Size = New System.Drawing.Size(645, 70)
        Me.LblIntro.TabIndex = 0
        Me.LblIntro.Text = resources.GetString("LblIntro.Text")
        '
        'StsProfiles
        '
        Me.StsProfiles.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.StsProfiles.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LblProfilesNum})
        Me.StsProfiles.Location = New System.Drawing.Point(0, 542)
        Me.StsProfiles.Name = "StsProfiles"
        Me.StsProfiles.Size = New System.Drawing.Size(684, 22)
        Me.StsProfiles.SizingGrip = False
        Me.StsProfiles.TabIndex = 0
        '
        'LblProfilesNum
        '
        Me.LblProfilesNum.BackColor = System.Drawing.SystemColors.Control
        Me.LblProfilesNum.Name = "LblProfilesNum"
        Me.LblProfilesNum.Size = New System.Drawing.Size(103, 17)
        Me.LblProfilesNum.Text = "Services Profiles: 0"
        '
        'FrmProfiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(684, 564)
        Me.Controls.Add(Me.StsProfiles)
        Me.Controls.Add(Me.BoxMain)
        Me.Controls.Add(Me.LblIntro)
        Me.Controls.Add(Me.HdrMain)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(700, 600)
        Me.Name = "FrmProfiles"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Services Profiles"
        Me.MnuMain.ResumeLayout(False)
        CType(Me.BoxMain.Panel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxMain.Panel.ResumeLayout(False)
        CType(Me.BoxMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BoxMain.ResumeLayout(False)
        Me.StsProfiles.ResumeLayout(False)
        Me.StsProfiles.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BWProfiles As System.ComponentModel.BackgroundWorker
    Friend WithEvents HdrMain As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents OpenFileDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MnuMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ItmPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmApply As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sprtr2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItmValidate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sprtr3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ItmImport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItmNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Sprtr1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BoxMain As ComponentFactory.Krypton.Toolkit.KryptonHeaderGroup
    Friend WithEvents BtnImport As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnSprtr3 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnValidate As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnEdit As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnDelete As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnSprtr2 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnApply As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnPreview As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnSprtr1 As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents BtnNew As ComponentFactory.Krypton.Toolkit.ButtonSpecHeaderGroup
    Friend WithEvents LstProfiles As System.Windows.Forms.ListView
    Friend WithEvents ColProfiles As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColVersion As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColDate As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColDescription As System.Windows.Forms.ColumnHeader
    Friend WithEvents LblIntro As System.Windows.Forms.Label
    Friend WithEvents StsProfiles As System.Windows.Forms.StatusStrip
    Friend WithEvents LblProfilesNum As System.Windows.Forms.ToolStripStatusLabel
End Class
