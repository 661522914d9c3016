Imports System.Runtime.InteropServices


''' <summary>
''' Functional level is list of functions of user role which be located in a fix place in the software.
''' It is likely like function mapping.
''' ID of filling name for which its value is two values is name if functional level and
''' OuName ( organization name ).
''' </summary>
Public Class RDRoleFunctionalLevel

    Inherits RDObject

    Private _srv As RDServer

    Protected Overrides ReadOnly Property ObjectType As RDObjectType
        Get
            Return RDObjectType.RDRoleFunctionalLevel
        End Get
    End Property
    ''' <summary>
    ''' Mark the delete status of functional level
    ''' </summary>
    ''' <value>True if function is deleted, otherwise return false.</value>
    ''' <returns>Deleted status of role</returns>
    Public Property MarkDelete As Boolean
        Get
            Dim result As String = Props("markDelete")
            Return result
        End Get
        Set(ByVal value As Boolean)
            Props("markDelete") = value
        End Set
    End Property
    ''' <summary>
    ''' Mark delete by ID (oid)
    ''' </summary>
    ''' <value>ID of person whi deleted role</value>
    ''' <returns>ID of person whi deleted role</returns>
    Public Property DeleteById As Long
        Get
            Dim result As String = Props("deleteById")
            Return result
        End Get
        Set(ByVal value As Long)
            Props("deleteById") = value
        End Set
    End Property

    ''' <summary>
    ''' Person / user ID object.
    ''' </summary>
    ''' <returns>ID of person</returns>
    Public Property oid As Long
        Get
            Dim result As String = Props("oid")
            Return result
        End Get
        Set(ByVal value As Long)
            Props("oid") = value
        End Set
    End Property

    ''' <summary>
    ''' Get name of object which has ID.
    ''' </summary>
    ''' <returns>name of owner which has ID ownerId</returns>
    Public Property OwnerObjName As String
        Get
            Dim result As String = Props("ownerObjName")
            Return result
        End Get
        Set(ByVal value As String)
            Props("ownerObjName") = value
        End Set
    End Property


    ''' <summary>
    ''' Get name of default role name.
    ''' </summary>
    ''' <returns>Default role name</returns>
    Public Property OwnerDefaultRoleName As String

        Get
            Dim result As String = Props("ownerDefaultRoleName")
            Return result
        End Get
        Set(ByVal value As String)
            Props("ownerDefaultRoleName") = value
        End Set
    End Property


    Public Property ID As Long
        Get
            Dim result As String = Props("rflId")
            Return result
        End Get
        Set(ByVal value As Long)
            Props("rflId") = value
        End Set
    End Property

    ''' <summary>
    ''' Get name of owner.
    ''' </summary>
    Public Property SuObjName As String
        Get
            Dim result As String = Props("suObjName")
            Return result
        End Get
        Set(ByVal value As String)
            Props("suObjName") = value
        End Set
    End Property

    ''' <summary>
    ''' Ecit function. True mean, this function as edited option.
    ''' </summary>
    ''' <returns>True / False</returns>
    Public Property Editable As Boolean
        Get
            Dim result As String = Props("editable")
            Return result
        End Get
        Set(ByVal value As Boolean)
            Props("editable") = value
        End Set
    End Property

    Public Property OuName As String
        Get
            Dim result As String = Props("ouName")
            Return result
        End Get
        Set(ByVal value As String)
            Props("ouName") = value
        End Set
    End Property

    ''' <summary>
    ''' Full name of functional level.
    ''' </summary>
    Public Property FullName As String
        Get
            Dim result As String = Props("fullName")
            Return result
        End Get
        Set(ByVal value As String)
            Props("fullName") = value
        End Set
    End Property

    ''' <summary>
    ''' ID object of user
    ''' </summary>
    ''' <returns>ID</returns>
    Public Property SuId As String
        Get
            Dim result As String = Props("suId")
            Return result
        End Get
        Set(ByVal value As String)
            Props("suId") = value
        End Set
    End Property

    Public Sub AddMemberToFunctionalLevel(uIds As String)
        Dim result As String
        result = _srv.UserRolesObj.AddMemberToRoleFunction(ID, uIds)
        If Not String.IsNullOrEmpty(result) Then
            Throw New Exception(result)
        End If
    End Sub

    Friend Sub New(ByRef srv As RDServer, ByRef node As Xml.XmlNode)
        MyBase.New(node, Nothing)
        _srv = srv
    End Sub
End Class
