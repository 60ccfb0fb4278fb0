Imports System.ServiceProcess

''' <summary>Automatic TuneUp and Services Diagnostics against the User Profile.</summary>
Public Class TuneUpTests

    ' All Yes but the printer: Spooler is wanted Disabled, the others Automatic.
    Private Shared Sub SetUp()
        ' Start from all Yes, then answer No for the printer only.
        SetProfile(1)
        Settings.Printer = 2
        ' Spooler is Automatic but wanted Disabled, and Dhcp is Disabled but wanted Automatic: two
        ' mismatches. Dnscache already matches, and Themes appears in no diagnostics row.
        AddService("Spooler", 2)
        AddService("Dhcp", 4)
        AddService("Dnscache", 2)
        AddService("Themes", 4)
    End Sub

    <Fact>
    Sub AutoTuneUp_ChangesExactlyTheMismatchedServices()
        Run(Sub()
                SetUp()
                Dim Main As FrmMain = ShowMain()
                Using Driver As New DialogDriver
                    Main.LnkAutoTuneUp.PerformClick()
                    ' Only the two mismatched services are listed, Spooler before Dhcp.
                    Assert.Equal({"Spooler", "Dhcp"}, Forms.FrmAuto.LstServices.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text))
                    Forms.FrmAuto.BtnOptimize.PerformClick()
                    ' The driver clicks OK on the finished progress window and keeps its label
                    ' text.
                    Assert.Equal({"Automatic Services TuneUp completed."}, Driver.Progress)
                End Using
                ' Each mismatch now has its wanted Start and matching run state, while Dnscache
                ' and Themes keep 2 and 4.
                Assert.Equal(4, Startup("Spooler"))
                Assert.Equal(ServiceControllerStatus.Stopped, Status("Spooler"))
                Assert.Equal(2, Startup("Dhcp"))
                Assert.Equal(ServiceControllerStatus.Running, Status("Dhcp"))
                Assert.Equal(2, Startup("Dnscache"))
                Assert.Equal(4, Startup("Themes"))
                Assert.Empty(Forms.FrmAuto.LstServices.Items)
                ' Exactly one snapshot file is written to SnapshotsDir.
                Assert.Single(Directory.GetFiles(Common.SnapshotsDir, "*.wss"))
                ' The report row gives the service, its old value and its new value.
                Assert.Contains("<td>Dhcp</td><td>Disabled</td><td>Automatic</td>", Common.SrvcReport)
                CloseMain(Main)
            End Sub)
    End Sub

    <Fact>
    Sub AutoTuneUp_IsRefusedInGamingModeAndNeedsAUserProfile()
        Run(Sub()
                SetUp()
                ' A GameMode value of 1 under the user key turns Gaming Mode on.
                Registry.SetValue("HKEY_CURRENT_USER\Software\MeltaBex\WinTweaks\GameMode", "GameMode", 1)
                Dim Main As FrmMain = ShowMain()
                Using Driver As New DialogDriver
                    Main.LnkAutoTuneUp.PerformClick()
                    Forms.FrmAuto.BtnOptimize.PerformClick()
                    ' The refusal comes as a message box, and no progress window opens.
                    Assert.Equal({"Automatic TuneUp can not be performed during Gaming Mode."}, Driver.Messages)
                End Using
                Assert.Equal(2, Startup("Spooler"))
                Main.LnkHome.PerformClick()
                ' Without a complete profile the User Profile opens first, and cancelling it opens nothing.
                Settings.Printer = 0
                ' Printer 0 leaves the profile incomplete. OnDialog closes the User Profile
                ' without answering it.
                Using Driver As New DialogDriver With {.OnDialog = Sub(Dlg) Dlg.Close()}
                    Main.LnkAutoTuneUp.PerformClick()
                End Using
                Assert.True(Main.PnlHome.Visible)
                Assert.False(Forms.FrmAuto.Visible)
                ' As /doautotuneup does after that cancel: Optimize on the hidden form changes nothing.
                Registry.SetValue("HKEY_CURRENT_USER\Software\MeltaBex\WinTweaks\GameMode", "GameMode", 0)
                Using Driver As New DialogDriver
                    ' With Gaming Mode off again, only the cancelled profile stands in the way; no
                    ' progress window means no job ran.
                    Forms.FrmAuto.BtnOptimize.PerformClick()
                    Assert.Empty(Driver.Progress)
                End Using
                ' All four Start values are unchanged: 2, 4, 2, 4.
                Assert.Equal({2, 4, 2, 4}, {Startup("Spooler"), Startup("Dhcp"), Startup("Dnscache"), Startup("Themes")})
                CloseMain(Main)
            End Sub)
    End Sub

    <Fact>
    Sub Diagnostics_ListsTheServicesAndRatesThem()
        Run(Sub()
                SetUp()
                Dim Main As FrmMain = ShowMain()
                ' The home window's background diagnostics rates the two mismatches as Poor.
                WaitFor(Function() Main.LblStatus_Diagnostics.Text = "Poor")
                Dim Rows As String() = Nothing
                Dim Result As String = Nothing
                Using Driver As New DialogDriver With {.OnDialog = Sub(Dlg)
                                                                       Dim Diagnostics As FrmDiagnostics = CType(Dlg, FrmDiagnostics)
                                                                       ' Each row's columns are joined with spaces: name,
                                                                       ' current start, wanted start, verdict.
                                                                       Rows = Diagnostics.LstServices.Items.Cast(Of ListViewItem).Select(Function(Item) String.Join(" ", Item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(SubItem) SubItem.Text))).ToArray
                                                                       Result = Diagnostics.LblResult.Text
                                                                       Diagnostics.BtnOK.PerformClick()
                                                                   End Sub}
                    Main.LnkDiagnostics.PerformClick()
                End Using
                ' Themes has no row, and Dnscache is listed as OK.
                Assert.Equal({"Spooler Automatic Disabled Change needed", "Dhcp Disabled Automatic Change needed", "Dnscache Automatic Automatic OK"}, Rows)
                Assert.Equal("Services Diagnostics result: Poor", Result)
                ' None off is good, three or more are critical.
                Dim ResultImage As Bitmap = Nothing
                ' One row whose current start equals the wanted one rates Good; ResultImage
                ' receives the matching picture.
                Assert.Equal("Good", Get_DiagnosticsResult(New List(Of String()) From {New String() {"Dhcp", "Automatic", "Automatic"}}, ResultImage))
                ' Lets the diagnostics worker finish, so Get_GeneralStatus can run it again.
                WaitFor(Function() Not Main.BWDiagnostics.IsBusy)
                ' A Disabled Wlansvc adds a third mismatch under the all-Yes wireless answer,
                ' which rates Critical.
                AddService("Wlansvc", 4)
                Main.Get_GeneralStatus()
                WaitFor(Function() Main.LblStatus_Diagnostics.Text = "Critical")
                CloseMain(Main)
            End Sub)
    End Sub

End Class
