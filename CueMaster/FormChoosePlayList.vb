''' <summary>
''' Lets the user pick a stored playlist: on load it reads the playlists, filters them through
''' XMLRemoveDeleted, sorts them by PLAYLISTNAME and lists the names. Open returns OK only when a
''' name is selected, Cancel returns Cancel, and an empty list closes the form with a message.
''' </summary>
Public Class FormChoosePlayList
    'Choose PlayList Form - lets the user pick one of the stored playlists

    Private Sub FormChoosePlayList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'This function allows the program to load up the playlists
        Dim DV1 As New DataView
        Dim DS As DataSet
        Dim XLoop1 As Integer

        DS = XMLReadPlayLists()
        XMLRemoveDeleted(DS, 2)
      
        DV1.Table = DS.Tables(0)
        
        DV1.Sort = "PLAYLISTNAME"

        For XLoop1 = 0 To DV1.Count - 1
            PlayLists.Items.Add(DV1(XLoop1)("PLAYLISTNAME"))


        Next

        ' After the loop, XLoop1 equals DV1.Count, for example 3 for three playlists, so it stays
        ' 0 only when no rows survived the filtering.
        If XLoop1 = 0 Then
            MsgBox("Sorry there are no playlists in the system, please add a playlist", MsgBoxStyle.Critical, "No Playlists")
            Me.Close()
        End If

    End Sub

    Private Sub Opencmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Opencmd.Click

        Try
            ' SelectedIndex is -1 when nothing is chosen, so the dialog stays open.
            If PlayLists.SelectedIndex >= 0 Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK

            Else

                MsgBox("Please choose a PlayList", MsgBoxStyle.Critical, "Playlist Error")
            End If

        Catch ex As Exception

            MsgBox("Error")

        End Try
    End Sub

    Private Sub Cancelcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelcmd.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub


End Class
