Public Class FormMain
    'Main Form - the window the program starts in; each button opens one of the other forms.
    'Each form is disposed once closed: a closed form left to the finalizer can take the message
    'boxes it showed down with it under Mono.

    Private Sub FormMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HouseCD = New CDPlayer

        ' Registered details are the ones FormRegister stores; anything that fails the check runs
        ' the registration form.
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.LocalMachine.CreateSubKey("SOFTWARE\\WELRAVEX\\LORLANIX")
        If RegCodeCheck(regKey.GetValue("KeyCode", ""), regKey.GetValue("Password", ""), regKey.GetValue("RegCode", "")) Then
            DemoMode = False
        Else
            ClassForms.RegisterForm = New FormRegister
            ClassForms.RegisterForm.ShowDialog()
            ClassForms.RegisterForm.Dispose()
        End If
    End Sub

    Private Sub NewPlayListcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewPlayListcmd.Click
        ClassForms.AddPlayListForm = New FormAddPlayList
        ClassForms.AddPlayListForm.ShowDialog()
        ClassForms.AddPlayListForm.Dispose()
    End Sub

    Private Sub SetupPlayListcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetupPlayListcmd.Click
        ClassForms.ChoosePlayListForm = New FormChoosePlayList
        If ClassForms.ChoosePlayListForm.ShowDialog() = DialogResult.OK Then
            CurrentPlayList = New ClassPlayList
            CurrentPlayList.PlayListName = ClassForms.ChoosePlayListForm.PlayLists.SelectedItem
            ClassForms.SetupPlayListForm = New FormSetupPlayList
            ClassForms.SetupPlayListForm.ShowDialog()
            ClassForms.SetupPlayListForm.Dispose()
        End If
        ClassForms.ChoosePlayListForm.Dispose()
    End Sub

    Private Sub HouseMusiccmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HouseMusiccmd.Click
        ClassForms.HouseMusicForm = New FormHouseMusic
        ClassForms.HouseMusicForm.ShowDialog()
        ClassForms.HouseMusicForm.Dispose()
    End Sub

    Private Sub HouseMusicDrivecmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HouseMusicDrivecmd.Click
        ClassForms.HouseMusicDriveForm = New FormHouseMusicDrive
        ClassForms.HouseMusicDriveForm.ShowDialog()
        ClassForms.HouseMusicDriveForm.Dispose()
    End Sub

    ''' <summary>
    ''' The same button starts a recording set up in FormRecorder and, while ModuleXML.Record is
    ''' set, stops and saves it.
    ''' </summary>
    Private Sub Recordcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Recordcmd.Click
        If ModuleXML.Record Then
            ModuleXML.Recorded.Record(False)
            ModuleXML.Record = False
            Recordcmd.Text = "Record"
        Else
            ModuleXML.Recorded = New ClassRecorder
            Using Recorder As New FormRecorder
                If Recorder.ShowDialog() = DialogResult.OK Then
                    ModuleXML.Recorded.Record(True)
                    ModuleXML.Record = True
                    Recordcmd.Text = "Stop Recording"
                End If
            End Using
        End If
    End Sub
End Class
