' Collects a name and description for a new services profile, then writes a text file holding a
' header, the description, the creation time and one line per service setting taken from
' FrmManual's combo boxes. Showing the form clears both fields and focuses the name box. F1 and
' the title-bar help button share one help routine, and the manager link hands control to the main
' form's profiles link. The dialog closes with OK only after IsFileValidated passes and the file
' is written; otherwise it stays open for correction.
Imports System.ComponentModel
Imports System.IO
Imports System.Text

Public Class FrmCProfile

    ' Form_Shown

    Private Sub FrmCProfile_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' Clearing both fields on every Shown keeps a reused dialog from carrying over the
        ' previous profile's text.
        TxtProfileName.Text = String.Empty
        TxtProfileDescription.Text = String.Empty

        ' fade in the dialog box
        Opacity = 1
        TxtProfileName.Focus()

    End Sub

    Private Sub FrmCProfile_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' handle context sensetive Help
        If e.KeyCode = Keys.F1 Then
            ' Calling the help handler directly makes F1 and the title-bar button show the same
            ' help; Handled stops the key going any further.
            FrmCProfile_HelpButtonClicked(Me, New System.ComponentModel.CancelEventArgs)
            e.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Help comes from help.url in the startup folder; when that file is absent, an error box
    ''' appears with the application description as its caption.
    ''' </summary>
    Private Sub FrmCProfile_HelpButtonClicked(sender As Object, e As CancelEventArgs) Handles Me.HelpButtonClicked
        ' handle context sensetive Help
        If File.Exists(Application.StartupPath & "\help.url") = True Then
            Help.ShowHelp(Me, Application.StartupPath & "\help.url", HelpNavigator.Topic, "Services Profiles.htm")
        Else
            MessageBox.Show("This is a Free version of WinTweaks by Northwind Software, please visit: www.servicetuner.example for Help and Info.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, 0, False)
        End If
        ' Cancel stops the form's default help behaviour, the question-mark cursor mode, because
        ' help has already been shown.
        e.Cancel = True
    End Sub

    Private Sub LnkProfilesMngr_LinkClicked(sender As Object, e As EventArgs) Handles LnkProfilesMngr.LinkClicked

        ' fade out the dialog box
        Opacity = 0

        ' Clicks the main form's profiles link in code, then returning Cancel closes this dialog
        ' without creating any file.
        FrmMain.LnkProfiles.PerformClick()
        DialogResult = DialogResult.Cancel

    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles BtnOK.Click

        ' The path is ProfilesDir joined directly to the name plus ".wsp", so ProfilesDir must end
        ' in a separator; a name of "Gaming" gives ProfilesDir & "Gaming.wsp".
        Dim ProfilePath As String

        ' validate file input
        If IsFileValidated(TxtProfileName, TxtProfileDescription, 1) = True Then

            ' set dir
            ProfilePath = Common.ProfilesDir & TxtProfileName.Text & ".wsp"

            ' create and open a new profile file for writing (default output encoding)
            Dim profileStream As New StreamWriter(ProfilePath, False, Encoding.Default)
            ' With append set to False, an existing file of the same name is truncated, so saving
            ' under a taken name overwrites that profile.
            With profileStream

                ' write data to file (with header and creation time)
                .WriteLine("2.0!")
                ' A description containing a line break spans several lines and shifts the
                ' position of every following line.
                .WriteLine(TxtProfileDescription.Text & "!")
                ' The creation time uses the default ToString format, so the stored text follows
                ' the current regional settings.
                .WriteLine(My.Computer.Clock.LocalTime.ToString & "!")

                ' write services config to file
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboThemes))
                ' One CreateProfile result is written per combo in a fixed service order, so
                ' inserting or reordering these lines changes which service each line position
                ' holds.
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboWinAero))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboMediaCntr))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboMediaShare))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboWinSearch))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboCompatibility))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboDiagnostics))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboPrinter))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboScanner))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboTabletPC))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboSystemEvent))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboSecondLogon))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboErrReport))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboDefrag))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboBlueTooth))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboDiskSpot))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboHyperV))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboSecCntr))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboWinUpdate))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboWinDefender))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboWinFirewall))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboWinBackup))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboRmtReg))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboIPSec))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboDHCP))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboDNS))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboWorkstation))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboComputerBrowser))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboFunctionDiscovery))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboServer))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboNetBIOSHelper))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboTerminal))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboUPnP))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboOfflineFiles))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboIPv6))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboWebClient))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboWinTime))
                .WriteLine(FrmManual.CreateProfile(FrmManual.CboWirelessNet))

                ' Close flushes the buffered text to disk; until then the file may be empty or
                ' partial.
                .Close()

            End With

            ' Setting OK closes the modal dialog and tells the caller a profile was saved; when
            ' validation fails nothing is set and the form stays open.
            DialogResult = DialogResult.OK

        End If
    End Sub

End Class
