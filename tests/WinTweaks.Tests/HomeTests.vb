Imports System.ServiceProcess

''' <summary>The home window: start-up, status items, usage graphs, tips, collapsing boxes and switches.</summary>
Public Class HomeTests

    ' Shows the home window as the program starts it, and waits until its start-up work has run.
    Private Shared Function ShowMain() As FrmMain
        Dim Main As FrmMain = Forms.FrmMain
        Main.Show()
        WaitFor(Function() Main.Opacity >= 1 AndAlso Main.LblCPUUsg.Text <> "CPU usage:")
        Return Main
    End Function

    Private Shared Sub CloseMain(Main As FrmMain)
        Main.Close()
        WaitFor(Function() Not Main.BWSysUsg.IsBusy AndAlso Not Main.BWDiagnostics.IsBusy)
    End Sub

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

End Class
