''' <summary>
''' Dialog that lets the user either run in demo mode or register with a four-part key code,
''' password and registration code. Both successful paths set the shared DemoMode flag and close the
''' dialog with an OK result, so DemoMode rather than the result tells the two apart. A failed check
''' leaves the dialog open for another try.
''' </summary>
Public Class FormRegister
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub RunDemocmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RunDemocmd.Click
        DemoMode = True
        Me.DialogResult = DialogResult.OK
    End Sub
    Private Sub Registercmd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Registercmd.Click
        Dim KeyCode As String
        ' The four boxes are joined with hyphens, so AB, CD, EF and GH give AB-CD-EF-GH, and this
        ' joined form is both checked and stored.
        KeyCode = KeyCode1txt.Text + "-" + KeyCode2txt.Text + "-" + KeyCode3txt.Text + "-" + KeyCode4txt.Text

        If RegCodeCheck(KeyCode, Passwordtxt.Text, RegCodetxt.Text) = True Then
            DemoMode = False

            Dim regKey As Microsoft.Win32.RegistryKey
            ' The True argument opens the key for writing, so the four values below can be saved.
            regKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\\WELRAVEX\\LORLANIX", True)
            regKey.SetValue("KeyCode", KeyCode)
            regKey.SetValue("Email", Emailtxt.Text)
            regKey.SetValue("Password", Passwordtxt.Text)
            regKey.SetValue("RegCode", RegCodetxt.Text)

            ' Setting DialogResult closes the modal dialog, and only after the values are written.
            Me.DialogResult = DialogResult.OK
        Else
            ' The entries stay in place so the user can correct them and retry.
            MsgBox("The KeyCode entered did not match up with the Password and RegCode, please try again!", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, "Registration Error")
        End If
    End Sub

    Private Sub LORLANIXWebsitelnk_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LORLANIXWebsitelnk.LinkClicked
        Process.Start("http://www.vendor.example")
    End Sub
End Class
