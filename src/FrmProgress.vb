' Shows a wait dialog whose progress bar advances on a timer and which cannot be closed while the
' OK button is disabled. The report link writes the SrvcReport text to an HTML file in ReportsDir,
' tries to open it, and then closes the dialog with an OK result.
Imports System.Windows.Forms
Imports System.IO

Public Class FrmProgress

    Private Sub FrmProgress_Load(sender As Object, e As EventArgs) Handles Me.Load
        Me.Text = "Please wait..."
        PicProgress.Image = My.Resources.Progress
        PBProgress.Value = 0
        LnkSrvcReport.Visible = False
        BtnOK.Enabled = False
        TmrProgress.Enabled = True
        Me.Opacity = 1
    End Sub

    Private Sub FrmProgress_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Refusing the close keeps the dialog up until OK is enabled; zero opacity hides it at
        ' once when closing is allowed.
        If BtnOK.Enabled = False Then
            e.Cancel = True
        Else
            Me.Opacity = 0
        End If
    End Sub

    Private Sub LnkSrvcReport_LinkClicked(sender As Object, e As EventArgs) Handles LnkSrvcReport.LinkClicked
        Dim NewFilePath As String
        Dim rnd As New Random
        Dim objWriter As System.IO.StreamWriter
        If Not IO.Directory.Exists(ReportsDir) Then
            IO.Directory.CreateDirectory(ReportsDir)
        End If
        ' The random suffix runs from 0 to 9999, so names can repeat; an existing file has
        ' attributes such as read-only cleared so it can be deleted.
        NewFilePath = ReportsDir & "Tuneup_Report_" & rnd.Next(0, 10000).ToString() & ".html"
        If IO.File.Exists(NewFilePath) Then
            IO.File.SetAttributes(NewFilePath, IO.FileAttributes.Normal)
            IO.File.Delete(NewFilePath)
        End If
        objWriter = New System.IO.StreamWriter(NewFilePath, False, System.Text.Encoding.Default)
        objWriter.Write(SrvcReport)
        objWriter.Close()
        ' A failure to open the report is ignored; the file is still written.
        Try
            System.Diagnostics.Process.Start(NewFilePath)
        Catch ex As Exception
        End Try
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub TmrProgress_Tick(sender As Object, e As EventArgs) Handles TmrProgress.Tick
        ' Steps of 3 from 0 reach exactly 90 after 30 ticks, and the next tick stops the timer.
        If PBProgress.Value < 90 Then
            PBProgress.Value += 3
        Else
            TmrProgress.Enabled = False
        End If
    End Sub

End Class
