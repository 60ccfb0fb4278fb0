' Stands in for System.ServiceProcess.ServiceController of the .NET Framework, whose Windows service
' manager Mono lacks. A service is a key HKLM\SYSTEM\CurrentControlSet\Services\<name> that has a
' DisplayName. Its run state lives in that key too, as the DWord value "StandInStatus" (a
' ServiceControllerStatus number); without it a service counts as Running when Start is 2
' (Automatic) and Stopped otherwise. "StandInCanPause" (DWord, not 0) marks a service that can
' pause, and "StandInName" keeps the name's letter case, which Mono's registry folds to lower case.
' State changes are immediate. The object holds nothing but the name, so one instance can be shared
' across threads and reused after Close. Mono's registry loses or misreads values when threads use
' it at once, so every member works under one lock, the type object GetType(ServiceController),
' which ServiceControllerEx takes as well.
Imports Microsoft.Win32

Namespace System.ServiceProcess

    Public Enum ServiceControllerStatus
        Stopped = 1
        StartPending = 2
        StopPending = 3
        Running = 4
        ContinuePending = 5
        PausePending = 6
        Paused = 7
    End Enum

    ''' <summary>Thrown by WaitForStatus when the service does not reach the state in time.</summary>
    Public Class TimeoutException
        Inherits Global.System.Exception

        Public Sub New(message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class ServiceController

        Private Const ServicesPath As String = "SYSTEM\CurrentControlSet\Services"
        Private Const StatusValue As String = "StandInStatus"
        Private Const CanPauseValue As String = "StandInCanPause"
        Private Const NameValue As String = "StandInName"
        Private Shared ReadOnly RegistryLock As Object = GetType(ServiceController)

        Private _serviceName As String = ""

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            ServiceName = name
        End Sub

        ''' <summary>Setting it retargets the controller; nothing is checked until a member is used.</summary>
        Public Property ServiceName As String
            Get
                Return _serviceName
            End Get
            Set(value As String)
                If value Is Nothing Then Throw New ArgumentNullException(NameOf(value))
                _serviceName = value
            End Set
        End Property

        Public ReadOnly Property DisplayName As String
            Get
                SyncLock RegistryLock
                    Using key = OpenKey(False)
                        Return CStr(key.GetValue("DisplayName"))
                    End Using
                End SyncLock
            End Get
        End Property

        Public ReadOnly Property Status As ServiceControllerStatus
            Get
                SyncLock RegistryLock
                    Using key = OpenKey(False)
                        Dim value = key.GetValue(StatusValue)
                        If value IsNot Nothing Then Return CType(CInt(value), ServiceControllerStatus)
                        If CInt(key.GetValue("Start", 3)) = 2 Then Return ServiceControllerStatus.Running
                        Return ServiceControllerStatus.Stopped
                    End Using
                End SyncLock
            End Get
        End Property

        Public ReadOnly Property CanPauseAndContinue As Boolean
            Get
                SyncLock RegistryLock
                    Using key = OpenKey(False)
                        Return CInt(key.GetValue(CanPauseValue, 0)) <> 0
                    End Using
                End SyncLock
            End Get
        End Property

        ''' <summary>The services named in this one's DependOnService value (names that are no service are left out).</summary>
        Public ReadOnly Property ServicesDependedOn As ServiceController()
            Get
                SyncLock RegistryLock
                    Dim result As New List(Of ServiceController)
                    For Each name In DependsOn(_serviceName)
                        If IsService(name) Then result.Add(New ServiceController(name))
                    Next
                    Return result.ToArray()
                End SyncLock
            End Get
        End Property

        ''' <summary>The services whose DependOnService value names this one.</summary>
        Public ReadOnly Property DependentServices As ServiceController()
            Get
                SyncLock RegistryLock
                    Dim ownName = _serviceName
                    OpenKey(False).Close()
                    Dim result As New List(Of ServiceController)
                    For Each other In GetServices()
                        If DependsOn(other.ServiceName).Any(Function(name) String.Equals(name, ownName, StringComparison.OrdinalIgnoreCase)) Then
                            result.Add(other)
                        End If
                    Next
                    Return result.ToArray()
                End SyncLock
            End Get
        End Property

        ''' <summary>Starts the stopped services this one depends on, then this one. Fails when it is not stopped or is Disabled.</summary>
        Public Sub Start()
            SyncLock RegistryLock
                If Status <> ServiceControllerStatus.Stopped Then Fail("start", "it is not stopped")
                Using key = OpenKey(False)
                    If CInt(key.GetValue("Start", 3)) = 4 Then Fail("start", "it is disabled")
                End Using
                SetStatus(ServiceControllerStatus.StartPending)
                Try
                    For Each dependency In ServicesDependedOn
                        If dependency.Status = ServiceControllerStatus.Stopped Then dependency.Start()
                    Next
                Catch
                    SetStatus(ServiceControllerStatus.Stopped)
                    Throw
                End Try
                SetStatus(ServiceControllerStatus.Running)
            End SyncLock
        End Sub

        ''' <summary>Stops the services that depend on this one, then this one. Fails when it is already stopped.</summary>
        Public Sub [Stop]()
            SyncLock RegistryLock
                Dim current = Status
                If current = ServiceControllerStatus.Stopped OrElse current = ServiceControllerStatus.StopPending Then
                    Fail("stop", "it is not running")
                End If
                SetStatus(ServiceControllerStatus.StopPending)
                Try
                    For Each dependent In DependentServices
                        Dim state = dependent.Status
                        If state <> ServiceControllerStatus.Stopped AndAlso state <> ServiceControllerStatus.StopPending Then dependent.Stop()
                    Next
                Catch
                    SetStatus(current)
                    Throw
                End Try
                SetStatus(ServiceControllerStatus.Stopped)
            End SyncLock
        End Sub

        Public Sub Pause()
            SyncLock RegistryLock
                If Not CanPauseAndContinue Then Fail("pause", "it cannot pause")
                If Status <> ServiceControllerStatus.Running Then Fail("pause", "it is not running")
                SetStatus(ServiceControllerStatus.Paused)
            End SyncLock
        End Sub

        Public Sub [Continue]()
            SyncLock RegistryLock
                If Not CanPauseAndContinue Then Fail("continue", "it cannot pause")
                If Status <> ServiceControllerStatus.Paused Then Fail("continue", "it is not paused")
                SetStatus(ServiceControllerStatus.Running)
            End SyncLock
        End Sub

        ''' <summary>Waits until Status equals the given one; throws TimeoutException when the time runs out.</summary>
        Public Sub WaitForStatus(desiredStatus As ServiceControllerStatus, timeout As TimeSpan)
            Dim clock = Diagnostics.Stopwatch.StartNew()
            Do Until Status = desiredStatus
                If clock.Elapsed >= timeout Then
                    Throw New TimeoutException("Service " & _serviceName & " did not reach " & desiredStatus.ToString() & " in time.")
                End If
                Threading.Thread.Sleep(50)
            Loop
        End Sub

        ''' <summary>Holds nothing to release; the controller stays usable (set ServiceName and go on).</summary>
        Public Sub Close()
        End Sub

        ''' <summary>Every subkey of ...\Services that has a DisplayName, sorted by name.</summary>
        Public Shared Function GetServices() As ServiceController()
            Dim result As New List(Of ServiceController)
            SyncLock RegistryLock
                Using services = Registry.LocalMachine.OpenSubKey(ServicesPath)
                    If services IsNot Nothing Then
                        For Each subName In services.GetSubKeyNames()
                            Using key = services.OpenSubKey(subName)
                                If key IsNot Nothing AndAlso key.GetValue("DisplayName") IsNot Nothing Then
                                    result.Add(New ServiceController(CStr(key.GetValue(NameValue, subName))))
                                End If
                            End Using
                        Next
                    End If
                End Using
            End SyncLock
            result.Sort(Function(a, b) String.Compare(a.ServiceName, b.ServiceName, StringComparison.OrdinalIgnoreCase))
            Return result.ToArray()
        End Function

        ' Opens this service's key, or throws InvalidOperationException when the name is no service.
        Private Function OpenKey(writable As Boolean) As RegistryKey
            Dim key = OpenService(_serviceName, writable)
            If key Is Nothing Then
                Throw New InvalidOperationException("Service " & _serviceName & " was not found on computer '.'.")
            End If
            Return key
        End Function

        ' The key of the service called name (letter case does not matter), or Nothing when it is no service.
        Private Shared Function OpenService(name As String, writable As Boolean) As RegistryKey
            If String.IsNullOrEmpty(name) OrElse name.Contains("\") Then Return Nothing
            Dim key = Registry.LocalMachine.OpenSubKey(ServicesPath & "\" & name, writable)
            If key IsNot Nothing AndAlso key.GetValue("DisplayName") Is Nothing Then
                key.Close()
                Return Nothing
            End If
            Return key
        End Function

        Private Shared Function IsService(name As String) As Boolean
            Dim key = OpenService(name, False)
            If key Is Nothing Then Return False
            key.Close()
            Return True
        End Function

        ' The names in a service's DependOnService value (none when it has none).
        Private Shared Function DependsOn(name As String) As String()
            Using key = OpenService(name, False)
                If key Is Nothing Then Throw New InvalidOperationException("Service " & name & " was not found on computer '.'.")
                Dim value = key.GetValue("DependOnService")
                If TypeOf value Is String() Then Return CType(value, String())
                If TypeOf value Is String Then Return New String() {CStr(value)}
                Return New String() {}
            End Using
        End Function

        Private Sub SetStatus(newStatus As ServiceControllerStatus)
            Using key = OpenKey(True)
                key.SetValue(StatusValue, CInt(newStatus), RegistryValueKind.DWord)
            End Using
        End Sub

        Private Sub Fail(action As String, reason As String)
            Throw New InvalidOperationException("Cannot " & action & " service " & _serviceName & " on computer '.': " & reason & ".")
        End Sub

    End Class

End Namespace
