Public Class StartTests
    <Fact>
    Public Sub MessageBoxIsAnswered()
        Dim Shown = Dialogs.Run(Sub() MsgBox("hello", MsgBoxStyle.OkOnly, "Title"))
        Assert.Equal({"Title: hello"}, Shown)
    End Sub
End Class
