' RDDocument wraps one server document, attachment or mail as an XML node, and reads and writes
' its fields through the inherited Props store. Content flows in one direction: Update() or
' Update(p, c) reads FilePath. Update(p, c) goes through UploadInternal, which hands large
' non-mail files to the chunked upload helper and sends everything else as a byte array to
' Update(content). Update(content) picks a web-service call from the document's state (new or
' existing, inbox parent, mail code, preview, link flag) and reloads the returned node. Callers
' must set FilePath, PreviewFilePath, MailCode and the other fields before calling Update. The
' remaining methods pass this document's Id to the server's service objects for saving, moving,
' copying, versions and sharing.
Imports System.Xml

<ComClass(RDDocument.ClassId, RDDocument.InterfaceId, RDDocument.EventsId)> _
Partial Public Class RDDocument
    Inherits RDProperties

#Region "COMGuid"
    ''' <summary>
    ''' These three identifiers are supplied to the ComClass attribute to name the class, its
    ''' interface and its events to COM; changing them changes what COM clients register against.
    ''' </summary>
    Public Const ClassId As String = "EF17F905-2CC9-4af9-9333-158BEA11E3CC"
    Public Const InterfaceId As String = "3DBBAE90-2D26-46da-9231-A78E02DF14C6"
    Public Const EventsId As String = "DBEE354E-B411-4188-B427-C928B0BF63FD"
#End Region
    Private _filePath As String
    Private _previewFilePath As String
    ''' <summary>
    ''' _p and _c are assigned only by Update(p, c). UploadInternal's Finally block reports through
    ''' _c rather than its own parameter, so _c holds the callback from the most recent such call.
    ''' </summary>
    Private _p As RDServer.UploadFileProgress
    Private _c As RDServer.UploadFileComplete
    Private _uploadResult As String = ""
    Private _isCreateLink As Boolean = True  '当附件转换为文档后，是否创建附件链接
    ''' <summary>
    ''' Consulted only when a new document with a mail code is created: it selects
    ''' CreateEmailDelegate instead of CreateEmailV2.
    ''' </summary>
    Private _isDelegate As Boolean = False
    ''' <summary>
    ''' Returns this same instance typed as a base class, so inherited members can be reached
    ''' through that type.
    ''' </summary>
    Public ReadOnly Property BaseRDObject() As RDObject
        Get
            Return Me
        End Get
    End Property
    Public ReadOnly Property BaseSecuObject() As RDSecuObjects
        Get
            Return Me
        End Get
    End Property
    Public ReadOnly Property BaseProperties() As RDProperties
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' A Nothing node marks the document as not yet on the server (see IsNew); AddNewAttachment
    ''' relies on this.
    ''' </summary>
    Public Sub New(ByRef srv As RDServer, ByRef node As XmlNode, ByRef parent As RDObject)
        MyBase.New(srv, node, parent)
       
    End Sub

    ''' <summary>
    ''' True when the parent object is itself a document, which is how AddNewAttachment builds
    ''' attachments.
    ''' </summary>
    Public ReadOnly Property IsAttachment() As Boolean
        Get
            Return TypeOf _parent Is RDDocument
        End Get
    End Property
    ''' <summary>
    ''' Update uses a non-Nothing value to create the new document as a task attachment, taking the
    ''' inbox's WiId and WitrId.
    ''' </summary>
    Public ReadOnly Property Inbox() As RDInbox
        Get
            If TypeOf _parent Is RDInbox Then
                Return CType(_parent, RDInbox)
            End If
            Return Nothing
        End Get
    End Property

    Public Property FilePath() As String
        Get
            Return _filePath
        End Get
        Set(ByVal Value As String)
            _filePath = Value
        End Set
    End Property
    Public Property PreviewFilePath() As String
        Get
            Return _previewFilePath
        End Get
        Set(ByVal Value As String)
            _previewFilePath = Value
        End Set
    End Property
    Public Property IsCreateLink() As Boolean
        Get
            Return _isCreateLink
        End Get
        Set(ByVal Value As Boolean)
            _isCreateLink = Value
        End Set
    End Property

    ''' <summary>
    ''' A non-empty mail code sends Update down the mail branches. It also keeps UploadInternal off
    ''' the chunked path whatever the file size.
    ''' </summary>
    Public Property MailCode() As String
        Get
            Return Props("mailCode")
        End Get
        Set(ByVal value As String)
            Props("mailCode") = value
        End Set
    End Property
#Region "CheckOut"

    Public Property isCheckedOut() As Boolean
        Get
            Return Props("isCheckedOut")
        End Get
        Set(ByVal value As Boolean)
            Props("isCheckedOut") = value
         
        End Set
    End Property
    ''' <summary>
    ''' Besides storing the value, the setter records it in _modified under "FieldHashTag" so that
    ''' moveDocumentWithProps sends it along.
    ''' </summary>
    Public Property HashTag() As String
        Get
            Return Props("hashTag")
        End Get
        Set(ByVal value As String)
            Props("hashTag") = value
            If _modified.ContainsKey("FieldHashTag") Then
                _modified("FieldHashTag") = value
            Else
                _modified.Add("FieldHashTag", value)
            End If
        End Set
    End Property
    Public Property isCollaborating() As Boolean
        Get
            Return Props("isCollaborating")
        End Get
        Set(ByVal value As Boolean)
            Props("isCollaborating") = value
        End Set
    End Property
    Public Property checkOutBy() As String
        Get
            Return Props("checkOutBy")
        End Get
        Set(ByVal value As String)
            Props("checkOutBy") = value
        End Set
    End Property
    Public ReadOnly Property checkOutById() As Long
        Get
            Return Props("checkOutById")
        End Get

    End Property
    ''' <summary>
    ''' Joint editing is inferred from startUserId alone: an empty value or "0" gives False, while a
    ''' value such as "15" gives True.
    ''' </summary>
    Public ReadOnly Property isJointEditing() As Boolean
        Get
            If Not String.IsNullOrEmpty(Props("startUserId")) AndAlso Props("startUserId").ToString <> "0" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
#End Region
#Region "version"
    Public ReadOnly Property version() As String
        Get
            Return Props("versionLabel")
        End Get
    End Property
    Public ReadOnly Property isFinal() As Boolean
        Get
            Return Props("isFinal")
        End Get
    End Property

    Public Property MajorVersion() As String
        Get
            Return Props("majorVersion")
        End Get
        Set(ByVal value As String)
            Props("majorVersion") = value
           

        End Set
    End Property
    Public Property ConversationId() As String
        Get
            Return Props("conversationId")
        End Get
        Set(ByVal value As String)
            Props("conversationId") = value


        End Set
    End Property
    Public Property MinorVersion() As String
        Get
            Return Props("minorVersion")
        End Get
        Set(ByVal value As String)
            Props("minorVersion") = value
     

        End Set
    End Property

    Public Property MailRemark() As String
        Get
            Return Props("mailRemark")
        End Get
        Set(value As String)
            Props("mailRemark") = value
        End Set
    End Property
    Public Property MsgId() As String
        Get
            Return Props("msgId")
        End Get
        Set(value As String)
            Props("msgId") = value
        End Set
    End Property
    Public Property IsSentMail() As Boolean
        Get
            Return Props("isSentMail")
        End Get
        Set(value As Boolean)
            Props("isSentMail") = value
        End Set
    End Property
    Public Property MailSender() As String
        Get
            Return Props("mailSender")
        End Get
        Set(value As String)
            Props("mailSender") = value
        End Set
    End Property
    Public Property IsDelegate() As Boolean
        Get
            Return _isDelegate
        End Get
        Set(value As Boolean)
            _isDelegate = value
        End Set
    End Property
    ''' <summary>
    ''' An empty stored date is reported as DateTime.MinValue, which GetMailDic treats as "no date".
    ''' </summary>
    Public Property MailSentDate() As Date
        Get
            If String.IsNullOrEmpty(Props("mailSentDate")) Then
                Return DateTime.MinValue
            Else
                Return Props("mailSentDate")
            End If
        End Get
        Set(value As Date)
            Props("mailSentDate") = value
        End Set
    End Property
#End Region

    Public ReadOnly Property FileSize() As String
        Get
            Return Props("fileSize")
        End Get
    End Property
   
    Public ReadOnly Property MarkDelete() As Boolean
        Get
            Return Props("markDelete")
        End Get
    End Property
    Public ReadOnly Property DocumentExtension() As String
        Get
            Return Props("documentExtension")
        End Get
    End Property
    ''' <summary>
    ''' The suffix test ignores case. Name "Plan.DOCX" with extension ".docx" is returned unchanged,
    ''' while Name "Plan" becomes "Plan.docx". The extension is appended exactly as stored.
    ''' </summary>
    Public ReadOnly Property NameWithExtension() As String
        Get
            If Name.ToLower.EndsWith(DocumentExtension.ToLower()) Then
                Return Name
            Else
                Return Name & DocumentExtension
            End If
        End Get
    End Property


    
    Public ReadOnly Property OwnerName() As String
        Get
            Dim o As String = Props("ownerObjName")
            ' The split is used only to measure the first segment. For "12,Finance,HR" the result
            ' is "Finance,HR", and a value with no comma yields "".
            Dim s() As String = o.Split(New Char() {","})
            If s.Length > 1 Then
                ' Only the leading prefix is removed; later occurrences of it stay.
                Return o.Substring(s(0).Length + 1)
            End If
            Return ""
        End Get
    End Property

    Public ReadOnly Property VersionChangeDate() As String
        Get
            Return Props("versionChangeDate")
        End Get
    End Property

    ''' <summary>
    ''' The attachment exists only locally, with no node and this document as parent, until its own
    ''' Update is called.
    ''' </summary>
    Public Function AddNewAttachment(ByVal name As String) As RDDocument
        Dim a As New RDDocument(_srv, Nothing, Me)
        a.Name = name
        Return a
    End Function
    Public Function GetAttachments() As ArrayList
        Return _srv.GetAttachments(CLng(Id))
    End Function

    ''' <summary>
    ''' Synchronous variant: any non-empty string returned by the server helper is raised as an
    ''' exception.
    ''' </summary>
    Public Sub SaveFileAs(ByVal filePath As String, Optional ByVal token As String = Nothing)
        Dim r As String = _srv.SaveFileAs(Me, filePath, token)
        If r <> "" Then
            Throw New Exception(r)
        End If
    End Sub
    ''' <summary>
    ''' Asynchronous variant: progress and the outcome arrive through the callbacks, and nothing is
    ''' thrown here.
    ''' </summary>
    Public Sub SaveFileAs(ByVal filePath As String, ByVal p As RDServer.SaveFileProgress, ByVal c As RDServer.SaveFileComplete, Optional ByVal token As String = Nothing)
        _srv.SaveFileAs(Me, filePath, p, c, token)
    End Sub
    Public Function GetFileStream() As IO.Stream
        Return _srv.GetFileStream(Me)
    End Function
    ''' <summary>
    ''' Takes no document argument, so it acts on the server object's save operation rather than on
    ''' anything tied to this instance.
    ''' </summary>
    Public Sub CancelSaveFile()
        _srv.CancelSaveFileAs()
    End Sub
    ''' <summary>
    ''' Exposes as text the same property node that Update(content) sends.
    ''' </summary>
    Friend ReadOnly Property UpdateNodeString() As String
        Get
            Return toUpdateNode.OuterXml
        End Get
    End Property
   
    ''' <summary>
    ''' FileShare.ReadWrite lets the file be read while another program holds it open. A missing or
    ''' unset FilePath sends a metadata-only update with Nothing as content.
    ''' </summary>
    Public Sub Update()
        If IO.File.Exists(FilePath) Then
            Dim b() As Byte
            Using fs As New IO.FileStream(FilePath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Dim br As New IO.BinaryReader(fs)
                b = br.ReadBytes(fs.Length)

                br.Close()
            End Using
            Update(b)
        Else
            Update(Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Only non-empty fields are added. For example, MailCode "M1" with everything else empty and
    ''' no date yields the single entry mailCode=M1.
    ''' </summary>
    Private Function GetMailDic() As Dictionary(Of String, String)
        Dim mailDic As New Dictionary(Of String, String)
        If Not String.IsNullOrEmpty(Me.MailCode) Then
            mailDic.Add("mailCode", Me.MailCode)
        End If
        If Not String.IsNullOrEmpty(Me.ConversationId) Then
            mailDic.Add("conversationId", Me.ConversationId)
        End If
        If Not String.IsNullOrEmpty(Me.MailRemark) Then
            mailDic.Add("mailRemark", Me.MailRemark)
        End If
        If Not String.IsNullOrEmpty(Me.MailSender) Then
            mailDic.Add("mailSender", Me.MailSender)
        End If
        ' A stored date that cannot be converted throws inside MailSentDate. The exception is
        ' swallowed here, so the date is simply left out.
        Try

            If Me.MailSentDate <> DateTime.MinValue Then
                ' Formatted as year-month-day and 24-hour time, for example 2000-01-31 14:05:00.
                mailDic.Add("mailSentDate", Me.MailSentDate.ToString("yyyy-MM-dd HH:mm:ss"))
            End If
        Catch ex As Exception

        End Try
        Return mailDic
    End Function

    ''' <summary>
    ''' Node is assigned before the base reload, so after the first successful Update the document
    ''' is no longer IsNew.
    ''' </summary>
    Friend Overrides Sub reload(ByRef n As XmlNode)
        MyBase.Node = n
        MyBase.reload(n)
    End Sub

    ''' <summary>
    ''' When the file is missing, metadata is still updated and the completion callback is invoked
    ''' with "" to signal success. If that update throws, the callback is not reached.
    ''' </summary>
    Public Sub Update(ByVal p As RDServer.UploadFileProgress, ByVal c As RDServer.UploadFileComplete)
        If IO.File.Exists(FilePath) Then
            _p = p
            _c = c
            UploadInternal(FilePath, p, c)
        Else
            Update(Nothing)
            If Not c Is Nothing Then
                c("")
            End If
        End If

    End Sub
    ''' <summary>
    ''' A document that has no node yet does not exist on the server.
    ''' </summary>
    Public ReadOnly Property IsNew() As Boolean
        Get
            Return Node Is Nothing
        End Get
    End Property

    ''' <summary>
    ''' Sends the whole content in one call: a new document is created in its parent folder, on its
    ''' inbox task or as a mail; an existing one gets a new version. The preview goes along when
    ''' PreviewFilePath exists. The server's reply becomes this document's node.
    ''' </summary>
    Public Sub Update(ByVal content() As Byte)
        Dim props As XmlNode = toUpdateNode()
        Dim preview() As Byte = Nothing
        ' The preview is read whole into memory and only when the file exists; a Nothing path
        ' counts as missing.
        If IO.File.Exists(PreviewFilePath) Then
            preview = IO.File.ReadAllBytes(PreviewFilePath)
        End If
        Dim mailProp As XmlNode = Nothing
        ' Mail properties are built from the first child of the XML produced from GetMailDic, and
        ' only when a mail code is set.
        If Not String.IsNullOrEmpty(MailCode) Then
            mailProp = GlobalConstant.DictionaryToXml(GetMailDic()).FirstChild
        End If
        Dim docs As WSDocuments.Documents = _srv.DocumentsObj
        Dim n As XmlNode
        ' For existing documents, mail takes priority over preview, so an existing mail's preview
        ' file is never sent.
        If Not IsNew Then
            If mailProp IsNot Nothing Then
                n = docs.UpdateMail(CLng(Id), Name, Desc, props, content, mailProp)
            ElseIf preview IsNot Nothing Then
                n = docs.UpdateDocumentWithPreview(CLng(Id), Name, Desc, props, content, preview)
            Else
                n = docs.UpdateDocument(CLng(Id), Name, Desc, props, content)
            End If
        ElseIf Inbox IsNot Nothing Then
            If preview Is Nothing Then
                n = docs.CreateTaskAttachment(Inbox.WiId, Name, Desc, Inbox.WitrId, props, content)
            Else
                n = docs.CreateTaskAttachmentWithPreview(Inbox.WiId, Name, Desc, Inbox.WitrId, props, content, preview)
            End If
        ElseIf mailProp IsNot Nothing Then
            If _isDelegate Then
                n = docs.CreateEmailDelegate(CLng(ParentId), Name, Desc, mailProp, props, content)
            Else
                n = docs.CreateEmailV2(CLng(ParentId), Name, Desc, mailProp, props, content)
            End If
        ElseIf preview IsNot Nothing Then
            n = docs.CreateDocumentWithPreview(CLng(ParentId), Name, Desc, props, content, preview)
        ElseIf Not _isCreateLink Then
            n = docs.CreateDocumentWithOutLink(CLng(ParentId), Name, Desc, props, content)
        Else
            n = docs.CreateDocument(CLng(ParentId), Name, Desc, props, content)
        End If
        ' HandleResult's output becomes the node, and from then on Id and Props reflect the
        ' server's copy.
        reload(_srv.HandleResult(n))
    End Sub

    ''' <summary>
    ''' The stream is opened without a sharing flag, unlike Update(). Files larger than
    ''' ChunkFileLimit without a mail code go to the chunked helper, which receives the still-open
    ''' stream; this method does not close it on that path. With no callback the helper runs
    ''' synchronously and a non-empty result is thrown; otherwise it runs asynchronously with p and
    ''' c.
    ''' </summary>
    Private Sub UploadInternal(ByVal filePath As String, ByVal p As RDServer.UploadFileProgress, ByVal c As RDServer.UploadFileComplete)
        Dim fs As New IO.FileStream(filePath, IO.FileMode.Open, IO.FileAccess.Read)
        If fs.Length > _srv.ChunkFileLimit And MailCode = "" Then
            Dim mfa As RDServer.MFUUploadHelper = _srv.GetMFU
            Dim r As String
            If c Is Nothing Then
                r = mfa.StartUpload(fs, Me)
                If r <> "" Then
                    Throw New Exception(r)
                End If
            Else
                mfa.StartUploadAsync(fs, Me, p, c)
            End If

        Else
            ' Smaller files or mails are read whole and sent through Update(content); any failure
            ' is reduced to its message.
            Dim result As String = ""
            Try
                Dim br As New IO.BinaryReader(fs)
                Dim b() As Byte = br.ReadBytes(fs.Length)
                br.Close()
                fs.Close()
                Update(b)
            Catch ex As Exception
                result = ex.Message
            Finally
                ' Closing again is harmless because a stream can be closed more than once. The
                ' outcome goes to _c when one is set; otherwise a failure is rethrown as a plain
                ' Exception carrying only the message.
                fs.Close()
                If Not _c Is Nothing Then
                    _c(result)
                Else
                    If result <> "" Then
                        Throw New Exception(result)
                    End If
                End If

            End Try
        End If

    End Sub
#Region "move docments"
    ''' <summary>
    ''' The target folder id is converted with CLng, so a non-numeric value throws before any server
    ''' call.
    ''' </summary>
    Public Function moveDocument(ByVal fid As String) As String
        Return _srv.DocumentsObj.MoveDocument(CLng(Id), CLng(fid), WSDocuments.RDSecuMoveOption.AlignToDestination)
    End Function
    Public Function moveDocumentWithProps(ByVal fid As String) As String
        Dim prop As String = ""
        For Each f In _modified.Keys
            ' And binds tighter than Or here. Long keys are always included, even with empty
            ' values, while "FieldHashTag" is included only when non-empty.
            If TypeOf f Is Long Or f.ToString = "FieldHashTag" And Not String.IsNullOrEmpty(_modified(f)) Then
                If Not String.IsNullOrEmpty(prop) Then
                    prop += ";#;"
                End If
                ' Pairs are written as key:value and joined with ";#;". For example, keys 101→"A"
                ' and FieldHashTag→"#x" give "101:A;#;FieldHashTag:#x".
                prop += f.ToString + ":" + _modified(f)
            End If
        Next
        Return _srv.DocumentsObj.MoveDocumentWithProps(CLng(Id), CLng(fid), WSDocuments.RDSecuMoveOption.AlignToDestination, prop)
    End Function
    ''' <summary>
    ''' Unlike the move methods, the folder id is passed through as a string without conversion.
    ''' </summary>
    Public Function CopyDocument(ByVal fid As String) As String
        Return _srv.DocumentsObj.CopyDocument(CLng(Id), fid)
    End Function
#End Region
    ''' <summary>
    ''' Each child of the returned node becomes one RDVersion with this document as parent, in the
    ''' server's order.
    ''' </summary>
    Public Function GetVersionHistory() As List(Of RDVersion)
        Dim n As XmlNode = _srv.HandleResult(_srv.DocumentsObj.GetVersionHistory(CLng(Id), ""))
        Dim l As New List(Of RDVersion)
        For Each v As XmlNode In n.ChildNodes
            l.Add(New RDVersion(_srv, v, Me))
        Next
        Return l
    End Function
    ''' <summary>
    ''' Returns the version node reported for the document as it is now.
    ''' </summary>
    Public Function GetVersion() As RDVersion
        Dim n As XmlNode = _srv.HandleResult(_srv.DocumentsObj.GetVersion(CLng(Id)))
        Return New RDVersion(_srv, n, Me)

    End Function
    ''' <summary>
    ''' The version id is converted with CLng, and the server's reply string is returned unchanged.
    ''' </summary>
    Public Function RestoreVersion(ByVal vid As String) As String
        Return _srv.DocumentsObj.RestoreVersion(CLng(Id), CLng(vid))
    End Function
    Public Function RemoveVersion(ByVal vid As String) As String
        Return _srv.DocumentsObj.RemoveVersion(CLng(Id), CLng(vid))
    End Function
    Public Function GetViewerMessage() As String
        Return _srv.WebObj.GetViewerMessage(CLng(Id))

    End Function
    ''' <summary>
    ''' The reply node is used as returned and the share object is given a Nothing folder, since it
    ''' belongs to a document.
    ''' </summary>
    Public Function GetShareLink() As RDShareObject
        Dim n As XmlNode = _srv.CloudsObj.GetDocumentShareLinkObject(CLng(Id))
        Dim folder As RDFolder = Nothing
        Return New RDShareObject(_srv, n, folder)
    End Function

    ''' <summary>
    ''' The passed document serves only as a factory: the element is created but not appended, so
    ''' the caller must insert it. Attribute values are copied from the current properties as
    ''' stored.
    ''' </summary>
    Public Function ToXml(ByRef doc As XmlDocument) As XmlNode
        Dim n As XmlElement = doc.CreateElement("RDDocument")
        n.Attributes.Append(doc.CreateAttribute("sId")).Value = Id
        n.Attributes.Append(doc.CreateAttribute("objName")).Value = Name
        n.Attributes.Append(doc.CreateAttribute("objDesc")).Value = Desc
        n.Attributes.Append(doc.CreateAttribute("createDate")).Value = CreateDate
        n.Attributes.Append(doc.CreateAttribute("modifyDate")).Value = ModifyDate
        n.Attributes.Append(doc.CreateAttribute("parentId")).Value = ParentId
        n.Attributes.Append(doc.CreateAttribute("ownerId")).Value = Props("ownerId")
        n.Attributes.Append(doc.CreateAttribute("markDelete")).Value = Props("markDelete")
        n.Attributes.Append(doc.CreateAttribute("deleteById")).Value = Props("deleteById")
        n.Attributes.Append(doc.CreateAttribute("inherit")).Value = Props("inherit")
        n.Attributes.Append(doc.CreateAttribute("type")).Value = Props("type")
        n.Attributes.Append(doc.CreateAttribute("remark")).Value = Props("remark")
        n.Attributes.Append(doc.CreateAttribute("objIndexCardId")).Value = Props("objIndexCardId")
        n.Attributes.Append(doc.CreateAttribute("isPropagateIndex")).Value = Props("isPropagateIndex")
        n.Attributes.Append(doc.CreateAttribute("lastWFI")).Value = Props("lastWFI")
        n.Attributes.Append(doc.CreateAttribute("rootId")).Value = Props("rootId")
        n.Attributes.Append(doc.CreateAttribute("dId")).Value = Props("dId")
        n.Attributes.Append(doc.CreateAttribute("majorVersionId")).Value = Props("majorVersionId")
        n.Attributes.Append(doc.CreateAttribute("minorVersionId")).Value = Props("minorVersionId")
        n.Attributes.Append(doc.CreateAttribute("checkOutBy")).Value = Props("checkOutBy")
        n.Attributes.Append(doc.CreateAttribute("isCheckedOut")).Value = Props("isCheckedOut")
        n.Attributes.Append(doc.CreateAttribute("isFinal")).Value = Props("isFinal")
        n.Attributes.Append(doc.CreateAttribute("attCount")).Value = Props("attCount")
        n.Attributes.Append(doc.CreateAttribute("versionLabel")).Value = Props("versionLabel")
        n.Attributes.Append(doc.CreateAttribute("documentExtension")).Value = Props("documentExtension")
        n.Attributes.Append(doc.CreateAttribute("rootFolderId")).Value = Props("rootFolderId")
        n.Attributes.Append(doc.CreateAttribute("isMail")).Value = Props("isMail")
        n.Attributes.Append(doc.CreateAttribute("conversationId")).Value = Props("conversationId")
        n.Attributes.Append(doc.CreateAttribute("mailCode")).Value = Props("mailCode")
        n.Attributes.Append(doc.CreateAttribute("fromTemplateId")).Value = Props("fromTemplateId")
        n.Attributes.Append(doc.CreateAttribute("ActiveAccessCode")).Value = Props("ActiveAccessCode")
        n.Attributes.Append(doc.CreateAttribute("ownerObjName")).Value = Props("ownerObjName")
        Return n
    End Function

    ''' <summary>
    ''' The reply is assigned to Node directly instead of through reload, which Update uses.
    ''' </summary>
    Public Sub CopyACL()
        Me.Node = _srv.HandleResult(_srv.SecuObjectsObj.CopyACL(Me.Id))
    End Sub
End Class
