' Wraps an organization node and exposes its id, parent and folder ids, and name as read-only
' strings. Ids are returned as strings exactly as stored, with no numeric conversion.
Imports System.Xml

Public Class RDOrganization
    Inherits RDXmlObject

    Public ReadOnly Property Id() As String
        Get
            Return Props("oId")
        End Get
    End Property

    Public ReadOnly Property ParentId() As String
        Get
            ' Read as text, so no numeric conversion can fail here.
            Return Props("parentId")
        End Get
    End Property

    Public ReadOnly Property RootFolderId() As String
        Get
            Return Props("rootFolderId")
        End Get
    End Property

    Public ReadOnly Property WFFolderId() As String
        Get
            Return Props("wfFolderId")
        End Get
    End Property

    Public ReadOnly Property SysFolderId() As String
        Get
            Return Props("sysFolderId")
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return Props("objName")
        End Get
    End Property

    Friend Sub New(ByRef node As System.Xml.XmlNode, ByRef parent As RDXmlObject)
        MyBase.New(node, parent)
    End Sub
End Class
