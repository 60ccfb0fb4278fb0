' Stands in for Windows' sc.exe (service control tool), only its "create" and "delete" commands.
' A service is the registry key HKLM\SYSTEM\CurrentControlSet\Services\<name>. Usage:
'   sc create NAME binpath= PATH [DisplayName= TEXT] [start= auto|demand|disabled]
'   sc delete NAME
' Success prints a line with "SUCCESS" and exits 0; failure prints a line with "FAILED" (and the
' Windows error number) and exits 1.
Imports Microsoft.Win32

Namespace ServiceControlTool

    Module Program

        Private Const ServicesPath As String = "SYSTEM\CurrentControlSet\Services"

        Function Main(args As String()) As Integer
            If args.Length >= 2 AndAlso args(0).ToLowerInvariant() = "create" Then Return Create(args)
            If args.Length = 2 AndAlso args(0).ToLowerInvariant() = "delete" Then Return Delete(args(1))
            Return Failed("", 87, "The parameter is incorrect. Usage: sc create NAME binpath= PATH [DisplayName= TEXT] [start= auto|demand|disabled] | sc delete NAME")
        End Function

        Private Function Create(args As String()) As Integer
            Dim name = args(1)
            Dim binPath As String = Nothing
            Dim displayName = name
            Dim start = 3
            ' Options come as pairs: "key=" then its value as the next argument.
            Dim i = 2
            Do While i < args.Length
                ' Windows' sc.exe also takes other options here, such as type=, depend=, obj= and
                ' error=, and the start values boot, system and delayed-auto; in this stub any key
                ' but binpath=, DisplayName= and start=, or any other start value, fails with
                ' error 87.
                If i + 1 >= args.Length OrElse Not args(i).EndsWith("=") Then Return BadOption(args(i))
                Dim value = args(i + 1)
                Select Case args(i).ToLowerInvariant()
                    Case "binpath=" : binPath = value
                    Case "displayname=" : displayName = value
                    Case "start="
                        Select Case value.ToLowerInvariant()
                            Case "auto" : start = 2
                            Case "demand" : start = 3
                            Case "disabled" : start = 4
                            Case Else : Return BadOption(args(i) & " " & value)
                        End Select
                    Case Else : Return BadOption(args(i))
                End Select
                i += 2
            Loop
            If String.IsNullOrWhiteSpace(name) OrElse name.Contains("\") OrElse name.Contains("/") Then
                Return Failed("CreateService", 123, "The service name is invalid.")
            End If
            If String.IsNullOrWhiteSpace(binPath) Then Return BadOption("binpath= (missing)")
            If FindService(name) IsNot Nothing Then Return Failed("CreateService", 1073, "The specified service already exists.")
            If DisplayNameTaken(displayName) Then Return Failed("CreateService", 1078, "The name is already in use as either a service name or a service display name.")

            Using key = Registry.LocalMachine.CreateSubKey(ServicesPath & "\" & name)
                key.SetValue("DisplayName", displayName)
                key.SetValue("ImagePath", binPath)
                key.SetValue("Start", start, RegistryValueKind.DWord)
                key.SetValue("Type", 16, RegistryValueKind.DWord)
                key.SetValue("ErrorControl", 1, RegistryValueKind.DWord)
                key.SetValue("ObjectName", "LocalSystem")
                ' Mono's registry folds key names to lower case; the stand-in controller reads the name from here.
                key.SetValue("StandInName", name)
            End Using
            Console.WriteLine("[SC] CreateService SUCCESS")
            Return 0
        End Function

        Private Function Delete(name As String) As Integer
            Dim keyName = FindService(name)
            If keyName Is Nothing Then Return Failed("OpenService", 1060, "The specified service does not exist as an installed service.")
            Using services = Registry.LocalMachine.OpenSubKey(ServicesPath, True)
                ' The key is removed at once, even for a running service, whereas Windows' sc
                ' delete only marks a service for deletion, and it goes once it has stopped and
                ' its handles are closed.
                services.DeleteSubKeyTree(keyName)
            End Using
            Console.WriteLine("[SC] DeleteService SUCCESS")
            Return 0
        End Function

        ' The subkey name of the service called name (letter case ignored), or Nothing. Only keys
        ' with a DisplayName count as services.
        Private Function FindService(name As String) As String
            Using services = Registry.LocalMachine.OpenSubKey(ServicesPath)
                If services Is Nothing OrElse String.IsNullOrEmpty(name) OrElse name.Contains("\") Then Return Nothing
                For Each subName In services.GetSubKeyNames()
                    If String.Equals(subName, name, StringComparison.OrdinalIgnoreCase) Then
                        Using key = services.OpenSubKey(subName)
                            If key IsNot Nothing AndAlso key.GetValue("DisplayName") IsNot Nothing Then Return subName
                        End Using
                    End If
                Next
            End Using
            Return Nothing
        End Function

        Private Function DisplayNameTaken(displayName As String) As Boolean
            Using services = Registry.LocalMachine.OpenSubKey(ServicesPath)
                If services Is Nothing Then Return False
                For Each subName In services.GetSubKeyNames()
                    Using key = services.OpenSubKey(subName)
                        If key IsNot Nothing AndAlso String.Equals(CStr(key.GetValue("DisplayName")), displayName, StringComparison.OrdinalIgnoreCase) Then Return True
                    End Using
                Next
            End Using
            Return False
        End Function

        Private Function BadOption(text As String) As Integer
            Return Failed("", 87, "The parameter is incorrect: " & text)
        End Function

        Private Function Failed(operation As String, code As Integer, message As String) As Integer
            Console.WriteLine("[SC] " & If(operation = "", "", operation & " ") & "FAILED " & code & ":")
            Console.WriteLine()
            Console.WriteLine(message)
            Return 1
        End Function

    End Module

End Namespace
