' A form that lists the profile files found in the profiles directory and lets the user preview,
' apply, validate, edit, delete or import them. Each profile is plain text split on "!": element 0
' is a version compared against 1.2, element 1 and element 2 (a date) fill list columns, and
' elements from index 3 on are service entries. A double-click-free flow keeps one shared piece of
' state, SelectedProfile, which every button handler reads as a full file path. Applying runs on a
' background worker while a modal progress form stays open.
Imports System.IO

Public Class FrmProfiles

    ''' <summary>
    ''' Full path of the chosen profile, built from the list text; it stays Nothing until an item
    ''' has been selected.
    ''' </summary>
    Private SelectedProfile As String
    ''' <summary>
    ''' Form widths captured at the start and end of a resize, used only to grow or shrink the
    ''' description column by the same amount.
    ''' </summary>
    Private NewWidth, OldWidth As Integer
    ''' <summary>
    ''' Column currently carrying the two-character sort arrow suffix; Nothing before the first
    ''' column click.
    ''' </summary>
    Private SortingColumn As ColumnHeader
    ''' <summary>
    ''' One controller reused for every preview row; its ServiceName is reassigned per entry and it
    ''' is closed after each.
    ''' </summary>
    Private SrvcCntrl As New ServiceProcess.ServiceController
    ''' <summary>
    ''' Background colour for entries whose startup digit is 1.
    ''' </summary>
    Private PaleGreenColor As Color = Color.FromArgb(192, 255, 192)


    Private Sub FrmProfiles_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        ' The list is filled only after the form is shown, then the form is made fully opaque.
        Call Me.Get_SrvcProfiles()

        Me.Opacity = 1
        Me.LstProfiles.Focus()

    End Sub


    Private Sub FrmProfiles_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        Select Case e.KeyCode
            Case Keys.F1
                ' F1 goes through the same handler as the title-bar help button, so both give the
                ' same help or message.
                FrmProfiles_HelpButtonClicked(Me, New System.ComponentModel.CancelEventArgs)
                e.Handled = True
            Case Keys.F5
                Call Me.Get_SrvcProfiles()
                e.Handled = True
        End Select

    End Sub

    Private Sub FrmProfiles_HelpButtonClicked(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked

        If File.Exists(Application.StartupPath & "\help.url") Then
            Help.ShowHelp(Me, Application.StartupPath & "\help.url", HelpNavigator.Topic, "Services Profiles.htm")
        Else
            MessageBox.Show("This is a Free version of WinTweaks by vendor.example, please visit: www.product.example for Help and Info.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
        End If
        ' Cancelling stops the form from entering its default context-help cursor mode after help
        ' has been shown.
        e.Cancel = True

    End Sub


    Private Sub FrmProfiles_ResizeBegin(sender As Object, e As EventArgs) Handles Me.ResizeBegin
        OldWidth = Me.Size.Width
    End Sub

    Private Sub FrmProfiles_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd

        NewWidth = Me.Size.Width
        If NewWidth > OldWidth Then
            ' The column takes the whole width change, e.g. a form going from 600 to 700 pixels
            ' widens the column by 100; shrinking narrows it by the same amount.
            Me.ColDescription.Width += NewWidth - OldWidth
        Else
            Me.ColDescription.Width -= OldWidth - NewWidth
        End If

    End Sub


    Private Sub FrmProfiles_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Hiding the form at once avoids visible redraws while it closes.
        Me.Opacity = 0
    End Sub


    Private Sub LstProfiles_SelectedIndexChanged(sender As Object, e As EventArgs) Handles LstProfiles.SelectedIndexChanged

        ' Each pass overwrites the path, so with several items selected the last one in the
        ' selection wins.
        For i = 0 To LstProfiles.SelectedItems.Count - 1
            Me.SelectedProfile = Common.ProfilesDir & LstProfiles.SelectedItems.Item(i).Text.Trim(" ") & ".wsp"
        Next

    End Sub

    Private Sub LstProfiles_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles LstProfiles.ColumnClick

        Dim NewSortingColumn As ColumnHeader = LstProfiles.Columns(e.Column)
        Dim SortingOrder As SortOrder
        If Me.SortingColumn Is Nothing Then
            SortingOrder = SortOrder.Ascending
        Else
            ' Clicking the column that is already sorted flips its direction, judged by whether
            ' its text ends with the up arrow; any other column starts ascending.
            If NewSortingColumn.Equals(Me.SortingColumn) Then
                If Me.SortingColumn.Text.EndsWith(" ↑") Then
                    SortingOrder = SortOrder.Descending
                Else
                    SortingOrder = SortOrder.Ascending
                End If
            Else
                SortingOrder = SortOrder.Ascending
            End If
            ' Strips the two-character suffix (space plus arrow) from the previous column before
            ' the new one gets its own.
            Me.SortingColumn.Text = Me.SortingColumn.Text.Remove(Me.SortingColumn.Text.Length - 2, 2)
        End If
        Me.SortingColumn = NewSortingColumn
        If SortingOrder = SortOrder.Ascending Then
            Me.SortingColumn.Text &= " ↑"
        Else
            Me.SortingColumn.Text &= " ↓"
        End If

        ' The sorter is built from the column index and chosen order, and Sort applies it
        ' immediately.
        LstProfiles.ListViewItemSorter = _
            New ListViewSort(e.Column, SortingOrder)
        LstProfiles.Sort()

    End Sub


    Private Sub BtnNew_Click(sender As Object, e As EventArgs) Handles BtnNew.Click, ItmNew.Click

        FrmProfileDemo.ShowDialog(Me)

    End Sub

    Private Sub BtnPreview_Click(sender As Object, e As EventArgs) Handles BtnPreview.Click, ItmPreview.Click

        Dim ProfileVersion As String()
        Try

            Dim SrvcProfileReader As New StreamReader(Me.SelectedProfile, System.Text.Encoding.Default)
            ' Split yields at least one element, so index 0 always exists; a missing file or an
            ' unparsable version lands in the Catch below.
            ProfileVersion = SrvcProfileReader.ReadToEnd.Split("!")
            SrvcProfileReader.Close()

            If ProfileVersion(0).Trim >= 1.2 Then
                FrmProfilesView.LstServices.BeginUpdate()
                FrmProfilesView.LstServices.Items.Clear()
                ' Entries start at index 3 because indexes 0 to 2 hold version, the element-1
                ' field and the date.
                For i = 3 To ProfileVersion.Length - 1
                    Call Me.Get_ProfilePreview(ProfileVersion(i).Trim)
                Next
                FrmProfilesView.LstServices.EndUpdate()
                ' The preview list is filled before the dialog opens; BeginUpdate/EndUpdate keep
                ' it from redrawing per row.
                FrmProfilesView.ShowDialog(Me)
            Else
                MessageBox.Show("The selected Services Profile is not compatible with" & vbCrLf & "this version of WinTweaks.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
            End If

        Catch ex As Exception
            MessageBox.Show("The selected Services Profile is missing or corrupted.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
        End Try

    End Sub

    Private Sub BtnApply_Click(sender As Object, e As EventArgs) Handles BtnApply.Click, ItmApply.Click

        If Common.IsGameMode = False Then
            If My.Settings.AutoSnapshots = True Then   'Automatic Snapshots
                Common.Create_AutoSnapshot()
                ' The note dialog appears unless this user setting is exactly 1; an absent value
                ' counts as 0, so it shows by default.
                If CInt(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\MeltaBex\WinTweaks", "HideSnapshotDlg", 0)) <> 1 Then
                    FrmSnapshotNote.ShowDialog(Me)
                End If
            End If

            Dim ProfileVersion As String()
            Try

                Dim SrvcProfileReader As New StreamReader(Me.SelectedProfile, System.Text.Encoding.Default)
                ProfileVersion = SrvcProfileReader.ReadToEnd.Split("!")
                SrvcProfileReader.Close()

                If ProfileVersion(0).Trim >= 1.2 Then
                    FrmProgress.LblProgress.Text = "Applying Windows Services Profile..."
                    ' The worker is started before the modal dialog because ShowDialog blocks
                    ' until the progress form is closed, which relies on the completion handler
                    ' enabling its OK button.
                    BWProfiles.RunWorkerAsync()
                    FrmProgress.ShowDialog(Me)
                Else
                    MessageBox.Show("The selected Services Profile is not compatible with" & vbCrLf & "this version of WinTweaks.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
                End If

            Catch ex As Exception
                MessageBox.Show("The selected Services Profile is missing or corrupted.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
            End Try

        Else
            MessageBox.Show("Applying Services Profiles can not be performed during Gaming Mode.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
        End If

    End Sub

    Private Sub BtnDelete_Click(sender As Object, e As EventArgs) Handles BtnDelete.Click, ItmDelete.Click

        If MessageBox.Show("Are you sure you want to delete this profile?" & vbCrLf & vbCrLf & Path.GetFileNameWithoutExtension(Me.SelectedProfile), My.Application.Info.Description, MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
            Try
                ' Clearing attributes first lets a read-only profile be deleted; any failure is
                ' silently ignored and the list is simply reloaded.
                File.SetAttributes(Me.SelectedProfile, FileAttributes.Normal)
                File.Delete(Me.SelectedProfile)
            Catch ex As Exception
            End Try
            Call Me.Get_SrvcProfiles()
        End If

    End Sub

    Private Sub BtnEdit_Click(sender As Object, e As EventArgs) Handles BtnEdit.Click, ItmEdit.Click

        Try
            ' Attributes are reset so the editor can save changes; if the file is gone the list is
            ' refreshed instead.
            File.SetAttributes(Me.SelectedProfile, FileAttributes.Normal)
            Process.Start("notepad.exe", Me.SelectedProfile)
        Catch ex As Exception
            Call Me.Get_SrvcProfiles()
        End Try

    End Sub

    Private Sub BtnValidate_Click(sender As Object, e As EventArgs) Handles BtnValidate.Click, ItmValidate.Click

        Dim ProfileVersion As String()
        Try

            Dim SrvcProfileReader As New StreamReader(Me.SelectedProfile, System.Text.Encoding.Default)
            ' Unlike preview and apply, the text is trimmed before splitting, so trailing
            ' whitespace does not create an extra empty element.
            ProfileVersion = SrvcProfileReader.ReadToEnd.Trim.Split("!")
            SrvcProfileReader.Close()

            If ProfileVersion(0).Trim >= 1.2 Then
                Try
                    ' A file with fewer than three elements throws on index 2 and is reported the
                    ' same way as a non-date value.
                    If IsDate(ProfileVersion(2).Trim) = False Then
                        MessageBox.Show("Services Profile creation date element is missing.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                        Exit Sub
                    End If
                Catch ex As Exception
                    MessageBox.Show("Services Profile creation date element is missing.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                    Exit Sub
                End Try
                MessageBox.Show("The selected Services Profile status is OK", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
            Else
                MessageBox.Show("The selected Services Profile is not compatible with" & vbCrLf & "this version of WinTweaks.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            End If

        Catch ex As Exception
            MessageBox.Show("The selected Services Profile is missing or corrupted.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
            Call Me.Get_SrvcProfiles()
        End Try

    End Sub

    Private Sub BtnImport_Click(sender As Object, e As EventArgs) Handles BtnImport.Click, ItmImport.Click

        If Me.OpenFileDlg.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            ' Only the file name is checked, so a profile with the same name is refused rather
            ' than overwritten, even though the copy itself allows overwriting.
            If File.Exists(Common.ProfilesDir & Me.OpenFileDlg.SafeFileName) = True Then
                MessageBox.Show("A Services Profile with the same name is already found.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
                Exit Sub
            End If
            Try
                File.Copy(Me.OpenFileDlg.FileName, Common.ProfilesDir & Me.OpenFileDlg.SafeFileName, True)
            Catch ex As Exception
                MessageBox.Show("Error importing the selected Services Profile.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1)
            End Try
            Call Me.Get_SrvcProfiles()
        End If

    End Sub


    Private Sub Get_SrvcProfiles()

        ' The directory is created on first use so listing never fails on a fresh install.
        If Directory.Exists(Common.ProfilesDir) = False Then
            Directory.CreateDirectory(Common.ProfilesDir)
        End If

        Dim WinTweaksDir As New DirectoryInfo(Common.ProfilesDir)

        Me.LstProfiles.BeginUpdate()
        Me.LstProfiles.Items.Clear()
        For Each SrvcPrfle As FileInfo In WinTweaksDir.GetFiles("*.wsp", SearchOption.TopDirectoryOnly)

            Dim Profile As New ListViewItem(Path.GetFileNameWithoutExtension(SrvcPrfle.FullName))

            Dim SrvcProfileReader As New StreamReader(SrvcPrfle.FullName, System.Text.Encoding.Default)
            ' A read failure here is not caught and ends the whole refresh.
            Dim ProfileVersion As String() = SrvcProfileReader.ReadToEnd.Split("!")
            SrvcProfileReader.Close()

            ' Each column is filled separately so a file with few elements still gets a row; e.g.
            ' a file without any "!" shows only its version column.
            Try
                Profile.SubItems.Add(ProfileVersion(0).Trim)
            Catch ex As Exception
            End Try

            Try
                Profile.SubItems.Add(ProfileVersion(2).Trim)
            Catch ex As Exception
            End Try

            Try
                Profile.SubItems.Add(ProfileVersion(1).Trim)
            Catch ex As Exception
            End Try

            Me.LstProfiles.Items.Add(Profile)

        Next
        Me.LstProfiles.EndUpdate()

        Try
            ' Selecting item 0 throws when the list is empty, which routes to the Catch that
            ' disables every profile action and removes the context menu.
            Me.LstProfiles.Items.Item(0).Selected = True
            Me.BtnPreview.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
            Me.BtnApply.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
            Me.BtnDelete.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
            Me.BtnEdit.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
            Me.BtnValidate.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[True]
            Me.LstProfiles.ContextMenuStrip = Me.MnuMain
        Catch ex As Exception
            Me.BtnPreview.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
            Me.BtnApply.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
            Me.BtnDelete.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
            Me.BtnEdit.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
            Me.BtnValidate.Enabled = ComponentFactory.Krypton.Toolkit.ButtonEnabled.[False]
            Me.LstProfiles.ContextMenuStrip = Nothing
        End Try

        Me.LblProfilesNum.Text = "Services Profiles: " & Me.LstProfiles.Items.Count

    End Sub

    Private Sub Get_ProfilePreview(ByVal SrvcSetting As String)

        ' Entries shorter than two characters, such as the empty piece after a trailing "!", are
        ' skipped.
        If SrvcSetting.Length - 1 > 0 Then

            Dim Setting As New ListViewItem
            ' The last character is the startup digit; e.g. "Spooler3" gives the name "Spooler"
            ' and digit 3.
            Dim SrvcName As String = SrvcSetting.Substring(0, SrvcSetting.Length - 1)
            Try
                SrvcCntrl.ServiceName = SrvcName
                ' Reading a property forces the controller to look the service up, throwing when
                ' no service has that name, which produces the "Not found" row.
                Dim ExistingSrvc As Boolean = Me.SrvcCntrl.CanPauseAndContinue
            Catch ex As Exception
                Setting.Text = SrvcName
                Setting.SubItems.Add("Not found")
                Setting.BackColor = Color.Gainsboro
                Setting.ImageKey = "Unknown.png"
                FrmProfilesView.LstServices.Items.Add(Setting)
                Me.SrvcCntrl.Close()
                Exit Sub
            End Try

            Setting.Text = SrvcCntrl.DisplayName & " (" & SrvcName & ")"
            ' Comparisons ignore case and rebuild name plus digit: 1 maps to automatic, 2 to
            ' manual, 3 to disabled, and any other final character to "Not configured".
            If String.Compare(SrvcSetting, SrvcName & "1", True) = 0 Then
                Setting.SubItems.Add("Automatic startup")
                Setting.BackColor = Me.PaleGreenColor
                Setting.ImageKey = "Auto.png"
            ElseIf String.Compare(SrvcSetting, SrvcName & "2", True) = 0 Then
                Setting.SubItems.Add("Manual startup")
                Setting.BackColor = Color.LemonChiffon
                Setting.ImageKey = "Manual.png"
            ElseIf String.Compare(SrvcSetting, SrvcName & "3", True) = 0 Then
                Setting.SubItems.Add("Disabled startup")
                Setting.BackColor = Color.MistyRose
                Setting.ImageKey = "Disabled.png"
            Else
                Setting.SubItems.Add("Not configured")
                Setting.BackColor = Color.Gainsboro
                Setting.ImageKey = "Unknown.png"
            End If

            FrmProfilesView.LstServices.Items.Add(Setting)
            Me.SrvcCntrl.Close()

        End If

    End Sub


    Private Sub BWProfiles_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWProfiles.DoWork

        ' Runs on a worker thread, so it must not touch controls; the path is read from the field
        ' set before the worker started.
        Common.Apply_SrvcProfile(Me.SelectedProfile)

    End Sub

    Private Sub BWProfiles_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWProfiles.RunWorkerCompleted

        ' Raised back on the UI thread, so the progress form can be updated directly; enabling OK
        ' is what lets the user close it.
        FrmProgress.Text = "Finished"
        FrmProgress.PicProgress.Image = My.Resources.Finish
        FrmProgress.LblProgress.Text = "Applying Services Profile completed."
        FrmProgress.PBProgress.Value = 100
        FrmProgress.BtnOK.Enabled = True

    End Sub

End Class
