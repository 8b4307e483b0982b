''' <summary>
''' Keeps shared references to the program's forms so that code anywhere can reach a form instance
''' without passing it along. Each property is a plain get and set over a private shared field, with
''' no creation or checking. A getter returns Nothing until some caller assigns a form. An assigned
''' value lives for the whole application and is seen by every caller.
''' </summary>
Public Class ClassForms

    ''' <summary>
    ''' A shared field keeps its form referenced after that form closes, until a caller sets the
    ''' property back to Nothing.
    ''' </summary>
    Private Shared m_AddPlayList As CueMaster.FormAddPlayList
    Public Shared Property AddPlayListForm() As CueMaster.FormAddPlayList
        Get
            Return m_AddPlayList
        End Get
        Set(ByVal Value As CueMaster.FormAddPlayList)
            m_AddPlayList = Value
        End Set
    End Property

    Private Shared m_ChoosePlayList As CueMaster.FormChoosePlayList
    Public Shared Property ChoosePlayListForm() As CueMaster.FormChoosePlayList
        Get
            Return m_ChoosePlayList
        End Get
        Set(ByVal Value As CueMaster.FormChoosePlayList)
            m_ChoosePlayList = Value
        End Set
    End Property

    Private Shared m_SetupPlayList As CueMaster.FormSetupPlayList
    Public Shared Property SetupPlayListForm() As CueMaster.FormSetupPlayList
        Get
            Return m_SetupPlayList
        End Get
        Set(ByVal Value As CueMaster.FormSetupPlayList)
            m_SetupPlayList = Value
        End Set
    End Property

    Private Shared m_HouseMusic As CueMaster.FormHouseMusic
    Public Shared Property HouseMusicForm() As CueMaster.FormHouseMusic
        Get
            Return m_HouseMusic
        End Get
        Set(ByVal Value As CueMaster.FormHouseMusic)
            m_HouseMusic = Value
        End Set
    End Property

    Private Shared m_HouseMusicDrive As CueMaster.FormHouseMusicDrive
    Public Shared Property HouseMusicDriveForm() As CueMaster.FormHouseMusicDrive
        Get
            Return m_HouseMusicDrive
        End Get
        Set(ByVal Value As CueMaster.FormHouseMusicDrive)
            m_HouseMusicDrive = Value
        End Set
    End Property

    Private Shared m_AddTrack As CueMaster.FormAddTrack
    Public Shared Property AddTrackForm() As CueMaster.FormAddTrack
        Get
            Return m_AddTrack
        End Get
        Set(ByVal Value As CueMaster.FormAddTrack)
            m_AddTrack = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning one property never touches the others, so several forms can be referenced at once
    ''' and each is cleared separately.
    ''' </summary>
    Private Shared m_Register As CueMaster.FormRegister
    Public Shared Property RegisterForm() As CueMaster.FormRegister
        Get
            Return m_Register
        End Get
        Set(ByVal Value As CueMaster.FormRegister)
            m_Register = Value
        End Set
    End Property

End Class
