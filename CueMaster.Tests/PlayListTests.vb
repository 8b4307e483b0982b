''' <summary>
''' Points ModuleXML at a fresh data folder for each test. The tests then drive the playlist forms
''' through Dialogs, or call the XML and sort modules directly. They check the captured captions and
''' message boxes, and the rows read back from PlayLists.xml.
''' </summary>
Public Class PlayListTests

    Private Shared Function Fill(ByVal Name As String, ByVal Show As String) As Action(Of Form)
        Return Sub(Dialog)
                   Dim AddPlayList As FormAddPlayList = Dialog
                   AddPlayList.PlayListNametxt.Text = Name
                   AddPlayList.PlayListShowtxt.Text = Show
                   ' Save either stores the playlist or shows an error box that the timer answers;
                   ' setting Cancel afterwards closes the form in both cases.
                   AddPlayList.Savecmd.PerformClick()
                   AddPlayList.DialogResult = DialogResult.Cancel
               End Sub
    End Function

    <Fact>
    Public Sub NewPlaylistIsAddedOnceAndNeedsAName()
        Dialogs.NewDataFolder()

        Dim Created = Dialogs.FromMain(Function(Main) Main.NewPlayListcmd, Fill("Alpha", "Show A"))
        ' Shown directly, so entry 0 is the form's caption and entry 1 the message box.
        Dim Unnamed = Dialogs.Show(New FormAddPlayList, Fill("", "Show B"))
        Dim Repeated = Dialogs.Show(New FormAddPlayList, Fill("Alpha", "Show C"))

        Assert.Equal({"Create New Playlist", "Play List created: You New Play List has been created"}, Created)
        Assert.Equal("Play List Name Error: Please enter a name for your Play List", Unnamed(1))
        Assert.Equal("Play List Name Error: A Play List with this Name Already Exists, please choose another name for your Play List", Repeated(1))
        Dim Rows As DataRowCollection = ModuleXML.XMLReadPlayLists().Tables(0).Rows
        ' Only the first save reached the file: the nameless and duplicate attempts added no row.
        Assert.Equal(1, Rows.Count)
        Assert.Equal({"Alpha", "Show A", "0"}, Rows(0).ItemArray)
    End Sub

    <Fact>
    Public Sub SetupPlaylistOpensTheChosenPlaylistWithItsShow()
        Dialogs.NewDataFolder()
        ' Added out of name order, to show that the choose form sorts them.
        ModuleXML.XMLAddToPlayLists("Beta", "Show B")
        ModuleXML.XMLAddToPlayLists("Alpha", "Show A")
        ModuleXML.XMLAddToPlayLists("Gamma", "Show C")
        Dim Names As String() = Nothing
        Dim Show As String = Nothing

        Dim Shown = Dialogs.FromMain(Function(Main) Main.SetupPlayListcmd,
                                     Sub(Dialog)
                                         Dim Choose As FormChoosePlayList = Dialog
                                         Names = Choose.PlayLists.Items.Cast(Of String).ToArray()
                                         ' Opened first with nothing selected, which gives the
                                         ' error box at Shown(1); once sorted, index 2 is Gamma.
                                         Choose.Opencmd.PerformClick()
                                         Choose.PlayLists.SelectedIndex = 2
                                         Choose.Opencmd.PerformClick()
                                     End Sub,
                                     Sub(Dialog)
                                         ' The second answer goes to the setup form that opening
                                         ' Gamma brings up.
                                         Show = CType(Dialog, FormSetupPlayList).PlayListShowtxt.Text
                                         Dialog.Close()
                                     End Sub)

        Assert.Equal({"Alpha", "Beta", "Gamma"}, Names)
        Assert.Equal("Playlist Error: Please choose a PlayList", Shown(1))
        Assert.Equal("Gamma", ModuleXML.CurrentPlayList.PlayListName)
        Assert.Equal("Show C", Show)
    End Sub

    <Fact>
    Public Sub SetupPlaylistWithNoPlaylistsSaysSo()
        Dialogs.NewDataFolder()

        ' No answers are needed: the choose form shows its message and closes itself while
        ' loading.
        Dim Shown = Dialogs.FromMain(Function(Main) Main.SetupPlayListcmd)

        Assert.Equal("No Playlists: Sorry there are no playlists in the system, please add a playlist", Shown.Last())
    End Sub

    <Fact>
    Public Sub SortingPlaylistsByNameKeepsEachRowWhole()
        Dialogs.NewDataFolder()
        ModuleXML.XMLAddToPlayLists("Gamma", "Show C")
        ModuleXML.XMLAddToPlayLists("Alpha", "Show A")
        ModuleXML.XMLAddToPlayLists("Beta", "Show B")
        Dim PlayLists As DataSet = ModuleXML.XMLReadPlayLists()

        ' Rows go in as Gamma, Alpha, Beta; after sorting, each name must still sit beside its own
        ' show.
        ModuleSortandFind.XMLSort(PlayLists, 0, 3)

        Assert.Equal({"Alpha Show A", "Beta Show B", "Gamma Show C"}, PlayLists.Tables(0).Rows.Cast(Of DataRow).Select(Function(Row) Row(0) & " " & Row(1)))
    End Sub
End Class
