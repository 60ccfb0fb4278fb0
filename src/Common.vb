' Shared helpers that save, read and apply Windows service startup settings, plus checks on user
' input and stored settings. Snapshot and profile files are plain text whose fields each end with
' "!": a version mark, a description, a time, then one entry per service made of its name followed
' by a one-digit code taken from the registry Start value through Get_SrvcStartup.
' Apply_SrvcProfile splits such a file on "!", skips the three header fields, and passes each
' entry to Apply_ProfileSetting, which drives the single shared SrvcCntrl and closes it after
' every service. Diagnostics compare each service's current startup with the Automatic or Disabled
' state that the user's answers in My.Settings want, and rate the number of differences. Game Mode
' state is read from the current user's registry.
Imports System.IO
Imports System.Text
Imports System.ServiceProcess

Module Common

#Region " Global Variables "

    Friend SrvcReport As String
    ''' <summary>
    ''' One controller reused for every service: Apply_ProfileSetting points it at a service by
    ''' setting ServiceName and closes it before returning, so calls must not run at the same time.
    ''' </summary>
    Private SrvcCntrl As New ServiceControllerEx.ServiceControllerEx()

    'Initialize the commonly used directories.
    Friend ReadOnly RootDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\MeltaBex\WinTweaks"
    ''' <summary>
    ''' These folder paths end with a separator, so callers append a bare file name; RootDir has
    ''' none.
    ''' </summary>
    Friend ReadOnly SnapshotsDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\MeltaBex\WinTweaks\Snapshots\"
    Friend ReadOnly ProfilesDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\MeltaBex\WinTweaks\Profiles\"
    Friend ReadOnly ReportsDir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\MeltaBex\WinTweaks\Reports\"
    Friend ReadOnly GMFile As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\MeltaBex\WinTweaks\game_mode"

#End Region

#Region " Snapshots "

    'Create automatic internal temp Snapshot file.
    Friend Sub Create_AutoSnapshot()

        Dim FileName As String
        Dim Rnd As New Random()
        ' The number runs from 0 to 9999, so a name such as "Snapshot_427.wss" can repeat across
        ' runs.
        FileName = "Snapshot_" & Rnd.Next(0, 10000).ToString & ".wss"
        Dim FilePath As String = SnapshotsDir & FileName

        ' A file left with the same name is overwritten: its attributes are reset first because
        ' File.Delete throws on a read-only file.
        If File.Exists(FilePath) Then
            File.SetAttributes(FilePath, FileAttributes.Normal)
            File.Delete(FilePath)
        End If

        ' Only the file name is passed; Create_Snapshot prepends SnapshotsDir itself.
        Create_Snapshot(FileName, "Automatic Services Backup")

    End Sub

    'Create user defined Snapshot file based on snapfile and snapdesc.
    Friend Sub Create_Snapshot(ByVal SnapshotFile As String, ByVal SnapshotDescription As String)

        ' The folder must exist before the StreamWriter opens, or opening the file throws.
        If Not Directory.Exists(SnapshotsDir) Then
            Directory.CreateDirectory(SnapshotsDir)
        End If

        ' False truncates any existing file; Encoding.Default is the same encoding
        ' Apply_SrvcProfile reads with.
        Dim SW As New StreamWriter(SnapshotsDir & SnapshotFile, False, Encoding.Default)

        Dim Services() As ServiceProcess.ServiceController

        With SW

            ' Three header fields, each closed by "!", which is why Apply_SrvcProfile starts
            ' reading entries at index 3.
            .WriteLine("2.0!")
            .WriteLine(SnapshotDescription & "!")
            .WriteLine(My.Computer.Clock.LocalTime.ToString & "!")

            Services = ServiceProcess.ServiceController.GetServices()

            For Each Service As ServiceProcess.ServiceController In Services
                ' For example, Spooler with a Start value of 2 is written as "Spooler1!".
                .WriteLine(Service.ServiceName & Get_SrvcStatus(Service.ServiceName))
            Next

            .Close()

        End With

    End Sub

    'Return the startup mode of a specific service in plain text format for the SnapShot.
    Private Function Get_SrvcStatus(ByVal SrvcName As String) As String

        ' Maps registry Start values to snapshot codes: 2 (also used for delayed start) gives 1, 3
        ' gives 2, 4 gives 3.
        If Get_SrvcStartup(SrvcName) = 2 Then Return "1!" 'Automatic (Delayed Start and Full Automatic)
        If Get_SrvcStartup(SrvcName) = 3 Then Return "2!" 'Manual
        If Get_SrvcStartup(SrvcName) = 4 Then Return "3!" 'Disabled

        ' Anything else, such as 0 or 1 for drivers or the 0 returned for a missing key, gives 4,
        ' which no branch of Apply_ProfileSetting matches, so that service is left as it is.
        Return "4!"

    End Function

    'Apply the selected Services Profile.
    Friend Sub Apply_SrvcProfile(ByVal ProfilePath As String)

        Dim SrvcSettings() As String
        Dim SR As New StreamReader(ProfilePath, Encoding.Default)
        ' After the split, indexes 0 to 2 hold the header and each later piece holds one entry
        ' with the previous line break in front of it; Trim removes that break.
        SrvcSettings = SR.ReadToEnd().Split("!"c)
        Dim SrvcName As String
        Dim SrvcSetting As String

        SR.Close()

        ' The last piece, after the final "!", is only the trailing line break, and trims to
        ' empty.
        For i As Integer = 3 To SrvcSettings.Length - 1
            SrvcSetting = SrvcSettings(i).Trim()
            ' At least two characters are needed, one for the name and one for the code; empty and
            ' single-character pieces are skipped.
            If SrvcSetting.Length - 1 > 0 Then
                ' Drops the code digit, so "Spooler1" gives "Spooler"; the full entry still goes
                ' on, because Apply_ProfileSetting compares it with the name plus each digit.
                SrvcName = SrvcSetting.Substring(0, SrvcSetting.Length - 1)
                Apply_ProfileSetting(SrvcName, SrvcSetting)
            End If
        Next

        'Just waiting a little after changing the status of the services, for more "smooth" deployment.
        System.Threading.Thread.Sleep(My.Settings.WaitInterval)

    End Sub

    'Change the startup mode based on the SrvcSetting in plain text format.
    Friend Sub Apply_ProfileSetting(ByVal SrvcName As String, ByVal SrvcSetting As String)

        'First check if the current service that wants to set, can be paused or not, even it may stop with an error, its ok to reach!
        Try
            ' Reading CanPauseAndContinue serves as a probe: if it throws, for example for a name
            ' with no installed service, the controller is closed and the entry is skipped with
            ' nothing changed.
            SrvcCntrl.ServiceName = SrvcName
            Dim IsAbleToPause As Boolean = SrvcCntrl.CanPauseAndContinue
        Catch ex As Exception
            SrvcCntrl.Close()
            Exit Sub
        End Try

        'Set the service's status based on its startup setting from the profile file.
        Try
            'DON'T ADD ["Get_SrvcStartup(SrvcName)"] HERE FOR SPEED UP REASONS !
            If String.Compare(SrvcSetting, SrvcName & "1", True) = 0 Then
                Try
                    ' Comparisons above ignore case. The startup type is made Automatic before the
                    ' start attempt, since a Disabled service cannot be started.
                    SrvcCntrl.StartupType = "Automatic"
                    If SrvcCntrl.Status = ServiceProcess.ServiceControllerStatus.Stopped OrElse _
                    SrvcCntrl.Status = ServiceProcess.ServiceControllerStatus.StopPending Then
                        ' Only a stopped or stopping service is started; the wait lasts at most
                        ' two seconds and its timeout exception is swallowed, so the remaining
                        ' entries still run.
                        SrvcCntrl.Start()
                        SrvcCntrl.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TimeSpan.FromSeconds(2))
                    End If
                Catch ex As Exception
                End Try

            ElseIf String.Compare(SrvcSetting, SrvcName & "2", True) = 0 Then
                ' Manual only changes the startup type and leaves a running service running.
                SrvcCntrl.StartupType = "Manual"

            ElseIf String.Compare(SrvcSetting, SrvcName & "3", True) = 0 Then
                Try
                    ' The service is disabled first and then stopped if it is running or starting;
                    ' a refused stop is swallowed just like a start failure.
                    SrvcCntrl.StartupType = "Disabled"
                    If SrvcCntrl.Status = ServiceProcess.ServiceControllerStatus.Running OrElse _
                    SrvcCntrl.Status = ServiceProcess.ServiceControllerStatus.StartPending Then
                        SrvcCntrl.Stop()
                        SrvcCntrl.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(2))
                    End If
                Catch ex As Exception
                End Try

            End If
        Catch ex As Exception
        End Try

        ' Reached after every branch, so the next call begins with a closed controller before
        ' assigning a new ServiceName.
        SrvcCntrl.Close()

    End Sub

    'Check if all service profile's settings are valid.
    Friend Function IsProfileValidated() As Boolean

        ' Each of the same thirteen answers used in ProfileServices must be 1 (Yes) or 2 (No); an
        ' unanswered 0 or any other value fails the whole profile.
        If My.Settings.Printer <> 1 AndAlso _
           My.Settings.Printer <> 2 Then Return False

        If My.Settings.Scanner <> 1 AndAlso _
           My.Settings.Scanner <> 2 Then Return False

        If My.Settings.TabletPC <> 1 AndAlso _
           My.Settings.TabletPC <> 2 Then Return False

        If My.Settings.Internet <> 1 AndAlso _
           My.Settings.Internet <> 2 Then Return False

        If My.Settings.Network <> 1 AndAlso _
           My.Settings.Network <> 2 Then Return False

        If My.Settings.WirelessNet <> 1 AndAlso _
           My.Settings.WirelessNet <> 2 Then Return False

        If My.Settings.WinAero <> 1 AndAlso _
           My.Settings.WinAero <> 2 Then Return False

        If My.Settings.MediaCntr <> 1 AndAlso _
           My.Settings.MediaCntr <> 2 Then Return False

        If My.Settings.WinUpdate <> 1 AndAlso _
           My.Settings.WinUpdate <> 2 Then Return False

        If My.Settings.Compatibility <> 1 AndAlso _
           My.Settings.Compatibility <> 2 Then Return False

        If My.Settings.WinDefender <> 1 AndAlso _
           My.Settings.WinDefender <> 2 Then Return False

        If My.Settings.WinFirewall <> 1 AndAlso _
           My.Settings.WinFirewall <> 2 Then Return False

        If My.Settings.WinBackup <> 1 AndAlso _
           My.Settings.WinBackup <> 2 Then Return False

        Return True

    End Function

    'The services that each User Profile answer decides, named by the questions' own words. A Yes (1) wants
    'them Automatic, a No (2) wants them Disabled.
    Private ReadOnly ProfileServices As String()() = { _
        New String() {"Printer", "Spooler"}, _
        New String() {"Scanner", "stisvc"}, _
        New String() {"TabletPC", "TabletInputService"}, _
        New String() {"WinBackup", "SDRSVC"}, _
        New String() {"WinDefender", "WinDefend"}, _
        New String() {"WinFirewall", "MpsSvc"}, _
        New String() {"WirelessNet", "Wlansvc"}, _
        New String() {"Network", "LanmanServer", "Browser", "FDResPub"}, _
        New String() {"Internet", "Dhcp", "Dnscache"}, _
        New String() {"WinAero", "UxSms"}, _
        New String() {"WinUpdate", "wuauserv"}, _
        New String() {"MediaCntr", "ehstart"}, _
        New String() {"Compatibility", "PcaSvc"}}

    'List each installed service of the User Profile as its name, its startup now and the startup wanted.
    Friend Function Get_ProfileDiagnostics() As List(Of String())

        Dim Rows As New List(Of String())
        For Each Answer As String() In ProfileServices
            ' The answer is looked up by its setting name in Answer(0); any value but 1 counts as
            ' Disabled.
            Dim Wanted As String = If(CInt(My.Settings.Item(Answer(0))) = 1, "Automatic", "Disabled")
            ' Starts at 1 because index 0 is the setting name, not a service.
            For i As Integer = 1 To Answer.Length - 1
                ' A missing service reads 0, and a driver 0 or 1, so only 2 to 4 are listed.
                Dim Startup As Byte = Get_SrvcStartup(Answer(i))
                If Startup >= 2 AndAlso Startup <= 4 Then
                    ' A row is {service, current startup text, wanted text}. For example, a No to
                    ' Network with LanmanServer on Manual gives a row wanting "Disabled", which
                    ' counts as a mismatch.
                    Rows.Add(New String() {Answer(i), FrmSrvcMngr.Get_StartupStr(Answer(i)), Wanted})
                End If
            Next
        Next
        Return Rows

    End Function

    'Rate the diagnostics: Good when all services match, Poor for one or two mismatches, Critical for more.
    Friend Function Get_DiagnosticsResult(ByVal Rows As List(Of String()), ByRef ResultImage As Bitmap) As String

        ' A row matches only when the current text equals the wanted text exactly. For example,
        ' three mismatches give Critical, and an empty list gives 0 and so Good; ResultImage is
        ' set in every branch.
        Dim Mismatches As Integer = Rows.Where(Function(Srvc) Srvc(1) <> Srvc(2)).Count
        If Mismatches = 0 Then
            ResultImage = My.Resources.Perform_Good
            Return "Good"
        ElseIf Mismatches <= 2 Then
            ResultImage = My.Resources.Perform_Poor
            Return "Poor"
        Else
            ResultImage = My.Resources.Perform_Critical
            Return "Critical"
        End If

    End Function

    'Check if the give filename is valid.
    Friend Function IsFileValidated(ByVal FileName As TextBox, ByVal FileDescription As TextBox, ByVal FileType As Byte) As Boolean

        ' FileType 0 means a snapshot (.wss in SnapshotsDir) and any other value a profile (.wsp
        ' in ProfilesDir); the folder is created here so a file written after a True result has
        ' somewhere to go.
        If FileType = 0 Then
            If Not Directory.Exists(SnapshotsDir) Then
                Directory.CreateDirectory(SnapshotsDir)
            End If
        Else
            If Not Directory.Exists(ProfilesDir) Then
                Directory.CreateDirectory(ProfilesDir)
            End If
        End If

        ' Checks run in order; the first failure shows a message, focuses the offending box and
        ' returns False.
        If String.IsNullOrWhiteSpace(FileName.Text) Then
            If FileType = 0 Then
                MessageBox.Show("Please, enter a valid name for the new Services Backup.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("Please, enter a valid name for the new Services Profile.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            FileName.Focus()
            Return False
        End If

        If FileName.Text.Contains("?") OrElse _
           FileName.Text.Contains("/") OrElse _
           FileName.Text.Contains("\") OrElse _
           FileName.Text.Contains("*") OrElse _
           FileName.Text.Contains("|") OrElse _
           FileName.Text.Contains(":") OrElse _
           FileName.Text.Contains("<") OrElse _
           FileName.Text.Contains(">") OrElse _
           FileName.Text.Contains("""") Then
            If FileType = 0 Then
                MessageBox.Show("Invalid character(s) found in the Services Backup's name.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("Invalid character(s) found in the Services Profile's name.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            FileName.Focus()
            Return False
        End If

        Dim FilePath As String = ""
        If FileType = 0 Then
            FilePath = SnapshotsDir & FileName.Text & ".wss"
        Else
            FilePath = ProfilesDir & FileName.Text & ".wsp"
        End If

        ' An existing file with this name is refused, so a new backup or profile never replaces an
        ' old one.
        If File.Exists(FilePath) Then
            If FileType = 0 Then
                MessageBox.Show("A Services Backup with the same name is already exist.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("A Services Profile with the same name is already exist.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            FileName.Focus()
            Return False
        End If

        If String.IsNullOrWhiteSpace(FileDescription.Text) Then
            If FileType = 0 Then
                MessageBox.Show("Please, enter a valid description for the new Services Backup.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("Please, enter a valid description for the new Services Profile.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            FileDescription.Focus()
            Return False
        End If

        ' "!" ends every field in the file, so a description containing it would add a header
        ' field and push a piece of the description into the service entries that
        ' Apply_SrvcProfile reads.
        If FileDescription.Text.Contains("!") Then
            If FileType = 0 Then
                MessageBox.Show("Invalid character(s) found in the Services Backup's description.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show("Invalid character(s) found in the Services Profile's description.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
            FileDescription.Focus()
            Return False
        End If

        Return True

    End Function

    'Return the Startup Type (Start) of the specified Service.
    Friend Function Get_SrvcStartup(ByVal SrvcName As String) As Byte

        Try
            ' Start holds 0 or 1 for drivers, 2 Automatic, 3 Manual, 4 Disabled. A missing value
            ' gives the default 0 and a missing key gives Nothing, which CByte turns into 0; the
            ' Catch also returns 0 when the read fails or the value does not convert to a Byte.
            Return CByte(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & SrvcName, "Start", 0))
        Catch ex As Exception
            Return 0
        End Try

    End Function

#End Region

#Region " Game Mode "

    'Check if Game Mode option has been set and reflect it at the application's status icon.
    Friend Function IsGameMode() As Boolean

        Try
            ' Only a value of 1 turns Game Mode on; a missing key or value reads as 0, and a value
            ' that cannot convert lands in the Catch, both giving False.
            If CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\SOFTWARE\MeltaBex\WinTweaks\GameMode", "GameMode", 0)) = 1 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try

    End Function

    'Chech if Game Mode settings are valid.
    Friend Function IsGMValidated() As Boolean

        ' Valid when at least one of the twelve Game Mode options is checked.
        If My.Settings.GMPrinter = False AndAlso _
           My.Settings.GMScanner = False AndAlso _
           My.Settings.GMTabletPC = False AndAlso _
           My.Settings.GMThemes = False AndAlso _
           My.Settings.GMAero = False AndAlso _
           My.Settings.GMNetwork = False AndAlso _
           My.Settings.GMWinSearch = False AndAlso _
           My.Settings.GMMediaCntr = False AndAlso _
           My.Settings.GMWinUpdate = False AndAlso _
           My.Settings.GMDefrag = False AndAlso _
           My.Settings.GMDiagnostics = False AndAlso _
           My.Settings.GMOther = False Then
            Return False
        End If

        Return True

    End Function

#End Region

End Module
