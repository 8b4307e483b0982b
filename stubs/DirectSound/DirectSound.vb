' Stand-in for Managed DirectX's Microsoft.DirectX.DirectSound, the sound card's capture device,
' with only the members CueMaster calls. There is one device: once started, its ring buffer fills
' in real time at the format's AverageBytesPerSecond and wraps at BufferBytes. What it hears is the
' file named by the environment variable CAPTURE_INPUT, taken as PCM in the recording format and
' repeated, or silence where that is unset.
Namespace Microsoft.DirectX.DirectSound

    Public Enum WaveFormatTag
        Pcm = 1
    End Enum

    Public Enum LockFlag
        None = 0
    End Enum

    ''' <summary>
    ''' Field sizes follow the WAV header: Channels, BlockAlign and BitsPerSample are 2 bytes, the
    ''' rates 4.
    ''' </summary>
    Public Structure WaveFormat
        Public FormatTag As WaveFormatTag
        Public Channels As Short
        Public SamplesPerSecond As Integer
        Public AverageBytesPerSecond As Integer
        Public BlockAlign As Short
        Public BitsPerSample As Short
    End Structure

    Public Structure DeviceInformation
        Public Description As String
        Public DriverGuid As Guid
    End Structure

    Public Class CaptureDevicesCollection
        Inherits List(Of DeviceInformation)

        Public Sub New()
            Add(New DeviceInformation With {.Description = "Primary Sound Capture Driver", .DriverGuid = Guid.Empty})
        End Sub
    End Class

    Public Class Capture
        Public Sub New(ByVal DeviceGuid As Guid)
        End Sub
    End Class

    Public Class CaptureBufferDescription
        Public BufferBytes As Integer
        Public Format As WaveFormat
    End Class

    Public Structure BufferPositionNotify
        Public Offset As Integer
        Public EventNotifyHandle As IntPtr
    End Structure

    Public Class CaptureBuffer
        Private Ring() As Byte
        Private Format As WaveFormat
        Private Input() As Byte
        Private Captured As Long                ' Bytes captured since the buffer was made
        Private Running As Boolean
        Private Filler As Thread
        Friend Notifications As New Dictionary(Of Integer, EventWaitHandle)

        Public Sub New(ByVal Description As CaptureBufferDescription, ByVal Device As Capture)
            ReDim Ring(Description.BufferBytes - 1)
            Format = Description.Format
            Dim InputFile As String = Environment.GetEnvironmentVariable("CAPTURE_INPUT")
            If Not String.IsNullOrEmpty(InputFile) Then Input = IO.File.ReadAllBytes(InputFile)
        End Sub

        Public Sub Start(ByVal Looping As Boolean)
            Running = True
            Filler = New Thread(AddressOf Fill) With {.IsBackground = True}
            Filler.Start()
        End Sub

        Public Sub [Stop]()
            Running = False
            If Filler IsNot Nothing Then Filler.Join()
        End Sub

        ''' <summary>
        ''' Writes what the device has heard since Start, whole sample frames only, and signals each
        ''' notification offset the capture position passes.
        ''' </summary>
        Private Sub Fill()
            Dim Clock As Diagnostics.Stopwatch = Diagnostics.Stopwatch.StartNew()
            Dim Started As Long = Captured
            Dim Silence As Byte = If(Format.BitsPerSample = 8, CByte(128), CByte(0))
            While Running
                Thread.Sleep(10)
                Dim Heard As Long = CLng(Clock.Elapsed.TotalSeconds * Format.AverageBytesPerSecond)
                Dim Total As Long = Started + Heard - Heard Mod Format.BlockAlign
                SyncLock Ring
                    For Count As Long = Captured To Total - 1
                        Ring(CInt(Count Mod Ring.Length)) = If(Input Is Nothing, Silence, Input(CInt(Count Mod Input.Length)))
                    Next
                    For Each Notification In Notifications
                        Dim Passed As Long = Captured - Captured Mod Ring.Length + Notification.Key
                        If Passed < Captured Then Passed += Ring.Length
                        If Passed < Total Then Notification.Value.Set()
                    Next
                    Captured = Total
                End SyncLock
            End While
        End Sub

        Public Sub GetCurrentPosition(ByRef CapturePosition As Integer, ByRef ReadPosition As Integer)
            SyncLock Ring
                CapturePosition = CInt(Captured Mod Ring.Length)
                ReadPosition = CapturePosition
            End SyncLock
        End Sub

        Public Function Read(ByVal Offset As Integer, ByVal ReturnedDataType As Type, ByVal Flag As LockFlag, ByVal ParamArray Ranks() As Integer) As Byte()
            Dim Data(Ranks(0) - 1) As Byte
            SyncLock Ring
                For Count As Integer = 0 To Data.Length - 1
                    Data(Count) = Ring((Offset + Count) Mod Ring.Length)
                Next
            End SyncLock
            Return Data
        End Function
    End Class

    Public Class Notify
        Private Buffer As CaptureBuffer

        Public Sub New(ByVal Buffer As CaptureBuffer)
            Me.Buffer = Buffer
        End Sub

        ''' <summary>
        ''' Each position's handle is the handle of an event of the caller's, wrapped so that it can
        ''' be set from the capture thread.
        ''' </summary>
        Public Sub SetNotificationPositions(ByVal Positions() As BufferPositionNotify, ByVal Count As Integer)
            Buffer.Notifications.Clear()
            For Index As Integer = 0 To Count - 1
                Dim Signal As New EventWaitHandle(False, EventResetMode.AutoReset)
                Signal.SafeWaitHandle = New Microsoft.Win32.SafeHandles.SafeWaitHandle(Positions(Index).EventNotifyHandle, False)
                Buffer.Notifications(Positions(Index).Offset) = Signal
            Next
        End Sub
    End Class

End Namespace
