' Collects a new Windows service's name, display name, executable and startup type, then registers
' it by running sc.exe create without a console window. Showing the form clears the inputs and
' preselects the second startup entry. OK checks the name, then the display name, then the
' executable, in that order. It checks the name against the service list on FrmSrvcMngr and
' resolves the executable through Get_TruePath. It sets DialogResult to OK only when sc.exe's
' output lacks "failed".
Imports System.ComponentModel
Imports System.IO
Imports System.Windows.Forms
Imports System.Diagnostics
Public Class FrmSrvcAdd
    ''' <summary>
    ''' Runs on every showing, so reopening the dialog never keeps earlier input; index 1 maps to
    ''' "demand" in BtnOK_Click.
    ''' </summary>
    Private Sub FrmSrvcAdd_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        TxtSrvcName.Text = ""
        TxtSrvcDisplay.Text = ""
        TxtSrvcFile.Text = ""
        CboSrvcStartup.SelectedIndex = 1
        TxtSrvcName.Focus()
    End Sub

    Private Sub FrmSrvcAdd_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' F1 reuses the title-bar help handler; Handled stops the key from being processed
            ' further.
            FrmSrvcAdd_HelpButtonClicked(Me, New System.ComponentModel.CancelEventArgs)
            e.Handled = True
        End If
    End Sub

    Private Sub FrmSrvcAdd_HelpButtonClicked(sender As Object, e As CancelEventArgs) Handles Me.HelpButtonClicked
        If File.Exists(Application.StartupPath & "\help.url") Then
            Help.ShowHelp(Me, Application.StartupPath & "\help.url", HelpNavigator.Topic, "Services Manager.htm")
        Else
            MessageBox.Show("This is a Free version of WinTweaks by vendor.example, please visit: www.product-help.example for Help and Info.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
        ' Cancelling suppresses the form's default context-help cursor mode.
        e.Cancel = True
    End Sub

    Private Sub BtnBrowse_Click(sender As Object, e As EventArgs) Handles BtnBrowse.Click
        If OpenFileDlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            TxtSrvcFile.Text = OpenFileDlg.FileName
        End If
    End Sub

    ''' <summary>
    ''' Each failed check shows a message, focuses the box at fault and exits, so sc.exe runs only
    ''' after every check passes.
    ''' </summary>
    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        If String.IsNullOrWhiteSpace(TxtSrvcName.Text) Then
            MessageBox.Show("Please, enter a valid Windows service name.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            TxtSrvcName.Focus()
            Exit Sub
        Else
            ' The name is normalised and written back before the duplicate check and the sc call,
            ' so "My Service" becomes "myservice".
            TxtSrvcName.Text = TxtSrvcName.Text.Replace(" ", "").ToLower
            If IsSrvcExist(TxtSrvcName.Text) Then
                MessageBox.Show("A Windows service with the same name is already exist.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                TxtSrvcName.Focus()
                Exit Sub
            End If
        End If

        If String.IsNullOrWhiteSpace(TxtSrvcDisplay.Text) Then
            MessageBox.Show("Please, enter a valid Windows service display name.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            TxtSrvcDisplay.Focus()
            Exit Sub
        End If

        If String.IsNullOrWhiteSpace(TxtSrvcFile.Text) Then
            MessageBox.Show("Please, specify a valid Windows service executable.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
            TxtSrvcFile.Focus()
            Exit Sub
        Else
            ' Existence is checked on the resolved path, but sc.exe is given the text as typed.
            If Not File.Exists(Get_TruePath(TxtSrvcFile.Text)) Then
                MessageBox.Show("The Windows service executable does not exist.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                TxtSrvcFile.Focus()
                Exit Sub
            End If
        End If

        Dim SrvcStartup As String
        ' Index 0 gives auto, 1 gives demand; any other index, including -1 for no selection,
        ' gives disabled.
        If CboSrvcStartup.SelectedIndex = 0 Then
            SrvcStartup = "auto"
        ElseIf CboSrvcStartup.SelectedIndex = 1 Then
            SrvcStartup = "demand"
        Else
            SrvcStartup = "disabled"
        End If

        Try
            Dim _Process As New Process
            _Process.StartInfo.FileName = "sc.exe"
            ' sc.exe needs a space after each "option=". For name svc, file C:\a.exe, display My
            ' Svc and index 0 this builds: create svc binpath= "C:\a.exe" DisplayName= "My Svc"
            ' start= auto.
            _Process.StartInfo.Arguments = "create " & TxtSrvcName.Text.Replace("""", "") & " binpath= """ & TxtSrvcFile.Text.Replace("""", "\""") & """ DisplayName= """ & TxtSrvcDisplay.Text.Replace("""", "\""") & """ start= " & SrvcStartup
            _Process.StartInfo.UseShellExecute = False
            _Process.StartInfo.CreateNoWindow = True
            _Process.StartInfo.RedirectStandardOutput = True
            _Process.Start()
            _Process.WaitForExit()
            ' Success is judged only from the output text; setting DialogResult closes the modal
            ' dialog.
            If _Process.StandardOutput.ReadToEnd.ToLower.Contains("failed") Then
                MessageBox.Show("Installation of the new Windows service failed.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
                _Process.Close()
            Else
                _Process.Close()
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            ' A process that cannot start lands here and leaves the dialog open.
            MessageBox.Show("Installation of the new Windows service failed.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Searches items and subitems of the manager's list from index 0 without prefix matching; any
    ''' exception counts as not found.
    ''' </summary>
    Private Shared Function IsSrvcExist(SrvcName As String) As Boolean
        Try
            Dim _ListViewItem As ListViewItem = My.Forms.FrmSrvcMngr.LstServices.FindItemWithText(SrvcName, True, 0, False)
            If Not _ListViewItem Is Nothing Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Tries the path as given, then without quotes and with the extension cut at its first space.
    ''' For C:\x\svc.exe -k net, the extension ".exe -k net" becomes ".exe", giving C:\x\svc.exe.
    ''' Next it tries the text before the first "/", trimmed. Failing all, or on any exception, the
    ''' input comes back unchanged.
    ''' </summary>
    Private Shared Function Get_TruePath(TargetPath As String) As String
        Try
            If File.Exists(TargetPath) Then
                Return TargetPath
            Else
                Dim _TargetPath As String = TargetPath.Replace("""", "")
                Dim _Extn() As String = Path.GetExtension(_TargetPath).Split(" ".ToCharArray)
                Dim _NewPath As String = Path.Combine(Path.GetDirectoryName(_TargetPath), Path.GetFileNameWithoutExtension(_TargetPath) & _Extn(0))
                If File.Exists(_NewPath) Then
                    Return _NewPath
                Else
                    Dim _SplitPath() As String = _TargetPath.Split("/".ToCharArray)
                    If File.Exists(_SplitPath(0).Trim) Then
                        Return _SplitPath(0).Trim
                    Else
                        Return TargetPath
                    End If
                End If
            End If
        Catch ex As Exception
            Return TargetPath
        End Try
    End Function
End Class
