' Wraps one stored version of a document as XML and offers its metadata plus preview and download
' operations. Every operation passes this version to the shared RDServer, which does the transfer.
' The synchronous save methods turn a non-empty error string from the server into an exception.
' The overload with progress and completion callbacks returns without checking any result.
Imports System.IO

<ComClass(RDVersion.ClassId, RDVersion.InterfaceId, RDVersion.EventsId)> _
Public Class RDVersion
    Inherits RDObject
    Public Const ClassId As String = "28466C70-2853-4021-BC69-73DCF3BAA718"
    Public Const InterfaceId As String = "D4CB89E7-A038-4564-A12F-CA952592FC0A"
    Public Const EventsId As String = "409B2E58-F864-4CC6-B274-6478850D7836"
    ''' <summary>
    ''' Protected so subclasses can reach the same server connection.
    ''' </summary>
    Protected _srv As RDServer
    ''' <summary>
    ''' Reads the "parentId" value, so this is the parent record's id, not this version's Id.
    ''' </summary>
    ReadOnly Property sId() As Long
        Get
            Return Props("parentId")
        End Get
    End Property
    Property MajorVersion() As String
        Get
            Return Props("majorVersion")
        End Get
        Set(ByVal value As String)
            Props("majorVersion") = value
        End Set
    End Property
    Property MinorVersion() As String
        Get
            Return Props("minorVersion")
        End Get
        Set(ByVal value As String)
            Props("minorVersion") = value
        End Set
    End Property
    ReadOnly Property FileSize() As String
        Get
            Return Props("fileSize")
        End Get
    End Property
    ReadOnly Property MarkDelete() As Boolean
        Get
            Return Props("markDelete")
        End Get
    End Property
    ReadOnly Property Extension() As String
        Get
            Return Props("extension")
        End Get
    End Property
    ''' <summary>
    ''' Read from the "tiffPageCount" value.
    ''' </summary>
    ReadOnly Property PreviewPageCount() As Long
        Get
            Return Props("tiffPageCount")
        End Get
    End Property
    ''' <summary>
    ''' Asks the documents service for a token keyed by this version's Id and returns it unchanged.
    ''' </summary>
    Function GetPreviewToken() As String
        Return _srv.DocumentsObj.GetVersionPreviewToken(Id)
    End Function
    Function GetPreview(ByVal pageNo As Long, ByVal eToken As String) As Stream
        Return _srv.GetPreviewStream(Me, pageNo, eToken)
    End Function
    ''' <summary>
    ''' An empty result string means success, and any other text becomes the exception message.
    ''' </summary>
    Sub SavePreviewAs(ByVal pageNo As Long, ByVal filePath As String, ByVal eToken As String)
        Dim r As String = _srv.SavePreviewAs(Me, pageNo, filePath, eToken)
        If r <> "" Then
            Throw New Exception(r)
        End If
    End Sub
    Sub SaveFileAs(ByVal filePath As String, Optional ByVal token As String = Nothing)
        Dim r As String = _srv.SaveFileAs(Me, filePath, token)
        If r <> "" Then
            Throw New Exception(r)
        End If
    End Sub
    ''' <summary>
    ''' This overload does not check a result, so failures are not raised here as exceptions.
    ''' </summary>
    Sub SaveFileAs(ByVal filePath As String, ByVal p As RDServer.SaveFileProgress, ByVal c As RDServer.SaveFileComplete, Optional ByVal token As String = Nothing)
        _srv.SaveFileAs(Me, filePath, p, c, token)
    End Sub
    Function GetFileStream() As Stream
        Return _srv.GetFileStream(Me)
    End Function
    Public Sub New(ByRef srv As RDServer, ByRef node As Xml.XmlNode, ByRef parent As RDObject)
        MyBase.New(node, parent)
        _srv = srv
    End Sub
End Class
