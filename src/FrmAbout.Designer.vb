<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAbout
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmAbout))
        Me.LblSupport = New System.Windows.Forms.Label()
        Me.LblWebsite = New System.Windows.Forms.Label()
        Me.LblVersion = New System.Windows.Forms.Label()
        Me.LblProduct = New System.Windows.Forms.Label()
        Me.LblLicense = New System.Windows.Forms.Label()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.LnkWebsite = New System.Windows.Forms.Label()
        Me.LnkSupport = New System.Windows.Forms.Label()
        Me.LnkLicense = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'LblSupport
        '
        Me.LblSupport.AutoSize = True
        Me.LblSupport.BackColor = System.Drawing.Color.Transparent
        Me.LblSupport.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSupport.Location = New System.Drawing.Point(33, 130)
        Me.LblSupport.Name = "LblSupport"
        Me.LblSupport.Size = New System.Drawing.Size(55, 15)
        Me.LblSupport.TabIndex = 0
        Me.LblSupport.Text = "Support:"
        '
        'LblWebsite
        '
        Me.LblWebsite.AutoSize = True
        Me.LblWebsite.BackColor = System.Drawing.Color.Transparent
        Me.LblWebsite.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblWebsite.Location = New System.Drawing.Point(33, 105)
        Me.LblWebsite.Name = "LblWebsite"
        Me.LblWebsite.Size = New System.Drawing.Size(61, 15)
        Me.LblWebsite.TabIndex = 0
        Me.LblWebsite.Text = "Web Site:"
        '
        'LblVersion
        '
        Me.LblVersion.AutoSize = True
        Me.LblVersion.BackColor = System.Drawing.Color.Transparent
        Me.LblVersion.Location = New System.Drawing.Point(30, 65)
        Me.LblVersion.Name = "LblVersion"
        Me.LblVersion.Size = New System.Drawing.Size(0, 15)
        Me.LblVersion.TabIndex = 0
        '
        'LblProduct
        '
        Me.LblProduct.AutoSize = True
        Me.LblProduct.BackColor = System.Drawing.Color.Transparent
        Me.LblProduct.Font = New System.Drawing.Font("Segoe UI", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProduct.Location = New System.Drawing.Point(15, 16)
        Me.LblProduct.Name = "LblProduct"
        Me.LblProduct.Size = New System.Drawing.Size(408, 45)
        Me.LblProduct.TabIndex = 0
        Me.LblProduct.Text = "WinTweaks Free"
        '
        'LblLicense
        '
        Me.LblLicense.AutoSize = True
        Me.LblLicense.BackColor = System.Drawing.Color.Transparent
        Me.LblLicense.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblLicense.Location = New System.Drawing.Point(33, 155)
        Me.LblLicense.Name = "LblLicense"
        Me.LblLicense.Size = New System.Drawing.Size(51, 15)
        Me.LblLicense.TabIndex = 0
        Me.LblLicense.Text = "License:"
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BtnOK.ForeColor = System.Drawing.Color.Black
        Me.BtnOK.Location = New System.Drawing.Point(377, 265)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(85, 25)
        Me.BtnOK.TabIndex = 2
        Me.BtnOK.Text = "&OK"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'LnkWebsite
        '
        Me.LnkWebsite.AutoSize = True
        Me.LnkWebsite.BackColor = System.Drawing.Color.Transparent
        Me.LnkWebsite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LnkWebsite.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkWebsite.Location = New System.Drawing.Point(100, 105)
        Me.LnkWebsite.Name = "LnkWebsite"
        Me.LnkWebsite.Size = New System.Drawing.Size(145, 15)
        Me.LnkWebsite.TabIndex = 0
        Me.LnkWebsite.Text = "www.product-site.example"
        '
        'LnkSupport
        '
        Me.LnkSupport.AutoSize = True
        Me.LnkSupport.BackColor = System.Drawing.Color.Transparent
        Me.LnkSupport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LnkSupport.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkSupport.Location = New System.Drawing.Point(100, 130)
        Me.LnkSupport.Name = "LnkSupport"
        Me.LnkSupport.Size = New System.Drawing.Size(219, 15)
        Me.LnkSupport.TabIndex = 0
        Me.LnkSupport.Text = "info@product-site.example"
        '
        'LnkLicense
        '
        Me.LnkLicense.AutoSize = True
        Me.LnkLicense.BackColor = System.Drawing.Color.Transparent
        Me.LnkLicense.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LnkLicense.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkLicense.Location = New System.Drawing.Point(100, 155)
        Me.LnkLicense.Name = "LnkLicense"
        Me.LnkLicense.Size = New System.Drawing.Size(168, 15)
        Me.LnkLicense.TabIndex = 0
        Me.LnkLicense.Text = "Free - As Is - No Warranty"
        '
        'FrmAbout
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(474, 302)
        Me.Controls.Add(Me.LnkLicense)
        Me.Controls.Add(Me.LnkSupport)
        Me.Controls.Add(Me.LnkWebsite)
        Me.Controls.Add(Me.LblLicense)
        Me.Controls.Add(Me.LblProduct)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.LblSupport)
        Me.Controls.Add(Me.LblVersion)
        Me.Controls.Add(Me.LblWebsite)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAbout"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About WinTweaks"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblWebsite As System.Windows.Forms.Label
    Friend WithEvents LblSupport As System.Windows.Forms.Label
    Friend WithEvents LblVersion As System.Windows.Forms.Label
    Friend WithEvents LblProduct As System.Windows.Forms.Label
    Friend WithEvents LblLicense As System.Windows.Forms.Label
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents LnkWebsite As System.Windows.Forms.Label
    Friend WithEvents LnkSupport As System.Windows.Forms.Label
    Friend WithEvents LnkLicense As System.Windows.Forms.Label

End Class
