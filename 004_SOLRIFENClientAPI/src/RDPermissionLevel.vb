' Wraps a permission level with its id, name and two access masks. The allow mask and the deny
' mask are each turned into an RDAccess once, on first read.
Imports System.Xml

Public Class RDPermissionLevel
    Inherits RDXmlObject

    Private _ac As RDAccess
    Private _dc As RDAccess


    Public ReadOnly Property Id() As Long
        Get
            Return Props("plId")
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return Props("objName")
        End Get
    End Property

    Public ReadOnly Property AccessCode() As RDAccess
        Get
            ' Built on first read and then cached, so later changes to accessCode in Props are not
            ' seen here; DenyCode behaves the same way.
            If _ac Is Nothing Then
                _ac = New RDAccess(Props("accessCode"))
            End If
            Return _ac
        End Get
    End Property

    Public ReadOnly Property DenyCode() As RDAccess
        Get
            If _dc Is Nothing Then
                _dc = New RDAccess(Props("denyCode"))
            End If
            Return _dc
        End Get
    End Property


    Friend Sub New(ByRef node As System.Xml.XmlNode, ByRef parent As RDXmlObject)
        MyBase.New(node, parent)
    End Sub

End Class
