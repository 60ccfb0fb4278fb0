Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's code as the program runs it: on a Windows Forms thread (with fresh default forms for each
''' test), against a registry, documents folder and settings that each test starts empty.
''' </summary>
Module TestHost

    Friend ReadOnly Settings As WinTweaks.My.MySettings = WinTweaks.My.MySettings.Default
    Friend Const ServicesKey As String = "SYSTEM\CurrentControlSet\Services"

    Friend ReadOnly Property Forms As WinTweaks.My.MyProject.MyForms
        Get
            Return WinTweaks.My.MyProject.Forms
        End Get
    End Property

    ' Mono's Windows Forms marshals every worker's results to the first UI thread, so all tests run on that one thread.
    Private ReadOnly Work As New Concurrent.BlockingCollection(Of Action)
    Private UIThread As Thread

    Sub Run(Body As Action)
        ' The stand-in sc.exe lies beside the tests.
        If Not Environment.GetEnvironmentVariable("PATH").StartsWith(AppDomain.CurrentDomain.BaseDirectory) Then
            Environment.SetEnvironmentVariable("PATH", AppDomain.CurrentDomain.BaseDirectory & Path.PathSeparator & Environment.GetEnvironmentVariable("PATH"))
        End If
        Registry.LocalMachine.DeleteSubKeyTree(ServicesKey, False)
        ' Mono keeps the keys that Registry.GetValue leaves open past their deletion, with whether they were volatile
        ' (as Gaming Mode's is), and then refuses ordinary keys under them; DeleteSubKeyTree trips over them too. So
        ' the program's user keys are written out, let go, and their folders removed.
        Dim Handler As Type = GetType(Registry).Assembly.GetType("Microsoft.Win32.KeyHandler")
        SyncLock Handler
            Dim Cached As Hashtable = CType(Handler.GetField("dir_to_handler", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), Hashtable)
            For Each KeyDir As String In Cached.Keys.Cast(Of String).Where(Function(D) D.ToLower.Contains("meltabex")).ToList
                Handler.GetMethod("Flush").Invoke(Cached(KeyDir), Nothing)
                Handler.GetMethod("Drop", {GetType(String)}).Invoke(Nothing, {KeyDir})
            Next
        End SyncLock
        For Each KeyDir As String In {"CurrentUser/software/meltabex", "volatile-keys"}
            KeyDir = Path.Combine(Environment.GetEnvironmentVariable("HOME"), ".mono/registry", KeyDir)
            If Directory.Exists(KeyDir) Then Directory.Delete(KeyDir, True)
        Next
        If Directory.Exists(Common.RootDir) Then Directory.Delete(Common.RootDir, True)
        Settings.Reset()
        Settings.WaitInterval = 0
        Settings.AutoUpdate = False
        If UIThread Is Nothing Then
            ' Mono writes registry changes to its files from timers 3 seconds after each change. Unloading the tests'
            ' domain while those timers run can hang the runner, so the last ones are let run first.
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Thread.Sleep(4000)
            UIThread = New Thread(Sub()
                                      SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
                                      For Each Item As Action In Work.GetConsumingEnumerable()
                                          Item()
                                      Next
                                  End Sub) With {.IsBackground = True}
            UIThread.SetApartmentState(ApartmentState.STA)
            UIThread.Start()
        End If
        Dim Failure As Exception = Nothing
        Using Done As New ManualResetEventSlim
            Work.Add(Sub()
                         Try
                             SetCommandLine()
                             Body()
                         Catch ex As Exception
                             Failure = ex
                         Finally
                             ' Fresh default forms for the next test.
                             For Each Prop As PropertyInfo In GetType(WinTweaks.My.MyProject.MyForms).GetProperties()
                                 If GetType(Form).IsAssignableFrom(Prop.PropertyType) Then Prop.SetValue(Forms, Nothing, Nothing)
                             Next
                             For Each Frm As Form In Application.OpenForms.Cast(Of Form).ToList
                                 Frm.Dispose()
                             Next
                             Done.Set()
                         End Try
                     End Sub)
            Done.Wait()
        End Using
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ' A service of the stand-in service manager. Start: 2 Automatic, 3 Manual, 4 Disabled.
    Sub AddService(Name As String, Start As Integer, ParamArray DependOn As String())
        Using Key As RegistryKey = Registry.LocalMachine.CreateSubKey(ServicesKey & "\" & Name)
            Key.SetValue("StandInName", Name)
            Key.SetValue("DisplayName", Name & " Service")
            Key.SetValue("Description", "Runs " & Name & ".")
            Key.SetValue("ImagePath", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "svchost.exe") & " -k " & Name)
            Key.SetValue("Start", Start, RegistryValueKind.DWord)
            If DependOn.Length > 0 Then Key.SetValue("DependOnService", DependOn, RegistryValueKind.MultiString)
        End Using
    End Sub

    Function Startup(Name As String) As Integer
        Return CInt(Registry.GetValue("HKEY_LOCAL_MACHINE\" & ServicesKey & "\" & Name, "Start", 0))
    End Function

    Function Status(Name As String) As ServiceProcess.ServiceControllerStatus
        Return New ServiceProcess.ServiceController(Name).Status
    End Function

    ' Sets a service's run state in the stand-in (without it, Automatic counts as Running and the rest as Stopped).
    Sub SetStatus(Name As String, State As ServiceProcess.ServiceControllerStatus)
        Registry.SetValue("HKEY_LOCAL_MACHINE\" & ServicesKey & "\" & Name, "StandInStatus", CInt(State))
    End Sub

    ' Pumps the UI thread's messages until Condition holds, and fails after Seconds.
    Sub WaitFor(Condition As Func(Of Boolean), Optional Seconds As Integer = 15)
        Dim Deadline As Date = Now.AddSeconds(Seconds)
        Do Until Condition()
            If Now > Deadline Then Throw New TimeoutException("The program did not get there in time.")
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ' Shows the home window as the program starts it, and waits until its start-up work has run.
    Function ShowMain() As FrmMain
        Dim Main As FrmMain = Forms.FrmMain
        Main.Show()
        WaitFor(Function() Main.Opacity >= 1 AndAlso Main.LblCPUUsg.Text <> "CPU usage:")
        Return Main
    End Function

    Sub CloseMain(Main As FrmMain)
        Main.Close()
        WaitFor(Function() Not Main.BWSysUsg.IsBusy AndAlso Not Main.BWDiagnostics.IsBusy)
    End Sub

    ' Answers all thirteen User Profile questions (1 Yes, 2 No).
    Sub SetProfile(Answer As Integer)
        For Each Question As String In {"Printer", "Scanner", "TabletPC", "Internet", "Network", "WirelessNet", "WinAero", "MediaCntr", "WinUpdate", "Compatibility", "WinDefender", "WinFirewall", "WinBackup"}
            Settings(Question) = Answer
        Next
    End Sub

    ' Opens a dialog by the user's click (Open) and runs Body on it once it shows, while Driver answers the others;
    ' a failure in Body fails the test, and a dialog that Body leaves open is closed. A timer of its own finds the
    ' dialog each time it opens, even when it opens again before the driver's next tick. Body runs as a message of
    ' the dialog's loop, and the dialog is hidden after it: Mono fires timers without ending its wait for a message,
    ' and its loop sees a dialog closed only when a message comes.
    Sub WithDialog(Of T As Form)(Driver As DialogDriver, Open As Action, Body As Action(Of T))
        Dim Failure As Exception = Nothing
        Dim Started As Boolean
        Using Tmr As New System.Windows.Forms.Timer With {.Interval = 50}
            AddHandler Tmr.Tick, Sub()
                                     Dim Dlg As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(Frm) Frm.Visible AndAlso Frm.Modal)
                                     If Started OrElse Dlg Is Nothing Then Exit Sub
                                     Started = True
                                     Dlg.BeginInvoke(Sub()
                                                         Try
                                                             Body(Dlg)
                                                         Catch ex As Exception
                                                             Failure = ex
                                                         Finally
                                                             If Dlg.Visible AndAlso Dlg.DialogResult = DialogResult.None Then Dlg.Close()
                                                             If Dlg.Visible Then Dlg.Hide()
                                                         End Try
                                                     End Sub)
                                 End Sub
            Tmr.Start()
            Open()
        End Using
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ' Clicks a control that has no PerformClick (a link label, a box's header) as the user's click does.
    Sub UserClick(Ctrl As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Ctrl, New Object() {EventArgs.Empty})
    End Sub

    ' Raises an event that only the user's input raises (e.g. UserEvent(List, "ColumnClick", New ColumnClickEventArgs(1))),
    ' through the control's own On<Event> method.
    Sub UserEvent(Ctrl As Control, EventName As String, Args As EventArgs)
        Ctrl.GetType.GetMethod("On" & EventName, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {Args.GetType}, Nothing).Invoke(Ctrl, New Object() {Args})
    End Sub

    ' Sets the switches that My.Application.CommandLineArgs hands the program.
    Sub SetCommandLine(ParamArray Args As String())
        GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", BindingFlags.NonPublic Or BindingFlags.Instance) _
            .SetValue(WinTweaks.My.MyProject.Application, New ObjectModel.ReadOnlyCollection(Of String)(Args), Nothing)
    End Sub

End Module

''' <summary>
''' Answers the program's modal dialogs as a user would, from a timer on the UI thread: OK on a finished
''' progress window and on the backup note, Answer on message boxes (whose texts it keeps), and OnDialog for any
''' other window that opens.
''' </summary>
Class DialogDriver
    Implements IDisposable

    Friend ReadOnly Messages As New List(Of String)
    Friend ReadOnly Progress As New List(Of String)
    Friend Answer As DialogResult = DialogResult.OK
    Friend OnDialog As Action(Of Form)
    Private ReadOnly Seen As New HashSet(Of Form)
    Private Busy As Boolean
    Private WithEvents Tmr As New System.Windows.Forms.Timer With {.Interval = 50, .Enabled = True}

    Private Sub Tmr_Tick(sender As Object, e As EventArgs) Handles Tmr.Tick
        If Busy Then Exit Sub
        Busy = True
        ' A dialog shown again is answered again.
        Seen.RemoveWhere(Function(Frm) Not Frm.Visible)
        Dim Opened As Form = Nothing
        For Each Frm As Form In Application.OpenForms.Cast(Of Form).ToList
            If Not Frm.Visible Then Continue For
            If TypeOf Frm Is FrmProgress Then
                Dim Dlg As FrmProgress = CType(Frm, FrmProgress)
                If Dlg.BtnOK.Enabled Then
                    Progress.Add(Dlg.LblProgress.Text)
                    Dlg.BtnOK.PerformClick()
                End If
            ElseIf TypeOf Frm Is FrmSnapshotNote Then
                CType(Frm, FrmSnapshotNote).BtnOK.PerformClick()
            ElseIf Frm.GetType.Name = "MessageBoxForm" Then
                Messages.Add(CStr(Frm.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Frm)))
                Frm.DialogResult = Answer
            ElseIf Frm.Modal AndAlso Seen.Add(Frm) Then
                Opened = Frm
            End If
        Next
        Busy = False
        ' The window may open dialogs of its own, which later ticks answer.
        If Opened IsNot Nothing AndAlso OnDialog IsNot Nothing Then OnDialog(Opened)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Tmr.Dispose()
    End Sub

End Class
