''' <summary>
''' Holds one track's order, file name, display name, level, page number, cue text, notes and in and
''' out points as plain values read and written through properties. No setter checks or converts its
''' value, so any integer or string, including a negative number or Nothing, is stored as given.
''' Until set, the integer properties read 0 and the string properties read Nothing.
''' </summary>
Public Class ClassTrack

#Region "Variables"

    Private c_TrackOrder As Integer
        Public Property TrackOrder() As Integer
            Get
                Return c_TrackOrder
            End Get
            Set(ByVal Value As Integer)
                c_TrackOrder = Value
            End Set
        End Property

    Private c_TrackFileName As String
        Public Property TrackFileName() As String
            Get
                Return c_TrackFileName
            End Get
            Set(ByVal Value As String)
                c_TrackFileName = Value
            End Set
        End Property

    Private c_TrackName As String
        Public Property TrackName() As String
            Get
                Return c_TrackName
            End Get
            Set(ByVal Value As String)
                c_TrackName = Value
            End Set
        End Property

    Private c_TrackLevel As Integer
        Public Property TrackLevel() As Integer
            Get
                Return c_TrackLevel
            End Get
            Set(ByVal Value As Integer)
                c_TrackLevel = Value
            End Set
        End Property

    Private c_PageNumber As Integer
        Public Property PageNumber() As Integer
            Get
                Return c_PageNumber
            End Get
            Set(ByVal Value As Integer)
                c_PageNumber = Value
            End Set
        End Property

    Private c_TrackCue As String
        Public Property TrackCue() As String
            Get
                Return c_TrackCue
            End Get
            Set(ByVal Value As String)
                c_TrackCue = Value
            End Set
        End Property

    Private c_TrackNotes As String
        Public Property TrackNotes() As String
            Get
                Return c_TrackNotes
            End Get
            Set(ByVal Value As String)
                c_TrackNotes = Value
            End Set
        End Property

#Region "InPoint"

    ''' <summary>
    ''' Only InPoint has a property; the level and fade-time fields beside it are not reachable from
    ''' outside the class.
    ''' </summary>
    Private c_InPoint As Integer
    Private c_InPointLevel As Integer
    Private c_InPointFadeTime As Integer
        ''' <summary>
        ''' InPoint and OutPoint are stored separately, so any ordering between them is left to the
        ''' code that sets them.
        ''' </summary>
        Public Property InPoint() As Integer
            Get
                Return c_InPoint
            End Get
            Set(ByVal Value As Integer)
                c_InPoint = Value
            End Set
        End Property

#End Region

#Region "OutPoint"

    Private c_OutPoint As Integer
    Private c_OutPointLevel As Integer
    Private c_OutPointFadeTime As Integer
        Public Property OutPoint() As Integer
            Get
                Return c_OutPoint
            End Get
            Set(ByVal Value As Integer)
                c_OutPoint = Value
            End Set
        End Property

#End Region

#End Region

End Class
