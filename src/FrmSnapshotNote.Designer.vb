<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmSnapshotNote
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmSnapshotNote))
        Me.PicSnapshot = New System.Windows.Forms.PictureBox()
        Me.LblHdr = New System.Windows.Forms.Label()
        Me.LblInfo = New System.Windows.Forms.Label()
        Me.LnkShotsMngr = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.ChkHideDlg = New System.Windows.Forms.CheckBox()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.LinProgress = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        CType(Me.PicSnapshot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PicSnapshot
        '
        Me.PicSnapshot.ErrorImage = Nothing
        Me.PicSnapshot.Image = CType(resources.GetObject("PicSnapshot.Image"), System.Drawing.Image)
        Me.PicSnapshot.InitialImage = Nothing
        Me.PicSnapshot.Location = New System.Drawing.Point(12, 12)
        Me.PicSnapshot.Name = "PicSnapshot"
        Me.PicSnapshot.Size = New System.Drawing.Size(80, 80)
        Me.PicSnapshot.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicSnapshot.TabIndex = 0
        Me.PicSnapshot.TabStop = False
        '
        'LblHdr
        '
        Me.LblHdr.AutoSize = True
        Me.LblHdr.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblHdr.Location = New System.Drawing.Point(105, 12)
        Me.LblHdr.Name = "LblHdr"
        Me.LblHdr.Size = New System.Drawing.Size(194, 21)
        Me.LblHdr.TabIndex = 0
        Me.LblHdr.Text = "Services Backup Created"
        '
        'LblInfo
        '
        Me.LblInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblInfo.Location = New System.Drawing.Point(105, 43)
        Me.LblInfo.Name = "LblInfo"
        Me.LblInfo.Size = New System.Drawing.Size(287, 36)
        Me.LblInfo.TabIndex = 0
        Me.LblInfo.Text = "Automatic services backup enables you to restore previous configurations if somet" & _
    "hing goes wrong."
        '
        'LnkShotsMngr
        '
        Me.LnkShotsMngr.LinkBehavior = ComponentFactory.Krypton.Toolkit.KryptonLinkBehavior.HoverUnderline
        Me.LnkShotsMngr.Location = New System.Drawing.Point(104, 85)
        Me.LnkShotsMngr.Name = "LnkShotsMngr"
        Me.LnkShotsMngr.OverrideFocus.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.LnkShotsMngr.OverrideNotVisited.ShortText.Color1 = System.Drawing.Color.MediumBlue
        Me.LnkShotsMngr.OverridePressed.ShortText.Color1 = System.Drawing.Color.RoyalBlue
        Me.LnkShotsMngr.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.LnkShotsMngr.Size = New System.Drawing.Size(161, 20)
        Me.LnkShotsMngr.StateNormal.ShortText.Color1 = System.Drawing.Color.MediumBlue
        Me.LnkShotsMngr.TabIndex = 0
        Me.LnkShotsMngr.TabStop = False
        Me.LnkShotsMngr.Values.Text = "Manage Services Backups"
        '
        'ChkHideDlg
        '
        Me.ChkHideDlg.AutoSize = True
        Me.ChkHideDlg.Location = New System.Drawing.Point(12, 140)
        Me.ChkHideDlg.Name = "ChkHideDlg"
        Me.ChkHideDlg.Size = New System.Drawing.Size(183, 19)
        Me.ChkHideDlg.TabIndex = 0
        Me.ChkHideDlg.TabStop = False
        Me.ChkHideDlg.Text = "Do not show this &dialog again"
        Me.ChkHideDlg.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Location = New System.Drawing.Point(317, 136)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(75, 23)
        Me.BtnOK.TabIndex = 1
        Me.BtnOK.Text = "&OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'LinProgress
        '
        Me.LinProgress.Location = New System.Drawing.Point(-18, 125)
        Me.LinProgress.Name = "LinProgress"
        Me.LinProgress.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.LinProgress.Size = New System.Drawing.Size(440, 1)
        '
        'FrmSnapshotNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(404, 171)
        Me.ControlBox = False
        Me.Controls.Add(Me.LinProgress)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.ChkHideDlg)
        Me.Controls.Add(Me.LnkShotsMngr)
        Me.Controls.Add(Me.LblInfo)
        Me.Controls.Add(Me.LblHdr)
        Me.Controls.Add(Me.PicSnapshot)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(420, 205)
        Me.MinimumSize = New System.Drawing.Size(420, 205)
        Me.Name = "FrmSnapshotNote"
        Me.Opacity = 0R
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Services Backup Created"
        CType(Me.PicSnapshot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PicSnapshot As System.Windows.Forms.PictureBox
    Friend WithEvents LblHdr As System.Windows.Forms.Label
    Friend WithEvents LblInfo As System.Windows.Forms.Label
    Friend WithEvents LnkShotsMngr As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents ChkHideDlg As System.Windows.Forms.CheckBox
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents LinProgress As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
End Class
