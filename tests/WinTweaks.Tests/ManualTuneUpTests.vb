Imports System.ComponentModel
Imports System.ServiceProcess
Imports ComponentFactory.Krypton.Toolkit

''' <summary>Manual TuneUp: the startup choices, info pane, Defaults, Lock, Optimize with its backup and report,
''' Create Profile and the search menu.</summary>
Public Class ManualTuneUpTests

    ' Shows the home window and opens Manual TuneUp from its link as the user does, and waits until the
    ' window has loaded every service's startup.
    Private Shared Function OpenManual() As FrmManual
        ' The link is clicked on the home window held by Forms, so the home window has to be shown
        ' before it.
        ShowMain()
        Forms.FrmMain.LnkManualTuneUp.PerformClick()
        Dim Manual As FrmManual = Forms.FrmManual
        ' A combo box reports SelectedIndex -1 until an item is chosen, so this poll waits until
        ' the window has chosen the wireless service's startup, which the helper treats as the end
        ' of loading.
        WaitFor(Function() Manual.CboWirelessNet.SelectedIndex >= 0)
        Return Manual
    End Function

    ''' <summary>
    ''' Returns the five info-pane fields in a fixed order (name, display name, status, description,
    ''' path), so a test can compare the whole pane with one array.
    ''' </summary>
    Private Shared Function Info(Manual As FrmManual) As String()
        Return {Manual.TxtSrvcName.Text, Manual.TxtSrvcDisplay.Text, Manual.TxtSrvcStatus.Text, Manual.TxtSrvcDescription.Text, Manual.TxtSrvcPath.Text}
    End Function

    ''' <summary>
    ''' Reads the service's ImagePath from the services key the tests build, with "" as the default,
    ''' so the pane's path field can be checked against the registry.
    ''' </summary>
    Private Shared Function ImagePath(Name As String) As String
        Return CStr(Registry.GetValue("HKEY_LOCAL_MACHINE\" & ServicesKey & "\" & Name, "ImagePath", ""))
    End Function

    <Fact>
    Sub Open_LoadsEachServiceStartup()
        Run(Sub()
                ' Each choice's index is its startup code minus 2: Themes at 2 shows 0, UxSms at 3
                ' shows 1 and ehstart at 4 shows 2.
                AddService("Themes", 2)
                AddService("UxSms", 3)
                AddService("ehstart", 4)
                Dim Manual As FrmManual = OpenManual()
                Assert.Equal({0, 1, 2}, {Manual.CboThemes.SelectedIndex, Manual.CboWinAero.SelectedIndex, Manual.CboMediaCntr.SelectedIndex})
                ' A service that exists leaves its choice enabled, unlike the missing one checked
                ' below.
                Assert.True(Manual.CboThemes.Enabled)
                ' WMPNetworkSvc is no service here.
                Assert.Equal("Service is not found", Manual.CboMediaShare.Text)
                Assert.False(Manual.CboMediaShare.Enabled)
                CloseMain(Forms.FrmMain)
            End Sub)
    End Sub

    <Fact>
    Sub InfoPane_ShowsTheSelectedServiceOrHides()
        Run(Sub()
                AddService("Themes", 2)
                AddService("wscsvc", 3)
                Dim Manual As FrmManual = OpenManual()
                ' With no tab changed, the pane describes the first tab's first service. The
                ' expected path is read from the registry, so it follows however AddService builds
                ' it.
                Assert.Equal({"Themes", "Themes Service", "Running", "Runs Themes.", ImagePath("Themes")}, Info(Manual))
                ' Another tab shows its first service, and a missing service has no information.
                Manual.TabMain.SelectedIndex = 1
                Assert.Equal({"wscsvc", "wscsvc Service", "Stopped", "Runs wscsvc.", ImagePath("wscsvc")}, Info(Manual))
                ' LstSecurity's second row names a service that was never added, so all five
                ' fields show the same placeholder text.
                Manual.LstSecurity.Items(1).Selected = True
                Assert.All(Info(Manual), Sub(Text) Assert.Equal("No information available", Text))
                ' With the pane shown, the tabs end above it; the second run reverses this layout.
                Assert.True(Manual.TabMain.Bottom < Manual.BoxInfo.Top)
                CloseMain(Forms.FrmMain)
            End Sub)
        ' Without ShowSrvcInfo the tabs take the pane's place.
        Run(Sub()
                AddService("Themes", 2)
                ' The setting is changed before the window opens, because it is read while the
                ' window loads.
                Settings.ShowSrvcInfo = False
                Dim Manual As FrmManual = OpenManual()
                Assert.False(Manual.BoxInfo.Visible)
                Assert.True(Manual.TabMain.Bottom > Manual.BoxInfo.Top)
                ' With the pane hidden, nothing is written into its fields, so the name stays
                ' empty.
                Assert.Equal("", Manual.TxtSrvcName.Text)
                CloseMain(Forms.FrmMain)
            End Sub)
    End Sub

    <Fact>
    Sub Defaults_SetTheChoicesOnly_CriticalOnesWhenUnlocked()
        Run(Sub()
                ' All three services start at 4 (Disabled, index 2), so Defaults has something to
                ' move.
                AddService("Themes", 4)
                AddService("WMPNetworkSvc", 4)
                AddService("wscsvc", 4)
                Dim Manual As FrmManual = OpenManual()
                ' Defaults sets Themes to index 0 and WMPNetworkSvc to 1. The critical wscsvc
                ' keeps the index 2 it loaded with, because critical services open locked.
                Manual.BtnDefaults.PerformClick()
                Assert.Equal({0, 1, 2}, {Manual.CboThemes.SelectedIndex, Manual.CboMediaShare.SelectedIndex, Manual.CboSecCntr.SelectedIndex})
                ' Defaults only moves the choices; the registry keeps startup 4.
                Assert.Equal(4, Startup("Themes"))
                ' Unlocking lets Defaults reach the critical services too, which moves wscsvc's
                ' choice to 0.
                Manual.BtnLock.PerformClick()
                Manual.BtnDefaults.PerformClick()
                Assert.Equal(0, Manual.CboSecCntr.SelectedIndex)
                CloseMain(Forms.FrmMain)
            End Sub)
    End Sub

    <Fact>
    Sub Lock_UnlocksAndLocksTheCriticalServices()
        Run(Sub()
                AddService("wscsvc", 2)
                AddService("SDRSVC", 3)
                Dim Manual As FrmManual = OpenManual()
                ' wscsvc is a critical service and opens locked, while CboWinBackup is not among
                ' the critical ones and stays enabled.
                Assert.False(Manual.CboSecCntr.Enabled)
                Assert.True(Manual.CboWinBackup.Enabled)
                Manual.BtnLock.PerformClick()
                Assert.True(Manual.CboSecCntr.Enabled)
                ' The tooltip offers the opposite of the current state, so once unlocked it reads
                ' as Lock.
                Assert.Equal("Lock the modification of critical services", Manual.BtnLock.ToolTipBody)
                ' A critical service that is missing stays locked.
                Assert.False(Manual.CboWinUpdate.Enabled)
                Manual.BtnLock.PerformClick()
                Assert.False(Manual.CboSecCntr.Enabled)
                Assert.Equal("Unlock the modification of critical services", Manual.BtnLock.ToolTipBody)
                CloseMain(Forms.FrmMain)
            End Sub)
    End Sub

    <Fact>
    Sub Optimize_AppliesEachChoiceAfterABackup()
        Run(Sub()
                AddService("Themes", 3)
                AddService("UxSms", 2)
                AddService("Spooler", 4)
                ' A service whose startup can not be changed is passed over; those after it are still set.
                AddService("ehstart", 4)
                ' This value on ehstart's key is what makes its startup unchangeable here. ehstart
                ' is given index 1 below, which would set 3, yet it must stay at 4 while Spooler,
                ' set after it, still changes.
                Registry.SetValue("HKEY_LOCAL_MACHINE\" & ServicesKey & "\ehstart", "StandInLocked", 1)
                ' The start states are the opposite of where Optimize will take them. The asserts
                ' below then prove it starts Themes and stops UxSms as it applies Automatic and
                ' Disabled.
                SetStatus("Themes", ServiceControllerStatus.Stopped)
                SetStatus("UxSms", ServiceControllerStatus.Running)
                Dim Manual As FrmManual = OpenManual()
                ' Each index becomes startup index + 2: Themes 0→2, UxSms 2→4, ehstart 1→3
                ' (refused, stays 4) and Spooler 1→3. This gives the {2, 4, 3, 4} checked below.
                Manual.CboThemes.SelectedIndex = 0
                Manual.CboWinAero.SelectedIndex = 2
                Manual.CboMediaCntr.SelectedIndex = 1
                Manual.CboPrinter.SelectedIndex = 1
                Dim NoteShown As Boolean
                ' The note is detected through the Shown event of the form instance held by Forms.
                AddHandler Forms.FrmSnapshotNote.Shown, Sub() NoteShown = True
                Using Driver As New DialogDriver
                    Manual.BtnOptimize.PerformClick()
                    ' A single completion message means the run finished rather than being
                    ' refused.
                    Assert.Equal({"Manual Services TuneUp completed."}, Driver.Progress)
                End Using
                Assert.Equal({2, 4, 3, 4}, {Startup("Themes"), Startup("UxSms"), Startup("Spooler"), Startup("ehstart")})
                Assert.Equal(ServiceControllerStatus.Running, Status("Themes"))
                Assert.Equal(ServiceControllerStatus.Stopped, Status("UxSms"))
                ' The backup keeps the services as they were.
                Dim Backup As String() = File.ReadAllLines(Assert.Single(Directory.GetFiles(Common.SnapshotsDir, "*.wss")))
                Assert.Equal("Automatic Services Backup!", Backup(1))
                ' Entries after the third line are sorted by name, and each holds the startup from
                ' before the run minus 1: ehstart 4→3, Spooler 4→3, Themes 3→2, UxSms 2→1.
                Assert.Equal({"ehstart3!", "Spooler3!", "Themes2!", "UxSms1!"}, Backup.Skip(3))
                ' The note appears after the backup when HideSnapshotDlg is not set.
                Assert.True(NoteShown)
                CloseMain(Forms.FrmMain)
            End Sub)
    End Sub

    <Fact>
    Sub Optimize_BackupAndNoteFollowTheirSettings()
        Run(Sub()
                AddService("Themes", 3)
                Dim Manual As FrmManual = OpenManual()
                Dim NoteShown As Boolean
                AddHandler Forms.FrmSnapshotNote.Shown, Sub() NoteShown = True
                Using Driver As New DialogDriver
                    ' The note can be turned off; the backup is still made.
                    Registry.SetValue("HKEY_CURRENT_USER\Software\MeltaBex\WinTweaks", "HideSnapshotDlg", 1)
                    Manual.BtnOptimize.PerformClick()
                    ' HideSnapshotDlg set to 1 suppresses the note, but the backup file is still
                    ' written.
                    Assert.Single(Directory.GetFiles(Common.SnapshotsDir, "*.wss"))
                    ' Without automatic backups there is neither.
                    Directory.Delete(Common.SnapshotsDir, True)
                    Registry.SetValue("HKEY_CURRENT_USER\Software\MeltaBex\WinTweaks", "HideSnapshotDlg", 0)
                    Settings.AutoSnapshots = False
                    Manual.BtnOptimize.PerformClick()
                    Assert.False(Directory.Exists(Common.SnapshotsDir))
                    ' Both clicks reached their completion message, so the second Optimize still
                    ' ran without a backup.
                    Assert.Equal(2, Driver.Progress.Count)
                End Using
                ' Neither run showed the note: the first hid it, and the second made no backup for
                ' it to announce.
                Assert.False(NoteShown)
                CloseMain(Forms.FrmMain)
            End Sub)
    End Sub

    <Fact>
    Sub Optimize_IsRefusedInGamingMode()
        Run(Sub()
                AddService("Themes", 3)
                Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\MeltaBex\WinTweaks\GameMode", "GameMode", 1)
                Dim Manual As FrmManual = OpenManual()
                Manual.CboThemes.SelectedIndex = 0
                Using Driver As New DialogDriver
                    Manual.BtnOptimize.PerformClick()
                    ' The refusal comes as a message box, and no progress window opens.
                    Assert.Equal({"Manual TuneUp can not be performed during Gaming Mode."}, Driver.Messages)
                    Assert.Empty(Driver.Progress)
                End Using
                ' Themes keeps 3 despite its choice at index 0, and no backup folder exists, so
                ' the check runs before both the backup and the apply.
                Assert.Equal(3, Startup("Themes"))
                Assert.False(Directory.Exists(Common.SnapshotsDir))
                CloseMain(Forms.FrmMain)
            End Sub)
    End Sub

    <Fact>
    Sub Optimize_ReportLinkSavesTheChanges_WhenExportDetails()
        Run(Sub()
                AddService("Themes", 3)
                AddService("UxSms", 2)
                AddService("Spooler", 3)
                ' Backups are off so that only the report and the services matter here.
                Settings.AutoSnapshots = False
                Dim Manual As FrmManual = OpenManual()
                Manual.CboThemes.SelectedIndex = 0
                Manual.CboWinAero.SelectedIndex = 2
                Dim Link As KryptonLinkLabel = Forms.FrmProgress.LnkSrvcReport
                Dim LinkShown As Boolean
                ' The flag latches through OrElse, so it records whether the link was ever made
                ' visible even if it is hidden again later.
                AddHandler Link.VisibleChanged, Sub() LinkShown = LinkShown OrElse Link.Visible
                Using Driver As New DialogDriver
                    Settings.ExportDetails = False
                    Manual.BtnOptimize.PerformClick()
                    ' With ExportDetails off, the progress window never shows the report link.
                    Assert.False(LinkShown)
                    Settings.ExportDetails = True
                    Manual.BtnOptimize.PerformClick()
                    Assert.True(LinkShown)
                End Using
                ' The driver has pressed OK on the progress window; its link still saves the report when clicked.
                UserClick(Link)
                Dim Report As String = File.ReadAllText(Assert.Single(Directory.GetFiles(Common.ReportsDir, "Tuneup_Report_*.html")))
                ' Each row gives name, display name, status and startup. Themes at index 0 is
                ' Automatic and started, UxSms at index 2 is Disabled and stopped, and Spooler's
                ' untouched index 1 stays Manual.
                Assert.Contains("<tr><td>Themes</td><td>Themes Service</td><td>Started</td><td>Automatic</td>", Report)
                Assert.Contains("<tr><td>UxSms</td><td>UxSms Service</td><td>Stopped</td><td>Disabled</td>", Report)
                Assert.Contains("<tr><td>Spooler</td><td>Spooler Service</td><td>Stopped</td><td>Manual</td>", Report)
                ' A missing service has no row.
                Assert.Equal(3, Report.Split({"<tr><td>"}, StringSplitOptions.None).Length - 1)
                Assert.EndsWith("</html>", Report.Trim)
                CloseMain(Forms.FrmMain)
            End Sub)
    End Sub

    <Fact>
    Sub CreateProfile_WritesEveryChoiceInListOrder()
        Run(Sub()
                AddService("Themes", 2)
                AddService("UxSms", 3)
                AddService("ehstart", 4)
                Dim Manual As FrmManual = OpenManual()
                ' UxSms moves from its loaded index 1 to 2, so the profile can show a choice that
                ' differs from the registry.
                Manual.CboWinAero.SelectedIndex = 2
                Using Driver As New DialogDriver
                    WithDialog(Of FrmCProfile)(Driver, AddressOf Manual.BtnCProfile.PerformClick,
                        Sub(Create)
                            ' A refused name keeps the dialog open.
                            Create.TxtProfileDescription.Text = "For games"
                            Create.BtnOK.PerformClick()
                            ' The refused click shows the message checked below and leaves the
                            ' dialog open for a second try.
                            Assert.True(Create.Visible)
                            Create.TxtProfileName.Text = "Gaming"
                            Create.BtnOK.PerformClick()
                        End Sub)
                    Assert.Equal({"Please, enter a valid name for the new Services Profile."}, Driver.Messages)
                End Using
                Dim Lines As String() = File.ReadAllLines(Common.ProfilesDir & "Gaming.wsp")
                ' The first three lines are version, description and creation date, each closed by
                ' "!".
                Assert.Equal({"2.0!", "For games!"}, Lines.Take(2))
                Assert.True(IsDate(Lines(2).TrimEnd("!"c)))
                ' These are the Tags of every row across the three lists, in list order; the file
                ' must list the same services in the same order.
                Dim Tags = {Manual.LstPerformance, Manual.LstSecurity, Manual.LstNetwork}.SelectMany(Function(Lst) Lst.Items.Cast(Of ListViewItem)).Select(Function(Item) CStr(Item.Tag))
                ' Each entry is a name, one digit and "!", so cutting the last two characters
                ' leaves the service name to compare with the tags.
                Assert.Equal(Tags, Lines.Skip(3).Select(Function(Line) Line.Substring(0, Line.Length - 2)))
                ' The choices, not the services, and 4 for a missing one.
                Assert.Equal({"Themes1!", "UxSms3!", "ehstart3!", "WMPNetworkSvc4!"}, Lines.Skip(3).Take(4))
                ' Creating a profile does not apply it: UxSms keeps startup 3 although its choice
                ' says Disabled.
                Assert.Equal(3, Startup("UxSms"))
                CloseMain(Forms.FrmMain)
            End Sub)
    End Sub

    <Fact>
    Sub CreateProfile_LinkOpensTheProfilesManagerInstead()
        Run(Sub()
                Dim Manual As FrmManual = OpenManual()
                Dim Opened As New List(Of String)
                Using Driver As New DialogDriver
                    WithDialog(Of FrmCProfile)(Driver, AddressOf Manual.BtnCProfile.PerformClick,
                        Sub(Create)
                            ' The text is typed but never confirmed, so leaving through the link
                            ' must not write it.
                            Create.TxtProfileName.Text = "Unsaved"
                            Create.TxtProfileDescription.Text = "Not written"
                            ' Set inside the dialog, so it catches only the dialog the link opens
                            ' next, records its name and closes it at once.
                            Driver.OnDialog = Sub(Dlg)
                                                  Opened.Add(Dlg.Name)
                                                  Dlg.Close()
                                              End Sub
                            UserClick(Create.LnkProfilesMngr)
                            ' The link closes Create Profile with Cancel instead of OK.
                            Assert.Equal(DialogResult.Cancel, Create.DialogResult)
                        End Sub)
                End Using
                Assert.Equal({"FrmProfiles"}, Opened)
                Assert.False(Forms.FrmCProfile.Visible)
                ' No profile file was written from the typed name and description.
                Assert.Empty(Directory.GetFiles(Common.ProfilesDir, "*.wsp"))
                CloseMain(Forms.FrmMain)
            End Sub)
    End Sub

    <Fact>
    Sub SearchMenu_FollowsTheSearchSettings()
        Run(Sub()
                ' QueryNet 0 hides the search button altogether.
                Settings.QueryNet = 0
                Dim Manual As FrmManual = OpenManual()
                Assert.False(Manual.BtnSearch.Visible)
                CloseMain(Forms.FrmMain)
            End Sub)
        Run(Sub()
                AddService("Themes", 2)
                ' QueryNet 3 picks the third engine, so the item is titled "Bing Search";
                ' UseBlackViper makes the second item available.
                Settings.QueryNet = 3
                Settings.UseBlackViper = True
                Dim Manual As FrmManual = OpenManual()
                Assert.True(Manual.BtnSearch.Visible)
                Assert.Equal("Bing Search", Manual.ItmSearchEngine.Text)
                Assert.True(Manual.ItmSearchEngine.Available AndAlso Manual.ItmBlackViper.Available)
                ' No browser here: Process.Start of the search address fails, and the engine's item lets that out.
                Assert.IsType(Of Win32Exception)(Record.Exception(Sub() Manual.ItmSearchEngine.PerformClick()))
                Assert.IsType(Of Win32Exception)(Record.Exception(Sub() Manual.ItmBlackViper.PerformClick()))
                CloseMain(Forms.FrmMain)
            End Sub)
    End Sub

End Class
