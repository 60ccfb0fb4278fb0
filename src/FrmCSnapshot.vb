' Collects a snapshot name and description and turns them into a ".wss" snapshot through
' Create_Snapshot once IsFileValidated accepts them. Help opens from F1 or the title-bar help
' button, and a link starts the snapshot manager executable with "/snapshots".
Imports System.ComponentModel
Imports System.IO

Public Class FrmCSnapshot

    Private Sub FrmCSnapshot_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Clearing on every Shown lets a reused instance start blank; opacity returns to 1 because
        ' FormClosing set it to 0.
        TxtShotName.Text = "" : TxtShotDescription.Text = "" : Me.Opacity = 1
        TxtShotName.Focus()
    End Sub

    Private Sub FrmCSnapshot_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' F1 reuses the help-button handler; its CancelEventArgs is discarded afterwards.
            FrmCSnapshot_HelpButtonClicked(Me, New System.ComponentModel.CancelEventArgs)
            e.Handled = True
        End If
    End Sub

    Private Sub FrmCSnapshot_HelpButtonClicked(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        If File.Exists(Application.StartupPath & "\help.url") Then
            Call Help.ShowHelp(Me, Application.StartupPath & "\help.url", HelpNavigator.Topic, "Services Snapshots.htm")
        Else
            MessageBox.Show("This is a Free version of WinTweaks by MeltaBex.example, please visit: www.wintweaks.example for Help and Info.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False)
        End If
        ' Cancelling suppresses the form's default help-button behaviour.
        e.Cancel = True
    End Sub

    Private Sub FrmCSnapshot_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Opacity = 0
    End Sub

    Private Sub LnkShotsMngr_LinkClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles LnkShotsMngr.LinkClicked
        Try
            ' A missing or unstartable executable throws and lands in the Catch.
            Call Process.Start(Application.StartupPath & "\RescueCenter.exe", "/snapshots")
        Catch ex As Exception
            MessageBox.Show("Rescue Center is missing or corrupted.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, CType(0, MessageBoxOptions), False) : Exit Sub
        End Try
    End Sub

    Private Sub BtnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' On failed validation DialogResult stays unset, so the dialog remains open for
        ' correction.
        If IsFileValidated(TxtShotName, TxtShotDescription, 0) Then
            Call Create_Snapshot(TxtShotName.Text & ".wss", TxtShotDescription.Text)
            Me.DialogResult = DialogResult.OK
        End If
    End Sub

End Class
