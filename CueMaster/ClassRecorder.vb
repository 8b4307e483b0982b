Imports Microsoft.DirectX
Imports Microsoft.DirectX.DirectSound
Imports System
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms

Public Class ClassRecorder

    '////////////////////////////////////////////////////////////////////
    ' Class for Recording Audio from the Sound Card.
    '////////////////////////////////////////////////////////////////////
    '************************Binary Variables**************************
#Region "Private Variables"
    Private Const NumberRecordNotifications As Integer = 16            ' Number of write notifications and positions to create when recording.
    Private PositionNotify(NumberRecordNotifications - 1) As BufferPositionNotify ' Notification positions

    Private CaptureBufferSize As Integer                ' Capture buffer size
    Private NotifySize As Integer                       ' Notification buffer size
    Private NextCaptureOffset As Integer                ' Next offset in the buffer to write new data to
    Private SampleCount As Integer = 0                  ' Number of captured samples

    Private AppBuffer As CaptureBuffer = Nothing            ' Instance of capture buffer
    Private AppDevice As Capture = Nothing                  ' Instance of capture device
    Private AppNotify As Notify = Nothing               ' Instance of notify interface

    Private WaveFile As FileStream = Nothing                ' wav file
    Private Writer As BinaryWriter = Nothing                    ' For writing to WAV

    Private Recording As Boolean = False                    ' True if recording now
    Private Capturing As Boolean = False                    ' True if set to capture to buffer
    Private NotifyThread As Thread = Nothing                ' thread started when recording to look for notifications
    Private NotificationEvent As AutoResetEvent = Nothing   ' Notification event
    Private CaptureDeviceGuid As Guid = Guid.Empty      ' GUID of the capture device

    Public InputFormat As Microsoft.DirectX.DirectSound.WaveFormat = New Microsoft.DirectX.DirectSound.WaveFormat()    ' Format to record

    ' notes:
    '   The settings are only stored here and applied when Standby is called,
    '   so we can delay initializations.
    Public Property CaptureDevice() As Guid
        Get
            ' Return the device GUID
            CaptureDevice = CaptureDeviceGuid
        End Get
        Set(ByVal Value As Guid)
            ' Delay setting any of this, since we could change
            '  any of these three before recording
            CaptureDeviceGuid = Value
        End Set
    End Property

    Public Property SamplesPerSecond() As Integer
        Get
            ' Return the stored sample rate
            SamplesPerSecond = InputFormat.SamplesPerSecond
        End Get
        Set(ByVal Value As Integer)
            ' Store change in format
            InputFormat.SamplesPerSecond = Value
        End Set
    End Property

    Public Property BitsPerSample() As Integer
        Get
            ' Return stored bit depth
            BitsPerSample = InputFormat.BitsPerSample
        End Get
        Set(ByVal Value As Integer)
            ' Store change in format
            InputFormat.BitsPerSample = CShort(Value)
        End Set
    End Property

    Public Property Channels() As Integer
        Get
            ' Return stored number of channels
            Channels = InputFormat.Channels
        End Get
        Set(ByVal Value As Integer)
            InputFormat.Channels = CShort(Value)
        End Set
    End Property

    ' Filename to save to
    '   No error checking in regards to file existance
    Private NewFileName As String
    Public Property Filename() As String
        Get
            ' Return name of file
            Filename = NewFileName
        End Get
        Set(ByVal Value As String)
            ' Set name of the file
            NewFileName = Value
        End Set
    End Property

    ''' <summary>
    ''' Order matters: the block align and byte rate must be set before CreateSoundFile, because the
    ''' header copies them and the capture buffer is sized from them.
    ''' </summary>
    Public Sub Standby()
        ' This is the block align, bytes per sample frame. For example, 2 channels at 16 bits
        ' gives 2 * (16 / 8) = 4; "/" divides as floating point, and CShort rounds the result.
        Dim nBlockAlign As Short = CShort(InputFormat.Channels * (InputFormat.BitsPerSample / 8))
        InputFormat.BlockAlign = nBlockAlign
        ' For example, 4 bytes * 44100 Hz gives 176400 bytes per second.
        InputFormat.AverageBytesPerSecond = InputFormat.BlockAlign * InputFormat.SamplesPerSecond
        ' The device is opened after CreateSoundFile, which ends a recording still in progress with
        ' the buffer sizes that InitDirectSound resets.
        CreateSoundFile()
        InitDirectSound()
        CreateCaptureBuffer()
    End Sub

    ''' <summary>
    ''' On stop, the buffer is drained to the file before the two size fields in the header are
    ''' patched, so the patched sizes include that final data.
    ''' </summary>
    Public Sub Record(ByVal Start As Boolean)
        Recording = Start
        If Start Then
            ' Start recording
            AppBuffer.Start(True)
        Else
            ' stop recording, and let the notification thread finish
            AppBuffer.Stop()
            Capturing = False
            NotificationEvent.Set()
            NotifyThread.Join()

            ' Retrieve the final data, and close the WAV file
            RecordCapturedData()

            ' Jump to the 4 position in the WAV file, and write the actual
            '  file length
            Writer.Seek(4, SeekOrigin.Begin)
            ' RIFF size is the data bytes plus the 36 header bytes that follow this field, so the
            ' whole file is 8 bytes larger than this value.
            Writer.Write(SampleCount + 36)

            ' Jump to postion 40 in the file, and write the number of samples
            '   in the file        
            Writer.Seek(40, SeekOrigin.Begin)
            Writer.Write(SampleCount)
            ' Closing the writer also closes WaveFile.
            Writer.Close()
            Writer = Nothing
            WaveFile = Nothing
            MsgBox("Saved")
        End If
    End Sub

    Private Sub InitDirectSound()
        ' Initialize DirectSound
        CaptureBufferSize = 0
        NotifySize = 0

        Try
            AppDevice = New Capture(CaptureDeviceGuid)
        Catch Excep As System.Exception
            MsgBox("Capture Error")
        End Try
    End Sub

    Private Sub CreateCaptureBuffer()
        ' Create the capture buffer
        Dim captureDesc As New CaptureBufferDescription()

        ' Setup the notification positions
        If 1024 > (InputFormat.AverageBytesPerSecond / 8) Then
            NotifySize = 1024
        Else
            NotifySize = CInt(InputFormat.AverageBytesPerSecond / 8)
        End If

        ' Ensure the buffer is dividable into the block align
        NotifySize -= (NotifySize Mod InputFormat.BlockAlign)

        ' Set the buffer sizes
        CaptureBufferSize = NotifySize * NumberRecordNotifications

        ' Create the capture buffer
        captureDesc.BufferBytes = CaptureBufferSize
        InputFormat.FormatTag = WaveFormatTag.Pcm
        captureDesc.Format = InputFormat 'Set the format during creatation
        AppBuffer = New CaptureBuffer(captureDesc, AppDevice)
        ' Reading starts from the top of the new buffer.
        NextCaptureOffset = 0

        InitNotifications()
    End Sub

    ''' <summary>
    ''' Writes a 44-byte PCM WAV header with both size fields at 0; Record(False) fills them in. The
    ''' field offsets assume Channels and BitsPerSample are written as 2 bytes and the rates as 4.
    ''' </summary>
    Private Sub CreateRIFF()
        Dim Header(3) As Char
        Dim WAVE(3) As Char
        Dim Format(3) As Char
        Dim Data(3) As Char
        Dim HeaderInt As Integer
        Dim Hdrlen As Integer
        Dim FormatType As Short
        Dim BlockAlign As Short

        Try

            ' open the file
            WaveFile = New FileStream(NewFileName, FileMode.Create)
            Writer = New BinaryWriter(WaveFile)

            ' Set arrays with the Wave ID, FMT, and DATA
            Header(0) = Chr(82)     ' "R"
            Header(1) = Chr(73)     ' "I"
            Header(2) = Chr(70)     ' "F"
            Header(3) = Chr(70)     ' "F"
            WAVE(0) = Chr(87)       ' "W"
            WAVE(1) = Chr(65)       ' "A"
            WAVE(2) = Chr(86)       ' "V"
            WAVE(3) = Chr(69)       ' "E"
            Format(0) = Chr(102)        ' "f"
            Format(1) = Chr(109)        ' "m"
            Format(2) = Chr(116)        ' "t"
            Format(3) = Chr(32)     ' " "
            Data(0) = Chr(100)      ' "d"
            Data(1) = Chr(97)       ' "a"
            Data(2) = Chr(116)      ' "t"
            Data(3) = Chr(97)       ' "a"

            ' Set various ints
            FormatType = 1
            Hdrlen = 16
            HeaderInt = 0
            BlockAlign = 0

            ' Compute the block align
            If (InputFormat.BitsPerSample = 8) And (InputFormat.Channels = 1) Then
                ' If 8 bits per sample, and ONE channel only		
                BlockAlign = 1
            ElseIf ((InputFormat.BitsPerSample = 8) And (InputFormat.Channels = 2)) _
                    Or ((InputFormat.BitsPerSample = 16) And (InputFormat.Channels = 1)) Then
                '     8 bits per sample, and TWO channels of data
                '     OR:  16 bits per sample, and ONE channel only	
                BlockAlign = 2
            ElseIf ((InputFormat.BitsPerSample = 16) And (InputFormat.Channels = 2)) Then
                ' 16 bits per sample, and TWO tracks		
                BlockAlign = 4
            End If

            ' All of the header has been initialized, so write it out		
            Writer.Write(Header)		 ' "RIFF"
            Writer.Write(HeaderInt) 	' 0			
            Writer.Write(WAVE)		' "WAVE"		
            Writer.Write(Format)		' "fmt"		
            Writer.Write(Hdrlen)		' Size of fmt header data (usually 16)		
            Writer.Write(FormatType)	' Format Type (1 is uncompressed PCM)			
            Writer.Write(InputFormat.Channels) 'Number of channels									
            Writer.Write(InputFormat.SamplesPerSecond) ' Sample Rate							
            Writer.Write(InputFormat.AverageBytesPerSecond )  'SampleRate * Channels * (SampleSize / 8)
            Writer.Write(BlockAlign)		' Bytes per Sample * Channels			
            Writer.Write(InputFormat.BitsPerSample) '	Sample Size in bits			  
            Writer.Write(Data)		' "data"		
            ' This is offset 40, patched on stop with SampleCount.
            Writer.Write(HeaderInt) 'This CAN'T be the real size, so write 0
            ' The new file holds no samples yet, whatever an earlier recording counted.
            SampleCount = 0

        Catch e As Exception
            MsgBox("Please make sure the file you are trying to record to is not open or in use by another application", MsgBoxStyle.Critical, "File Error")
        End Try

    End Sub

    ''' <summary>
    ''' Copies only whole NotifySize chunks between NextCaptureOffset and the read position; any
    ''' remainder stays in the buffer for the next call.
    ''' </summary>
    Private Sub RecordCapturedData()
        ' Copy captured data from the buffer to WAV file
        Dim CaptureData() As Byte                  ' Data in buffer
        Dim CaptureLength As Integer               ' Bytes to capture 
        Dim ReadPos As Integer                     ' Position of last read
        Dim CapturePos As Integer                  ' Position of last capture

        ' Retrieve the capture position
        AppBuffer.GetCurrentPosition(CapturePos, ReadPos)

        ' Lock down the capture from the next offset to the read
        '   position.  This will be the area that is safe to write.
        CaptureLength = ReadPos - NextCaptureOffset

        ' Negative length means we need to wrap back to the beginning
        If (CaptureLength < 0) Then
            ' Wrap example: buffer 352768, NextCaptureOffset 330720, ReadPos 22048 gives -308672 +
            ' 352768 = 44096.
            CaptureLength = CaptureLength + CaptureBufferSize
        End If

        ' We can't write out a chunk < NotifySize without risking
        '   running out of room in the file
        CaptureLength = CaptureLength - (CaptureLength Mod NotifySize)

        ' Nothing to write yet, so return
        If (CaptureLength = 0) Then

        Else

            ' Read sound data from buffer
            CaptureData = AppBuffer.Read(NextCaptureOffset, GetType(Byte), LockFlag.None, CaptureLength)

            ' Write wave data to file
            Writer.Write(CaptureData, 0, CaptureData.Length)
            ' This counts bytes, not sample frames, which is what both header size fields need.
            SampleCount += CaptureData.Length

            ' Move along the capture offset
            NextCaptureOffset += CaptureData.Length
            ' Keeps the offset inside the ring; reaching 352768 in the example wraps it to 0.
            NextCaptureOffset = NextCaptureOffset Mod CaptureBufferSize

        End If

    End Sub

    Private Sub InitNotifications()
        If AppBuffer Is System.DBNull.Value Then
            Throw New System.NullReferenceException()
        End If

        ' A thread that ended with an earlier recording is started again for this one.
        If NotifyThread Is Nothing OrElse Not NotifyThread.IsAlive Then

            ' create the notification event, before the thread that waits on it
            NotificationEvent = New System.Threading.AutoResetEvent(False)

            ' create the thread, in the background so that a recording left running does not keep
            ' the program from closing
            NotifyThread = New Thread(AddressOf WaitThread) With {.IsBackground = True}

            ' Starts the capturing and thread
            Capturing = True
            NotifyThread.Start()

        End If

        ' Setup the notification positions
        For i As Integer = 0 To NumberRecordNotifications - 1
            ' Each event fires on the last byte of a chunk. With 22048-byte chunks the offsets are
            ' 22047, 44095, and so on.
            PositionNotify(i).Offset = (NotifySize * i) + NotifySize - 1
            PositionNotify(i).EventNotifyHandle = NotificationEvent.Handle
        Next i

        ' The positions are registered only after the buffer exists, because Notify is bound to
        ' AppBuffer.
        AppNotify = New Notify(AppBuffer)
        AppNotify.SetNotificationPositions(PositionNotify, NumberRecordNotifications)

    End Sub

    ''' <summary>
    ''' Runs on the background thread and drains one or more chunks per signal. Any exception ends
    ''' the loop quietly, and no more data is written from this thread.
    ''' </summary>
    Private Sub WaitThread()
        ' The thread wait function
        Try
            ' Loop until something tells it to stop
            While (Capturing = True)

                ' Wait for a notification
                NotificationEvent.WaitOne(Timeout.Infinite, True)

                ' Record the sound data
                RecordCapturedData()
            End While


        Catch e As System.Exception

        End Try
    End Sub

    ''' <summary>
    ''' A recording still in progress is closed and its header finalised before a new file is
    ''' created.
    ''' </summary>
    Private Sub CreateSoundFile()

        ' Are we recording?  Stop the recording
        If (Recording) Then
            Record(False)
            Recording = False
        End If

        ' Create the RIFF file
        CreateRIFF()
    End Sub

#End Region

End Class
