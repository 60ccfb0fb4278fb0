' Stands in for the ServiceControllerEx library: a ServiceController that also reads and writes a
' service's startup type (the Start value of its registry key) and reads its Description. It takes
' the same lock as the stand-in ServiceController, GetType(ServiceController), because Mono's
' registry misbehaves when threads use it at once.
Imports System.ServiceProcess
Imports Microsoft.Win32

Namespace ServiceControllerEx

    Public Class ServiceControllerEx
        Inherits ServiceController

        Private Const ServicesKey As String = "HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\"

        Public Sub New()
        End Sub

        Public Sub New(name As String)
            MyBase.New(name)
        End Sub

        ''' <summary>"Automatic", "Manual" or "Disabled" (Start 2, 3, 4; any other Start reads as "Manual").
        ''' Using it on a name that is no service throws InvalidOperationException, and so does setting it
        ''' on a service whose DWord "StandInLocked" is not 0 (one the user lacks the rights to change).</summary>
        Public Property StartupType As String
            Get
                SyncLock GetType(ServiceController)
                    CheckService()
                    Select Case CInt(Registry.GetValue(ServicesKey & ServiceName, "Start", 3))
                        Case 2 : Return "Automatic"
                        Case 4 : Return "Disabled"
                        Case Else : Return "Manual"
                    End Select
                End SyncLock
            End Get
            Set(value As String)
                Dim start As Integer
                Select Case If(value, "").ToLowerInvariant()
                    Case "automatic" : start = 2
                    Case "manual" : start = 3
                    Case "disabled" : start = 4
                    Case Else : Throw New ArgumentException("StartupType must be Automatic, Manual or Disabled.", NameOf(value))
                End Select
                SyncLock GetType(ServiceController)
                    CheckService()
                    If CInt(Registry.GetValue(ServicesKey & ServiceName, "StandInLocked", 0)) <> 0 Then
                        Throw New InvalidOperationException("Cannot change the startup of service " & ServiceName & " on computer '.': access is denied.")
                    End If
                    Registry.SetValue(ServicesKey & ServiceName, "Start", start, RegistryValueKind.DWord)
                End SyncLock
            End Set
        End Property

        ''' <summary>The service's Description value, "" when it has none.</summary>
        Public ReadOnly Property Description As String
            Get
                SyncLock GetType(ServiceController)
                    CheckService()
                    Return CStr(If(Registry.GetValue(ServicesKey & ServiceName, "Description", ""), ""))
                End SyncLock
            End Get
        End Property

        ' Reading DisplayName throws InvalidOperationException when the name is no service.
        Private Sub CheckService()
            Dim unused = DisplayName
        End Sub

    End Class

End Namespace
