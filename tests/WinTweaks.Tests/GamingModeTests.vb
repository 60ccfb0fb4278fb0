Imports System.ServiceProcess

''' <summary>Gaming Mode: the gaming profile, switching to Gaming Mode and back, and the game_mode file.</summary>
Public Class GamingModeTests

    ' The profile's checkboxes and the settings they are kept in.
    Private Shared ReadOnly Boxes As New Dictionary(Of String, String) From {
        {"ChkPrinter", "GMPrinter"}, {"ChkScanner", "GMScanner"}, {"ChkTabletPC", "GMTabletPC"}, {"ChkThemes", "GMThemes"},
        {"ChkAero", "GMAero"}, {"ChkNetwork", "GMNetwork"}, {"ChkWinSearch", "GMWinSearch"}, {"ChkMediaCntr", "GMMediaCntr"},
        {"ChkWinUpdate", "GMWinUpdate"}, {"ChkDefrag", "GMDefrag"}, {"ChkDiagnostics", "GMDiagnostics"}, {"ChkOther", "GMOther"},
        {"ChkMemDefrag", "GMMemDefrag"}, {"ChkWinTasks", "GMTasks"}}

    ''' <summary>
    ''' Opens the Gaming Mode window through the link on the main window and returns its default
    ''' instance from Forms.
    ''' </summary>
    Private Shared Function ShowGameMode(Main As FrmMain) As FrmGameMode
        Main.LnkGameMode.PerformClick()
        Return Forms.FrmGameMode
    End Function

    ''' <summary>
    ''' Find with True searches nested containers too; a name that is not found makes the (0) index
    ''' throw.
    ''' </summary>
    Private Shared Function Box(GameMode As FrmGameMode, Name As String) As CheckBox
        Return CType(GameMode.Controls.Find(Name, True)(0), CheckBox)
    End Function

    ''' <summary>
    ''' Registry.GetValue gives Nothing both when the value is absent and when the GameMode key is
    ''' missing, so Assert.Null covers either case.
    ''' </summary>
    Private Shared Function GameModeValue() As Object
        Return Registry.GetValue("HKEY_CURRENT_USER\Software\MeltaBex\WinTweaks\GameMode", "GameMode", Nothing)
    End Function

    ''' <summary>
    ''' With only the printer box checked, Spooler is stopped while WSearch keeps running; switching
    ''' back starts Spooler again, deletes the game_mode file and removes the GameMode flag.
    ''' </summary>
    <Fact>
    Sub Switch_StopsTheChosenServicesAndStartsThemAgain()
        Run(Sub()
                AddService("Spooler", 2)
                AddService("WSearch", 2)
                Dim Main As FrmMain = ShowMain()
                Dim GameMode As FrmGameMode = ShowGameMode(Main)
                GameMode.BtnUncheckAll.PerformClick()
                GameMode.ChkPrinter.Checked = True
                Using Driver As New DialogDriver
                    GameMode.BtnSwitch.PerformClick()
                    Assert.Equal(ServiceControllerStatus.Stopped, Status("Spooler"))
                    Assert.Equal(ServiceControllerStatus.Running, Status("WSearch"))
                    ' The game_mode file records Spooler with 1, meaning this switch stopped it.
                    Assert.Contains("Spooler1!", File.ReadAllLines(Common.GMFile))
                    Assert.Equal(1, CInt(GameModeValue()))
                    Assert.Equal("Switch to Normal Mode", GameMode.BtnSwitch.Text)
                    GameMode.BtnClose.PerformClick()
                    ' Closing the window brings the main window's status item up to date.
                    Assert.Equal("Enabled", Main.LblStatus_GameMode.Text)
                    ' Opened again, the window offers the way back.
                    GameMode = ShowGameMode(Main)
                    Assert.Equal("Switch to Normal Mode", GameMode.BtnSwitch.Text)
                    GameMode.BtnSwitch.PerformClick()
                    Assert.Equal({"Switching to Gaming Mode completed.", "Switching to Normal Mode completed."}, Driver.Progress)
                End Using
                Assert.Equal(ServiceControllerStatus.Running, Status("Spooler"))
                Assert.False(File.Exists(Common.GMFile))
                Assert.Null(GameModeValue())
                Assert.Equal("Switch to Gaming Mode", GameMode.BtnSwitch.Text)
                GameMode.BtnClose.PerformClick()
                Assert.Equal("Disabled", Main.LblStatus_GameMode.Text)
                CloseMain(Main)
            End Sub)
    End Sub

    ''' <summary>
    ''' With every box unchecked the switch is refused with a message before any progress is shown,
    ''' and no service, file or flag changes.
    ''' </summary>
    <Fact>
    Sub Switch_IsRefusedWithNoCategoryChosen()
        Run(Sub()
                AddService("Spooler", 2)
                Dim Main As FrmMain = ShowMain()
                Dim GameMode As FrmGameMode = ShowGameMode(Main)
                GameMode.BtnUncheckAll.PerformClick()
                Using Driver As New DialogDriver
                    GameMode.BtnSwitch.PerformClick()
                    Assert.Equal({"You need to setup your Gaming Profile."}, Driver.Messages)
                    Assert.Empty(Driver.Progress)
                End Using
                Assert.Equal(ServiceControllerStatus.Running, Status("Spooler"))
                Assert.False(File.Exists(Common.GMFile))
                Assert.Null(GameModeValue())
                CloseMain(Main)
            End Sub)
    End Sub

    ''' <summary>
    ''' Check All must set all fourteen settings; then, for each box alone, exactly its own setting
    ''' is on and the reopened window shows only that box checked, which catches two boxes sharing
    ''' one setting or a box kept in the wrong one.
    ''' </summary>
    <Fact>
    Sub Profile_EachCheckboxIsKeptInItsOwnSetting()
        Run(Sub()
                Dim Main As FrmMain = ShowMain()
                Dim GameMode As FrmGameMode = ShowGameMode(Main)
                GameMode.BtnCheckAll.PerformClick()
                Assert.All(Boxes.Values, Sub(Name) Assert.True(CBool(Settings(Name))))
                For Each Pair As KeyValuePair(Of String, String) In Boxes
                    GameMode.BtnUncheckAll.PerformClick()
                    Box(GameMode, Pair.Key).Checked = True
                    Assert.Equal({Pair.Value}, Boxes.Values.Where(Function(Name) CBool(Settings(Name))))
                    ' Opened again, the window shows that box alone checked.
                    GameMode.BtnClose.PerformClick()
                    GameMode = ShowGameMode(Main)
                    ' A fresh local for the lambda below, since GameMode is reassigned on each
                    ' pass.
                    Dim Shown As FrmGameMode = GameMode
                    Assert.Equal({Pair.Key}, Boxes.Keys.Where(Function(Name) Box(Shown, Name).Checked))
                Next
                CloseMain(Main)
            End Sub)
    End Sub

    ''' <summary>
    ''' The GameMode flag is set to 1 with no game_mode file on disk.
    ''' </summary>
    <Fact>
    Sub Open_ClearsAGameModeFlagWhoseFileIsGone()
        Run(Sub()
                Using Key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\MeltaBex\WinTweaks\GameMode")
                    Key.SetValue("GameMode", 1, RegistryValueKind.DWord)
                End Using
                Dim Main As FrmMain = ShowMain()
                ' At start-up the main window goes by the flag alone.
                Assert.Equal("Enabled", Main.LblStatus_GameMode.Text)
                Dim GameMode As FrmGameMode = ShowGameMode(Main)
                ' Opening the Gaming Mode window notices the missing file, deletes the flag and
                ' puts the status back to Disabled.
                Assert.Null(GameModeValue())
                Assert.Equal("Disabled", Main.LblStatus_GameMode.Text)
                Assert.Equal("Switch to Gaming Mode", GameMode.BtnSwitch.Text)
                CloseMain(Main)
            End Sub)
    End Sub

    ''' <summary>
    ''' The 1 or 0 after each name decides what switching back does: only services marked 1 are
    ''' started again.
    ''' </summary>
    <Fact>
    Sub GameModeFile_OnlyTheServicesItStoppedAreStartedAgain()
        Run(Sub()
                AddService("Spooler", 2)
                AddService("stisvc", 3)
                AddService("TabletInputService", 3)
                ' Unlike stisvc, which is added the same way and recorded 0, TabletInputService is
                ' put in StartPending, which counts as starting and so earns a 1.
                SetStatus("TabletInputService", ServiceControllerStatus.StartPending)
                AddService("LanmanServer", 2)
                AddService("WSearch", 2)
                ' Stopping TermService stops UmRdpService, which depends on it, before UmRdpService's turn.
                AddService("TermService", 2)
                AddService("UmRdpService", 2, "TermService")
                ' Network and other categories are on and Windows Search is off, so WSearch is
                ' recorded 0 as not chosen.
                Settings.GMNetwork = True
                Settings.GMOther = True
                Settings.GMWinSearch = False
                Set_GamingOn()
                Dim Lines As String() = File.ReadAllLines(Common.GMFile)
                ' 1 for a running or starting service it stopped; 0 for one already stopped, one not chosen and one
                ' not installed; a service listed twice is stopped once.
                Assert.Equal({"Spooler1!", "stisvc0!", "TabletInputService1!", "fdPHost0!", "LanmanServer1!", "WSearch0!", "LanmanServer0!"},
                             Lines.Where(Function(Line) {"Spooler", "stisvc", "TabletInputService", "WSearch", "fdPHost", "LanmanServer"}.Contains(Line.TrimEnd("0"c, "1"c, "!"c))))
                Assert.Equal(ServiceControllerStatus.Stopped, Status("TabletInputService"))
                Assert.Equal(ServiceControllerStatus.Stopped, Status("LanmanServer"))
                Assert.Equal(ServiceControllerStatus.Running, Status("WSearch"))
                Set_GamingOff()
                Assert.Equal(ServiceControllerStatus.Running, Status("Spooler"))
                Assert.Equal(ServiceControllerStatus.Running, Status("TabletInputService"))
                Assert.Equal(ServiceControllerStatus.Running, Status("LanmanServer"))
                Assert.Equal(ServiceControllerStatus.Running, Status("UmRdpService"))
                ' stisvc was recorded 0, so it stays stopped while the others come back.
                Assert.Equal(ServiceControllerStatus.Stopped, Status("stisvc"))
                Assert.False(File.Exists(Common.GMFile))
            End Sub)
    End Sub

End Class
