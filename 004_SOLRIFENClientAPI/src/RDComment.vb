''' <summary>
''' Wraps one comment attached to a secured object, read from its XML node. Delete hands the removal
''' to the parent object.
''' </summary>
Public Class RDComment
    Inherits RDXmlObject

    Public Sub Delete()
        ' The parent must be an RDSecuObjects, otherwise the cast throws InvalidCastException; the
        ' comment's comId is what the parent receives.
        CType(_parent, RDSecuObjects).DeleteComment(Id)
    End Sub

    Public ReadOnly Property Id() As Long
        Get
            Return Props("comId")
        End Get
    End Property

    Public ReadOnly Property Comment() As String
        Get
            Return Props("comment")
        End Get
    End Property

    Public ReadOnly Property ParentId() As Long
        Get
            Return Props("parentId")
        End Get
    End Property

    Public ReadOnly Property uId() As Long
        Get
            Return Props("uId")
        End Get
    End Property

    Public ReadOnly Property CreateDate() As Date
        Get
            ' The value is converted to Date when read, so the server's date text must parse under
            ' the current culture.
            Return Props("createDate")
        End Get
    End Property

    Public ReadOnly Property OwnerObjName() As String
        Get
            Return Props("ownerObjName")
        End Get
    End Property

    Public ReadOnly Property OwnerObjDesc() As String
        Get
            Return Props("ownerObjDesc")
        End Get
    End Property

    Friend Sub New(ByRef node As Xml.XmlNode, ByRef parent As RDXmlObject)
        MyBase.New(node, parent)
    End Sub
End Class
