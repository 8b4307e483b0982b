''' <summary>
''' The house music CD, played through the Multimedia MCI control, late bound. Times are read in
''' milliseconds from the start of the disc.
''' </summary>
Public Class CDPlayer

    Public Enum PlayStatus
        Playing
        Paused
        Stopped
    End Enum

    Private MCI As Object = CreateObject("MCI.MMControl")

    ''' <summary>
    ''' Opens the drive that FormHouseMusicDrive saved, if any.
    ''' </summary>
    Public Sub New()
        Dim Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\\WELRAVEX\\CSMD")
        CurrentDrive = Key.GetValue("CurrentDrive", "")
        Key.Close()
    End Sub

    Private c_CurrentDrive As String
    Public Property CurrentDrive() As String
        Get
            CurrentDrive = c_CurrentDrive
        End Get
        Set(ByVal Value As String)
            MCI.Command = "Close"
            c_CurrentDrive = Value
            MCI.DeviceType = "CDAudio"
            MCI.FileName = Value
            MCI.TimeFormat = 0
            MCI.Command = "Open"
        End Set
    End Property

    ''' <summary>
    ''' MCI modes: 526 playing, 529 paused; every other mode counts as stopped.
    ''' </summary>
    Public ReadOnly Property Status() As PlayStatus
        Get
            Select Case MCI.Mode
                Case 526 : Status = PlayStatus.Playing
                Case 529 : Status = PlayStatus.Paused
                Case Else : Status = PlayStatus.Stopped
            End Select
        End Get
    End Property

    ''' <summary>
    ''' The last track that starts at or before the position; 0 with no disc. It is left selected
    ''' in the control for TrackPosition and TrackLength.
    ''' </summary>
    Public ReadOnly Property CurrentTrack() As Integer
        Get
            Dim Position As Integer = MCI.Position
            Dim Track As Integer
            CurrentTrack = 0
            For Track = 1 To MCI.Tracks
                MCI.Track = Track
                If MCI.TrackPosition <= Position Then CurrentTrack = Track
            Next
            MCI.Track = CurrentTrack
        End Get
    End Property

    Public ReadOnly Property TrackDuration() As String
        Get
            If CurrentTrack = 0 Then Return ConvertToTime(0)
            TrackDuration = ConvertToTime(MCI.TrackLength \ 1000)
        End Get
    End Property

    Public ReadOnly Property TrackRemain() As String
        Get
            If CurrentTrack = 0 Then Return ConvertToTime(0)
            TrackRemain = ConvertToTime((MCI.TrackPosition + MCI.TrackLength - MCI.Position) \ 1000)
        End Get
    End Property

    Public Sub Play()
        MCI.Command = "Play"
    End Sub

    Public Sub Pause()
        MCI.Command = "Pause"
    End Sub

    Public Sub StopPlay()
        MCI.Command = "Stop"
    End Sub

    Public Sub NextTrack()
        MCI.Command = "Next"
    End Sub

    Public Sub PreviousTrack()
        MCI.Command = "Prev"
    End Sub

    Public Sub Eject()
        MCI.Command = "Eject"
    End Sub

    ''' <summary>
    ''' Lets go of the drive, so that a new CDPlayer can open it.
    ''' </summary>
    Public Sub Reset()
        MCI.Command = "Close"
    End Sub
End Class
