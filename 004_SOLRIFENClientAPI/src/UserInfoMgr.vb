' Saves, reloads and deletes a user's login name, password and domain in a hidden file under the
' user's roaming application data folder. UserInfo is the holder passed in and out, and
' UserInfoMgr computes the folder once in its constructor so that every method works on the same
' credential.dat path. Save writes the three values as separate encrypted lines through Encryptor,
' and GetSaved reads them back in the same order with the same key strings, so the order and the
' keys in both methods must stay matched. Callers should check IsSaved before GetSaved, because
' opening a missing file throws.
Imports System.IO

''' <summary>
''' Plain value holder; UserInfoMgr persists only LoginUid, LoginPwd and Domain, so the other
''' properties are not kept across Save and GetSaved.
''' </summary>
<Microsoft.VisualBasic.ComClass("70067320-0564-4744-B436-77E7550C8546", _
                                "59C142D5-0117-4AE5-A988-D24EE666E5F4", _
                                "3A683A5A-C8E6-473E-AEA0-FAB058046948")> _
Public Class UserInfo

#Region "COM GUIDs"
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "70067320-0564-4744-B436-77E7550C8546"
    Public Const InterfaceId As String = "59C142D5-0117-4AE5-A988-D24EE666E5F4"
    Public Const EventsId As String = "3A683A5A-C8E6-473E-AEA0-FAB058046948"
#End Region

#Region "A Class Constructor"
    'A class constructor is used to initialize an instance of the class.
    Public Sub New()
    End Sub
#End Region

    Private _loginuid As String
    Private _loginpwd As String
    Private _domain As String
    Private _email As String

    Public Property LoginUid() As String
        Get
            Return _loginuid
        End Get
        Set(ByVal Value As String)
            _loginuid = Value
        End Set
    End Property

    Public Property LoginPwd() As String
        Get
            Return _loginpwd
        End Get
        Set(ByVal Value As String)
            _loginpwd = Value
        End Set
    End Property

    Public Property Domain() As String
        Get
            Return _domain
        End Get
        Set(ByVal value As String)
            _domain = value
        End Set
    End Property

    Public Property Email() As String
        Get
            Return _email
        End Get
        Set(ByVal value As String)
            _email = value
        End Set
    End Property

    Private _delegate_user_id As Long
    Public Property DelegateUserId() As Long
        Get
            Return _delegate_user_id
        End Get
        Set(ByVal value As Long)
            _delegate_user_id = value
        End Set
    End Property

    Private _from_date As Date
    Public Property FromDate() As Date
        Get
            Return _from_date
        End Get
        Set(ByVal value As Date)
            _from_date = value
        End Set
    End Property

    Private _to_date As Date
    Public Property ToDate() As Date
        Get
            Return _to_date
        End Get
        Set(ByVal value As Date)
            _to_date = value
        End Set
    End Property

End Class

Public Class UserInfoMgr
    Dim _infopath As String

    Public Sub New()
        ' CurrentUserApplicationData ends in three folder levels taken from the assembly's
        ' company, product and version attributes. Stripping three levels leaves the roaming
        ' application data folder, to which a fixed subfolder name is appended.
        _infopath = Path.GetDirectoryName(Path.GetDirectoryName(Path.GetDirectoryName(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData))) & "\Rectidoc2010"
    End Sub

    Public Sub Save(ByRef ui As UserInfo)
        If Not Directory.Exists(_infopath) Then
            Directory.CreateDirectory(_infopath)
        End If

        ' A previous Save leaves the file hidden, and opening an existing hidden file in
        ' StreamWriter's create mode throws UnauthorizedAccessException, so the old file is
        ' deleted first.
        ClearSaved()

        Dim sw As New StreamWriter(_infopath + "\credential.dat")
        sw.WriteLine(Encryptor.EncryptString(ui.LoginUid, "UID_ENCRYPTION_KEY", True))
        sw.WriteLine(Encryptor.EncryptString(ui.LoginPwd, "PWD_ENCRYPTION_KEY", True))
        sw.WriteLine(Encryptor.EncryptString(ui.Domain, "DOMAIN_ENCRYPTION_KEY", True))
        sw.Close()

        ' SetAttributes replaces all of the file's attributes, so the file ends up with Hidden
        ' alone.
        File.SetAttributes(_infopath + "\credential.dat", FileAttributes.Hidden)
    End Sub

    Public Function GetSaved() As UserInfo
        Dim res As New UserInfo
        Dim sr As New StreamReader(_infopath + "\credential.dat")
        ' The lines must be read in the order Save wrote them: user id, then password, then
        ' domain.
        res.LoginUid = Encryptor.DecryptString(sr.ReadLine, "UID_ENCRYPTION_KEY")
        res.LoginPwd = Encryptor.DecryptString(sr.ReadLine, "PWD_ENCRYPTION_KEY")
        res.Domain = Encryptor.DecryptString(sr.ReadLine, "DOMAIN_ENCRYPTION_KEY")
        sr.Close()
        Return res
    End Function

    Public Sub ClearSaved()
        ' The existence check also covers a missing folder, where File.Delete would throw
        ' DirectoryNotFoundException.
        If (IsSaved()) Then
            File.Delete(_infopath + "\credential.dat")
        End If
    End Sub

    Public Function IsSaved() As Boolean
        Return File.Exists(_infopath + "\credential.dat")
    End Function

End Class
