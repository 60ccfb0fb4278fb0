Imports System.ServiceProcess
Imports ComponentFactory.Krypton.Toolkit

''' <summary>The Services Manager: its list, service actions, startup types, new and deleted services, backup, export,
''' highlight, sorting, refresh and info pane.</summary>
Public Class ServicesManagerTests

    ''' <summary>
    ''' An executable in the test's base folder; services made by AddService have it as ImagePath
    ''' with -k and their name (see the info pane test), and their rows show Microsoft Corporation
    ''' as company.
    ''' </summary>
    Private Shared ReadOnly SvcHost As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "svchost.exe")

    ' Opens the Services Manager from the home window's link as the user does, and runs Steps in it once its list
    ' has loaded; the driver answers the dialogs that Steps open.
    Private Shared Sub InManager(Steps As Action(Of FrmSrvcMngr, DialogDriver))
        ' The driver is disposed only after the manager closes, so it stays in place for the
        ' dialogs the steps open.
        Using Driver As New DialogDriver
            WithDialog(Of FrmSrvcMngr)(Driver, Sub() Forms.FrmMain.LnkManager.PerformClick(),
                                       Sub(Mngr)
                                           ' The manager selects its first row once the list is
                                           ' filled (see the list test), so one selected row marks
                                           ' a finished load.
                                           WaitFor(Function() Mngr.LstServices.Visible AndAlso Mngr.LstServices.SelectedItems.Count = 1)
                                           Steps(Mngr, Driver)
                                       End Sub)
        End Using
    End Sub

    ' The row of the service with this registry name.
    Private Shared Function Row(Mngr As FrmSrvcMngr, Name As String) As ListViewItem
        ' Single fails the test when no row, or more than one row, has this registry name.
        Return Mngr.LstServices.Items.Cast(Of ListViewItem).Single(Function(Item) Item.SubItems(1).Text = Name)
    End Function

    ' Selects the service's row as the user's click does.
    Private Shared Function SelectRow(Mngr As FrmSrvcMngr, Name As String) As ListViewItem
        Dim Item As ListViewItem = Row(Mngr, Name)
        Item.Selected = True
        Return Item
    End Function

    Private Shared Function Cells(Item As ListViewItem) As String()
        Return Item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(SubItem) SubItem.Text).ToArray
    End Function

    ' The registry names in the list's order (the whole list, or one group).
    Private Shared Function Names(Items As IEnumerable) As String()
        Return Items.Cast(Of ListViewItem).Select(Function(Item) Item.SubItems(1).Text).ToArray
    End Function

    ' The service actions that are enabled, buttons first, e.g. "BtnStop ItmStop ItmRestart".
    Private Shared Function Enabled(Mngr As FrmSrvcMngr) As String
        ' The Krypton buttons report ButtonEnabled rather than Boolean, so only ButtonEnabled.True
        ' counts; the menu items report Boolean.
        Dim Actions As New Dictionary(Of String, Boolean) From {
            {"BtnStart", Mngr.BtnStart.Enabled = ButtonEnabled.True}, {"BtnStop", Mngr.BtnStop.Enabled = ButtonEnabled.True},
            {"BtnPause", Mngr.BtnPause.Enabled = ButtonEnabled.True}, {"ItmStart", Mngr.ItmStart.Enabled}, {"ItmStop", Mngr.ItmStop.Enabled},
            {"ItmPause", Mngr.ItmPause.Enabled}, {"ItmResume", Mngr.ItmResume.Enabled}, {"ItmRestart", Mngr.ItmRestart.Enabled}}
        ' Names are joined in the order they were added, which is why expected strings list
        ' buttons before menu items, e.g. a running service that cannot pause gives "BtnStop
        ' ItmStop ItmRestart".
        Return String.Join(" ", Actions.Where(Function(Action) Action.Value).Select(Function(Action) Action.Key))
    End Function

    ' Waits until the row shows Status and the actions that follow it (a worker thread sets them), then checks both.
    Private Shared Sub AssertState(Mngr As FrmSrvcMngr, Item As ListViewItem, Status As String, Actions As String)
        Try
            ' The timeout is swallowed so that a state that never arrives fails on the asserts
            ' below, which show the expected and actual text, rather than on the wait.
            WaitFor(Function() Item.SubItems(2).Text = Status AndAlso Enabled(Mngr) = Actions, 10)
        Catch ex As System.TimeoutException
        End Try
        Assert.Equal(Status, Item.SubItems(2).Text)
        Assert.Equal(Actions, Enabled(Mngr))
    End Sub

    ' The checked startup menu item.
    Private Shared Function CheckedStartup(Mngr As FrmSrvcMngr) As String
        ' Gives empty text when no item is checked, and both texts space-joined when two are.
        Return String.Join(" ", {Mngr.ItmAutomatic, Mngr.ItmManual, Mngr.ItmDisabled}.Where(Function(Itm) Itm.Checked).Select(Function(Itm) Itm.Text))
    End Function

    Private Shared Sub SetValue(Name As String, ValueName As String, Value As Object)
        ' Writes straight to the service's key under HKLM, as a change made outside the manager
        ' would.
        Registry.SetValue("HKEY_LOCAL_MACHINE\" & ServicesKey & "\" & Name, ValueName, Value)
    End Sub

    Private Shared Function IsService(Name As String) As Boolean
        ' OpenSubKey returns Nothing for a missing key, so this tells whether the service's key
        ' still exists.
        Using Key As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey & "\" & Name)
            Return Key IsNot Nothing
        End Using
    End Function

    Private Shared Sub ClickColumn(Mngr As FrmSrvcMngr, Column As Integer)
        ' Raises the list's ColumnClick as a header click would; column 1 is Registry Name and 3
        ' is Startup.
        UserEvent(Mngr.LstServices, "ColumnClick", New ColumnClickEventArgs(Column))
    End Sub

    <Fact>
    Sub List_ShowsGroupsStatusStartupCompanyAndCount()
        Run(Sub()
                ' Start values map to the Startup column as 2 Automatic, 3 Manual, 4 Disabled; per
                ' the rows below, a service added with 2 is running and one with 3 is stopped.
                AddService("Alpha", 2)
                AddService("Beta", 3)
                AddService("Gamma", 4)
                ' StandInStatus set to Paused gives Gamma's row the Paused status.
                SetValue("Gamma", "StandInStatus", CInt(ServiceControllerStatus.Paused))
                AddService("Other", 3)
                ' An executable that does not exist leaves the company cell empty and puts Other
                ' in the second group.
                SetValue("Other", "ImagePath", "/nowhere/other.exe")
                AddService("Quoted", 3)
                ' A quoted ImagePath with arguments still lands in the first group with the plain
                ' SvcHost services, so the path is read past its quotes.
                SetValue("Quoted", "ImagePath", """" & SvcHost & """ -k Quoted")
                InManager(Sub(Mngr, Driver)
                              Assert.Equal({"Alpha Service", "Alpha", "Running", "Automatic", "Microsoft Corporation"}, Cells(Row(Mngr, "Alpha")))
                              Assert.Equal({"Beta Service", "Beta", "Stopped", "Manual", "Microsoft Corporation"}, Cells(Row(Mngr, "Beta")))
                              Assert.Equal({"Gamma Service", "Gamma", "Paused", "Disabled", "Microsoft Corporation"}, Cells(Row(Mngr, "Gamma")))
                              Assert.Equal({"Other Service", "Other", "Stopped", "Manual", ""}, Cells(Row(Mngr, "Other")))
                              ' The order inside group 0 is not fixed by this test, so the names
                              ' are sorted before comparing.
                              Assert.Equal({"Alpha", "Beta", "Gamma", "Quoted"}, Names(Mngr.LstServices.Groups(0).Items).OrderBy(Function(Name) Name))
                              Assert.Equal({"Other"}, Names(Mngr.LstServices.Groups(1).Items))
                              ' The count covers both groups.
                              Assert.Equal("Windows Services: 5", Mngr.LblSrvcNum.Text)
                              ' After load the first row of the first group is the one selected.
                              Assert.Same(Mngr.LstServices.Groups(0).Items(0), Mngr.LstServices.SelectedItems(0))
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub StartAndStop_ChangeServiceAndActions()
        Run(Sub()
                AddService("Alpha", 3)
                InManager(Sub(Mngr, Driver)
                              Dim Item As ListViewItem = SelectRow(Mngr, "Alpha")
                              ' A stopped service offers only Start; once running, Stop and
                              ' Restart, but not Pause, as Alpha here cannot pause.
                              AssertState(Mngr, Item, "Stopped", "BtnStart ItmStart")
                              Mngr.BtnStart.PerformClick()
                              AssertState(Mngr, Item, "Running", "BtnStop ItmStop ItmRestart")
                              Assert.Equal(ServiceControllerStatus.Running, Status("Alpha"))
                              Mngr.BtnStop.PerformClick()
                              AssertState(Mngr, Item, "Stopped", "BtnStart ItmStart")
                              Assert.Equal(ServiceControllerStatus.Stopped, Status("Alpha"))
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub PauseAndResume_ChangeServiceAndActions()
        Run(Sub()
                AddService("Alpha", 2)
                ' StandInCanPause set to 1 lets Alpha pause, so Pause appears among the running
                ' actions below.
                SetValue("Alpha", "StandInCanPause", 1)
                InManager(Sub(Mngr, Driver)
                              Dim Item As ListViewItem = SelectRow(Mngr, "Alpha")
                              AssertState(Mngr, Item, "Running", "BtnStop BtnPause ItmStop ItmPause ItmRestart")
                              Mngr.BtnPause.PerformClick()
                              ' A paused service offers the Start button and the Resume menu item,
                              ' and nothing else.
                              AssertState(Mngr, Item, "Paused", "BtnStart ItmResume")
                              Assert.Equal(ServiceControllerStatus.Paused, Status("Alpha"))
                              Mngr.ItmResume.PerformClick()
                              AssertState(Mngr, Item, "Running", "BtnStop BtnPause ItmStop ItmPause ItmRestart")
                              Assert.Equal(ServiceControllerStatus.Running, Status("Alpha"))
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub Restart_StopsAndStartsService()
        Run(Sub()
                AddService("Alpha", 2)
                InManager(Sub(Mngr, Driver)
                              Dim Item As ListViewItem = SelectRow(Mngr, "Alpha")
                              Mngr.ItmRestart.PerformClick()
                              ' The row shows Restarting at once, before the stop and start finish
                              ' in the background.
                              Assert.Equal("Restarting", Item.SubItems(2).Text)
                              ' Waiting for Stopped shows the restart really stops the service
                              ' before starting it again.
                              WaitFor(Function() Status("Alpha") = ServiceControllerStatus.Stopped)
                              AssertState(Mngr, Item, "Running", "BtnStop ItmStop ItmRestart")
                              Assert.Equal(ServiceControllerStatus.Running, Status("Alpha"))
                          End Sub)
            End Sub)
    End Sub

    ' While a restart waits, the user picks another row, and then reloads the list with a row gone: the restart keeps
    ' to its own service and row, and the row now selected keeps its state and actions.
    <Fact>
    Sub Restart_KeepsToItsServiceWhileTheUserGoesOn()
        Run(Sub()
                AddService("Alpha", 2)
                AddService("Bravo", 2)
                AddService("Charlie", 3)
                InManager(Sub(Mngr, Driver)
                              Dim Item As ListViewItem = SelectRow(Mngr, "Alpha")
                              Mngr.ItmRestart.PerformClick()
                              ' Alpha is mid-restart, stopped and not yet started, when the
                              ' selection moves to Charlie.
                              WaitFor(Function() Status("Alpha") = ServiceControllerStatus.Stopped)
                              SelectRow(Mngr, "Charlie")
                              WaitFor(Function() Item.SubItems(2).Text <> "Restarting")
                              ' The restart finished on Alpha alone; Charlie, a Manual service,
                              ' stays stopped.
                              Assert.Equal({ServiceControllerStatus.Running, ServiceControllerStatus.Stopped}, {Status("Alpha"), Status("Charlie")})
                              ' The actions follow Charlie's state, not the Alpha restart that
                              ' ended after Charlie was picked.
                              AssertState(Mngr, Row(Mngr, "Charlie"), "Stopped", "BtnStart ItmStart")
                              Item = SelectRow(Mngr, "Bravo")
                              Mngr.ItmRestart.PerformClick()
                              WaitFor(Function() Status("Bravo") = ServiceControllerStatus.Stopped)
                              ' Alpha's key goes while Bravo's restart is under way, so the
                              ' refresh rebuilds the list without it.
                              Registry.LocalMachine.DeleteSubKeyTree(ServicesKey & "\Alpha")
                              Mngr.ItmRefresh.PerformClick()
                              Assert.Same(Row(Mngr, "Charlie"), Mngr.LstServices.SelectedItems(0))
                              ' Item is Bravo's row taken before the refresh, and the restart
                              ' still sets that row to Running.
                              WaitFor(Function() Item.SubItems(2).Text = "Running")
                              AssertState(Mngr, Row(Mngr, "Charlie"), "Stopped", "BtnStart ItmStart")
                              ' Windows' list raises the selection change with nothing selected when it is cleared.
                              Mngr.LstServices.Items.Clear()
                              Assert.Null(Record.Exception(Sub() UserEvent(Mngr.LstServices, "SelectedIndexChanged", EventArgs.Empty)))
                          End Sub)
            End Sub)
    End Sub

    ' A start that fails (the service is Disabled) shows the state the service stayed in.
    <Fact>
    Sub Start_OfDisabledService_ShowsItStopped()
        Run(Sub()
                AddService("Alpha", 4)
                InManager(Sub(Mngr, Driver)
                              Dim Item As ListViewItem = SelectRow(Mngr, "Alpha")
                              Mngr.BtnStart.PerformClick()
                              AssertState(Mngr, Item, "Stopped", "BtnStart ItmStart")
                              Assert.Equal(ServiceControllerStatus.Stopped, Status("Alpha"))
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub StartupMenu_SetsAutomaticDisabledAndManual()
        Run(Sub()
                AddService("Alpha", 3)
                InManager(Sub(Mngr, Driver)
                              Dim Item As ListViewItem = SelectRow(Mngr, "Alpha")
                              Assert.Equal("Manual", CheckedStartup(Mngr))
                              ' Each menu item is clicked in turn with the registry start value it
                              ' should write; ending on Manual returns Alpha to its first startup.
                              For Each Choice In {New With {.Itm = Mngr.ItmAutomatic, .Start = 2}, New With {.Itm = Mngr.ItmDisabled, .Start = 4}, New With {.Itm = Mngr.ItmManual, .Start = 3}}
                                  Choice.Itm.PerformClick()
                                  Assert.Equal(Choice.Start, Startup("Alpha"))
                                  ' The Startup column and the checked menu item both take the
                                  ' clicked item's text.
                                  Assert.Equal(Choice.Itm.Text, Item.SubItems(3).Text)
                                  Assert.Equal(Choice.Itm.Text, CheckedStartup(Mngr))
                              Next
                              ' No choice shows a dialog when it succeeds.
                              Assert.Empty(Driver.Messages)
                          End Sub)
            End Sub)
    End Sub

    ' A service that is gone by the time its startup is set gets a message, and its row stays as it was.
    <Fact>
    Sub StartupMenu_OfVanishedService_ShowsMessage()
        Run(Sub()
                AddService("Alpha", 3)
                InManager(Sub(Mngr, Driver)
                              Dim Item As ListViewItem = SelectRow(Mngr, "Alpha")
                              ' The key is removed while the manager still lists Alpha.
                              Registry.LocalMachine.DeleteSubKeyTree(ServicesKey & "\Alpha")
                              Mngr.ItmDisabled.PerformClick()
                              Assert.Equal({"The selected service can not be set to Disabled startup."}, Driver.Messages)
                              Assert.Equal("Manual", Item.SubItems(3).Text)
                              Assert.Equal("Manual", CheckedStartup(Mngr))
                              Assert.False(IsService("Alpha"))
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub NewService_InstallsServiceThroughSc()
        Run(Sub()
                AddService("Alpha", 3)
                InManager(Sub(Mngr, Driver)
                              WithDialog(Of FrmSrvcAdd)(Driver, Sub() Mngr.BtnNew.PerformClick(),
                                                        Sub(Add)
                                                            ' The startup combo reaches index 1 once the dialog
                                                            ' has loaded, so this waits for the load before
                                                            ' typing.
                                                            WaitFor(Function() Add.CboSrvcStartup.SelectedIndex = 1)
                                                            ' The name becomes the registry name mysvc, without
                                                            ' the space and in lower case, as the checks below
                                                            ' use.
                                                            Add.TxtSrvcName.Text = "My Svc"
                                                            ' The double quotes must reach the registry
                                                            ' unchanged through sc.exe's command line.
                                                            Add.TxtSrvcDisplay.Text = "My ""Own"" Service"
                                                            Add.TxtSrvcFile.Text = SvcHost & " -k my"
                                                            ' Index 0 asks for Automatic, stored as start value
                                                            ' 2.
                                                            Add.CboSrvcStartup.SelectedIndex = 0
                                                            Add.BtnOK.PerformClick()
                                                        End Sub)
                              Assert.Empty(Driver.Messages)
                              Assert.Equal("My ""Own"" Service", Registry.GetValue("HKEY_LOCAL_MACHINE\" & ServicesKey & "\mysvc", "DisplayName", Nothing))
                              Assert.Equal(SvcHost & " -k my", Registry.GetValue("HKEY_LOCAL_MACHINE\" & ServicesKey & "\mysvc", "ImagePath", Nothing))
                              Assert.Equal(2, Startup("mysvc"))
                              ' The status cell, index 2, is left out; the other cells match those
                              ' of any SvcHost service.
                              Assert.Equal({"My ""Own"" Service", "mysvc", "Automatic", "Microsoft Corporation"}, Cells(Row(Mngr, "mysvc")).Where(Function(Cell, i) i <> 2))
                              ' The list is reloaded with the new service, so the count goes from
                              ' 1 to 2.
                              Assert.Equal("Windows Services: 2", Mngr.LblSrvcNum.Text)
                          End Sub)
            End Sub)
    End Sub

    ' Each missing or wrong entry gets its own message and the dialog stays open; nothing is installed.
    <Fact>
    Sub NewService_RejectsMissingOrWrongEntries()
        Run(Sub()
                AddService("Alpha", 3)
                InManager(Sub(Mngr, Driver)
                              WithDialog(Of FrmSrvcAdd)(Driver, Sub() Mngr.BtnNew.PerformClick(),
                                                        Sub(Add)
                                                            WaitFor(Function() Add.CboSrvcStartup.SelectedIndex = 1)
                                                            ' Traced against the messages below: no name, then
                                                            ' AL pha, which as alpha clashes with Alpha, then no
                                                            ' display name, no executable, and an executable
                                                            ' path that does not exist.
                                                            Add.BtnOK.PerformClick()
                                                            Add.TxtSrvcName.Text = "AL pha"
                                                            Add.BtnOK.PerformClick()
                                                            Add.TxtSrvcName.Text = "Beta"
                                                            Add.BtnOK.PerformClick()
                                                            Add.TxtSrvcDisplay.Text = "Beta Service"
                                                            Add.BtnOK.PerformClick()
                                                            Add.TxtSrvcFile.Text = "/nowhere/beta.exe -k beta"
                                                            Add.BtnOK.PerformClick()
                                                            ' After five refusals the dialog is still showing.
                                                            Assert.True(Add.Visible)
                                                        End Sub)
                              Assert.Equal({"Please, enter a valid Windows service name.",
                                            "A Windows service with the same name is already exist.",
                                            "Please, enter a valid Windows service display name.",
                                            "Please, specify a valid Windows service executable.",
                                            "The Windows service executable does not exist."}, Driver.Messages)
                              Assert.False(IsService("beta"))
                              ' The list keeps only Alpha.
                              Assert.Equal({"Alpha"}, Names(Mngr.LstServices.Items))
                          End Sub)
            End Sub)
    End Sub

    ' When sc.exe fails (here: the display name is taken), the dialog says so and stays open.
    <Fact>
    Sub NewService_WhenScFails_ShowsMessageAndStaysOpen()
        Run(Sub()
                AddService("Alpha", 3)
                InManager(Sub(Mngr, Driver)
                              Dim StayedOpen As Boolean
                              WithDialog(Of FrmSrvcAdd)(Driver, Sub() Mngr.BtnNew.PerformClick(),
                                                        Sub(Add)
                                                            WaitFor(Function() Add.CboSrvcStartup.SelectedIndex = 1)
                                                            Add.TxtSrvcName.Text = "Beta"
                                                            Add.TxtSrvcDisplay.Text = "Alpha Service"
                                                            Add.TxtSrvcFile.Text = SvcHost
                                                            Add.BtnOK.PerformClick()
                                                            ' Checked while the dialog is still up: visible, and
                                                            ' OK left DialogResult at None, so it did not close.
                                                            StayedOpen = Add.Visible AndAlso Add.DialogResult = DialogResult.None
                                                        End Sub)
                              Assert.Equal({"Installation of the new Windows service failed."}, Driver.Messages)
                              Assert.True(StayedOpen)
                              Assert.False(IsService("beta"))
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub Delete_AfterYes_RemovesServiceThroughSc()
        Run(Sub()
                AddService("Alpha", 2)
                AddService("Beta", 3)
                InManager(Sub(Mngr, Driver)
                              SelectRow(Mngr, "Alpha")
                              ' The driver answers the confirmation with Yes.
                              Driver.Answer = DialogResult.Yes
                              Mngr.BtnDelete.PerformClick()
                              ' The confirmation is the only dialog when the delete succeeds.
                              Assert.Equal({"Are you sure you want to delete the selected service?"}, Driver.Messages)
                              Assert.False(IsService("Alpha"))
                              ' The list is reloaded without Alpha and the count drops to 1.
                              Assert.Equal({"Beta"}, Names(Mngr.LstServices.Items))
                              Assert.Equal("Windows Services: 1", Mngr.LblSrvcNum.Text)
                          End Sub)
            End Sub)
    End Sub

    ' No keeps the service; a service sc.exe cannot delete (here: already gone) gets a message and the list is reloaded.
    <Fact>
    Sub Delete_AnsweredNoOrFailing_KeepsOrReports()
        Run(Sub()
                AddService("Alpha", 2)
                AddService("Beta", 3)
                InManager(Sub(Mngr, Driver)
                              SelectRow(Mngr, "Beta")
                              Driver.Answer = DialogResult.No
                              Mngr.ItmDelete.PerformClick()
                              ' No leaves the service and the list as they were.
                              Assert.True(IsService("Beta"))
                              Assert.Equal({"Alpha", "Beta"}, Names(Mngr.LstServices.Items))
                              ' The key is removed while Beta's row is still listed.
                              Registry.LocalMachine.DeleteSubKeyTree(ServicesKey & "\Beta")
                              Driver.Answer = DialogResult.Yes
                              Mngr.ItmDelete.PerformClick()
                              ' Each attempt asks first; only the failing one adds the error.
                              Assert.Equal({"Are you sure you want to delete the selected service?", "Are you sure you want to delete the selected service?",
                                            "The selected service can not be deleted."}, Driver.Messages)
                              ' Even after the failure the list is reloaded, and Beta drops out.
                              Assert.Equal({"Alpha"}, Names(Mngr.LstServices.Items))
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub Backup_OpensServicesBackup()
        Run(Sub()
                AddService("Alpha", 2)
                InManager(Sub(Mngr, Driver)
                              Dim Opened As Boolean
                              ' The backup button opens the Services Backup dialog; opening it is
                              ' all that is checked.
                              WithDialog(Of FrmCSnapshot)(Driver, Sub() Mngr.BtnBackup.PerformClick(), Sub(Backup) Opened = True)
                              Assert.True(Opened)
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub Export_WritesListAsHtml()
        Run(Sub()
                AddService("Alpha", 2)
                AddService("Beta", 3)
                InManager(Sub(Mngr, Driver)
                              Mngr.ItmExport.PerformClick()
                              ' Export writes one Services_List_*.html file into ReportsDir;
                              ' Single fails if there are none or several.
                              Dim Html As String() = File.ReadAllLines(Directory.GetFiles(Common.ReportsDir, "Services_List_*.html").Single)
                              ' Each listed service becomes one table row whose cells follow the
                              ' list's columns, in list order.
                              Assert.Equal({"<tr><td>Alpha Service</td><td>Alpha</td><td>Running</td><td>Automatic</td><td>Microsoft Corporation</td>",
                                            "<tr><td>Beta Service</td><td>Beta</td><td>Stopped</td><td>Manual</td><td>Microsoft Corporation</td>"},
                                           Html.Where(Function(Line) Line.StartsWith("<tr><td>")))
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub Highlight_ColoursRowsByStartupAndBack()
        Run(Sub()
                AddService("Alpha", 2)
                AddService("Beta", 3)
                AddService("Gamma", 4)
                InManager(Sub(Mngr, Driver)
                              Mngr.BtnHighlight.PerformClick()
                              ' Automatic rows turn light green, Manual LemonChiffon and Disabled
                              ' MistyRose.
                              Assert.Equal({Color.FromArgb(192, 255, 192), Color.LemonChiffon, Color.MistyRose},
                                           {"Alpha", "Beta", "Gamma"}.Select(Function(Name) Row(Mngr, Name).BackColor))
                              ' A second click turns highlighting off, and every row goes back to
                              ' white.
                              Mngr.BtnHighlight.PerformClick()
                              Assert.All({"Alpha", "Beta", "Gamma"}, Sub(Name) Assert.Equal(Color.White, Row(Mngr, Name).BackColor))
                          End Sub)
            End Sub)
    End Sub

    ' While highlighting, a refreshed list is coloured too and a startup change recolours its row.
    <Fact>
    Sub Highlight_FollowsRefreshAndStartupChange()
        Run(Sub()
                AddService("Alpha", 2)
                AddService("Beta", 3)
                InManager(Sub(Mngr, Driver)
                              Mngr.BtnHighlight.PerformClick()
                              ' The refresh rebuilds the rows while highlighting is on, and the
                              ' new rows are coloured.
                              Mngr.ItmRefresh.PerformClick()
                              Assert.Equal(Color.LemonChiffon, Row(Mngr, "Beta").BackColor)
                              SelectRow(Mngr, "Beta")
                              ' Setting Disabled recolours only Beta's row, and Alpha keeps its
                              ' Automatic green.
                              Mngr.ItmDisabled.PerformClick()
                              Assert.Equal(Color.MistyRose, Row(Mngr, "Beta").BackColor)
                              Assert.Equal(Color.FromArgb(192, 255, 192), Row(Mngr, "Alpha").BackColor)
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub ColumnClick_SortsByColumnBothWays()
        Run(Sub()
                AddService("Bravo", 3)
                AddService("Alpha", 2)
                AddService("Charlie", 4)
                InManager(Sub(Mngr, Driver)
                              ' The first click on a column sorts ascending and marks its header
                              ' with ↑.
                              ClickColumn(Mngr, 1)
                              Assert.Equal({"Alpha", "Bravo", "Charlie"}, Names(Mngr.LstServices.Items))
                              Assert.Equal("Registry Name ↑", Mngr.ColName.Text)
                              ' A second click on the same column reverses the order and flips the
                              ' arrow.
                              ClickColumn(Mngr, 1)
                              Assert.Equal({"Charlie", "Bravo", "Alpha"}, Names(Mngr.LstServices.Items))
                              Assert.Equal("Registry Name ↓", Mngr.ColName.Text)
                              ' Another column sorts ascending by its text (Automatic, Disabled,
                              ' Manual), and the previous header loses its arrow.
                              ClickColumn(Mngr, 3)
                              Assert.Equal({"Alpha", "Charlie", "Bravo"}, Names(Mngr.LstServices.Items))
                              Assert.Equal({"Registry Name", "Startup ↑"}, {Mngr.ColName.Text, Mngr.ColStartup.Text})
                          End Sub)
            End Sub)
    End Sub

    ' Sorting moves the selected row; the actions must still work on the selected service.
    <Fact>
    Sub Stop_AfterSorting_StopsSelectedService()
        Run(Sub()
                AddService("Alpha", 2)
                AddService("Bravo", 2)
                AddService("Charlie", 2)
                InManager(Sub(Mngr, Driver)
                              Dim Item As ListViewItem = SelectRow(Mngr, "Alpha")
                              ' Two clicks sort descending, moving Alpha from the first row to the
                              ' last.
                              ClickColumn(Mngr, 1)
                              ClickColumn(Mngr, 1)
                              ' Stop acts on the selected service, Alpha, not on whatever row now
                              ' stands where Alpha was.
                              Mngr.BtnStop.PerformClick()
                              AssertState(Mngr, Item, "Stopped", "BtnStart ItmStart")
                              Assert.Equal({ServiceControllerStatus.Stopped, ServiceControllerStatus.Running, ServiceControllerStatus.Running},
                                           {Status("Alpha"), Status("Bravo"), Status("Charlie")})
                              Assert.Equal({"Running", "Running"}, {Row(Mngr, "Bravo").SubItems(2).Text, Row(Mngr, "Charlie").SubItems(2).Text})
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub Refresh_ShowsChangesMadeElsewhere()
        Run(Sub()
                AddService("Alpha", 2)
                InManager(Sub(Mngr, Driver)
                              ' Both changes are made after the list has loaded, so only the
                              ' refresh can show them.
                              AddService("Beta", 3)
                              SetValue("Alpha", "StandInStatus", CInt(ServiceControllerStatus.Stopped))
                              Mngr.ItmRefresh.PerformClick()
                              Assert.Equal({"Alpha", "Beta"}, Names(Mngr.LstServices.Items))
                              Assert.Equal("Stopped", Row(Mngr, "Alpha").SubItems(2).Text)
                              Assert.Equal("Windows Services: 2", Mngr.LblSrvcNum.Text)
                          End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub InfoPane_ShowsDescriptionPathAndDependenciesBothWays()
        Run(Sub()
                AddService("Base", 2)
                AddService("Extra", 2)
                ' Mid depends on Base and Extra, and Top depends on Mid, so Mid's pane lists both
                ' directions.
                AddService("Mid", 2, "Base", "Extra")
                AddService("Top", 2, "Mid")
                InManager(Sub(Mngr, Driver)
                              SelectRow(Mngr, "Mid")
                              ' The pane opens with an empty line, and each dependency list gives
                              ' display names, each followed by "; ".
                              Assert.Equal(String.Join(Environment.NewLine, {"", "Description: Runs Mid.", "", "Path: " & SvcHost & " -k Mid", "",
                                                                             "This Windows service depend on the following system components: ", "Base Service; Extra Service; ", "",
                                                                             "System components depending on this Windows service: ", "Top Service; ", ""}),
                                           Mngr.TxtSrvcInfo.Text)
                          End Sub)
            End Sub)
    End Sub

    ' A service without description, path or dependencies shows only "None" twice; with the pane switched off in the
    ' options, the pane stays hidden and empty.
    <Fact>
    Sub InfoPane_LeavesOutWhatIsMissing_AndStaysOffWhenSwitchedOff()
        Run(Sub()
                AddService("Alpha", 2)
                AddService("Bare", 3)
                ' An empty description and no ImagePath make the pane leave out its description
                ' and path blocks.
                SetValue("Bare", "Description", "")
                Registry.LocalMachine.OpenSubKey(ServicesKey & "\Bare", True).DeleteValue("ImagePath")
                InManager(Sub(Mngr, Driver)
                              SelectRow(Mngr, "Bare")
                              Assert.Equal(String.Join(Environment.NewLine, {"", "This Windows service depend on the following system components: ", "None", "",
                                                                             "System components depending on this Windows service: ", "None", ""}),
                                           Mngr.TxtSrvcInfo.Text)
                          End Sub)
            End Sub)
        ' A second Run, so the setting below is changed before this manager opens.
        Run(Sub()
                AddService("Alpha", 2)
                Settings.ShowSrvcInfo = False
                InManager(Sub(Mngr, Driver)
                              ' With ShowSrvcInfo off the info panel is collapsed and nothing is
                              ' written into it.
                              Assert.True(Mngr.SplitPnl.Panel2Collapsed)
                              Assert.Equal("", Mngr.TxtSrvcInfo.Text)
                          End Sub)
            End Sub)
    End Sub

End Class
