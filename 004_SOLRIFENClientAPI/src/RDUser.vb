' Wraps one user record held as XML and exposes its fields, access flags and related server data.
' Scalar properties read and write named values in the inherited Props store and rely on implicit
' conversion to each property's type. Organization and PersonalFolder are fetched from the server
' on first use and then cached, unless the constructor already received an organization node. Each
' list method calls a user-roles service, passes the reply through HandleResult and wraps its
' child nodes, so every wrapper shares this user's RDServer.
Imports System.Xml

<ComClass(RDUser.ClassId, RDUser.InterfaceId, RDUser.EventsId)> _
Public Class RDUser
    Inherits RDObject
    ''' <summary>
    ''' COM identifiers used by the ComClass attribute; changing them breaks existing registrations.
    ''' </summary>
    Public Const ClassId As String = "B6D06718-43DC-4276-AF4B-26F001C1FACB"
    Public Const InterfaceId As String = "4F0B1193-4241-4DE5-ADC3-B9899DCA9C06"
    Public Const EventsId As String = "48C888A2-FC96-4C7F-BE45-5BC01915C0F5"
    Private _srv As RDServer
    Private _password As String
    Private _appassword As String
    Private _organization As RDOrganization
    Private _personalFolder As RDFolder
    Private _acls As List(Of RDSecuObjects.RDACL)
    Private _lastSid As Long

    Protected Overrides ReadOnly Property ObjectType() As RDObject.RDObjectType
        Get
            Return RDObjectType.RDUser
        End Get
    End Property
    ''' <summary>
    ''' Returned as a String, but PersonalFolder converts it with CLng, so a non-numeric uId fails
    ''' there rather than here.
    ''' </summary>
    Public Overrides ReadOnly Property Id() As String
        Get
            Return Props("uId")
        End Get
    End Property
    Property Email() As String
        Get
            Return Props("email")
        End Get
        Set(ByVal value As String)
            Props("email") = value
        End Set
    End Property
    Property Secretary() As Long
        Get
            Return Props("secretary")
        End Get
        Set(ByVal value As Long)
            Props("secretary") = value
        End Set
    End Property
    ReadOnly Property DelegateFolder() As String
        Get
            Return Props("delegateFolder")
        End Get
    End Property
    Property Manager() As Long
        Get
            Return Props("manager")
        End Get
        Set(ByVal value As Long)
            Props("manager") = value
        End Set
    End Property

    ''' <summary>
    ''' Acting, ActingFrom and ActingTo are stored independently, and nothing here checks that
    ''' ActingFrom comes before ActingTo.
    ''' </summary>
    Property Acting() As Long
        Get
            Return Props("acting")
        End Get
        Set(ByVal value As Long)
            Props("acting") = value
        End Set
    End Property

    Property ActingFrom() As DateTime
        Get
            Return Props("actingFrom")
        End Get
        Set(ByVal value As DateTime)
            Props("actingFrom") = value
        End Set
    End Property

    Property ActingTo() As DateTime
        Get
            Return Props("actingTo")
        End Get
        Set(ByVal value As DateTime)
            Props("actingTo") = value
        End Set
    End Property
    ReadOnly Property Domain() As String
        Get
            Return Props("domain")
        End Get
    End Property
    ''' <summary>
    ''' These read-only flags depend on the stored text converting to Boolean, such as "True" or
    ''' "False".
    ''' </summary>
    ReadOnly Property AdminAccess() As Boolean
        Get
            Return Props("AdministrativeAccess")
        End Get
    End Property
    ReadOnly Property AuditLogAccess() As Boolean
        Get
            Return Props("AuditLogAccess")
        End Get
    End Property
    ReadOnly Property RootFolderAccess() As Boolean
        Get
            Return Props("RootFolderAccess")
        End Get
    End Property
    ReadOnly Property UserRoleAccess() As Boolean
        Get
            Return Props("UserRoleAccess")
        End Get
    End Property
    ReadOnly Property TrashCanAccess() As Boolean
        Get
            Return Props("TrashCanAccess")
        End Get
    End Property
    ReadOnly Property IndexCardAccess() As Boolean
        Get
            Return Props("IndexCardAccess")
        End Get
    End Property
    ReadOnly Property FolderAccess() As Boolean
        Get
            Return Props("FolderAccess")
        End Get
    End Property
    ReadOnly Property Department() As String
        Get
            Return Props("department")
        End Get
    End Property
    ''' <summary>
    ''' Password and ApeosPassword are kept in private fields rather than in Props, so setting them
    ''' does not change the XML record.
    ''' </summary>
    WriteOnly Property Password() As String
        Set(ByVal value As String)
            _password = value
        End Set
    End Property
    WriteOnly Property ApeosPassword() As String
        Set(ByVal value As String)
            _appassword = value
        End Set
    End Property
    ''' <summary>
    ''' Changing this does not reset a cached Organization, which keeps whatever was loaded earlier.
    ''' </summary>
    Property OrgnaizationId() As Long
        Get
            Return Props("oid")
        End Get
        Set(ByVal value As Long)
            Props("oid") = value
        End Set
    End Property
    ReadOnly Property Organization() As RDOrganization
        Get
            ' Loaded through GetOrganizationById with OrgnaizationId only when the constructor got
            ' no organization node. This loaded wrapper has no parent, while one built in the
            ' constructor gets this user as parent.
            If _organization Is Nothing Then
                _organization = New RDOrganization(_srv.HandleResult(_srv.UserRolesObj.GetOrganizationById(OrgnaizationId)), Nothing)
            End If
            Return _organization
        End Get
    End Property

    ''' <summary>
    ''' The user's personal folder, fetched from the server once and then cached.
    ''' </summary>
    ReadOnly Property PersonalFolder() As RDFolder
        Get
            If _personalFolder Is Nothing Then
                ' Id is a String here, so it is converted with CLng for the lookup.
                _personalFolder = New RDFolder(_srv, _srv.HandleResult(_srv.UserRolesObj.GetPersonalFolderByUId(CLng(Id))), Nothing)
            End If
            Return _personalFolder
        End Get
    End Property

    Property PasswordNeverExpire() As Boolean
        Get
            Return Props("passwordNeverExpire")
        End Get
        Set(ByVal value As Boolean)
            Props("passwordNeverExpire") = value
        End Set
    End Property

    Property IsLocked() As Boolean
        Get
            Return Props("isLocked")
        End Get
        Set(ByVal value As Boolean)
            Props("isLocked") = value
        End Set
    End Property

    Property IsDisabled() As Boolean
        Get
            Return Props("isDisabled")
        End Get
        Set(ByVal value As Boolean)
            Props("isDisabled") = value
        End Set
    End Property

    Property SignImage() As String
        Get
            Return Props("signImage")
        End Get
        Set(ByVal value As String)
            Props("signImage") = value
        End Set
    End Property

    Property QuotaSchemaId() As Long
        Get
            ' The IsNumeric guard makes an empty or non-numeric "qId" read as 0; for example, "12"
            ' gives 12 and "" gives 0.
            Dim v As String = Props("qId")

            If IsNumeric(v) Then
                Return CLng(v)
            Else
                Return 0
            End If
        End Get
        Set(ByVal value As Long)
            Props("qId") = value
        End Set
    End Property
    ReadOnly Property HashedPassword() As String
        Get
            Return Props("hashedPassword")
        End Get
    End Property

    ''' <summary>
    ''' start and count go to the service unchanged. Unlike the share methods, this wraps every
    ''' child node without checking its element name, and the favourites get no parent.
    ''' </summary>
    Function GetMyFavor(ByVal start As Integer, ByVal count As Integer) As List(Of RDMyFavorite)
        Dim re As New List(Of RDMyFavorite)
        Dim f As XmlNode = _srv.HandleResult(_srv.UserRolesObj.GetMyFavoriteList(start, count))
        For i As Integer = 0 To f.ChildNodes.Count - 1
            re.Add(New RDMyFavorite(_srv, f.ChildNodes(i), Nothing))
        Next
        Return re
    End Function

    ''' <summary>
    ''' Only children named RDFolder are wrapped and other elements are skipped, so the list can be
    ''' shorter than the reply's child count.
    ''' </summary>
    Function GetShareToMe() As List(Of RDFolder)
        Dim r As New List(Of RDFolder)
        Dim re As XmlNode = _srv.HandleResult(_srv.UserRolesObj.GetUserShareFolder())
        For i As Integer = 0 To re.ChildNodes.Count - 1
            Dim f As XmlNode = re.ChildNodes(i)
            If f.Name = "RDFolder" Then
                r.Add(New RDFolder(_srv, f, Nothing))
            End If
        Next
        Return r
    End Function

    ''' <summary>
    ''' Keeps only RDShareObject children and builds each with no folder, so AssociateFolder is
    ''' Nothing on every result.
    ''' </summary>
    Function GetShareObjectsToMe() As List(Of RDShareObject)
        Dim r As New List(Of RDShareObject)
        Dim re As XmlNode = _srv.HandleResult(_srv.UserRolesObj.GetUserShareObject())
        For i As Integer = 0 To re.ChildNodes.Count - 1
            Dim f As XmlNode = re.ChildNodes(i)
            If f.Name = "RDShareObject" Then
                r.Add(New RDShareObject(_srv, f, Nothing))
            End If
        Next
        Return r
    End Function

    ''' <summary>
    ''' Uses the same filtering as GetShareObjectsToMe, applied to the reply from
    ''' GetReadyShareObjects.
    ''' </summary>
    Function GetReadyShareObjectsToMe() As List(Of RDShareObject)
        Dim r As New List(Of RDShareObject)
        Dim re As XmlNode = _srv.HandleResult(_srv.UserRolesObj.GetReadyShareObjects())
        For i As Integer = 0 To re.ChildNodes.Count - 1
            Dim f As XmlNode = re.ChildNodes(i)
            If f.Name = "RDShareObject" Then
                r.Add(New RDShareObject(_srv, f, Nothing))
            End If
        Next
        Return r
    End Function
    ''' <summary>
    ''' orgNode, when given, is the user's organisation as sent with the log-in environment.
    ''' </summary>
    Friend Sub New(ByRef srv As RDServer, ByRef node As XmlNode, ByRef reportTo As RDUser, ByRef orgNode As XmlNode)
        ' reportTo becomes the base parent. An organization node, if given, is wrapped now with
        ' this user as parent, which stops Organization from calling the server.
        MyBase.New(node, reportTo)
        _srv = srv
        If orgNode IsNot Nothing Then
            _organization = New RDOrganization(orgNode, Me)
        End If
    End Sub
End Class
