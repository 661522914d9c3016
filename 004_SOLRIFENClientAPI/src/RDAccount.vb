' Account record backed by an XML node: each property reads one key through the inherited Props,
' converting ids and counts with CLng. GetSchema fetches the account's schema from the server once
' and caches it.
Imports System.Xml

<ComClass(RDAccount.ClassId, RDAccount.InterfaceId, RDAccount.EventsId)>
Public Class RDAccount
    Inherits RDXmlObject

    Public Const ClassId As String = "E86B6880-4860-48E7-9083-A0F89CC8B4DB"
    Public Const InterfaceId As String = "8AB4A15B-E3D2-4BE3-9962-590ABEDC8710"
    Public Const EventsId As String = "43998236-D73E-4D8A-A981-6C80406F41C0"

    ''' <summary>
    ''' Server used only by GetSchema to call the service and process its result.
    ''' </summary>
    Private _srv As RDServer
    ''' <summary>
    ''' Stays Nothing until the first successful GetSchema.
    ''' </summary>
    Private _schema As RDAccountSchema = Nothing

    Friend Sub New(ByRef srv As RDServer, ByRef node As XmlNode, ByRef parent As RDXmlObject)
        MyBase.New(node, parent)
        _srv = srv
    End Sub

    ''' <summary>
    ''' aId
    ''' </summary>
    Public ReadOnly Property aId As Long
        Get
            ' CLng needs numeric text and rounds fractions half to even, so 2.5 gives 2.
            Return CLng(Props("id"))
        End Get
    End Property

    ''' <summary>
    ''' ownerId
    ''' </summary>
    Public ReadOnly Property OwnerId As Long
        Get
            Return CLng(Props("ownerId"))
        End Get
    End Property

    ''' <summary>
    ''' purchasedUsers
    ''' </summary>
    Public ReadOnly Property PurchasedUsers As Long
        Get
            Return CLng(Props("purchasedUsers"))
        End Get
    End Property

    ''' <summary>
    ''' storagePlan
    ''' </summary>
    Public ReadOnly Property StoragePlan As Long
        Get
            Return CLng(Props("storagePlan"))
        End Get
    End Property

    ''' <summary>
    ''' validFrom
    ''' </summary>
    Public ReadOnly Property ValidFrom As String
        Get
            ' Dates are returned as raw text, without parsing.
            Return Props("validFrom")
        End Get
    End Property

    ''' <summary>
    ''' validTo
    ''' </summary>
    Public ReadOnly Property ValidTo As String
        Get
            Return Props("validTo")
        End Get
    End Property

    ''' <summary>
    ''' companyName
    ''' </summary>
    Public ReadOnly Property CompanyName As String
        Get
            Return Props("companyName")
        End Get
    End Property

    Public Function GetSchema() As RDAccountSchema
        If (_schema Is Nothing) Then
            ' If the server call or HandleResult throws, nothing is stored and the next call tries
            ' again; the schema is built without a parent.
            _schema = New RDAccountSchema(_srv.HandleResult(_srv.CloudsObj.GetSchemaOfAccount(aId)), Nothing)
        End If

        Return _schema
    End Function
End Class
