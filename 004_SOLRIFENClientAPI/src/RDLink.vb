' Wraps a link object, which inherits its secured-object behaviour, and adds its id and type.
Imports System.Xml
Public Class RDLink
    Inherits RDSecuObjects

    Public Sub New(ByRef srv As RDServer, ByRef node As XmlNode, ByRef parent As RDObject)
        MyBase.New(srv, node, parent)
    End Sub

    Public ReadOnly Property LinkId() As Long
        Get
            Return Props("linkId")
        End Get
    End Property

    Public ReadOnly Property LinkType() As SecuType
        Get
            ' The stored value is converted to SecuType through its numeric value.
            Return Props("linkType")
        End Get
    End Property


End Class
