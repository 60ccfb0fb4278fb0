' Lets the user answer thirteen two-choice questions and stores each answer as 1 or 2 in
' My.Settings. On load each stored value becomes a combo selection: 1 selects index 0, 2 selects
' index 1, and anything else leaves the combo empty. The combos sit in four collapsible header
' groups (Hardware, Security, Network, Functions) that behave as an accordion. Shown measures the
' open group once into PanelHeight and HeaderHeight, and the four click handlers then resize the
' groups from those two values. The button whose Type is RibbonMinimize marks the open group. OK
' checks every combo in a fixed order, saves, refreshes FrmMain's status and closes with
' DialogResult.OK.
Imports ComponentFactory.Krypton.Toolkit

Public Class FrmUsrProfile

#Region "Variables"
    ''' <summary>
    ''' Amount a group grows when it is opened. It is measured once in Shown from whichever group is
    ''' open then. The Functions group grows by this plus 30.
    ''' </summary>
    Private PanelHeight As Integer
    ''' <summary>
    ''' Height of a collapsed group, meaning its header only. Every collapse sets a group to exactly
    ''' this height.
    ''' </summary>
    Private HeaderHeight As Integer
#End Region

#Region "Form Events"

    ' Form Loading
    Private Sub FrmUsrProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' To take care of every settings changes from other forms or elsewhere
        If My.Settings.Printer = 1 Then
            ' A stored 1 maps to index 0 and a 2 to index 1. Any other value, such as 0 for a
            ' never-answered setting, gives -1, so the combo is empty and OK will refuse to save
            ' until it is answered.
            CboPrinter.SelectedIndex = 0
        ElseIf My.Settings.Printer = 2 Then
            CboPrinter.SelectedIndex = 1
        Else
            CboPrinter.SelectedIndex = -1
        End If
        If My.Settings.Scanner = 1 Then
            CboScanner.SelectedIndex = 0
        ElseIf My.Settings.Scanner = 2 Then
            CboScanner.SelectedIndex = 1
        Else
            CboScanner.SelectedIndex = -1
        End If
        If My.Settings.TabletPC = 1 Then
            CboTabletPC.SelectedIndex = 0
        ElseIf My.Settings.TabletPC = 2 Then
            CboTabletPC.SelectedIndex = 1
        Else
            CboTabletPC.SelectedIndex = -1
        End If
        If My.Settings.WinDefender = 1 Then
            CboWinDefender.SelectedIndex = 0
        ElseIf My.Settings.WinDefender = 2 Then
            CboWinDefender.SelectedIndex = 1
        Else
            CboWinDefender.SelectedIndex = -1
        End If
        If My.Settings.WinFirewall = 1 Then
            CboWinFirewall.SelectedIndex = 0
        ElseIf My.Settings.WinFirewall = 2 Then
            CboWinFirewall.SelectedIndex = 1
        Else
            CboWinFirewall.SelectedIndex = -1
        End If
        If My.Settings.WinBackup = 1 Then
            CboWinBackup.SelectedIndex = 0
        ElseIf My.Settings.WinBackup = 2 Then
            CboWinBackup.SelectedIndex = 1
        Else
            CboWinBackup.SelectedIndex = -1
        End If
        ' Internet is set before Network and WirelessNet. When its index changes,
        ' CboInternet_SelectedIndexChanged fires and sets their Enabled state and selection. The
        ' two blocks below then overwrite that selection with the stored values but keep the
        ' Enabled state.
        If My.Settings.Internet = 1 Then
            CboInternet.SelectedIndex = 0
        ElseIf My.Settings.Internet = 2 Then
            CboInternet.SelectedIndex = 1
        Else
            CboInternet.SelectedIndex = -1
        End If
        If My.Settings.Network = 1 Then
            CboNetwork.SelectedIndex = 0
        ElseIf My.Settings.Network = 2 Then
            CboNetwork.SelectedIndex = 1
        Else
            CboNetwork.SelectedIndex = -1
        End If
        If My.Settings.WirelessNet = 1 Then
            CboWirelessNet.SelectedIndex = 0
        ElseIf My.Settings.WirelessNet = 2 Then
            CboWirelessNet.SelectedIndex = 1
        Else
            CboWirelessNet.SelectedIndex = -1
        End If
        If My.Settings.WinAero = 1 Then
            CboWinAero.SelectedIndex = 0
        ElseIf My.Settings.WinAero = 2 Then
            CboWinAero.SelectedIndex = 1
        Else
            CboWinAero.SelectedIndex = -1
        End If
        If My.Settings.Compatibility = 1 Then
            CboCompatibility.SelectedIndex = 0
        ElseIf My.Settings.Compatibility = 2 Then
            CboCompatibility.SelectedIndex = 1
        Else
            CboCompatibility.SelectedIndex = -1
        End If
        If My.Settings.MediaCntr = 1 Then
            CboMediaCntr.SelectedIndex = 0
        ElseIf My.Settings.MediaCntr = 2 Then
            CboMediaCntr.SelectedIndex = 1
        Else
            CboMediaCntr.SelectedIndex = -1
        End If
        If My.Settings.WinUpdate = 1 Then
            CboWinUpdate.SelectedIndex = 0
        ElseIf My.Settings.WinUpdate = 2 Then
            CboWinUpdate.SelectedIndex = 1
        Else
            CboWinUpdate.SelectedIndex = -1
        End If
    End Sub

    ' Smooth Form Loading (anti-Flickering)
    Private Sub FrmUsrProfile_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Whichever group's button reads RibbonMinimize is the open one. Its body (Panel.Height)
        ' gives PanelHeight, and the rest of its height is the header. For example, a group 200
        ' high with a 170 panel gives PanelHeight 170 and HeaderHeight 30. The click handlers read
        ' these fields, so they are only meaningful once this has run.
        If BtnColHardware.Type = PaletteButtonSpecStyle.RibbonMinimize Then
            ' Calculations for Animation
            PanelHeight = BoxHardware.Panel.Height
            HeaderHeight = BoxHardware.Size.Height - PanelHeight
        ElseIf BtnColSecurity.Type = PaletteButtonSpecStyle.RibbonMinimize Then
            ' Calculations for Animation
            PanelHeight = BoxSecurity.Panel.Height
            HeaderHeight = BoxSecurity.Size.Height - PanelHeight
        ElseIf BtnColNetwork.Type = PaletteButtonSpecStyle.RibbonMinimize Then
            ' Calculations for Animation
            PanelHeight = BoxNetwork.Panel.Height
            HeaderHeight = BoxNetwork.Size.Height - PanelHeight
        Else
            ' Calculations for Animation
            PanelHeight = BoxFunctions.Panel.Height - 30
            ' With Functions open, 30 is removed from both measurements so they match the other
            ' groups. The Functions handlers add the 30 back when they open that group.
            HeaderHeight = BoxFunctions.Size.Height - 30 - PanelHeight
        End If
        ' Transparency for smooth form load
        Opacity = 1
    End Sub

    'Assign F1 key to help button
    Private Sub FrmUsrProfile_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F1 reuses the caption help handler with a new CancelEventArgs. Handled stops the key
        ' from being processed further.
        If e.KeyCode = Keys.F1 Then
            FrmUsrProfile_HelpButtonClicked(Me, New System.ComponentModel.CancelEventArgs)
            e.Handled = True
        End If
    End Sub

    ' No help file message
    Private Sub FrmUsrProfile_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        ' Help is only available if a help.url file exists next to the executable. In that case it
        ' opens the "User Profile.htm" topic; otherwise an error box is shown.
        If IO.File.Exists(Application.StartupPath & "\help.url") Then
            Help.ShowHelp(Me, Application.StartupPath & "\help.url", HelpNavigator.Topic, "User Profile.htm")
        Else
            MessageBox.Show("This is a Free version of WinTweaks by Vendor.example, please visit: www.product-site.example for Help and Info.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        ' Cancelling stops the default behaviour of the caption help button, which is to switch
        ' into context-help cursor mode.
        e.Cancel = True
    End Sub

    ' Smooth Form Closing (anti-Flickering)
    Private Sub FrmUsrProfile_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Transparency for smooth form closing
        Opacity = 0
    End Sub

#End Region

#Region "Button and Action Events"


    ''' <summary>
    ''' Choosing index 1 for Internet (stored as 2) forces Network and WirelessNet to index 1 and
    ''' locks them. Any other choice unlocks both and clears them to -1, so after switching Internet
    ''' back to index 0 both must be answered again before OK accepts.
    ''' </summary>
    Private Sub CboInternet_SelectedIndexChanged(sender As Object, e As EventArgs) Handles CboInternet.SelectedIndexChanged
        If CboInternet.SelectedIndex = 1 Then
            CboWirelessNet.Enabled = False
            CboWirelessNet.SelectedIndex = 1
            CboNetwork.Enabled = False
            CboNetwork.SelectedIndex = 1
        Else
            CboWirelessNet.Enabled = True
            CboWirelessNet.SelectedIndex = -1
            CboNetwork.Enabled = True
            CboNetwork.SelectedIndex = -1
        End If
    End Sub

    ''' <summary>
    ''' Called when OK finds an unanswered combo. If the combo's group is collapsed (RibbonExpand),
    ''' PerformClick runs that group's click handler, which opens the group and collapses the
    ''' others, so the combo is visible before it takes focus.
    ''' </summary>
    Private Sub Set_ErrorMsg(ByVal CboCntrl As ComboBox, ByRef BtnColCntrl As ButtonSpecHeaderGroup)
        MessageBox.Show("Please, answer all questions to complete your User Profile.", My.Application.Info.Description, MessageBoxButtons.OK, MessageBoxIcon.Warning)
        If BtnColCntrl.Type = PaletteButtonSpecStyle.RibbonExpand Then
            BtnColCntrl.PerformClick()
        End If
        CboCntrl.Focus()
    End Sub

    ' OK Button Click
    Private Sub BtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOK.Click
        ' Each combo is checked in screen order, and the first unanswered one stops the method.
        ' Settings assigned before that point are already changed in My.Settings in memory, but
        ' they are written to storage only by Save at the end.
        If CboPrinter.SelectedIndex = 0 Then
            My.Settings.Printer = 1
        ElseIf CboPrinter.SelectedIndex = 1 Then
            My.Settings.Printer = 2
        Else
            Set_ErrorMsg(CboPrinter, BtnColHardware)
            Return
        End If
        If CboScanner.SelectedIndex = 0 Then
            My.Settings.Scanner = 1
        ElseIf CboScanner.SelectedIndex = 1 Then
            My.Settings.Scanner = 2
        Else
            Set_ErrorMsg(CboScanner, BtnColHardware)
            Return
        End If
        If CboTabletPC.SelectedIndex = 0 Then
            My.Settings.TabletPC = 1
        ElseIf CboTabletPC.SelectedIndex = 1 Then
            My.Settings.TabletPC = 2
        Else
            Set_ErrorMsg(CboTabletPC, BtnColHardware)
            Return
        End If
        If CboWinDefender.SelectedIndex = 0 Then
            My.Settings.WinDefender = 1
        ElseIf CboWinDefender.SelectedIndex = 1 Then
            My.Settings.WinDefender = 2
        Else
            Set_ErrorMsg(CboWinDefender, BtnColSecurity)
            Return
        End If
        If CboWinFirewall.SelectedIndex = 0 Then
            My.Settings.WinFirewall = 1
        ElseIf CboWinFirewall.SelectedIndex = 1 Then
            My.Settings.WinFirewall = 2
        Else
            Set_ErrorMsg(CboWinFirewall, BtnColSecurity)
            Return
        End If
        If CboWinBackup.SelectedIndex = 0 Then
            My.Settings.WinBackup = 1
        ElseIf CboWinBackup.SelectedIndex = 1 Then
            My.Settings.WinBackup = 2
        Else
            Set_ErrorMsg(CboWinBackup, BtnColSecurity)
            Return
        End If
        If CboInternet.SelectedIndex = 0 Then
            My.Settings.Internet = 1
        ElseIf CboInternet.SelectedIndex = 1 Then
            My.Settings.Internet = 2
        Else
            ' Internet is checked before Network and WirelessNet. When Internet is at index 1,
            ' those two are already forced to index 1 and pass.
            Set_ErrorMsg(CboInternet, BtnColNetwork)
            Return
        End If
        If CboNetwork.SelectedIndex = 0 Then
            My.Settings.Network = 1
        ElseIf CboNetwork.SelectedIndex = 1 Then
            My.Settings.Network = 2
        Else
            Set_ErrorMsg(CboNetwork, BtnColNetwork)
            Return
        End If
        If CboWirelessNet.SelectedIndex = 0 Then
            My.Settings.WirelessNet = 1
        ElseIf CboWirelessNet.SelectedIndex = 1 Then
            My.Settings.WirelessNet = 2
        Else
            Set_ErrorMsg(CboWirelessNet, BtnColNetwork)
            Return
        End If
        If CboWinAero.SelectedIndex = 0 Then
            My.Settings.WinAero = 1
        ElseIf CboWinAero.SelectedIndex = 1 Then
            My.Settings.WinAero = 2
        Else
            Set_ErrorMsg(CboWinAero, BtnColFunctions)
            Return
        End If
        If CboCompatibility.SelectedIndex = 0 Then
            My.Settings.Compatibility = 1
        ElseIf CboCompatibility.SelectedIndex = 1 Then
            My.Settings.Compatibility = 2
        Else
            Set_ErrorMsg(CboCompatibility, BtnColFunctions)
            Return
        End If
        If CboMediaCntr.SelectedIndex = 0 Then
            My.Settings.MediaCntr = 1
        ElseIf CboMediaCntr.SelectedIndex = 1 Then
            My.Settings.MediaCntr = 2
        Else
            Set_ErrorMsg(CboMediaCntr, BtnColFunctions)
            Return
        End If
        If CboWinUpdate.SelectedIndex = 0 Then
            My.Settings.WinUpdate = 1
        ElseIf CboWinUpdate.SelectedIndex = 1 Then
            My.Settings.WinUpdate = 2
        Else
            Set_ErrorMsg(CboWinUpdate, BtnColFunctions)
            Return
        End If
        ' Save persists all thirteen values. Get_GeneralStatus then runs on FrmMain and reads the
        ' updated settings.
        My.Settings.Save()
        FrmMain.Get_GeneralStatus()
        ' We are done, Dialog result is OK. Exit
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    ' Hardware Button Click
    Private Sub BtnColHardware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnColHardware.Click, BoxHardware.Click
        ' The group is open, so clicking collapses it and opens the next group in the cycle
        ' Hardware → Security → Network → Functions → Hardware. This handler also runs when the
        ' box itself is clicked, not only its button.
        If BtnColHardware.Type = PaletteButtonSpecStyle.RibbonMinimize Then
            ' Collapse box
            BoxHardware.Size = New Size(BoxHardware.Size.Width, HeaderHeight)
            ' Anchor next box
            BoxSecurity.Size = New Size(BoxSecurity.Size.Width, BoxSecurity.Size.Height + PanelHeight)
            ' -------Toggle Image------------
            BtnColHardware.Type = PaletteButtonSpecStyle.RibbonExpand
            ' Exactly one button is left as RibbonMinimize. Shown, Set_ErrorMsg and these handlers
            ' all treat that button as the marker of the open group.
            BtnColSecurity.Type = PaletteButtonSpecStyle.RibbonMinimize
            BtnColNetwork.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColFunctions.Type = PaletteButtonSpecStyle.RibbonExpand
        Else
            ' Collapse box
            BoxSecurity.Size = New Size(BoxSecurity.Size.Width, HeaderHeight)
            BoxNetwork.Size = New Size(BoxNetwork.Size.Width, HeaderHeight)
            BoxFunctions.Size = New Size(BoxFunctions.Size.Width, HeaderHeight)
            ' Extend
            BoxHardware.Size = New Size(BoxHardware.Size.Width, BoxHardware.Size.Height + PanelHeight)
            ' Switch Image
            BtnColHardware.Type = PaletteButtonSpecStyle.RibbonMinimize
            BtnColSecurity.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColNetwork.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColFunctions.Type = PaletteButtonSpecStyle.RibbonExpand
        End If
    End Sub

    ' Security Button Click
    Private Sub BtnColSecurity_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnColSecurity.Click, BoxSecurity.Click
        ' Closing Security hands the open state to Network, the next group in the cycle.
        If BtnColSecurity.Type = PaletteButtonSpecStyle.RibbonMinimize Then
            ' Collapse the box that was opened
            BoxSecurity.Size = New Size(BoxSecurity.Size.Width, HeaderHeight)
            ' Expand or Extend
            BoxNetwork.Size = New Size(BoxNetwork.Size.Width, BoxNetwork.Size.Height + PanelHeight)
            ' Switching the Toggle image
            BtnColHardware.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColSecurity.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColNetwork.Type = PaletteButtonSpecStyle.RibbonMinimize
            BtnColFunctions.Type = PaletteButtonSpecStyle.RibbonExpand
        Else
            ' Collapse all other boxes
            BoxHardware.Size = New Size(BoxHardware.Size.Width, HeaderHeight)
            BoxNetwork.Size = New Size(BoxNetwork.Size.Width, HeaderHeight)
            BoxFunctions.Size = New Size(BoxFunctions.Size.Width, HeaderHeight)
            ' Expand or Extend
            BoxSecurity.Size = New Size(BoxSecurity.Size.Width, BoxSecurity.Size.Height + PanelHeight)
            ' Switching the Toggle image
            BtnColHardware.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColSecurity.Type = PaletteButtonSpecStyle.RibbonMinimize
            BtnColNetwork.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColFunctions.Type = PaletteButtonSpecStyle.RibbonExpand
        End If
    End Sub

    ' Network Button Click
    Private Sub BtnColNetwork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnColNetwork.Click, BoxNetwork.Click
        ' Closing Network opens Functions, the last group in the cycle.
        If BtnColNetwork.Type = PaletteButtonSpecStyle.RibbonMinimize Then
            ' Collapse the box that was opened
            BoxNetwork.Size = New Size(BoxNetwork.Size.Width, HeaderHeight)
            ' Expand or Extend
            BoxFunctions.Size = New Size(BoxFunctions.Size.Width, BoxFunctions.Size.Height + PanelHeight + 30)
            ' Switching the Toggle image
            BtnColHardware.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColSecurity.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColNetwork.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColFunctions.Type = PaletteButtonSpecStyle.RibbonMinimize
        Else
            ' Collapse all other boxes
            BoxHardware.Size = New Size(BoxHardware.Size.Width, HeaderHeight)
            BoxSecurity.Size = New Size(BoxSecurity.Size.Width, HeaderHeight)
            BoxFunctions.Size = New Size(BoxFunctions.Size.Width, HeaderHeight)
            ' Expand or Extend
            BoxNetwork.Size = New Size(BoxNetwork.Size.Width, BoxNetwork.Size.Height + PanelHeight)
            ' Switching the Toggle image
            BtnColHardware.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColSecurity.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColNetwork.Type = PaletteButtonSpecStyle.RibbonMinimize
            BtnColFunctions.Type = PaletteButtonSpecStyle.RibbonExpand
        End If
    End Sub

    ' Functions Button Click
    Private Sub BtnColFunctions_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnColFunctions.Click, BoxFunctions.Click
        ' Closing Functions wraps around the cycle and reopens Hardware.
        If BtnColFunctions.Type = PaletteButtonSpecStyle.RibbonMinimize Then
            ' Close the box that was open 
            BoxFunctions.Size = New Size(BoxFunctions.Size.Width, HeaderHeight)
            ' Open or Expand this box
            BoxHardware.Size = New Size(BoxHardware.Size.Width, BoxHardware.Size.Height + PanelHeight)
            ' Switch the toggle plus/stop image
            BtnColHardware.Type = PaletteButtonSpecStyle.RibbonMinimize
            BtnColSecurity.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColNetwork.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColFunctions.Type = PaletteButtonSpecStyle.RibbonExpand
        Else
            ' Close other boxes
            BoxHardware.Size = New Size(BoxHardware.Size.Width, HeaderHeight)
            BoxSecurity.Size = New Size(BoxSecurity.Size.Width, HeaderHeight)
            BoxNetwork.Size = New Size(BoxNetwork.Size.Width, HeaderHeight)
            ' Expand clicked box
            BoxFunctions.Size = New Size(BoxFunctions.Size.Width, BoxFunctions.Size.Height + PanelHeight + 30)
            ' Switch plus/minus images
            BtnColHardware.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColSecurity.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColNetwork.Type = PaletteButtonSpecStyle.RibbonExpand
            BtnColFunctions.Type = PaletteButtonSpecStyle.RibbonMinimize
        End If
    End Sub

#End Region

End Class
