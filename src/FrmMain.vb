Imports ComponentFactory.Krypton.Toolkit
Imports System
Imports System.Runtime.InteropServices
Imports System.Security.Principal
Imports System.Threading
Imports Microsoft.Win32

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents LnkGameMode As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LnkManualTuneUp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LnkAutoTuneUp As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents LnkDiagnostics As ComponentFactory.Krypton.Toolkit.KryptonButton
    Friend WithEvents KryptonContextMenuSeparator3 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents KryptonContextMenuSeparator2 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents KryptonContextMenuSeparator1 As ComponentFactory.Krypton.Toolkit.KryptonContextMenuSeparator
    Friend WithEvents BtnTwitter As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents TmrFade As System.Windows.Forms.Timer
    Friend WithEvents BtnFacebook As ComponentFactory.Krypton.Toolkit.ButtonSpecAny
    Friend WithEvents PnlSide2 As System.Windows.Forms.Panel

    Private Sub FrmMain_Load(sender As Object, e As EventArgs)
        Try
            ' Item(0) throws when no switch is given, and the empty Catch then falls through to
            ' normal startup. Only the first argument is read, and it is matched
            ' case-insensitively.
            If My.Application.CommandLineArgs.Item(0).ToLower = "/autotuneup" Then
                Me.LnkAutoTuneUp.PerformClick()
            ElseIf My.Application.CommandLineArgs.Item(0).ToLower = "/manualtuneup" Then
                Me.LnkManualTuneUp.PerformClick()
            ElseIf My.Application.CommandLineArgs.Item(0).ToLower = "/gamemode" Then
                Me.LnkGameMode.PerformClick()

            ElseIf My.Application.CommandLineArgs.Item(0).ToLower = "/doautotuneup" Then
                ' MinimumSize must be cleared first, because Size cannot go below it. The 0x0 size
                ' keeps the main window out of sight while the unattended job runs.
                Me.MinimumSize = New Size(0, 0)
                Me.Size = New Size(0, 0)
                FrmProgress.ShowInTaskbar = True 'Just in case
                FrmProgress.StartPosition = FormStartPosition.CenterScreen
                ' FrmAuto has to be shown through the link first so it is parented and sized
                ' before its Optimize button is clicked.
                LnkAutoTuneUp.PerformClick()
                FrmAuto.BtnOptimize.PerformClick()
                ' Exit Sub skips the fade timer and the info labels, so the usage worker, snapshot
                ' cleanup and update check never start in this mode.
                Me.Close()
                Exit Sub
            ElseIf My.Application.CommandLineArgs.Item(0).ToLower = "/dogamemode" Then
                Me.MinimumSize = New Size(0, 0)
                Me.Size = New Size(0, 0)
                FrmProgress.ShowInTaskbar = True 'Just in case
                FrmProgress.StartPosition = FormStartPosition.CenterScreen
                ' This clicks BtnGameMode, not the link, so the game mode child form is not
                ' opened.
                BtnGameMode.PerformClick()
                Me.Close()
                Exit Sub

            ElseIf My.Application.CommandLineArgs.Item(0).ToLower = "/userprofile" Then
                Me.MinimumSize = New Size(0, 0)
                Me.Size = New Size(0, 0)
                FrmUsrProfile.ShowInTaskbar = True 'Just in case
                FrmUsrProfile.StartPosition = FormStartPosition.CenterScreen
                ' ShowDialog blocks until the profile dialog closes, and only then does the main
                ' form close.
                FrmUsrProfile.ShowDialog(Me)
                Me.Close()
                Exit Sub

            ElseIf System.IO.Path.GetExtension(My.Application.CommandLineArgs.Item(0)).ToLower = ".wsp" Then
                Me.MinimumSize = New Size(0, 0)
                Me.Size = New Size(0, 0)
                FrmProgress.ShowInTaskbar = True 'Just in case
                FrmProgress.StartPosition = FormStartPosition.CenterScreen
                Check_SrvcProfile()
                Me.Close()
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        TmrFade.Enabled = True

        Try
            ' All three labels share one Try, so a failure reading one value leaves the labels
            ' after it unchanged.
            LblWinInfo.Text = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ProductName", "")).Trim & _
                              " (" & My.Computer.Info.OSVersion & ") " & CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "CSDVersion", "")).Trim
            LblCPUInfo.Text = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\HARDWARE\DESCRIPTION\System\CentralProcessor\0", "ProcessorNameString", "")).Trim
            ' Bytes to whole megabytes, for example 8589934592 bytes gives 8192 MB. CInt rounds
            ' any fraction.
            LblMemInfo.Text = "Physical Memory: " & CInt(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024) & " MB"
        Catch ex As Exception

        End Try

        Get_GeneralStatus()
    End Sub

    Private Sub FrmMain_Shown(sender As Object, e As EventArgs)
        'Normal Startup
        ChildWidth = Me.Width - PnlHome.Width
        ChildHeight = Me.Height - PnlHome.Height
        ' Heights are measured before any collapse below. Measuring after a collapse would store
        ' the already-shrunk height, so later expands would come up short. The stored height is 2
        ' pixels more than the panel height.
        PnlStatusHeight = BoxStatus.Panel.Height + 2

        ' A True setting means the box was left collapsed. Clicking from the expanded state
        ' collapses it and saves True again.
        If My.Settings.ColStatus Then BtnColStatus.PerformClick()

        PnlSettingsHeight = BoxSettings.Panel.Height + 2
        If My.Settings.ColSettings Then BtnColSettings.PerformClick()

        PnlTipsHeight = BoxTips.Panel.Height + 2
        If My.Settings.ColTips Then BtnColTips.PerformClick()
        ' The label stays 90 pixels narrower than the box, for example 400 gives 310.
        LblTip.Width = (BoxTips.Size.Width - 90)

        Dim RNG As New Random
        ' The upper bound is exclusive, so the start tip index is 0 to 7.
        _TipIndex = RNG.Next(0, 8)

        ' Interval is in milliseconds and must be at least 1, or the Timer throws.
        TmrTips.Interval = My.Settings.TipsInterval
        Set_ProgramTip()
    End Sub

    Private Sub FrmMain_KeyDown(sender As Object, e As KeyEventArgs)
        If e.KeyCode = Keys.F1 Then
            BtnHelp.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub FrmMain_Resize(sender As Object, e As EventArgs)
        For Each Frm As Form In Me.MdiChildren
            Frm.Size = New Size(Me.Size.Width - ChildWidth, Me.Size.Height - ChildHeight)
        Next
        LblTip.Width = (BoxTips.Size.Width - 90)
    End Sub

    Private Sub FrmMain_FormClosing(sender As Object, e As FormClosingEventArgs)
        ' IsAlive is False when the update thread was never started, for example with AutoUpdate
        ' off. CancelAsync only requests a stop; the worker has to notice it.
        If UpdatesCheck_Thread.IsAlive Then UpdatesCheck_Thread.Abort()
        If BWSysUsg.IsBusy Then BWSysUsg.CancelAsync()
    End Sub

#Region "Normal Startup"

    Private Sub TmrFade_Tick(sender As Object, e As EventArgs) Handles TmrFade.Tick
        If Me.Opacity < 1 Then
            ' Each tick adds 0.2, so going from 0 to fully opaque takes five ticks.
            Me.Opacity += 0.2
        Else
            ' The timer is stopped before the one-time startup calls. A thread can be started only
            ' once, and RunWorkerAsync throws while the worker is busy.
            TmrFade.Enabled = False

            'Start System Usage Monitoring
            BWSysUsg.RunWorkerAsync()

            'Clean Out Old Snapshots
            If My.Settings.Time <> 0 Then Clean_OldSnapshots()

            'Check For Updates
            If My.Settings.AutoUpdate Then UpdatesCheck_Thread.Start()
        End If
    End Sub

#End Region

#Region ".:: Links ::."

    Private Sub LnkHome_Click(sender As Object, e As EventArgs) Handles LnkHome.Click
        If Me.PnlHome.Visible = False Then
            Get_GeneralStatus()
            Me.PnlHome.Visible = True
            For Each Frm As Form In Me.MdiChildren
                Frm.Close()
            Next
        End If
    End Sub

    Private Sub LnkDiagnostics_Click(sender As Object, e As EventArgs) Handles LnkDiagnostics.Click, LblStatus_Diagnostics.Click, BtnDiagnostics.Click
        ' Returning home first means the status refreshed after the dialog is the one on screen.
        If Me.PnlHome.Visible = False Then
            LnkHome.PerformClick()
        End If

        ' Diagnostics runs only with a validated profile. Cancelling the profile dialog aborts.
        If IsProfileValidated() = False Then
            If FrmUsrProfile.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        End If

        FrmDiagnostics.ShowDialog(Me)
        Get_GeneralStatus()
    End Sub

    Private Sub LnkAutoTuneUp_Click(sender As Object, e As EventArgs) Handles LnkAutoTuneUp.Click
        If FrmAuto.Visible = False Then
            If IsProfileValidated() = False Then
                If FrmUsrProfile.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            End If
            ' A hidden home panel means another child is open, and it is closed before this one is
            ' shown.
            If Me.PnlHome.Visible = False Then
                For Each Frm As Form In Me.MdiChildren
                    Frm.Close()
                Next
            End If
            FrmAuto.MdiParent = Me
            FrmAuto.Size = New Size(Me.Size.Width - ChildWidth, Me.Size.Height - ChildHeight)
            FrmAuto.Show()
            If PnlHome.Visible = True Then
                PnlHome.Visible = False
            End If
        End If
    End Sub

    Private Sub LnkManualTuneUp_Click(sender As Object, e As EventArgs) Handles LnkManualTuneUp.Click
        If FrmManual.Visible = False Then
            If Me.PnlHome.Visible = False Then
                For Each Frm As Form In Me.MdiChildren
                    Frm.Close()
                Next
            End If
            FrmManual.MdiParent = Me
            FrmManual.Size = New Size(Me.Size.Width - ChildWidth, Me.Size.Height - ChildHeight)
            FrmManual.Show()
            If PnlHome.Visible = True Then
                PnlHome.Visible = False
            End If
        End If
    End Sub

    Private Sub LnkGameMode_Click(sender As Object, e As EventArgs) Handles LnkGameMode.Click
        If FrmGameMode.Visible = False Then
            If Me.PnlHome.Visible = False Then
                For Each Frm As Form In Me.MdiChildren
                    ' Unlike the other links, open children are disposed here, not closed.
                    Frm.Dispose()
                Next
            End If
            FrmGameMode.MdiParent = Me
            FrmGameMode.Size = New Size(Me.Size.Width - ChildWidth, Me.Size.Height - ChildHeight)
            FrmGameMode.Show()
            If PnlHome.Visible = True Then
                PnlHome.Visible = False
            End If
        End If
    End Sub

    Private Sub LnkProfiles_Click(sender As Object, e As EventArgs) Handles LnkProfiles.Click
        If Me.PnlHome.Visible = False Then
            LnkHome.PerformClick()
        End If
        FrmProfiles.ShowDialog(Me)
        Get_GeneralStatus()
    End Sub

    Private Sub LnkManager_Click(sender As Object, e As EventArgs) Handles LnkManager.Click
        If Me.PnlHome.Visible = False Then
            LnkHome.PerformClick()
        End If

        FrmSrvcMngr.ShowDialog(Me)
        Get_GeneralStatus()
    End Sub

    Private Sub LnkRescueCntr_Click(sender As Object, e As EventArgs) Handles LnkRescueCntr.Click
        Try
            ' RescueCenter.exe is expected beside the program. Any start failure shows the same
            ' message.
            System.Diagnostics.Process.Start(Application.StartupPath & "\RescueCenter.exe")
        Catch ex As Exception
            MessageBox.Show("Rescue Center is missing or corrupted.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, 0, False)
        End Try

    End Sub

#End Region

#Region "Navigation Ribbon"

#Region ".:: Quick Access Toolbar ::."

    Private Sub BtnFacebook_Click(sender As Object, e As EventArgs) Handles BtnFacebook.Click
        Try
            ' Launch failures are ignored without telling the user.
            System.Diagnostics.Process.Start("https://www.facebook.com/ExampleCommunityPage")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnTwitter_Click(sender As Object, e As EventArgs) Handles BtnTwitter.Click
        Try
            System.Diagnostics.Process.Start("http://www.twitter.com/ExampleAccount")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub BtnHelp_Click(sender As Object, e As EventArgs) Handles BtnHelp.Click
        Try
            System.Diagnostics.Process.Start("http://product-site.example")
        Catch ex As Exception

        End Try
    End Sub
#End Region

#Region ".:: Buttons ::."

    Private Sub ItmUserProfile_Click(sender As Object, e As EventArgs) Handles ItmUserProfile.Click
        FrmUsrProfile.ShowDialog(Me)
    End Sub

    Private Sub ItmOptions_Click(sender As Object, e As EventArgs) Handles ItmOptions.Click
        FrmOptions.ShowDialog(Me)
    End Sub

    Private Sub ItmSnapshots_Click(sender As Object, e As EventArgs) Handles ItmSnapshots.Click
        FrmCSnapshot.ShowDialog(Me)
    End Sub

    Private Sub ItmWebUpdate_Click(sender As Object, e As EventArgs) Handles ItmWebUpdate.Click
        Try
            System.Diagnostics.Process.Start("http://product-site.example")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ItmSupport_Click(sender As Object, e As EventArgs) Handles ItmSupport.Click
        Try
            System.Diagnostics.Process.Start("https://www.facebook.com/sharer/sharer.php?u=http://product-site.example")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ItmAbout_Click(sender As Object, e As EventArgs) Handles ItmAbout.Click
        Try
            System.Diagnostics.Process.Start("http://maker-site.example")
        Catch ex As Exception

        End Try
    End Sub

#End Region

#End Region

#Region "Collapse Category Events"

    Private Sub BtnColStatus_Click(sender As Object, e As EventArgs) Handles BtnColStatus.Click
        ' The button type holds the state: RibbonMinimize means expanded. The box shrinks by its
        ' stored height, and the boxes below move up by the same amount.
        If BtnColStatus.Type = PaletteButtonSpecStyle.RibbonMinimize Then
            'Shrink
            BoxStatus.Size = New Size(BoxStatus.Size.Width, BoxStatus.Size.Height - PnlStatusHeight)
            BoxSettings.Location = New Point(BoxSettings.Location.X, BoxSettings.Location.Y - PnlStatusHeight)
            BoxTips.Location = New Point(BoxTips.Location.X, BoxTips.Location.Y - PnlStatusHeight)
            BtnColStatus.Type = PaletteButtonSpecStyle.RibbonExpand
            My.Settings.ColStatus = True
        Else
            'Expand
            BoxTips.Location = New Point(BoxTips.Location.X, BoxTips.Location.Y + PnlStatusHeight)
            BoxSettings.Location = New Point(BoxSettings.Location.X, BoxSettings.Location.Y + PnlStatusHeight)
            BoxStatus.Size = New Size(BoxStatus.Size.Width, BoxStatus.Size.Height + PnlStatusHeight)
            BtnColStatus.Type = PaletteButtonSpecStyle.RibbonMinimize
            My.Settings.ColStatus = False
        End If
    End Sub

    Private Sub BtnColSettings_Click(sender As Object, e As EventArgs) Handles BtnColSettings.Click
        If BtnColSettings.Type = PaletteButtonSpecStyle.RibbonMinimize Then
            'Shrink
            BoxSettings.Size = New Size(BoxSettings.Size.Width, BoxSettings.Size.Height - PnlSettingsHeight)
            ' Only Tips lies below Settings, so only Tips moves.
            BoxTips.Location = New Point(BoxTips.Location.X, BoxTips.Location.Y - PnlSettingsHeight)
            BtnColSettings.Type = PaletteButtonSpecStyle.RibbonExpand
            My.Settings.ColSettings = True
        Else
            'Expand
            BoxTips.Location = New Point(BoxTips.Location.X, BoxTips.Location.Y + PnlSettingsHeight)
            BoxSettings.Size = New Size(BoxSettings.Size.Width, BoxSettings.Height + PnlSettingsHeight)
            BtnColSettings.Type = PaletteButtonSpecStyle.RibbonMinimize
            My.Settings.ColSettings = False
        End If
    End Sub


#End Region

End Class
