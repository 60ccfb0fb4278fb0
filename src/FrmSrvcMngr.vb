' Lists the machine's Windows services in a grouped, sortable list view. From it the user can
' start, stop, pause, resume, restart, delete or create a service, or change the selected one's
' startup type. Selecting a row stores its index, display name and registry name in shared fields,
' and every action handler reads those fields. Status checks and startup-type changes run on the
' UI thread through the shared SrvcCntrl. Start, stop, pause and restart each run on a new thread,
' which captures the selected row when it begins and writes the final status back into it. The
' click handlers write a pending status into the row before they start a worker, and StartSrvc
' reads that text to choose between starting and resuming.
Imports System.ServiceProcess
Imports System.ComponentModel
Imports ComponentFactory.Krypton.Toolkit
Public Class FrmSrvcMngr
    ''' <summary>
    ''' Index of the selected row in LstServices, and -1 for none. The action handlers and worker
    ''' threads use it to find their row, and Get_WinServices uses it to restore the selection after
    ''' a reload.
    ''' </summary>
    Dim SrvcIndex As Integer = -1
    ''' <summary>
    ''' Reused buffer for the info panel text. It is cleared at the start of each rebuild, so text
    ''' from the previous selection never carries over.
    ''' </summary>
    Dim SrvcInfoStr As New System.Text.StringBuilder
    Dim NewWidth As Integer
    ''' <summary>
    ''' Form width recorded when a resize starts, so that ResizeEnd can share the change out between
    ''' two columns.
    ''' </summary>
    Dim OldWidth As Integer
    ''' <summary>
    ''' Column the list is currently sorted by. Its header text carries a two-character arrow
    ''' suffix, which LstServices_ColumnClick removes before moving the sort to another column.
    ''' </summary>
    Dim SortingColumn As ColumnHeader
    ''' <summary>
    ''' Names of the selected service, set on each selection change. RegistryName is the service key
    ''' that the startup, delete and info code pass on, and DisplayName is the text sent to the web
    ''' search.
    ''' </summary>
    Dim RegistryName, DisplayName As String
    ''' <summary>
    ''' URL prefix for the web search, and empty when searching is turned off. The quoted display
    ''' name is appended to it.
    ''' </summary>
    Dim SearchEngine As String
    ''' <summary>
    ''' Snapshot from the last ServiceController.GetServices call, replaced on every reload.
    ''' </summary>
    Dim Services As ServiceController()
    ''' <summary>
    ''' A single controller is reused for every operation on the UI thread; each worker thread has its
    ''' own. Each user sets ServiceName first and calls Close() afterwards.
    ''' </summary>
    Dim SrvcCntrl As New ServiceControllerEx.ServiceControllerEx()
    ''' <summary>
    ''' Row colour for Automatic startup when highlighting is on. Manual rows use LemonChiffon and
    ''' all others MistyRose, here and in the startup handlers.
    ''' </summary>
    Dim PaleGreenColor As Color = Color.FromArgb(192, 255, 192)

    Private Sub FrmSrvcMngr_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Only the QueryNet settings 1, 2 and 3 map to a search engine below. Any other value
        ' hides both search controls, so an empty SearchEngine is never used.
        If My.Settings.QueryNet = 1 OrElse My.Settings.QueryNet = 2 OrElse My.Settings.QueryNet = 3 Then
            BtnSearch.Visible = True
            ItmSearch.Visible = True
        Else
            BtnSearch.Visible = False
            ItmSearch.Visible = False
        End If
        If My.Settings.QueryNet = 1 Then
            SearchEngine = "http://www.google.com/search?hl=en&q="
        ElseIf My.Settings.QueryNet = 2 Then
            SearchEngine = "http://search.yahoo.com/search?p="
        ElseIf My.Settings.QueryNet = 3 Then
            SearchEngine = "http://www.bing.com/search?q="
        Else
            SearchEngine = ""
        End If
        ' The list stays hidden until Get_WinServices has filled it. That call is deferred to the
        ' timer started in Shown.
        LstServices.Visible = False
        ' The setting decides whether the lower info panel starts collapsed.
        ' LstServices_SelectedIndexChanged builds the info text only while the panel is open.
        If My.Settings.ShowSrvcInfo = False Then
            SplitPnl.Panel2Collapsed = True
        Else
            SplitPnl.Panel2Collapsed = False
        End If
    End Sub

    Private Sub FrmSrvcMngr_Shown(sender As Object, e As System.EventArgs) Handles MyBase.Shown
        ' With the index at -1, the selection restore in Get_WinServices fails on its first run
        ' and falls back to the first item of group 0.
        SrvcIndex = -1
        Me.Opacity = 1
        ' The first load is deferred to a timer tick so the form can paint before the slow
        ' enumeration of services begins.
        TmrWait.Enabled = True
    End Sub

    Private Sub FrmSrvcMngr_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' F1 goes through the same handler as the title-bar help button. A throwaway
            ' CancelEventArgs is passed because the handler sets Cancel.
            FrmSrvcMngr_HelpButtonClicked(Me, New System.ComponentModel.CancelEventArgs)
            e.Handled = True
        End If
    End Sub

    Private Sub FrmSrvcMngr_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' Uses the help file next to the executable and opens its services topic. Without that
        ' file, a message box is shown instead.
        If IO.File.Exists(Application.StartupPath & "\help.url") Then
            Help.ShowHelp(Me, Application.StartupPath & "\help.url", HelpNavigator.Topic, "Services Manager.htm")
        Else
            MessageBox.Show("This is a Free version of WinTweaks by MeltaBex, please visit: www.product-help.example for Help and Info.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, 0, False)
        End If
        ' Cancelling stops the default help behaviour from running after this custom help.
        e.Cancel = True
    End Sub

    Private Sub FrmSrvcMngr_ResizeBegin(sender As Object, e As System.EventArgs) Handles MyBase.ResizeBegin
        OldWidth = Me.Size.Width
    End Sub

    Private Sub FrmSrvcMngr_ResizeEnd(sender As Object, e As System.EventArgs) Handles MyBase.ResizeEnd
        NewWidth = Me.Size.Width
        ' Each of the two text columns gets half of the width change. For example, widening the
        ' form from 800 to 900 adds 50 to ColDisplayName and 50 to ColName.
        If NewWidth > OldWidth Then
            ColDisplayName.Width += (NewWidth - OldWidth) / 2
            ColName.Width += (NewWidth - OldWidth) / 2
        Else
            ColDisplayName.Width -= (OldWidth - NewWidth) / 2
            ColName.Width -= (OldWidth - NewWidth) / 2
        End If
    End Sub

    Private Sub FrmSrvcMngr_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The form is made invisible at once while closing. FrmSrvcMngr_Shown sets the opacity
        ' back to 1.
        Me.Opacity = 0
    End Sub

    Private Sub BtnHighlight_Click(sender As System.Object, e As System.EventArgs) Handles BtnHighlight.Click
        ' Colours are applied when the button reads Unchecked, the same test Get_WinServices and
        ' the startup handlers use before colouring a row. In any other state every row is reset
        ' to white.
        If BtnHighlight.Checked = ButtonCheckState.Unchecked Then
            For ctr As Integer = 0 To LstServices.Items.Count - 1
                ' SubItems(3) holds the startup text. Any value other than Automatic or Manual,
                ' including Disabled, is coloured MistyRose.
                If LstServices.Items.Item(ctr).SubItems(3).Text = "Automatic" Then
                    LstServices.Items.Item(ctr).BackColor = PaleGreenColor
                ElseIf LstServices.Items.Item(ctr).SubItems(3).Text = "Manual" Then
                    LstServices.Items.Item(ctr).BackColor = Color.LemonChiffon
                Else
                    LstServices.Items.Item(ctr).BackColor = Color.MistyRose
                End If
            Next
        Else
            For ctr As Integer = 0 To LstServices.Items.Count - 1
                LstServices.Items.Item(ctr).BackColor = Color.White
            Next
        End If
    End Sub

    Private Sub LstServices_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles LstServices.SelectedIndexChanged
        ' When several rows are selected, the index of the last one wins. With none selected,
        ' SrvcIndex keeps its previous value, so the code below may still refer to the row that
        ' was selected before.
        For ctr As Integer = 0 To LstServices.SelectedItems.Count - 1
            SrvcIndex = LstServices.SelectedItems(ctr).Index
        Next
        ' The whole refresh sits in a Try: if the service was removed since the list was loaded,
        ' reading its status throws and the controls are left as they are.
        Try
            DisplayName = LstServices.Items.Item(SrvcIndex).Text
            RegistryName = LstServices.Items.Item(SrvcIndex).SubItems(1).Text
            With SrvcCntrl
                ' Setting ServiceName first makes every following property read refer to this
                ' service. The .Close() at the end of the With block releases it for the next user
                ' of the shared controller.
                .ServiceName = RegistryName
                ' Running and StartPending count as running: Start is off, Stop and Restart are
                ' on, and Pause is on only if the service accepts pause and continue.
                If .Status = ServiceControllerStatus.Running OrElse .Status = ServiceControllerStatus.StartPending Then
                    BtnStart.Enabled = ButtonEnabled.False
                    BtnStop.Enabled = ButtonEnabled.True
                    ItmStart.Enabled = False
                    ItmStop.Enabled = True
                    ItmResume.Enabled = False
                    ItmRestart.Enabled = True
                    If .CanPauseAndContinue = True Then
                        BtnPause.Enabled = ButtonEnabled.True
                        ItmPause.Enabled = True
                    Else
                        BtnPause.Enabled = ButtonEnabled.False
                        ItmPause.Enabled = False
                    End If
                ' Stopped and StopPending enable only Start.
                ElseIf .Status = ServiceControllerStatus.Stopped OrElse .Status = ServiceControllerStatus.StopPending Then
                    BtnStart.Enabled = ButtonEnabled.True
                    BtnStop.Enabled = ButtonEnabled.False
                    BtnPause.Enabled = ButtonEnabled.False
                    ItmStart.Enabled = True
                    ItmStop.Enabled = False
                    ItmPause.Enabled = False
                    ItmResume.Enabled = False
                    ItmRestart.Enabled = False
                ' Paused and PausePending enable the Start button and the Resume menu item. Both
                ' lead to BtnStart_Click, which resumes because the row's status text is not
                ' Stopped.
                ElseIf .Status = ServiceControllerStatus.Paused OrElse .Status = ServiceControllerStatus.PausePending Then
                    BtnStart.Enabled = ButtonEnabled.True
                    BtnStop.Enabled = ButtonEnabled.False
                    BtnPause.Enabled = ButtonEnabled.False
                    ItmStart.Enabled = False
                    ItmStop.Enabled = False
                    ItmPause.Enabled = False
                    ItmResume.Enabled = True
                    ItmRestart.Enabled = False
                End If
                ' Same mapping as Get_StartupStr: 2 checks Automatic, 3 checks Manual, and any
                ' other value checks Disabled.
                If Get_SrvcStartup(RegistryName) = 2 Then
                    ItmAutomatic.Checked = True
                    ItmManual.Checked = False
                    ItmDisabled.Checked = False
                ElseIf Get_SrvcStartup(RegistryName) = 3 Then
                    ItmAutomatic.Checked = False
                    ItmManual.Checked = True
                    ItmDisabled.Checked = False
                Else
                    ItmAutomatic.Checked = False
                    ItmManual.Checked = False
                    ItmDisabled.Checked = True
                End If
                ' The info text is built only while the panel is visible, which skips the registry
                ' reads and dependency lookups when the panel is collapsed.
                If Not SplitPnl.Panel2Collapsed = True Then
                    SrvcInfoStr.Clear()
                    SrvcInfoStr.AppendLine()
                    ' A leading blank line comes first, and each part that has a value is followed
                    ' by a blank line. Parts with an empty or whitespace value are left out.
                    If Not String.IsNullOrWhiteSpace(.Description) Then
                        SrvcInfoStr.Append("Description: ")
                        SrvcInfoStr.Append(.Description)
                        SrvcInfoStr.AppendLine()
                        SrvcInfoStr.AppendLine()
                    End If
                    ' Registry.GetValue returns the "" default when ImagePath is missing and
                    ' Nothing when the key is missing. IsNullOrWhiteSpace handles both, so Trim is
                    ' reached only for a real value.
                    If Not String.IsNullOrWhiteSpace(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & RegistryName, "ImagePath", "")) Then
                        SrvcInfoStr.Append("Path: ")
                        SrvcInfoStr.Append(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & RegistryName, "ImagePath", "").trim)
                        SrvcInfoStr.AppendLine()
                        SrvcInfoStr.AppendLine()
                    End If
                    SrvcInfoStr.AppendLine("This Windows service depend on the following system components: ")
                    ' A separate plain ServiceController supplies the two dependency lists. It is
                    ' closed after the text is built.
                    Dim RtnSrvcCntrl As New System.ServiceProcess.ServiceController
                    RtnSrvcCntrl.ServiceName = RegistryName
                    ' Names are joined with "; " and a trailing separator. With no entries the
                    ' line reads None.
                    If RtnSrvcCntrl.ServicesDependedOn.Length > 0 Then
                        For ctr As Integer = 0 To RtnSrvcCntrl.ServicesDependedOn.Length - 1
                            SrvcInfoStr.Append(RtnSrvcCntrl.ServicesDependedOn(ctr).DisplayName & "; ")
                        Next
                    Else
                        SrvcInfoStr.Append("None")
                    End If
                    SrvcInfoStr.AppendLine()
                    SrvcInfoStr.AppendLine()
                    SrvcInfoStr.AppendLine("System components depending on this Windows service: ")
                    ' The reverse direction: services that depend on this one, listed in the same
                    ' format.
                    If RtnSrvcCntrl.DependentServices.Length > 0 Then
                        For ctr As Integer = 0 To RtnSrvcCntrl.DependentServices.Length - 1
                            SrvcInfoStr.Append(RtnSrvcCntrl.DependentServices(ctr).DisplayName & "; ")
                        Next
                    Else
                        SrvcInfoStr.Append("None")
                    End If
                    SrvcInfoStr.AppendLine()
                    TxtSrvcInfo.Text = SrvcInfoStr.ToString
                    RtnSrvcCntrl.Close()
                End If
                .Close()
            End With
        Catch ex As Exception
            'No action requried. The service does not exists anymore
        End Try
    End Sub

    Private Sub LstServices_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles LstServices.ColumnClick
        ' The first click on any column sorts ascending. Clicking the sorted column again flips
        ' the direction, read from its arrow suffix. Clicking another column resets to ascending.
        Dim new_sorting_column As ColumnHeader = LstServices.Columns(e.Column)
        Dim sort_order As SortOrder
        If SortingColumn Is Nothing Then
            sort_order = SortOrder.Ascending
        Else
            If new_sorting_column.Equals(SortingColumn) Then
                If SortingColumn.Text.EndsWith(" ↑") Then
                    sort_order = SortOrder.Descending
                Else
                    sort_order = SortOrder.Ascending
                End If
            Else
                sort_order = SortOrder.Ascending
            End If

            ' Removes the two characters (space and arrow) that were appended to the old column's
            ' header, so the suffixes never pile up.
            SortingColumn.Text =
                SortingColumn.Text.Remove(SortingColumn.Text.Length - 2, 2)
        End If

        SortingColumn = new_sorting_column
        If sort_order = SortOrder.Ascending Then
            SortingColumn.Text &= " ↑"
        Else
            SortingColumn.Text &= " ↓"
        End If

        ' ListViewSort is given the column index and direction. Sort() reorders the items at once.
        LstServices.ListViewItemSorter = New ListViewSort(e.Column, sort_order)
        LstServices.Sort()
        ' Sorting changes item indexes, so SrvcIndex is re-read from the selection. Otherwise the
        ' action handlers would act on whatever row now sits at the old index.
        If LstServices.SelectedItems.Count > 0 Then SrvcIndex = LstServices.SelectedItems(0).Index
    End Sub

    Private Sub TmrWait_Tick(sender As System.Object, e As System.EventArgs) Handles TmrWait.Tick
        Get_WinServices()
        ' The timer is disabled after one load, so it serves only as a delay before the first
        ' fill.
        TmrWait.Enabled = False
    End Sub

    Private Sub BtnNew_Click(sender As System.Object, e As System.EventArgs) Handles BtnNew.Click, ItmNew.Click
        ' The list is reloaded only when the add dialog returns OK.
        If FrmSrvcAdd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Get_WinServices()
        End If
    End Sub
    'This button start or resume a windows service depending on its state
    Private Sub BtnStart_Click(sender As System.Object, e As System.EventArgs) Handles BtnStart.Click, ItmStart.Click, ItmResume.Click
        ' The status text written here is the signal StartSrvc reads: "Start Pending" makes it
        ' call Start, and "Resume Pending" makes it call Continue. The text therefore has to be
        ' set before the thread starts.
        If LstServices.Items.Item(SrvcIndex).SubItems(2).Text = "Stopped" Then
            LstServices.Items.Item(SrvcIndex).SubItems(2).Text = "Start Pending"
        Else
            LstServices.Items.Item(SrvcIndex).SubItems(2).Text = "Resume Pending"
        End If
        ' The service call and its wait of up to 2 seconds run off the UI thread, so the form
        ' keeps responding.
        Dim StartThread As System.Threading.Thread = New System.Threading.Thread(AddressOf StartSrvc)
        StartThread.Start()
    End Sub

    Private Sub BtnStop_Click(sender As System.Object, e As System.EventArgs) Handles BtnStop.Click, ItmStop.Click
        ' The pending text shows at once. StopSrvc replaces it with the real status when it
        ' finishes or fails.
        LstServices.Items.Item(SrvcIndex).SubItems(2).Text = "Stop Pending"
        Dim StopThread As System.Threading.Thread = New System.Threading.Thread(AddressOf StopSrvc)
        StopThread.Start()
    End Sub

    Private Sub BtnPause_Click(sender As System.Object, e As System.EventArgs) Handles BtnPause.Click, ItmPause.Click
        LstServices.Items.Item(SrvcIndex).SubItems(2).Text = "Pause Pending"
        Dim PauseThread As System.Threading.Thread = New System.Threading.Thread(AddressOf PauseSrvc)
        PauseThread.Start()
    End Sub

    Private Sub ItmAutomatic_Click(sender As System.Object, e As System.EventArgs) Handles ItmAutomatic.Click
        ' Does nothing when Automatic is already checked. Otherwise it writes the new startup
        ' type, then reads it back with Get_StartupStr before updating the checks, the row text
        ' and the colour.
        If ItmAutomatic.Checked = False Then
            Try
                SrvcCntrl.ServiceName = RegistryName
                SrvcCntrl.StartupType = "Automatic"
                SrvcCntrl.Close()
                ' The row and menu change only if the read-back confirms the new value. If the
                ' write silently had no effect, the UI keeps showing the old type.
                If Get_StartupStr(RegistryName) = "Automatic" Then
                    ItmAutomatic.Checked = True
                    ItmManual.Checked = False
                    ItmDisabled.Checked = False
                    LstServices.Items.Item(SrvcIndex).SubItems(3).Text = "Automatic"
                    If BtnHighlight.Checked = ButtonCheckState.Unchecked Then LstServices.Items.Item(SrvcIndex).BackColor = PaleGreenColor
                End If
            Catch ex As Exception
                MessageBox.Show("The selected service can not be set to Automatic startup.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, 0, False)
            End Try
        End If
    End Sub

    Private Sub ItmManual_Click(sender As System.Object, e As System.EventArgs) Handles ItmManual.Click
        ' Same flow as ItmAutomatic_Click for Manual startup, with LemonChiffon as the highlight
        ' colour.
        If ItmManual.Checked = False Then
            Try
                SrvcCntrl.ServiceName = RegistryName
                SrvcCntrl.StartupType = "Manual"
                SrvcCntrl.Close()
                If Get_StartupStr(RegistryName) = "Manual" Then
                    ItmAutomatic.Checked = False
                    ItmManual.Checked = True
                    ItmDisabled.Checked = False
                    LstServices.Items.Item(SrvcIndex).SubItems(3).Text = "Manual"
                    If BtnHighlight.Checked = ButtonCheckState.Unchecked Then LstServices.Items.Item(SrvcIndex).BackColor = Color.LemonChiffon
                End If
            Catch ex As Exception
                MessageBox.Show("The selected service can not be set to Manual startup.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, 0, False)
            End Try
        End If
    End Sub

    Private Sub ItmDisabled_Click(sender As System.Object, e As System.EventArgs) Handles ItmDisabled.Click
        ' Same flow as ItmAutomatic_Click for Disabled startup, with MistyRose as the highlight
        ' colour.
        If ItmDisabled.Checked = False Then
            Try
                SrvcCntrl.ServiceName = RegistryName
                SrvcCntrl.StartupType = "Disabled"
                SrvcCntrl.Close()
                If Get_StartupStr(RegistryName) = "Disabled" Then
                    ItmAutomatic.Checked = False
                    ItmManual.Checked = False
                    ItmDisabled.Checked = True
                    LstServices.Items.Item(SrvcIndex).SubItems(3).Text = "Disabled"
                    If BtnHighlight.Checked = ButtonCheckState.Unchecked Then LstServices.Items.Item(SrvcIndex).BackColor = Color.MistyRose
                End If
            Catch ex As Exception
                MessageBox.Show("The selected service can not be set to Disabled startup.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, 0, False)
            End Try
        End If
    End Sub

    Private Sub ItmRestart_Click(sender As System.Object, e As System.EventArgs) Handles ItmRestart.Click
        ' RestartSrvc overwrites this text with the final status, or with the current status if a
        ' step throws.
        LstServices.Items.Item(SrvcIndex).SubItems(2).Text = "Restarting"
        Dim RestartThread As System.Threading.Thread = New System.Threading.Thread(AddressOf RestartSrvc)
        RestartThread.Start()
    End Sub

    Private Sub BtnDelete_Click(sender As System.Object, e As System.EventArgs) Handles BtnDelete.Click, ItmDelete.Click
        ' The answer defaults to No (Button2), so pressing Enter does not delete.
        If MessageBox.Show("Are you sure you want to delete the selected service?", My.Application.Info.Description, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation, MessageBoxDefaultButton.Button2, 0, False) = Windows.Forms.DialogResult.Yes Then
            ' A running or starting service is first sent a stop and given up to 2 seconds to
            ' stop. Any error in this step is ignored, and the delete is attempted anyway.
            Try
                SrvcCntrl.ServiceName = RegistryName
                If SrvcCntrl.Status = ServiceControllerStatus.Running OrElse SrvcCntrl.Status = ServiceControllerStatus.StartPending Then
                    SrvcCntrl.Stop()
                    SrvcCntrl.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(2))
                End If
                SrvcCntrl.Close()
            Catch ex As Exception
            End Try
            Try
                Dim MyProc As New Process
                MyProc.StartInfo.FileName = "sc.exe"
                ' Double quotes are removed from the name, and the name is wrapped in quotes so
                ' that spaces stay inside one argument to sc.exe.
                MyProc.StartInfo.Arguments = "delete """ & RegistryName.Replace("""", "") & """"
                MyProc.StartInfo.UseShellExecute = False
                MyProc.StartInfo.CreateNoWindow = True
                ' Standard output is redirected so the result text can be checked. Output
                ' containing "failed" in any letter case counts as failure, even though the
                ' process ran.
                MyProc.StartInfo.RedirectStandardOutput = True
                MyProc.Start()
                MyProc.WaitForExit()
                If MyProc.StandardOutput.ReadToEnd.ToLower.Contains("failed") Then
                    MessageBox.Show("The selected service can not be deleted.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, 0, False)
                End If
                MyProc.Close()
                ' The list is reloaded after each delete attempt. The restore of SrvcIndex there
                ' then selects whatever row now sits at that position.
                Get_WinServices()
            Catch ex As Exception
                MessageBox.Show("The selected service can not be deleted.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, 0, False)
            End Try
        End If
    End Sub
    'This button searches information regarding the selected service
    Private Sub BtnSearch_Click(sender As System.Object, e As System.EventArgs) Handles BtnSearch.Click, ItmSearch.Click
        Try
            ' Opens the search URL with the default handler. The display name is wrapped in quote
            ' characters and followed by the word service.
            Process.Start(SearchEngine & """""" & DisplayName & """"" service")
        Catch ex As Win32Exception
            'No action required, the browser was closed by the user
        End Try
    End Sub

    Private Sub BtnBackup_Click(sender As System.Object, e As System.EventArgs) Handles BtnBackup.Click, ItmBackup.Click
        FrmCSnapshot.ShowDialog(Me)
    End Sub

    Private Sub BtnExport_Click(sender As System.Object, e As System.EventArgs) Handles ItmExport.Click
        ' ReportsDir is created on first use.
        If Not System.IO.Directory.Exists(ReportsDir) Then System.IO.Directory.CreateDirectory(ReportsDir)
        Dim RandomNum As New Random()
        ' The file name ends in a random number from 0 to 9999. A file with the same name is
        ' cleared of read-only and other attributes, then deleted, so the new report replaces it.
        Dim FilePath As String = ReportsDir & "Services_List_" & RandomNum.Next(0, 10000).ToString & ".html"
        If System.IO.File.Exists(FilePath) = True Then
            System.IO.File.SetAttributes(FilePath, IO.FileAttributes.Normal)
            System.IO.File.Delete(FilePath)
        End If
        ' The writer uses the system's default ANSI code page.
        Dim FileStrmWriter As New System.IO.StreamWriter(FilePath, False, System.Text.Encoding.Default)
        With FileStrmWriter
            .WriteLine("<!DOCTYPE html PUBLIC ""-//W3C//DTD XHTML 1.0 Transitional//EN"" ""http://www.w3.org/TR/xhtml1/DTD/xhtml1-transitional.dtd"">")
            .WriteLine("<html>")
            .WriteLine("<head><title>Windows Services List</title></head>")
            .WriteLine("<body>")
            .WriteLine("<h2>WinTweaks v" & My.Application.Info.Version.ToString & " - Windows Services List</h2>")
            .WriteLine("<table>")
            .WriteLine("<tr>")
            .WriteLine("<th style=""width:350px;text-align:left;"">Display name</th>")
            .WriteLine("<th style=""width:180px;text-align:left;"">Registry Name</th>")
            .WriteLine("<th style=""width:150px;text-align:left;"">Status</th>")
            .WriteLine("<th style=""width:150px;text-align:left;"">Startup</th>")
            .WriteLine("<th style=""width:250px;text-align:left;"">Company</th>")
            .WriteLine("</tr>")
            ' Writes one table row per list item in the current display order, with the same five
            ' columns as the list: display name, registry name, status, startup and company.
            For x As Integer = 0 To LstServices.Items.Count - 1
                .WriteLine("<tr><td>" & LstServices.Items.Item(x).Text & "</td><td>" & LstServices.Items.Item(x).SubItems(1).Text & "</td><td>" & LstServices.Items.Item(x).SubItems(2).Text & "</td><td>" & LstServices.Items.Item(x).SubItems(3).Text & "</td><td>" & LstServices.Items.Item(x).SubItems(4).Text & "</td>")
            Next
            .WriteLine("</table>")
            .WriteLine("</body>")
            .WriteLine("</html>")
            .Close()
        End With
        Try
            ' Opens the report with the program associated with .html files. Errors from that
            ' launch are ignored.
            Process.Start(FilePath)
        Catch ex As Exception
            'No action required, the browser was closed by the user
        End Try
    End Sub

    Private Sub ItmRefresh_Click(sender As System.Object, e As System.EventArgs) Handles ItmRefresh.Click
        Get_WinServices()
    End Sub
    'Thread to start a stopped service
    Private Sub StartSrvc()
        ' Turns off the cross-thread check for all controls, so this worker can set the row text
        ' and button states directly. The three other workers do the same.
        Control.CheckForIllegalCrossThreadCalls = False
        ' The row is captured once at thread start, so later selection changes or a reload of the
        ' list do not redirect which row gets the final status. The buttons and menu items are
        ' updated only if that row is still the selected one.
        Dim SrvcCntrl As New ServiceController
        Dim CurSrv As ListViewItem = LstServices.Items.Item(SrvcIndex)
        ' The pending text that BtnStart_Click wrote into this row decides the action: "Start
        ' Pending" means Start, and anything else means Continue.
        Dim CurSrvStatus As String = CurSrv.SubItems(2).Text
        Try
            SrvcCntrl.ServiceName = CurSrv.SubItems(1).Text
            If CurSrvStatus = "Start Pending" Then
                SrvcCntrl.Start()
            Else
                SrvcCntrl.Continue()
            End If
            ' WaitForStatus throws if the service is not Running within 2 seconds. The catch below
            ' then writes whatever status the service has at that moment.
            SrvcCntrl.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(2))
            CurSrv.SubItems(2).Text = SrvcCntrl.Status.ToString
            ' The buttons change only when Running or StartPending is confirmed. Any other status
            ' updates only the row text.
            If LstServices.SelectedItems.Contains(CurSrv) Then
                If SrvcCntrl.Status = ServiceControllerStatus.Running OrElse SrvcCntrl.Status = ServiceControllerStatus.StartPending Then
                    BtnStart.Enabled = ButtonEnabled.False
                    BtnStop.Enabled = ButtonEnabled.True
                    ItmStart.Enabled = False
                    ItmStop.Enabled = True
                    ItmResume.Enabled = False
                    ItmRestart.Enabled = True
                    If SrvcCntrl.CanPauseAndContinue = True Then
                        BtnPause.Enabled = ButtonEnabled.True
                        ItmPause.Enabled = True
                    Else
                        BtnPause.Enabled = ButtonEnabled.False
                        ItmPause.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            ' Also reached when the service name is invalid. In that case reading Status may throw
            ' again, and this catch does not handle that.
            CurSrv.SubItems(2).Text = SrvcCntrl.Status.ToString
        End Try
        ' Close releases the handle. This controller is the worker's own.
        SrvcCntrl.Close()
    End Sub
    'Thread to stop a running service
    Private Sub StopSrvc()
        Control.CheckForIllegalCrossThreadCalls = False
        Dim SrvcCntrl As New ServiceController
        ' The row is captured once when the thread begins, as in StartSrvc, so a later change of
        ' selection or a sort does not redirect the result.
        Dim CurSrv As ListViewItem = LstServices.Items.Item(SrvcIndex)
        Try
            SrvcCntrl.ServiceName = CurSrv.SubItems(1).Text
            SrvcCntrl.Stop()
            ' Waits up to 2 seconds for Stopped. A timeout throws, and the catch below records the
            ' current status instead.
            SrvcCntrl.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(2))
            CurSrv.SubItems(2).Text = SrvcCntrl.Status.ToString
            If LstServices.SelectedItems.Contains(CurSrv) Then
                ' Only Stopped or StopPending leads to the stopped button layout, the same layout
                ' LstServices_SelectedIndexChanged uses.
                If SrvcCntrl.Status = ServiceControllerStatus.Stopped OrElse SrvcCntrl.Status = ServiceControllerStatus.StopPending Then
                    BtnStart.Enabled = ButtonEnabled.True
                    BtnStop.Enabled = ButtonEnabled.False
                    BtnPause.Enabled = ButtonEnabled.False
                    ItmStart.Enabled = True
                    ItmStop.Enabled = False
                    ItmPause.Enabled = False
                    ItmResume.Enabled = False
                    ItmRestart.Enabled = False
                End If
            End If
        Catch ex As Exception
            CurSrv.SubItems(2).Text = SrvcCntrl.Status.ToString
        End Try
        SrvcCntrl.Close()
    End Sub
    'Thread to pause a running service
    Private Sub PauseSrvc()
        Control.CheckForIllegalCrossThreadCalls = False
        Dim SrvcCntrl As New ServiceController
        ' Same capture-and-update pattern as StopSrvc, with Pause as the action and Paused or
        ' PausePending as the states that change the buttons.
        Dim CurSrv As ListViewItem = LstServices.Items.Item(SrvcIndex)
        Try
            SrvcCntrl.ServiceName = CurSrv.SubItems(1).Text
            SrvcCntrl.Pause()
            ' A service that does not accept pause and continue makes Pause throw. The row then
            ' shows its unchanged status.
            SrvcCntrl.WaitForStatus(ServiceControllerStatus.Paused, TimeSpan.FromSeconds(2))
            CurSrv.SubItems(2).Text = SrvcCntrl.Status.ToString
            If LstServices.SelectedItems.Contains(CurSrv) Then
                If SrvcCntrl.Status = ServiceControllerStatus.Paused OrElse SrvcCntrl.Status = ServiceControllerStatus.PausePending Then
                    BtnStart.Enabled = ButtonEnabled.True
                    BtnStop.Enabled = ButtonEnabled.False
                    BtnPause.Enabled = ButtonEnabled.False
                    ItmStart.Enabled = False
                    ItmStop.Enabled = False
                    ItmPause.Enabled = False
                    ItmResume.Enabled = True
                    ItmRestart.Enabled = False
                End If
            End If
        Catch ex As Exception
            CurSrv.SubItems(2).Text = SrvcCntrl.Status.ToString
        End Try
        SrvcCntrl.Close()
    End Sub
    'Thread to stop a running service, waits for x seconds, and restart the service again
    Private Sub RestartSrvc()
        Control.CheckForIllegalCrossThreadCalls = False
        Dim SrvcCntrl As New ServiceController
        ' Runs as one sequence: stop, wait up to 2 seconds, pause 2 seconds more, start, then wait
        ' up to 2 seconds for Running. A throw at any step skips the rest and records the status
        ' at that moment.
        Dim CurSrv As ListViewItem = LstServices.Items.Item(SrvcIndex)
        Try
            SrvcCntrl.ServiceName = CurSrv.SubItems(1).Text
            SrvcCntrl.Stop()
            SrvcCntrl.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(2))
            ' Adds a fixed 2-second gap between the stop and the start. It applies even when the
            ' stop confirmed in time.
            System.Threading.Thread.Sleep(2000)
            SrvcCntrl.Start()
            SrvcCntrl.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(2))
            CurSrv.SubItems(2).Text = SrvcCntrl.Status.ToString
            If LstServices.SelectedItems.Contains(CurSrv) Then
                ' On success the layout matches a running service, with Pause enabled only if the
                ' service accepts pause and continue.
                If SrvcCntrl.Status = ServiceControllerStatus.Running OrElse SrvcCntrl.Status = ServiceControllerStatus.StartPending Then
                    BtnStart.Enabled = ButtonEnabled.False
                    BtnStop.Enabled = ButtonEnabled.True
                    ItmStart.Enabled = False
                    ItmStop.Enabled = True
                    ItmResume.Enabled = False
                    ItmRestart.Enabled = True
                    If SrvcCntrl.CanPauseAndContinue = True Then
                        BtnPause.Enabled = ButtonEnabled.True
                        ItmPause.Enabled = True
                    Else
                        BtnPause.Enabled = ButtonEnabled.False
                        ItmPause.Enabled = False
                    End If
                End If
            End If
        Catch ex As Exception
            CurSrv.SubItems(2).Text = SrvcCntrl.Status.ToString
        End Try
        SrvcCntrl.Close()
    End Sub

    Private Sub Get_WinServices()
        ' The list is hidden while it is cleared and refilled, and shown again when the loop ends.
        LstServices.Visible = False
        LstServices.Items.Clear()
        Services = ServiceController.GetServices
        For ctr As Integer = 0 To Services.Length - 1
            Dim RegName As String = Services(ctr).ServiceName
            ' The company name and startup type are read for each service, so the load time grows
            ' with the number of services installed.
            Dim SrvcCompany As String = Get_SrvcCompany(RegName)
            Dim SrvcStartupStr As String = Get_StartupStr(RegName)
            ' The column order is display name, registry name, status, startup, company. Every
            ' handler in the form reads these by position: SubItems(1) to SubItems(4).
            Dim ItemArray() As String = {Services(ctr).DisplayName, RegName, Services(ctr).Status.ToString, SrvcStartupStr, SrvcCompany}
            Dim LstItem As New ListViewItem(ItemArray)
            ' Gets the same colours as BtnHighlight_Click, applied only when the highlight button
            ' reads Unchecked.
            If BtnHighlight.Checked = ButtonCheckState.Unchecked Then
                If SrvcStartupStr = "Automatic" Then
                    LstItem.BackColor = PaleGreenColor
                ElseIf SrvcStartupStr = "Manual" Then
                    LstItem.BackColor = Color.LemonChiffon
                Else
                    LstItem.BackColor = Color.MistyRose
                End If
            End If
            ' Rows whose company name equals the literal in the first Case go into the first
            ' group. All others, including rows with an empty company name, go into the second
            ' group.
            Select Case SrvcCompany
                Case "Microsoft Corporation"
                    LstItem.Group = LstServices.Groups(0)
                    LstServices.Items.Add(LstItem)
                Case Else
                    LstItem.Group = LstServices.Groups(1)
                    LstServices.Items.Add(LstItem)
            End Select
        Next
        LstServices.Visible = True
        LstServices.Focus()
        ' The label shows the number of rows just loaded.
        LblSrvcNum.Text = "Windows Services: " & LstServices.Items.Count
        Try
            ' Reselects the row at the old index, which after a reload may be a different service.
            ' An index of -1 or one past the end throws, and the first item of group 0 is selected
            ' instead.
            LstServices.Items.Item(SrvcIndex).Selected = True
        Catch ex As Exception
            LstServices.Groups(0).Items.Item(0).Selected = True
        End Try
    End Sub

    ''' <summary>
    ''' Maps the numeric startup value to the text stored in the list: 2 is Automatic, 3 is Manual,
    ''' and every other value, including errors signalled by other numbers, is Disabled.
    ''' </summary>
    Friend Shared Function Get_StartupStr(SrvcName As String) As String
        Select Case Get_SrvcStartup(SrvcName)
            Case 2
                Return "Automatic"
            Case 3
                Return "Manual"
            Case Else
                Return "Disabled"
        End Select
    End Function

    Private Shared Function Get_SrvcCompany(SrvcName As String) As String
        Try
            ' The company name comes from the version info of the file named by the service's
            ' ImagePath. A missing value, a path that cannot be resolved or a file without version
            ' info all fall into the catch and give "".
            Dim FileVer As FileVersionInfo = FileVersionInfo.GetVersionInfo(Get_TruePath(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & SrvcName, "ImagePath", "").trim))
            Return FileVer.CompanyName
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Tries three ways to turn an ImagePath into an existing file, and returns the input unchanged
    ''' if none matches or anything throws.
    ''' </summary>
    Private Shared Function Get_TruePath(TargetPath As String) As String
        Try
            If IO.File.Exists(TargetPath) Then
                Return TargetPath
            Else
                ' Quotes are removed, then the extension is cut at its first space to drop any
                ' arguments. For example, C:\Dir\app.exe -k group has the extension ".exe -k
                ' group", which gives ".exe", and the path is rebuilt as C:\Dir\app.exe.
                Dim TempoTarget As String = TargetPath.Replace("""", "")
                Dim MySplitString = System.IO.Path.GetExtension(TempoTarget).Split(" ")
                Dim MyFinalPath = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(TempoTarget), System.IO.Path.GetFileNameWithoutExtension(TempoTarget) & MySplitString(0))
                If IO.File.Exists(MyFinalPath) Then
                    Return MyFinalPath
                Else
                    ' The last attempt keeps the text before the first forward slash, trimmed. For
                    ' example, C:\Dir\app.exe /run becomes C:\Dir\app.exe.
                    Dim MySecondSplitString = TempoTarget.Split("/")
                    If IO.File.Exists(MySecondSplitString(0).Trim) Then
                        Return MySecondSplitString(0).Trim
                    Else
                        ' The raw input is returned, even when the path does not exist. The
                        ' caller's catch then deals with the failed version lookup.
                        Return TargetPath
                    End If
                End If
            End If
        Catch ex As Exception
            Return TargetPath
        End Try
    End Function

End Class
