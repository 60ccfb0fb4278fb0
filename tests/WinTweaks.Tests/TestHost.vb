Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's code as the program runs it: on a Windows Forms thread of its own (so each test gets fresh
''' default forms), against a registry, documents folder and settings that each test starts empty.
''' </summary>
Module TestHost

    Friend ReadOnly Settings As WinTweaks.My.MySettings = WinTweaks.My.MySettings.Default
    Friend Const ServicesKey As String = "SYSTEM\CurrentControlSet\Services"

    Friend ReadOnly Property Forms As WinTweaks.My.MyProject.MyForms
        Get
            Return WinTweaks.My.MyProject.Forms
        End Get
    End Property

    Sub Run(Body As Action)
        Registry.LocalMachine.DeleteSubKeyTree(ServicesKey, False)
        Registry.CurrentUser.DeleteSubKeyTree("Software\MeltaBex", False)
        If Directory.Exists(Common.RootDir) Then Directory.Delete(Common.RootDir, True)
        Settings.Reset()
        Settings.WaitInterval = 0
        Settings.AutoUpdate = False
        Dim Failure As Exception = Nothing
        Dim UIThread As New Thread(Sub()
                                       SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext)
                                       Try
                                           Body()
                                       Catch ex As Exception
                                           Failure = ex
                                       End Try
                                       For Each Frm As Form In Application.OpenForms.Cast(Of Form).ToList
                                           Frm.Dispose()
                                       Next
                                   End Sub)
        UIThread.SetApartmentState(ApartmentState.STA)
        UIThread.Start()
        UIThread.Join()
        If Failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(Failure).Throw()
    End Sub

    ' A service of the stand-in service manager. Start: 2 Automatic, 3 Manual, 4 Disabled.
    Sub AddService(Name As String, Start As Integer, ParamArray DependOn As String())
        Using Key As RegistryKey = Registry.LocalMachine.CreateSubKey(ServicesKey & "\" & Name)
            Key.SetValue("StandInName", Name)
            Key.SetValue("DisplayName", Name & " Service")
            Key.SetValue("Description", "Runs " & Name & ".")
            Key.SetValue("ImagePath", "/nowhere/" & Name & ".exe")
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

    ' Pumps the UI thread's messages until Condition holds, and fails after Seconds.
    Sub WaitFor(Condition As Func(Of Boolean), Optional Seconds As Integer = 15)
        Dim Deadline As Date = Now.AddSeconds(Seconds)
        Do Until Condition()
            If Now > Deadline Then Throw New TimeoutException("The program did not get there in time.")
            Application.DoEvents()
            Thread.Sleep(20)
        Loop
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
