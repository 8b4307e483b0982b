''' <summary>
''' Records from a raw input file named by CAPTURE_INPUT, once through the main window's Record
''' button and once through ClassRecorder directly. It then reads the saved wave files back. The
''' checks cover the header fields, that the data is the start of the input, and the state of the
''' recorders' notification threads.
''' </summary>
Public Class RecorderTests

    ''' <summary>
    ''' Answers the recorder's set-up with an input format, by its place in the list, and a file.
    ''' </summary>
    Private Shared Function RecordTo(ByVal Format As Integer, ByVal Wave As String) As Action(Of Form)
        ' Picks the format by its list position, names the file and confirms.
        Return Sub(Dialog)
                   Dim Recorder As FormRecorder = Dialog
                   Recorder.InputFormatlst.SelectedIndex = Format
                   Recorder.Filenametxt.Text = Wave
                   Recorder.OKcmd.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub RecordingSavesTheInputAsAPcmWave()
        Dim Folder As String = Dialogs.NewDataFolder()
        Dim Input(79999) As Byte
        ' The pattern repeats every 251 bytes, so data that was dropped or shifted would not match
        ' the input.
        For Count As Integer = 0 To Input.Length - 1
            Input(Count) = CByte(Count Mod 251)
        Next
        File.WriteAllBytes(Path.Combine(Folder, "input.raw"), Input)
        Environment.SetEnvironmentVariable("CAPTURE_INPUT", Path.Combine(Folder, "input.raw"))
        Dim Wave As String = Path.Combine(Folder, "take.wav")
        Dim LeftRunning As String = Path.Combine(Folder, "left.wav")
        Dim Captions As New List(Of String)
        Dim Recorders As New List(Of ClassRecorder)

        Dim Shown = Dialogs.Show(New FormMain,
            Dialogs.RunDemo,
            Sub(Dialog)
                Dim Main As FormMain = Dialog
                ' Each Record click opens the recorder set-up, answered in turn by the two
                ' RecordTo answers; the second recording is still running when the window closes.
                Main.Recordcmd.PerformClick()
                Captions.Add(Main.Recordcmd.Text)
                ' At 8000 bytes a second, 2.6 s gives roughly 20800 bytes, more than one
                ' 16384-byte buffer.
                Dialogs.Wait(2600)
                Main.Recordcmd.PerformClick()
                Captions.Add(Main.Recordcmd.Text)
                Recorders.Add(ModuleXML.Recorded)
                Main.Recordcmd.PerformClick()
                Recorders.Add(ModuleXML.Recorded)
                Main.Close()
            End Sub,
            RecordTo(19, Wave), RecordTo(7, LeftRunning))

        Assert.Equal({"Stop Recording", "Record"}, Captions)
        ' The last entry is the second set-up form's caption, so the Saved box from the first
        ' recording is second to last.
        Assert.Equal("CueMaster: Saved", Shown(Shown.Count - 2))
        ' The notification thread ended with the first recording; that of the recording left
        ' running when the window closed does not keep the program from closing.
        Dim NotifyThread As Reflection.FieldInfo = GetType(ClassRecorder).GetField("NotifyThread", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.False(CType(NotifyThread.GetValue(Recorders(0)), Threading.Thread).IsAlive)
        Assert.True(CType(NotifyThread.GetValue(Recorders(1)), Threading.Thread).IsBackground)
        ' The 44.1 kHz entries record at 44100 Hz.
        Assert.Equal(44100, Recorders(1).SamplesPerSecond)
        Dim Saved As Byte() = File.ReadAllBytes(Wave)
        Dim Data As Integer = Saved.Length - 44
        ' The data holds at least one full 16384-byte buffer and no more than the input, in whole
        ' 1024-byte blocks.
        Assert.InRange(Data, 16384, Input.Length)
        Assert.Equal(0, Data Mod 1024)
        Using Header As New BinaryReader(New MemoryStream(Saved))
            Assert.Equal("RIFF", New String(Header.ReadChars(4)))
            ' The RIFF size counts everything after the first 8 bytes: the data plus the 36
            ' remaining header bytes.
            Assert.Equal(Data + 36, Header.ReadInt32())
            Assert.Equal("WAVEfmt ", New String(Header.ReadChars(8)))
            ' A fmt chunk of 16 bytes: format 1 (PCM), mono, 8000 Hz, 8000 bytes a second (8000 x
            ' 1 x 8 / 8), 1-byte blocks, 8 bits.
            Assert.Equal({16, 1, 1, 8000, 8000, 1, 8},
                         {Header.ReadInt32(), Header.ReadInt16(), Header.ReadInt16(), Header.ReadInt32(), Header.ReadInt32(), Header.ReadInt16(), Header.ReadInt16()})
            Assert.Equal("data", New String(Header.ReadChars(4)))
            Assert.Equal(Data, Header.ReadInt32())
        End Using
        Assert.Equal(Input.Take(Data), Saved.Skip(44))
    End Sub

    ''' <summary>
    ''' Standby during a recording saves it first; the next recording is drained while it runs, so
    ''' it keeps more than the 16384 bytes that the capture buffer holds.
    ''' </summary>
    <Fact>
    Public Sub StandbyDuringARecordingSavesItAndRecordsTheNext()
        Dim Folder As String = Dialogs.NewDataFolder()
        Dim Waves As String() = {Path.Combine(Folder, "first.wav"), Path.Combine(Folder, "second.wav")}
        Dim Take As New ClassRecorder With {.SamplesPerSecond = 8000, .BitsPerSample = 8, .Channels = 1, .Filename = Waves(0)}

        Dim Shown = Dialogs.Run(
            Sub()
                Take.Standby()
                Take.Record(True)
                Dialogs.Wait(600)
                Take.Filename = Waves(1)
                ' Standby while recording saves the first take before the next one starts into the
                ' second file.
                Take.Standby()
                Take.Record(True)
                Dialogs.Wait(3000)
                Take.Record(False)
            End Sub)

        Assert.Equal({"CueMaster: Saved", "CueMaster: Saved"}, Shown)
        For Each Saved As Byte() In Waves.Select(AddressOf File.ReadAllBytes)
            ' For each file the RIFF size is the length less 8 and the data size the length less
            ' 44.
            Assert.Equal({Saved.Length - 8, Saved.Length - 44}, {BitConverter.ToInt32(Saved, 4), BitConverter.ToInt32(Saved, 40)})
        Next
        ' 3 s at 8000 bytes a second caps the second take at 24000 bytes.
        Assert.InRange(New FileInfo(Waves(1)).Length - 44, 16385, 24000)
    End Sub
End Class
