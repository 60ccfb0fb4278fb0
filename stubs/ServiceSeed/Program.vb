' Stands in for the services a Windows machine comes with: fills the stand-in service manager's
' registry (HKLM\SYSTEM\CurrentControlSet\Services\<name>) from services.txt beside this program, or
' from the file given as the first argument, but only when it holds no service yet (no subkey with a
' DisplayName). When services exist it changes nothing.
Imports System.IO
Imports Microsoft.Win32

Namespace ServiceSeed

    Module Program

        Private Const ServicesPath As String = "SYSTEM\CurrentControlSet\Services"

        Function Main(args As String()) As Integer
            Dim listFile = If(args.Length > 0, args(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "services.txt"))
            If HasServices() Then
                Console.WriteLine("ServiceSeed: services exist already; nothing changed.")
                Return 0
            End If
            If Not File.Exists(listFile) Then
                Console.Error.WriteLine("ServiceSeed: no list at " & listFile)
                Return 1
            End If

            Dim count = 0
            Dim lineNumber = 0
            For Each line In File.ReadAllLines(listFile)
                lineNumber += 1
                If line.Trim() = "" OrElse line.StartsWith("#") Then Continue For
                ' Name, Start, CanPause, DependOnService, DisplayName, ImagePath, Description
                Dim fields = line.Split(ControlChars.Tab)
                If fields.Length <> 7 Then
                    Console.Error.WriteLine("ServiceSeed: line " & lineNumber & " has " & fields.Length & " fields, not 7; skipped.")
                    Continue For
                End If
                Using key = Registry.LocalMachine.CreateSubKey(ServicesPath & "\" & fields(0))
                    key.SetValue("DisplayName", fields(4))
                    key.SetValue("Description", fields(6))
                    ' Windows' service host is the stand-in svchost.exe beside this program, so the Services Manager finds its company.
                    key.SetValue("ImagePath", fields(5).Replace("C:\Windows\System32\svchost.exe", Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "svchost.exe")))
                    key.SetValue("Start", StartValue(fields(1)), RegistryValueKind.DWord)
                    key.SetValue("Type", 32, RegistryValueKind.DWord)
                    key.SetValue("ErrorControl", 1, RegistryValueKind.DWord)
                    If fields(3) <> "-" Then key.SetValue("DependOnService", fields(3).Split("/"c), RegistryValueKind.MultiString)
                    ' Read by the stand-in ServiceController: the name's letter case (Mono's registry
                    ' folds key names to lower case) and whether the service can pause.
                    key.SetValue("StandInName", fields(0))
                    If fields(2).ToLowerInvariant() = "yes" Then key.SetValue("StandInCanPause", 1, RegistryValueKind.DWord)
                End Using
                count += 1
            Next
            Console.WriteLine("ServiceSeed: wrote " & count & " services.")
            Return 0
        End Function

        Private Function StartValue(text As String) As Integer
            Select Case text.ToLowerInvariant()
                Case "automatic" : Return 2
                Case "disabled" : Return 4
                Case Else : Return 3
            End Select
        End Function

        Private Function HasServices() As Boolean
            Using services = Registry.LocalMachine.OpenSubKey(ServicesPath)
                If services Is Nothing Then Return False
                For Each subName In services.GetSubKeyNames()
                    Using key = services.OpenSubKey(subName)
                        If key IsNot Nothing AndAlso key.GetValue("DisplayName") IsNot Nothing Then Return True
                    End Using
                Next
            End Using
            Return False
        End Function

    End Module

End Namespace
