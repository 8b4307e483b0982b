' Stand-in for the Windows Scripting Runtime's FileSystemObject drives, built on
' System.IO.DriveInfo, with only the members CueMaster calls. A drive whose root holds Track*.cda
' files is shown as Windows shows an audio CD: a CD-ROM drive with the volume name "Audio CD".
Public Enum DriveTypeConst
    UnknownType = 0
    Removable = 1
    Fixed = 2
    Remote = 3
    CDRom = 4
    RamDisk = 5
End Enum

Public Class FileSystemObject
    Public Function GetDrive(ByVal DriveSpec As String) As Drive
        Return New Drive(New DriveInfo(DriveSpec))
    End Function
End Class

Public Class Drives
    Inherits List(Of Drive)
End Class

Public Class Drive
    Private Info As DriveInfo

    Friend Sub New(ByVal Info As DriveInfo)
        Me.Info = Info
    End Sub

    Private ReadOnly Property HoldsAudioCD() As Boolean
        Get
            Return Info.RootDirectory.GetFiles("Track*.cda").Length > 0
        End Get
    End Property

    Public ReadOnly Property DriveType() As DriveTypeConst
        Get
            If HoldsAudioCD Then Return DriveTypeConst.CDRom
            Select Case Info.DriveType
                Case IO.DriveType.Removable : Return DriveTypeConst.Removable
                Case IO.DriveType.Fixed : Return DriveTypeConst.Fixed
                Case IO.DriveType.Network : Return DriveTypeConst.Remote
                Case IO.DriveType.CDRom : Return DriveTypeConst.CDRom
                Case IO.DriveType.Ram : Return DriveTypeConst.RamDisk
                Case Else : Return DriveTypeConst.UnknownType
            End Select
        End Get
    End Property

    Public ReadOnly Property VolumeName() As String
        Get
            If HoldsAudioCD Then Return "Audio CD"
            Return Info.VolumeLabel
        End Get
    End Property

    Public ReadOnly Property Path() As String
        Get
            Return Info.Name
        End Get
    End Property
End Class
