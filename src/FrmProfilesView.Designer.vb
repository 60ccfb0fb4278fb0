<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProfilesView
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FrmProfilesView))
        Me.LstServices = New System.Windows.Forms.ListView()
        Me.ColSrvcName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColSrvcSet = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ImgLst = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'LstServices
        '
        Me.LstServices.Alignment = System.Windows.Forms.ListViewAlignment.Left
        Me.LstServices.BackColor = System.Drawing.Color.White
        Me.LstServices.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColSrvcName, Me.ColSrvcSet})
        Me.LstServices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LstServices.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LstServices.ForeColor = System.Drawing.Color.Black
        Me.LstServices.FullRowSelect = True
        Me.LstServices.GridLines = True
        Me.LstServices.LabelWrap = False
        Me.LstServices.Location = New System.Drawing.Point(0, 0)
        Me.LstServices.MultiSelect = False
        Me.LstServices.Name = "LstServices"
        Me.LstServices.Size = New System.Drawing.Size(629, 404)
        Me.LstServices.SmallImageList = Me.ImgLst
        Me.LstServices.TabIndex = 1
        Me.LstServices.UseCompatibleStateImageBehavior = False
        Me.LstServices.View = System.Windows.Forms.View.Details
        '
        'ColSrvcName
        '
        Me.ColSrvcName.Text = "Windows Service name"
        Me.ColSrvcName.Width = 350
        '
        'ColSrvcSet
        '
        Me.ColSrvcSet.Text = "Windows Service setting"
        Me.ColSrvcSet.Width = 250
        '
        'ImgLst
        '
        Me.ImgLst.ImageStream = CType(resources.GetObject("ImgLst.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImgLst.TransparentColor = System.Drawing.Color.White
        Me.ImgLst.Images.SetKeyName(0, "Auto.png")
        Me.ImgLst.Images.SetKeyName(1, "Manual.png")
        Me.ImgLst.Images.SetKeyName(2, "Disabled.png")
        Me.ImgLst.Images.SetKeyName(3, "Unknown.png")
        '
        'FrmProfilesView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(629, 404)
        Me.Controls.Add(Me.LstServices)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(645, 442)
        Me.Name = "FrmProfilesView"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Services Profile Preview"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LstServices As System.Windows.Forms.ListView
    Friend WithEvents ColSrvcName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColSrvcSet As System.Windows.Forms.ColumnHeader
    Friend WithEvents ImgLst As System.Windows.Forms.ImageList
End Class
