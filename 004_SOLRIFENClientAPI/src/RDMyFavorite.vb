''' <summary>
''' Wraps one entry of the user's favorites and points to the secured object it refers to. The kept
''' server resolves that object on request.
''' </summary>
Public Class RDMyFavorite
    Inherits RDObject

    Private _srv As RDServer

    Public ReadOnly Property sId() As Long
        Get
            Return Props("sId")
        End Get
    End Property

    Public ReadOnly Property uId() As Long
        Get
            Return Props("uId")
        End Get
    End Property

    Public ReadOnly Property version() As String
        Get
            Return Props("versionLabel")
        End Get
    End Property

    Public ReadOnly Property DocumentExtension() As String
        Get
            Return Props("documentExtension")
        End Get
    End Property

    Public ReadOnly Property Path() As String
        Get
            Return Props("objectPath")
        End Get
    End Property


    ''' <summary>
    ''' Each read asks the server again by sId and caches nothing, so repeated reads repeat the
    ''' lookup.
    ''' </summary>
    Public ReadOnly Property GetSecuObject() As RDSecuObjects
        Get
            Return _srv.GetSecuObjectById(Me.sId)
        End Get
    End Property

    Friend Sub New(ByRef srv As RDServer, ByRef node As XmlNode, ByRef parent As RDXmlObject)
        MyBase.New(node, parent)
        _srv = srv
    End Sub
End Class
