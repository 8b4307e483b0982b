' Gives a play/pause, stop, track-cue and eject panel over the HouseCD player, keeping the play
' button's caption in step with the player's status. A timer refreshes a track readout whose mode
' the display button toggles. Ejecting resets the player and replaces it with a fresh one before
' the form closes.
Option Strict On
Option Explicit On 
Public Class FormHouseMusic

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Enum Display
        TrackRemain = 0
        TrackDuration = 1
        CDRemain = 2
        CDDuration = 3
    End Enum
    ''' <summary>
    ''' Starts at TrackRemain, the enum's zero value, so the readout shows time left until the
    ''' display button is first pressed.
    ''' </summary>
    Dim DisplayType As Display

    Private Sub FormHouseMusic_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A status other than these three leaves the caption as it is.
        If HouseCD.Status = CDPlayer.PlayStatus.Playing Then
            Media1Playcmd.Text = "PAUSE"
        ElseIf HouseCD.Status = CDPlayer.PlayStatus.Paused Or HouseCD.Status = CDPlayer.PlayStatus.Stopped Then
            Media1Playcmd.Text = "PLAY"
        End If
    End Sub
    Private Sub Media1Playcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Media1Playcmd.Click
        ' The caption names the action the next click will take, so it is flipped to match the
        ' status just set.
        If HouseCD.Status = CDPlayer.PlayStatus.Playing Then
            HouseCD.Pause()
            Media1Playcmd.Text = "PLAY"
        ElseIf HouseCD.Status = CDPlayer.PlayStatus.Paused Or HouseCD.Status = CDPlayer.PlayStatus.Stopped Then
            HouseCD.Play()
            Media1Playcmd.Text = "PAUSE"
        End If
    End Sub
    Private Sub Media1Stopcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Media1Stopcmd.Click
        HouseCD.StopPlay()
        Media1Playcmd.Text = "PLAY"
    End Sub
    Private Sub Media1CueNextcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Media1CueNextcmd.Click
        HouseCD.NextTrack()
        ' Cueing the next track sets the caption to PLAY, while cueing the previous track leaves
        ' it unchanged.
        Media1Playcmd.Text = "PLAY"
    End Sub
    Private Sub Media1CuePreviouscmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Media1CuePreviouscmd.Click
        HouseCD.PreviousTrack()
    End Sub
    Private Sub CDTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CDTimer.Tick
        ' Only the two track modes write the readout; in either CD mode the text keeps its last
        ' value.
        Select Case DisplayType
            Case Display.TrackDuration
                CDtxt.Text = "TRACK " & HouseCD.CurrentTrack & " " & HouseCD.TrackDuration
            Case Display.TrackRemain
                CDtxt.Text = "TRACK " & HouseCD.CurrentTrack & " -" & HouseCD.TrackRemain
        End Select
    End Sub
    Private Sub Displaycmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Displaycmd.Click
        ' Switches only between the two track modes; in a CD mode a click changes nothing.
        Select Case DisplayType
            Case Display.TrackDuration
                DisplayType = Display.TrackRemain
            Case Display.TrackRemain
                DisplayType = Display.TrackDuration
        End Select
    End Sub
    Private Sub Ejectcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ejectcmd.Click
        HouseCD.Eject()
        HouseCD.Reset()
        ' The old player is reset and replaced, so later use starts from a new CDPlayer.
        HouseCD = New CDPlayer
        Me.Close()
    End Sub
End Class
