<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmDiagnostics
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
        Me.LstServices = New System.Windows.Forms.ListView()
        Me.ColSrvcName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColStartup = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColWanted = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColResult = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.PnlResult = New System.Windows.Forms.Panel()
        Me.PicResult = New System.Windows.Forms.PictureBox()
        Me.LblResult = New System.Windows.Forms.Label()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.PnlResult.SuspendLayout()
        CType(Me.PicResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LstServices
        '
        Me.LstServices.BackColor = System.Drawing.Color.White
        Me.LstServices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColSrvcName, Me.ColStartup, Me.ColWanted, Me.ColResult})
        Me.LstServices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstServices.FullRowSelect = True
        Me.LstServices.GridLines = True
        Me.LstServices.Location = New System.Drawing.Point(0, 0)
        Me.LstServices.MultiSelect = False
        Me.LstServices.Name = "LstServices"
        Me.LstServices.Size = New System.Drawing.Size(629, 354)
        Me.LstServices.TabIndex = 1
        Me.LstServices.UseCompatibleStateImageBehavior = False
        Me.LstServices.View = System.Windows.Forms.View.Details
        '
        'ColSrvcName
        '
        Me.ColSrvcName.Text = "Windows Service name"
        Me.ColSrvcName.Width = 200
        '
        'ColStartup
        '
        Me.ColStartup.Text = "Startup now"
        Me.ColStartup.Width = 130
        '
        'ColWanted
        '
        Me.ColWanted.Text = "Startup wanted"
        Me.ColWanted.Width = 130
        '
        'ColResult
        '
        Me.ColResult.Text = "Result"
        Me.ColResult.Width = 140
        '
        'PnlResult
        '
        Me.PnlResult.Controls.Add(Me.PicResult)
        Me.PnlResult.Controls.Add(Me.LblResult)
        Me.PnlResult.Controls.Add(Me.BtnOK)
        Me.PnlResult.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PnlResult.Location = New System.Drawing.Point(0, 354)
        Me.PnlResult.Name = "PnlResult"
        Me.PnlResult.Size = New System.Drawing.Size(629, 50)
        Me.PnlResult.TabIndex = 2
        '
        'PicResult
        '
        Me.PicResult.Location = New System.Drawing.Point(12, 9)
        Me.PicResult.Name = "PicResult"
        Me.PicResult.Size = New System.Drawing.Size(32, 32)
        Me.PicResult.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PicResult.TabStop = False
        '
        'LblResult
        '
        Me.LblResult.AutoSize = True
        Me.LblResult.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblResult.Location = New System.Drawing.Point(52, 16)
        Me.LblResult.Name = "LblResult"
        Me.LblResult.Size = New System.Drawing.Size(100, 17)
        Me.LblResult.TabIndex = 0
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.Location = New System.Drawing.Point(532, 13)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(85, 25)
        Me.BtnOK.TabIndex = 1
        Me.BtnOK.Text = "&OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'FrmDiagnostics
        '
        Me.AcceptButton = Me.BtnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.CancelButton = Me.BtnOK
        Me.ClientSize = New System.Drawing.Size(629, 404)
        Me.Controls.Add(Me.LstServices)
        Me.Controls.Add(Me.PnlResult)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(645, 442)
        Me.Name = "FrmDiagnostics"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Services Diagnostics"
        Me.PnlResult.ResumeLayout(False)
        Me.PnlResult.PerformLayout()
        CType(Me.PicResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LstServices As System.Windows.Forms.ListView
    Friend WithEvents ColSrvcName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColStartup As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColWanted As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColResult As System.Windows.Forms.ColumnHeader
    Friend WithEvents PnlResult As System.Windows.Forms.Panel
    Friend WithEvents PicResult As System.Windows.Forms.PictureBox
    Friend WithEvents LblResult As System.Windows.Forms.Label
    Friend WithEvents BtnOK As System.Windows.Forms.Button
End Class
