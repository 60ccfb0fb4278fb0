' Lets the user choose a startup type (Automatic, Manual or Disabled) for a fixed set of Windows
' services spread over three tabs, and applies those choices in a background worker. Each combo
' box's Tag holds a service name. Get_SrvcStatus copies each service's current startup into its
' combo when the form is shown, and Apply_SrvcSetting later writes the selection back through the
' shared SrvcCntrl. BtnOptimize_Click starts the run and can also build an HTML report in StrBld:
' the click handler writes the header, the worker adds the rows and the completion handler adds
' the footer, in that order. Selecting a list item shows that service's details, and the menu
' items open a web search for it.
Imports System.ServiceProcess
Imports System.Text

Public Class FrmManual

#Region "Variable Declarations"
    ''' <summary>
    ''' Base URL that ItmSearchEngine_Click puts in front of the query. FrmManual_Load sets it only
    ''' for QueryNet 1 to 3, so for any other value it stays Nothing.
    ''' </summary>
    Private SearchEngine As String
    ''' <summary>
    ''' Holds the HTML report for one run. BtnOptimize_Click clears it and writes the header,
    ''' Apply_SrvcSetting appends rows on the worker thread, and BWManTuneUp_RunWorkerCompleted
    ''' closes it.
    ''' </summary>
    Private ReadOnly StrBld As New StringBuilder
    ''' <summary>
    ''' Copied from My.Settings.ExportDetails at each click, so the header, the rows and the footer
    ''' of one run all follow the same value even if the setting changes during the run.
    ''' </summary>
    Private IsDetailsEnabled As Boolean
    ''' <summary>
    ''' Set once in FrmManual_Load from ShowSrvcInfo. When it is False the list handlers never call
    ''' Get_SrvcInfo, so the hidden BoxInfo fields are not touched.
    ''' </summary>
    Private IsShowInfo As Boolean
    ''' <summary>
    ''' Search URL prefix. ItmBlackViper_Click appends a fixed term chosen by list position, without
    ''' URL encoding.
    ''' </summary>
    Private ReadOnly BlackViperURL As String = "http://answers.microsoft.com/en-us/search/search?SearchTerm="
    ''' <summary>
    ''' One controller shared by the search, info and apply code. Each of them sets ServiceName
    ''' before reading from it, so it refers to whichever service was set last.
    ''' </summary>
    Private ReadOnly SrvcCntrl As New ServiceControllerEx.ServiceControllerEx
#End Region

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            ' The extended style is assigned outright instead of being combined with the base
            ' value, so any extended bits MyBase set are replaced.
            cp.ExStyle = &H2000000
            Return cp
        End Get
    End Property

#Region "Form Events"

    Private Sub FrmManual_Load(sender As Object, e As EventArgs) _
    Handles MyBase.Load
        ' The search button is hidden only when there is no search engine and no answers search.
        ' QueryNet 1 to 3 choose the engine, and any other value hides ItmSearchEngine and leaves
        ' SearchEngine unset.
        If My.Settings.QueryNet = 0 AndAlso Not My.Settings.UseBlackViper Then
            BtnSearch.Visible = False
        Else
            BtnSearch.Visible = True
        End If
        If My.Settings.QueryNet = 1 Then
            ItmSearchEngine.Visible = True
            ItmSearchEngine.Text = "Google Search"
            SearchEngine = "http://www.google.com/search?hl=en&q="
        ElseIf My.Settings.QueryNet = 2 Then
            ItmSearchEngine.Visible = True
            ItmSearchEngine.Text = "Yahoo! Search"
            SearchEngine = "http://search.yahoo.com/search?p="
        ElseIf My.Settings.QueryNet = 3 Then
            ItmSearchEngine.Visible = True
            ItmSearchEngine.Text = "Bing Search"
            SearchEngine = "http://www.bing.com/search?q="
        Else
            ItmSearchEngine.Visible = False
        End If
        If My.Settings.UseBlackViper Then
            ItmBlackViper.Visible = True
        Else
            ItmBlackViper.Visible = False
        End If
        ' With info turned off, BoxInfo is hidden and TabMain grows by BoxInfo's height so the
        ' tabs fill the freed space. This runs only on load, so a changed setting takes effect
        ' only when the form loads again.
        If My.Settings.ShowSrvcInfo Then
            IsShowInfo = True
        Else
            IsShowInfo = False
            BoxInfo.Visible = False
            TabMain.Size = New Size(TabMain.Size.Width, TabMain.Size.Height + BoxInfo.Size.Height)
        End If
    End Sub

    ''' <summary>
    ''' Service states are read only after the form is shown. Selecting item 0 afterwards fires
    ''' LstPerformance_SelectedIndexChanged, which fills the info panel for the first service.
    ''' </summary>
    Private Sub FrmManual_Shown(sender As Object, e As EventArgs) _
    Handles MyBase.Shown
        Load_SrvcsStatus()
        LstPerformance.Items(0).Selected = True
    End Sub

    Private Sub TabMain_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles TabMain.SelectedIndexChanged
        ' Switching tabs selects the first item of the new tab's list, so the info panel follows
        ' the visible tab. Any index other than 0 or 1 is treated as the network tab.
        If TabMain.SelectedIndex = 0 Then
            LstPerformance.Items(0).Selected = True
        ElseIf TabMain.SelectedIndex = 1 Then
            LstSecurity.Items(0).Selected = True
        Else
            LstNetwork.Items(0).Selected = True
        End If
    End Sub

#End Region

#Region "Button Events"

    Private Sub BtnOptimize_Click(sender As Object, e As EventArgs) _
    Handles BtnOptimize.Click
        ' The whole run is refused in Gaming Mode, before any snapshot or report work starts.
        If Not IsGameMode() Then
            If My.Settings.AutoSnapshots Then
                Create_AutoSnapshot()
                ' The note dialog is shown unless HideSnapshotDlg under the application's HKCU key
                ' equals 1. A missing value reads as the default 0, so the dialog appears.
                If CInt(My.Computer.Registry _
                         .GetValue("HKEY_CURRENT_USER\Software\MeltaBex\WinTweaks", "HideSnapshotDlg", 0)) <> 1 Then
                    FrmSnapshotNote.ShowDialog(Me)
                End If
            End If
            IsDetailsEnabled = My.Settings.ExportDetails
            If IsDetailsEnabled Then
                StrBld.Clear()
                ' The header is written on the UI thread before RunWorkerAsync, so it comes before
                ' every row the worker appends.
                StrBld.AppendLine(
                "<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">")
                StrBld.AppendLine("<html>")
                StrBld.AppendLine("<head><title>Manual TuneUp Report</title></head>")
                StrBld.AppendLine("<body>")
                StrBld.AppendLine(
                "<h2>WinTweaks v" & My.Application.Info.Version.ToString & " - Manual TuneUp Report</h2>")
                StrBld.AppendLine("<table>")
                StrBld.AppendLine("<tr>")
                StrBld.AppendLine("<th style=""width:180px;text-align:left;"">Service Name</th>")
                StrBld.AppendLine("<th style=""width:350px;text-align:left;"">Display Name</th>")
                StrBld.AppendLine("<th style=""width:100px;text-align:left;"">Status</th>")
                StrBld.AppendLine("<th style=""width:100px;text-align:left;"">Startup</th>")
                StrBld.AppendLine("</tr>")
            End If
            FrmProgress.LblProgress.Text = "Performing Manual Services TuneUp..."
            ' The worker starts first, and ShowDialog then blocks this handler until the progress
            ' form closes. BWManTuneUp_RunWorkerCompleted enables that form's OK button once the
            ' services are done.
            BWManTuneUp.RunWorkerAsync()
            FrmProgress.ShowDialog(FrmMain)
        Else
            MessageBox.Show("Manual TuneUp can not be performed during Gaming Mode.", My.Application.Info.Description _
                    , MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Closing hands navigation back to the main form by clicking its home link.
    ''' </summary>
    Private Sub BtnClose_Click(sender As Object, e As EventArgs) _
    Handles BtnClose.Click
        FrmMain.LnkHome.PerformClick()
    End Sub

    ''' <summary>
    ''' Builds a profile token from a combo's Tag (the service name) followed by its selected index
    ''' plus one and an exclamation mark. For example, Tag Spooler with index 2 gives Spooler3!.
    ''' Index 3 (the "Service is not found" entry) and -1 (no selection) both give Spooler4!.
    ''' </summary>
    Protected Friend Shared Function CreateProfile(CboCntrl As ComboBox) As String
        If CboCntrl.SelectedIndex = 0 Then
            Return CboCntrl.Tag.ToString & "1!"
        ElseIf CboCntrl.SelectedIndex = 1 Then
            Return CboCntrl.Tag.ToString & "2!"
        ElseIf CboCntrl.SelectedIndex = 2 Then
            Return CboCntrl.Tag.ToString & "3!"
        Else
            Return CboCntrl.Tag.ToString & "4!"
        End If
    End Function

    ''' <summary>
    ''' Checked unlocks the seven critical-service combos. The tooltip then names the opposite
    ''' action, which the next click will perform.
    ''' </summary>
    Private Sub BtnLock_Click(sender As Object, e As EventArgs) _
    Handles BtnLock.Click
        If BtnLock.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked Then
            CboSecCntr.Enabled = True
            CboWinUpdate.Enabled = True
            CboWinDefender.Enabled = True
            CboWinFirewall.Enabled = True
            CboDHCP.Enabled = True
            CboDNS.Enabled = True
            CboWorkstation.Enabled = True
            BtnLock.ToolTipBody = "Lock the modification of critical services"
        Else
            CboSecCntr.Enabled = False
            CboWinUpdate.Enabled = False
            CboWinDefender.Enabled = False
            CboWinFirewall.Enabled = False
            CboDHCP.Enabled = False
            CboDNS.Enabled = False
            CboWorkstation.Enabled = False
            BtnLock.ToolTipBody = "Unlock the modification of critical services"
        End If
        ' After each toggle the seven combos are read again from the system, so any unsaved
        ' selection on them is lost. A service that is not found disables its combo again, even
        ' when unlocking.
        Get_SrvcStatus(CboSecCntr)
        Get_SrvcStatus(CboWinUpdate)
        Get_SrvcStatus(CboWinDefender)
        Get_SrvcStatus(CboWinFirewall)
        Get_SrvcStatus(CboDHCP)
        Get_SrvcStatus(CboDNS)
        Get_SrvcStatus(CboWorkstation)
    End Sub

    Private Sub ItmSearchEngine_Click(sender As Object, e As EventArgs) _
    Handles ItmSearchEngine.Click
        ' After the loop ItmIndex holds the last selected item's index, or 0 when nothing is
        ' selected.
        Dim ItmIndex As Integer
        If TabMain.SelectedIndex = 0 Then
            For i As Integer = 0 To LstPerformance.SelectedItems.Count - 1
                ItmIndex = LstPerformance.SelectedItems(i).Index
            Next
            ' The query is the engine URL, then two quote characters, the display name, two more
            ' quotes and the word service. For example, display name Print Spooler gives ""Print
            ' Spooler""service. If reading the display name throws, the catch builds the same
            ' query from the Tag's service name instead.
            Try
                SrvcCntrl.ServiceName = LstPerformance.Items(ItmIndex).Tag.ToString
                System.Diagnostics.Process.Start(SearchEngine & """" & """" &
                                                 SrvcCntrl.DisplayName & """" & """" & "service")
                SrvcCntrl.Close()
            Catch ex As Exception
                System.Diagnostics.Process.Start(SearchEngine & """" & """" & LstPerformance.Items(ItmIndex).Tag.ToString _
                        & """" & """" & "service")
            End Try
        ElseIf TabMain.SelectedIndex = 1 Then
            ' Same pattern as the performance tab, reading from LstSecurity.
            For i As Integer = 0 To LstSecurity.SelectedItems.Count - 1
                ItmIndex = LstSecurity.SelectedItems(i).Index
            Next
            Try
                SrvcCntrl.ServiceName = LstSecurity.Items(ItmIndex).Tag.ToString
                System.Diagnostics.Process.Start(SearchEngine & """" & """" &
                                                 SrvcCntrl.DisplayName & """" & """" & "service")
                SrvcCntrl.Close()
            Catch ex As Exception
                System.Diagnostics.Process.Start(SearchEngine & """" & """" & LstSecurity.Items(ItmIndex).Tag.ToString _
                        & """" & """" & "service")
            End Try
        Else
            ' Same pattern again for LstNetwork, which also covers any tab index above 1.
            For i As Integer = 0 To LstNetwork.SelectedItems.Count - 1
                ItmIndex = LstNetwork.SelectedItems(i).Index
            Next
            Try
                SrvcCntrl.ServiceName = LstNetwork.Items(ItmIndex).Tag.ToString
                System.Diagnostics.Process.Start(SearchEngine & """" & """" & SrvcCntrl.DisplayName &
                                                 """" & """" & "service")
                SrvcCntrl.Close()
            Catch ex As Exception
                System.Diagnostics.Process.Start(SearchEngine & """" & """" & LstNetwork.Items(ItmIndex).Tag.ToString _
                        & """" & """" & "service")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each tab maps list position to a fixed search term, so the branches must follow the order of
    ''' the list items. The final Else catches the last item and any higher index.
    ''' </summary>
    Private Sub ItmBlackViper_Click(sender As Object, e As EventArgs) _
    Handles ItmBlackViper.Click
        ' As in ItmSearchEngine_Click, the last selected item wins, and no selection means index
        ' 0.
        Dim ItmIndex As Integer
        If TabMain.SelectedIndex = 0 Then
            For i As Integer = 0 To LstPerformance.SelectedItems.Count - 1
                ItmIndex = LstPerformance.SelectedItems(i).Index
            Next
            ' The terms follow the same sequence as the performance combos in Load_SrvcsStatus:
            ' Themes is first, and Hyper-V, at index 16 or above, is last.
            If ItmIndex = 0 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Themes")
            ElseIf ItmIndex = 1 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Desktop_Window_Manager_Session_Manager")
            ElseIf ItmIndex = 2 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Windows_Media_Center_Service_Launcher")
            ElseIf ItmIndex = 3 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Windows_Media_Player_Network_Sharing_Service")
            ElseIf ItmIndex = 4 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Windows_Search")
            ElseIf ItmIndex = 5 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Program_Compatibility_Assistant_Service")
            ElseIf ItmIndex = 6 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Diagnostic_Policy_Service")
            ElseIf ItmIndex = 7 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Print_Spooler")
            ElseIf ItmIndex = 8 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Windows_Image_Acquisition_(WIA)")
            ElseIf ItmIndex = 9 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Tablet_PC_Input_Service")
            ElseIf ItmIndex = 10 Then
                System.Diagnostics.Process.Start(BlackViperURL & "System_Event_Notification_Service")
            ElseIf ItmIndex = 11 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Secondary_Logon")
            ElseIf ItmIndex = 12 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Windows_Error_Reporting_Service")
            ElseIf ItmIndex = 13 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Disk_Defragmenter")
            ElseIf ItmIndex = 14 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Bluetooth_Support_Service")
            ElseIf ItmIndex = 15 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Spot_Verifier")
            Else
                System.Diagnostics.Process.Start(BlackViperURL & "Hyper-V_Data_Exchange_Service")
            End If
        ElseIf TabMain.SelectedIndex = 1 Then
            For i As Integer = 0 To LstSecurity.SelectedItems.Count - 1
                ItmIndex = LstSecurity.SelectedItems(i).Index
            Next
            ' Security tab: indices 0 to 5 are listed one by one, and 6 or above searches for
            ' IPsec_Policy_Agent.
            If ItmIndex = 0 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Security_Center")
            ElseIf ItmIndex = 1 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Windows_Update")
            ElseIf ItmIndex = 2 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Windows_Defender")
            ElseIf ItmIndex = 3 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Windows_Firewall")
            ElseIf ItmIndex = 4 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Windows_Backup")
            ElseIf ItmIndex = 5 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Remote_Registry")
            Else
                System.Diagnostics.Process.Start(BlackViperURL & "IPsec_Policy_Agent")
            End If
        Else
            For i As Integer = 0 To LstNetwork.SelectedItems.Count - 1
                ItmIndex = LstNetwork.SelectedItems(i).Index
            Next
            ' Network tab: indices 0 to 12 are listed one by one, and 13 or above searches for
            ' WLAN_AutoConfig. Index 10 sits where CboIPv6 sits in the combo order and searches
            ' for IP_Helper.
            If ItmIndex = 0 Then
                System.Diagnostics.Process.Start(BlackViperURL & "DHCP_Client")
            ElseIf ItmIndex = 1 Then
                System.Diagnostics.Process.Start(BlackViperURL & "DNS_Client")
            ElseIf ItmIndex = 2 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Workstation")
            ElseIf ItmIndex = 3 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Computer_Browser")
            ElseIf ItmIndex = 4 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Function_Discovery_Resource_Publication")
            ElseIf ItmIndex = 5 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Server")
            ElseIf ItmIndex = 6 Then
                System.Diagnostics.Process.Start(BlackViperURL & "TCP_IP_NetBIOS_Helper")
            ElseIf ItmIndex = 7 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Terminal_Services")
            ElseIf ItmIndex = 8 Then
                System.Diagnostics.Process.Start(BlackViperURL & "UPnP_Device_Host")
            ElseIf ItmIndex = 9 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Offline_Files")
            ElseIf ItmIndex = 10 Then
                System.Diagnostics.Process.Start(BlackViperURL & "IP_Helper")
            ElseIf ItmIndex = 11 Then
                System.Diagnostics.Process.Start(BlackViperURL & "WebClient")
            ElseIf ItmIndex = 12 Then
                System.Diagnostics.Process.Start(BlackViperURL & "Windows_Time")
            Else
                System.Diagnostics.Process.Start(BlackViperURL & "WLAN_AutoConfig")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the selections change here; nothing reaches the services until BtnOptimize_Click runs
    ''' the worker. Apply_SrvcSetting treats index 0 as Automatic and index 1 as Manual. So
    ''' MediaShare, Defrag, BlueTooth, DiskSpot, HyperV, WinBackup and RmtReg default to Manual and
    ''' the rest to Automatic.
    ''' </summary>
    Private Sub BtnDefaults_Click(sender As Object, e As EventArgs) _
    Handles BtnDefaults.Click
        CboThemes.SelectedIndex = 0
        CboWinAero.SelectedIndex = 0
        CboMediaCntr.SelectedIndex = 0
        CboMediaShare.SelectedIndex = 1
        CboWinSearch.SelectedIndex = 0
        CboCompatibility.SelectedIndex = 0
        CboDiagnostics.SelectedIndex = 0
        CboPrinter.SelectedIndex = 0
        CboScanner.SelectedIndex = 0
        CboTabletPC.SelectedIndex = 0
        CboSystemEvent.SelectedIndex = 0
        CboSecondLogon.SelectedIndex = 0
        CboErrReport.SelectedIndex = 0
        CboDefrag.SelectedIndex = 1
        CboBlueTooth.SelectedIndex = 1
        CboDiskSpot.SelectedIndex = 1
        CboHyperV.SelectedIndex = 1
        CboWinBackup.SelectedIndex = 1
        CboRmtReg.SelectedIndex = 1
        CboIPSec.SelectedIndex = 0
        CboComputerBrowser.SelectedIndex = 0
        CboFunctionDiscovery.SelectedIndex = 0
        CboServer.SelectedIndex = 0
        CboNetBIOSHelper.SelectedIndex = 0
        CboTerminal.SelectedIndex = 0
        CboUPnP.SelectedIndex = 0
        CboOfflineFiles.SelectedIndex = 0
        CboIPv6.SelectedIndex = 0
        CboWebClient.SelectedIndex = 0
        CboWinTime.SelectedIndex = 0
        CboWirelessNet.SelectedIndex = 0
        ' The seven critical combos are reset only while BtnLock is checked, which is the same
        ' state in which BtnLock_Click enables them.
        If BtnLock.Checked = ComponentFactory.Krypton.Toolkit.ButtonCheckState.Checked Then
            CboSecCntr.SelectedIndex = 0
            CboWinUpdate.SelectedIndex = 0
            CboWinDefender.SelectedIndex = 0
            CboWinFirewall.SelectedIndex = 0
            CboDHCP.SelectedIndex = 0
            CboDNS.SelectedIndex = 0
            CboWorkstation.SelectedIndex = 0
        End If
    End Sub

    Private Sub BtnCProfile_Click(sender As Object, e As EventArgs) _
    Handles BtnCProfile.Click
        FrmCProfile.ShowDialog(Me)
    End Sub

#End Region

#Region "Custom Methods"

    ''' <summary>
    ''' Reads the startup of every service in the same order the worker later applies them. The
    ''' seven critical combos are read here too, whatever the lock state.
    ''' </summary>
    Private Sub Load_SrvcsStatus()
        Get_SrvcStatus(CboThemes)
        Get_SrvcStatus(CboWinAero)
        Get_SrvcStatus(CboMediaCntr)
        Get_SrvcStatus(CboMediaShare)
        Get_SrvcStatus(CboWinSearch)
        Get_SrvcStatus(CboCompatibility)
        Get_SrvcStatus(CboDiagnostics)
        Get_SrvcStatus(CboPrinter)
        Get_SrvcStatus(CboScanner)
        Get_SrvcStatus(CboTabletPC)
        Get_SrvcStatus(CboSystemEvent)
        Get_SrvcStatus(CboSecondLogon)
        Get_SrvcStatus(CboErrReport)
        Get_SrvcStatus(CboDefrag)
        Get_SrvcStatus(CboBlueTooth)
        Get_SrvcStatus(CboDiskSpot)
        Get_SrvcStatus(CboHyperV)
        Get_SrvcStatus(CboSecCntr)
        Get_SrvcStatus(CboWinUpdate)
        Get_SrvcStatus(CboWinDefender)
        Get_SrvcStatus(CboWinFirewall)
        Get_SrvcStatus(CboWinBackup)
        Get_SrvcStatus(CboRmtReg)
        Get_SrvcStatus(CboIPSec)
        Get_SrvcStatus(CboDHCP)
        Get_SrvcStatus(CboDNS)
        Get_SrvcStatus(CboWorkstation)
        Get_SrvcStatus(CboComputerBrowser)
        Get_SrvcStatus(CboFunctionDiscovery)
        Get_SrvcStatus(CboServer)
        Get_SrvcStatus(CboNetBIOSHelper)
        Get_SrvcStatus(CboTerminal)
        Get_SrvcStatus(CboUPnP)
        Get_SrvcStatus(CboOfflineFiles)
        Get_SrvcStatus(CboIPv6)
        Get_SrvcStatus(CboWebClient)
        Get_SrvcStatus(CboWinTime)
        Get_SrvcStatus(CboWirelessNet)
    End Sub

    ''' <summary>
    ''' Maps the value from Get_SrvcStartup to the combo order that Apply_SrvcSetting uses. A value
    ''' of 2 selects index 0 (Automatic), 3 selects index 1 (Manual) and 4 selects index 2
    ''' (Disabled). Get_SrvcStartup is called once per comparison, so up to three times.
    ''' </summary>
    Private Sub Get_SrvcStatus(CboCntrl As ComboBox)
        If Get_SrvcStartup(CboCntrl.Tag.ToString) = 2 Then
            CboCntrl.SelectedIndex = 0
        ElseIf Get_SrvcStartup(CboCntrl.Tag.ToString) = 3 Then
            CboCntrl.SelectedIndex = 1
        ElseIf Get_SrvcStartup(CboCntrl.Tag.ToString) = 4 Then
            CboCntrl.SelectedIndex = 2
        Else
            ' Any other value disables the combo and appends a fourth entry. Selecting index 3
            ' lands on that entry only if the box held exactly three items before.
            ' Apply_SrvcSetting has no branch for index 3, so such a service is never changed.
            CboCntrl.Enabled = False
            CboCntrl.Items.Add("Service is not found")
            CboCntrl.SelectedIndex = 3
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread and applies every combo in turn. Each Apply_SrvcSetting call
    ''' swallows its own failures, so one failing service does not stop the rest.
    ''' </summary>
    Private Sub BWManTuneUp_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) _
    Handles BWManTuneUp.DoWork
        Apply_SrvcSetting(CboThemes)
        Apply_SrvcSetting(CboWinAero)
        Apply_SrvcSetting(CboMediaCntr)
        Apply_SrvcSetting(CboMediaShare)
        Apply_SrvcSetting(CboWinSearch)
        Apply_SrvcSetting(CboCompatibility)
        Apply_SrvcSetting(CboDiagnostics)
        Apply_SrvcSetting(CboPrinter)
        Apply_SrvcSetting(CboScanner)
        Apply_SrvcSetting(CboTabletPC)
        Apply_SrvcSetting(CboSystemEvent)
        Apply_SrvcSetting(CboSecondLogon)
        Apply_SrvcSetting(CboErrReport)
        Apply_SrvcSetting(CboDefrag)
        Apply_SrvcSetting(CboBlueTooth)
        Apply_SrvcSetting(CboDiskSpot)
        Apply_SrvcSetting(CboHyperV)
        Apply_SrvcSetting(CboSecCntr)
        Apply_SrvcSetting(CboWinUpdate)
        Apply_SrvcSetting(CboWinDefender)
        Apply_SrvcSetting(CboWinFirewall)
        Apply_SrvcSetting(CboWinBackup)
        Apply_SrvcSetting(CboRmtReg)
        Apply_SrvcSetting(CboIPSec)
        Apply_SrvcSetting(CboDHCP)
        Apply_SrvcSetting(CboDNS)
        Apply_SrvcSetting(CboWorkstation)
        Apply_SrvcSetting(CboComputerBrowser)
        Apply_SrvcSetting(CboFunctionDiscovery)
        Apply_SrvcSetting(CboServer)
        Apply_SrvcSetting(CboNetBIOSHelper)
        Apply_SrvcSetting(CboTerminal)
        Apply_SrvcSetting(CboUPnP)
        Apply_SrvcSetting(CboOfflineFiles)
        Apply_SrvcSetting(CboIPv6)
        Apply_SrvcSetting(CboWebClient)
        Apply_SrvcSetting(CboWinTime)
        Apply_SrvcSetting(CboWirelessNet)
        ' The pause comes after all services are applied, so the progress dialog stays open for
        ' WaitInterval longer before the completion handler fires.
        System.Threading.Thread.Sleep(My.Settings.WaitInterval)
    End Sub

    ''' <summary>
    ''' Runs once DoWork returns and sets the progress form to its finished state without reading e.
    ''' </summary>
    Private Sub BWManTuneUp_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) _
    Handles BWManTuneUp.RunWorkerCompleted
        FrmProgress.Text = "Finished"
        FrmProgress.PicProgress.Image = My.Resources.Finish
        FrmProgress.LblProgress.Text = "Manual Services TuneUp completed."
        FrmProgress.PBProgress.Value = 100
        ' The footer is added only when the run started with details on. The whole document then
        ' goes to SrvcReport and the report link is shown.
        If IsDetailsEnabled Then
            StrBld.AppendLine("</table>")
            StrBld.AppendLine("</body>")
            StrBld.AppendLine("</html>")
            SrvcReport = StrBld.ToString
            FrmProgress.LnkSrvcReport.Visible = True
        End If
        FrmProgress.BtnOK.Enabled = True
        ' Reselecting the first item refreshes the info panel, so it shows each service's status
        ' after the changes.
        If TabMain.SelectedIndex = 0 Then
            LstPerformance.Items(0).Selected = True
        ElseIf TabMain.SelectedIndex = 1 Then
            LstSecurity.Items(0).Selected = True
        Else
            LstNetwork.Items(0).Selected = True
        End If
    End Sub

    ''' <summary>
    ''' Applies one combo's selection to the service named in its Tag and, when details are on, adds
    ''' a report row for it.
    ''' </summary>
    Private Sub Apply_SrvcSetting(CboCntrl As ComboBox)
        Try
            ' Setting the name and reading CanPauseAndContinue serve as a probe: any exception
            ' here ends the method with no change and no row. The value read is not used.
            SrvcCntrl.ServiceName = CboCntrl.Tag.ToString
            Dim IsAbleToPause As Boolean = SrvcCntrl.CanPauseAndContinue
        Catch ex As Exception
            Exit Sub
        End Try
        ' Index 0 sets Automatic and starts a stopped or stopping service, waiting up to two
        ' seconds for Running. An exception from any step, including the wait, is swallowed, and
        ' the row is then skipped.
        If CboCntrl.SelectedIndex = 0 Then
            Try
                SrvcCntrl.StartupType = "Automatic"
                If SrvcCntrl.Status = ServiceControllerStatus.Stopped OrElse _
                   SrvcCntrl.Status = ServiceControllerStatus.StopPending Then
                    SrvcCntrl.Start()
                    SrvcCntrl.WaitForStatus(ServiceControllerStatus.Running, System.TimeSpan.FromSeconds(2))
                End If
                ' The row records Started and Automatic as fixed text, not as a status read back
                ' from the service.
                If IsDetailsEnabled Then
                    StrBld.AppendLine("<tr><td>" & CboCntrl.Tag.ToString & "</td><td>" & SrvcCntrl.DisplayName & _
                                          "</td><td>Started</td><td>Automatic</td>")
                End If
            Catch ex As Exception

            End Try
        ElseIf CboCntrl.SelectedIndex = 1 Then
            ' Index 1 sets Manual. A failure here drops the report row as well.
            Try
                SrvcCntrl.StartupType = "Manual"
                ' Unlike the other branches, this row records the live status from SrvcCntrl,
                ' because this branch never starts or stops the service.
                If IsDetailsEnabled Then
                    StrBld.AppendLine("<tr><td>" & CboCntrl.Tag.ToString & "</td><td>" & SrvcCntrl.DisplayName & _
                                      "</td><td>" & SrvcCntrl.Status.ToString & "</td><td>Manual</td>")
                End If
            Catch ex As Exception

            End Try
        ElseIf CboCntrl.SelectedIndex = 2 Then
            ' Index 2 sets Disabled and stops a running or starting service, waiting up to two
            ' seconds for Stopped. Index 3 or -1 matches no branch, so nothing is applied.
            Try
                SrvcCntrl.StartupType = "Disabled"
                If SrvcCntrl.Status = ServiceControllerStatus.Running OrElse _
                   SrvcCntrl.Status = ServiceControllerStatus.StartPending Then
                    SrvcCntrl.Stop()
                    SrvcCntrl.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(2))
                End If
                ' As in the Automatic branch, Stopped and Disabled are written as fixed text.
                If IsDetailsEnabled Then
                    StrBld.AppendLine("<tr><td>" & CboCntrl.Tag.ToString & "</td><td>" & SrvcCntrl.DisplayName & _
                                          "</td><td>Stopped</td><td>Disabled</td>")
                End If
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' Shows details for the first selected item. When the selection is cleared the loop does not
    ''' run and ItmIndex stays 0, so item 0's details appear.
    ''' </summary>
    Private Sub LstPerformance_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles LstPerformance.SelectedIndexChanged
        Dim ItmIndex As Integer
        If IsShowInfo Then
            For i As Integer = 0 To LstPerformance.SelectedItems.Count - 1
                ItmIndex = LstPerformance.SelectedItems(i).Index
                Exit For
            Next
            Get_SrvcInfo(LstPerformance.Items(ItmIndex).Tag.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Same as LstPerformance_SelectedIndexChanged, for the security list.
    ''' </summary>
    Private Sub LstSecurity_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles LstSecurity.SelectedIndexChanged
        Dim ItmIndex As Integer
        If IsShowInfo Then
            For i As Integer = 0 To LstSecurity.SelectedItems.Count - 1
                ItmIndex = LstSecurity.SelectedItems(i).Index
                Exit For
            Next
            Get_SrvcInfo(LstSecurity.Items(ItmIndex).Tag.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Same as LstPerformance_SelectedIndexChanged, for the network list.
    ''' </summary>
    Private Sub LstNetwork_SelectedIndexChanged(sender As Object, e As EventArgs) _
    Handles LstNetwork.SelectedIndexChanged
        Dim ItmIndex As Integer
        If IsShowInfo Then
            For i As Integer = 0 To LstNetwork.SelectedItems.Count - 1
                ItmIndex = LstNetwork.SelectedItems(i).Index
                Exit For
            Next
            Get_SrvcInfo(LstNetwork.Items(ItmIndex).Tag.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Fills the info panel for one service. If any read throws, every field shows the placeholder
    ''' text, including fields already filled.
    ''' </summary>
    Private Sub Get_SrvcInfo(SrvcName As String)
        Try
            SrvcCntrl.ServiceName = SrvcName
            TxtSrvcStatus.Text = SrvcCntrl.Status.ToString
            TxtSrvcName.Text = SrvcName
            TxtSrvcDisplay.Text = SrvcCntrl.DisplayName
            TxtSrvcDescription.Text = SrvcCntrl.Description
            ' Reads ImagePath from the service's registry key. A missing value or key yields an
            ' empty string.
            TxtSrvcPath.Text =
                CStr(
                    My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & SrvcName, "ImagePath",
                                          ""))
        Catch ex As Exception
            TxtSrvcName.Text = "No information available"
            TxtSrvcDisplay.Text = "No information available"
            TxtSrvcStatus.Text = "No information available"
            TxtSrvcDescription.Text = "No information available"
            TxtSrvcPath.Text = "No information available"
        End Try
    End Sub

#End Region

End Class
