Imports System.Runtime.InteropServices
Imports System.Xml


''' <summary>
''' COM-visible read-only view over one quota-schema XML node; each property returns the value
''' looked up in Props under its own key.
''' </summary>
<ComClass(RDQuotaSchema.ClassId, RDQuotaSchema.InterfaceId, RDQuotaSchema.EventsId)> _
Public Class RDQuotaSchema
    Inherits RDXmlObject

#Region "COM GUIDs"
    Public Const ClassId As String = "681E23B7-9E1E-4FF6-875C-75F8808DE598"
    Public Const InterfaceId As String = "DB61334B-484B-42CE-8316-64C1A6BAB0A9"
    Public Const EventsId As String = "739B1313-08AD-4D63-AEA1-5AEEF9BB2A0A"
#End Region

    ''' <summary>
    ''' Friend, so only code inside this assembly constructs instances; COM clients receive them
    ''' from other objects.
    ''' </summary>
    Friend Sub New(ByRef node As XmlNode, ByRef parent As RDXmlObject)
        MyBase.New(node, parent)
    End Sub

    Public ReadOnly Property Priority As String
        Get
            Dim result As String = Props("priority")
            Return result
        End Get
    End Property

    ''' <summary>
    ''' The reset year and month are returned as raw text with no conversion.
    ''' </summary>
    Public ReadOnly Property ResetYear As String
        Get
            Dim result As String = Props("resetYear")
            Return result
        End Get
    End Property

    Public ReadOnly Property ResetMonth As String
        Get
            Dim result As String = Props("resetMonth")
            Return result
        End Get
    End Property

    Public ReadOnly Property NumLimit As String
        Get
            Dim result As String = Props("numLimit")
            Return result
        End Get
    End Property

    ''' <summary>
    ''' This is the only limit converted to Long on read; the other limits come back as text for the
    ''' caller to parse.
    ''' </summary>
    Public ReadOnly Property TotalSizeLimit As Long
        Get
            Dim result As Long = Props("totalSizeLimit")
            Return result
        End Get
    End Property

    Public ReadOnly Property FileSizeLimit As String
        Get
            Dim result As String = Props("fileSizeLimit")
            Return result
        End Get
    End Property

    Public ReadOnly Property Name As String
        Get
            ' Name is read from "objName" and Id from "qsId", not from keys matching the property
            ' names.
            Dim result As String = Props("objName")
            Return result
        End Get
    End Property
    Public ReadOnly Property Id As String
        Get
            Dim result As String = Props("qsId")
            Return result
        End Get
    End Property
End Class
