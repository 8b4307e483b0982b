Public Class RecorderTests

    <Fact>
    Public Sub RecordingSavesTheInputAsAPcmWave()
        Dim Folder As String = Dialogs.NewDataFolder()
        Dim Input(79999) As Byte
        For Count As Integer = 0 To Input.Length - 1
            Input(Count) = CByte(Count Mod 251)
        Next
        File.WriteAllBytes(Path.Combine(Folder, "input.raw"), Input)
        Environment.SetEnvironmentVariable("CAPTURE_INPUT", Path.Combine(Folder, "input.raw"))
        Dim Wave As String = Path.Combine(Folder, "take.wav")
        Dim Captions As New List(Of String)

        Dim Shown = Dialogs.Show(New FormMain,
            Dialogs.RunDemo,
            Sub(Dialog)
                Dim Main As FormMain = Dialog
                Main.Recordcmd.PerformClick()
                Captions.Add(Main.Recordcmd.Text)
                Dialogs.Wait(2600)
                Main.Recordcmd.PerformClick()
                Captions.Add(Main.Recordcmd.Text)
                Main.Close()
            End Sub,
            Sub(Dialog)
                Dim Recorder As FormRecorder = Dialog
                Recorder.InputFormatlst.SelectedIndex = 19
                Recorder.Filenametxt.Text = Wave
                Recorder.OKcmd.PerformClick()
            End Sub)

        Assert.Equal({"Stop Recording", "Record"}, Captions)
        Assert.Equal("CueMaster: Saved", Shown.Last())
        Assert.False(ModuleXML.Record)
        ' The notification thread has ended, so it keeps the program from closing no longer.
        Dim Notifier As Threading.Thread = GetType(ClassRecorder).GetField("NotifyThread", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(ModuleXML.Recorded)
        Assert.False(Notifier.IsAlive)
        Dim Saved As Byte() = File.ReadAllBytes(Wave)
        Dim Data As Integer = Saved.Length - 44
        Assert.InRange(Data, 16384, Input.Length)
        Assert.Equal(0, Data Mod 1024)
        Using Header As New BinaryReader(New MemoryStream(Saved))
            Assert.Equal("RIFF", New String(Header.ReadChars(4)))
            Assert.Equal(Data + 36, Header.ReadInt32())
            Assert.Equal("WAVEfmt ", New String(Header.ReadChars(8)))
            Assert.Equal({16, 1, 1, 8000, 8000, 1, 8},
                         {Header.ReadInt32(), Header.ReadInt16(), Header.ReadInt16(), Header.ReadInt32(), Header.ReadInt32(), Header.ReadInt16(), Header.ReadInt16()})
            Assert.Equal("data", New String(Header.ReadChars(4)))
            Assert.Equal(Data, Header.ReadInt32())
        End Using
        Assert.Equal(Input.Take(Data), Saved.Skip(44))
    End Sub
End Class
