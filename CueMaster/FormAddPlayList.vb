' A dialog that collects a play list name and show text, builds a ClassPlayList from them and asks
' it to create the play list. It stays open after an error message and closes once creation
' succeeds.
Imports Microsoft.DirectX
Imports Microsoft.DirectX.DirectSound
Imports System
Imports System.Windows.Forms

Public Class FormAddPlayList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub Cancelcmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancelcmd.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub Savecmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Savecmd.Click

        Dim NewPlayList As New ClassPlayList
        With NewPlayList
            .PlayListName = PlayListNametxt.Text
            .PlayListShow = PlayListShowtxt.Text
        End With

        ' Only an exactly empty name is refused, so a name of spaces alone passes on to
        ' CreateNewPlayList.
        If NewPlayList.PlayListName = "" Then

            MsgBox("Please enter a name for your Play List", MsgBoxStyle.Critical, "Play List Name Error")

        Else

            If NewPlayList.CreateNewPlayList Then

                MsgBox("You New Play List has been created", MsgBoxStyle.OkOnly, "Play List created")
                ' Setting DialogResult closes the modal form; the caller gets Cancel here even
                ' though the play list was created.
                Me.DialogResult = DialogResult.Cancel

            Else

                MsgBox("A Play List with this Name Already Exists, please choose another name for your Play List", MsgBoxStyle.Critical, "Play List Name Error")

            End If

        End If
        NewPlayList = Nothing
    End Sub
End Class
