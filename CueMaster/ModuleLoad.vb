' Starts the application. Main registers a handler for unhandled exceptions in the application
' domain, then runs FormMain on a single-threaded apartment thread. The handler writes the
' exception's source, the current date and time, its message and its stack trace into a FormError
' dialog. It waits for that dialog to close, then exits the application.
Imports System.Data.SqlClient

Module ModuleLoad
    Public HouseCD As CDPlayer

    <STAThread()> _
    Sub Main()
        'Catch exceptions 
        Dim currentAppDomain As AppDomain = AppDomain.CurrentDomain
        AddHandler currentAppDomain.UnhandledException, AddressOf MyHandler
        Dim FormMain As New FormMain
        Application.Run(FormMain)
    End Sub

    Sub MyHandler(ByVal sender As Object, ByVal args As UnhandledExceptionEventArgs)
        Dim e As Exception = CType(args.ExceptionObject, Exception)

        Dim Error1 As New FormError
        With Error1
            .Errortxt.Text = "Application:" & vbTab & e.Source
            ' The time parts are not zero-padded, so 9:05:03 shows as 9:5:3.
            .Errortxt.Text = .Errortxt.Text & vbLf & "Date:" & vbTab & vbTab & Date.Today & " " & _
                    Now.Hour & ":" & Now.Minute & ":" & Now.Second
            .Errortxt.Text = .Errortxt.Text & vbLf & "Error Message: " & vbTab _
                    & e.Message
            .Errortxt.Text = .Errortxt.Text & vbLf & "Stack Trace: " & vbLf & vbTab & vbTab _
                    & e.StackTrace
        End With
        Error1.ShowDialog()
        Application.Exit()

    End Sub
End Module
