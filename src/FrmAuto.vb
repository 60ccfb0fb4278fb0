Imports System.Text

Public Class FrmAuto

    ''' <summary>
    ''' The report is begun before RunWorkerAsync, gets its rows in DoWork and is closed in
    ''' RunWorkerCompleted, as in the Manual TuneUp.
    ''' </summary>
    Private ReadOnly StrBld As New StringBuilder
    ''' <summary>
    ''' Copied from My.Settings.ExportDetails once per run, so DoWork and RunWorkerCompleted agree
    ''' on whether a report is being built even if the setting changes during the run.
    ''' </summary>
    Private IsDetailsEnabled As Boolean

    Private Sub FrmAuto_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Get_TuneUpPlan()
    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles BtnClose.Click
        FrmMain.LnkHome.PerformClick()
    End Sub

    'List the services that differ from the User Profile, which the TuneUp will change.
    Private Sub Get_TuneUpPlan()
        LstServices.BeginUpdate()
        LstServices.Items.Clear()
        For Each Srvc As String() In Get_ProfileDiagnostics()
            ' Each row holds the service name, its current startup and the startup the profile
            ' wants. Only rows whose last two values differ are listed, so the count is the number
            ' of services a TuneUp would change.
            If Srvc(1) <> Srvc(2) Then LstServices.Items.Add(New ListViewItem(Srvc))
        Next
        LstServices.EndUpdate()
        LblSrvcNum.Text = "Services to tune up: " & LstServices.Items.Count
    End Sub

    Private Sub BtnOptimize_Click(sender As Object, e As EventArgs) Handles BtnOptimize.Click
        If Not IsProfileValidated() Then Exit Sub
        If IsGameMode() Then
            MessageBox.Show("Automatic TuneUp can not be performed during Gaming Mode.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        If My.Settings.AutoSnapshots Then
            Create_AutoSnapshot()
            ' The note is shown unless the registry value is exactly 1. A missing value reads as
            ' 0, so by default the note appears.
            If CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\MeltaBex\WinTweaks", "HideSnapshotDlg", 0)) <> 1 Then
                FrmSnapshotNote.ShowDialog(Me)
            End If
        End If
        IsDetailsEnabled = My.Settings.ExportDetails
        If IsDetailsEnabled Then
            ' The builder is a field that is reused across runs, so clearing it keeps the rows of
            ' an earlier report out of this one.
            StrBld.Clear()
            StrBld.AppendLine("<html><head><title>Automatic TuneUp Report</title></head><body>")
            StrBld.AppendLine("<h2>WinTweaks v" & My.Application.Info.Version.ToString & " - Automatic TuneUp Report</h2>")
            StrBld.AppendLine("<table><tr><th style=""width:180px;text-align:left;"">Service Name</th><th style=""width:100px;text-align:left;"">Before</th><th style=""width:100px;text-align:left;"">After</th></tr>")
        End If
        FrmProgress.LblProgress.Text = "Performing Automatic Services TuneUp..."
        ' The worker is started before ShowDialog because ShowDialog blocks until the progress
        ' form closes. RunWorkerCompleted later enables that form's OK button.
        BWAutoTuneUp.RunWorkerAsync()
        FrmProgress.ShowDialog(FrmMain)
    End Sub

    Private Sub BWAutoTuneUp_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWAutoTuneUp.DoWork
        ' The diagnostics are read again here rather than taken from the list on screen, so the
        ' run acts on the services' state at this moment.
        For Each Srvc As String() In Get_ProfileDiagnostics()
            If Srvc(1) <> Srvc(2) Then
                ' As in a Services Profile, code 1 sets Automatic and starts the service, code 3 sets Disabled and stops it.
                Apply_ProfileSetting(Srvc(0), Srvc(0) & If(Srvc(2) = "Automatic", "1", "3"))
                If IsDetailsEnabled Then
                    ' The After column is read back from the service after the change, so it shows
                    ' the startup the service now reports.
                    StrBld.AppendLine("<tr><td>" & Srvc(0) & "</td><td>" & Srvc(1) & "</td><td>" & FrmSrvcMngr.Get_StartupStr(Srvc(0)) & "</td></tr>")
                End If
            End If
        Next
        ' Keeps the progress form up for at least WaitInterval milliseconds before completion is
        ' reported.
        System.Threading.Thread.Sleep(My.Settings.WaitInterval)
    End Sub

    Private Sub BWAutoTuneUp_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWAutoTuneUp.RunWorkerCompleted
        FrmProgress.Text = "Finished"
        FrmProgress.PicProgress.Image = My.Resources.Finish
        FrmProgress.LblProgress.Text = "Automatic Services TuneUp completed."
        FrmProgress.PBProgress.Value = 100
        If IsDetailsEnabled Then
            StrBld.AppendLine("</table></body></html>")
            SrvcReport = StrBld.ToString
            FrmProgress.LnkSrvcReport.Visible = True
        End If
        FrmProgress.BtnOK.Enabled = True
        ' Rebuilding the plan shows which services still differ from the profile after the run.
        Get_TuneUpPlan()
    End Sub

End Class
