''' <summary>
''' Sets up a playlist named Show in a fresh data folder. The first test adds, edits, moves, saves
''' and deletes tracks through the setup form, then checks Tracks.xml and a reloaded playlist. The
''' second test fills a playlist and checks that one more track is refused.
''' </summary>
Public Class TrackTests

    ''' <summary>
    ''' Answers Add Track: saves with no file and with no name first, then with both. The file comes
    ''' from the file picker, opened on the name it was given.
    ''' </summary>
    Private Shared Function AddTrack(ByVal Name As String, ByVal TrackFile As String) As Action(Of Form)
        ' Each failed save shows an error box that the timer answers; the file picker is a form of
        ' its own, answered by the next answer in the list.
        Return Sub(Dialog)
                   Dim Add As FormAddTrack = Dialog
                   Add.TrackNametxt.Text = Name
                   Add.Savecmd.PerformClick()
                   Add.OpenFileDialog.FileName = TrackFile
                   Add.OpenFilecmd.PerformClick()
                   Add.TrackNametxt.Text = ""
                   Add.Savecmd.PerformClick()
                   Add.TrackNametxt.Text = Name
                   ' The cue carries the name's length, e.g. Intro gives Q5 and Bow gives Q3.
                   Add.Cuetxt.Text = "Q" & Name.Length
                   Add.Savecmd.PerformClick()
                   ' A refused save leaves the form open, so a name used a second time is retried
                   ' with 2 added.
                   If Add.DialogResult <> DialogResult.Yes Then
                       Add.TrackNametxt.Text = Name & " 2"
                       Add.Savecmd.PerformClick()
                   End If
               End Sub
    End Function

    <Fact>
    Public Sub TracksAreAddedEditedMovedSavedAndDeleted()
        Dim Folder As String = Dialogs.NewDataFolder()
        ModuleXML.XMLAddToPlayLists("Show", "Matinee")
        ModuleXML.CurrentPlayList = New ClassPlayList With {.PlayListName = "Show"}
        Dim Listed As New List(Of String())
        Dim Setup As New FormSetupPlayList
        ' Accepting the picker keeps the FileName that was set before it opened.
        Dim Open As Action(Of Form) = Sub(Picker) Picker.AcceptButton.PerformClick()
        For Each Name As String In {"intro.wav", "walkout.wav", "bow.wav"}
            ' Empty files, with their handles closed at once, so the picker can find them.
            File.Create(Path.Combine(Folder, Name)).Dispose()
        Next

        Dim Shown = Dialogs.Show(Setup,
            Sub(Dialog)
                Setup.Addcmd.PerformClick()
                Setup.Addcmd.PerformClick()
                Setup.Addcmd.PerformClick()
                ' Index 1 is Intro 2, the track whose cue the edit answer changes to Q9.
                Setup.PlayList.SelectedIndex = 1
                Setup.EditTrackcmd.PerformClick()
                Setup.PlayList.SelectedIndex = 2
                ' Moving Bow up gives Intro, Bow, Intro 2; deleting index 0 after saving then
                ' removes Intro.
                Setup.MoveUpcmd.PerformClick()
                Listed.Add(Setup.PlayList.Items.Cast(Of String).ToArray())
                Setup.Savecmd.PerformClick()
                Setup.PlayList.SelectedIndex = 0
                Setup.Deletecmd.PerformClick()
                Listed.Add(Setup.PlayList.Items.Cast(Of String).ToArray())
                Setup.Close()
            End Sub,
            AddTrack("Intro", Path.Combine(Folder, "intro.wav")), Open,
            AddTrack("Intro", Path.Combine(Folder, "walkout.wav")), Open,
            AddTrack("Bow", Path.Combine(Folder, "bow.wav")), Open,
            Sub(Dialog)
                Dim Edit As FormAddTrack = Dialog
                ' Cancelling the file picker keeps the track's file.
                Edit.OpenFilecmd.PerformClick()
                Edit.Cuetxt.Text = "Q9"
                Edit.Savecmd.PerformClick()
            End Sub)

        ' The setup caption, the Add Track caption, the missing-file box, the picker's caption,
        ' then the missing-name box.
        Assert.Equal({"Setup Playlist", "Add Track", "Filename Error: The Track must have a file associated to it.", "Open",
                      "Track Name Error: You must provide a name for the Track."}, Shown.Take(5))
        Assert.Contains("Track Repetition: You already have a track with the same Track Name, change the Track Name to Add the Track.", Shown)
        Assert.Equal({"Intro", "Bow", "Intro 2"}, Listed(0))
        Assert.Equal({"Bow", "Intro 2"}, Listed(1))

        ' The tracks left close up in the order that was saved; the deleted track stays deleted.
        Dim Rows As DataRowCollection = ModuleXML.XMLReadTracks().Tables(0).Rows
        Assert.Equal({"Intro 01 0 1", "Intro 2 02 0 0", "Bow 01 0 0"}, Rows.Cast(Of DataRow).Select(Function(Row) String.Join(" ", Row("TRACKNAME"), Row("ORDER"), Row("INPOINT"), Row("DELETED"))))
        Dim Reloaded As New ClassPlayList With {.PlayListName = "Show"}
        Reloaded.LoadPlayList()
        Assert.Equal({"Bow", "Intro 2"}, Reloaded.Cast(Of ClassTrack).Select(Function(Track) Track.TrackName))
        ' Intro 2 keeps the file from the second add, and the edit's Q9 has replaced Q5.
        Assert.Equal(Path.Combine(Folder, "walkout.wav"), Reloaded(1).TrackFileName)
        Assert.Equal("Q9", Reloaded(1).TrackCue)
    End Sub

    <Fact>
    Public Sub FullPlaylistTakesNoMoreTracks()
        Dialogs.NewDataFolder()
        Dim Full As New ClassPlayList With {.PlayListName = "Show"}
        ' AddTrack fills the playlist in memory only, as the empty Tracks.xml at the end shows.
        For Count As Integer = 1 To 99
            Full.AddTrack(New ClassTrack)
        Next
        Dim Refused As Boolean

        ' AddNewTrack returns True when it refuses the track, and shows the Playlist Full box.
        Dim Shown = Dialogs.Run(Sub() Refused = Full.AddNewTrack(New ClassTrack With {.TrackName = "Encore", .TrackFileName = "encore.wav"}))

        Assert.True(Refused)
        Assert.Equal({"Playlist Full: The Playlist you are trying to Add a Track to is already full, please create another Playlist."}, Shown)
        Assert.Equal(0, ModuleXML.XMLReadTracks().Tables(0).Rows.Count)
    End Sub
End Class
