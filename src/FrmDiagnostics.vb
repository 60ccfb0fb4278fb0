''' <summary>
''' Shows every service row from the profile diagnostics with a status column. A row reads "OK" on a
''' green background when its current and wanted startups match, or "Change needed" on a MistyRose
''' background when they differ. Below the list it shows the overall result text and picture that
''' Get_DiagnosticsResult derives from the same rows.
''' </summary>
Public Class FrmDiagnostics

    'Compare each installed service of the User Profile with the startup the profile wants.
    Private Sub FrmDiagnostics_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Rows As List(Of String()) = Get_ProfileDiagnostics()
        Dim ResultImage As Bitmap = Nothing
        LstServices.BeginUpdate()
        LstServices.Items.Clear()
        For Each Srvc As String() In Rows
            Dim Item As New ListViewItem(Srvc)
            If Srvc(1) = Srvc(2) Then
                Item.SubItems.Add("OK")
                Item.BackColor = Color.FromArgb(192, 255, 192)
            Else
                Item.SubItems.Add("Change needed")
                Item.BackColor = Color.MistyRose
            End If
            LstServices.Items.Add(Item)
        Next
        LstServices.EndUpdate()
        LblResult.Text = "Services Diagnostics result: " & Get_DiagnosticsResult(Rows, ResultImage)
        PicResult.Image = ResultImage
    End Sub

End Class
