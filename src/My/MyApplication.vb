' Handles two application-level events. When another launch is attempted, the running instance
' restores its main form and turns the new launch's first argument into a click on the matching
' link or menu item, which opens that section. When an exception goes unhandled, the user is asked
' whether to see details. On yes, a text report with the application info, the exception and the
' loaded assemblies is written to the reports folder and opened. In both cases the application
' keeps running.
Namespace My

    Partial Friend Class MyApplication

        Private Sub MyApplication_StartupNextInstance(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            ' Any window state other than Normal, such as minimized, is reset so the forwarded
            ' action shows on screen.
            If My.Forms.FrmMain.WindowState <> FormWindowState.Normal Then
                My.Forms.FrmMain.WindowState = FormWindowState.Normal
            End If
            ' ToLower makes the switch match case-insensitively. A launch with no arguments makes
            ' CommandLine(0) throw, and the empty Catch turns that into a no-op, so that launch
            ' only restores the window.
            Try
                If e.CommandLine(0).ToLower = "/diagnostics" Then
                    My.Forms.FrmMain.LnkDiagnostics.PerformClick()
                ElseIf e.CommandLine(0).ToLower = "/autotuneup" Then
                    My.Forms.FrmMain.LnkAutoTuneUp.PerformClick()
                ElseIf e.CommandLine(0).ToLower = "/manualtuneup" Then
                    My.Forms.FrmMain.LnkManualTuneUp.PerformClick()
                ElseIf e.CommandLine(0).ToLower = "/gamemode" Then
                    My.Forms.FrmMain.LnkGameMode.PerformClick()
                ElseIf e.CommandLine(0).ToLower = "/profiles" Then
                    My.Forms.FrmMain.LnkProfiles.PerformClick()
                ElseIf e.CommandLine(0).ToLower = "/manager" Then
                    My.Forms.FrmMain.LnkManager.PerformClick()
                ElseIf e.CommandLine(0).ToLower = "/userprofile" Then
                    My.Forms.FrmMain.ItmUserProfile.PerformClick()
                End If
            Catch ex As Exception
            End Try
        End Sub

        Private Sub MyApplication_UnhandledException(ByVal sender As Object, ByVal e As Microsoft.VisualBasic.ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            ' Answering No skips the report but still reaches the ExitApplication line at the end.
            If MessageBox.Show("An exception has occurred in WinTweaks." & vbCrLf & "Do you want to open this exception's details?", My.Application.Info.Description, MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, Nothing, False) = DialogResult.Yes Then
                If Not IO.Directory.Exists(WinTweaks.Common.ReportsDir) Then
                    IO.Directory.CreateDirectory(WinTweaks.Common.ReportsDir)
                End If
                Dim FilePath As String
                Dim Rnd As New Random
                Dim Writer As IO.StreamWriter
                Dim i As Integer
                ' The name carries a random number from 0 to 9999, for example Error_4821.txt.
                ' Because append is False, an earlier report with the same name is overwritten.
                FilePath = WinTweaks.Common.ReportsDir & "Error_" & Rnd.Next(0, 10000).ToString & ".txt"
                Writer = New IO.StreamWriter(FilePath, False, System.Text.Encoding.Default)
                With Writer
                    .WriteLine("Please, send this error report to support@vendor.example")
                    .WriteLine("Application name: " & My.Application.Info.AssemblyName)
                    .WriteLine("Product name: " & My.Application.Info.ProductName)
                    .WriteLine("Application version: " & My.Application.Info.Version.ToString)
                    .WriteLine(New String("-"c, 100))
                    .WriteLine(e.Exception)
                    .WriteLine(New String("-"c, 100))
                    .WriteLine("[Load Assemblies]")
                    .WriteLine()
                    For i = 0 To My.Application.Info.LoadedAssemblies.Count - 1
                        .WriteLine(My.Application.Info.LoadedAssemblies(i).FullName)
                    Next
                    .Close()
                End With
                Try
                    ' Opens the report in the program associated with .txt files. Any failure to
                    ' launch is ignored.
                    Process.Start(FilePath)
                Catch ex As Exception
                End Try
            End If
            ' Setting this to False keeps the application open after the exception instead of
            ' letting it shut down.
            e.ExitApplication = False
        End Sub

    End Class

End Namespace
