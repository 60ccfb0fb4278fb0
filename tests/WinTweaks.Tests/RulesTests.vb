Imports System.ServiceProcess

''' <summary>The rules under the profiles and backups: reading a profile, checking a new file's name and
''' description, and the list order.</summary>
Public Class RulesTests

    ''' <summary>
    ''' Profile codes map to start values as the asserts below trace: Themes1 gives 2, UxSms2 gives
    ''' 3, Spooler3 gives 4 and DPS4 gives 2, while WSearch, named only in the description line,
    ''' keeps its 2.
    ''' </summary>
    <Fact>
    Sub ApplyProfile_SetsEachCode_SkipsHeaderAndUnknownServices()
        Run(Sub()
                AddService("Themes", 4)
                AddService("UxSms", 2)
                AddService("Spooler", 2)
                AddService("DPS", 2)
                AddService("WSearch", 2)
                SetStatus("Themes", ServiceControllerStatus.Stopped)
                SetStatus("Spooler", ServiceControllerStatus.Running)
                ' Apply_SrvcProfile takes a full path, so the profile can sit in the Personal
                ' folder rather than in the profiles folder.
                Dim Profile As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "Rules.wsp")
                 ' The description names a service as an entry would, and must be skipped; so must an unknown service.
                File.WriteAllText(Profile, "2.0!" & vbCrLf & "WSearch3!" & vbCrLf & Now.ToString & "!" & vbCrLf &
                                  "Ghost1!" & vbCrLf & "Themes1!" & vbCrLf & "UxSms2!" & vbCrLf & "Spooler3!" & vbCrLf & "DPS4!" & vbCrLf)
                Common.Apply_SrvcProfile(Profile)
                Assert.Equal({2, 3, 4, 2, 2}, {Startup("Themes"), Startup("UxSms"), Startup("Spooler"), Startup("DPS"), Startup("WSearch")})
                ' Applying also moves each service's state to fit its new startup: Themes, stopped
                ' while Disabled, runs once Automatic; Spooler, running before, stops once
                ' Disabled; WSearch, left alone, keeps running.
                Assert.Equal({ServiceControllerStatus.Running, ServiceControllerStatus.Stopped, ServiceControllerStatus.Running},
                             {Status("Themes"), Status("Spooler"), Status("WSearch")})
            End Sub)
    End Sub

    ''' <summary>
    ''' FileType 0 checks a new Services Backup and 1 a new Services Profile; each refusal shows
    ''' exactly one message, so the recorded messages line up with the checks in order.
    ''' </summary>
    <Fact>
    Sub IsFileValidated_RefusesBadNamesAndDescriptions()
        Run(Sub()
                Directory.CreateDirectory(Common.SnapshotsDir)
                ' An empty Taken.wss makes the name Taken already in use for backups.
                File.WriteAllText(Common.SnapshotsDir & "Taken.wss", "")
                Dim Name As New TextBox, Description As New TextBox
                ' IsFileValidated reads the two TextBoxes, so each check refills the same pair
                ' before calling it.
                Dim Check = Function(NameText As String, DescriptionText As String, FileType As Byte) As Boolean
                                Name.Text = NameText
                                Description.Text = DescriptionText
                                Return Common.IsFileValidated(Name, Description, FileType)
                            End Function
                Using Driver As New DialogDriver
                    ' Traced in order: a blank name counts as empty, ':' is forbidden, Taken
                    ' clashes with the backup above, a blank description counts as empty, and '!'
                    ' in a description is refused; the profile checks repeat these without the
                    ' clash.
                    Dim Refused = {Check(" ", "Fine", 0), Check("a:b", "Fine", 0), Check("Taken", "Fine", 0), Check("New", " ", 0), Check("New", "Wow!", 0),
                                   Check("", "Fine", 1), Check("a*b", "Fine", 1), Check("New", "", 1), Check("New", "Hi!", 1)}
                    Assert.All(Refused, Sub(Result) Assert.False(Result))
                    ' Every character that Windows forbids in a file name.
                    For Each Forbidden As Char In "?/\*|:<>"""
                        Assert.False(Check("a" & Forbidden & "b", "Fine", 1))
                    Next
                    ' The wording is compared word for word, with Backup in the messages for
                    ' FileType 0 and Profile in those for 1.
                    Assert.Equal({"Please, enter a valid name for the new Services Backup.",
                                  "Invalid character(s) found in the Services Backup's name.",
                                  "A Services Backup with the same name is already exist.",
                                  "Please, enter a valid description for the new Services Backup.",
                                  "Invalid character(s) found in the Services Backup's description.",
                                  "Please, enter a valid name for the new Services Profile.",
                                  "Invalid character(s) found in the Services Profile's name.",
                                  "Please, enter a valid description for the new Services Profile.",
                                  "Invalid character(s) found in the Services Profile's description."}, Driver.Messages.Take(9))
                    ' The loop's nine characters each add one profile-name message after the first
                    ' nine.
                    Assert.Equal(Enumerable.Repeat("Invalid character(s) found in the Services Profile's name.", 9), Driver.Messages.Skip(9))
                    ' A backup's name is free for a profile, and taken once a profile has it.
                    Assert.True(Check("Taken", "Fine", 1))
                    ' Only ProfilesDir is searched for a profile's name clash, so the backup named
                    ' Taken did not block it until this file appears.
                    File.WriteAllText(Common.ProfilesDir & "Taken.wsp", "")
                    Assert.False(Check("Taken", "Fine", 1))
                    Assert.Equal("A Services Profile with the same name is already exist.", Driver.Messages.Last)
                    Assert.True(Check("New", "Fine", 0))
                End Using
            End Sub)
    End Sub

    ' Sorts rows on their second column, and returns that column.
    Private Shared Function Order(Direction As SortOrder, ParamArray Texts As String()) As String()
        ' Column 0 holds the same text in every row, so only column 1, the one ListViewSort is
        ' given, decides the order.
        Dim Items As ListViewItem() = Texts.Select(Function(Text) New ListViewItem({"Row", Text})).ToArray
        Array.Sort(Items, New ListViewSort(1, Direction))
        Return Items.Select(Function(Row) Row.SubItems(1).Text).ToArray
    End Function

    <Fact>
    Sub ListViewSort_OrdersDatesNumbersAndText_BothWays()
        ' Dates are formatted in the current culture, and the expected order is by date: Dates(1)
        ' in 2023, then Dates(2) and Dates(0) in 2024, whatever their text order would be.
        Dim Dates = {New Date(2024, 11, 2).ToString, New Date(2023, 12, 1).ToString, New Date(2024, 1, 5).ToString}
        Assert.Equal({Dates(1), Dates(2), Dates(0)}, Order(SortOrder.Ascending, Dates))
        Assert.Equal({Dates(0), Dates(2), Dates(1)}, Order(SortOrder.Descending, Dates))
        ' Compared as text, 100 and 10 would come before 9; numbers compare by value.
        Assert.Equal({"9", "10", "100"}, Order(SortOrder.Ascending, "100", "9", "10"))
        Assert.Equal({"100", "10", "9"}, Order(SortOrder.Descending, "9", "100", "10"))
        ' Fractions keep their order, and numbers past the Integer range sort too.
        Assert.Equal({"1.2", "1.4", "3000000000"}, Order(SortOrder.Ascending, "3000000000", "1.4", "1.2"))
        Assert.Equal({"3000000000", "1.4", "1.2"}, Order(SortOrder.Descending, "1.2", "3000000000", "1.4"))
        ' Text, and cells of different kinds, compare as text.
        Assert.Equal({"10", "apple", "Pear"}, Order(SortOrder.Ascending, "Pear", "10", "apple"))
        Assert.Equal({"Pear", "apple", "10"}, Order(SortOrder.Descending, "apple", "Pear", "10"))
        ' A row without the column sorts as empty text.
        Assert.True(New ListViewSort(1, SortOrder.Ascending).Compare(New ListViewItem("Row"), New ListViewItem({"Row", "a"})) < 0)
    End Sub

End Class
