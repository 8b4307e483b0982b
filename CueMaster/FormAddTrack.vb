' Adds a new track to CurrentPlayList or edits an existing one, chosen by Add and by TrackID,
' which callers set before showing the form. On load, edit mode copies the track at TrackID into
' the boxes. Save either fills a new track and passes it to AddNewTrack, or writes the boxes back
' into the existing track and saves the playlist. Setting DialogResult to Yes or Cancel closes the
' form for the caller.
Partial Public Class FormAddTrack

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

	Private Sub OpenFilecmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFilecmd.Click
		' If the dialog is cancelled, the track's file name and the box are left as they were.
		If OpenFileDialog.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
		NewTrack.TrackFileName = OpenFileDialog.FileName
		Tracktxt.Text = NewTrack.TrackFileName
	End Sub
	''' <summary>
	''' OpenFilecmd_Click sets the file name; Savecmd_Click sets the other fields, but only in add
	''' mode.
	''' </summary>
	Dim NewTrack As New ClassTrack
	Public Add As Boolean
	Public TrackID As Integer

    Private Sub Savecmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Savecmd.Click
		' If this is an add form assign new values to track
		If Add Then
            With NewTrack
                .TrackName = Trim(TrackNametxt.Text)
                ' Val reads the leading number and gives 0 for empty or non-numeric text, so "12a"
                ' becomes 12.
                .TrackLevel = CInt(Val((Trim(TrackLeveltxt.Text))))
                .PageNumber = CInt(Val(Trim(PageNumbertxt.Text)))
                .TrackCue = Trim(Cuetxt.Text)
            End With

            'add track to list
            If CurrentPlayList.AddNewTrack(NewTrack) = False Then
                Me.DialogResult = Windows.Forms.DialogResult.Yes
            End If
            Exit Sub
        End If

        ' If this is an edit form
        Dim EditTrack As ClassTrack = CurrentPlayList(TrackID)

        With EditTrack
            ' TrackName is not written back, because LoadTrack makes its box read-only.
            .TrackFileName = Trim(Tracktxt.Text)
            .TrackLevel = CInt(Val((Trim(TrackLeveltxt.Text))))
            .PageNumber = CInt(Val(Trim(PageNumbertxt.Text)))
            .TrackCue = Trim(Cuetxt.Text)
        End With

        'save the playlist
        CurrentPlayList.SavePlaylist()
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Exit Sub
	End Sub

	Private Sub FormAddTrack_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
		If Add = True Then
            Me.Text = "Add Track"
        Else
            Me.Text = "Edit Track"
            LoadTrack()
        End If
	End Sub

	Private Sub LoadTrack()
		' This is called if EDIT
		Dim EditTrack As ClassTrack = CurrentPlayList(TrackID)

        With EditTrack
            Tracktxt.Text = Trim(.TrackFileName)
            TrackNametxt.Text = Trim(.TrackName)
            TrackNametxt.ReadOnly = True
            TrackLeveltxt.Text = Trim(CStr(.TrackLevel))
            PageNumbertxt.Text = Trim(CStr(.PageNumber))
            Cuetxt.Text = Trim(.TrackCue)
        End With
    End Sub

    Private Sub Cancelcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelcmd.Click

        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
