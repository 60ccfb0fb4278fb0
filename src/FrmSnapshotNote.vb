' Shows a notice whose checkbox mirrors a per-user registry flag that records whether the dialog
' should be hidden. On show, the flag is read into the checkbox, and each checkbox change writes
' it back as a DWORD of 1 or 0.
Imports Microsoft.Win32

Public Class FrmSnapshotNote

    Private Sub FrmSnapshotNote_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' A missing value defaults to 0, so the box starts unchecked. Setting Checked here also
        ' raises CheckedChanged, which rewrites the same value.
        If CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\MeltaBex\WinTweaks", "HideSnapshotDlg", 0)) = 1 Then
            ChkHideDlg.Checked = True
        Else
            ChkHideDlg.Checked = False
        End If
        Me.Opacity = 1.0
    End Sub

    Private Sub FrmSnapshotNote_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Opacity = 0
    End Sub

    Private Sub LnkShotsMngr_LinkClicked(sender As Object, e As EventArgs) Handles LnkShotsMngr.LinkClicked
        Try
            ' Any launch failure, such as a missing executable, falls into the Catch.
            Process.Start(Application.StartupPath & "\RescueCenter.exe", "/snapshots")
        Catch ex As Exception
            MessageBox.Show("Rescue Center is missing or corrupted.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)
        End Try
    End Sub

    Private Sub ChkHideDlg_CheckedChanged(sender As Object, e As EventArgs) Handles ChkHideDlg.CheckedChanged

        If ChkHideDlg.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MeltaBex\WinTweaks", "HideSnapshotDlg", 1, RegistryValueKind.DWord)
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\MeltaBex\WinTweaks", "HideSnapshotDlg", 0, RegistryValueKind.DWord)
        End If

    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click
        ' When shown with ShowDialog, assigning DialogResult closes the form and returns OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub

End Class
