<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's code on the test's own thread and answers the modal form on top each time a
''' new one shows: a Windows Forms timer ticks inside their modal loops. Message boxes are recorded
''' as "title: text" and answered Yes; other forms are recorded by their caption and take the answers in the order
''' shown, or are cancelled past the last.
''' </summary>
Public Class Dialogs

    ''' <summary>
    ''' Answers the registration form that the main window shows at start.
    ''' </summary>
    Public Shared ReadOnly RunDemo As Action(Of Form) = Sub(Register) CType(Register, FormRegister).RunDemocmd.PerformClick()

    Public Shared Function Reply(ByVal Result As DialogResult) As Action(Of Form)
        Return Sub(Dialog) Dialog.DialogResult = Result
    End Function

    ''' <summary>
    ''' Each answer runs through BeginInvoke, so a dialog that it opens in turn is answered too.
    ''' </summary>
    Public Shared Function Run(ByVal Action As Action, ByVal ParamArray Answers() As Action(Of Form)) As List(Of String)
        Dim Shown As New List(Of String)
        Dim Seen As New HashSet(Of Form)
        Dim Answered As Integer = 0
        Dim Candidate As Form = Nothing
        Dim Timer As New Timer With {.Interval = 50}
        AddHandler Timer.Tick,
            Sub()
                ' A form is answered once it has stayed on top for two ticks, so that one still
                ' loading, which may show a message box of its own, is not answered too soon.
                Dim Dialog As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(Open) Open.Visible AndAlso Open.Modal AndAlso Open.Enabled)
                Dim Settled As Boolean = Dialog Is Candidate
                Candidate = Dialog
                If Settled AndAlso Dialog IsNot Nothing AndAlso Seen.Add(Dialog) Then
                    Dim Text As Reflection.FieldInfo = Dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                    Dim Answer As Action(Of Form) = Reply(DialogResult.Yes)
                    If Text IsNot Nothing Then
                        Shown.Add(Dialog.Text & ": " & Text.GetValue(Dialog))
                    Else
                        Shown.Add(Dialog.Text)
                        Answer = If(Answered < Answers.Length, Answers(Answered), Reply(DialogResult.Cancel))
                        Answered += 1
                    End If
                    Dialog.BeginInvoke(Answer, Dialog)
                End If
            End Sub
        Timer.Start()
        Try
            Action()
        Finally
            Timer.Dispose()
        End Try
        Return Shown
    End Function

    ''' <summary>
    ''' Shows a form as the program does, answers it, and disposes of it as the program does.
    ''' </summary>
    Public Shared Function Show(ByVal Dialog As Form, ByVal ParamArray Answers() As Action(Of Form)) As List(Of String)
        Try
            Return Run(Sub() Dialog.ShowDialog(), Answers)
        Finally
            Dialog.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' Starts the main window as the program does, goes on in demo mode and clicks one of its
    ''' buttons; the answers answer the forms that the button shows. Returns what the button showed.
    ''' </summary>
    Public Shared Function FromMain(ByVal Button As Func(Of FormMain, Button), ByVal ParamArray Answers() As Action(Of Form)) As List(Of String)
        Dim ClickThenClose As Action(Of Form) =
            Sub(Main)
                Button(Main).PerformClick()
                Main.Close()
            End Sub
        Dim Shown = Show(New FormMain, {RunDemo, ClickThenClose}.Concat(Answers).ToArray())
        Return Shown.Skip(2).ToList()
    End Function

    ''' <summary>
    ''' Lets the program's timers and the clock run for a while, inside the current modal loop.
    ''' </summary>
    Public Shared Sub Wait(ByVal Milliseconds As Integer)
        Dim Clock = Diagnostics.Stopwatch.StartNew()
        While Clock.ElapsedMilliseconds < Milliseconds
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
    End Sub

    ''' <summary>
    ''' Points the program's data files at a new folder of the test's own, holding empty
    ''' PlayLists.xml and Tracks.xml as shipped.
    ''' </summary>
    Public Shared Function NewDataFolder() As String
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(Folder)
        For Each Name As String In {"PlayLists.xml", "Tracks.xml"}
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, Name), Path.Combine(Folder, Name))
        Next
        ModuleXML.FilePath = Folder
        Return Folder
    End Function
End Class
