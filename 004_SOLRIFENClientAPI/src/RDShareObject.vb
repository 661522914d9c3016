''' <summary>
''' Holds one share record as XML, either a folder share or a document link, and sends edits or
''' removal to the server. Properties read and write named values in the inherited Props store, so
''' edits stay local until Update runs. Update and Delete pick the service by ShareType: document
''' links go through the clouds service with email, subject and message, and other shares go through
''' the security-objects service. Update replaces the XML node with the server's reply.
''' </summary>
<ComClass(RDShareObject.ClassId, RDShareObject.InterfaceId, RDShareObject.EventsId)> _
Public Class RDShareObject
    Inherits RDXmlObject
    ''' <summary>
    ''' These identifiers feed the ComClass attribute and name the class, its interface and its
    ''' events interface to COM callers, so changing them breaks existing registrations.
    ''' </summary>
    Public Const ClassId As String = "C06192E3-1305-48E9-AB74-CB237DCBB5B9"
    Public Const InterfaceId As String = "33AA1D45-A957-47D0-9B35-563D7352CEE7"
    Public Const EventsId As String = "6268F586-917A-437D-BC72-42A087D85E62"
    Public Enum EShareType
        FolderShare
        DocumentLink
    End Enum
    Private _srv As RDServer
    Private _access As RDAccess
    Private _email As String
    Private _af As RDFolder
    ReadOnly Property Id() As Long
        Get
            Return Props("shId")
        End Get
    End Property
    ReadOnly Property sId() As Long
        Get
            Return Props("sId")
        End Get
    End Property
    ReadOnly Property ShareType() As EShareType
        Get
            Return Props("type")
        End Get
    End Property
    ReadOnly Property URL() As String
        Get
            Return Me("URL")
        End Get
    End Property
    ''' <summary>
    ''' Held as text that must convert with CBool, because Update and Delete send its negation:
    ''' "True" goes out as False.
    ''' </summary>
    Property Unlimit() As String
        Get
            Return Props("unlimit")
        End Get
        Set(ByVal value As String)
            Props("unlimit") = value
        End Set
    End Property
    Property ValidTo() As Date
        Get
            ' A missing or non-date stored value yields Date.MinValue instead of an error.
            If IsDate(Props("validTo")) Then
                Return CDate(Props("validTo"))
            Else
                Return Date.MinValue
            End If
        End Get
        Set(ByVal value As Date)
            ' Stored as 24-hour text without fractions, so milliseconds are lost, and Update sends
            ' this text rather than the Date.
            Props("validTo") = value.ToString("yyyy-MM-dd HH:mm:ss")
        End Set
    End Property
    Property ValidFrom() As Date
        Get
            If IsDate(Props("validFrom")) Then
                Return CDate(Props("validFrom"))
            Else
                Return Date.MinValue
            End If
        End Get
        Set(ByVal value As Date)
            Props("validFrom") = value.ToString("yyyy-MM-dd HH:mm:ss")
        End Set
    End Property
    WriteOnly Property Password() As String
        Set(ByVal value As String)
            Props("password") = value
        End Set
    End Property
    ReadOnly Property IsPasswordProtect() As Boolean
        Get
            ' True only when the stored password is non-empty and differs from one fixed
            ' placeholder string; otherwise folder-share updates send an empty password.
            Return Props("password") <> _
                "DOALEMCEIJMPMBEBKJLPEPIMJJPGJLECHCOKBEEOEGLJDJMEEKFJJJLBIHCFILFF" And _
                Props("password") <> ""
        End Get
    End Property
    ReadOnly Property TargetUser() As String
        Get
            Return Props("targetUser")
        End Get
    End Property
    ReadOnly Property ownerId() As Long
        Get
            Return Props("ownerId")
        End Get
    End Property
    Property Subject() As String
        Get
            Return Props("subject")
        End Get
        Set(ByVal value As String)
            Props("subject") = value
        End Set
    End Property
    Property Message() As String
        Get
            Return Props("message")
        End Get
        Set(ByVal value As String)
            Props("message") = value
        End Set
    End Property
    ReadOnly Property ActiveAccess() As RDAccess
        Get
            If _access Is Nothing Then
                ' Built once from "accessCode" and then reused, so later changes to that value are
                ' not seen by Update or Delete.
                _access = New RDAccess(Props("accessCode"))
            End If
            Return _access
        End Get
    End Property
    ReadOnly Property AssociateFolder() As RDFolder
        Get
            Return _af
        End Get
    End Property
    Property EmailAddress() As String
        Get
            Return _email
        End Get
        Set(ByVal email As String)
            _email = email
        End Set
    End Property
    Public Sub Update()
        If ShareType = EShareType.DocumentLink Then
            Node = _srv.HandleResult(_srv.CloudsObj.UpdateDocumentShareLink( _
                Id, _email, Not CBool(Unlimit), Props("validFrom"), Props("validTo"), _
                IsPasswordProtect, Props("password"), _
                ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Read), _
                ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Write), _
                ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Export), False, Props("subject"), Props("message")))
        Else
            Node = _srv.HandleResult(_srv.SecuObjectsObj.UpdateShareObject( _
                Id, Not CBool(Unlimit), Props("validFrom"), Props("validTo"), IIf(IsPasswordProtect, Props("password"), ""), _
                ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Read), _
                ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Write), _
                ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Export), False))
        End If
    End Sub

    Public Function Delete() As String
        If ShareType = EShareType.DocumentLink Then
            ' A document link is removed through the same call Update uses, passing True where
            ' Update passes False, and the caller always gets an empty string.
            Node = _srv.HandleResult(_srv.CloudsObj.UpdateDocumentShareLink( _
                Id, _email, Not CBool(Unlimit), Props("validFrom"), Props("validTo"), _
                IsPasswordProtect, Props("password"), _
                ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Read), _
                ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Write), _
                ActiveAccess.IsAccess(RDAccess.DocumentSecurity.Export), True, Props("subject"), Props("message")))
            Return ""
        Else
            ' Other shares are removed by parent and share id. The service's string is returned as
            ' is, and Node is left unchanged.
            Return _srv.SecuObjectsObj.RemoveShare(sId, Id)
        End If
    End Function
    ''' <summary>
    ''' folder is kept for AssociateFolder. RDUser passes Nothing here, so that property can be
    ''' Nothing.
    ''' </summary>
    Friend Sub New(ByRef srv As RDServer, ByRef node As Xml.XmlNode, ByRef folder As RDFolder)
        MyBase.New(node, folder)
        _srv = srv
        _af = folder
    End Sub
End Class
