''' <summary>
''' Pressing F1 opens the help.url file in the startup folder at the "Services Profiles.htm" topic,
''' then marks the key as handled.
''' </summary>
Public Class FrmProfileDemo

    Private Sub FrmProfileDemo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Help.ShowHelp(Me, Application.StartupPath & "\help.url", HelpNavigator.Topic, "Services Profiles.htm")
            e.Handled = True
        End If
    End Sub
End Class
