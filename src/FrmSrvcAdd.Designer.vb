<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSrvcAdd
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
        Me.HdrMain = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.OpenFileDlg = New System.Windows.Forms.OpenFileDialog()
        Me.PnlMain = New System.Windows.Forms.Panel()
        Me.BtnBrowse = New System.Windows.Forms.Button()
        Me.CboSrvcStartup = New System.Windows.Forms.ComboBox()
        Me.TxtSrvcName = New System.Windows.Forms.TextBox()
        Me.TxtSrvcDisplay = New System.Windows.Forms.TextBox()
        Me.LblSrvcStartup = New System.Windows.Forms.Label()
        Me.LblSrvcDisplay = New System.Windows.Forms.Label()
        Me.TxtSrvcFile = New System.Windows.Forms.TextBox()
        Me.LblSrvcName = New System.Windows.Forms.Label()
        Me.LblSrvcFile = New System.Windows.Forms.Label()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.PnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'HdrMain
        '
        Me.HdrMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.HdrMain.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.HdrMain.Location = New System.Drawing.Point(0, 0)
        Me.HdrMain.Name = "HdrMain"
        Me.HdrMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.HdrMain.Size = New System.Drawing.Size(389, 36)
        Me.HdrMain.StateNormal.Back.ColorStyle = ComponentFactory.Krypton.Toolkit.PaletteColorStyle.OneNote
        Me.HdrMain.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom
        Me.HdrMain.StateNormal.Content.Padding = New System.Windows.Forms.Padding(-1, -1, -1, 3)
        Me.HdrMain.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HdrMain.TabIndex = 0
        Me.HdrMain.TabStop = False
        Me.HdrMain.Values.Description = ""
        Me.HdrMain.Values.Heading = " Install Windows Service"
        Me.HdrMain.Values.Image = Nothing
        '
        'OpenFileDlg
        '
        Me.OpenFileDlg.DefaultExt = "exe"
        Me.OpenFileDlg.Filter = "Service Executable|*.exe"
        Me.OpenFileDlg.Title = "Select Windows Service"
        '
        'PnlMain
        '
        Me.PnlMain.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PnlMain.BackColor = System.Drawing.Color.White
        Me.PnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlMain.Controls.Add(Me.BtnBrowse)
        Me.PnlMain.Controls.Add(Me.CboSrvcStartup)
        Me.PnlMain.Controls.Add(Me.TxtSrvcName)
        Me.PnlMain.Controls.Add(Me.TxtSrvcDisplay)
        Me.PnlMain.Controls.Add(Me.LblSrvcStartup)
        Me.PnlMain.Controls.Add(Me.LblSrvcDisplay)
        Me.PnlMain.Controls.Add(Me.TxtSrvcFile)
        Me.PnlMain.Controls.Add(Me.LblSrvcName)
        Me.PnlMain.Controls.Add(Me.LblSrvcFile)
        Me.PnlMain.Location = New System.Drawing.Point(-4, 30)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(397, 178)
        Me.PnlMain.TabIndex = 1
        '
        'BtnBrowse
        '
        Me.BtnBrowse.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnBrowse.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BtnBrowse.FlatAppearance.BorderColor = System.Drawing.Color.Silver
        Me.BtnBrowse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnBrowse.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.BtnBrowse.Location = New System.Drawing.Point(338, 95)
        Me.BtnBrowse.Name = "BtnBrowse"
        Me.BtnBrowse.Size = New System.Drawing.Size(35, 23)
        Me.BtnBrowse.TabIndex = 7
        Me.BtnBrowse.Text = "..."
        Me.BtnBrowse.UseVisualStyleBackColor = False
        '
        'CboSrvcStartup
        '
        Me.CboSrvcStartup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CboSrvcStartup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboSrvcStartup.FormattingEnabled = True
        Me.CboSrvcStartup.Items.AddRange(New Object() {"Automatic", "Manual", "Disabled"})
        Me.CboSrvcStartup.Location = New System.Drawing.Point(123, 128)
        Me.CboSrvcStartup.Name = "CboSrvcStartup"
        Me.CboSrvcStartup.Size = New System.Drawing.Size(110, 23)
        Me.CboSrvcStartup.TabIndex = 9
        '
        'TxtSrvcName
        '
        Me.TxtSrvcName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSrvcName.Location = New System.Drawing.Point(123, 27)
        Me.TxtSrvcName.MaxLength = 150
        Me.TxtSrvcName.Name = "TxtSrvcName"
        Me.TxtSrvcName.Size = New System.Drawing.Size(250, 23)
        Me.TxtSrvcName.TabIndex = 2
        '
        'TxtSrvcDisplay
        '
        Me.TxtSrvcDisplay.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSrvcDisplay.Location = New System.Drawing.Point(123, 61)
        Me.TxtSrvcDisplay.MaxLength = 150
        Me.TxtSrvcDisplay.Name = "TxtSrvcDisplay"
        Me.TxtSrvcDisplay.Size = New System.Drawing.Size(250, 23)
        Me.TxtSrvcDisplay.TabIndex = 4
        '
        'LblSrvcStartup
        '
        Me.LblSrvcStartup.AutoSize = True
        Me.LblSrvcStartup.Location = New System.Drawing.Point(22, 131)
        Me.LblSrvcStartup.Name = "LblSrvcStartup"
        Me.LblSrvcStartup.Size = New System.Drawing.Size(74, 15)
        Me.LblSrvcStartup.TabIndex = 8
        Me.LblSrvcStartup.Text = "Startup &type:"
        '
        'LblSrvcDisplay
        '
        Me.LblSrvcDisplay.AutoSize = True
        Me.LblSrvcDisplay.Location = New System.Drawing.Point(22, 64)
        Me.LblSrvcDisplay.Name = "LblSrvcDisplay"
        Me.LblSrvcDisplay.Size = New System.Drawing.Size(81, 15)
        Me.LblSrvcDisplay.TabIndex = 3
        Me.LblSrvcDisplay.Text = "&Display name:"
        '
        'TxtSrvcFile
        '
        Me.TxtSrvcFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TxtSrvcFile.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TxtSrvcFile.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.FileSystem
        Me.TxtSrvcFile.Location = New System.Drawing.Point(123, 95)
        Me.TxtSrvcFile.MaxLength = 0
        Me.TxtSrvcFile.Name = "TxtSrvcFile"
        Me.TxtSrvcFile.Size = New System.Drawing.Size(209, 23)
        Me.TxtSrvcFile.TabIndex = 6
        '
        'LblSrvcName
        '
        Me.LblSrvcName.AutoSize = True
        Me.LblSrvcName.Location = New System.Drawing.Point(20, 30)
        Me.LblSrvcName.Name = "LblSrvcName"
        Me.LblSrvcName.Size = New System.Drawing.Size(80, 15)
        Me.LblSrvcName.TabIndex = 1
        Me.LblSrvcName.Text = "&Service name:"
        '
        'LblSrvcFile
        '
        Me.LblSrvcFile.AutoSize = True
        Me.LblSrvcFile.Location = New System.Drawing.Point(22, 98)
        Me.LblSrvcFile.Name = "LblSrvcFile"
        Me.LblSrvcFile.Size = New System.Drawing.Size(66, 15)
        Me.LblSrvcFile.TabIndex = 5
        Me.LblSrvcFile.Text = "Service &file:"
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(292, 215)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(85, 25)
        Me.BtnCancel.TabIndex = 3
        Me.BtnCancel.Text = "&Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(201, 215)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(85, 25)
        Me.BtnOK.TabIndex = 2
        Me.BtnOK.Text = "&OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'FrmSrvcAdd
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(389, 252)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.HdrMain)
        Me.Controls.Add(Me.PnlMain)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmSrvcAdd"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Install Windows Service"
        Me.PnlMain.ResumeLayout(False)
        Me.PnlMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HdrMain As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents OpenFileDlg As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents CboSrvcStartup As System.Windows.Forms.ComboBox
    Friend WithEvents TxtSrvcName As System.Windows.Forms.TextBox
    Friend WithEvents TxtSrvcDisplay As System.Windows.Forms.TextBox
    Friend WithEvents LblSrvcStartup As System.Windows.Forms.Label
    Friend WithEvents LblSrvcDisplay As System.Windows.Forms.Label
    Friend WithEvents TxtSrvcFile As System.Windows.Forms.TextBox
    Friend WithEvents LblSrvcName As System.Windows.Forms.Label
    Friend WithEvents LblSrvcFile As System.Windows.Forms.Label
    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents BtnBrowse As System.Windows.Forms.Button
End Class
