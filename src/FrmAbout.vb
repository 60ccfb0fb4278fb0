' Shows the application version in an About dialog, sends both F1 and the title-bar help button to
' one help handler, and opens web or mail links through the shell. The form is fully opaque on
' load and set transparent as it closes.
Imports System
Imports System.Windows.Forms
Imports System.Diagnostics
Imports System.ComponentModel
Imports System.IO

Public Class FrmAbout
    Private Sub FrmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The version comes from the assembly info, and ToString gives all four parts, such as
        ' 1.2.0.0.
        LblVersion.Text = "Version: " & My.Application.Info.Version.ToString
        Me.Opacity = 1.0
    End Sub

    Private Sub FrmAbout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' F1 reuses the title-bar help handler with a new CancelEventArgs, and Handled stops
            ' the key from being processed further.
            FrmAbout_HelpButtonClicked(Me, New System.ComponentModel.CancelEventArgs)
            e.Handled = True
        End If
    End Sub

    Private Sub FrmAbout_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' The help file is looked for beside the executable; if it is missing, a message box is
        ' shown instead.
        If System.IO.File.Exists(Application.StartupPath & "\help.url") Then
            Help.ShowHelp(Me, Application.StartupPath & "\help.url", HelpNavigator.Topic, "Welcome.htm")
        Else
            MessageBox.Show("This is a Free version of WinTweaks by MeltaBex, please visit: www.product-site.example for Help and Info.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End If
        ' Cancelling stops the default context-help cursor mode that the title-bar help button
        ' would otherwise start.
        e.Cancel = True
    End Sub

    Private Sub FrmAbout_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Opacity = 0.0
    End Sub

    Private Sub LnkWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkWebsite.Click
        Try
            ' If no program handles the link, the Win32Exception is caught and the click does
            ' nothing.
            Process.Start("http://product-site.example")
        Catch ex As Win32Exception
        End Try
    End Sub

    Private Sub LnkSupport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkSupport.Click
        Try
            ' This catch takes any exception, not only Win32Exception.
            Process.Start("mailto:info@product-site.example")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LnkLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkLicense.Click
        Try
            Process.Start("http://product-site.example")
        Catch ex As Exception
        End Try
    End Sub
End Class
