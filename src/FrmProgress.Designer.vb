<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProgress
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmProgress))
        Me.PBProgress = New System.Windows.Forms.ProgressBar()
        Me.LblProgress = New System.Windows.Forms.Label()
        Me.PicProgress = New System.Windows.Forms.PictureBox()
        Me.TmrProgress = New System.Windows.Forms.Timer(Me.components)
        Me.LnkSrvcReport = New ComponentFactory.Krypton.Toolkit.KryptonLinkLabel()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.LinProgress = New ComponentFactory.Krypton.Toolkit.KryptonBorderEdge()
        CType(Me.PicProgress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PBProgress
        '
        Me.PBProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PBProgress.Location = New System.Drawing.Point(79, 48)
        Me.PBProgress.Name = "PBProgress"
        Me.PBProgress.Size = New System.Drawing.Size(274, 8)
        Me.PBProgress.TabIndex = 0
        '
        'LblProgress
        '
        Me.LblProgress.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblProgress.Location = New System.Drawing.Point(79, 23)
        Me.LblProgress.Name = "LblProgress"
        Me.LblProgress.Size = New System.Drawing.Size(274, 18)
        Me.LblProgress.TabIndex = 0
        '
        'PicProgress
        '
        Me.PicProgress.ErrorImage = Nothing
        Me.PicProgress.InitialImage = Nothing
        Me.PicProgress.Location = New System.Drawing.Point(14, 14)
        Me.PicProgress.Name = "PicProgress"
        Me.PicProgress.Size = New System.Drawing.Size(48, 48)
        Me.PicProgress.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicProgress.TabIndex = 0
        Me.PicProgress.TabStop = False
        '
        'TmrProgress
        '
        Me.TmrProgress.Interval = 800
        '
        'LnkSrvcReport
        '
        Me.LnkSrvcReport.LinkBehavior = ComponentFactory.Krypton.Toolkit.KryptonLinkBehavior.HoverUnderline
        Me.LnkSrvcReport.Location = New System.Drawing.Point(10, 94)
        Me.LnkSrvcReport.Name = "LnkSrvcReport"
        Me.LnkSrvcReport.OverrideFocus.DrawFocus = ComponentFactory.Krypton.Toolkit.InheritBool.[False]
        Me.LnkSrvcReport.OverrideNotVisited.ShortText.Color1 = System.Drawing.Color.MediumBlue
        Me.LnkSrvcReport.OverridePressed.ShortText.Color1 = System.Drawing.Color.RoyalBlue
        Me.LnkSrvcReport.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Blue
        Me.LnkSrvcReport.Size = New System.Drawing.Size(180, 20)
        Me.LnkSrvcReport.StateNormal.ShortText.Color1 = System.Drawing.Color.MediumBlue
        Me.LnkSrvcReport.TabIndex = 0
        Me.LnkSrvcReport.TabStop = False
        Me.LnkSrvcReport.Values.Image = CType(resources.GetObject("LnkSrvcReport.Values.Image"), System.Drawing.Image)
        Me.LnkSrvcReport.Values.Text = "Services optimization report"
        '
        'BtnOK
        '
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(277, 92)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(80, 25)
        Me.BtnOK.TabIndex = 1
        Me.BtnOK.Text = "&OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'LinProgress
        '
        Me.LinProgress.Location = New System.Drawing.Point(-16, 78)
        Me.LinProgress.Name = "LinProgress"
        Me.LinProgress.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.Office2010Silver
        Me.LinProgress.Size = New System.Drawing.Size(400, 1)
        '
        'FrmProgress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(369, 131)
        Me.ControlBox = False
        Me.Controls.Add(Me.LinProgress)
        Me.Controls.Add(Me.LnkSrvcReport)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.PBProgress)
        Me.Controls.Add(Me.LblProgress)
        Me.Controls.Add(Me.PicProgress)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(385, 165)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(385, 165)
        Me.Name = "FrmProgress"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Please wait..."
        CType(Me.PicProgress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PBProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents LblProgress As System.Windows.Forms.Label
    Friend WithEvents PicProgress As System.Windows.Forms.PictureBox
    Friend WithEvents TmrProgress As System.Windows.Forms.Timer
    Friend WithEvents LnkSrvcReport As ComponentFactory.Krypton.Toolkit.KryptonLinkLabel
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents LinProgress As ComponentFactory.Krypton.Toolkit.KryptonBorderEdge
End Class
