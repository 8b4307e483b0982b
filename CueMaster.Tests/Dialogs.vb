''' <summary>
''' Runs the program's code on the test's own thread and answers each modal form it shows, in the
''' order shown: a Windows Forms timer ticks inside their modal loops. Message boxes are recorded
''' as "title: text", other forms by their caption.
''' </summary>
Public Class Dialogs
    Public Shown As New List(Of String)

    Public Shared Function Reply(ByVal Result As DialogResult) As Action(Of Form)
        Return Sub(Dialog) Dialog.DialogResult = Result
    End Function

    Public Shared Function Click(ByVal Find As Func(Of Form, Button)) As Action(Of Form)
        Return Sub(Dialog) Find(Dialog).PerformClick()
    End Function

    ''' <summary>
    ''' Each answer runs through BeginInvoke, so a dialog it opens in turn is answered too. A form
    ''' shown past the last answer is cancelled.
    ''' </summary>
    Public Shared Function Run(ByVal Action As Action, ByVal ParamArray Answers() As Action(Of Form)) As List(Of String)
        Dim Result As New Dialogs
        Dim Seen As New HashSet(Of Form)
        Dim Timer As New Timer With {.Interval = 50}
        AddHandler Timer.Tick,
            Sub()
                For Each Dialog As Form In Application.OpenForms.Cast(Of Form).ToList()
                    If Dialog.Visible AndAlso Dialog.Modal AndAlso Seen.Add(Dialog) Then
                        Dim Text As Reflection.FieldInfo = Dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                        Result.Shown.Add(If(Text Is Nothing, Dialog.Text, Dialog.Text & ": " & Text.GetValue(Dialog)))
                        Dim Answer As Action(Of Form) = If(Result.Shown.Count <= Answers.Length, Answers(Result.Shown.Count - 1), Reply(DialogResult.Cancel))
                        Dialog.BeginInvoke(Answer, Dialog)
                    End If
                Next
            End Sub
        Timer.Start()
        Try
            Action()
        Finally
            Timer.Dispose()
        End Try
        Return Result.Shown
    End Function
End Class
