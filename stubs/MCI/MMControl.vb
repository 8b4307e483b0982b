' Stand-in for the Multimedia MCI control (ProgId MCI.MMControl) and the CD drive behind it, with
' only the members CueMaster calls. An audio CD is what Windows shows of one: a drive whose root
' holds Track01.cda, Track02.cda and so on, 44-byte RIFF "CDDA" files whose 32-bit value at byte 32
' is the track's length in frames, 75 to a second. Playing moves the position with the clock and
' makes no sound. Times are in milliseconds (TimeFormat 0).
<ProgId("MCI.MMControl")>
Public Class MMControl
    Private Const ModeNotOpen As Integer = 524
    Private Const ModeStopped As Integer = 525
    Private Const ModePlaying As Integer = 526
    Private Const ModePaused As Integer = 529
    Private Const ModeOpen As Integer = 530

    Public DeviceType As String
    Public FileName As String
    Public TimeFormat As Integer
    ''' <summary>
    ''' The track that TrackPosition and TrackLength tell of, counted from 1.
    ''' </summary>
    Public Track As Integer

    Private Lengths As New List(Of Integer)
    Private CurrentMode As Integer = ModeNotOpen
    Private CurrentPosition As Integer
    Private Clock As New Diagnostics.Stopwatch

    Public ReadOnly Property Mode() As Integer
        Get
            MoveWithClock()
            Return CurrentMode
        End Get
    End Property

    Public ReadOnly Property Position() As Integer
        Get
            MoveWithClock()
            Return CurrentPosition
        End Get
    End Property

    Public ReadOnly Property Tracks() As Integer
        Get
            Return Lengths.Count
        End Get
    End Property

    Public ReadOnly Property TrackLength() As Integer
        Get
            Return Lengths(Track - 1)
        End Get
    End Property

    Public ReadOnly Property TrackPosition() As Integer
        Get
            Return Lengths.Take(Track - 1).Sum()
        End Get
    End Property

    Public WriteOnly Property Command() As String
        Set(ByVal Value As String)
            MoveWithClock()
            Select Case Value
                Case "Open"
                    Lengths.Clear()
                    If Directory.Exists(FileName) Then
                        For Each TrackFile As String In Directory.GetFiles(FileName, "Track*.cda").OrderBy(Function(Name) Name)
                            Lengths.Add(BitConverter.ToInt32(File.ReadAllBytes(TrackFile), 32) * 1000 \ 75)
                        Next
                    End If
                    Seek(0, ModeStopped)
                Case "Close"
                    Lengths.Clear()
                    Seek(0, ModeNotOpen)
                Case "Eject"
                    Lengths.Clear()
                    Seek(0, ModeOpen)
                Case "Play"
                    If CurrentPosition < Lengths.Sum() Then
                        CurrentMode = ModePlaying
                        Clock.Restart()
                    End If
                Case "Pause"
                    If CurrentMode = ModePlaying Then CurrentMode = ModePaused
                Case "Stop"
                    If CurrentMode = ModePlaying Or CurrentMode = ModePaused Then CurrentMode = ModeStopped
                Case "Next"
                    If TrackAt(CurrentPosition) < Lengths.Count Then Seek(Lengths.Take(TrackAt(CurrentPosition)).Sum(), ModeStopped)
                Case "Prev"
                    ' Within three seconds of a track's start this goes to the track before.
                    Dim Start As Integer = Lengths.Take(TrackAt(CurrentPosition) - 1).Sum()
                    If CurrentPosition - Start < 3000 And TrackAt(CurrentPosition) > 1 Then
                        Start = Lengths.Take(TrackAt(CurrentPosition) - 2).Sum()
                    End If
                    If Lengths.Count > 0 Then Seek(Start, ModeStopped)
            End Select
        End Set
    End Property

    ''' <summary>
    ''' The track holding a position, counted from 1; 0 with no disc.
    ''' </summary>
    Private Function TrackAt(ByVal Position As Integer) As Integer
        Dim Ends As Integer = 0
        For Index As Integer = 0 To Lengths.Count - 1
            Ends += Lengths(Index)
            If Position < Ends Then Return Index + 1
        Next
        Return Lengths.Count
    End Function

    Private Sub Seek(ByVal NewPosition As Integer, ByVal NewMode As Integer)
        CurrentPosition = NewPosition
        CurrentMode = NewMode
    End Sub

    ''' <summary>
    ''' While playing, the position runs on with the clock, into the next track at a track's end,
    ''' and stops at the disc's end.
    ''' </summary>
    Private Sub MoveWithClock()
        If CurrentMode = ModePlaying Then
            CurrentPosition += CInt(Clock.ElapsedMilliseconds)
            Clock.Restart()
            If CurrentPosition >= Lengths.Sum() Then Seek(Lengths.Sum(), ModeStopped)
        End If
    End Sub
End Class
