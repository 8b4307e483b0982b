''' <summary>
''' Represents one playlist as an in-memory collection of track objects that mirrors rows in the
''' tracks XML data through ModuleXML helpers. LoadPlayList rebuilds the collection from this
''' playlist's non-deleted tracks, sorted by their order column, and needs PlayListName set first.
''' AddNewTrack checks the new track and adds a stored row before adding it in memory. SavePlaylist
''' copies in-memory values back over matching rows, and DeleteTrack flags a row as deleted and
''' renumbers the later tracks. Memory and storage are matched by playlist name plus track name.
''' </summary>
Public Class ClassPlayList
    Inherits CollectionBase

    Private c_PlayListTracks As Integer
    Public ReadOnly Property PlayListTracks() As Integer
        Get
            ' Counts tracks in the in-memory collection, not stored rows; AddNewTrack's 99-track
            ' limit relies on it.
            PlayListTracks = List.Count
        End Get
    End Property

    Private c_PlayListName As String
    Public Property PlayListName() As String
        Get
            PlayListName = c_PlayListName
        End Get
        Set(ByVal Value As String)
            c_PlayListName = Value
        End Set
    End Property

    Private c_PlayListShow As String
    Public Property PlayListShow() As String
        Get
            PlayListShow = c_PlayListShow
        End Get
        Set(ByVal Value As String)
            c_PlayListShow = Value
        End Set
    End Property

    ''' <summary>
    ''' Returns True when it rejects the track after a message box and False when it adds the track,
    ''' so callers test for True to detect failure. The checks run in this order: playlist full,
    ''' missing file name, missing track name, duplicate name.
    ''' </summary>
    Public Function AddNewTrack(ByVal NewTrack As CueMaster.ClassTrack) As Boolean
        Dim TracksDs As DataSet = XMLReadTracks()
        AddNewTrack = False
        If Me.PlayListTracks < 99 Then
            With NewTrack

                If .TrackFileName = "" Then
                    MsgBox("The Track must have a file associated to it.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Filename Error")
                    AddNewTrack = True
                ElseIf .TrackName = "" Then
                    MsgBox("You must provide a name for the Track.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Track Name Error")
                    AddNewTrack = True
                Else
                    'REMOVE DELETED TRACKS AND TRACKS NOT IN PLAYLIST
                    XMLRemoveDeleted(TracksDs, 9)
                    XMLRemoveNonePlaylistTracks(TracksDs, Me.PlayListName)

                    ' The duplicate search covers column 0 of this playlist's non-deleted rows
                    ' only, so the same name may exist in another playlist or as a deleted row.
                    If XMLFind(TracksDs, 0, .TrackName) <> -1 Then
                        MsgBox("You already have a track with the same Track Name, change the Track Name to Add the Track.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Track Repetition")
                        AddNewTrack = True
                    Else
                        'RECORD NUMBER OF ROWS (TRACKS IN PLAYLIST) TO KNOW WHICH ORDER TO RECORD
                        Dim OrderText As String
                        ' Orders start at 1. With five tracks left after filtering, NewOrder is 6
                        ' and is stored as "06", and with eleven it is 12. The padding keeps a
                        ' text comparison of ORDER in numeric order below 100.
                        Dim NewOrder As Integer = TracksDs.Tables(0).Rows.Count + 1

                        If NewOrder <= 9 Then
                            OrderText = "0" & NewOrder
                        Else
                            OrderText = NewOrder
                        End If

                        XMLAddToTracks(.TrackName, .TrackFileName, Me.PlayListName, .TrackLevel, .TrackCue, .PageNumber, OrderText, .InPoint, .OutPoint)
                        AddTrack(NewTrack)
                    End If
                End If
            End With
        Else
            MsgBox("The Playlist you are trying to Add a Track to is already full, please create another Playlist.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Playlist Full")
            AddNewTrack = True
        End If
    End Function

    Public Sub AddTrack(ByVal NewTrack As ClassTrack)
        List.Add(NewTrack)
    End Sub

    Public Sub RemoveTrack(ByVal Index As Integer)
        List.RemoveAt(Index)
    End Sub

    Default Public Property Track(ByVal Index As Integer) As ClassTrack
        Get
            Track = List(Index)
        End Get
        Set(ByVal Value As ClassTrack)
            List(Index) = Value
        End Set
    End Property

    Public Function CreateNewPlayList() As Boolean
        'Checks for repeated playlist names and creates
        'a playlist object if neccessary
        Dim PlayLists As DataSet = XMLReadPlayLists()
        ' Returns True and stores the playlist only when no row has the trimmed name in column 0.
        ' The name is trimmed for the search but stored as given, and deleted rows are not
        ' filtered out before this search.
        If XMLFind(PlayLists, 0, Trim(Me.PlayListName)) = -1 Then
            XMLAddToPlayLists(Me.PlayListName, Me.PlayListShow)
            CreateNewPlayList = True
        Else
            CreateNewPlayList = False
        End If
    End Function

    Public Sub LoadPlayList()
        Dim Track As ClassTrack
        Dim SelectedItem As DataRow
        Dim i As Integer
        Dim PlayLists As DataSet = XMLReadPlayLists()
        Dim TracksDs As DataSet = XMLReadTracks()
        Dim SortedView As New DataView

        XMLRemoveDeleted(PlayLists, 2)

        XMLRemoveNonePlaylists(PlayLists, Me.PlayListName)

        ' Requires PlayListName to match a non-deleted playlist, since with no match Rows(0)
        ' raises an exception. If there are duplicates, only the first row supplies the show.
        SelectedItem = PlayLists.Tables(0).Rows(0)

        With Me

            ' Clearing first makes a repeated load replace the tracks rather than append them.
            .List.Clear()

            .PlayListShow = Trim(SelectedItem("PLAYLISTSHOW"))
            'REMOVE DELETED TRACKS AND NON PLAYLIST SPECIFIC TRACKS
            ModuleXML.XMLRemoveDeleted(TracksDs, 9)
            ModuleXML.XMLRemoveNonePlaylistTracks(TracksDs, Me.PlayListName)
            'ADD TO DATAVIEW AND SORT
            SortedView.Table = TracksDs.Tables(0)
            SortedView.Sort = "ORDER"


            For i = 0 To SortedView.Count - 1
                Track = New ClassTrack
                With Track
                    .PageNumber = SortedView.Item(i).Item("PAGE")
                    .TrackCue = SortedView.Item(i).Item("CUE")
                    .TrackFileName = SortedView.Item(i).Item("TRACKFILE")
                    .TrackLevel = SortedView.Item(i).Item("LEVEL")
                    .TrackName = SortedView.Item(i).Item("TRACKNAME")
                    .TrackOrder = SortedView.Item(i).Item("ORDER")
                    .InPoint = SortedView.Item(i).Item("INPOINT")
                    .OutPoint = SortedView.Item(i).Item("OUTPOINT")
                End With
                .AddTrack(Track)
            Next

        End With

    End Sub

    Public Sub SavePlaylist()
        'READS THE COLLECTION AND UPDATES THE APPROPRIATE TRACK ROWS WITH NEW VALUES
        Dim ii As Integer
        Dim Track As ClassTrack
        Dim TracksDs As DataSet = XMLReadTracks()
        Dim i As Integer
        ' Each in-memory track is matched to its row by playlist and current track name. A track
        ' whose name matches no row is skipped, and rows with no in-memory track stay as they
        ' were.
        For i = 0 To Me.PlayListTracks - 1
            Track = Me.Track(i)
            With Track
                ii = XMLFindTrack(TracksDs, Me.PlayListName, .TrackName)
                If ii <> -1 Then
                    TracksDs.Tables(0).Rows(ii).Item(0) = .TrackName
                    TracksDs.Tables(0).Rows(ii).Item(1) = .TrackFileName
                    TracksDs.Tables(0).Rows(ii).Item(2) = Me.PlayListName
                    TracksDs.Tables(0).Rows(ii).Item(3) = .TrackLevel
                    TracksDs.Tables(0).Rows(ii).Item(4) = .TrackCue
                    TracksDs.Tables(0).Rows(ii).Item(5) = .PageNumber
                    ' Order is padded the same way as in AddNewTrack, so 7 becomes "07".
                    If .TrackOrder <= 9 Then
                        TracksDs.Tables(0).Rows(ii).Item(6) = "0" & .TrackOrder
                    Else
                        TracksDs.Tables(0).Rows(ii).Item(6) = .TrackOrder
                    End If
                End If
            End With
        Next
        ' Nothing is filtered out here, so the written file keeps deleted rows and other
        ' playlists' tracks.
        TracksDs.WriteXml(FilePath & "\Tracks.xml")

        MsgBox("The Play List has now been succesfully Saved", MsgBoxStyle.OKOnly, "Play List Saved")
    End Sub

    ''' <summary>
    ''' Deleting only sets column 9 to "1", so the row stays in the file and later loads filter it
    ''' out. If the track is not found, the search returns -1 and indexing the row throws.
    ''' </summary>
    Public Sub DeleteTrack(ByVal TrackID As Integer, ByVal Track As String, ByVal Playlist As String)
        ' TrackID is the track's collection index, while the Track and Playlist names locate its
        ' stored row.
        Dim i As Integer

        'DELETE
        Dim TracksDS As DataSet = XMLReadTracks()

        'FIND TRACK
        i = XMLFindTrack(TracksDS, Playlist, Track)

        'MODIFY THE DELETED FIELD TO 1 (WHICH MEANS DELETED)
        TracksDS.Tables(0).Rows(i).Item(9) = "1"

        'UPDATE XML FILE
        TracksDS.WriteXml(ModuleXML.FilePath & "\Tracks.xml")


        'REORDER REMAINING TRACKS
        For i = TrackID + 1 To Me.PlayListTracks - 1
            ' Assumes each order equals its index plus one. Deleting index 2 of five tracks sets
            ' the tracks at indexes 3 and 4 to orders 3 and 4, and RemoveAt then shifts them to
            ' indexes 2 and 3. The new orders exist only in memory until SavePlaylist writes them.
            Me.Track(i).TrackOrder = i
        Next

        'DELETE FROM COLLECTION/ LISTBOX
        RemoveTrack(TrackID)

        'SHOW MESSAGE
        MsgBox("The Selected Track has been succesfully Deleted", MsgBoxStyle.OKOnly, "Track Deleted")


    End Sub
End Class
