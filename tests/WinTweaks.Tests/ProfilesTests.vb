Imports System.Reflection
Imports System.ServiceProcess
Imports ComponentFactory.Krypton.Toolkit

''' <summary>Services Profiles: the list, Preview, Apply, Validate, Delete, Import, New, Edit, sorting and F5.</summary>
Public Class ProfilesTests

    ' Opens Services Profiles from the home window's link as the user does, runs Steps in it (they may set
    ' Driver.OnDialog for the dialogs it opens) and closes it.
    Private Shared Sub InProfiles(Steps As Action(Of FrmProfiles, DialogDriver))
        ' A new driver is made per call, so Steps sees only the messages and dialogs of this
        ' visit.
        Using Driver As New DialogDriver
            ' The link is clicked on the home window held by Forms. Steps runs while Services
            ' Profiles is open, then WithDialog closes it.
            WithDialog(Of FrmProfiles)(Driver, Sub() Forms.FrmMain.LnkProfiles.PerformClick(), Sub(Profiles) Steps(Profiles, Driver))
        End Using
    End Sub

    ' Writes a profile: its version, description and date, then one entry a line.
    Private Shared Function WriteProfile(Name As String, Version As String, Description As String, Created As String, ParamArray Entries As String()) As String
        ' The folder may not exist yet; CreateDirectory does nothing when it already does.
        Directory.CreateDirectory(Common.ProfilesDir)
        Dim FilePath As String = Common.ProfilesDir & Name & ".wsp"
        ' Every line, header or entry, ends in "!". An entry is a service name followed by its
        ' one-digit value, such as "Themes1".
        File.WriteAllLines(FilePath, {Version & "!", Description & "!", Created & "!"}.Concat(Entries.Select(Function(Entry) Entry & "!")))
        ' The path is returned so a test can change the file afterwards, as the Edit test does
        ' with its attributes.
        Return FilePath
    End Function

    ' Selects the profile's row as a click does.
    Private Shared Sub SelectRow(Profiles As FrmProfiles, Name As String)
        ' Single fails the test when no row, or more than one row, has that name.
        Profiles.LstProfiles.Items.Cast(Of ListViewItem).Single(Function(Item) Item.Text = Name).Selected = True
    End Sub

    Private Shared Function Cells(Item As ListViewItem) As String()
        ' The first sub-item is the item's own text, so the array starts with the row's first
        ' column.
        Return Item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(SubItem) SubItem.Text).ToArray
    End Function

    Private Shared Function Column(Lst As ListView, Index As Integer) As String()
        ' Reads one column from top to bottom in the list's current order, which is how sorting is
        ' checked.
        Return Lst.Items.Cast(Of ListViewItem).Select(Function(Item) Item.SubItems(Index).Text).ToArray
    End Function

    <Fact>
    Sub List_ShowsVersionDateAndDescription_F5Reloads()
        Run(Sub()
                ' The date is written with ToString and expected back unchanged, so the list must
                ' show the stored text as it is.
                Dim Created As String = New Date(2024, 3, 9, 14, 5, 0).ToString
                WriteProfile("Gaming", "2.0", "For games", Created, "Themes1")
                Directory.CreateDirectory(Common.ProfilesDir)
                ' A profile holding only its version line shows that missing fields leave empty
                ' cells rather than dropping the row.
                File.WriteAllText(Common.ProfilesDir & "Short.wsp", "1.5!")
                InProfiles(Sub(Profiles, Driver)
                               ' Rows are keyed by name because the list's order is not under test
                               ' here.
                               Dim Rows = Profiles.LstProfiles.Items.Cast(Of ListViewItem).ToDictionary(Function(Item) Item.Text)
                               Assert.Equal({"Gaming", "2.0", Created, "For games"}, Cells(Rows("Gaming")))
                               Assert.Equal({"Short", "1.5"}, Cells(Rows("Short")).Take(2))
                               Assert.All(Cells(Rows("Short")).Skip(2), Sub(Text) Assert.Equal("", Text))
                               Assert.Equal("Services Profiles: 2", Profiles.LblProfilesNum.Text)
                               ' BtnApply is a Krypton button, whose Enabled is a ButtonEnabled
                               ' value rather than a Boolean.
                               Assert.Equal(ButtonEnabled.True, Profiles.BtnApply.Enabled)
                               ' F5 reads the folder again; with no profile the actions are off.
                               Directory.Delete(Common.ProfilesDir, True)
                               ' KeyDown is raised on the form itself, as pressing F5 would do.
                               UserEvent(Profiles, "KeyDown", New KeyEventArgs(Keys.F5))
                               Assert.Empty(Profiles.LstProfiles.Items)
                               Assert.Equal("Services Profiles: 0", Profiles.LblProfilesNum.Text)
                               Assert.All({Profiles.BtnPreview, Profiles.BtnApply, Profiles.BtnDelete, Profiles.BtnEdit, Profiles.BtnValidate},
                                          Sub(Btn) Assert.Equal(ButtonEnabled.False, Btn.Enabled))
                               ' With no profiles, the list's context menu is removed as well.
                               Assert.Null(Profiles.LstProfiles.ContextMenuStrip)
                           End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub Preview_ShowsEachServiceSetting()
        Run(Sub()
                AddService("Themes", 2)
                AddService("UxSms", 2)
                AddService("ehstart", 2)
                AddService("Spooler", 2)
                ' Values 1 to 4 cover each startup text the view shows, and Ghost is never added
                ' as a service.
                WriteProfile("Gaming", "2.0", "For games", Now.ToString, "Themes1", "UxSms2", "ehstart3", "Spooler4", "Ghost1")
                WriteProfile("Old", "1.0", "Too old", Now.ToString, "Themes1")
                Dim Rows As String()() = Nothing, Sorted As String() = Nothing
                InProfiles(Sub(Profiles, Driver)
                               ' The view is read when it opens: first the rows, then the startup
                               ' column after one header click sorts it. Then the view is closed.
                               Driver.OnDialog = Sub(Dlg)
                                                     Dim View As FrmProfilesView = CType(Dlg, FrmProfilesView)
                                                     Rows = View.LstServices.Items.Cast(Of ListViewItem).Select(AddressOf Cells).ToArray
                                                     ' One click on column 1 sorts it in ascending text
                                                     ' order.
                                                     UserEvent(View.LstServices, "ColumnClick", New ColumnClickEventArgs(1))
                                                     Sorted = Column(View.LstServices, 1)
                                                     View.Close()
                                                 End Sub
                               SelectRow(Profiles, "Gaming")
                               Profiles.BtnPreview.PerformClick()
                               ' A profile older than 1.2 is not shown.
                               SelectRow(Profiles, "Old")
                               Profiles.BtnPreview.PerformClick()
                               Assert.Equal({"The selected Services Profile is not compatible with" & vbCrLf & "this version of WinTweaks."}, Driver.Messages)
                           End Sub)
                ' The digit maps 1 to Automatic, 2 to Manual, 3 to Disabled and 4 to Not
                ' configured. A missing service shows its bare name and Not found.
                Assert.Equal({New String() {"Themes Service (Themes)", "Automatic startup"},
                              New String() {"UxSms Service (UxSms)", "Manual startup"},
                              New String() {"ehstart Service (ehstart)", "Disabled startup"},
                              New String() {"Spooler Service (Spooler)", "Not configured"},
                              New String() {"Ghost", "Not found"}}, Rows)
                ' Plain text order, which puts Not configured before Not found.
                Assert.Equal({"Automatic startup", "Disabled startup", "Manual startup", "Not configured", "Not found"}, Sorted)
            End Sub)
    End Sub

    <Fact>
    Sub Apply_AppliesTheProfileAfterABackup()
        Run(Sub()
                AddService("Themes", 3)
                AddService("Spooler", 2)
                SetStatus("Themes", ServiceControllerStatus.Stopped)
                SetStatus("Spooler", ServiceControllerStatus.Running)
                ' Only one profile exists, and Apply is clicked without choosing a row.
                WriteProfile("Gaming", "2.0", "For games", Now.ToString, "Themes1", "Spooler3")
                Dim NoteShown As Boolean
                AddHandler Forms.FrmSnapshotNote.Shown, Sub() NoteShown = True
                InProfiles(Sub(Profiles, Driver)
                               ' The profile digit plus 1 gives the startup: Themes1 becomes 2 and
                               ' Spooler3 becomes 4.
                               Profiles.BtnApply.PerformClick()
                               Assert.Equal({"Applying Services Profile completed."}, Driver.Progress)
                           End Sub)
                Assert.Equal({2, 4}, {Startup("Themes"), Startup("Spooler")})
                ' Themes becomes Automatic and is started; Spooler becomes Disabled and is
                ' stopped.
                Assert.Equal(ServiceControllerStatus.Running, Status("Themes"))
                Assert.Equal(ServiceControllerStatus.Stopped, Status("Spooler"))
                ' The backup keeps the services as they were.
                Dim Backup As String() = File.ReadAllLines(Assert.Single(Directory.GetFiles(Common.SnapshotsDir, "*.wss")))
                ' Backup digits are the old startups minus 1, sorted by name: Spooler 2→1 and
                ' Themes 3→2.
                Assert.Equal({"Spooler1!", "Themes2!"}, Backup.Skip(3))
                Assert.True(NoteShown)
            End Sub)
    End Sub

    <Fact>
    Sub Apply_IsRefusedInGamingModeAndForAnOldProfile()
        Run(Sub()
                AddService("Themes", 3)
                WriteProfile("Old", "1.0", "Too old", Now.ToString, "Themes1")
                ' Hides the note so that no extra dialog appears during the second Apply.
                Registry.SetValue("HKEY_CURRENT_USER\Software\MeltaBex\WinTweaks", "HideSnapshotDlg", 1)
                InProfiles(Sub(Profiles, Driver)
                               ' Set after the window has opened, so Apply must read the mode when
                               ' it is clicked.
                               Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\MeltaBex\WinTweaks\GameMode", "GameMode", 1)
                               Profiles.BtnApply.PerformClick()
                               ' The gaming check comes before the backup.
                               Assert.False(Directory.Exists(Common.SnapshotsDir))
                               ' An old profile is refused after the backup.
                               Registry.SetValue("HKEY_CURRENT_USER\SOFTWARE\MeltaBex\WinTweaks\GameMode", "GameMode", 0)
                               ' This time the backup is made before the version is checked, as
                               ' the single file proves.
                               Profiles.BtnApply.PerformClick()
                               Assert.Single(Directory.GetFiles(Common.SnapshotsDir, "*.wss"))
                               Assert.Equal({"Applying Services Profiles can not be performed during Gaming Mode.",
                                             "The selected Services Profile is not compatible with" & vbCrLf & "this version of WinTweaks."}, Driver.Messages)
                               Assert.Empty(Driver.Progress)
                           End Sub)
                ' Neither refused click changed Themes.
                Assert.Equal(3, Startup("Themes"))
            End Sub)
    End Sub

    <Fact>
    Sub Validate_ChecksVersionAndDate()
        Run(Sub()
                WriteProfile("A Good", "2.0", "Fine", Now.ToString, "Themes1")
                WriteProfile("B Old", "1.0", "Too old", Now.ToString, "Themes1")
                WriteProfile("C Undated", "2.0", "No date", "yesterday", "Themes1")
                ' There is no line break after the version, so the file has a single line and no
                ' date element.
                File.WriteAllText(Common.ProfilesDir & "D Short.wsp", "2.0!Only a description")
                ' The version "two" is not a number. This gives the missing-or-corrupted message
                ' rather than the incompatible one.
                WriteProfile("E Broken", "two", "Not a version", Now.ToString, "Themes1")
                InProfiles(Sub(Profiles, Driver)
                               For Each Name As String In {"A Good", "B Old", "C Undated", "D Short", "E Broken"}
                                   SelectRow(Profiles, Name)
                                   Profiles.BtnValidate.PerformClick()
                               Next
                               ' One message per row, in order: the OK status, the version that is
                               ' too old, then the date message for both the unreadable
                               ' "yesterday" and the one-line file.
                               Assert.Equal({"The selected Services Profile status is OK",
                                             "The selected Services Profile is not compatible with" & vbCrLf & "this version of WinTweaks.",
                                             "Services Profile creation date element is missing.",
                                             "Services Profile creation date element is missing.",
                                             "The selected Services Profile is missing or corrupted."}, Driver.Messages)
                           End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub Delete_RemovesTheProfileWhenConfirmed()
        Run(Sub()
                WriteProfile("Gaming", "2.0", "For games", Now.ToString, "Themes1")
                WriteProfile("Work", "2.0", "For work", Now.ToString, "Themes2")
                InProfiles(Sub(Profiles, Driver)
                               SelectRow(Profiles, "Work")
                               ' No keeps the file, and the same row stays selected for the Yes
                               ' click.
                               Driver.Answer = DialogResult.No
                               Profiles.BtnDelete.PerformClick()
                               Assert.True(File.Exists(Common.ProfilesDir & "Work.wsp"))
                               Driver.Answer = DialogResult.Yes
                               Profiles.BtnDelete.PerformClick()
                               Assert.False(File.Exists(Common.ProfilesDir & "Work.wsp"))
                               Assert.Equal({"Gaming"}, Column(Profiles.LstProfiles, 0))
                               ' The confirmation names the profile after a blank line.
                               Assert.Equal("Are you sure you want to delete this profile?" & vbCrLf & vbCrLf & "Work", Driver.Messages(0))
                           End Sub)
            End Sub)
    End Sub

    <Fact>
    Sub Import_CopiesAProfileIntoTheFolder_NeverOverAnother()
        ' Both passes import the same file; only the second finds a profile of that name already
        ' in the folder.
        For Each Taken As Boolean In {False, True}
            Run(Sub()
                    ' The source lies outside the profiles folder, in the user's documents folder.
                    Dim Source As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Imported.wsp")
                    File.WriteAllText(Source, "2.0!" & vbCrLf & "From elsewhere!" & vbCrLf & Now.ToString & "!" & vbCrLf & "Themes1!")
                    ' The second time a profile of that name is there already.
                    If Taken Then WriteProfile("Imported", "2.0", "Mine", Now.ToString)
                    InProfiles(Sub(Profiles, Driver)
                                   ' The open-file dialog is answered through its own controls
                                   ' rather than being closed.
                                   Driver.OnDialog = Sub(Dlg) AnswerFileDialog(Profiles.OpenFileDlg, Source)
                                   Profiles.BtnImport.PerformClick()
                                   Assert.Equal({"Imported"}, Column(Profiles.LstProfiles, 0))
                                   ' When the name is free, no message appears.
                                   Assert.Equal(If(Taken, {"A Services Profile with the same name is already found."}, New String() {}), Driver.Messages)
                               End Sub)
                    ' When the name is free, the copy's text equals the source's. When it is
                    ' taken, the existing "Mine" profile is kept, so the texts differ.
                    Assert.Equal(Not Taken, File.ReadAllText(Source) = File.ReadAllText(Common.ProfilesDir & "Imported.wsp"))
                End Sub)
        Next
    End Sub

    ' Types the path into Mono's file dialog and clicks its Open button.
    Private Shared Sub AnswerFileDialog(Dlg As FileDialog, FilePath As String)
        ' Reads a private instance field of FileDialog by name. An absent name makes GetField
        ' return Nothing, and the call then fails.
        Dim Field = Function(Name As String) GetType(FileDialog).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Dlg)
        CType(Field("fileNameComboBox"), ComboBox).Text = FilePath
        ' Pressing the Open button accepts the typed path as the dialog's file name.
        CType(Field("openSaveButton"), Button).PerformClick()
    End Sub

    <Fact>
    Sub New_ShowsHowToCreateAProfile()
        Run(Sub()
                Dim Shown As Boolean
                InProfiles(Sub(Profiles, Driver)
                               Driver.OnDialog = Sub(Dlg)
                                                     ' Records the dialog's type before closing it
                                                     ' through its own OK button.
                                                     Shown = TypeOf Dlg Is FrmProfileDemo
                                                     CType(Dlg, FrmProfileDemo).BtnOK.PerformClick()
                                                 End Sub
                               Profiles.BtnNew.PerformClick()
                           End Sub)
                Assert.True(Shown)
            End Sub)
    End Sub

    <Fact>
    Sub Edit_WithoutNotepad_LeavesTheProfileWritable()
        Run(Sub()
                Dim FilePath As String = WriteProfile("Gaming", "2.0", "For games", Now.ToString, "Themes1")
                ' The file is made read-only before Edit, so the test can show that Edit clears
                ' the flag.
                File.SetAttributes(FilePath, FileAttributes.ReadOnly)
                InProfiles(Sub(Profiles, Driver)
                               Profiles.BtnEdit.PerformClick()
                               Assert.Equal({"Gaming"}, Column(Profiles.LstProfiles, 0))
                               ' Edit shows no message and leaves the list as it was.
                               Assert.Empty(Driver.Messages)
                           End Sub)
                Assert.False(File.GetAttributes(FilePath).HasFlag(FileAttributes.ReadOnly))
            End Sub)
    End Sub

    <Fact>
    Sub Sorting_ByTheClickedColumn_FlipsOnASecondClick()
        Run(Sub()
                ' These dates make date order differ from text order. Written month first, as in
                ' en-US, the text order would be Gamma (1/5/2024), Alpha (11/2/2024), Beta
                ' (12/1/2023).
                WriteProfile("Alpha", "2.0", "a", New Date(2024, 11, 2).ToString, "Themes1")
                WriteProfile("Beta", "2.0", "b", New Date(2023, 12, 1).ToString, "Themes1")
                WriteProfile("Gamma", "2.0", "c", New Date(2024, 1, 5).ToString, "Themes1")
                InProfiles(Sub(Profiles, Driver)
                               ' Column 2 is the date; the first click sorts by date ascending,
                               ' oldest first.
                               UserEvent(Profiles.LstProfiles, "ColumnClick", New ColumnClickEventArgs(2))
                               Assert.Equal({"Beta", "Gamma", "Alpha"}, Column(Profiles.LstProfiles, 0))
                               Assert.Equal("Date created ↑", Profiles.ColDate.Text)
                               ' A second click on the same column reverses both the order and the
                               ' arrow.
                               UserEvent(Profiles.LstProfiles, "ColumnClick", New ColumnClickEventArgs(2))
                               Assert.Equal({"Alpha", "Gamma", "Beta"}, Column(Profiles.LstProfiles, 0))
                               Assert.Equal("Date created ↓", Profiles.ColDate.Text)
                               ' Another column starts ascending and takes the arrow.
                               UserEvent(Profiles.LstProfiles, "ColumnClick", New ColumnClickEventArgs(3))
                               Assert.Equal({"Alpha", "Beta", "Gamma"}, Column(Profiles.LstProfiles, 0))
                               Assert.Equal({"Date created", "Description ↑"}, {Profiles.ColDate.Text, Profiles.ColDescription.Text})
                           End Sub)
            End Sub)
    End Sub

End Class
