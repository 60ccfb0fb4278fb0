''' <summary>Program Options: every option loaded and saved, and the boxes that depend on a checkbox.</summary>
Public Class OptionsTests

    <Fact>
    Sub EveryOption_IsLoadedAndSaved()
        Run(Sub()
                ' These values are set before the home window opens, so the dialog must load them
                ' from Settings.
                Settings.AutoUpdate = True
                Settings.Time = 30
                Settings.ShowSrvcInfo = False
                Settings.UseBlackViper = True
                Settings.ExportDetails = False
                Settings.QueryNet = 3
                Dim Main As FrmMain = ShowMain()
                ' The options as the dialog shows them and as they are saved, in the same order.
                Dim Shown = Function(Dlg As FrmOptions) New Object() {Dlg.ChkAutoUpdate.Checked, Dlg.ChkAutoSnapshots.Checked, Dlg.CboTime.Text,
                                                                      Dlg.ChkShowSrvcInfo.Checked, Dlg.ChkUseBlackViper.Checked, Dlg.ChkExportDetails.Checked, Dlg.CboQueryNet.Text}
                ' Same order as Shown, so position i in one matches position i in the other. Time
                ' and QueryNet are numbers here, where the dialog shows text.
                Dim Saved = Function() New Object() {Settings.AutoUpdate, Settings.AutoSnapshots, Settings.Time,
                                                     Settings.ShowSrvcInfo, Settings.UseBlackViper, Settings.ExportDetails, Settings.QueryNet}
                Using Driver As New DialogDriver
                    WithDialog(Of FrmOptions)(Driver, AddressOf Main.ItmOptions.PerformClick,
                                              Sub(Dlg)
                                                  ' QueryNet 3 shows as "Bing" and Time 30 as "30
                                                  ' days". AutoSnapshots, not set in this test, loads
                                                  ' checked.
                                                  Assert.Equal(New Object() {True, True, "30 days", False, True, False, "Bing"}, Shown(Dlg))
                                                  ' Index 6 of the retention list {2, 3, 4, 7, 14, 30,
                                                  ' 60, 90} is 60 days, and engine index 0 is Google,
                                                  ' saved as QueryNet 1.
                                                  Dlg.CboTime.SelectedIndex = 6
                                                  Dlg.ChkShowSrvcInfo.Checked = True
                                                  Dlg.ChkUseBlackViper.Checked = False
                                                  Dlg.ChkExportDetails.Checked = True
                                                  Dlg.CboQueryNet.SelectedIndex = 0
                                                  Dlg.BtnOK.PerformClick()
                                              End Sub)
                    ' Reload reads the stored settings again, so the asserts check what OK saved
                    ' rather than values left in memory.
                    Settings.Reload()
                    Assert.Equal(New Object() {True, True, 60, True, False, True, 1}, Saved())
                    ' Automatic updates are switched at home; the dialog only shows them.
                    Main.BtnAutoUpdate.PerformClick()
                    WithDialog(Of FrmOptions)(Driver, AddressOf Main.ItmOptions.PerformClick,
                                              Sub(Dlg)
                                                  ' Every value from the first OK comes back: 60 days,
                                                  ' Google and the three checkboxes as saved.
                                                  Assert.Equal(New Object() {False, True, "60 days", True, False, True, "Google"}, Shown(Dlg))
                                                  Dlg.ChkShowSrvcInfo.Checked = False
                                                  Dlg.ChkUseBlackViper.Checked = True
                                                  Dlg.ChkExportDetails.Checked = False
                                                  Dlg.BtnOK.PerformClick()
                                              End Sub)
                End Using
                Settings.Reload()
                ' Time and QueryNet were not touched in this pass and keep 60 and 1; only the
                ' three checkboxes flip, and AutoUpdate stays false.
                Assert.Equal(New Object() {False, True, 60, False, True, False, 1}, Saved())
                CloseMain(Main)
            End Sub)
    End Sub

    <Fact>
    Sub EveryRetentionAndSearchEngine_IsLoadedAndSavedAsItself()
        ' Every retention in list order. The engines follow QueryNet 1, 2 and 3 as Google, Yahoo
        ' and Bing.
        Dim Days As Integer() = {2, 3, 4, 7, 14, 30, 60, 90}
        Dim Engines As String() = {"Google", "Yahoo", "Bing"}
        Run(Sub()
                Dim Main As FrmMain = ShowMain()
                Using Driver As New DialogDriver
                    For i As Integer = 0 To Days.Length - 1
                        ' A copy made on each pass, so the lambda below reads this pass's index
                        ' and not the shared loop variable.
                        Dim Index As Integer = i
                        Settings.Time = Days(Index)
                        ' QueryNet cycles 1, 2, 3, 1 and so on. For example, pass 4 gives 4 Mod 3
                        ' + 1 = 2, shown as Engines(1), Yahoo.
                        Settings.QueryNet = Index Mod 3 + 1
                        WithDialog(Of FrmOptions)(Driver, AddressOf Main.ItmOptions.PerformClick,
                                                  Sub(Dlg)
                                                      Assert.Equal(Days(Index) & " days", Dlg.CboTime.Text)
                                                      Assert.Equal(Engines(Index Mod 3), Dlg.CboQueryNet.Text)
                                                      ' OK saves them from the lists.
                                                      Settings.Time = -1
                                                      Settings.QueryNet = -1
                                                      Dlg.BtnOK.PerformClick()
                                                  End Sub)
                        ' Each retention is saved as its own number; for example, pass 7 saves 90.
                        Assert.Equal(Days(Index), Settings.Time)
                        Assert.Equal(Index Mod 3 + 1, Settings.QueryNet)
                    Next
                End Using
                CloseMain(Main)
            End Sub)
    End Sub

    <Fact>
    Sub DependentBoxes_FollowTheirCheckbox()
        Run(Sub()
                ' Both parent options are off: AutoSnapshots false, and QueryNet 0, which the
                ' dialog shows as an unchecked search box.
                Settings.AutoSnapshots = False
                Settings.QueryNet = 0
                Dim Main As FrmMain = ShowMain()
                Using Driver As New DialogDriver
                    WithDialog(Of FrmOptions)(Driver, AddressOf Main.ItmOptions.PerformClick,
                                              Sub(Dlg)
                                                  ' Off: the boxes they lead to are cleared and locked.
                                                  Assert.False(Dlg.ChkDelSnapshots.Enabled Or Dlg.ChkDelSnapshots.Checked)
                                                  Assert.False(Dlg.CboTime.Enabled)
                                                  ' -1 is a combo box's no-selection index, so the
                                                  ' retention list is cleared, not just disabled.
                                                  Assert.Equal(-1, Dlg.CboTime.SelectedIndex)
                                                  Assert.False(Dlg.ChkQueryNet.Checked Or Dlg.CboQueryNet.Enabled)
                                                  Assert.Equal(-1, Dlg.CboQueryNet.SelectedIndex)
                                                  ' On: they offer their defaults.
                                                  Dlg.ChkAutoSnapshots.Checked = True
                                                  ' Turning AutoSnapshots on enables and checks
                                                  ' deletion and offers 14 days.
                                                  Assert.True(Dlg.ChkDelSnapshots.Enabled And Dlg.ChkDelSnapshots.Checked And Dlg.CboTime.Enabled)
                                                  Assert.Equal("14 days", Dlg.CboTime.Text)
                                                  Dlg.ChkQueryNet.Checked = True
                                                  Assert.True(Dlg.CboQueryNet.Enabled)
                                                  Assert.Equal("Google", Dlg.CboQueryNet.Text)
                                                  ' Clearing deletion means backups are kept for good,
                                                  ' so the retention list is disabled and emptied.
                                                  Dlg.ChkDelSnapshots.Checked = False
                                                  Assert.False(Dlg.CboTime.Enabled)
                                                  Assert.Equal(-1, Dlg.CboTime.SelectedIndex)
                                                  Dlg.BtnOK.PerformClick()
                                              End Sub)
                    Assert.True(Settings.AutoSnapshots)
                    ' Keeping backups for good is saved as Time 0, and the Google default offered
                    ' above is saved as QueryNet 1.
                    Assert.Equal(0, Settings.Time)
                    Assert.Equal(1, Settings.QueryNet)
                    ' OK also updates the home window's backup status label.
                    Assert.Equal("Enabled", Main.LblStatus_Snapshots.Text)
                    ' Backups kept for good load with deletion off; backups turned off lock it again.
                    WithDialog(Of FrmOptions)(Driver, AddressOf Main.ItmOptions.PerformClick,
                                              Sub(Dlg)
                                                  ' Time 0 loads as deletion enabled but unchecked,
                                                  ' with no retention chosen.
                                                  Assert.True(Dlg.ChkAutoSnapshots.Checked And Dlg.ChkDelSnapshots.Enabled)
                                                  Assert.False(Dlg.ChkDelSnapshots.Checked)
                                                  Assert.Equal(-1, Dlg.CboTime.SelectedIndex)
                                                  Dlg.ChkAutoSnapshots.Checked = False
                                                  ' Unchecking AutoSnapshots disables deletion again.
                                                  Assert.False(Dlg.ChkDelSnapshots.Enabled)
                                                  Dlg.BtnOK.PerformClick()
                                              End Sub)
                End Using
                Assert.False(Settings.AutoSnapshots)
                ' The home label follows the new setting.
                Assert.Equal("Disabled", Main.LblStatus_Snapshots.Text)
                CloseMain(Main)
            End Sub)
    End Sub

End Class
