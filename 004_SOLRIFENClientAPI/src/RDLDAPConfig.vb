' Exposes the id, ouName, authenticationType and ouPath attributes of one configuration node as
' typed properties, of which only Name can be written. Under Option Strict the numeric reads use
' CLng and CInt, which throw on empty or non-numeric attribute text.
Option Strict On
<ComClass(RDLDAPConfig.ClassId, RDLDAPConfig.InterfaceId, RDLDAPConfig.EventsId)> _
Public Class RDLDAPConfig

    Inherits RDXmlObject

#Region "COM GUIDs"
    Public Const ClassId As String = "BD0F04D8-D0FD-476e-AEC6-4131F8E9B5DD"
    Public Const InterfaceId As String = "C2E4027C-8DB3-4ea9-B2EA-0DA1F8C782A4"
    Public Const EventsId As String = "6178E144-858D-423d-A0EE-79F1E0CEA46A"
#End Region

    Public ReadOnly Property Id() As Long
        Get
            Return CLng(Props("id"))
        End Get
    End Property

    Public Property Name() As String
        Get
            Return Props("ouName")
        End Get
        Set(ByVal Value As String)
            Props("ouName") = Value
        End Set
    End Property

    ''' <summary>
    ''' The authenticationType values of a domain.
    ''' </summary>
    Public Enum LDAPType
        ''' <summary>
        ''' AuthenticationType returns a plain Integer, so compare it with CInt(LDAPType.JWT).
        ''' </summary>
        JWT = 3
    End Enum

    Public ReadOnly Property AuthenticationType() As Integer
        Get
            Return CInt(Props("authenticationType"))
        End Get
    End Property

    Public ReadOnly Property OuPath() As String
        Get
            Return Props("ouPath")
        End Get
    End Property

    ''' <summary>
    ''' The node and parent are handed to RDXmlObject, which backs every Props read and write here.
    ''' </summary>
    Friend Sub New(ByRef node As System.Xml.XmlNode, ByRef parent As RDXmlObject)
        MyBase.New(node, parent)
    End Sub
End Class
