Imports System.Reflection
Imports System.ServiceProcess

''' <summary>The command-line switches, at start and passed on by a second launch.</summary>
Public Class SwitchesTests

    ' Starts the program's home window with Switch on its command line.
    Private Shared Function Start(Switch As String) As FrmMain
        ' The command line is set before the window is first shown, so code that reads
        ' My.Application.CommandLineArgs while it shows sees Switch. Run resets it to no switches
        ' at the start of each test.
        SetCommandLine(Switch)
        ' After CloseMain the previous window is closed and disposed, so each later Start gets a
        ' new default instance from Forms.
        Dim Main As FrmMain = Forms.FrmMain
        ' Unlike ShowMain, this does not wait for start-up work, so the caller checks the windows
        ' the switch opened as soon as Show returns.
        Main.Show()
        Return Main
    End Function

    ' Hands Switch to the running program, as a second launch does.
    Private Shared Sub NextInstance(Switch As String)
        ' Calls the program's private StartupNextInstance handler on the running MyApplication
        ' through reflection. The sender is Nothing, the only argument is Switch, and False is the
        ' event args' bring-to-foreground flag.
        GetType(WinTweaks.My.MyApplication).GetMethod("MyApplication_StartupNextInstance", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .Invoke(WinTweaks.My.MyProject.Application, {Nothing, New ApplicationServices.StartupNextInstanceEventArgs(New ObjectModel.ReadOnlyCollection(Of String)({Switch}), False)})
    End Sub

    <Fact>
    Sub StartSwitches_OpenTheirWindows()
        Run(Sub()
                ' A complete all-Yes profile, so /autotuneup opens its window straight away;
                ' TuneUpTests shows that an incomplete profile opens the User Profile first.
                SetProfile(1)
                Dim Main As FrmMain = Start("/autotuneup")
                Assert.True(Forms.FrmAuto.Visible)
                Assert.False(Main.PnlHome.Visible)
                CloseMain(Main)
                ' Upper case here and lower case elsewhere, so switch matching must ignore case.
                Main = Start("/MANUALTUNEUP")
                Assert.True(Forms.FrmManual.Visible)
                CloseMain(Main)
                Main = Start("/gamemode")
                Assert.True(Forms.FrmGameMode.Visible)
                CloseMain(Main)
                Dim Opened As New List(Of String)
                ' The User Profile opens as a modal dialog during Show. The driver records its
                ' name and closes it, so Start can return.
                Using Driver As New DialogDriver With {.OnDialog = Sub(Dlg)
                                                                       Opened.Add(Dlg.Name)
                                                                       Dlg.Close()
                                                                   End Sub}
                    Main = Start("/userprofile")
                End Using
                Assert.Equal({"FrmUsrProfile"}, Opened)
                ' Once the profile is closed, the home window stays hidden.
                Assert.False(Main.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub DoSwitches_RunTheirJobsAndLeaveNoWindow()
        Run(Sub()
                SetProfile(1)
                AddService("Dhcp", 4)
                AddService("Spooler", 2)
                Using Driver As New DialogDriver
                    Dim Main As FrmMain = Start("/doautotuneup")
                    Assert.False(Main.Visible)
                    ' The TuneUp changed Dhcp's Start from 4 to 2 (Automatic).
                    Assert.Equal(2, Startup("Dhcp"))
                    Main = Start("/dogamemode")
                    Assert.False(Main.Visible)
                    ' Progress holds the label of each finished progress window in order, so each
                    ' job ran once to completion.
                    Assert.Equal({"Automatic Services TuneUp completed.", "Switching to Gaming Mode completed."}, Driver.Progress)
                End Using
                ' Gaming Mode stays on, and it has stopped Spooler, after the driver is gone.
                Assert.True(Common.IsGameMode())
                Assert.Equal(ServiceControllerStatus.Stopped, Status("Spooler"))
            End Sub)
    End Sub

    <Fact>
    Sub SecondLaunch_PassesItsSwitchToTheRunningWindow()
        Run(Sub()
                SetProfile(1)
                AddService("Spooler", 2)
                ' ShowMain waits until start-up work has run, so the switches reach a window that
                ' is already running.
                Dim Main As FrmMain = ShowMain()
                Dim Opened As New List(Of String)
                Using Driver As New DialogDriver With {.OnDialog = Sub(Dlg)
                                                                       Opened.Add(Dlg.Name)
                                                                       Dlg.Close()
                                                                   End Sub}
                    ' Each known switch opens one modal dialog, which the driver closes; /unknown
                    ' must open nothing, so only four names are expected.
                    For Each Switch As String In {"/diagnostics", "/profiles", "/manager", "/userprofile", "/unknown"}
                        NextInstance(Switch)
                    Next
                End Using
                Assert.Equal({"FrmDiagnostics", "FrmProfiles", "FrmSrvcMngr", "FrmUsrProfile"}, Opened)
                ' Minimized first, to show that a switch from a second launch restores the window
                ' to Normal.
                Main.WindowState = FormWindowState.Minimized
                NextInstance("/manualtuneup")
                Assert.Equal(FormWindowState.Normal, Main.WindowState)
                Assert.True(Forms.FrmManual.Visible)
                NextInstance("/gamemode")
                Assert.True(Forms.FrmGameMode.Visible)
                NextInstance("/autotuneup")
                Assert.True(Forms.FrmAuto.Visible)
                ' CloseMain waits for the background workers to stop, so none of them runs on into
                ' the next test.
                CloseMain(Main)
            End Sub)
    End Sub

End Class
