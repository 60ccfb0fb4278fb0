' Stops a configurable set of Windows services and scheduled tasks to enter a game mode, and later
' restarts only what it stopped. Set_GamingOn calls Set_SrvcOff for each service and writes each
' returned "name1!" or "name0!" entry to GMFile. It can then trim process working sets and end
' groups of tasks, and marks the mode with a volatile registry value. Set_GamingOff reads the file
' back and passes each entry to Set_SrvcOn, which restarts only entries flagged 1, then deletes
' the file and the registry key. Both service helpers retarget one shared ServiceController, so
' their calls go one after another.
#Region " Imports "

Imports System.IO
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.ServiceProcess
Imports System.Threading
Imports System.Runtime.InteropServices

#End Region

Module GMode

#Region " Variables "

    'Initialize an instance of the ServiceController class for controling services
    Private SrvcCntrl As New ServiceController

    ''' <summary>
    ''' Each constant is a complete schtasks /End command, which stops a running instance of the
    ''' named task without disabling it. Set_GamingOn joins a group with " &amp; ", so cmd runs
    ''' every command in turn even when one fails, for example because its task is not running.
    ''' </summary>
    Private Const TaskMediaCntr1 As String = "schtasks /End /TN ""Microsoft\Windows\Media Center\ehDRMInit"""
    Private Const TaskMediaCntr2 As String = "schtasks /End /TN ""Microsoft\Windows\Media Center\mcupdate"""
    Private Const TaskMediaCntr3 As String = "schtasks /End /TN ""Microsoft\Windows\Media Center\OCURActivate"""
    Private Const TaskMediaCntr4 As String = "schtasks /End /TN ""Microsoft\Windows\Media Center\OCURDiscovery"""
    Private Const TaskMediaCntr5 As String = "schtasks /End /TN ""Microsoft\Windows\Media Center\UpdateRecordPath"""

    ''' <summary>
    ''' Sent only when both GMTasks and GMDefrag are set; GMDefrag is the same setting that gates
    ''' the defragmentation services.
    ''' </summary>
    Private Const TaskDefrag1 As String = "schtasks /End /TN ""Microsoft\Windows\Defrag\ManualDefrag"""
    Private Const TaskDefrag2 As String = "schtasks /End /TN ""Microsoft\Windows\Defrag\ScheduledDefrag"""

    ''' <summary>
    ''' Sent only when both GMTasks and GMDiagnostics are set, the setting that also gates DPS and
    ''' the Wdi hosts.
    ''' </summary>
    Private Const TaskDPS1 As String = "schtasks /End /TN ""Microsoft\Windows\DiskDiagnostic\Microsoft-Windows-DiskDiagnosticDataCollector"""
    Private Const TaskDPS2 As String = "schtasks /End /TN ""Microsoft\Windows\DiskDiagnostic\Microsoft-Windows-DiskDiagnosticResolver"""
    Private Const TaskDPS3 As String = "schtasks /End /TN ""Microsoft\Windows\RAC\RACAgent"""
    Private Const TaskDPS4 As String = "schtasks /End /TN ""Microsoft\Windows\WDI\ResolutionHost"""

    ''' <summary>
    ''' Sent only when both GMTasks and GMOther are set, the setting shared by the long list of
    ''' other services.
    ''' </summary>
    Private Const TaskOther1 As String = "schtasks /End /TN ""Microsoft\Windows\Active Directory Rights Management Services Client\AD RMS Rights Policy Template Management (Automated)"""
    Private Const TaskOther2 As String = "schtasks /End /TN ""Microsoft\Windows\Active Directory Rights Management Services Client\AD RMS Rights Policy Template Management (Manual)"""
    Private Const TaskOther3 As String = "schtasks /End /TN ""Microsoft\Windows\Customer Experience Improvement Program\Consolidator"""
    Private Const TaskOther4 As String = "schtasks /End /TN ""Microsoft\Windows\MobilePC\HotStart"""
    Private Const TaskOther5 As String = "schtasks /End /TN ""Microsoft\Windows\MobilePC\TMM"""
    Private Const TaskOther6 As String = "schtasks /End /TN ""Microsoft\Windows\Bluetooth\UninstallDeviceTask"""
    Private Const TaskOther7 As String = "schtasks /End /TN ""Microsoft\Windows\RemoteAssistance\RemoteAssistanceTask"""
    Private Const TaskOther8 As String = "schtasks /End /TN ""Microsoft\Windows\SystemRestore\SR"""

#End Region

#Region " API "

    '== Declaration of Dll Imports ==
    <DllImport("kernel32.dll", SetLastError:=True, CharSet:=CharSet.Auto)> _
    Private Function SetProcessWorkingSetSize(procHandle As IntPtr, min As IntPtr, max As IntPtr) As Boolean
    End Function

#End Region

#Region " Methods "

    ''' <summary>
    ''' Performs Disabling of services
    ''' </summary>
    Friend Sub Set_GamingOn()

        ' Created before anything is written, so GMFile can be opened for writing when its folder
        ' is RootDir.
        If Not Directory.Exists(RootDir) Then
            'Create the Settings Directory if it does not exist
            Directory.CreateDirectory(RootDir)
        End If

        ' Clearing the attributes first lets Delete remove a file marked read-only. A record left
        ' by an earlier Set_GamingOn that was never restored is discarded here, so Set_GamingOff
        ' will not restart those services.
        If File.Exists(GMFile) Then
            'Delete the GameMode file if it exists
            File.SetAttributes(GMFile, FileAttributes.Normal)
            File.Delete(GMFile)
        End If

        ' Encoding.Default must match the StreamReader in Set_GamingOff, or the names read back
        ' could differ.
        Dim SvrsDisabled As New StreamWriter(GMFile, False, System.Text.Encoding.Default)

        ' Each line is one entry from Set_SrvcOff plus a line break. If Spooler runs and GMPrinter
        ' is on, the line is "Spooler1!"; if GMPrinter is off, it is "Spooler0!". The second
        ' argument names the group setting, so one setting governs several services. Set_GamingOff
        ' restarts entries in the same order they were stopped here.
        With SvrsDisabled
            .WriteLine(Set_SrvcOff("Spooler", "GMPrinter"))
            .WriteLine(Set_SrvcOff("stisvc", "GMScanner"))
            .WriteLine(Set_SrvcOff("TabletInputService", "GMTabletPC"))
            .WriteLine(Set_SrvcOff("themes", "GMThemes"))
            .WriteLine(Set_SrvcOff("UxSms", "GMAero"))

            .WriteLine(Set_SrvcOff("Browser", "GMNetwork"))
            .WriteLine(Set_SrvcOff("fdPHost", "GMNetwork"))
            .WriteLine(Set_SrvcOff("FDResPub", "GMNetwork"))
            .WriteLine(Set_SrvcOff("LanmanServer", "GMNetwork"))
            .WriteLine(Set_SrvcOff("lmhosts", "GMNetwork"))

            .WriteLine(Set_SrvcOff("WSearch", "GMWinSearch"))

            .WriteLine(Set_SrvcOff("Mcx2Svc", "GMMediaCntr"))
            .WriteLine(Set_SrvcOff("ehRecvr", "GMMediaCntr"))
            .WriteLine(Set_SrvcOff("ehSched", "GMMediaCntr"))
            .WriteLine(Set_SrvcOff("ehstart", "GMMediaCntr"))

            .WriteLine(Set_SrvcOff("wuauserv", "GMWinUpdate"))
            .WriteLine(Set_SrvcOff("TrustedInstaller", "GMWinUpdate"))
            .WriteLine(Set_SrvcOff("BITS", "GMWinUpdate"))

            .WriteLine(Set_SrvcOff("defragsvc", "GMDefrag"))
            .WriteLine(Set_SrvcOff("svsvc", "GMDefrag"))

            .WriteLine(Set_SrvcOff("DPS", "GMDiagnostics"))
            .WriteLine(Set_SrvcOff("WdiServiceHost", "GMDiagnostics"))
            .WriteLine(Set_SrvcOff("WdiSystemHost", "GMDiagnostics"))

            .WriteLine(Set_SrvcOff("AeLookupSvc", "GMOther"))
            .WriteLine(Set_SrvcOff("ALG", "GMOther"))
            .WriteLine(Set_SrvcOff("AppMgmt", "GMOther"))
            .WriteLine(Set_SrvcOff("CertPropSvc", "GMOther"))
            .WriteLine(Set_SrvcOff("DFSR", "GMOther"))
            .WriteLine(Set_SrvcOff("TrkWks", "GMOther"))
            .WriteLine(Set_SrvcOff("MSDTC", "GMOther"))
            .WriteLine(Set_SrvcOff("FAX", "GMOther"))
            .WriteLine(Set_SrvcOff("hkmsvc", "GMOther"))
            .WriteLine(Set_SrvcOff("hidserv", "GMOther"))
            .WriteLine(Set_SrvcOff("IKEEXT", "GMOther"))
            .WriteLine(Set_SrvcOff("UI0Detect", "GMOther"))
            .WriteLine(Set_SrvcOff("SharedAccess", "GMOther"))
            .WriteLine(Set_SrvcOff("iphlpsvc", "GMOther"))
            .WriteLine(Set_SrvcOff("PolicyAgent", "GMOther"))
            .WriteLine(Set_SrvcOff("KtmRm", "GMOther"))
            .WriteLine(Set_SrvcOff("lltdsvc", "GMOther"))
            .WriteLine(Set_SrvcOff("MSiSCSI", "GMOther"))
            .WriteLine(Set_SrvcOff("NetTcpPortSharing", "GMOther"))
            .WriteLine(Set_SrvcOff("Netlogon", "GMOther"))
            .WriteLine(Set_SrvcOff("napagent", "GMOther"))
            .WriteLine(Set_SrvcOff("CscService", "GMOther"))
            .WriteLine(Set_SrvcOff("WPCSvc", "GMOther"))
            .WriteLine(Set_SrvcOff("PNRPsvc", "GMOther"))
            .WriteLine(Set_SrvcOff("p2psvc", "GMOther"))
            .WriteLine(Set_SrvcOff("p2pimsvc", "GMOther"))
            .WriteLine(Set_SrvcOff("IPBusEnum", "GMOther"))
            .WriteLine(Set_SrvcOff("PNRPAutoReg", "GMOther"))
            .WriteLine(Set_SrvcOff("WPDBusEnum", "GMOther"))
            .WriteLine(Set_SrvcOff("wercplsupport", "GMOther"))
            .WriteLine(Set_SrvcOff("ProtectedStorage", "GMOther"))
            .WriteLine(Set_SrvcOff("QWAVE", "GMOther"))
            .WriteLine(Set_SrvcOff("RemoteRegistry", "GMOther"))
            .WriteLine(Set_SrvcOff("RemoteAccess", "GMOther"))
            .WriteLine(Set_SrvcOff("LanmanServer", "GMOther"))
            .WriteLine(Set_SrvcOff("ShellHWDetection", "GMOther"))
            .WriteLine(Set_SrvcOff("SCardSvr", "GMOther"))
            .WriteLine(Set_SrvcOff("SCPolicySvc", "GMOther"))
            .WriteLine(Set_SrvcOff("SNMPTRAP", "GMOther"))
            .WriteLine(Set_SrvcOff("TermService", "GMOther"))
            .WriteLine(Set_SrvcOff("SessionEnv", "GMOther"))
            .WriteLine(Set_SrvcOff("UmRdpService", "GMOther"))
            .WriteLine(Set_SrvcOff("vds", "GMOther"))
            .WriteLine(Set_SrvcOff("VSS", "GMOther"))
            .WriteLine(Set_SrvcOff("WebClient", "GMOther"))
            .WriteLine(Set_SrvcOff("idsvc", "GMOther"))
            .WriteLine(Set_SrvcOff("WcsPlugInService", "GMOther"))
            .WriteLine(Set_SrvcOff("wcncsvc", "GMOther"))
            .WriteLine(Set_SrvcOff("WerSvc", "GMOther"))
            .WriteLine(Set_SrvcOff("WinRM", "GMOther"))
            .WriteLine(Set_SrvcOff("W32Time", "GMOther"))
            .WriteLine(Set_SrvcOff("WinHttpAutoProxySvc", "GMOther"))
            .WriteLine(Set_SrvcOff("wlidsvc", "GMOther"))
            .WriteLine(Set_SrvcOff("wercplsupport", "GMOther"))
            .WriteLine(Set_SrvcOff("vmickvpexchange", "GMOther"))
            .WriteLine(Set_SrvcOff("fhsvc", "GMOther"))

            ' Closing flushes the record before the slower steps below, so the file is complete
            ' even if a later step throws.
            .Close()
        End With

        'Defragment memory of processes
        If My.Settings.GMMemDefrag Then
            ' Processes whose handle cannot be opened throw from p.Handle. The empty Catch skips
            ' them and the loop continues.
            For Each p As Process In Process.GetProcesses()
                Try
                    ' Passing -1 as both minimum and maximum asks Windows to remove as many pages
                    ' as possible from the process working set. The pages are paged back in when
                    ' next used.
                    SetProcessWorkingSetSize(p.Handle, New IntPtr(-1), New IntPtr(-1))
                Catch ex As Exception

                End Try
                ' Dispose sits outside the Try, so each Process object from GetProcesses is
                ' released, including those whose handle threw.
                p.Dispose()
            Next
        End If

        'Disable tasks
        If My.Settings.GMTasks Then
            ' A group runs only if its own setting is also on. SendCommand returns at once, so the
            ' tasks may still be ending during the wait below.
            Try
                If My.Settings.GMMediaCntr Then
                    SendCommand(TaskMediaCntr1 & " & " & TaskMediaCntr2 & " & " & TaskMediaCntr3 & " & " & TaskMediaCntr4 & " & " & TaskMediaCntr5, "")
                End If

                If My.Settings.GMDefrag Then
                    SendCommand(TaskDefrag1 & " & " & TaskDefrag2, "")
                End If

                If My.Settings.GMDiagnostics Then
                    SendCommand(TaskDPS1 & " & " & TaskDPS2 & " & " & TaskDPS3 & " & " & TaskDPS4, "")
                End If

                If My.Settings.GMOther Then
                    SendCommand(TaskOther1 & " & " & TaskOther2 & " & " & TaskOther3 & " & " & TaskOther4 & " & " & TaskOther5 & " & " & TaskOther6 & " & " & TaskOther7 & " & " & TaskOther8, "")
                End If
            Catch ex As Exception

            End Try
        End If

        'Performe Wait Procedure
        Thread.Sleep(My.Settings.WaitInterval)

        'Set GameMode Registry Value
        Dim GameModeKey As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\MeltaBex\WinTweaks\GameMode", RegistryKeyPermissionCheck.ReadWriteSubTree, RegistryOptions.Volatile)
        GameModeKey.OpenSubKey("Software\MeltaBex\WinTweaks\GameMode", True)
        ' The key was created with RegistryOptions.Volatile, so it lives only in memory and is
        ' gone after a restart, while GMFile stays on disk. The DWORD value 1 marks game mode as
        ' on.
        GameModeKey.SetValue("GameMode", 1, RegistryValueKind.DWord)
        GameModeKey.Close()
    End Sub

    ''' <summary>
    ''' Performs enabling of the services
    ''' </summary>
    Friend Sub Set_GamingOff()

        ' Without GMFile nothing is restarted, but the wait and the registry cleanup below still
        ' run.
        If File.Exists(GMFile) Then
            Dim SvrsDisabled As New StreamReader(GMFile, System.Text.Encoding.Default)
            ' Splitting on '!' turns "Spooler1!\r\nstisvc0!\r\n" into "Spooler1", "\r\nstisvc0"
            ' and "\r\n". The line breaks from WriteLine stay attached to the next piece.
            Dim SvrsToEnable As String() = SvrsDisabled.ReadToEnd.Split("!"c)
            Dim SvrName As String
            Dim SvrSetting As String

            SvrsDisabled.Close()

            For i As Integer = 0 To SvrsToEnable.Length - 1
                ' Trim removes those line breaks, giving "Spooler1", "stisvc0" and an empty tail.
                SvrSetting = SvrsToEnable(i).Trim
                ' Entries shorter than two characters are skipped, since a name needs at least one
                ' character plus the flag. This includes the empty tail after the last '!'.
                If SvrSetting.Length - 1 > 0 Then
                    ' The last character is the flag, so "Spooler1" gives the name "Spooler". The
                    ' whole entry is passed on so Set_SrvcOn can check the flag.
                    SvrName = SvrSetting.Substring(0, SvrSetting.Length - 1)
                    Set_SrvcOn(SvrName, SvrSetting)
                End If
            Next

            'Delete the GameMode file
            File.SetAttributes(GMFile, FileAttributes.Normal)
            ' The file is deleted only after the loop, so if the loop throws, the file remains for
            ' another attempt.
            File.Delete(GMFile)
        End If

        'Performe Wait Procedure
        Thread.Sleep(My.Settings.WaitInterval)

        'Delete GameMode Registry key
        Dim WinTweaksKey As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\MeltaBex\WinTweaks", True)
        ' The parent key is missing if game mode was never set. DeleteSubKey with False does not
        ' throw when GameMode itself is absent.
        If WinTweaksKey IsNot Nothing Then
            WinTweaksKey.DeleteSubKey("GameMode", False)
        End If
    End Sub

    ''' <summary>
    ''' Executes output command line
    ''' </summary>
    ''' <param name="CommandStr">Command to be executed</param>
    ''' <param name="Arguments">Parameters needed or passed onto command</param>
    Private Sub SendCommand(ByVal CommandStr As String, ByVal Arguments As String)

        ' Shell returns without waiting, so the commands may still be running when the caller
        ' continues.
        Shell("cmd.exe /c " & CommandStr & " " & Arguments, AppWinStyle.Hide)

    End Sub

#Region " Fn Set Service On/Off "

    ''' <summary>
    ''' Returns the entry Set_GamingOn writes for one service: the name plus "1!" if this call sent
    ''' it Stop, otherwise "0!", followed by any running dependents flagged with 1. It stops only
    ''' services that are running or starting and whose group setting is on.
    ''' </summary>
    Private Function Set_SrvcOff(ByVal SrvcName As String, ByVal SrvcSetting As String) As String
        ' SrvcSetting is a settings name such as "GMNetwork"; its value is read by name and
        ' converted with CBool.
        If CBool(My.Settings.Item(SrvcSetting)) Then
            Try
                ' Reading CanPauseAndContinue makes the controller look up the service. A name not
                ' installed on this machine therefore throws here and is recorded with 0, instead
                ' of failing later on Status.
                SrvcCntrl.ServiceName = SrvcName
                Dim Connected As Boolean = SrvcCntrl.CanPauseAndContinue
            Catch ex As Exception
                Return SrvcName & "0!"
            End Try

            ' Services that are stopped, paused or already stopping get 0, so Set_GamingOff leaves
            ' them as it found them.
            If SrvcCntrl.Status = ServiceControllerStatus.Running OrElse SrvcCntrl.Status = ServiceControllerStatus.StartPending Then
                ' Stop also stops the services that depend on this one, so those not stopped yet
                ' are recorded with 1 after it and Set_GamingOff starts them again.
                Dim Dependents As String = ""
                Try
                    For Each Dependent As ServiceController In SrvcCntrl.DependentServices
                        If Dependent.Status <> ServiceControllerStatus.Stopped Then Dependents &= Dependent.ServiceName & "1!"
                    Next
                    SrvcCntrl.Stop()
                    ' The wait is only one second. A service still stopping after that has been
                    ' sent Stop all the same, so it is recorded with 1 too.
                    SrvcCntrl.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(1))
                    Return SrvcName & "1!" & Dependents
                Catch ex As System.ServiceProcess.TimeoutException
                    Return SrvcName & "1!" & Dependents
                Catch ex As Exception
                    ' Any other failure, such as lacking rights to stop the service, records 0 and
                    ' drops the dependents, so none of them is restarted later.
                    Return SrvcName & "0!"
                End Try
            Else
                Return SrvcName & "0!"
            End If
        Else
            Return SrvcName & "0!"
        End If
    End Function

    Private Sub Set_SrvcOn(ByVal SrvcName As String, ByVal SrvcSetting As String)
        ' The case-insensitive comparison needs the entry to be exactly the name plus "1".
        ' "Spooler1" starts Spooler, while "Spooler0" does nothing.
        If String.Compare(SrvcSetting, SrvcName & "1", True) = 0 Then
            Try
                SrvcCntrl.ServiceName = SrvcName
                ' As in Set_SrvcOff, this forces the lookup, so a service that no longer exists
                ' ends the call quietly.
                Dim Connected As Boolean = SrvcCntrl.CanPauseAndContinue
            Catch ex As Exception
                Exit Sub
            End Try

            ' A service that was started by other means in the meantime is left alone.
            If SrvcCntrl.Status = ServiceControllerStatus.Stopped OrElse SrvcCntrl.Status = ServiceControllerStatus.StopPending Then
                Try
                    SrvcCntrl.Start()
                    ' The one-second wait and its timeout fall inside the Try, so a slow service
                    ' keeps starting after this returns.
                    SrvcCntrl.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(1))
                Catch ex As Exception
                    'have to start them manualy
                End Try
            End If
            ' Close releases what the controller holds for this service. Each helper sets
            ' ServiceName again before its next use.
            SrvcCntrl.Close()
        End If
    End Sub

#End Region

#End Region

End Module
