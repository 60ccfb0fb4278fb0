' Runs the main window. A command-line argument can send startup straight to a tune-up, Gaming
' Mode, the user profile or a profile file; otherwise the window fades in and then starts usage
' monitoring, old-backup cleanup and an update check. The home panel shows general status, live
' CPU, memory and disk graphs, and rotating tips. The side links open tool windows either as MDI
' children sized from ChildWidth and ChildHeight, or as modal dialogs followed by a status
' refresh. The margins and the three panel heights are measured once in FrmMain_Shown and reused
' by resizing, collapsing and child sizing, while three BackgroundWorkers and one thread keep slow
' work off the UI thread.
Imports ComponentFactory.Krypton.Toolkit
Imports System
Imports System.Runtime.InteropServices
Imports System.Security.Principal
Imports System.Threading
Imports Microsoft.Win32

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Controls declared WithEvents so that the Handles clauses in this class can attach their
    ''' events.
    ''' </summary>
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

    ' The size a child window leaves for the side bar and header, and the heights of the home boxes' panels, as
    ' measured in FrmMain_Shown.
    Private ChildWidth, ChildHeight As Integer
    Private PnlStatusHeight, PnlSettingsHeight, PnlTipsHeight As Integer
    ''' <summary>
    ''' Index into ProgramTips of the tip on show; the next and previous handlers wrap it so it
    ''' stays between 0 and ProgramTips.Length - 1.
    ''' </summary>
    Private _TipIndex As Integer
    ''' <summary>
    ''' Started at most once by TmrFade_Tick, since that handler disables the timer in the same tick
    ''' that starts the thread; as a background thread it never keeps the process running after the
    ''' window closes.
    ''' </summary>
    Private ReadOnly UpdatesCheck_Thread As New Thread(AddressOf Check_Updates) With {.IsBackground = True}
    ''' <summary>
    ''' Tips shown on the home panel; their order is the order the next and previous buttons and
    ''' TmrTips step through.
    ''' </summary>
    Private ReadOnly ProgramTips() As String = { _
        "Services Diagnostics compares your Windows services with your User Profile and shows how many of them need a change.", _
        "Automatic TuneUp sets the services of your User Profile for you in one click, after an automatic backup.", _
        "Manual TuneUp lets you choose the startup of each service yourself. Unlock it to change the critical services too.", _
        "Gaming Mode stops the services that your games do not need, and one more click starts them again.", _
        "Create a Services Profile from your Manual TuneUp choices, and apply it again here or on another computer.", _
        "The Services Manager starts, stops, pauses, adds and deletes Windows services, and exports their list to HTML.", _
        "Create a Services Backup from Menu Settings before you change many services at once.", _
        "Program Options set how long automatic backups are kept and which search engine looks up a service."}

    ''' <summary>
    ''' The first command-line argument picks the startup path. With no argument, Item(0) throws and
    ''' the empty Catch lets the normal startup below run. The "/do" switches, "/userprofile" and a
    ''' profile file do their work without the main window and then close it, while the other
    ''' switches only open a tool window inside it.
    ''' </summary>
    Private Sub FrmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            If My.Application.CommandLineArgs.Item(0).ToLower = "/autotuneup" Then
                Me.LnkAutoTuneUp.PerformClick()
            ElseIf My.Application.CommandLineArgs.Item(0).ToLower = "/manualtuneup" Then
                Me.LnkManualTuneUp.PerformClick()
            ElseIf My.Application.CommandLineArgs.Item(0).ToLower = "/gamemode" Then
                Me.LnkGameMode.PerformClick()

            ElseIf My.Application.CommandLineArgs.Item(0).ToLower = "/doautotuneup" Then
                ' The main window is shrunk to nothing so that only the progress window shows,
                ' which is why that window is put in the taskbar and centred on screen.
                Me.MinimumSize = New Size(0, 0)
                Me.Size = New Size(0, 0)
                FrmProgress.ShowInTaskbar = True 'Just in case
                FrmProgress.StartPosition = FormStartPosition.CenterScreen
                ' Automatic TuneUp is opened as a child, then its optimize button is clicked;
                ' Close and Exit Sub then skip the fade, status and background work below.
                LnkAutoTuneUp.PerformClick()
                FrmAuto.BtnOptimize.PerformClick()
                Me.Close()
                Exit Sub
            ElseIf My.Application.CommandLineArgs.Item(0).ToLower = "/dogamemode" Then
                Me.MinimumSize = New Size(0, 0)
                Me.Size = New Size(0, 0)
                FrmProgress.ShowInTaskbar = True 'Just in case
                FrmProgress.StartPosition = FormStartPosition.CenterScreen
                ' The home Gaming Mode button drives the Gaming Mode window's switch without
                ' showing it.
                BtnGameMode.PerformClick()
                Me.Close()
                Exit Sub

            ElseIf My.Application.CommandLineArgs.Item(0).ToLower = "/userprofile" Then
                Me.MinimumSize = New Size(0, 0)
                Me.Size = New Size(0, 0)
                FrmUsrProfile.ShowInTaskbar = True 'Just in case
                FrmUsrProfile.StartPosition = FormStartPosition.CenterScreen
                ' ShowDialog blocks until the user profile window closes, and the main window
                ' closes right after.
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

        ' Starts the fade-in; TmrFade_Tick launches the background work only once the window is
        ' fully opaque.
        TmrFade.Enabled = True

        Try
            ' Builds the product name, then the OS version in brackets, then the service pack
            ' text; any failure reading these leaves the labels as they were.
            LblWinInfo.Text = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "ProductName", "")).Trim & _
                              " (" & My.Computer.Info.OSVersion & ") " & CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "CSDVersion", "")).Trim
            LblCPUInfo.Text = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\HARDWARE\DESCRIPTION\System\CentralProcessor\0", "ProcessorNameString", "")).Trim
            ' TotalPhysicalMemory is in bytes, so 8589934592 bytes divide down to 8192 MB.
            LblMemInfo.Text = "Physical Memory: " & CInt(My.Computer.Info.TotalPhysicalMemory / 1024 / 1024) & " MB"
        Catch ex As Exception

        End Try

        Get_GeneralStatus()
    End Sub

    Private Sub FrmMain_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Normal Startup
        ChildWidth = Me.Width - PnlHome.Width
        ChildHeight = Me.Height - PnlHome.Height
        ' Each panel height is read before its collapse button is replayed, because a collapse
        ' shrinks the box; the height plus 2 pixels is the amount a collapse removes.
        PnlStatusHeight = BoxStatus.Panel.Height + 2

        ' Replays a collapse saved from the last session by clicking the same button the user
        ' would.
        If My.Settings.ColStatus Then BtnColStatus.PerformClick()

        PnlSettingsHeight = BoxSettings.Panel.Height + 2
        If My.Settings.ColSettings Then BtnColSettings.PerformClick()

        PnlTipsHeight = BoxTips.Panel.Height + 2
        If My.Settings.ColTips Then BtnColTips.PerformClick()
        ' Keeps the tip label 90 pixels narrower than its box; FrmMain_Resize repeats this as the
        ' box width changes.
        LblTip.Width = BoxTips.Size.Width - 90

        Dim RNG As New Random
        ' The upper bound is exclusive, so the start tip is any of the ProgramTips.
        _TipIndex = RNG.Next(0, ProgramTips.Length)

        ' TipsInterval is in milliseconds, the unit of Timer.Interval; each tick moves to the next
        ' tip through BtnTipNext_Click.
        TmrTips.Interval = My.Settings.TipsInterval
        Set_ProgramTip()
    End Sub

    Private Sub FrmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' F1 opens the help page through the help button, and Handled stops the key going further.
        If e.KeyCode = Keys.F1 Then
            BtnHelp.PerformClick()
            e.Handled = True
        End If
    End Sub

    Private Sub FrmMain_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        ' Every MDI child keeps the form size less ChildWidth and ChildHeight; with a form of 1000
        ' by 700 and margins of 200 by 120, a child gets 800 by 580.
        For Each Frm As Form In Me.MdiChildren
            Frm.Size = New Size(Me.Size.Width - ChildWidth, Me.Size.Height - ChildHeight)
        Next
        LblTip.Width = BoxTips.Size.Width - 90
    End Sub

    Private Sub FrmMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Stops the update check and asks the usage loop to stop; that loop sees the request only
        ' between its one-second samples.
        If UpdatesCheck_Thread.IsAlive Then UpdatesCheck_Thread.Abort()
        If BWSysUsg.IsBusy Then BWSysUsg.CancelAsync()
    End Sub

#Region "Normal Startup"

    Private Sub TmrFade_Tick(sender As Object, e As EventArgs) Handles TmrFade.Tick
        ' Each tick raises Opacity by 0.2 until it reaches 1; the tick after that disables the
        ' timer, so the work below starts once.
        If Me.Opacity < 1 Then
            Me.Opacity += 0.2
        Else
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
        ' The status is refreshed before home is shown again, and any child window is then closed.
        If Me.PnlHome.Visible = False Then
            Get_GeneralStatus()
            Me.PnlHome.Visible = True
            For Each Frm As Form In Me.MdiChildren
                Frm.Close()
            Next
        End If
    End Sub

    Private Sub LnkDiagnostics_Click(sender As Object, e As EventArgs) Handles LnkDiagnostics.Click, LblStatus_Diagnostics.Click, BtnDiagnostics.Click
        If Me.PnlHome.Visible = False Then
            ' Diagnostics opens over the home panel, so any child window is closed first by going
            ' home.
            LnkHome.PerformClick()
        End If

        ' Without a validated User Profile the profile window is offered; anything but OK leaves
        ' without opening Diagnostics.
        If IsProfileValidated() = False Then
            If FrmUsrProfile.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        End If

        FrmDiagnostics.ShowDialog(Me)
        ' ShowDialog blocks, so this refresh sees whatever state Diagnostics left.
        Get_GeneralStatus()
    End Sub

    Private Sub LnkAutoTuneUp_Click(sender As Object, e As EventArgs) Handles LnkAutoTuneUp.Click
        ' Clicking while Automatic TuneUp is already showing does nothing. When the home panel is
        ' hidden some other child is open, so it is closed before this one takes its place.
        If FrmAuto.Visible = False Then
            If IsProfileValidated() = False Then
                If FrmUsrProfile.ShowDialog(Me) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
            End If
            If Me.PnlHome.Visible = False Then
                For Each Frm As Form In Me.MdiChildren
                    Frm.Close()
                Next
            End If
            FrmAuto.MdiParent = Me
            ' Sized the way FrmMain_Resize sizes children, so it fills the room beside the side
            ' bar.
            FrmAuto.Size = New Size(Me.Size.Width - ChildWidth, Me.Size.Height - ChildHeight)
            FrmAuto.Show()
            If PnlHome.Visible = True Then
                PnlHome.Visible = False
            End If
        End If
    End Sub

    Private Sub LnkManualTuneUp_Click(sender As Object, e As EventArgs) Handles LnkManualTuneUp.Click
        ' Same steps as Automatic TuneUp, but with no User Profile check.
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
        ' As with the other tune-up links, except that open children are disposed rather than
        ' closed.
        If FrmGameMode.Visible = False Then
            If Me.PnlHome.Visible = False Then
                For Each Frm As Form In Me.MdiChildren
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
        ' Services Profiles opens modally over home, and the status is refreshed after it closes.
        FrmProfiles.ShowDialog(Me)
        Get_GeneralStatus()
    End Sub

    Private Sub LnkManager_Click(sender As Object, e As EventArgs) Handles LnkManager.Click
        If Me.PnlHome.Visible = False Then
            LnkHome.PerformClick()
        End If

        ' The refresh runs once the manager closes, so home shows the state it left.
        FrmSrvcMngr.ShowDialog(Me)
        Get_GeneralStatus()
    End Sub

    Private Sub LnkRescueCntr_Click(sender As Object, e As EventArgs) Handles LnkRescueCntr.Click
        Try
            ' Rescue Center is expected beside the program's own executable; if it cannot be
            ' started, an error box says so.
            System.Diagnostics.Process.Start(Application.StartupPath & "\RescueCenter.exe")
        Catch ex As Exception
            MessageBox.Show("Rescue Center is missing or corrupted.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, 0, False)
        End Try

    End Sub

#End Region

#Region "Navigation Ribbon"

#Region ".:: Quick Access Toolbar ::."

    ''' <summary>
    ''' Each web button below hands an address to the shell, which opens it in the default browser;
    ''' any failure to start is ignored.
    ''' </summary>
    Private Sub BtnFacebook_Click(sender As Object, e As EventArgs) Handles BtnFacebook.Click
        Try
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

    ''' <summary>
    ''' These menu items open their windows modally over the main window.
    ''' </summary>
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
        ' Toggles the Status box by its button style: RibbonMinimize means expanded. Shrinking
        ' takes PnlStatusHeight off the box and moves Settings and Tips up by the same amount;
        ' expanding undoes it. With a panel of 120 pixels, the box loses 122 and both boxes rise
        ' 122.
        If BtnColStatus.Type = PaletteButtonSpecStyle.RibbonMinimize Then
            'Shrink
            BoxStatus.Size = New Size(BoxStatus.Size.Width, BoxStatus.Size.Height - PnlStatusHeight)
            BoxSettings.Location = New Point(BoxSettings.Location.X, BoxSettings.Location.Y - PnlStatusHeight)
            BoxTips.Location = New Point(BoxTips.Location.X, BoxTips.Location.Y - PnlStatusHeight)
            BtnColStatus.Type = PaletteButtonSpecStyle.RibbonExpand
            ' The saved flag is what FrmMain_Shown replays at the next start.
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
        ' As with Status, but only Tips lies below Settings, so only Tips moves.
        If BtnColSettings.Type = PaletteButtonSpecStyle.RibbonMinimize Then
            'Shrink
            BoxSettings.Size = New Size(BoxSettings.Size.Width, BoxSettings.Size.Height - PnlSettingsHeight)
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

#Region "Home Status"

    'Show the General Settings status, and count the Services Diagnostics off the UI thread.
    Friend Sub Get_GeneralStatus()
        ' Each row shows Enabled or Disabled from its own setting or state.
        Set_StatusItem(BtnGameMode, LblStatus_GameMode, IsGameMode())
        Set_StatusItem(BtnSnapshots, LblStatus_Snapshots, My.Settings.AutoSnapshots)
        Set_StatusItem(BtnAutoUpdate, LblStatus_AutoUpdate, My.Settings.AutoUpdate)
        If IsProfileValidated() Then
            ' RunWorkerAsync throws when the worker is busy, so a refresh during a running count
            ' is skipped and that count's result is shown instead.
            If Not BWDiagnostics.IsBusy Then BWDiagnostics.RunWorkerAsync()
        Else
            BtnDiagnostics.Values.Image = My.Resources.Info
            LblStatus_Diagnostics.Text = "No User Profile"
        End If
    End Sub

    ''' <summary>
    ''' Sets one status row's image and text from a single flag.
    ''' </summary>
    Private Sub Set_StatusItem(ByVal BtnStatus As KryptonButton, ByVal LblStatus As Label, ByVal IsEnabled As Boolean)
        If IsEnabled Then
            BtnStatus.Values.Image = My.Resources.Enabled
            LblStatus.Text = "Enabled"
        Else
            BtnStatus.Values.Image = My.Resources.Disabled
            LblStatus.Text = "Disabled"
        End If
    End Sub

    Private Sub BWDiagnostics_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWDiagnostics.DoWork
        ' Runs on the worker thread; its list reaches RunWorkerCompleted through e.Result.
        e.Result = Get_ProfileDiagnostics()
    End Sub

    Private Sub BWDiagnostics_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWDiagnostics.RunWorkerCompleted
        Dim ResultImage As Bitmap = Nothing
        ' ResultImage starts as Nothing and is passed to Get_DiagnosticsResult; whatever image it
        ' holds afterwards goes on the button, beside the returned text.
        LblStatus_Diagnostics.Text = Get_DiagnosticsResult(CType(e.Result, List(Of String())), ResultImage)
        BtnDiagnostics.Values.Image = ResultImage
    End Sub

    Private Sub BtnGameMode_Click(sender As Object, e As EventArgs) Handles BtnGameMode.Click, LblStatus_GameMode.Click
        ' The Gaming Mode window's own switch does the work, without that window being shown.
        FrmGameMode.BtnSwitch.PerformClick()
    End Sub

    Private Sub BtnSnapshots_Click(sender As Object, e As EventArgs) Handles BtnSnapshots.Click, LblStatus_Snapshots.Click
        ' Saved at once so the toggle survives an unexpected exit, then shown by the refresh.
        My.Settings.AutoSnapshots = Not My.Settings.AutoSnapshots
        My.Settings.Save()
        Get_GeneralStatus()
    End Sub

    Private Sub BtnAutoUpdate_Click(sender As Object, e As EventArgs) Handles BtnAutoUpdate.Click, LblStatus_AutoUpdate.Click
        My.Settings.AutoUpdate = Not My.Settings.AutoUpdate
        My.Settings.Save()
        Get_GeneralStatus()
    End Sub

    Private Sub LblWinInfo_Click(sender As Object, e As EventArgs) Handles LblWinInfo.Click, LblCPUInfo.Click, LblMemInfo.Click
        Try
            ' Clicking any system info label opens the System Information tool from the system
            ' directory; a failure is ignored.
            Process.Start(Environment.SystemDirectory & "\msinfo32.exe")
        Catch ex As Exception
        End Try
    End Sub

    'Measure CPU, memory and system disk usage every second until cancelled.
    Private Sub BWSysUsg_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWSysUsg.DoWork
        ' A rate counter needs two samples, so its first NextValue is 0 and real CPU figures start
        ' from the second pass.
        Dim CPUCounter As New PerformanceCounter("Processor", "% Processor Time", "_Total")
        ' ProgramData lies on the system disk.
        Dim SysDrive As New IO.DriveInfo(IO.Path.GetPathRoot(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)))
        Do Until BWSysUsg.CancellationPending
            ' The CPU figure travels as the progress value, the memory and disk figures in an
            ' array. With 2048 MB of 8192 MB free, memory shows 100 - 25 = 75; CInt rounds the
            ' fractions.
            BWSysUsg.ReportProgress(CInt(CPUCounter.NextValue), New Integer() { _
                CInt(100 - My.Computer.Info.AvailablePhysicalMemory / My.Computer.Info.TotalPhysicalMemory * 100), _
                CInt(100 - SysDrive.TotalFreeSpace / SysDrive.TotalSize * 100)})
            ' One sample a second; the cancel check comes only between samples.
            Thread.Sleep(1000)
        Loop
    End Sub

    Private Sub BWSysUsg_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BWSysUsg.ProgressChanged
        ' Usage(0) is memory and Usage(1) is disk, in the order DoWork built the array.
        Dim Usage() As Integer = CType(e.UserState, Integer())
        TrkCPUUsg.AddValue(e.ProgressPercentage)
        LblCPUUsg.Text = "CPU usage: " & e.ProgressPercentage & "%"
        TrkMemUsg.AddValue(Usage(0))
        LblMemUsg.Text = "Memory usage: " & Usage(0) & "%"
        TrkDrvUsg.AddValue(Usage(1))
        LblDrvUsg.Text = "Disk Space usage: " & Usage(1) & "%"
    End Sub

    'Delete the backups older than the days that Program Options keep them.
    Private Sub Clean_OldSnapshots()
        ' No backup folder means nothing to clean.
        If Not IO.Directory.Exists(SnapshotsDir) Then Exit Sub
        For Each Snapshot As IO.FileInfo In New IO.DirectoryInfo(SnapshotsDir).GetFiles("*.wss")
            Try
                ' With Time at 7, a backup last written more than seven days before now is
                ' deleted; clearing the attributes first lets a read-only file be deleted.
                If Snapshot.LastWriteTime < Now.AddDays(-My.Settings.Time) Then
                    Snapshot.Attributes = IO.FileAttributes.Normal
                    Snapshot.Delete()
                End If
            Catch ex As Exception
            End Try
        Next
    End Sub

    'Offer the product's site when the update address names a newer version. A failure stays silent.
    Private Sub Check_Updates()
        Try
            Dim NewVersion As Version = Get_NewerVersion()
            If NewVersion IsNot Nothing Then
                ' This runs on UpdatesCheck_Thread, so the message box is raised through Invoke on
                ' the UI thread.
                Me.Invoke(Sub()
                              If MessageBox.Show("WinTweaks " & NewVersion.ToString & " is available." & vbCrLf & "Do you want to visit the WinTweaks website?", My.Application.Info.Description, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                                  ItmWebUpdate.PerformClick()
                              End If
                          End Sub)
            End If
        Catch ex As Exception
        End Try
    End Sub

    'Return the version that the update address names when it is newer than this one, else Nothing.
    Friend Function Get_NewerVersion() As Version
        Using Client As New Net.WebClient
            ' The downloaded text must parse as a version such as 2.1.0; anything else throws out
            ' of this function to its caller.
            Dim NewVersion As New Version(Client.DownloadString(My.Settings.UpdateURL).Trim)
            ' Only a strictly greater version counts, so an equal one returns Nothing.
            If NewVersion > My.Application.Info.Version Then Return NewVersion
        End Using
        Return Nothing
    End Function

    'Apply the Services Profile given on the command line, as the Services Profiles window applies one.
    Private Sub Check_SrvcProfile()
        ' Profiles are refused during Gaming Mode.
        If IsGameMode() Then
            MessageBox.Show("Applying Services Profiles can not be performed during Gaming Mode.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Exit Sub
        End If
        If My.Settings.AutoSnapshots Then
            ' A backup is taken before any change; a per-user registry value of 1 hides the note
            ' shown after it.
            Create_AutoSnapshot()
            If CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\MeltaBex\WinTweaks", "HideSnapshotDlg", 0)) <> 1 Then
                FrmSnapshotNote.ShowDialog(Me)
            End If
        End If
        Try
            Dim SrvcProfileReader As New IO.StreamReader(My.Application.CommandLineArgs.Item(0), System.Text.Encoding.Default)
            ' The text before the first '!' is the profile's format number; for content starting
            ' "1.3!", "1.3" is compared with 1.2 and passes, while "1.1" is refused.
            Dim ProfileVersion As String() = SrvcProfileReader.ReadToEnd.Split("!"c)
            SrvcProfileReader.Close()
            If ProfileVersion(0).Trim >= 1.2 Then
                FrmProgress.LblProgress.Text = "Applying Windows Services Profile..."
                ' The worker starts before the modal progress window, since ShowDialog blocks
                ' until BWProfiles_RunWorkerCompleted enables its OK button.
                BWProfiles.RunWorkerAsync(My.Application.CommandLineArgs.Item(0))
                FrmProgress.ShowDialog(Me)
            Else
                MessageBox.Show("The selected Services Profile is not compatible with" & vbCrLf & "this version of WinTweaks.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
            End If
        Catch ex As Exception
            ' An unreadable file, or one with no number before '!', lands here.
            MessageBox.Show("The selected Services Profile is missing or corrupted.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    Private Sub BWProfiles_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BWProfiles.DoWork
        Apply_SrvcProfile(CStr(e.Argument))
    End Sub

    Private Sub BWProfiles_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWProfiles.RunWorkerCompleted
        ' Runs on the UI thread once Apply_SrvcProfile returns, and turns the progress window into
        ' its finished state.
        FrmProgress.Text = "Finished"
        FrmProgress.PicProgress.Image = My.Resources.Finish
        FrmProgress.LblProgress.Text = "Applying Services Profile completed."
        FrmProgress.PBProgress.Value = 100
        FrmProgress.BtnOK.Enabled = True
    End Sub

#End Region

#Region "Program Tips"

    Private Sub Set_ProgramTip()
        LblTip.Text = ProgramTips(_TipIndex)
    End Sub

    Private Sub BtnTipNext_Click(sender As Object, e As EventArgs) Handles BtnTipNext.Click, TmrTips.Tick
        ' Steps forward and wraps: from the last index, 7, it returns to 0.
        _TipIndex = (_TipIndex + 1) Mod ProgramTips.Length
        Set_ProgramTip()
    End Sub

    Private Sub BtnTipPrev_Click(sender As Object, e As EventArgs) Handles BtnTipPrev.Click
        ' Adding Length before Mod keeps the result non-negative, since Mod of a negative number
        ' is negative: from 0 it gives (0 + 8 - 1) Mod 8 = 7.
        _TipIndex = (_TipIndex + ProgramTips.Length - 1) Mod ProgramTips.Length
        Set_ProgramTip()
    End Sub

    Private Sub BtnColTips_Click(sender As Object, e As EventArgs) Handles BtnColTips.Click
        ' Nothing lies below Tips, so only the box itself changes.
        If BtnColTips.Type = PaletteButtonSpecStyle.RibbonMinimize Then
            'Shrink
            BoxTips.Size = New Size(BoxTips.Size.Width, BoxTips.Size.Height - PnlTipsHeight)
            BtnColTips.Type = PaletteButtonSpecStyle.RibbonExpand
            My.Settings.ColTips = True
        Else
            'Expand
            BoxTips.Size = New Size(BoxTips.Size.Width, BoxTips.Size.Height + PnlTipsHeight)
            BtnColTips.Type = PaletteButtonSpecStyle.RibbonMinimize
            My.Settings.ColTips = False
        End If
    End Sub

#End Region

End Class
