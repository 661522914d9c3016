''' <summary>
''' Wraps an XML node carrying wiId and token values and reads both by key through the inherited
''' Props. wiId converts its value with CLng, so it must be numeric text. Only this assembly creates
''' instances, and it gives them no parent.
''' </summary>
<ComClass(DCIPConnect.ClassId, DCIPConnect.InterfaceId, DCIPConnect.EventsId)>
Public Class DCIPConnect
    Inherits RDXmlObject

    Public Const ClassId As String = "D16986E9-D0C9-4D1E-A9AA-C93D90C05907"
    Public Const InterfaceId As String = "28131F00-EE20-41B0-ADD7-D14A6BCB2F31"
    Public Const EventsId As String = "C7B6B500-013B-40AD-9D3B-7A60AF528D9E"

    Public ReadOnly Property wiId As Long
        Get
            Return CLng(Props("wiId"))
        End Get
    End Property

    Public ReadOnly Property Token As String
        Get
            Return Props("token")
        End Get
    End Property
    Friend Sub New(ByRef node As Xml.XmlNode)
        MyBase.New(node, Nothing)
    End Sub
End Class
