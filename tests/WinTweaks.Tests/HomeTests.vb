Imports System.ServiceProcess

''' <summary>The home window: start-up, status items, usage graphs, tips, collapsing boxes and switches.</summary>
Public Class HomeTests

    ''' <summary>
    ''' A fresh start shows the three usage labels as whole percentages, the default status of each
    ''' item, the memory information and a tip.
    ''' </summary>
    <Fact>
    Sub Start_ShowsUsageStatusAndTip()
        Run(Sub()
                Dim Main As FrmMain = ShowMain()
                Assert.Matches("^CPU usage: \d+%$", Main.LblCPUUsg.Text)
                Assert.Matches("^Memory usage: \d+%$", Main.LblMemUsg.Text)
                Assert.Matches("^Disk Space usage: \d+%$", Main.LblDrvUsg.Text)
                Assert.Equal("Disabled", Main.LblStatus_GameMode.Text)
                Assert.Equal("Enabled", Main.LblStatus_Snapshots.Text)
                Assert.Equal("Disabled", Main.LblStatus_AutoUpdate.Text)
                Assert.Equal("No User Profile", Main.LblStatus_Diagnostics.Text)
                Assert.StartsWith("Physical Memory: ", Main.LblMemInfo.Text)
                Assert.NotEmpty(Main.LblTip.Text)
                CloseMain(Main)
            End Sub)
    End Sub

    ''' <summary>
    ''' Snapshots start enabled and Auto Update disabled, so one click on each flips the setting and
    ''' its label.
    ''' </summary>
    <Fact>
    Sub StatusItems_SwitchAndSaveTheirSettings()
        Run(Sub()
                Dim Main As FrmMain = ShowMain()
                Main.BtnSnapshots.PerformClick()
                Assert.False(Settings.AutoSnapshots)
                Assert.Equal("Disabled", Main.LblStatus_Snapshots.Text)
                ' Cleared first, so that Enabled below must come from the click and not from text
                ' already there.
                Main.LblStatus_AutoUpdate.Text = ""
                Main.BtnAutoUpdate.PerformClick()
                Assert.True(Settings.AutoUpdate)
                Assert.Equal("Enabled", Main.LblStatus_AutoUpdate.Text)
                ' Saved, so a new start reads them back.
                Settings.Reload()
                Assert.False(Settings.AutoSnapshots)
                Assert.True(Settings.AutoUpdate)
                CloseMain(Main)
            End Sub)
    End Sub

    ''' <summary>
    ''' The main window's button switches both ways on its own; the Gaming Mode window stays hidden
    ''' throughout.
    ''' </summary>
    <Fact>
    Sub GameModeButton_SwitchesWithoutTheGamingModeWindow()
        Run(Sub()
                AddService("Spooler", 2)
                Dim Main As FrmMain = ShowMain()
                Using Driver As New DialogDriver
                    Main.BtnGameMode.PerformClick()
                    Assert.Equal("Enabled", Main.LblStatus_GameMode.Text)
                    Assert.Equal(ServiceControllerStatus.Stopped, Status("Spooler"))
                    Assert.False(Forms.FrmGameMode.Visible)
                    Main.BtnGameMode.PerformClick()
                    Assert.Equal({"Switching to Gaming Mode completed.", "Switching to Normal Mode completed."}, Driver.Progress)
                End Using
                Assert.Equal("Disabled", Main.LblStatus_GameMode.Text)
                Assert.Equal(ServiceControllerStatus.Running, Status("Spooler"))
                CloseMain(Main)
            End Sub)
    End Sub

    ''' <summary>
    ''' Eight distinct tips, then a ninth click back at the first, show a ring of eight; Previous
    ''' from the first wraps round to the eighth.
    ''' </summary>
    <Fact>
    Sub Tips_StepBothWaysWithWrapAround()
        Run(Sub()
                Dim Main As FrmMain = ShowMain()
                Dim Tips As New List(Of String)
                For i As Integer = 1 To 8
                    Main.BtnTipNext.PerformClick()
                    Tips.Add(Main.LblTip.Text)
                Next
                Assert.Equal(8, Tips.Distinct.Count)
                Main.BtnTipNext.PerformClick()
                Assert.Equal(Tips(0), Main.LblTip.Text)
                Main.BtnTipPrev.PerformClick()
                Assert.Equal(Tips(7), Main.LblTip.Text)
                CloseMain(Main)
            End Sub)
    End Sub

    ''' <summary>
    ''' Collapsing Tips hides its panel and two more pixels, so a 200-pixel box with a 150-pixel
    ''' panel shrinks to 48; collapsing Status pulls BoxSettings up, and clicking both again
    ''' restores height, position and setting.
    ''' </summary>
    <Fact>
    Sub Boxes_CollapseAndExpand()
        Run(Sub()
                Dim Main As FrmMain = ShowMain()
                Dim TipsHeight As Integer = Main.BoxTips.Height
                Dim TipsPanel As Integer = Main.BoxTips.Panel.Height
                Dim SettingsTop As Integer = Main.BoxSettings.Top
                Main.BtnColTips.PerformClick()
                Assert.Equal(TipsHeight - TipsPanel - 2, Main.BoxTips.Height)
                Assert.True(Settings.ColTips)
                Main.BtnColStatus.PerformClick()
                Assert.True(Main.BoxSettings.Top < SettingsTop)
                Main.BtnColTips.PerformClick()
                Main.BtnColStatus.PerformClick()
                Assert.Equal(TipsHeight, Main.BoxTips.Height)
                Assert.Equal(SettingsTop, Main.BoxSettings.Top)
                Assert.False(Settings.ColTips)
                CloseMain(Main)
                ' A box left collapsed starts collapsed.
                Settings.ColTips = True
                Main = ShowMain()
                Assert.True(Main.BoxTips.Height < TipsHeight)
                CloseMain(Main)
            End Sub)
    End Sub

    ''' <summary>
    ''' With Settings.Time at 14 days, start-up deletes the backup last written 15 days ago and
    ''' keeps the one from 13 days ago.
    ''' </summary>
    <Fact>
    Sub Start_DeletesBackupsOlderThanTheDaysKept()
        Run(Sub()
                Directory.CreateDirectory(Common.SnapshotsDir)
                File.WriteAllText(Common.SnapshotsDir & "Old.wss", "2.0!")
                File.SetLastWriteTime(Common.SnapshotsDir & "Old.wss", Now.AddDays(-15))
                File.WriteAllText(Common.SnapshotsDir & "Recent.wss", "2.0!")
                File.SetLastWriteTime(Common.SnapshotsDir & "Recent.wss", Now.AddDays(-13))
                Settings.Time = 14
                CloseMain(ShowMain())
                Assert.False(File.Exists(Common.SnapshotsDir & "Old.wss"))
                Assert.True(File.Exists(Common.SnapshotsDir & "Recent.wss"))
            End Sub)
    End Sub

    ''' <summary>
    ''' The update address points at a local file through a file URI, so the check reads 99.0 from
    ''' it and offers that version; the No answer declines.
    ''' </summary>
    <Fact>
    Sub UpdateCheck_OffersANewerVersionFromTheUpdateAddress()
        Run(Sub()
                Directory.CreateDirectory(Common.RootDir)
                Dim VersionFile As String = Path.Combine(Path.GetTempPath(), "wintweaks-version.txt")
                Settings.UpdateURL = New Uri(VersionFile).AbsoluteUri
                Settings.AutoUpdate = True
                File.WriteAllText(VersionFile, "99.0")
                Using Driver As New DialogDriver With {.Answer = DialogResult.No}
                    Dim Main As FrmMain = ShowMain()
                    ' The message can arrive after ShowMain returns, so the test waits for it.
                    WaitFor(Function() Driver.Messages.Count > 0)
                    Assert.StartsWith("WinTweaks 99.0 is available.", Driver.Messages(0))
                    ' An older version is no update, and a missing address fails silently.
                    File.WriteAllText(VersionFile, "0.9")
                    Assert.Null(Main.Get_NewerVersion())
                    CloseMain(Main)
                End Using
            End Sub)
    End Sub

    ''' <summary>
    ''' A .wsp profile named on the command line is applied as the main window is shown: Spooler's
    ''' code 3 sets Start 4 and stops it, Themes' code 1 sets Start 2 and starts it, the same codes
    ''' a backup writes.
    ''' </summary>
    <Fact>
    Sub ProfileOnTheCommandLine_IsAppliedWithABackup()
        Run(Sub()
                AddService("Spooler", 2)
                AddService("Themes", 3)
                Dim Profile As String = Path.Combine(Path.GetTempPath(), "wintweaks-test.wsp")
                ' Same layout as a backup: format, description and time lines, then each service's
                ' name and code, every line closed by !.
                File.WriteAllText(Profile, "2.0!" & vbCrLf & "Test!" & vbCrLf & Now.ToString & "!" & vbCrLf & "Spooler3!" & vbCrLf & "Themes1!" & vbCrLf)
                SetCommandLine(Profile)
                Using Driver As New DialogDriver
                    Forms.FrmMain.Show()
                    Assert.Equal({"Applying Services Profile completed."}, Driver.Progress)
                End Using
                Assert.Equal(4, Startup("Spooler"))
                Assert.Equal(ServiceControllerStatus.Stopped, Status("Spooler"))
                Assert.Equal(2, Startup("Themes"))
                Assert.Equal(ServiceControllerStatus.Running, Status("Themes"))
                ' Applying it also leaves exactly one backup in the snapshots folder.
                Assert.Single(Directory.GetFiles(Common.SnapshotsDir, "*.wss"))
                ' The main window does not stay open after a command-line profile has been
                ' applied.
                Assert.False(Forms.FrmMain.Visible)
            End Sub)
    End Sub

End Class
