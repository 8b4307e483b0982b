Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensInDemoModeAfterRunDemo()
        Dialogs.NewDataFolder()
        Dim Main As New FormMain
        Dim Shown = Dialogs.Run(Sub() Main.ShowDialog(),
                                Sub(Register) CType(Register, FormRegister).RunDemocmd.PerformClick(),
                                Sub(Window) Window.Close())
        Main.Dispose()

        Assert.Equal(2, Shown.Count)
        Assert.Equal("CueMaster", Shown(1))
        Assert.True(ModuleXML.DemoMode)
        Assert.NotNull(ModuleLoad.HouseCD)
    End Sub

    <Fact>
    Public Sub UnhandledExceptionShowsTheCrashReport()
        Dim Report As String = Nothing
        ' The handler ends with Application.Exit, which ends the message loops of its own thread.
        Dim Crash As New Threading.Thread(
            Sub() Dialogs.Run(Sub() ModuleLoad.MyHandler(Nothing, New UnhandledExceptionEventArgs(New InvalidOperationException("Cue failed"), False)),
                              Sub(ErrorForm)
                                  Report = CType(ErrorForm, FormError).Errortxt.Text
                                  ErrorForm.Close()
                              End Sub))
        Crash.Start()
        Crash.Join()

        Assert.Contains("Error Message: " & vbTab & "Cue failed", Report)
        Assert.Contains("Stack Trace:", Report)
    End Sub
End Class
