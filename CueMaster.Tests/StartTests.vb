''' <summary>
''' Checks start-up: Run Demo opens the main window in demo mode, and the unhandled-exception
''' handler fills in the crash report.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub MainWindowOpensInDemoModeAfterRunDemo()
        Dialogs.NewDataFolder()
        Dim Shown = Dialogs.Show(New FormMain,
                                 Dialogs.RunDemo,
                                 Sub(Main) Main.Close())

        ' One caption for the registration form and one for the main window.
        Assert.Equal(2, Shown.Count)
        Assert.Equal("CueMaster", Shown(1))
        Assert.True(ModuleXML.DemoMode)
        Assert.NotNull(ModuleLoad.HouseCD)
    End Sub

    <Fact>
    Public Sub UnhandledExceptionShowsTheCrashReport()
        ' The handler ends with Application.Exit, so it runs in an application domain of its own.
        Dim Domain As AppDomain = AppDomain.CreateDomain("Crash", Nothing, AppDomain.CurrentDomain.SetupInformation)
        ' The callback runs inside the new domain and hands the report back through SetData; it is
        ' read here with GetData before the domain is unloaded.
        Domain.DoCallBack(AddressOf ShowCrashReport)
        Dim Report As String = Domain.GetData("Report")
        AppDomain.Unload(Domain)

        Assert.Contains("Error Message: " & vbTab & "Cue failed", Report)
        Assert.Contains("Stack Trace:", Report)
    End Sub

    Private Shared Sub ShowCrashReport()
        Dialogs.Run(Sub() ModuleLoad.MyHandler(Nothing, New UnhandledExceptionEventArgs(New InvalidOperationException("Cue failed"), False)),
                    Sub(ErrorForm)
                        AppDomain.CurrentDomain.SetData("Report", CType(ErrorForm, FormError).Errortxt.Text)
                        ErrorForm.Close()
                    End Sub)
    End Sub
End Class
