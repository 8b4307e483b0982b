''' <summary>
''' Drives the house-music forms through Dialogs.FromMain against a disc made of a folder of .cda
''' files. The folder's path is saved as the registry value CurrentDrive, which CDPlayer's
''' constructor opens. xUnit builds a new instance for every test, so the FoundDrive initializer
''' captures the value before each test. Dispose then writes the value back after the test, or
''' deletes it if there was none.
''' </summary>
Public Class HouseMusicTests
    Implements IDisposable

    ''' <summary>
    ''' The house-music drive that was saved before each test, put back when it ends.
    ''' </summary>
    Private ReadOnly FoundDrive As Object = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\\WELRAVEX\\CSMD").GetValue("CurrentDrive")

    ''' <summary>
    ''' xUnit calls this after each test; DeleteValue with False does not throw when the value is
    ''' missing.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        If FoundDrive Is Nothing Then
            Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\\WELRAVEX\\CSMD").DeleteValue("CurrentDrive", False)
        Else
            SaveDrive(FoundDrive)
        End If
    End Sub

    ''' <summary>
    ''' An audio CD as Windows shows one: Track01.cda and on, each holding its length in frames.
    ''' </summary>
    Private Shared Sub BurnDisc(ByVal Folder As String, ByVal ParamArray Seconds() As Integer)
        Directory.CreateDirectory(Folder)
        For Track As Integer = 1 To Seconds.Length
            ' Each file is 44 bytes: a RIFF tag, the size after the first 8 bytes (44 - 8 = 36),
            ' the CDDA form tag and the length, with every other byte left zero.
            Dim Cda(43) As Byte
            Text.Encoding.ASCII.GetBytes("RIFF").CopyTo(Cda, 0)
            BitConverter.GetBytes(36).CopyTo(Cda, 4)
            Text.Encoding.ASCII.GetBytes("CDDAfmt ").CopyTo(Cda, 8)
            ' CD audio runs at 75 frames a second, so a 5-second track stores 375.
            BitConverter.GetBytes(Seconds(Track - 1) * 75).CopyTo(Cda, 32)
            ' Two-digit numbering, e.g. the third track is Track03.cda.
            File.WriteAllBytes(Path.Combine(Folder, String.Format("Track{0:00}.cda", Track)), Cda)
        Next
    End Sub

    Private Shared Sub SaveDrive(ByVal Drive As String)
        Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\\WELRAVEX\\CSMD").SetValue("CurrentDrive", Drive)
    End Sub

    <Fact>
    Public Sub HouseMusicPlaysPausesCuesAndEjects()
        Dim Disc As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        BurnDisc(Disc, 5, 5, 4)
        SaveDrive(Disc)
        Dim Seen As New List(Of String)
        Dim Player As CDPlayer = Nothing

        Dialogs.FromMain(Function(Main) Main.HouseMusiccmd,
            Sub(Dialog)
                Dim House As FormHouseMusic = Dialog
                ' Look clicks a button and lets the player run, then records the play button's
                ' caption, the display and the player status.
                Dim Look = Sub(Button As Button, Milliseconds As Integer)
                               Button.PerformClick()
                               Dialogs.Wait(Milliseconds)
                               Seen.Add(House.Media1Playcmd.Text & " " & House.CDtxt.Text & " " & ModuleLoad.HouseCD.Status.ToString())
                           End Sub
                Player = ModuleLoad.HouseCD
                ' 1300 ms into a 5-second track leaves 3.7 s, which TrackRemain's integer division
                ' shows as -00:03; the 600 ms after pausing must leave it there.
                Look(House.Media1Playcmd, 1300)
                Look(House.Media1Playcmd, 600)
                ' Display switches the readout to the track's full length, 00:05.
                Look(House.Displaycmd, 300)
                Look(House.Media1CueNextcmd, 300)
                Look(House.Media1CuePreviouscmd, 300)
                Look(House.Media1Playcmd, 300)
                Look(House.Media1Stopcmd, 300)
                House.Ejectcmd.PerformClick()
            End Sub)

        Assert.Equal({"PAUSE TRACK 1 -00:03 Playing",
                      "PLAY TRACK 1 -00:03 Paused",
                      "PLAY TRACK 1 00:05 Paused",
                      "PLAY TRACK 2 00:05 Stopped",
                      "PLAY TRACK 1 00:05 Stopped",
                      "PAUSE TRACK 1 00:05 Playing",
                      "PLAY TRACK 1 00:05 Stopped"}, Seen)
        ' Eject leaves a new CDPlayer behind, which reopens the drive saved in the registry.
        Assert.NotSame(Player, ModuleLoad.HouseCD)
        Assert.Equal(Disc, ModuleLoad.HouseCD.CurrentDrive)
    End Sub

    <Fact>
    Public Sub HouseMusicWithNoDiscShowsTrackNought()
        ' The folder at this path is never created, so the player opens no disc.
        SaveDrive(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName()))
        Dim Display As String = Nothing

        Dialogs.FromMain(Function(Main) Main.HouseMusiccmd,
            Sub(Dialog)
                Dim House As FormHouseMusic = Dialog
                House.Media1Playcmd.PerformClick()
                Dialogs.Wait(300)
                Display = House.CDtxt.Text
                House.Close()
            End Sub)

        ' With no disc CurrentTrack is 0, so TrackRemain returns a zero time and Play leaves the
        ' player stopped.
        Assert.Equal("TRACK 0 -00:00", Display)
        Assert.Equal(CDPlayer.PlayStatus.Stopped, ModuleLoad.HouseCD.Status)
    End Sub

    Private Shared Sub Shell(ByVal Command As String, ByVal Arguments As String)
        ' UseShellExecute False starts the command directly; a nonzero exit fails the test at the
        ' setup step that broke.
        Using Process As Diagnostics.Process = Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(Command, Arguments) With {.UseShellExecute = False})
            Process.WaitForExit()
            Assert.Equal(0, Process.ExitCode)
        End Using
    End Sub

    ''' <summary>
    ''' The disc is a loop-mounted ext2 image, so that the program sees it as a drive (needs root).
    ''' </summary>
    <Fact>
    Public Sub HouseMusicDriveListsTheAudioCDAndSwitchesToIt()
        Dim Work As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim Drive As String = Path.Combine(Work, "cd")
        Directory.CreateDirectory(Drive)
        ' A 1 MB image, formatted ext2 and loop-mounted on the cd folder, makes that folder a
        ' mount point.
        Shell("truncate", "-s 1M " & Work & "/disc.img")
        Shell("mkfs.ext2", "-q " & Work & "/disc.img")
        Shell("mount", "-o loop " & Work & "/disc.img " & Drive)
        Try
            BurnDisc(Drive, 3, 5)
            SaveDrive("")
            Dim Before As String() = Nothing
            Dim After As String() = Nothing

            Dim Shown = Dialogs.FromMain(Function(Main) Main.HouseMusicDrivecmd,
                Sub(Dialog)
                    Dim Choose As FormHouseMusicDrive = Dialog
                    Dim Items = Function() Choose.CDList.Items.Cast(Of ListViewItem).Select(Function(Item) Item.Text & " " & Item.ImageIndex).ToArray()
                    Before = Items()
                    Choose.CDList.Items.Cast(Of ListViewItem).First(Function(Item) Item.Text = Drive).Selected = True
                    After = Items()
                    Choose.Close()
                End Sub)

            Assert.Contains(Drive & " 1", Before)
            ' Shown(0) is the drive form's caption, so the confirmation box is the second entry.
            Assert.Equal("Change Selected Drive: Are you sure you wish to change the selected drive to " & Drive, Shown(1))
            Assert.Contains(Drive & vbCrLf & "(SELECTED) 1", After)
            Assert.Equal(Drive, Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\WELRAVEX\\CSMD").GetValue("CurrentDrive"))
            Assert.Equal(Drive, ModuleLoad.HouseCD.CurrentDrive)
            ' The newly opened drive starts at the beginning of the disc, where track 1 begins.
            Assert.Equal(1, ModuleLoad.HouseCD.CurrentTrack)
        Finally
            ' Unmounts in Finally, so a failed assertion leaves no mount behind.
            Shell("umount", Drive)
        End Try
    End Sub
End Class
