''' <summary>
''' Wraps a mail capture profile read from XML and exposes its schedule as properties. The times are
''' parsed into TimeSpan values, and the server passed in is not kept.
''' </summary>
Public Class RDMailCaptureProfile
    Inherits RDXmlObject

    Public ReadOnly Property Id() As String
        Get
            Return Props("mcpId")
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Return Props("objName")
        End Get
    End Property

    Public ReadOnly Property Scope() As Date
        Get
            Return Props("scope")
        End Get
    End Property

    Public ReadOnly Property StartDate() As Date
        Get
            Return Props("startDate")
        End Get
    End Property

    Public ReadOnly Property StartTime() As TimeSpan
        Get
            Dim dt As New TimeSpan
            ' When parsing fails, dt keeps its zero value, so "08:30" gives 8 hours 30 minutes but
            ' unreadable text gives 00:00:00 rather than an error.
            TimeSpan.TryParse(Props("startTime"), dt)
            Return dt
        End Get
    End Property

    Public ReadOnly Property EndTime() As TimeSpan
        Get
            Dim dt As New TimeSpan
            TimeSpan.TryParse(Props("endTime"), dt)
            Return dt
        End Get
    End Property

    Public ReadOnly Property Recurrance() As Boolean
        Get
            Return Props("recurrance")
        End Get
    End Property

    ''' <summary>
    ''' srv is accepted to match the other constructors but is not stored.
    ''' </summary>
    Friend Sub New(ByRef srv As RDServer, ByRef node As XmlNode)
        MyBase.New(node, Nothing)
    End Sub
End Class
