Imports ComponentFactory.Krypton.Toolkit

''' <summary>The User Profile dialog: its four boxes, the network answers and the answers saved.</summary>
Public Class UserProfileTests

    ' The questions' boxes, in the dialog's order, and the settings that keep their answers.
    Private Shared ReadOnly Questions As New Dictionary(Of String, String) From {
        {"CboPrinter", "Printer"}, {"CboScanner", "Scanner"}, {"CboTabletPC", "TabletPC"}, {"CboWinDefender", "WinDefender"},
        {"CboWinFirewall", "WinFirewall"}, {"CboWinBackup", "WinBackup"}, {"CboInternet", "Internet"}, {"CboNetwork", "Network"},
        {"CboWirelessNet", "WirelessNet"}, {"CboWinAero", "WinAero"}, {"CboCompatibility", "Compatibility"},
        {"CboMediaCntr", "MediaCntr"}, {"CboWinUpdate", "WinUpdate"}}

    ''' <summary>
    ''' Finds a box by name anywhere in the dialog, nested panels included, and takes the first
    ''' match; an unknown name throws on the index, and a control that isn't a ComboBox fails the
    ''' cast.
    ''' </summary>
    Private Shared Function Question(Dlg As FrmUsrProfile, Name As String) As ComboBox
        Return CType(Dlg.Controls.Find(Name, True)(0), ComboBox)
    End Function

    ''' <summary>
    ''' Reads each answer setting as an integer. A Dictionary's Values come in the same order as its
    ''' Keys, so position i here belongs to the i-th box name that the tests walk.
    ''' </summary>
    Private Shared Function Answers() As List(Of Integer)
        Return Questions.Values.Select(Function(Name) CInt(Settings(Name))).ToList
    End Function

    <Fact>
    Sub Answers_AreSavedAsOneForYesAndTwoForNo()
        ' Printer gets the second item and every other box the first. The saved list shows that
        ' the stored value is the selected index plus one, so index 0 is stored as 1 (Yes) and
        ' index 1 as 2 (No), and Printer, first in the table, leads with 2.
        Run(Sub()
                Dim Main As FrmMain = ShowMain()
                Using Driver As New DialogDriver
                    WithDialog(Of FrmUsrProfile)(Driver, AddressOf Main.ItmUserProfile.PerformClick,
                                                 Sub(Dlg)
                                                     For Each Name As String In Questions.Keys
                                                         Question(Dlg, Name).SelectedIndex = If(Name = "CboPrinter", 1, 0)
                                                     Next
                                                     Dlg.BtnOK.PerformClick()
                                                     ' A fully answered OK closes the dialog with an OK
                                                     ' result.
                                                     Assert.Equal(DialogResult.OK, Dlg.DialogResult)
                                                 End Sub)
                    ' A fully answered OK shows no message box.
                    Assert.Empty(Driver.Messages)
                End Using
                ' Reloads the settings before reading them, so the check rests on what OK stored.
                Settings.Reload()
                Assert.Equal({2, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1}, Answers())
                ' Once a profile is saved, the main form's status must leave its "No User Profile"
                ' text.
                WaitFor(Function() Main.LblStatus_Diagnostics.Text <> "No User Profile")
                CloseMain(Main)
            End Sub)
    End Sub

    <Fact>
    Sub EachQuestion_IsLoadedAndSavedUnderItsOwnSetting()
        ' Each pass stores No for one question only and opens the dialog, checking that question's
        ' load and save both ways; two boxes sharing a setting, or a box loading from the wrong
        ' one, would put the 2 in the wrong place.
        Run(Sub()
                Dim Main As FrmMain = ShowMain()
                Using Driver As New DialogDriver
                    For Each Pair As KeyValuePair(Of String, String) In Questions
                        ' Yes to all but this one; a No to Internet makes both network answers No.
                        SetProfile(1)
                        Settings(Pair.Value) = 2
                        ' The dialog locks Network and WirelessNet at No when Internet is No, so
                        ' the expected list must carry those two Nos as well.
                        If Pair.Value = "Internet" Then Settings.Network = 2 : Settings.WirelessNet = 2
                        ' Captured before the dialog opens, since SetProfile(0) inside it changes
                        ' the settings.
                        Dim Expected As List(Of Integer) = Answers()
                        WithDialog(Of FrmUsrProfile)(Driver, AddressOf Main.ItmUserProfile.PerformClick,
                                                     Sub(Dlg)
                                                         ' Loading maps a stored 1 to index 0 and a 2 to
                                                         ' index 1, so each box's index plus one must give
                                                         ' back the captured list in the same order.
                                                         Assert.Equal(Expected, Questions.Keys.Select(Function(Name) Question(Dlg, Name).SelectedIndex + 1))
                                                         ' OK saves every answer from its box.
                                                         SetProfile(0)
                                                         ' With every setting cleared to 0 first, the check
                                                         ' after the dialog can pass only if OK wrote each
                                                         ' answer itself.
                                                         Dlg.BtnOK.PerformClick()
                                                     End Sub)
                        ' Compared against the list taken before the dialog opened, which holds
                        ' exactly one No, or three for Internet.
                        Assert.Equal(Expected, Answers())
                    Next
                End Using
                CloseMain(Main)
            End Sub)
    End Sub

    <Fact>
    Sub Ok_RefusesAnUnansweredQuestionAndOpensItsBox()
        ' Starting with nothing answered, where 0 means unanswered, OK is pressed twice and
        ' refused both times; each refusal opens the box holding the first unanswered question and
        ' focuses that question.
        Run(Sub()
                Dim Main As FrmMain = ShowMain()
                Using Driver As New DialogDriver
                    WithDialog(Of FrmUsrProfile)(Driver, AddressOf Main.ItmUserProfile.PerformClick,
                                                 Sub(Dlg)
                                                     ' Unanswered in the open box: that box stays open.
                                                     Dlg.BtnOK.PerformClick()
                                                     ' A RibbonMinimize button marks an open box and
                                                     ' RibbonExpand a closed one, as the next test checks
                                                     ' against the boxes' heights.
                                                     Assert.Equal(PaletteButtonSpecStyle.RibbonMinimize, Dlg.BtnColHardware.Type)
                                                     ' Printer is the first question, so focus goes there
                                                     ' when nothing is answered.
                                                     Assert.Same(Dlg.CboPrinter, Dlg.ActiveControl)
                                                     ' Every box but WinAero is answered, leaving one gap
                                                     ' in the Functions box while Hardware is still open.
                                                     For Each Name As String In Questions.Keys.Where(Function(Cbo) Cbo <> "CboWinAero")
                                                         Question(Dlg, Name).SelectedIndex = 0
                                                     Next
                                                     ' Unanswered in a closed box: that box opens.
                                                     Dlg.BtnOK.PerformClick()
                                                     Assert.Equal(PaletteButtonSpecStyle.RibbonMinimize, Dlg.BtnColFunctions.Type)
                                                     Assert.Equal(PaletteButtonSpecStyle.RibbonExpand, Dlg.BtnColHardware.Type)
                                                     Assert.Same(Dlg.CboWinAero, Dlg.ActiveControl)
                                                     ' A result of None means the refused OK did not
                                                     ' close the dialog.
                                                     Assert.Equal(DialogResult.None, Dlg.DialogResult)
                                                 End Sub)
                    ' One message per refused OK, both with the same text.
                    Assert.Equal(2, Driver.Messages.Count)
                    Assert.All(Driver.Messages, Sub(Text) Assert.Equal("Please, answer all questions to complete your User Profile.", Text))
                End Using
                Settings.Reload()
                ' Both refusals leave every setting at 0, so nothing was saved.
                Assert.All(Answers(), Sub(Answer) Assert.Equal(0, Answer))
                CloseMain(Main)
            End Sub)
    End Sub

    <Fact>
    Sub Boxes_OpenOneAtATime()
        Run(Sub()
                Dim Main As FrmMain = ShowMain()
                Using Driver As New DialogDriver
                    WithDialog(Of FrmUsrProfile)(Driver, AddressOf Main.ItmUserProfile.PerformClick,
                                                 Sub(Dlg)
                                                     ' Boxes and buttons sit at matching positions, so
                                                     ' index i pairs each box with its own button.
                                                     Dim Boxes As KryptonHeaderGroup() = {Dlg.BoxHardware, Dlg.BoxSecurity, Dlg.BoxNetwork, Dlg.BoxFunctions}
                                                     Dim Buttons As ButtonSpecHeaderGroup() = {Dlg.BtnColHardware, Dlg.BtnColSecurity, Dlg.BtnColNetwork, Dlg.BtnColFunctions}
                                                     ' Measured before any click, while Hardware is open,
                                                     ' so this is the header's height alone; for example,
                                                     ' a 200-pixel box with a 170-pixel panel gives 30,
                                                     ' and a closed box must then be no taller than 30.
                                                     Dim Header As Integer = Dlg.BoxHardware.Height - Dlg.BoxHardware.Panel.Height
                                                     Dim AssertOpen = Sub(Open As KryptonHeaderGroup)
                                                                          For i As Integer = 0 To 3
                                                                              ' An open box must hold its lowest control inside
                                                                              ' its panel, so no question is clipped; Max throws
                                                                              ' on a panel with no controls.
                                                                              If Boxes(i) Is Open Then
                                                                                  ' All of its questions show.
                                                                                  Assert.True(Open.Panel.Controls.Cast(Of Control).Max(Function(Ctrl) Ctrl.Bottom) <= Open.Panel.Height)
                                                                                  Assert.Equal(PaletteButtonSpecStyle.RibbonMinimize, Buttons(i).Type)
                                                                              Else
                                                                                  ' A closed box keeps only its header, its panel
                                                                                  ' shrunk away.
                                                                                  Assert.True(Boxes(i).Height <= Header)
                                                                                  Assert.Equal(PaletteButtonSpecStyle.RibbonExpand, Buttons(i).Type)
                                                                              End If
                                                                          Next
                                                                      End Sub
                                                     ' The open box's button opens the next box, round the four.
                                                     Dlg.BtnColHardware.PerformClick()
                                                     ' Each open box's button moves on to the next box,
                                                     ' and Functions wraps back to Hardware.
                                                     AssertOpen(Dlg.BoxSecurity)
                                                     Dlg.BtnColSecurity.PerformClick()
                                                     AssertOpen(Dlg.BoxNetwork)
                                                     Dlg.BtnColNetwork.PerformClick()
                                                     AssertOpen(Dlg.BoxFunctions)
                                                     Dlg.BtnColFunctions.PerformClick()
                                                     AssertOpen(Dlg.BoxHardware)
                                                     ' A click on a closed box opens it.
                                                     UserClick(Dlg.BoxNetwork)
                                                     ' A click on a closed box opens it and closes the
                                                     ' rest, in any order, not only the next one round.
                                                     AssertOpen(Dlg.BoxNetwork)
                                                     UserClick(Dlg.BoxFunctions)
                                                     AssertOpen(Dlg.BoxFunctions)
                                                     UserClick(Dlg.BoxSecurity)
                                                     AssertOpen(Dlg.BoxSecurity)
                                                     UserClick(Dlg.BoxHardware)
                                                     AssertOpen(Dlg.BoxHardware)
                                                 End Sub)
                End Using
                CloseMain(Main)
            End Sub)
    End Sub

    <Fact>
    Sub InternetNo_LocksBothNetworkAnswersAtNo()
        Run(Sub()
                ' Internet, Network and WirelessNet are stored as No before the main form opens,
                ' so the dialog loads with the lock already in force.
                SetProfile(1)
                Settings.Internet = 2 : Settings.Network = 2 : Settings.WirelessNet = 2
                Dim Main As FrmMain = ShowMain()
                Using Driver As New DialogDriver
                    WithDialog(Of FrmUsrProfile)(Driver, AddressOf Main.ItmUserProfile.PerformClick,
                                                 Sub(Dlg)
                                                     ' Locked boxes are disabled and show the given
                                                     ' index; unlocked ones are enabled.
                                                     Dim Locked = Sub(IsLocked As Boolean, Index As Integer)
                                                                      For Each Cbo As ComboBox In {Dlg.CboNetwork, Dlg.CboWirelessNet}
                                                                          Assert.Equal(Not IsLocked, Cbo.Enabled)
                                                                          Assert.Equal(Index, Cbo.SelectedIndex)
                                                                      Next
                                                                  End Sub
                                                     ' Loaded locked, showing No at index 1.
                                                     Locked(True, 1)
                                                     ' Yes unlocks them and asks them again.
                                                     Dlg.CboInternet.SelectedIndex = 0
                                                     ' Index -1 means no item is selected, so after Yes
                                                     ' both network questions count as unanswered again.
                                                     Locked(False, -1)
                                                     Dlg.CboNetwork.SelectedIndex = 0
                                                     Dlg.CboWirelessNet.SelectedIndex = 0
                                                     ' Back to No: both boxes lock again and drop their
                                                     ' Yes answers for No.
                                                     Dlg.CboInternet.SelectedIndex = 1
                                                     Locked(True, 1)
                                                     Dlg.BtnOK.PerformClick()
                                                 End Sub)
                End Using
                ' OK stores No for all three, so the locked boxes' No, not the Yes chosen earlier,
                ' is what gets saved.
                Assert.Equal({2, 2, 2}, {Settings.Internet, Settings.Network, Settings.WirelessNet})
                CloseMain(Main)
            End Sub)
    End Sub

End Class
