' Lists the machine's CD-ROM drives and lets the user pick the one HouseCD plays from. On load
' each logical drive is checked through a Scripting FileSystemObject, and each CD-ROM drive gets
' an icon marking audio discs, with a (SELECTED) tag on the current drive. Choosing an untagged
' drive, once confirmed, saves it in the registry, stops playback, switches the player and
' rebuilds the list.
Option Strict On
Option Explicit On 
Imports Microsoft.Win32
Imports Scripting
Public Class FormHouseMusicDrive

    Private Drives As Scripting.Drives

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Private Sub FormHouseMusicDrive_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CDList.Items.Clear()
        Dim item As ListViewItem
        For Each strDrive As String In System.IO.Directory.GetLogicalDrives
            Dim fso As New FileSystemObject
            Dim d As Drive = fso.GetDrive(strDrive.ToString)
            ' Drives of any other type are not listed.
            If d.DriveType = DriveTypeConst.CDRom Then
                item = New ListViewItem
                item.ImageIndex = 0
                ' Reading the volume name can throw; any failure keeps the generic icon 0.
                Try
                    If d.VolumeName = "Audio CD" Then
                        item.ImageIndex = 1
                    End If
                Catch ex As Exception
                End Try
                item.Text = d.Path
                ' The tag goes on a second line, so that item's text no longer equals the bare
                ' drive path.
                If HouseCD.CurrentDrive = d.Path Then
                    item.Text &= ControlChars.CrLf & "(SELECTED)"
                End If
                CDList.Items.Add(item)
            End If
        Next
    End Sub
    Private Sub CDList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CDList.SelectedIndexChanged
        If CDList.SelectedItems.Count = 1 Then
            Dim DriveText As String = CDList.SelectedItems(0).Text
            ' A tagged item ends in ")", for example "D:" then CrLf then "(SELECTED)", so clicking
            ' the current drive asks nothing.
            If Not DriveText.Substring(DriveText.Length - 1, 1) = ")" Then
                Dim Selected As MsgBoxResult = MsgBox("Are you sure you wish to change the selected drive to " & DriveText, MsgBoxStyle.YesNo, "Change Selected Drive")
                If Selected = MsgBoxResult.Yes Then
                    ' CreateSubKey opens the key if it already exists, so repeated choices
                    ' overwrite the same CurrentDrive value.
                    Dim key As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\\WELRAVEX\\CSMD")
                    key.SetValue("CurrentDrive", DriveText)
                    key.Close()
                    ' Playback stops before the drive changes, then the load handler reruns to
                    ' move the (SELECTED) tag onto the new drive.
                    HouseCD.StopPlay()
                    HouseCD.CurrentDrive = DriveText
                    FormHouseMusicDrive_Load(sender, e)
                End If
            End If
        End If
    End Sub
End Class
