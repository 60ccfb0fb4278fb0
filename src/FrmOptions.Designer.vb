<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmOptions))
        Me.PnlMain = New System.Windows.Forms.Panel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LblHdrSrvcInfo = New System.Windows.Forms.Label()
        Me.LblHdrSnapshots = New System.Windows.Forms.Label()
        Me.LblHdrStartup = New System.Windows.Forms.Label()
        Me.LinSrvcInfo = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.ChkExportDetails = New System.Windows.Forms.CheckBox()
        Me.ChkUseBlackViper = New System.Windows.Forms.CheckBox()
        Me.ChkShowSrvcInfo = New System.Windows.Forms.CheckBox()
        Me.CboQueryNet = New System.Windows.Forms.ComboBox()
        Me.ChkQueryNet = New System.Windows.Forms.CheckBox()
        Me.LinSnapshots = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.ChkDelSnapshots = New System.Windows.Forms.CheckBox()
        Me.CboTime = New System.Windows.Forms.ComboBox()
        Me.ChkAutoSnapshots = New System.Windows.Forms.CheckBox()
        Me.ChkAutoUpdate = New System.Windows.Forms.CheckBox()
        Me.LinStartup = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        Me.BtnCancel = New System.Windows.Forms.Button()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.HdrMain = New ComponentFactory.Krypton.Toolkit.KryptonHeader()
        Me.PnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'PnlMain
        '
        Me.PnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlMain.BackColor = System.Drawing.Color.White
        Me.PnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlMain.Controls.Add(Me.LinkLabel4)
        Me.PnlMain.Controls.Add(Me.LinkLabel3)
        Me.PnlMain.Controls.Add(Me.LinkLabel2)
        Me.PnlMain.Controls.Add(Me.LinkLabel1)
        Me.PnlMain.Controls.Add(Me.LblHdrSrvcInfo)
        Me.PnlMain.Controls.Add(Me.LblHdrSnapshots)
        Me.PnlMain.Controls.Add(Me.LblHdrStartup)
        Me.PnlMain.Controls.Add(Me.LinSrvcInfo)
        Me.PnlMain.Controls.Add(Me.ChkExportDetails)
        Me.PnlMain.Controls.Add(Me.ChkUseBlackViper)
        Me.PnlMain.Controls.Add(Me.ChkShowSrvcInfo)
        Me.PnlMain.Controls.Add(Me.CboQueryNet)
        Me.PnlMain.Controls.Add(Me.ChkQueryNet)
        Me.PnlMain.Controls.Add(Me.LinSnapshots)
        Me.PnlMain.Controls.Add(Me.ChkDelSnapshots)
        Me.PnlMain.Controls.Add(Me.CboTime)
        Me.PnlMain.Controls.Add(Me.ChkAutoSnapshots)
        Me.PnlMain.Controls.Add(Me.ChkAutoUpdate)
        Me.PnlMain.Controls.Add(Me.LinStartup)
        Me.PnlMain.Location = New System.Drawing.Point(-3, 45)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(455, 350)
        Me.PnlMain.TabIndex = 1
        '
        'LinkLabel4
        '
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.Location = New System.Drawing.Point(327, 58)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(89, 15)
        Me.LinkLabel4.TabIndex = 15
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Logon Changer"
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Location = New System.Drawing.Point(210, 58)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(111, 15)
        Me.LinkLabel3.TabIndex = 14
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Memory Diagnostic"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(125, 58)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(76, 15)
        Me.LinkLabel2.TabIndex = 13
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Virus Cleaner"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(27, 58)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(92, 15)
        Me.LinkLabel1.TabIndex = 12
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Registry Cleaner"
        '
        'LblHdrSrvcInfo
        '
        Me.LblHdrSrvcInfo.AutoSize = True
        Me.LblHdrSrvcInfo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHdrSrvcInfo.Location = New System.Drawing.Point(10, 195)
        Me.LblHdrSrvcInfo.Name = "LblHdrSrvcInfo"
        Me.LblHdrSrvcInfo.Size = New System.Drawing.Size(124, 15)
        Me.LblHdrSrvcInfo.TabIndex = 0
        Me.LblHdrSrvcInfo.Text = "Services Information"
        '
        'LblHdrSnapshots
        '
        Me.LblHdrSnapshots.AutoSize = True
        Me.LblHdrSnapshots.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHdrSnapshots.Location = New System.Drawing.Point(10, 95)
        Me.LblHdrSnapshots.Name = "LblHdrSnapshots"
        Me.LblHdrSnapshots.Size = New System.Drawing.Size(103, 15)
        Me.LblHdrSnapshots.TabIndex = 0
        Me.LblHdrSnapshots.Text = "Services Backups"
        '
        'LblHdrStartup
        '
        Me.LblHdrStartup.AutoSize = True
        Me.LblHdrStartup.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHdrStartup.Location = New System.Drawing.Point(10, 20)
        Me.LblHdrStartup.Name = "LblHdrStartup"
        Me.LblHdrStartup.Size = New System.Drawing.Size(100, 15)
        Me.LblHdrStartup.TabIndex = 0
        Me.LblHdrStartup.Text = "More Software"
        '
        'LinSrvcInfo
        '
        Me.LinSrvcInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinSrvcInfo.Location = New System.Drawing.Point(139, 204)
        Me.LinSrvcInfo.Name = "LinSrvcInfo"
        Me.LinSrvcInfo.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.LinSrvcInfo.Size = New System.Drawing.Size(294, 1)
        '
        'ChkExportDetails
        '
        Me.ChkExportDetails.AutoSize = True
        Me.ChkExportDetails.Location = New System.Drawing.Point(30, 280)
        Me.ChkExportDetails.Name = "ChkExportDetails"
        Me.ChkExportDetails.Size = New System.Drawing.Size(277, 19)
        Me.ChkExportDetails.TabIndex = 7
        Me.ChkExportDetails.Text = "&Export reports about services tuneup operations"
        Me.ChkExportDetails.UseVisualStyleBackColor = True
        '
        'ChkUseBlackViper
        '
        Me.ChkUseBlackViper.AutoSize = True
        Me.ChkUseBlackViper.Location = New System.Drawing.Point(30, 255)
        Me.ChkUseBlackViper.Name = "ChkUseBlackViper"
        Me.ChkUseBlackViper.Size = New System.Drawing.Size(339, 19)
        Me.ChkUseBlackViper.TabIndex = 6
        Me.ChkUseBlackViper.Text = "Get information about Windows services using &MS Answers"
        Me.ChkUseBlackViper.UseVisualStyleBackColor = True
        '
        'ChkShowSrvcInfo
        '
        Me.ChkShowSrvcInfo.AutoSize = True
        Me.ChkShowSrvcInfo.Location = New System.Drawing.Point(30, 230)
        Me.ChkShowSrvcInfo.Name = "ChkShowSrvcInfo"
        Me.ChkShowSrvcInfo.Size = New System.Drawing.Size(292, 19)
        Me.ChkShowSrvcInfo.TabIndex = 5
        Me.ChkShowSrvcInfo.Text = "&View detailed information about Windows services"
        Me.ChkShowSrvcInfo.UseVisualStyleBackColor = True
        '
        'CboQueryNet
        '
        Me.CboQueryNet.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboQueryNet.Enabled = False
        Me.CboQueryNet.FormattingEnabled = True
        Me.CboQueryNet.Items.AddRange(New Object() {"Google", "Yahoo", "Bing"})
        Me.CboQueryNet.Location = New System.Drawing.Point(291, 303)
        Me.CboQueryNet.Name = "CboQueryNet"
        Me.CboQueryNet.Size = New System.Drawing.Size(100, 23)
        Me.CboQueryNet.TabIndex = 9
        '
        'ChkQueryNet
        '
        Me.ChkQueryNet.AutoSize = True
        Me.ChkQueryNet.Location = New System.Drawing.Point(30, 305)
        Me.ChkQueryNet.Name = "ChkQueryNet"
        Me.ChkQueryNet.Size = New System.Drawing.Size(255, 19)
        Me.ChkQueryNet.TabIndex = 8
        Me.ChkQueryNet.Text = "&Query Windows services information using:"
        Me.ChkQueryNet.UseVisualStyleBackColor = True
        '
        'LinSnapshots
        '
        Me.LinSnapshots.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinSnapshots.Location = New System.Drawing.Point(129, 103)
        Me.LinSnapshots.Name = "LinSnapshots"
        Me.LinSnapshots.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.LinSnapshots.Size = New System.Drawing.Size(304, 1)
        '
        'ChkDelSnapshots
        '
        Me.ChkDelSnapshots.AutoSize = True
        Me.ChkDelSnapshots.Location = New System.Drawing.Point(30, 155)
        Me.ChkDelSnapshots.Name = "ChkDelSnapshots"
        Me.ChkDelSnapshots.Size = New System.Drawing.Size(256, 19)
        Me.ChkDelSnapshots.TabIndex = 3
        Me.ChkDelSnapshots.Text = "&Delete Services Backups automatically after:"
        Me.ChkDelSnapshots.UseVisualStyleBackColor = True
        '
        'CboTime
        '
        Me.CboTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CboTime.Enabled = False
        Me.CboTime.FormattingEnabled = True
        Me.CboTime.Items.AddRange(New Object() {"2 days", "3 days", "4 days", "7 days", "14 days", "30 days", "60 days", "90 days"})
        Me.CboTime.Location = New System.Drawing.Point(300, 153)
        Me.CboTime.Name = "CboTime"
        Me.CboTime.Size = New System.Drawing.Size(100, 23)
        Me.CboTime.TabIndex = 4
        '
        'ChkAutoSnapshots
        '
        Me.ChkAutoSnapshots.AutoSize = True
        Me.ChkAutoSnapshots.Location = New System.Drawing.Point(30, 130)
        Me.ChkAutoSnapshots.Name = "ChkAutoSnapshots"
        Me.ChkAutoSnapshots.Size = New System.Drawing.Size(299, 19)
        Me.ChkAutoSnapshots.TabIndex = 2
        Me.ChkAutoSnapshots.Text = "Enable automatic Services &Backups (recommended)"
        Me.ChkAutoSnapshots.UseVisualStyleBackColor = True
        '
        'ChkAutoUpdate
        '
        Me.ChkAutoUpdate.AutoSize = True
        Me.ChkAutoUpdate.Enabled = False
        Me.ChkAutoUpdate.Location = New System.Drawing.Point(30, 329)
        Me.ChkAutoUpdate.Name = "ChkAutoUpdate"
        Me.ChkAutoUpdate.Size = New System.Drawing.Size(301, 19)
        Me.ChkAutoUpdate.TabIndex = 1
        Me.ChkAutoUpdate.Text = "Check for and download new &updates automatically"
        Me.ChkAutoUpdate.UseVisualStyleBackColor = True
        Me.ChkAutoUpdate.Visible = False
        '
        'LinStartup
        '
        Me.LinStartup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LinStartup.Location = New System.Drawing.Point(115, 28)
        Me.LinStartup.Name = "LinStartup"
        Me.LinStartup.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.LinStartup.Size = New System.Drawing.Size(320, 1)
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BtnCancel.Location = New System.Drawing.Point(352, 407)
        Me.BtnCancel.Name = "BtnCancel"
        Me.BtnCancel.Size = New System.Drawing.Size(85, 25)
        Me.BtnCancel.TabIndex = 3
        Me.BtnCancel.Text = "&Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(261, 407)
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
        Me.HdrMain.Size = New System.Drawing.Size(449, 51)
        Me.HdrMain.StateNormal.Back.ColorStyle = CType(33, ComponentFactory.Krypton.Toolkit.PaletteColorStyle)
        Me.HdrMain.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom
        Me.HdrMain.StateNormal.Content.Padding = New System.Windows.Forms.Padding(8, 5, -1, 5)
        Me.HdrMain.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HdrMain.TabIndex = 0
        Me.HdrMain.TabStop = False
        Me.HdrMain.Values.Description = ""
        Me.HdrMain.Values.Heading = " Program Options"
        Me.HdrMain.Values.Image = CType(resources.GetObject("HdrMain.Values.Image"), System.Drawing.Image)
        '
        'FrmOptions
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(449, 444)
        Me.Controls.Add(Me.HdrMain)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.PnlMain)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmOptions"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Program Options"
        Me.PnlMain.ResumeLayout(False)
        Me.PnlMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnCancel As System.Windows.Forms.Button
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents ChkExportDetails As System.Windows.Forms.CheckBox
    Friend WithEvents ChkUseBlackViper As System.Windows.Forms.CheckBox
    Friend WithEvents ChkShowSrvcInfo As System.Windows.Forms.CheckBox
    Friend WithEvents CboQueryNet As System.Windows.Forms.ComboBox
    Friend WithEvents ChkQueryNet As System.Windows.Forms.CheckBox
    Friend WithEvents ChkDelSnapshots As System.Windows.Forms.CheckBox
    Friend WithEvents CboTime As System.Windows.Forms.ComboBox
    Friend WithEvents ChkAutoSnapshots As System.Windows.Forms.CheckBox
    Friend WithEvents ChkAutoUpdate As System.Windows.Forms.CheckBox
    Friend WithEvents LblHdrSrvcInfo As System.Windows.Forms.Label
    Friend WithEvents LblHdrSnapshots As System.Windows.Forms.Label
    Friend WithEvents LblHdrStartup As System.Windows.Forms.Label
    Private WithEvents HdrMain As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Private WithEvents LinSrvcInfo As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Private WithEvents LinSnapshots As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Private WithEvents LinStartup As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
    Friend WithEvents LinkLabel4 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
End Class
