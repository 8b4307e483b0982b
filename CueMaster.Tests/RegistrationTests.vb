Public Class RegistrationTests

    <Fact>
    Public Sub WrongRegCodeIsRefusedAndRunDemoGoesOn()
        Dim Register As New FormRegister
        Dim Shown = Dialogs.Show(Register,
                                Sub(Dialog)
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
        Assert.Equal(DialogResult.OK, Register.DialogResult)
        Assert.True(ModuleXML.DemoMode)
    End Sub
End Class
