''' <summary>
''' Tests the registration form in two ways. One test enters a refused code and then chooses Run
''' Demo. The other clicks the vendor link, which is caught by a script that records the path it was
''' run by.
''' </summary>
Public Class RegistrationTests

    <Fact>
    Public Sub WrongRegCodeIsRefusedAndRunDemoGoesOn()
        Dim Register As New FormRegister
        Dim Shown = Dialogs.Show(Register,
                                Sub(Dialog)
                                    ' These fields do not match the RegCode, so Register shows the
                                    ' error box at Shown(1) and the form stays open for Run Demo.
                                    Register.KeyCode1txt.Text = "1A"
                                    Register.KeyCode2txt.Text = "2B"
                                    Register.KeyCode3txt.Text = "3C"
                                    Register.KeyCode4txt.Text = "4D"
                                    Register.Passwordtxt.Text = "pw"
                                    Register.RegCodetxt.Text = "1"
                                    Register.Registercmd.PerformClick()
                                    Register.RunDemocmd.PerformClick()
                                End Sub)

        Assert.Equal("Registration Error: The KeyCode entered did not match up with the Password and RegCode, please try again!", Shown(1))
        ' Run Demo closes the form with OK and sets DemoMode.
        Assert.Equal(DialogResult.OK, Register.DialogResult)
        Assert.True(ModuleXML.DemoMode)
    End Sub

    ''' <summary>
    ''' Mono hands a link to xdg-open only in name: its shell execute runs the address itself as a
    ''' program where one stands under that name, so a script at http:/www.vendor.example in the
    ''' working folder plays the browser.
    ''' </summary>
    <Fact>
    Public Sub VendorLinkOpensTheVendorsPage()
        Dim Folder As String = Dialogs.NewDataFolder()
        Dim Opened As String = Path.Combine(Folder, "opened")
        Directory.CreateDirectory(Path.Combine(Folder, "http:"))
        ' The script writes the path it was started by into the opened file.
        File.WriteAllText(Path.Combine(Folder, "http:", "www.vendor.example"), "#!/bin/sh" & vbLf & "echo ""$0"" > " & Opened & vbLf)
        ' Marked executable and waited for, so the script can run by the time the link is clicked.
        Diagnostics.Process.Start("chmod", "+x " & Path.Combine(Folder, "http:", "www.vendor.example")).WaitForExit()
        Dim WorkingFolder As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = Folder
        Dim Register As New FormRegister
        Try
            Dialogs.Show(Register,
                         Sub(Dialog)
                             Dim Link As LinkLabel = Register.LORLANIXWebsitelnk
                             ' LinkLabel raises LinkClicked from its protected OnLinkClicked, so
                             ' invoking that method through reflection acts as a click on the
                             ' first link.
                             GetType(LinkLabel).GetMethod("OnLinkClicked", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Link, {New LinkLabelLinkClickedEventArgs(Link.Links(0))})
                             Dialog.Close()
                         End Sub)
            Dim Clock = Diagnostics.Stopwatch.StartNew()
            ' The script runs in another process, so the file is polled for up to 5 s.
            While Not File.Exists(Opened) AndAlso Clock.ElapsedMilliseconds < 5000
                Threading.Thread.Sleep(50)
            End While
        Finally
            ' The working folder is process-wide, so it is put back even when the click fails.
            Environment.CurrentDirectory = WorkingFolder
        End Try

        ' Removing the folder and its separator from the script's path leaves the address the link
        ' opened.
        Assert.Equal("http://www.vendor.example", File.ReadAllText(Opened).Trim().Substring(Folder.Length + 1))
    End Sub
End Class
