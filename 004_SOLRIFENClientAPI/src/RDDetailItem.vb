''' <summary>
''' One row of a detail field, holding values keyed by field id. New rows start without an XML node.
''' </summary>
Public Class RDDetailItem
    Inherits RDXmlObject

    Private _srv As RDServer
    Private _pc As RDDetailFieldController

    Public ReadOnly Property Id() As Long
        Get
            Return Props("id")
        End Get
    End Property

    Default Public ReadOnly Property GetValue(ByVal fieldId As Long) As String
        Get
            ' Values are stored under "Field" followed by the id, so field 12 reads and writes the
            ' key "Field12".
            Return Props("Field" & fieldId)
        End Get
    End Property

    Public Sub SetValue(ByVal fieldId As Long, ByVal val As String)
        Props("Field" & fieldId) = val
    End Sub

    Friend Sub New(ByRef srv As RDServer, ByRef node As Xml.XmlNode, ByRef controller As RDDetailFieldController)
        MyBase.New(node, Nothing)
        _srv = srv
        _pc = controller
    End Sub
End Class
