' Lets the user view and reorder the tracks of CurrentPlayList, and add, edit, delete and save
' them. LoadTracks reloads the playlist into the Tracks grid of names and orders, and
' LoadTrackstoList shows each name at the list position given by its order. The move buttons only
' swap orders inside Tracks. UpdateTrackOrders copies those orders back into CurrentPlayList by
' row index, so Tracks rows must stay aligned with playlist indices.
Imports C1.Win.C1FlexGrid.Util
Imports C1.Win.C1FlexGrid
Imports C1.Win.C1List

Public Class FormSetupPlayList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub FormSetupPlayList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LoadTracks()

        PlayListNametxt.Text = CurrentPlayList.PlayListName
        PlayListShowtxt.Text = CurrentPlayList.PlayListShow
    End Sub


    Private Sub Addcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Addcmd.Click
        Dim FormAddTrack As New FormAddTrack
        FormAddTrack.Add = True
        ' Only a Yes result reloads, so a cancelled add leaves the list as it was.
        If (FormAddTrack.ShowDialog() = Windows.Forms.DialogResult.Yes) Then
            LoadTracks()
        End If
        FormAddTrack.Dispose()
    End Sub

    ''' <summary>
    ''' Column 0 holds the name, column 1 the 1-based order as edited here, and column 2 the order
    ''' as loaded. Arrays are sized Count+1 rows, so the last row stays empty and every loop stops
    ''' at Tracks.Length / 3 - 2, which is Count - 1; with 3 tracks, Length is 12 and the loop runs
    ''' 0 to 2.
    ''' </summary>
    Private Tracks(,) As String = New String(0, 0) {}
    Sub LoadTracks()
        Dim i As Integer
        Dim Track As ClassTrack

        CurrentPlayList.LoadPlayList()
        Tracks = New String(CurrentPlayList.Count, 2) {}

        For i = 0 To (CurrentPlayList.Count - 1)
            Track = CurrentPlayList(i)
            Tracks(i, 0) = Track.TrackName
            Tracks(i, 1) = CStr(Track.TrackOrder)
            Tracks(i, 2) = CStr(Track.TrackOrder)
        Next

        LoadTrackstoList()
    End Sub

    Sub LoadTrackstoList()
        PlayList.Items.Clear()

        Dim j As Integer

        ' One blank placeholder per track, so names can then be assigned by position in any order.
        For j = 0 To (Tracks.Length / 3) - 2
            PlayList.Items.Add(" ")
        Next


        For j = 0 To (Tracks.Length / 3) - 2
            Try
                ' Order 3 goes to index 2. An order that isn't a number or falls outside the list
                ' throws and is swallowed, leaving that slot blank.
                PlayList.Items((CDbl((Tracks(j, 1)))) - 1) = (Tracks(j, 0))
            Catch ex As Exception
            End Try
        Next

    End Sub

    Private Sub Savecmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Savecmd.Click
        ' Copy the edited orders into the playlist before saving, then reload it in play order.
        UpdateTrackOrders()
        CurrentPlayList.SavePlaylist()
        LoadTracks()
    End Sub

    Private Sub MoveDowncmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveDowncmd.Click
        Dim i As Integer

        If PlayList.SelectedIndex >= 0 And PlayList.SelectedIndex <> (PlayList.Items.Count() - 1) Then
            For i = 0 To (Tracks.Length / 3) - 2
                Select Case (Tracks(i, 1))

                    ' Swaps the selected track's order with the next one: with index 2 selected,
                    ' order 3 becomes 4 and order 4 becomes 3.
                    Case CStr(PlayList.SelectedIndex + 1)
                        Tracks(i, 1) = CStr(CDbl(Tracks(i, 1)) + 1)

                    Case CStr(PlayList.SelectedIndex + 2)
                        Tracks(i, 1) = CStr(CDbl(Tracks(i, 1)) - 1)

                End Select
            Next
            Dim SelectedTrack As Integer = PlayList.SelectedIndex
            LoadTrackstoList()
            ' Reselects the moved track at its new position, since the list was rebuilt.
            PlayList.SelectedIndex = SelectedTrack + 1
        End If
    End Sub

    Private Sub MoveUpcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MoveUpcmd.Click
        Dim i As Integer

        If PlayList.SelectedIndex > 0 Then
            For i = 0 To (Tracks.Length / 3) - 2
                Select Case (Tracks(i, 1))

                    ' Mirror of move down: with index 2 selected, order 3 becomes 2 and order 2
                    ' becomes 3.
                    Case CStr(PlayList.SelectedIndex + 1)
                        Tracks(i, 1) = CStr(PlayList.SelectedIndex)

                    Case CStr(PlayList.SelectedIndex)
                        Tracks(i, 1) = CStr(PlayList.SelectedIndex + 1)

                End Select
            Next
            Dim SelectedTrack As Integer = PlayList.SelectedIndex
            LoadTrackstoList()
            PlayList.SelectedIndex = SelectedTrack - 1
        End If
    End Sub


    Private Sub UpdateTrackOrders()
        Dim i As Integer

        For i = 0 To (Tracks.Length / 3) - 2
            ' Row i was filled from CurrentPlayList(i), so the row index matches the playlist
            ' index.
            CurrentPlayList(i).TrackOrder = (CInt(Tracks(i, 1)))
        Next

    End Sub


    Private Sub EditTrackcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditTrackcmd.Click
        Dim FormEditTrack As New FormAddTrack
        Dim i As Integer

        FormEditTrack.Add = False


        Dim Flag As Boolean

        ' Finds the row whose order equals the selected position plus one, comparing the string
        ' with a number through late conversion. TrackID is the row index, not the order; with
        ' nothing selected no row matches and TrackID keeps its default.
        While i < CurrentPlayList.PlayListTracks And Flag = False

            If (Tracks(i, 1) = PlayList.SelectedIndex + 1) Then
                FormEditTrack.TrackID = i
                Flag = True

            End If
            i += 1
        End While

        FormEditTrack.ShowDialog()
        FormEditTrack.Dispose()
    End Sub

    Private Sub Closecmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Closecmd.Click
        Me.Close()
    End Sub

    Private Sub Deletecmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Deletecmd.Click
        Dim i As Integer
        Dim Flag As Boolean
        Dim TrackName As String
        Dim TrackID As Integer

        If PlayList.SelectedIndex >= 0 Then
            ' Same search as the edit button, also taking the name so DeleteTrack receives both.
            While i < CurrentPlayList.PlayListTracks And Flag = False

                If (Tracks(i, 1) = PlayList.SelectedIndex + 1) Then
                    TrackID = i
                    TrackName = Tracks(i, 0)
                    Flag = True

                End If
                i += 1
            End While
        End If

        CurrentPlayList.DeleteTrack(TrackID, TrackName, CurrentPlayList.PlayListName)
        CurrentPlayList.SavePlaylist()
        LoadTracks()

        ' Writes the freshly loaded orders back into the playlist, then reloads again to refresh
        ' the grid and list.
        UpdateTrackOrders()
        LoadTracks()
    End Sub

End Class
