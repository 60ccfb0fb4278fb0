<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAuto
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
        Me.PnlMain = New System.Windows.Forms.Panel()
        Me.LblIntro = New System.Windows.Forms.Label()
        Me.LstServices = New System.Windows.Forms.ListView()
        Me.ColSrvcName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColStartup = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColWanted = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.LblSrvcNum = New System.Windows.Forms.Label()
        Me.BtnOptimize = New ComponentFactory.Krypton.Toolkit.KryptonButton()
        Me.BtnClose = New System.Windows.Forms.Button()
        Me.BWAutoTuneUp = New System.ComponentModel.BackgroundWorker()
        Me.PnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'HdrMain
        '
        Me.HdrMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.HdrMain.HeaderStyle = ComponentFactory.Krypton.Toolkit.HeaderStyle.Secondary
        Me.HdrMain.Location = New System.Drawing.Point(0, 0)
        Me.HdrMain.Name = "HdrMain"
        Me.HdrMain.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleOrange
        Me.HdrMain.Size = New System.Drawing.Size(659, 38)
        Me.HdrMain.StateNormal.Border.DrawBorders = ComponentFactory.Krypton.Toolkit.PaletteDrawBorders.Bottom
        Me.HdrMain.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HdrMain.TabIndex = 0
        Me.HdrMain.TabStop = False
        Me.HdrMain.Values.Description = ""
        Me.HdrMain.Values.Heading = " Automatic TuneUp"
        Me.HdrMain.Values.Image = Nothing
        '
        'PnlMain
        '
        Me.PnlMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PnlMain.BackColor = System.Drawing.Color.White
        Me.PnlMain.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.PnlMain.Controls.Add(Me.LblIntro)
        Me.PnlMain.Controls.Add(Me.LstServices)
        Me.PnlMain.Controls.Add(Me.LblSrvcNum)
        Me.PnlMain.Controls.Add(Me.BtnOptimize)
        Me.PnlMain.Location = New System.Drawing.Point(-2, 35)
        Me.PnlMain.Name = "PnlMain"
        Me.PnlMain.Size = New System.Drawing.Size(663, 515)
        Me.PnlMain.TabIndex = 1
        '
        'LblIntro
        '
        Me.LblIntro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LblIntro.Location = New System.Drawing.Point(15, 15)
        Me.LblIntro.Name = "LblIntro"
        Me.LblIntro.Size = New System.Drawing.Size(630, 60)
        Me.LblIntro.TabIndex = 0
        Me.LblIntro.Text = "Automatic TuneUp sets each Windows service that your User Profile decides: the services of a " & _
            "Yes answer start automatically, and those of a No answer are disabled. The services below d" & _
            "iffer from your profile and will be changed when you click Optimize Now."
        '
        'LstServices
        '
        Me.LstServices.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LstServices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColSrvcName, Me.ColStartup, Me.ColWanted})
        Me.LstServices.FullRowSelect = True
        Me.LstServices.GridLines = True
        Me.LstServices.Location = New System.Drawing.Point(18, 80)
        Me.LstServices.MultiSelect = False
        Me.LstServices.Name = "LstServices"
        Me.LstServices.Size = New System.Drawing.Size(622, 320)
        Me.LstServices.TabIndex = 1
        Me.LstServices.UseCompatibleStateImageBehavior = False
        Me.LstServices.View = System.Windows.Forms.View.Details
        '
        'ColSrvcName
        '
        Me.ColSrvcName.Text = "Windows Service name"
        Me.ColSrvcName.Width = 250
        '
        'ColStartup
        '
        Me.ColStartup.Text = "Startup now"
        Me.ColStartup.Width = 170
        '
        'ColWanted
        '
        Me.ColWanted.Text = "Startup after TuneUp"
        Me.ColWanted.Width = 170
        '
        'LblSrvcNum
        '
        Me.LblSrvcNum.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblSrvcNum.AutoSize = True
        Me.LblSrvcNum.Location = New System.Drawing.Point(15, 410)
        Me.LblSrvcNum.Name = "LblSrvcNum"
        Me.LblSrvcNum.Size = New System.Drawing.Size(120, 15)
        Me.LblSrvcNum.TabIndex = 2
        '
        'BtnOptimize
        '
        Me.BtnOptimize.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.BtnOptimize.Location = New System.Drawing.Point(222, 440)
        Me.BtnOptimize.Name = "BtnOptimize"
        Me.BtnOptimize.PaletteMode = ComponentFactory.Krypton.Toolkit.PaletteMode.SparkleOrange
        Me.BtnOptimize.Size = New System.Drawing.Size(215, 50)
        Me.BtnOptimize.StateNormal.Content.ShortText.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOptimize.TabIndex = 3
        Me.BtnOptimize.Values.Text = "Optimize Now"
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
        'FrmAuto
        '
        Me.AcceptButton = Me.BtnOptimize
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
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FrmAuto"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "Automatic TuneUp"
        Me.PnlMain.ResumeLayout(False)
        Me.PnlMain.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents HdrMain As ComponentFactory.Krypton.Toolkit.KryptonHeader
    Friend WithEvents PnlMain As System.Windows.Forms.Panel
    Friend WithEvents LblIntro As System.Windows.Forms.Label
    Friend WithEvents LstServices As System.Windows.Forms.ListView
    Friend WithEvents ColSrvcName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColStartup As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColWanted As System.Windows.Forms.ColumnHeader
    Friend WithEvents LblSrvcNum As System.Windows.Forms.Label
    Friend WithEvents BtnOptimize As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents BWAutoTuneUp As System.ComponentModel.BackgroundWorker
End Class
