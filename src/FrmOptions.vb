' Shows an options dialog that copies values from My.Settings into check boxes and combo boxes on
' Load, and writes them back and saves them when OK is clicked. The check box handlers enable,
' disable and preset the controls that depend on them, so any code that sets Checked also triggers
' those handlers. The deletion period and the query mode are stored as numbers, which Load and
' BtnOK_Click translate to and from combo indices with matching tables. Opacity goes to 1 when the
' form is shown and to 0 when it closes.
Imports ComponentFactory.Krypton.Toolkit
Public Class FrmOptions

    Private Sub FrmOptions_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        BtnOK.Focus()
        Me.Opacity = 1
    End Sub
    Private Sub FrmOptions_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' KeyPreview is set, so F1 reaches the form even when a child control has focus. It takes
        ' the help button's path, which checks that help.url exists.
        If e.KeyCode = Keys.F1 Then
            ' A throwaway CancelEventArgs is passed only to match the handler's signature; the
            ' Cancel value it gets is ignored here.
            FrmOptions_HelpButtonClicked(Me, New System.ComponentModel.CancelEventArgs)
            e.Handled = True
        End If
    End Sub
    Private Sub FrmOptions_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        If IO.File.Exists(Application.StartupPath & "\help.url") Then
            Help.ShowHelp(Me, Application.StartupPath & "\help.url", HelpNavigator.Topic, "Options.htm")
        Else
            MessageBox.Show("This is a Free version of WinTweaks by Example Software, please visit: www.product-site.example for Help and Info.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If
        ' Cancelling stops the form from switching to its default help mode after the help button
        ' is clicked.
        e.Cancel = True
    End Sub
    Private Sub FrmOptions_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Opacity = 0
    End Sub

    ''' <summary>
    ''' Changing this box also changes ChkDelSnapshots, which fires that box's handler. Checking it
    ''' therefore selects CboTime index 4 (14 days), and unchecking it clears and disables CboTime.
    ''' </summary>
    Private Sub ChkAutoSnapshots_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAutoSnapshots.CheckedChanged
        If ChkAutoSnapshots.Checked = True Then
            ChkDelSnapshots.Enabled = True
            ChkDelSnapshots.Checked = True
        Else
            ChkDelSnapshots.Enabled = False
            ChkDelSnapshots.Checked = False
        End If
    End Sub

    Private Sub ChkDelSnapshots_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDelSnapshots.CheckedChanged
        If ChkDelSnapshots.Checked = True Then
            ' Index 4 is saved as 14 by BtnOK_Click, so this is the default period.
            CboTime.SelectedIndex = 4
            CboTime.Enabled = True
        Else
            ' With no selection, BtnOK_Click stores Time = 0, and Load reads 0 as deletion turned
            ' off.
            CboTime.SelectedIndex = -1
            CboTime.Enabled = False
        End If
    End Sub

    Private Sub ChkQueryNet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkQueryNet.CheckedChanged
        If ChkQueryNet.Checked = True Then
            ' Index 0 is saved as QueryNet = 1; clearing to -1 saves 0.
            CboQueryNet.SelectedIndex = 0
            CboQueryNet.Enabled = True
        Else
            CboQueryNet.SelectedIndex = -1
            CboQueryNet.Enabled = False
        End If
    End Sub

    Private Sub FrmOptions_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Auto Updater
        If My.Settings.AutoUpdate = True Then
            ChkAutoUpdate.Checked = True
        Else
            ChkAutoUpdate.Checked = False
        End If

        'Auto Snapshots
        If My.Settings.AutoSnapshots = True Then
            ChkAutoSnapshots.Checked = True
            ' Only 2, 3, 4, 7, 14, 30, 60 and 90 map to a period. Any other value, such as 0,
            ' unchecks deletion, and its handler then clears CboTime.
            If My.Settings.Time = 2 Then
                ChkDelSnapshots.Checked = True
                CboTime.SelectedIndex = 0
            ElseIf My.Settings.Time = 3 Then
                ChkDelSnapshots.Checked = True
                CboTime.SelectedIndex = 1
            ElseIf My.Settings.Time = 4 Then
                ChkDelSnapshots.Checked = True
                CboTime.SelectedIndex = 2
            ElseIf My.Settings.Time = 7 Then
                ChkDelSnapshots.Checked = True
                CboTime.SelectedIndex = 3
            ElseIf My.Settings.Time = 14 Then
                ChkDelSnapshots.Checked = True
                CboTime.SelectedIndex = 4
            ElseIf My.Settings.Time = 30 Then
                ChkDelSnapshots.Checked = True
                CboTime.SelectedIndex = 5
            ElseIf My.Settings.Time = 60 Then
                ChkDelSnapshots.Checked = True
                CboTime.SelectedIndex = 6
            ElseIf My.Settings.Time = 90 Then
                ChkDelSnapshots.Checked = True
                CboTime.SelectedIndex = 7
            Else
                ChkDelSnapshots.Checked = False
            End If
        Else
            ' ChkDelSnapshots is disabled as well, matching the state that the ChkAutoSnapshots
            ' handler produces when the box is unchecked.
            ChkAutoSnapshots.Checked = False
            ChkDelSnapshots.Enabled = False
            ChkDelSnapshots.Checked = False
        End If

        'Service Information
        If My.Settings.ShowSrvcInfo = True Then
            ChkShowSrvcInfo.Checked = True
        Else
            ChkShowSrvcInfo.Checked = False
        End If

        'Black Viper Webpage
        If My.Settings.UseBlackViper = True Then
            ChkUseBlackViper.Checked = True
        Else
            ChkUseBlackViper.Checked = False
        End If

        'Export Details
        If My.Settings.ExportDetails = True Then
            ChkExportDetails.Checked = True
        Else
            ChkExportDetails.Checked = False
        End If

        'Query Service Information 
        If My.Settings.QueryNet = 1 Then
            ChkQueryNet.Checked = True
            CboQueryNet.SelectedIndex = 0
        ElseIf My.Settings.QueryNet = 2 Then
            ChkQueryNet.Checked = True
            CboQueryNet.SelectedIndex = 1
        ElseIf My.Settings.QueryNet = 3 Then
            ChkQueryNet.Checked = True
            CboQueryNet.SelectedIndex = 2
        Else
            ChkQueryNet.Checked = False
        End If

    End Sub
    ''' <summary>
    ''' Writes each control back to My.Settings and persists it, using the reverse of the mappings
    ''' in Load.
    ''' </summary>
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click

        'Auto Updater
        If ChkAutoUpdate.Checked = True Then
            My.Settings.AutoUpdate = True
        Else
            My.Settings.AutoUpdate = False
        End If

        'Auto Snapshots
        If ChkAutoSnapshots.Checked = True Then
            My.Settings.AutoSnapshots = True
        Else
            My.Settings.AutoSnapshots = False
        End If
        ' This table must stay in step with the one in Load. For example, index 3 is stored as 7
        ' and is read back as index 3.
        If CboTime.SelectedIndex = 0 Then
            My.Settings.Time = 2
        ElseIf CboTime.SelectedIndex = 1 Then
            My.Settings.Time = 3
        ElseIf CboTime.SelectedIndex = 2 Then
            My.Settings.Time = 4
        ElseIf CboTime.SelectedIndex = 3 Then
            My.Settings.Time = 7
        ElseIf CboTime.SelectedIndex = 4 Then
            My.Settings.Time = 14
        ElseIf CboTime.SelectedIndex = 5 Then
            My.Settings.Time = 30
        ElseIf CboTime.SelectedIndex = 6 Then
            My.Settings.Time = 60
        ElseIf CboTime.SelectedIndex = 7 Then
            My.Settings.Time = 90
        Else
            ' No selection (-1), which the handlers set whenever deletion is off, is stored as 0.
            My.Settings.Time = 0
        End If

        'Service Information
        If ChkShowSrvcInfo.Checked = True Then
            My.Settings.ShowSrvcInfo = True
        Else
            My.Settings.ShowSrvcInfo = False
        End If

        'Black Viper
        If ChkUseBlackViper.Checked = True Then
            My.Settings.UseBlackViper = True
        Else
            My.Settings.UseBlackViper = False
        End If

        'Export Details
        If ChkExportDetails.Checked = True Then
            My.Settings.ExportDetails = True
        Else
            My.Settings.ExportDetails = False
        End If

        'Query Service Information 
        If CboQueryNet.SelectedIndex = 0 Then
            My.Settings.QueryNet = 1
        ElseIf CboQueryNet.SelectedIndex = 1 Then
            My.Settings.QueryNet = 2
        ElseIf CboQueryNet.SelectedIndex = 2 Then
            My.Settings.QueryNet = 3
        Else
            ' 0 means querying is off; Load leaves ChkQueryNet unchecked for it.
            My.Settings.QueryNet = 0
        End If

        'Save Settings
        My.Settings.Save()
        ' The main form refreshes its status only after Save, so it reads the values just stored.
        FrmMain.Get_GeneralStatus()
    End Sub
    ''' <summary>
    ''' Each link label opens a fixed web address through the shell with Process.Start.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("http://regtool.example/")
    End Sub
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Process.Start("http://virustool.example/")
    End Sub
    Private Sub LinkLabel3_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Process.Start("http://memtool.example/")
    End Sub
    Private Sub LinkLabel4_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        Process.Start("http://logontool.example/")
    End Sub
End Class
