Imports System.Reflection

''' <summary>Create Backup, the progress dialog and its report, and the report of an unhandled exception.</summary>
Public Class BackupTests

    ''' <summary>
    ''' Four services are registered with Start values 2, 3, 4 and 1, the last outside the three
    ''' named kinds, so the backup has to show every mapping; the backup dialog is reached through
    ''' the Snapshots menu item and accepted with a name and a description.
    ''' </summary>
    <Fact>
    Sub CreateBackup_WritesEveryServiceStartupCode()
        Run(Sub()
                AddService("Alpha", 2)
                AddService("Beta", 3)
                AddService("Gamma", 4)
                AddService("Delta", 1)
                Dim Main As FrmMain = ShowMain()
                Using Driver As New DialogDriver
                    WithDialog(Of FrmCSnapshot)(Driver, AddressOf Main.ItmSnapshots.PerformClick,
                                                Sub(Dlg)
                                                    Dlg.TxtShotName.Text = "Before games"
                                                    Dlg.TxtShotDescription.Text = "All services as they were"
                                                    Dlg.BtnOK.PerformClick()
                                                    Assert.Equal(DialogResult.OK, Dlg.DialogResult)
                                                End Sub)
                End Using
                ' The backup is written to the snapshots folder under the typed name plus .wss.
                Dim Lines As String() = File.ReadAllLines(Common.SnapshotsDir & "Before games.wss")
                ' The header is format 2.0 and then the description, each closed by !; services
                ' follow in name order, so Delta comes before Gamma though it was added after it.
                Assert.Equal({"2.0!", "All services as they were!"}, Lines.Take(2))
                ' Only that the third line parses as a date is checked, since its value depends on
                ' the clock.
                Assert.True(Date.TryParse(Lines(2).TrimEnd("!"c), Nothing))
                ' 1 Automatic, 2 Manual, 3 Disabled, 4 any other start.
                Assert.Equal({"Alpha1!", "Beta2!", "Delta4!", "Gamma3!"}, Lines.Skip(3))
                CloseMain(Main)
            End Sub)
    End Sub

    ''' <summary>
    ''' Each entry breaks one rule in turn: a blank name, a name with *, the name of the existing
    ''' Old.wss, a blank description, and a description holding !, the mark that closes every line
    ''' of a backup file; each click must leave the dialog open with no result.
    ''' </summary>
    <Fact>
    Sub CreateBackup_RefusesABadNameOrDescription()
        Run(Sub()
                Directory.CreateDirectory(Common.SnapshotsDir)
                ' A prior backup named Old, so that the name Old collides; one header line is
                ' enough for the file to exist.
                File.WriteAllText(Common.SnapshotsDir & "Old.wss", "2.0!")
                Dim Main As FrmMain = ShowMain()
                Using Driver As New DialogDriver
                    WithDialog(Of FrmCSnapshot)(Driver, AddressOf Main.ItmSnapshots.PerformClick,
                                                Sub(Dlg)
                                                    For Each Entry As String() In {({" ", "Mine"}), ({"a*b", "Mine"}), ({"Old", "Mine"}), ({"New", " "}), ({"New", "Mine!"})}
                                                        Dlg.TxtShotName.Text = Entry(0)
                                                        Dlg.TxtShotDescription.Text = Entry(1)
                                                        Dlg.BtnOK.PerformClick()
                                                        Assert.Equal(DialogResult.None, Dlg.DialogResult)
                                                    Next
                                                End Sub)
                    ' One message per refused entry, in the same order as the entries.
                    Assert.Equal({"Please, enter a valid name for the new Services Backup.",
                                  "Invalid character(s) found in the Services Backup's name.",
                                  "A Services Backup with the same name is already exist.",
                                  "Please, enter a valid description for the new Services Backup.",
                                  "Invalid character(s) found in the Services Backup's description."}, Driver.Messages)
                End Using
                ' Nothing new was written: the folder still holds only the file made above.
                Assert.Equal({"Old.wss"}, Directory.GetFiles(Common.SnapshotsDir).Select(Function(Name) Path.GetFileName(Name)))
                CloseMain(Main)
            End Sub)
    End Sub

    ''' <summary>
    ''' The progress window tries to close itself as soon as it is shown; it must stay up until the
    ''' switch to Gaming Mode ends, and be hidden afterwards.
    ''' </summary>
    <Fact>
    Sub Progress_CannotBeClosedBeforeTheWorkEnds()
        Run(Sub()
                AddService("Spooler", 2)
                Settings.WaitInterval = 500
                Dim Main As FrmMain = ShowMain()
                Dim Progress As FrmProgress = Forms.FrmProgress
                ' Starts True so that the test fails if the Shown handler never runs.
                Dim ClosedEarly As Boolean = True
                AddHandler Progress.Shown, Sub()
                                               Progress.Close()
                                               ClosedEarly = Not Progress.Visible
                                           End Sub
                Using Driver As New DialogDriver
                    Main.BtnGameMode.PerformClick()
                    Assert.Equal({"Switching to Gaming Mode completed."}, Driver.Progress)
                End Using
                Assert.False(ClosedEarly)
                Assert.False(Progress.Visible)
                CloseMain(Main)
            End Sub)
    End Sub

    ''' <summary>
    ''' Runs the automatic tune-up with profile 1 and, once it ends, follows the report link the way
    ''' a user would; the written report must match Common.SrvcReport and list Spooler.
    ''' </summary>
    <Fact>
    Sub Progress_ReportLinkWritesTheReport()
        Run(Sub()
                SetProfile(1)
                AddService("Spooler", 3)
                Settings.AutoSnapshots = False
                Dim Main As FrmMain = ShowMain()
                Main.LnkAutoTuneUp.PerformClick()
                Dim Progress As FrmProgress = Forms.FrmProgress
                ' OK becoming enabled while the link is visible marks the end of the work, so the
                ' link is clicked only then.
                AddHandler Progress.BtnOK.EnabledChanged, Sub()
                                                              If Progress.BtnOK.Enabled AndAlso Progress.LnkSrvcReport.Visible Then UserClick(Progress.LnkSrvcReport)
                                                          End Sub
                Using Driver As New DialogDriver
                    Forms.FrmAuto.BtnOptimize.PerformClick()
                End Using
                Assert.False(Progress.Visible)
                ' Single also proves that exactly one tune-up report was written.
                Dim Report As String = File.ReadAllText(Directory.GetFiles(Common.ReportsDir, "Tuneup_Report_*.html").Single)
                Assert.Equal(Common.SrvcReport, Report)
                Assert.Contains("<td>Spooler</td>", Report)
                CloseMain(Main)
            End Sub)
    End Sub

    ''' <summary>
    ''' Raises an unhandled exception twice: answering No writes nothing, answering Yes writes an
    ''' error report holding the exception and a [Load Assemblies] section.
    ''' </summary>
    <Fact>
    Sub UnhandledException_WritesItsReportWhenTheUserAsksForIt()
        Run(Sub()
                ' As the application framework raises it.
                Dim Raise = Sub()
                                Dim Args As New ApplicationServices.UnhandledExceptionEventArgs(True, New InvalidOperationException("Test failure 42"))
                                ' OnUnhandledException is protected, so reflection calls it on the
                                ' running application object; ExitApplication must still be False
                                ' afterwards, so the program is not shut down.
                                GetType(ApplicationServices.WindowsFormsApplicationBase).GetMethod("OnUnhandledException", BindingFlags.NonPublic Or BindingFlags.Instance) _
                                    .Invoke(WinTweaks.My.MyProject.Application, New Object() {Args})
                                Assert.False(Args.ExitApplication)
                            End Sub
                Using Driver As New DialogDriver With {.Answer = DialogResult.No}
                    Raise()
                    Assert.False(Directory.Exists(Common.ReportsDir))
                    Driver.Answer = DialogResult.Yes
                    Raise()
                    ' Each raise shows one message; only the first one's text is checked.
                    Assert.Equal(2, Driver.Messages.Count)
                    Assert.StartsWith("An exception has occurred in WinTweaks.", Driver.Messages(0))
                End Using
                Dim Report As String = File.ReadAllText(Directory.GetFiles(Common.ReportsDir, "Error_*.txt").Single)
                Assert.Contains("System.InvalidOperationException: Test failure 42", Report)
                Assert.Contains("[Load Assemblies]", Report)
            End Sub)
    End Sub

End Class
