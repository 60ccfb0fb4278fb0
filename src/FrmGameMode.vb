''' <summary>
''' Lets the user pick which items a gaming profile covers, switch between gaming and normal mode,
''' and open a set of system tools. Each checkbox is loaded from a My.Settings flag on load, and
''' every change is written straight back to that flag by its CheckedChanged handler. The switch
''' runs on a BackgroundWorker while FrmProgress is shown modally over FrmMain. The completion
''' handler fills in the dialog and refreshes FrmMain's status. The current mode is always re-read
''' through IsGameMode rather than kept in a field, so the button and labels reflect whatever state
''' the switch actually left behind.
''' </summary>
Public Class FrmGameMode
    ''' <summary>
    ''' Read once when the form is built; each tool handler appends a backslash and a file name to
    ''' it.
    ''' </summary>
    Private SystemDir As String = Environment.SystemDirectory
    ''' <summary>
    ''' Adding WS_EX_COMPOSITED makes Windows paint the form and its child controls together with
    ''' double buffering, which cuts flicker when many checkboxes and labels repaint.
    ''' </summary>
    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Const WS_EX_COMPOSITED As Integer = &H2000000
            Dim cp As CreateParams = MyBase.CreateParams
            cp.ExStyle = cp.ExStyle Or WS_EX_COMPOSITED
            Return cp
        End Get
    End Property
    ''' <summary>
    ''' The profile must be loaded before the mode checks so the checkboxes show the saved choices
    ''' even when no switch happens.
    ''' </summary>
    Private Sub FrmGameMode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Retrieve profile
        Get_GMProfile()
        ' Both IsGameMode and the GMFile path come from Common. The button text is only changed
        ' here when both agree that gaming mode is on.
        If Common.IsGameMode() = True AndAlso IO.File.Exists(GMFile) = True Then
            BtnSwitch.Text = "Switch to Normal Mode"
        ElseIf Common.IsGameMode() = True AndAlso IO.File.Exists(GMFile) = False Then
            ' When IsGameMode reports gaming mode but GMFile is gone, the GameMode subkey is
            ' deleted to clear that state. False stops DeleteSubKey from throwing if the subkey is
            ' already missing, and FrmMain then refreshes its status to match.
            Dim RegSubkey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\MeltaBex\WinTweaks", True)
            RegSubkey.DeleteSubKey("GameMode", False)
            RegSubkey.Close()
            FrmMain.Get_GeneralStatus()
        End If
    End Sub
    Private Sub FrmGameMode_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' set the focus on the button
        BtnSwitch.Focus()
    End Sub
    ''' <summary>
    ''' Each assignment raises that box's CheckedChanged handler, so the matching My.Settings flag
    ''' is updated as well.
    ''' </summary>
    Private Sub BtnCheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCheckAll.Click
        ChkPrinter.Checked = True
        ChkScanner.Checked = True
        ChkTabletPC.Checked = True
        ChkThemes.Checked = True
        ChkAero.Checked = True
        ChkNetwork.Checked = True
        ChkWinSearch.Checked = True
        ChkMediaCntr.Checked = True
        ChkWinUpdate.Checked = True
        ChkDefrag.Checked = True
        ChkDiagnostics.Checked = True
        ChkOther.Checked = True
        ChkMemDefrag.Checked = True
        ChkWinTasks.Checked = True
    End Sub
    ''' <summary>
    ''' As with check-all, each box's CheckedChanged handler clears its My.Settings flag too.
    ''' </summary>
    Private Sub BtnUncheckAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnUncheckAll.Click
        ChkPrinter.Checked = False
        ChkScanner.Checked = False
        ChkTabletPC.Checked = False
        ChkThemes.Checked = False
        ChkAero.Checked = False
        ChkNetwork.Checked = False
        ChkWinSearch.Checked = False
        ChkMediaCntr.Checked = False
        ChkWinUpdate.Checked = False
        ChkDefrag.Checked = False
        ChkDiagnostics.Checked = False
        ChkOther.Checked = False
        ChkMemDefrag.Checked = False
        ChkWinTasks.Checked = False
    End Sub
    ''' <summary>
    ''' Closing is delegated to FrmMain's home link, so its click handler decides which page is
    ''' shown next.
    ''' </summary>
    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        FrmMain.LnkHome.PerformClick()
    End Sub
#Region "Windows Tools"

    ''' <summary>
    ''' Each tool handler swallows any exception, so a tool that is missing or fails to start simply
    ''' does nothing. Process.Start with a file name lets the shell open .cpl and .msc files through
    ''' their registered handlers.
    ''' </summary>
    Private Sub ItmDisplay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItmDisplay.Click
        Try
            Process.Start(SystemDir & "\desk.cpl")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ItmMouse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItmMouse.Click
        Try
            Process.Start(SystemDir & "\main.cpl")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ItmKeyboard_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItmKeyboard.Click
        Try
            ' Unlike the others, this goes through Shell with the control command. The @1 argument
            ' selects the applet at index 1 inside main.cpl rather than its first one.
            Shell("control main.cpl,@1")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ItmPower_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItmPower.Click
        Try
            Process.Start(SystemDir & "\powercfg.cpl")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ItmStartup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItmStartup.Click
        Try
            Process.Start(SystemDir & "\msconfig.exe")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ItmSysPerform_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItmSysPerform.Click
        Try
            Process.Start(SystemDir & "\perfmon.msc")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ItmTaskMngr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItmTaskMngr.Click
        Try
            Process.Start(SystemDir & "\taskmgr.exe")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ItmGameCntrl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItmGameCntrl.Click
        Try
            Process.Start(SystemDir & "\joy.cpl")
        Catch ex As Exception
        End Try
    End Sub
    Private Sub ItmDirectX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ItmDirectX.Click
        Try
            Process.Start(SystemDir & "\dxdiag.exe")
        Catch ex As Exception
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Copies every saved flag into its checkbox. A box whose state changes fires its
    ''' CheckedChanged handler, which writes the same value back, so the settings end up unchanged.
    ''' </summary>
    Private Sub Get_GMProfile()
        If My.Settings.GMPrinter = True Then ChkPrinter.Checked = True Else ChkPrinter.Checked = False
        If My.Settings.GMScanner = True Then ChkScanner.Checked = True Else ChkScanner.Checked = False
        If My.Settings.GMTabletPC = True Then ChkTabletPC.Checked = True Else ChkTabletPC.Checked = False
        If My.Settings.GMThemes = True Then ChkThemes.Checked = True Else ChkThemes.Checked = False
        If My.Settings.GMAero = True Then ChkAero.Checked = True Else ChkAero.Checked = False
        If My.Settings.GMNetwork = True Then ChkNetwork.Checked = True Else ChkNetwork.Checked = False
        If My.Settings.GMWinSearch = True Then ChkWinSearch.Checked = True Else ChkWinSearch.Checked = False
        If My.Settings.GMMediaCntr = True Then ChkMediaCntr.Checked = True Else ChkMediaCntr.Checked = False
        If My.Settings.GMWinUpdate = True Then ChkWinUpdate.Checked = True Else ChkWinUpdate.Checked = False
        If My.Settings.GMDefrag = True Then ChkDefrag.Checked = True Else ChkDefrag.Checked = False
        If My.Settings.GMDiagnostics = True Then ChkDiagnostics.Checked = True Else ChkDiagnostics.Checked = False
        If My.Settings.GMOther = True Then ChkOther.Checked = True Else ChkOther.Checked = False
        If My.Settings.GMMemDefrag = True Then ChkMemDefrag.Checked = True Else ChkMemDefrag.Checked = False
        If My.Settings.GMTasks = True Then ChkWinTasks.Checked = True Else ChkWinTasks.Checked = False
    End Sub
    ''' <summary>
    ''' Each handler below mirrors one checkbox into the same-named setting. The one exception is
    ''' ChkWinTasks, which maps to GMTasks.
    ''' </summary>
    Private Sub ChkPrinter_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkPrinter.CheckedChanged
        If ChkPrinter.Checked = True Then My.Settings.GMPrinter = True Else My.Settings.GMPrinter = False
    End Sub
    Private Sub ChkScanner_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkScanner.CheckedChanged
        If ChkScanner.Checked = True Then My.Settings.GMScanner = True Else My.Settings.GMScanner = False
    End Sub
    Private Sub ChkTabletPC_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkTabletPC.CheckedChanged
        If ChkTabletPC.Checked = True Then My.Settings.GMTabletPC = True Else My.Settings.GMTabletPC = False
    End Sub
    Private Sub ChkThemes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkThemes.CheckedChanged
        If ChkThemes.Checked = True Then My.Settings.GMThemes = True Else My.Settings.GMThemes = False
    End Sub
    Private Sub ChkAero_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkAero.CheckedChanged
        If ChkAero.Checked = True Then My.Settings.GMAero = True Else My.Settings.GMAero = False
    End Sub
    Private Sub ChkNetwork_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkNetwork.CheckedChanged
        If ChkNetwork.Checked = True Then My.Settings.GMNetwork = True Else My.Settings.GMNetwork = False
    End Sub
    Private Sub ChkWinSearch_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkWinSearch.CheckedChanged
        If ChkWinSearch.Checked = True Then My.Settings.GMWinSearch = True Else My.Settings.GMWinSearch = False
    End Sub
    Private Sub ChkMediaCntr_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkMediaCntr.CheckedChanged
        If ChkMediaCntr.Checked = True Then My.Settings.GMMediaCntr = True Else My.Settings.GMMediaCntr = False
    End Sub
    Private Sub ChkWinUpdate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkWinUpdate.CheckedChanged
        If ChkWinUpdate.Checked = True Then My.Settings.GMWinUpdate = True Else My.Settings.GMWinUpdate = False
    End Sub
    Private Sub ChkDefrag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDefrag.CheckedChanged
        If ChkDefrag.Checked = True Then My.Settings.GMDefrag = True Else My.Settings.GMDefrag = False
    End Sub
    Private Sub ChkDiagnostics_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDiagnostics.CheckedChanged
        If ChkDiagnostics.Checked = True Then My.Settings.GMDiagnostics = True Else My.Settings.GMDiagnostics = False
    End Sub
    Private Sub ChkOther_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkOther.CheckedChanged
        If ChkOther.Checked = True Then My.Settings.GMOther = True Else My.Settings.GMOther = False
    End Sub
    Private Sub ChkMemDefrag_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkMemDefrag.CheckedChanged
        If ChkMemDefrag.Checked = True Then My.Settings.GMMemDefrag = True Else My.Settings.GMMemDefrag = False
    End Sub
    Private Sub ChkWinTasks_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkWinTasks.CheckedChanged
        If ChkWinTasks.Checked = True Then My.Settings.GMTasks = True Else My.Settings.GMTasks = False
    End Sub
#Region "Gaming Mode"

    Private Sub LnkGameFire_LinkClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LnkGameFire.LinkClicked
        Try
            Process.Start("http://playzone.example")
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' The guard blocks only a switch into gaming mode with an unvalidated profile. A switch back
    ''' to normal mode is always allowed, so a user is never stuck in gaming mode.
    ''' </summary>
    Private Sub BtnSwitch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSwitch.Click
        ' If profile is not validated and is not in Gaming Mode then don't start, else allow uncheck
        If IsGameMode() = False AndAlso IsGMValidated() = False Then
            MessageBox.Show("You need to setup your Gaming Profile.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, 0, False)
            ChkPrinter.Focus()
            Exit Sub
        End If
        ' The label is set before the worker starts, so the dialog opens with the right text. For
        ' example, starting in normal mode gives "Switching to Gaming Mode...".
        If IsGameMode() = False Then FrmProgress.LblProgress.Text = "Switching to Gaming Mode..." Else FrmProgress.LblProgress.Text = "Switching to Normal Mode..."
        'Start Gaming Mode as Background process
        BWGameMode.RunWorkerAsync()
        ' Open the Progress window in the foreground while processing
        FrmProgress.ShowDialog(FrmMain)
        ' This runs only after the dialog closes, so IsGameMode already reflects the finished
        ' switch. After a successful switch on, the button reads "Switch to Normal Mode".
        If IsGameMode() = True Then BtnSwitch.Text = "Switch to Normal Mode" Else BtnSwitch.Text = "Switch to Gaming Mode"
    End Sub
    ''' <summary>
    ''' Runs on a background thread and toggles the mode: it turns gaming on if it is currently off,
    ''' and off otherwise. Any exception thrown by Set_GamingOn or Set_GamingOff reaches the
    ''' completion handler as e.Error instead of crashing the form.
    ''' </summary>
    Private Sub BWGameMode_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWGameMode.DoWork
        If IsGameMode() = False Then Set_GamingOn() Else Set_GamingOff()
    End Sub
    ''' <summary>
    ''' Raised on the UI thread once DoWork ends, while FrmProgress is still open, so the dialog's
    ''' controls can be updated directly.
    ''' </summary>
    Private Sub BWGameMode_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWGameMode.RunWorkerCompleted
        FrmProgress.Text = "Finished"
        FrmProgress.PicProgress.Image = My.Resources.Finish
        ' The mode is re-read instead of remembered. After a switch on, IsGameMode returning True
        ' gives "Switching to Gaming Mode completed.".
        If IsGameMode() = True Then FrmProgress.LblProgress.Text = "Switching to Gaming Mode completed." Else FrmProgress.LblProgress.Text = "Switching to Normal Mode completed."
        ' A failure inside the work is shown in place of the completion message.
        If e.Error IsNot Nothing Then FrmProgress.LblProgress.Text = "Switching failed: " & e.Error.Message
        FrmProgress.PBProgress.Value = 100
        ' BtnOK is enabled once the work has finished, whether or not it failed.
        FrmProgress.BtnOK.Enabled = True
        ' FrmMain refreshes its status here as well as on load, so its display matches the mode
        ' this switch left behind.
        FrmMain.Get_GeneralStatus()
    End Sub
#End Region
End Class
