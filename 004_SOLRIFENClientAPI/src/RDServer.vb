' Client-side facade over a document-management server's SOAP services and download pages, exposed
' to COM as well as .NET callers. Each service client is created on first use by a property that
' points it at the working URL and gives it the shared cookie container, credentials, proxy and
' timeout. Login methods authenticate through the Auth client and then call InitAfterLogin, which
' loads the user, date formats and folder lists that later lookups such as GetFolderByPath read.
' Server replies arrive as XML nodes; HandleResult turns an "Error" element into an exception
' before each reply is wrapped in an RD* object. File uploads are split into chunks by the nested
' MFUUploadHelper, and downloads go through one shared cookie-aware web client.
Imports System.Security.Cryptography.X509Certificates
Imports System.Net.Security

''' <summary>
''' The three GUIDs in this attribute repeat ClassId, InterfaceId and EventsId below, so the
''' attribute and the constants must be changed together.
''' </summary>
<Microsoft.VisualBasic.ComClass("1878EEEB-937C-4d57-A2B6-E879A8C145AF", "711AB6D4-4521-45c3-BE84-5D493D3B1456", "D456EAD0-84CD-4fd8-A91E-6DA234BE85B9")>
Public Class RDServer
    'constants
    Public Const ClassId As String = "1878EEEB-937C-4d57-A2B6-E879A8C145AF"
    Public Const InterfaceId As String = "711AB6D4-4521-45c3-BE84-5D493D3B1456"
    Public Const EventsId As String = "D456EAD0-84CD-4fd8-A91E-6DA234BE85B9"

    ''' <summary>
    ''' Service clients, each created once by its matching property and then reused. Each one keeps
    ''' the URL, credentials, proxy and timeout it was given at creation.
    ''' </summary>
    Private _auth As WSAuth.Auth
    Private _documents As WSDocuments.Documents
    Private _folders As WSFolders.Folders
    Private _querys As WSQuerys.Querys
    Private _userRoles As WSUserRoles.UserRoles
    Private _propertyObjects As WSPropertyObjects.PropertyObjects
    Private _indexCards As WSIndexCards.IndexCards
    Private _secuObjects As WSSecuObjects.SecuObjects
    Private _workflows As WSWorkflows.Workflows
    Private _auditLogs As WSAuditLogs.AuditLogs
    Private _mfus As mfu.MFUHandler
    Private _clouds As Clouds.Clouds
    Private _quota As WSQuota.Quota
    Private _service As WSServices.Services
    Private _web As WSWeb.Web
    Private _plugin As WSPlugin.Plugin
    ''' <summary>
    ''' One web client is shared by every download, preview and cancel call on this instance, so
    ''' only one asynchronous download can run at a time.
    ''' </summary>
    Private WithEvents _wc As WebClientWithCookies
    ''' <summary>
    ''' Callback shapes for asynchronous downloads and uploads: the progress callbacks get bytes
    ''' done and bytes total, the completion callbacks get a result string.
    ''' </summary>
    Public Delegate Sub SaveFileProgress(byteDownloaded As Long, totalByteToBeDownload As Long)
    Public Delegate Sub SaveFileComplete(result As String)
    Public Delegate Sub UploadFileProgress(byteUploaded As Long, totalByteToBeUpload As Long)
    Public Delegate Sub UploadFileComplete(result As String)

    ''' <summary>
    ''' Created once by GetMFU and reused for every chunked upload made through this server object.
    ''' </summary>
    Private WithEvents _mfuHelper As MFUUploadHelper
    Private _proxy As Net.WebProxy
    ''' <summary>
    ''' Credentials for the proxy itself. They are kept apart from _nc, which authenticates against
    ''' the server.
    ''' </summary>
    Private _proxync As Net.NetworkCredential
    ''' <summary>
    ''' Server credentials. When set, they are applied to clients with PreAuthenticate. The SSO
    ''' paths and RestoreConnection set them to the process's default credentials, and Logout clears
    ''' them.
    ''' </summary>
    Private _nc As System.Net.NetworkCredential
    ''' <summary>
    ''' Every SOAP client and the web client share this container, so the session cookie set by a
    ''' login call is sent on all later requests.
    ''' </summary>
    Private _cc As New System.Net.CookieContainer
    ''' <summary>
    ''' Always ends with a slash once set through ServerURL, so relative service paths can be
    ''' appended directly.
    ''' </summary>
    Private _serverUrl As String = ""
    Private _loginUser As RDUser
    Private _inboxCount As Integer
    Private _dateFormat As String
    Private _dateTimeFormat As String
    ''' <summary>
    ''' Filled by InitAfterLogin from the user environment reply and searched in this order (root,
    ''' workflow, system) by GetRootFolderByName.
    ''' </summary>
    Private _rootFolder As New ArrayList
    Private _workflowFolder As New ArrayList
    Private _systemFolder As New ArrayList
    ''' <summary>
    ''' Permission levels, fetched once by GetAllPermissionLevel and kept for the life of this
    ''' object.
    ''' </summary>
    Private _plList As List(Of RDPermissionLevel)
    ''' <summary>
    ''' Account, cached by GetAccount and reset to Nothing by Logout.
    ''' </summary>
    Private _account As RDAccount = Nothing

    ''' <summary>
    ''' Applied to SOAP clients only when greater than zero; zero leaves each client's own default.
    ''' InternalUploadToTempFolder also uses it to size its polling limit.
    ''' </summary>
    Private _timeout As Long = 0
    ''' <summary>
    ''' Bytes per upload request: 204800 = 200 × 1024. A smaller value means more round trips and a
    ''' higher polling limit in InternalUploadToTempFolder.
    ''' </summary>
    Public Property ChunkSize As Long = 204800
    Public Property ChunkFileLimit As Long = 1048576

    ''' <summary>
    ''' Creates the shared web client on first call. Credentials and proxy are reapplied on every
    ''' call, unlike the SOAP clients, so a later SetProxy or SSO login reaches downloads at once.
    ''' </summary>
    Private Function GetWC() As WebClientWithCookies
        If _wc Is Nothing Then
            _wc = New WebClientWithCookies
            _wc.CookieContainer = _cc
        End If
        If _nc IsNot Nothing Then
            _wc.PreAuthenticate = True
            _wc.Credentials = _nc
        End If
        If _proxy IsNot Nothing Then
            _wc.Proxy = _proxy
        End If
        Return _wc
    End Function

    ''' <summary>
    ''' Lazily creates the single upload helper. Its constructor reads MFUObj, so the MFU client is
    ''' also created here if it does not exist yet.
    ''' </summary>
    Friend Function GetMFU() As MFUUploadHelper
        If _mfuHelper Is Nothing Then
            _mfuHelper = New MFUUploadHelper(Me)
        End If
        Return _mfuHelper
    End Function

    ''' <summary>
    ''' Downloads the update text file into path. The returned string is whatever the web client's
    ''' CheckDownloadFile reports after the download, using the FilePath set just before.
    ''' </summary>
    Public Function GetUpdateTxt(path As String) As String

        Dim updatepath As String = GetWorkingURL() + "antelopedesktop/Update.txt"
        Dim wc = GetWC()
        wc.FilePath = path
        wc.DownloadFile(updatepath, path)
        Return wc.CheckDownloadFile

    End Function

    Public Function SaveBannerAs(bannername As String, path As String) As String

        ' The banner name is appended to the URL unchanged, so it must already be a valid URL path
        ' segment.
        Dim updatepath As String = GetWorkingURL() + "antelopedesktop/banner/" + bannername
        Dim wc = GetWC()
        wc.FilePath = path
        wc.DownloadFile(updatepath, path)
        Return wc.CheckDownloadFile

    End Function

    ''' <summary>
    ''' Synchronous download of a document's current content, addressed by the document id in the
    ''' sId query parameter, into the local path.
    ''' </summary>
    Public Function SaveFileAs(ByRef d As RDDocument, path As String, Optional token As String = Nothing) As String
        Dim downPath As String = GetWorkingURL() & "docsave.aspx?download=Y&sId=" & d.Id
        If Not String.IsNullOrEmpty(token) Then
            ' When a token is given it is encrypted and sent as CONTENTACCESSPASSCODE. Nothing or
            ' an empty string sends the request without it.
            downPath &= String.Format("&CONTENTACCESSPASSCODE={0}", Encryptor.EncryptString(token, "<CONTENT_ACCESS_KEY>", False))
        End If
        Dim wc = GetWC()
        wc.FilePath = path
        wc.DownloadFile(downPath, path)
        Return wc.CheckDownloadFile
    End Function

    ''' <summary>
    ''' Asynchronous overload: the web client reports through p and c. FilePath is not set on this
    ''' path, and CancelSaveFileAs can stop the transfer.
    ''' </summary>
    Public Sub SaveFileAs(ByRef d As RDDocument, path As String, p As SaveFileProgress, c As SaveFileComplete, Optional token As String = Nothing)
        Dim downPath As String = GetWorkingURL() & "docsave.aspx?download=Y&sId=" & d.Id
        If Not String.IsNullOrEmpty(token) Then
            downPath &= String.Format("&CONTENTACCESSPASSCODE={0}", Encryptor.EncryptString(token, "<CONTENT_ACCESS_KEY>", False))
        End If
        Dim wc = GetWC()
        wc.StartDownloadAsyn(downPath, path, p, c)
    End Sub

    ''' <summary>
    ''' Opens the download as a stream with no access token. The caller owns the returned stream and
    ''' must close it.
    ''' </summary>
    Public Function GetFileStream(ByRef d As RDDocument) As IO.Stream
        Dim downPath As String = GetWorkingURL() & "docsave.aspx?download=Y&sId=" & d.Id
        Dim stream As IO.Stream = Nothing
        Dim wc = GetWC()
        stream = wc.OpenRead(downPath)
        Return stream
    End Function

    ''' <summary>
    ''' Same as the document overload but addresses a specific version through the vId query
    ''' parameter.
    ''' </summary>
    Public Function SaveFileAs(ByRef v As RDVersion, path As String, Optional token As String = Nothing) As String
        Dim downPath As String = GetWorkingURL() & "docsave.aspx?download=Y&vId=" & v.Id
        If Not String.IsNullOrEmpty(token) Then
            downPath &= String.Format("&CONTENTACCESSPASSCODE={0}", Encryptor.EncryptString(token, "<CONTENT_ACCESS_KEY>", False))
        End If
        Dim wc = GetWC()
        wc.FilePath = path
        wc.DownloadFile(downPath, path)
        Return wc.CheckDownloadFile
    End Function

    Public Sub SaveFileAs(ByRef v As RDVersion, path As String, p As SaveFileProgress, c As SaveFileComplete, Optional token As String = Nothing)
        Dim downPath As String = GetWorkingURL() & "docsave.aspx?download=Y&vId=" & v.Id
        If Not String.IsNullOrEmpty(token) Then
            downPath &= String.Format("&CONTENTACCESSPASSCODE={0}", Encryptor.EncryptString(token, "<CONTENT_ACCESS_KEY>", False))
        End If
        Dim wc = GetWC()
        wc.StartDownloadAsyn(downPath, path, p, c)
    End Sub

    Public Function GetFileStream(ByRef v As RDVersion) As IO.Stream
        Dim downPath As String = GetWorkingURL() & "docsave.aspx?download=Y&vId=" & v.Id
        Dim wc = GetWC()
        Return wc.OpenRead(downPath)
    End Function

    ''' <summary>
    ''' Downloads one preview page of a version, sending both the version's sId and its Id plus the
    ''' page number.
    ''' </summary>
    Public Function SavePreviewAs(ByRef v As RDVersion, pageNo As Long, path As String, eToken As String) As String
        Dim downPath As String = GetWorkingURL() & String.Format("getpreview.aspx?sId={0}&vId={1}&page={2}", v.sId, v.Id, pageNo)
        If Not String.IsNullOrEmpty(eToken) Then
            downPath &= "&CONTENTACCESSPASSCODE=" & Encryptor.EncryptString(eToken, "<CONTENT_ACCESS_KEY>", False)
        End If
        Dim wc = GetWC()
        wc.FilePath = path
        wc.DownloadFile(downPath, path)
        Return wc.CheckDownloadFile
    End Function

    ''' <summary>
    ''' Stream variant of SavePreviewAs. The caller must close the stream.
    ''' </summary>
    Public Function GetPreviewStream(ByRef v As RDVersion, pageNo As Long, eToken As String) As IO.Stream
        Dim downPath As String = GetWorkingURL() & String.Format("getpreview.aspx?sId={0}&vId={1}&page={2}", v.sId, v.Id, pageNo)
        If Not String.IsNullOrEmpty(eToken) Then
            downPath &= "&CONTENTACCESSPASSCODE=" & Encryptor.EncryptString(eToken, "<CONTENT_ACCESS_KEY>", False)
        End If
        Return GetWC().OpenRead(downPath)
    End Function

    ''' <summary>
    ''' Cancels whatever asynchronous operation the shared web client is running, whichever overload
    ''' started it.
    ''' </summary>
    Public Sub CancelSaveFileAs()
        GetWC.CancelAsync()
    End Sub

    ''' <summary>
    ''' Accepts a server certificate only when the TLS policy check reported no errors.
    ''' </summary>
    Private Function ValidateCertificate(sender As Object, certificate As X509Certificate, chain As X509Chain, sslPolicyErros As SslPolicyErrors) As Boolean
        Return sslPolicyErros = SslPolicyErrors.None
    End Function

    Public ReadOnly Property LoginUser As RDUser
        Get
            Return _loginUser
        End Get
    End Property

    Public ReadOnly Property DateFormat As String
        Get
            Return _dateFormat
        End Get
    End Property

    Public ReadOnly Property DateTimeFormat As String
        Get
            Return _dateTimeFormat
        End Get
    End Property

    ''' <summary>
    ''' Returns the live list rather than a copy, so a caller that changes it also changes what
    ''' GetFolderByPath can resolve.
    ''' </summary>
    Public ReadOnly Property RootFolderList As ArrayList
        Get
            Return _rootFolder
        End Get
    End Property

    Public ReadOnly Property WorkflowFolderList As ArrayList
        Get
            Return _workflowFolder
        End Get
    End Property

    Public ReadOnly Property SystemFolderList As ArrayList
        Get
            Return _systemFolder
        End Get
    End Property

    ''' <summary>
    ''' Setting this also changes process-wide ServicePointManager settings, so it affects every
    ''' other HTTP client in the process.
    ''' </summary>
    Public Property ServerURL As String
        Get
            Return _serverUrl
        End Get
        Set(value As String)
            If Not value.EndsWith("/") And Not value.EndsWith("\") Then
                _serverUrl = value & "/"
            Else
                _serverUrl = value
            End If

            ' The validation callback is installed only for https URLs. Switching back to http
            ' does not remove it.
            If _serverUrl.StartsWith("https") Then
                Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate
            End If
            ' Forces TLS 1.2 for the whole process, replacing any protocol set elsewhere.
            Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
        End Set
    End Property
    ''' <summary>
    ''' Backing field of this auto-property is the _workingURL read by GetWorkingURL, so a caller
    ''' can preset the SSO URL before loginSSO runs.
    ''' </summary>
    Public Property WorkingURL As String = ""
    ''' <summary>
    ''' Returns the base URL for all service and download requests: ServerURL normally, or the
    ''' working URL once loginSSO has set the SSO flag.
    ''' </summary>
    Private Function GetWorkingURL() As String
        Dim result As String = ServerURL
        ' On the first call after an SSO login with no preset working URL, it is derived from
        ' ServerURL by swapping one fixed path segment. If that segment is absent, Replace leaves
        ' the URL unchanged.
        If _loginSSO AndAlso _workingURL = "" Then
            _workingURL = ServerURL.Replace("/antelope/", "/antelopelocal/")
        End If

        ' Outside SSO, or when the derived URL is empty, the plain server URL is used.
        If _loginSSO = True And _workingURL <> "" Then
            result = _workingURL
        End If
        Return result
    End Function

    Private _loginSSO As Boolean = False
    ''' <summary>
    ''' Logs in with the current Windows identity. Returns "" on success or an error or exception
    ''' text; it never throws.
    ''' </summary>
    Public Function loginSSO() As String
        Try
            Dim errMsg As String = ""
            ' The flag must be set before any service client is created, because each client fixes
            ' its URL from GetWorkingURL at creation. A client built earlier keeps the old URL.
            _loginSSO = True
            ' GetWorkingURL is empty only when ServerURL is empty.
            If GetWorkingURL() <> "" Then
                ' A throwaway Auth client is pointed at the plain server URL, not the working URL,
                ' so the SSO handshake happens there. It shares the cookie container.
                Dim authclient = New WSAuth.Auth
                authclient.CookieContainer = _cc
                If _timeout > 0 Then
                    authclient.Timeout = _timeout
                End If
                authclient.Url = _serverUrl & "services/auth.asmx"
                authclient.PreAuthenticate = True
                authclient.Credentials = System.Net.CredentialCache.DefaultCredentials

                If _proxy IsNot Nothing Then
                    authclient.Proxy = _proxy
                End If

                errMsg = authclient.LoginSSO(3)
                If errMsg = "" Then
                    ' The session made on the server URL is handed over by passcode to AuthObj,
                    ' which talks to the working URL.
                    Dim passcode = authclient.GetSessionPasscode
                    errMsg = AuthObj.RestoreSession(passcode, "<RESTORE_SESSION_KEY>")
                End If
            Else
                ' Without a URL the default credentials are stored in _nc, so AuthObj and every
                ' later client authenticate as the current Windows user.
                _nc = System.Net.CredentialCache.DefaultCredentials
                errMsg = AuthObj.LoginSSO(3)
            End If

            If errMsg = "" Then
                InitAfterLogin()
                Return ""
            Else
                Return errMsg
            End If
        Catch ex As Exception
            Return ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' A new value only reaches service clients created after the change; ones already built keep
    ''' their old timeout.
    ''' </summary>
    Public Property Timeout As Long
        Get
            Return _timeout
        End Get
        Set(value As Long)
            _timeout = value
        End Set
    End Property

    ''' <summary>
    ''' Shared setup for every service client: cookie container, timeout, URL, credentials and
    ''' proxy. Because it runs once per client, later changes to these settings do not reach
    ''' existing clients.
    ''' </summary>
    Private Sub SetupSopaClient(sc As Web.Services.Protocols.SoapHttpClientProtocol, urlPart As String)
        sc.CookieContainer = _cc
        If _timeout > 0 Then
            ' The client's Timeout is an Integer, so a _timeout above Int32.MaxValue fails here
            ' with an overflow.
            sc.Timeout = _timeout
        End If
        ' The URL is computed once, from the SSO state at the moment the client is first
        ' requested.
        sc.Url = GetWorkingURL() & urlPart
        If _nc IsNot Nothing Then
            sc.PreAuthenticate = True
            sc.Credentials = _nc
        End If
        If _proxy IsNot Nothing Then
            sc.Proxy = _proxy
        End If
    End Sub

    ''' <summary>
    ''' Each of the following properties uses the same pattern: build the client on first access,
    ''' run SetupSopaClient with its service path, then return the cached instance.
    ''' </summary>
    Private ReadOnly Property MFUObj As mfu.MFUHandler
        Get
            If _mfus Is Nothing Then
                _mfus = New mfu.MFUHandler
                SetupSopaClient(_mfus, "services/mfuhandler.asmx")
            End If
            Return _mfus
        End Get
    End Property

    Friend ReadOnly Property AuditLogsObj As WSAuditLogs.AuditLogs
        Get
            If _auditLogs Is Nothing Then
                _auditLogs = New WSAuditLogs.AuditLogs
                SetupSopaClient(_auditLogs, "services/auditLogs.asmx")
            End If
            Return _auditLogs
        End Get
    End Property

    Private ReadOnly Property ServiceObj As WSServices.Services
        Get
            If _service Is Nothing Then
                _service = New WSServices.Services
                SetupSopaClient(_service, "services/services.asmx")
            End If
            Return _service
        End Get
    End Property

    Friend ReadOnly Property SecuObjectsObj As WSSecuObjects.SecuObjects
        Get
            If _secuObjects Is Nothing Then
                _secuObjects = New WSSecuObjects.SecuObjects
                SetupSopaClient(_secuObjects, "services/secuobjects.asmx")
            End If
            Return _secuObjects
        End Get
    End Property

    Friend ReadOnly Property AuthObj As WSAuth.Auth
        Get
            If _auth Is Nothing Then
                _auth = New WSAuth.Auth
                SetupSopaClient(_auth, "services/auth.asmx")
            End If
            Return _auth
        End Get
    End Property

    Public ReadOnly Property DocumentsObj As WSDocuments.Documents
        Get
            If _documents Is Nothing Then
                _documents = New WSDocuments.Documents
                SetupSopaClient(_documents, "services/documents.asmx")
            End If
            Return _documents
        End Get
    End Property

    Friend ReadOnly Property FoldersObj As WSFolders.Folders
        Get
            If _folders Is Nothing Then
                _folders = New WSFolders.Folders
                SetupSopaClient(_folders, "services/folders.asmx")
            End If
            Return _folders
        End Get
    End Property

    Friend ReadOnly Property QuerysObj As WSQuerys.Querys
        Get
            If _querys Is Nothing Then
                _querys = New WSQuerys.Querys
                SetupSopaClient(_querys, "services/querys.asmx")
            End If
            Return _querys
        End Get
    End Property

    Friend ReadOnly Property UserRolesObj As WSUserRoles.UserRoles
        Get
            If _userRoles Is Nothing Then
                _userRoles = New WSUserRoles.UserRoles
                SetupSopaClient(_userRoles, "services/userroles.asmx")
            End If
            Return _userRoles
        End Get
    End Property

    Friend ReadOnly Property PropertyObjectsObj As WSPropertyObjects.PropertyObjects
        Get
            If _propertyObjects Is Nothing Then
                _propertyObjects = New WSPropertyObjects.PropertyObjects
                SetupSopaClient(_propertyObjects, "services/propertyobjects.asmx")
            End If
            Return _propertyObjects
        End Get
    End Property

    Friend ReadOnly Property IndexcardsObj As WSIndexCards.IndexCards
        Get
            If _indexCards Is Nothing Then
                _indexCards = New WSIndexCards.IndexCards
                SetupSopaClient(_indexCards, "services/indexcards.asmx")
            End If
            Return _indexCards
        End Get
    End Property

    Friend ReadOnly Property WorkflowsObj As WSWorkflows.Workflows
        Get
            If _workflows Is Nothing Then
                _workflows = New WSWorkflows.Workflows
                SetupSopaClient(_workflows, "services/workflows.asmx")
            End If
            Return _workflows
        End Get
    End Property

    Friend ReadOnly Property CloudsObj As Clouds.Clouds
        Get
            If _clouds Is Nothing Then
                _clouds = New Clouds.Clouds
                ' This is the only client served from the "cloud/" path instead of "services/".
                SetupSopaClient(_clouds, "cloud/clouds.asmx")
            End If
            Return _clouds
        End Get
    End Property

    Friend ReadOnly Property QuotasObj As WSQuota.Quota
        Get
            If _quota Is Nothing Then
                _quota = New WSQuota.Quota
                SetupSopaClient(_quota, "services/quota.asmx")
            End If
            Return _quota
        End Get
    End Property

    Friend ReadOnly Property WebObj As WSWeb.Web
        Get
            If _web Is Nothing Then
                _web = New WSWeb.Web
                SetupSopaClient(_web, "services/web.asmx")
            End If
            Return _web
        End Get
    End Property

    Public ReadOnly Property PluginObj As WSPlugin.Plugin
        Get
            If _plugin Is Nothing Then
                _plugin = New WSPlugin.Plugin
                SetupSopaClient(_plugin, "services/plugin.asmx")
            End If
            Return _plugin
        End Get
    End Property

    ''' <summary>
    ''' Goes through the ServerURL setter, so the URL is normalised and the TLS settings are applied
    ''' immediately.
    ''' </summary>
    Public Sub New(srvUrl As String, Optional timeout As Long = 0)
        ServerURL = srvUrl
        _timeout = timeout
    End Sub

    ''' <summary>
    ''' Leaves the server URL empty; ServerURL must be set before any service or download call.
    ''' </summary>
    Public Sub New(timeout As Long)
        _serverUrl = ""
        _timeout = timeout
    End Sub

    Public Sub New()
        _serverUrl = ""
        _timeout = 0
    End Sub

    ''' <summary>
    ''' Resumes an existing session by injecting its ASP.NET session cookie and auth token into the
    ''' shared container. It does not call InitAfterLogin, so LoginUser stays Nothing and Logined
    ''' returns False until a login or RestoreSession.
    ''' </summary>
    Public Sub RestoreConnection(aspSessionId As String, authToken As String, enableSSO As Boolean)
        _loginSSO = False

        ' The cookies are scoped to _serverUrl. An empty server URL makes the Uri constructor
        ' throw.
        _cc.Add(New System.Uri(_serverUrl), New Net.Cookie("ASP.NET_SessionId", aspSessionId))
        _cc.Add(New System.Uri(_serverUrl), New Net.Cookie("AuthToken", authToken))

        ' With SSO, later requests also carry the Windows credentials, but only on clients created
        ' from now on.
        If enableSSO Then
            _nc = System.Net.CredentialCache.DefaultCredentials
        End If
    End Sub

    ''' <summary>
    ''' Restores a session from a passcode and reloads the user environment. InitAfterLogin runs
    ''' even if errMsg is non-empty, and any exception it throws is returned as text.
    ''' </summary>
    Public Function RestoreSession(passcode As String) As String
        Try
            Dim errMsg = AuthObj.RestoreSession(passcode, "<RESTORE_SESSION_KEY>")
            InitAfterLogin()
            Return errMsg
        Catch ex As Exception
            Return ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the per-login state from one GetUserEnviornmentSetting reply. The three lists are
    ''' cleared first, so calling it again replaces the folders instead of appending to them.
    ''' </summary>
    Private Sub InitAfterLogin()
        _rootFolder.Clear()
        _workflowFolder.Clear()
        _systemFolder.Clear()
        Dim node = UserRolesObj.GetUserEnviornmentSetting()
        Dim rnode = HandleResult(node)
        ' Each attribute is optional; a missing one leaves the previous value in place.
        If rnode.Attributes("DateFormat") IsNot Nothing Then
            _dateFormat = rnode.Attributes("DateFormat").Value
        End If
        If rnode.Attributes("DateTimeFormat") IsNot Nothing Then
            _dateTimeFormat = rnode.Attributes("DateTimeFormat").Value
        End If
        If rnode.Attributes("inbox") IsNot Nothing Then
            ' CInt throws when the inbox attribute is not numeric, which makes the calling login
            ' method fail.
            _inboxCount = CInt(rnode.Attributes("inbox").Value)
        End If

        node = rnode.Item("RDUser")
        ' The login user is built from the RDUser child together with its RDOrganization sibling.
        _loginUser = New RDUser(Me, node, Nothing, rnode.Item("RDOrganization"))

        ' Folders come from fixed child paths, e.g. RootFolder/RDFolder, each wrapped with this
        ' server as owner.
        For Each p As Xml.XmlNode In rnode.SelectNodes("RootFolder/RDFolder")
            _rootFolder.Add(New RDFolder(Me, p, Nothing))
        Next
        For Each p As Xml.XmlNode In rnode.SelectNodes("WorkflowFolder/RDFolder")
            _workflowFolder.Add(New RDFolder(Me, p, Nothing))
        Next
        For Each p As Xml.XmlNode In rnode.SelectNodes("SystemFolder/RDFolder")
            _systemFolder.Add(New RDFolder(Me, p, Nothing))
        Next

    End Sub

    ''' <summary>
    ''' Exchanges a JWT for a session. Throws if the domain list cannot be read, and returns
    ''' "Invalid domain id!" when no domain matches both the id and the JWT type.
    ''' </summary>
    Public Function LoginWithJWT(jwt As String, domainId As Long) As String
        Dim listDomains As List(Of RDLDAPConfig) = GetAllDomains()
        For Each _domain In listDomains
            If _domain.Id = domainId AndAlso _domain.AuthenticationType = RDLDAPConfig.LDAPType.JWT Then
                ' A new web client is used here, without the shared cookie container, credentials
                ' or proxy. The session is established afterwards through AuthObj.
                Using wc = New WebClientWithCookies()
                    Dim values As New Specialized.NameValueCollection
                    values.Add("jwt", jwt)
                    ' The JWT is posted as a form field to the domain's OuPath plus
                    ' "jwtlogin.aspx", and the reply is decoded as UTF-8.
                    Dim result = Text.Encoding.UTF8.GetString(wc.UploadValues(_domain.OuPath & "jwtlogin.aspx", "POST", values))
                    If result.StartsWith("Error") Then
                        Return result
                    Else
                        ' Any reply not starting with "Error" is treated as a one-time passcode
                        ' for the real login.
                        Dim errMsg = AuthObj.LoginWithOneTimePasscode(result, 3)
                        If errMsg = "" Then
                            InitAfterLogin()
                            Return ""
                        Else
                            Return errMsg
                        End If
                    End If
                End Using
            End If
        Next
        Return "Invalid domain id!"
    End Function

    ''' <summary>
    ''' Password login. domainId 0 is passed through unchanged. Returns "" on success, otherwise the
    ''' server message or the exception text.
    ''' </summary>
    Public Function Login(uId As String, password As String, Optional domainId As Long = 0) As String
        Try
            Dim errMsg = ""
            errMsg = AuthObj.LoginWithNewPassword(uId, password, domainId, "", False, 3)
            If errMsg = "" Then
                InitAfterLogin()
                Return ""
            Else
                Return errMsg
            End If
        Catch ex As Exception
            Return ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Like Login but returns the server's LoginResult. If the call itself throws, a new
    ''' LoginResult is made so Msg can carry the exception text.
    ''' </summary>
    Public Function LoginWithDetail(username As String, password As String, Optional domainId As Long = 0) As WSAuth.LoginResult
        Dim lrs As WSAuth.LoginResult = Nothing
        Try
            lrs = AuthObj.LoginWithDetail(username, password, domainId, "", False, 3)
            If lrs.Msg = "" Then
                InitAfterLogin()
            End If
        Catch ex As Exception
            If lrs Is Nothing Then
                lrs = New WSAuth.LoginResult()
            End If
            ' When the server reported success but InitAfterLogin then threw, the exception text
            ' overwrites the empty Msg, so callers still see a failure.
            lrs.Msg = ex.ToString

        End Try
        Return lrs
    End Function

    ''' <summary>
    ''' Sets the proxy for the web client on its next GetWC call and for service clients created
    ''' afterwards. An empty username makes the proxy use the process's default credentials.
    ''' </summary>
    Public Sub SetProxy(address As String, port As Integer, username As String, pwd As String, domain As String)
        _proxy = New Net.WebProxy(address, port)
        If username <> "" Then
            _proxync = New Net.NetworkCredential(username, pwd, domain)
            _proxy.Credentials = _proxync
        Else
            _proxy.Credentials = System.Net.CredentialCache.DefaultCredentials
        End If
    End Sub

    ''' <summary>
    ''' SetProxy followed by Login in one call. The proxy is assigned before AuthObj is first
    ''' created, so a fresh instance sends its login through it.
    ''' </summary>
    Public Function LoginWithProxy(uId As String, password As String, address As String, port As Integer, username As String, pwd As String, domain As String, Optional domainId As Long = 0) As String
        Try
            _proxy = New Net.WebProxy(address, port)
            If username <> "" Then
                _proxync = New Net.NetworkCredential(username, pwd, domain)
                _proxy.Credentials = _proxync
            Else
                _proxy.Credentials = System.Net.CredentialCache.DefaultCredentials
            End If
            Dim errMsg = ""
            errMsg = AuthObj.LoginWithNewPassword(uId, password, domainId, "", False, 3)
            If errMsg = "" Then
                InitAfterLogin()
                Return ""
            Else
                Return errMsg
            End If
        Catch ex As Exception
            Return ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Stores the default credentials before querying the server, so this and later clients
    ''' authenticate as the Windows user.
    ''' </summary>
    Public Function GetSSOInfo() As String
        _nc = System.Net.CredentialCache.DefaultCredentials
        Return AuthObj.GetSSOInfo()
    End Function

    ''' <summary>
    ''' No server round trip unless a login has populated LoginUser.
    ''' </summary>
    Public Function Logined() As Boolean
        If _loginUser IsNot Nothing Then
            Return AuthObj.Logined
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Clears local session state before telling the server to log off. The service clients and
    ''' cookies remain, and the server's reply is returned.
    ''' </summary>
    Public Function Logout() As String
        _nc = Nothing
        _loginUser = Nothing
        _account = Nothing
        RootFolderList.Clear()
        WorkflowFolderList.Clear()
        _inboxCount = 0
        Return AuthObj.Logoff
    End Function

    ''' <summary>
    ''' Fetched once per login; Logout resets the cache.
    ''' </summary>
    Public Function GetAccount() As RDAccount
        If _account Is Nothing Then
            Dim node = CloudsObj.GetAccount
            Dim xmlN = HandleResult(node)
            _account = New RDAccount(Me, xmlN, Nothing)
        End If
        Return _account
    End Function
    ''' <summary>
    ''' Each child of the reply becomes one RDLDAPConfig. No login is needed beforehand, which is
    ''' what lets LoginWithJWT call this first.
    ''' </summary>
    Public Function GetAllDomains() As List(Of RDLDAPConfig)
        Dim ret As New List(Of RDLDAPConfig)
        Dim node = AuthObj.GetAllDomains
        Dim rnode = HandleResult(node)

        For Each n As Xml.XmlNode In rnode.ChildNodes
            Dim d As New RDLDAPConfig(n, Nothing)
            ret.Add(d)
        Next
        Return ret
    End Function

    ''' <summary>
    ''' <para>Provided For HTA. Equivelent to GetAllDomains() without generic</para>
    ''' </summary>
    ''' <returns></returns>
    Public Function GetAllDomainsArrayList() As ArrayList
        ' Same content as GetAllDomains, returned as an ArrayList for COM callers that cannot use
        ' generics.
        Dim ret As New ArrayList
        Dim node = AuthObj.GetAllDomains
        Dim rnode = HandleResult(node)
        For Each n As Xml.XmlNode In rnode.ChildNodes
            Dim d As New RDLDAPConfig(n, Nothing)
            ret.Add(d)
        Next
        Return ret
    End Function

    ''' <summary>
    ''' Paging and sorting values are passed to the server unchanged; each child node becomes one
    ''' RDInbox.
    ''' </summary>
    Public Function GetInbox(offset As Integer, length As Integer, Optional sortField As String = "startDate", Optional sortAsc As Boolean = False) As List(Of RDInbox)
        Dim ret As New List(Of RDInbox)
        Dim node = WorkflowsObj.GetInbox(offset, length, sortField, sortAsc)
        Dim rnode = HandleResult(node)
        For Each n As Xml.XmlNode In rnode.ChildNodes
            Dim d As New RDInbox(Me, n)
            ret.Add(d)
        Next
        Return ret
    End Function

    ''' <summary>
    ''' The server returns the count as text. Non-numeric text, such as an error message, is thrown
    ''' as the exception message.
    ''' </summary>
    Public Function GetInboxCount() As Long
        Dim ret As New List(Of RDInbox)
        Dim countStr = WorkflowsObj.GetInboxCount()
        If IsNumeric(countStr) Then
            Return CLng(countStr)
        Else
            Throw New Exception(countStr)
        End If
    End Function

    ''' <summary>
    ''' The reply root itself is the single inbox item, not a list.
    ''' </summary>
    Public Function GetInboxByTaskId(taskId As Integer) As RDInbox
        Dim ret As New List(Of RDInbox)
        Dim node = WorkflowsObj.GetInboxByTaskId(taskId)
        Dim rnode = HandleResult(node)

        Return New RDInbox(Me, rnode)
    End Function

    Public Function GetWFInstanceById(wiId As Long) As RDWorkflowInstance
        Dim node = WorkflowsObj.GetWorkflowInstanceById(wiId)
        Dim rnode = HandleResult(node)
        Return New RDWorkflowInstance(Me, rnode, Nothing)
    End Function

    Public Function GetAllRoles() As List(Of RDRole)
        Dim ret As New List(Of RDRole)
        Dim node = UserRolesObj.GetAllRoles()
        Dim rnode = HandleResult(node)
        For Each n As Xml.XmlNode In rnode.ChildNodes
            Dim r As New RDRole(Me, n)
            ret.Add(r)
        Next
        Return ret
    End Function

    Public Function GetAllUsers() As List(Of RDUser)
        Dim ret As New List(Of RDUser)
        Dim node = UserRolesObj.GetUsers(Nothing, 0, 0)
        Dim rnode = HandleResult(node)
        For Each n As Xml.XmlNode In rnode.ChildNodes
            Dim r As New RDUser(Me, n, Nothing, Nothing)
            ret.Add(r)
        Next
        Return ret
    End Function

    Public Function CreateUser(username As String, ByRef reportTo As RDUser) As RDUser
        Dim rs = New RDUser(Me, Nothing, reportTo, Nothing)
        rs.Name = username
        Return rs
    End Function

    Public Sub UpdateUserInfo(oldPwd As String, pwd As String, cpwd As String, apeosPwd As String, acting As String, actingFrom As String, actingTo As String)
        Dim node = UserRolesObj.UpdateUserInformation(oldPwd, pwd, cpwd, apeosPwd, acting, actingFrom, actingTo, "")
        HandleResult(node)
    End Sub

    Public Function GetDocumentById(id As Long) As RDDocument
        Dim node = DocumentsObj.GetDocumentById(id)
        Dim rnode = HandleResult(node)
        Return New RDDocument(Me, rnode, Nothing)
    End Function

    Public Function GetFolderById(id As Long) As RDFolder
        Dim node = FoldersObj.GetFolderById(id)
        Dim rnode = HandleResult(node)
        Return New RDFolder(Me, rnode, Nothing)
    End Function

    ''' <summary>
    ''' Picks the wrapper class from the root element name. An unrecognised name returns Nothing
    ''' instead of throwing.
    ''' </summary>
    Public Function GetSecuObjectById(id As Long) As RDSecuObjects

        Dim node = SecuObjectsObj.GetSecuObjectById(id)
        Dim rnode = HandleResult(node)
        If rnode.Name = "RDFolder" Then
            Return New RDFolder(Me, rnode, Nothing)
        ElseIf rnode.Name = "RDDocument" Then
            Return New RDDocument(Me, rnode, Nothing)
        ElseIf rnode.Name = "RDPMProject" Then
            Return New RDPMProject(Me, rnode, Nothing)
        ElseIf rnode.Name = "RDWFInstance" Then
            Return New RDWorkflowInstance(Me, rnode, Nothing)
        ElseIf rnode.Name = "RDLink" Then
            Return New RDLink(Me, rnode, Nothing)
        Else
            Return Nothing
        End If
    End Function

    Public Function GetQuotaSchemaById(id As Long) As RDQuotaSchema
        Dim node = QuotasObj.GetQuotaSchemaById(id)
        Dim rnode = HandleResult(node)
        Return New RDQuotaSchema(rnode, Nothing)
    End Function

    Public Function GetVersionById(id As Long) As RDVersion
        Dim node = DocumentsObj.GetVersionById(id)
        Dim rnode = HandleResult(node)
        Return New RDVersion(Me, rnode, Nothing)
    End Function

    Public Function GetLookupById(id As Long) As RDLookup
        Dim node = IndexcardsObj.GetLookupById(id)
        Dim rnode = HandleResult(node)
        Return New RDLookup(Me, rnode)
    End Function

    Public Function GetLookupByName(name As String) As RDLookup
        Dim node = IndexcardsObj.GetLookupByName(name)
        Dim rnode = HandleResult(node)
        Return New RDLookup(Me, rnode)
    End Function

    ''' <summary>
    ''' Checks root, then workflow, then system folders, and returns the first exact, case-sensitive
    ''' name match or Nothing.
    ''' </summary>
    Private Function GetRootFolderByName(name As String) As RDFolder
        For Each f As RDFolder In RootFolderList
            If f.Name = name Then
                Return f
            End If
        Next
        For Each f As RDFolder In WorkflowFolderList
            If f.Name = name Then
                Return f
            End If
        Next
        For Each f As RDFolder In SystemFolderList
            If f.Name = name Then
                Return f
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Resolves a backslash-separated path: the first segment must be a cached root-level folder
    ''' and the rest is resolved by the server. E.g. "Projects\Alpha\Reports" looks up root
    ''' "Projects" and sends "Alpha\Reports" with its id.
    ''' </summary>
    Public Function GetFolderByPath(path As String) As RDFolder
        Dim firstSlashPos As Integer = path.IndexOf("\")
        ' A path with no backslash, or one starting with a backslash (position 0), is looked up as
        ' a single root name.
        If firstSlashPos > 0 Then
            Dim rname As String = path.Substring(0, firstSlashPos)
            path = path.Substring(firstSlashPos + 1)
            Dim rf As RDFolder = GetRootFolderByName(rname)
            If rf IsNot Nothing Then
                Dim node = FoldersObj.GetFolderByPath(rf.Id, path)
                Dim rnode = HandleResult(node)
                Return New RDFolder(Me, rnode, Nothing)
            Else
                ' A missing root throws for multi-segment paths, while the single-segment branch
                ' below returns Nothing instead.
                Throw New Exception("Root folder not found!")
            End If
        Else
            Return GetRootFolderByName(path)
        End If
    End Function

    Public Function GetIndexcardById(iId As Long) As RDIndexCard
        Dim node = IndexcardsObj.GetIndexCardById(iId)
        Dim indexCard As Xml.XmlNode = HandleResult(node)
        Return New RDIndexCard(Me, indexCard)
    End Function

    ''' <summary>
    ''' Each child of the reply becomes an RDIndexCard, in server order.
    ''' </summary>
    Public Function GetAllIndexcard() As List(Of RDIndexCard)
        Dim indexCards = IndexcardsObj.GetAllIndexCards()
        Dim rNode As Xml.XmlNode = HandleResult(indexCards)
        Dim results As New List(Of RDIndexCard)

        For rIndex = 0 To rNode.ChildNodes.Count - 1
            Dim r As New RDIndexCard(Me, rNode.ChildNodes(rIndex))
            results.Add(r)
        Next
        Return results
    End Function

    Public Function DeleteFolder(fid As Long) As String
        Return FoldersObj.DeleteFolder(fid)
    End Function

    Public Function DeleteDocument(did As Long) As String
        Return DocumentsObj.Delete(did)
    End Function

    ''' <summary>
    ''' Maps the server's seven positional child values to display labels taken from the plugin
    ''' settings. Children 0 to 6 must be project code, subject, receive date, sender, personal
    ''' name, recipient and department, in that order.
    ''' </summary>
    Public Function ExtractDataFromTempFolder(fId As Long, identifier As String, fileExtension As String) As Dictionary(Of String, String)
        Dim node = DocumentsObj.ExtractDataFromTempFolder(fId, identifier, fileExtension)
        Dim rnode = HandleResult(node)
        Dim ret As New Dictionary(Of String, String)
        ' If the settings call failed, this dictionary is empty and the label lookups below throw
        ' KeyNotFoundException. Two labels with the same value make Add throw.
        Dim dic = GetOutlookPluginSetting()
        ret.Add(dic("ProjectCode"), rnode.ChildNodes.Item(0).InnerText)
        ret.Add(dic("Subject"), rnode.ChildNodes.Item(1).InnerText)
        ret.Add(dic("ReceiveDate"), rnode.ChildNodes.Item(2).InnerText)
        ret.Add(dic("Sender"), rnode.ChildNodes.Item(3).InnerText)
        ret.Add("Personal Name", rnode.ChildNodes.Item(4).InnerText)
        ret.Add(dic("To"), rnode.ChildNodes.Item(5).InnerText)
        ret.Add("UraDepartment", rnode.ChildNodes.Item(6).InnerText)
        Return ret
    End Function

    ''' <summary>
    ''' Same positional mapping as ExtractDataFromTempFolder, applied to a stored document.
    ''' </summary>
    Public Function ExtractDataFromDocument(fId As Long, dId As Long) As Dictionary(Of String, String)
        Dim node = DocumentsObj.ExtractDataFromDocument(fId, dId)
        Dim rnode = HandleResult(node)
        Dim ret As New Dictionary(Of String, String)
        Dim dic = GetOutlookPluginSetting()
        ret.Add(dic("ProjectCode"), rnode.ChildNodes.Item(0).InnerText)
        ret.Add(dic("Subject"), rnode.ChildNodes.Item(1).InnerText)
        ret.Add(dic("ReceiveDate"), rnode.ChildNodes.Item(2).InnerText)
        ret.Add(dic("Sender"), rnode.ChildNodes.Item(3).InnerText)
        ret.Add("Personal Name", rnode.ChildNodes.Item(4).InnerText)
        ret.Add(dic("To"), rnode.ChildNodes.Item(5).InnerText)
        ret.Add("UraDepartment", rnode.ChildNodes.Item(6).InnerText)
        Return ret
    End Function
    ''' <summary>
    ''' For web QRCode generation
    ''' </summary>
    ''' <returns>QRCode setting</returns>
    Public Function GetQrCodeSetting() As Dictionary(Of String, String)
        ' Errors are swallowed, so the caller gets whatever entries were added before the failure,
        ' possibly none. A repeated element name ends the loop with the entries collected so far.
        Dim rtn As New Dictionary(Of String, String)
        Try
            Dim node = DocumentsObj.GetQrCodeSetting()
            Dim rnode = HandleResult(node)
            For Each n As Xml.XmlNode In rnode.ChildNodes
                rtn.Add(n.Name, n.InnerText)
            Next
        Catch ex As Exception
            'return the default
        End Try
        Return rtn
    End Function

    ''' <summary>
    ''' Element name to text map. It supplies the labels used by the Extract methods, with the same
    ''' swallow-errors behaviour as GetQrCodeSetting.
    ''' </summary>
    Public Function GetOutlookPluginSetting() As Dictionary(Of String, String)
        Dim rtn As New Dictionary(Of String, String)
        Try
            Dim node = DocumentsObj.GetOutlookPluginSetting()
            Dim rnode = HandleResult(node)
            For Each n As Xml.XmlNode In rnode.ChildNodes
                rtn.Add(n.Name, n.InnerText)
            Next
        Catch ex As Exception
            'return the default
        End Try
        Return rtn
    End Function

    ''' <summary>
    ''' The date is sent as text in "yyyy-MM-dd HH:mm:ss" form. An empty reply gives an empty list.
    ''' </summary>
    Public Function GetMailIDs(dateAfter As Date) As List(Of Dictionary(Of String, Object))
        Dim sdc As String = dateAfter.ToString("yyyy-MM-dd HH:mm:ss")
        Dim node = DocumentsObj.GetMailIDs(sdc)
        Dim rnode = HandleResult(node)
        Dim rtn As New List(Of Dictionary(Of String, Object))
        If rnode.FirstChild Is Nothing Then Return rtn
        For Each n As Xml.XmlNode In rnode.ChildNodes
            Dim ndc As New Dictionary(Of String, Object)
            ' Every child must carry all four attributes, or Value on the missing one throws.
            ' IsUnderPersonal becomes a Boolean after trimming and lowering, and DelegateStatus is
            ' lowered.
            ndc.Add("ID", n.Attributes("Id").Value)
            ndc.Add("ConversationId", n.Attributes("conversationId").Value)
            ndc.Add("IsUnderPersonal", n.Attributes("IsUnderPersonal").Value.Trim.ToLower = "true")
            ndc.Add("DelegateStatus", n.Attributes("DelegateStatus").Value.Trim.ToLower)
            rtn.Add(ndc)

        Next
        Return rtn
    End Function

    ''' <summary>
    ''' Reads two reply shapes into one dictionary. Named children (mailObj, duplicateFolderId,
    ''' conversationId) are read when there are at least two. Then the first child is parsed by
    ''' position.
    ''' </summary>
    Public Function CheckMailIsExists(mailId As String, conversationId As String, mailSentDate As String, mailSender As String) As Dictionary(Of String, Object)
        Dim node = DocumentsObj.CheckMailIsExists(mailId, conversationId, mailSentDate, mailSender)
        Dim rnode = HandleResult(node)
        Dim rtn As New Dictionary(Of String, Object)
        ' The named scan runs only with more than one child, so a lone mailObj is never turned
        ' into a document here.
        If rnode.HasChildNodes AndAlso rnode.ChildNodes IsNot Nothing AndAlso rnode.ChildNodes.Count > 1 Then
            For Each n As Xml.XmlNode In rnode.ChildNodes
                If n.Name = "mailObj" AndAlso n.HasChildNodes Then
                    If n.FirstChild IsNot Nothing Then
                        Dim d As New RDDocument(Me, n.FirstChild, Nothing)
                        If d IsNot Nothing Then
                            rtn.Add("docObj", d)
                        End If
                    End If
                End If
                If n.Name = "duplicateFolderId" Then
                    rtn.Add("duplicateFolderId", n.InnerText)
                End If
                If n.Name = "conversationId" Then
                    rtn.Add("conversationId", n.InnerText)
                End If
            Next
        End If
        ' An empty reply returns only what the named scan found.
        If rnode.FirstChild Is Nothing Then Return rtn

        ' A first child with no content means no match: MailID and RDCollection are set to empty
        ' strings rather than left missing.
        If rnode.FirstChild.FirstChild Is Nothing Then
            rtn.Add("MailID", "")
            rtn.Add("RDCollection", "")
            Return rtn
        End If

        ' Positional layout of the first child: 0 is the mail id, 1 wraps the folder list one
        ' level down, 2 is the personal flag, 3 is the owner name.
        rtn.Add("MailID", rnode.FirstChild.ChildNodes.Item(0).InnerText)
        Dim col As New RDCollection(RDCollection.RDType.RDFolder)
        For Each n As Xml.XmlNode In rnode.FirstChild.ChildNodes.Item(1).FirstChild.ChildNodes
            col.Add(New RDFolder(Me, n, Nothing))
        Next
        rtn.Add("RDCollection", col)
        rtn.Add("IsUnderPersonal", rnode.FirstChild.ChildNodes.Item(2).InnerText.ToLower.Trim = "true")
        rtn.Add("OwnerName", rnode.FirstChild.ChildNodes.Item(3).InnerText)
        Return rtn
    End Function

    ''' <summary>
    ''' Batch form of CheckMailIsExists: the mail fields are sent as one XML request and each reply
    ''' child is parsed by GetCheckMailDic, in the server's order.
    ''' </summary>
    Public Function CheckMailIsExists(datas As List(Of Dictionary(Of String, String))) As List(Of Dictionary(Of String, Object))
        Dim xmlDoc As New Xml.XmlDocument
        Dim datasNode As Xml.XmlNode = GlobalConstant.CreateXmlNode(xmlDoc, "Datas", xmlDoc, "")
        For Each d As Dictionary(Of String, String) In datas
            Dim mail_mailId = ""
            Dim mail_conversationId As String = Nothing
            Dim mail_mailSentDate As String = Nothing
            Dim mail_mailSender As String = Nothing

            ' Each dictionary must contain all four keys, or the indexer throws
            ' KeyNotFoundException. Only MailID is replaced by "" when empty.
            If Not String.IsNullOrEmpty(d("MailID")) Then
                mail_mailId = d("MailID")
            End If
            ' The other three fields are copied as they are, empty or Nothing included; the If
            ' blocks assign the same value again.
            mail_conversationId = d("ConversationID")
            If Not String.IsNullOrEmpty(d("ConversationID")) Then
                mail_conversationId = d("ConversationID")
            End If
            mail_mailSentDate = d("MailSentDate")
            If Not String.IsNullOrEmpty(d("MailSentDate")) Then
                mail_mailSentDate = d("MailSentDate")
            End If
            mail_mailSender = d("MailSender")
            If Not String.IsNullOrEmpty(d("MailSender")) Then
                mail_mailSender = d("MailSender")
            End If

            ' One Data element per input, with the four values as attributes, e.g. MailID=""
            ' ConversationID="..." and so on.
            Dim oneDataNode = GlobalConstant.CreateXmlNode(xmlDoc, "Data", datasNode, "")
            oneDataNode.Attributes.Append(xmlDoc.CreateAttribute("MailID")).Value = mail_mailId
            oneDataNode.Attributes.Append(xmlDoc.CreateAttribute("ConversationID")).Value = mail_conversationId
            oneDataNode.Attributes.Append(xmlDoc.CreateAttribute("MailSentDate")).Value = mail_mailSentDate
            oneDataNode.Attributes.Append(xmlDoc.CreateAttribute("MailSender")).Value = mail_mailSender
        Next
        Dim node = DocumentsObj.CheckMailIsExistsV2(datasNode)
        Dim rnode = HandleResult(node)
        Dim rtnDicList As New List(Of Dictionary(Of String, Object))
        For Each r As Xml.XmlNode In rnode.ChildNodes
            Dim rtn As Dictionary(Of String, Object) = GetCheckMailDic(r)
            rtnDicList.Add(rtn)
        Next

        Return rtnDicList
    End Function

    ''' <summary>
    ''' Per-item parser for the batch reply, with the same named scan and positional layout as the
    ''' single CheckMailIsExists.
    ''' </summary>
    Private Function GetCheckMailDic(ByRef node As Xml.XmlNode) As Dictionary(Of String, Object)
        Dim rtn As New Dictionary(Of String, Object)
        If node.HasChildNodes AndAlso node.ChildNodes IsNot Nothing AndAlso node.ChildNodes.Count > 1 Then
            For Each n As Xml.XmlNode In node.ChildNodes
                If n.Name = "mailObj" AndAlso n.HasChildNodes Then
                    If n.FirstChild IsNot Nothing Then
                        Dim d As New RDDocument(Me, n.FirstChild, Nothing)
                        If d IsNot Nothing Then
                            rtn.Add("docObj", d)
                        End If
                    End If
                End If
                If n.Name = "duplicateFolderId" Then
                    rtn.Add("duplicateFolderId", n.InnerText)
                End If
                If n.Name = "conversationId" Then
                    rtn.Add("conversationId", n.InnerText)
                End If
            Next
        End If
        If node.FirstChild Is Nothing Then Return rtn
        ' Unlike the single version, an unmatched item still reports its mail id by scanning for a
        ' MailID child; the last one found wins, and "" is used if none exists.
        If node.FirstChild.FirstChild Is Nothing Then
            Dim rstr = ""
            For Each n As Xml.XmlNode In node.ChildNodes
                If n.Name = "MailID" Then
                    rstr = n.InnerText
                End If
            Next
            rtn.Add("MailID", rstr)
            rtn.Add("RDCollection", "")
            Return rtn
        End If

        rtn.Add("MailID", node.FirstChild.ChildNodes.Item(0).InnerText)
        Dim col As New RDCollection(RDCollection.RDType.RDFolder)
        For Each n As Xml.XmlNode In node.FirstChild.ChildNodes.Item(1).FirstChild.ChildNodes
            col.Add(New RDFolder(Me, n, Nothing))
        Next
        rtn.Add("RDCollection", col)
        rtn.Add("IsUnderPersonal", node.FirstChild.ChildNodes.Item(2).InnerText.ToLower.Trim = "true")
        rtn.Add("OwnerName", node.FirstChild.ChildNodes.Item(3).InnerText)
        Return rtn
    End Function

    ''' <summary>
    ''' Asks the server whether this mail already exists relative to the target folder. The sent
    ''' date is formatted as in GetMailIDs and the folder id is sent as text.
    ''' </summary>
    Public Function CheckMailIsDuplicate(mailCode As String, mailSentDate As Date, mailSender As String, targetFolderFid As Long) As Dictionary(Of String, String)
        Dim sdc As String = mailSentDate.ToString("yyyy-MM-dd HH:mm:ss")
        Dim node = DocumentsObj.CheckMailDuplicate(mailCode, sdc, mailSender, targetFolderFid.ToString)
        Dim rnode = HandleResult(node)
        Dim rtn As New Dictionary(Of String, String)
        ' A reply without a non-empty result attribute is treated as a failure. display and
        ' folderId default to "" when absent or empty.
        If rnode IsNot Nothing AndAlso rnode.Attributes("result") IsNot Nothing AndAlso Not String.IsNullOrEmpty(rnode.Attributes("result").Value) Then
            rtn.Add("result", rnode.Attributes("result").Value)
            Dim display = ""
            Dim folderId = ""
            If rnode.Attributes("display") IsNot Nothing AndAlso Not String.IsNullOrEmpty(rnode.Attributes("display").Value) Then
                display = rnode.Attributes("display").Value
            End If

            If rnode.Attributes("folderId") IsNot Nothing AndAlso Not String.IsNullOrEmpty(rnode.Attributes("folderId").Value) Then
                folderId = rnode.Attributes("folderId").Value
            End If
            rtn.Add("display", display)
            rtn.Add("folderId", folderId)
            Return rtn
        Else
            Throw New Exception("Unexpected error occurred")
        End If
    End Function

    Public Function GetMyFolder(start As Integer, count As Integer, sortBy As String, sortAsc As Boolean) As List(Of RDDocument)
        Dim node = QuerysObj.GetMyFolder(start, count, sortBy, sortAsc, "")
        Dim rnode = HandleResult(node)
        Dim rl As New List(Of RDDocument)
        For Each n As Xml.XmlNode In rnode.ChildNodes
            Dim d As New RDDocument(Me, n, Nothing)
            rl.Add(d)
        Next
        Return rl
    End Function

    ''' <summary>
    ''' The favourites list mixes documents and folders. Child elements of any other name are
    ''' skipped.
    ''' </summary>
    Public Function GetMyFavorList(start As Integer, count As Integer, sortBy As String, sortAsc As Boolean) As List(Of Object)
        Dim node = QuerysObj.GetMyFavor(start, count, sortBy, sortAsc, False, "")
        Dim rnode = HandleResult(node)
        Dim rl As New List(Of Object)
        For Each n As Xml.XmlNode In rnode.ChildNodes
            If n.Name = "RDDocument" Then
                Dim d As New RDDocument(Me, n, Nothing)
                rl.Add(d)
            ElseIf n.Name = "RDFolder" Then
                Dim f As New RDFolder(Me, n, Nothing)
                rl.Add(f)
            End If
        Next
        Return rl
    End Function

    ''' <summary>
    ''' Returns "" when the rule yields no value rather than throwing.
    ''' </summary>
    Public Function GetRuleNextValue(ruleId As Long) As String
        Dim node = DocumentsObj.GetRuleNextValue(ruleId)
        Dim rnode = HandleResult(node)
        If rnode.FirstChild Is Nothing Then
            Return ""
        End If
        Return rnode.FirstChild.InnerText
    End Function

    ''' <summary>
    ''' Tries the V2 template call first. Templates become RDDocument and template folders RDFolder;
    ''' other element names are dropped.
    ''' </summary>
    Public Function GetDocumentTemplateList(targetFolderId As Long, Optional templateFolderId As Long = 0) As List(Of Object)
        Dim node As Xml.XmlNode = Nothing
        Try
            node = DocumentsObj.GetDocumentTemplateListV2(targetFolderId, templateFolderId)
            node = HandleResult(node)
        Catch ex As Exception
            ' Falls back only when the exception text names the V2 method. The older call takes no
            ' template folder, so templateFolderId is ignored on that path. Any other failure is
            ' rethrown.
            If ex.ToString.Contains("GetDocumentTemplateListV2") Then
                node = DocumentsObj.GetDocumentTemplateList(targetFolderId)
                node = HandleResult(node)
            Else
                Throw ex
            End If

        End Try

        Dim rl As New List(Of Object)
        For Each n As Xml.XmlNode In node.ChildNodes
            If n.Name = "RDDocument" Then
                Dim d As New RDDocument(Me, n, Nothing)
                rl.Add(d)
            End If
            If n.Name = "RDFolder" Then
                Dim f As New RDFolder(Me, n, Nothing)
                rl.Add(f)
            End If
        Next
        Return rl
    End Function


    ''' <summary>
    ''' Commits a file already uploaded to the temporary area under identifier and returns the new
    ''' document. A preview file is attached when previewFilePath points to an existing file.
    ''' </summary>
    Public Function CreateDocumentFromTempFolder(filename As String, filedesc As String, identifier As String, addtionalParameter As String, uploadScriptResult As String, previewFilePath As String) As RDDocument
        Dim node As Xml.XmlNode = Nothing
        Dim previewImage As Byte() = Nothing
        ' File.Exists is False for Nothing or an empty path, so no preview is sent in that case.
        ' The read allows other processes to keep the file open for writing.
        If IO.File.Exists(previewFilePath) Then
            Using fs = New IO.FileStream(previewFilePath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Dim objbinaryreader = New IO.BinaryReader(fs)
                previewImage = objbinaryreader.ReadBytes(fs.Length)
                objbinaryreader.Close()
            End Using
        End If

        If previewImage Is Nothing Then
            node = MFUObj.CompleteUploadClient(filename, filedesc, identifier, addtionalParameter, uploadScriptResult)
            node = HandleResult(node)
        Else
            node = MFUObj.CompleteUploadClientWithPreview(filename, filedesc, identifier, addtionalParameter, uploadScriptResult, previewImage)
            node = HandleResult(node)
        End If

        Return New RDDocument(Me, node, Nothing)
    End Function

    ''' <summary>
    ''' Commits a temporary upload as a new version of document dId and returns the reloaded
    ''' document.
    ''' </summary>
    Public Function AddVersionFromTempFolder(dId As Long, identifier As String) As RDDocument
        Dim node = MFUObj.CompleteUploadToNewVersion(dId, identifier)
        node = HandleResult(node)
        Return New RDDocument(Me, node, Nothing)
    End Function

    ''' <summary>
    ''' Returns the server's string unchanged; unlike most methods here it is not passed through
    ''' HandleResult.
    ''' </summary>
    Public Function DeleteObject(sid As Long) As String
        Return SecuObjectsObj.Delete(sid)
    End Function

    Public Function PurgeObject(sId As Long) As String
        Return SecuObjectsObj.Purge(sId)
    End Function

    Public Function GetRoleLists(uId As Long) As List(Of RDRole)
        Dim node = UserRolesObj.GetRoleLists(uId)
        Dim rnode = HandleResult(node)
        Dim rl As New List(Of RDRole)
        For rIndex = 0 To rnode.ChildNodes.Count - 1
            Dim r As New RDRole(Me, rnode.ChildNodes(rIndex))
            rl.Add(r)
        Next
        Return rl
    End Function

    ''' <summary>
    ''' Fetched once and cached for the life of this object. Logout does not reset it, so later
    ''' calls return the first list.
    ''' </summary>
    Public Function GetAllPermissionLevel() As List(Of RDPermissionLevel)
        If _plList Is Nothing Then
            _plList = New List(Of RDPermissionLevel)
            Dim node = SecuObjectsObj.GetAllPermissionLevel()
            Dim rnode = HandleResult(node)
            For rIndex = 0 To rnode.ChildNodes.Count - 1
                node = rnode.ChildNodes(rIndex)
                Dim r As New RDPermissionLevel(node, Nothing)
                _plList.Add(r)
            Next
        End If
        Return _plList
    End Function

    Public Function GetAllACL(sId As String) As List(Of RDSecuObjects.RDACL)
        Dim node = SecuObjectsObj.GetAllACL(sId)
        Dim rnode = HandleResult(node)
        Dim rl As New List(Of RDSecuObjects.RDACL)
        For rIndex = 0 To rnode.ChildNodes.Count - 1
            Dim r As New RDSecuObjects.RDACL(Me, rnode.ChildNodes(rIndex))
            rl.Add(r)
        Next
        Return rl
    End Function

    Public Function GetSessionPasscode() As String
        Return AuthObj.GetSessionPasscode()
    End Function

    Public Function GetUserById(uid As Long) As RDUser
        Dim node = UserRolesObj.GetUserById(uid)
        Dim rnode As Xml.XmlNode = HandleResult(node)
        Return New RDUser(Me, rnode, Nothing, Nothing)
    End Function

    Public Function GetUserByName(name As String) As RDUser
        Dim node = UserRolesObj.SearchUsersByName(name, "")
        Dim rnode As Xml.XmlNode = HandleResult(node)
        Return New RDUser(Me, rnode, Nothing, Nothing)
    End Function

    ''' <summary>
    ''' Every relation is parsed as a document, and only those whose ParentId equals sId are kept.
    ''' </summary>
    Public Function GetAttachments(sId As Long) As ArrayList
        Dim node = SecuObjectsObj.GetRelations(sId)
        Dim rnode = HandleResult(node)
        Dim result As New ArrayList
        For Each n As Xml.XmlNode In rnode.ChildNodes
            Dim d As New RDDocument(Me, n, Nothing)
            If d.ParentId = sId Then
                result.Add(d)
            End If
        Next
        Return result
    End Function

    Public Function GetDCIPConnect() As List(Of DCIPConnect)
        Dim results As New List(Of DCIPConnect)
        Dim node = WorkflowsObj.GetNextDCIPConnectObject
        Dim rnode = HandleResult(node)

        For Each n As Xml.XmlNode In rnode.ChildNodes
            Dim d As New DCIPConnect(n)
            results.Add(d)
        Next
        Return results
    End Function

    ''' <summary>
    ''' Creates the last path segment under an existing parent resolved with GetFolderByPath; only
    ''' one level is created. E.g. "Projects\Alpha\New\" trims to "Projects\Alpha\New" and creates
    ''' "New" under "Projects\Alpha".
    ''' </summary>
    Public Function CreateFolderByPath(path As String) As String
        If Right(path, 1) = "\" Then
            path = Left(path, path.Length - 1)
        End If

        Dim idx = path.LastIndexOf("\")
        ' A path with no backslash gives idx -1, and Left then throws. A single-segment parent
        ' that is not a known root makes GetFolderByPath return Nothing, so pf.Id throws.
        Dim fpath = Left(path, idx)
        Dim pf = GetFolderByPath(fpath)
        ' The new folder takes the parent's index card. Success returns ""; any server error is
        ' thrown by HandleResult.
        HandleResult(FoldersObj.CreateFolder(pf.Id, pf.IndexCardId, Right(path, path.Length - idx - 1), "", "", False, False, False, "0", "0", True, False, "", "", ""))
        Return ""
    End Function


    Public Function RestoreObject(sid As Long) As String
        Return SecuObjectsObj.Restore(sid)
    End Function

    ''' <summary>
    ''' Error convention for every service call: the server returns an element named "Error" whose
    ''' text becomes the exception message. Any other node is returned unchanged. A Nothing node
    ''' throws NullReferenceException.
    ''' </summary>
    Public Function HandleResult(ByRef rnode As Xml.XmlNode) As Xml.XmlNode
        If rnode.Name <> "Error" Then
            Return rnode
        Else
            Throw New Exception(rnode.InnerText)
        End If
    End Function

    ''' <summary>
    ''' Each child of the change log reply becomes one RDAuditLog, in server order.
    ''' </summary>
    Public Function GetChangeLogForFolder(f As RDFolder, since As Date) As List(Of RDAuditLog)
        Dim node = HandleResult(AuditLogsObj.GetChangeLogOfFolder(f.Id, since))
        Dim result As New List(Of RDAuditLog)
        For Each n As Xml.XmlNode In node.ChildNodes
            Dim a As New RDAuditLog(n, Nothing)
            result.Add(a)
        Next
        Return result
    End Function

    Public Function SubmitLog(identify As String, msg As String) As String
        Return CloudsObj.SubmitLog(identify, msg, "<RESTORE_SESSION_KEY>")
    End Function

    ''' <summary>
    ''' Converts the two dictionaries into Paras/Para and Files/File elements. A Nothing dictionary
    ''' sends Nothing for that part. The server's reply string is returned without HandleResult.
    ''' </summary>
    Public Function ResumeProcess(token As String, result As String, comment As String, data As Dictionary(Of String, String), fileIdentifiers As Dictionary(Of String, String)) As String
        Dim doc As New Xml.XmlDocument
        Dim paras As Xml.XmlNode = Nothing
        Dim files As Xml.XmlNode = Nothing
        If data IsNot Nothing Then
            paras = doc.CreateElement("Paras")
            For Each k In data.Keys
                Dim p = paras.AppendChild(doc.CreateElement("Para"))
                p.Attributes.Append(doc.CreateAttribute("name")).Value = k
                p.Attributes.Append(doc.CreateAttribute("value")).Value = data(k)
            Next
        End If

        If fileIdentifiers IsNot Nothing Then
            files = doc.CreateElement("Files")
            For Each k In fileIdentifiers.Keys
                Dim fx = files.AppendChild(doc.CreateElement("File"))
                fx.Attributes.Append(doc.CreateAttribute("name")).Value = k
                fx.Attributes.Append(doc.CreateAttribute("path")).Value = fileIdentifiers(k)
            Next
        End If
        Return WorkflowsObj.ResumeProcess(token, result, comment, paras, files)
    End Function

    ''' <summary>
    ''' Uploads a local file to the server's temporary area and returns its identifier, throwing on
    ''' a missing file, a server error or a timeout.
    ''' </summary>
    Public Function UploadFileToTempfolder(filePath As String) As String
        If IO.File.Exists(filePath) Then
            ' The worker thread is joined at once, so the call blocks until the upload finishes or
            ' the polling limit runs out.
            Dim th As New Threading.Thread(AddressOf InternalUploadToTempFolder)
            th.Start(filePath)
            th.Join()
            Dim mfu = GetMFU()
            ' The helper passes doc as Nothing, so FinalizeUpload commits nothing and the
            ' identifier stays for the caller; an empty UploadResult means success.
            If mfu.UploadCompleted Then
                If mfu.UploadResult = "" Then
                    Return mfu.Identifier
                Else
                    Throw New Exception(mfu.UploadResult)
                End If
            Else
                Throw New Exception("Operation timeout!")
            End If
        Else
            Throw New Exception(String.Format("File {0} did not exists!", filePath))
        End If
    End Function

    ''' <summary>
    ''' Starts the background chunk upload, then polls every 500 ms until the helper reports
    ''' completion or the limit is reached. The helper closes the stream.
    ''' </summary>
    Private Sub InternalUploadToTempFolder(filePath As String)
        Dim mfu = GetMFU()
        Dim fs = New IO.FileStream(filePath, IO.FileMode.Open)
        ' E.g. 500000 bytes with ChunkSize 204800 gives 2.44, rounded up to 3 chunks.
        Dim chunkCount As Long = Math.Ceiling(fs.Length / ChunkSize)
        Dim waitTime As Long = 0
        ' The limit counts 500 ms ticks: with _timeout 0, 3 chunks give 3 × 100000 / 500 = 600
        ' ticks, i.e. 300 seconds. With a timeout it allows chunkCount × _timeout milliseconds in
        ' total.
        If _timeout = 0 Then
            waitTime = chunkCount * 100000 / 500
        Else
            waitTime = chunkCount * _timeout / 500
        End If
        Dim index As Long = 0
        mfu.StartUploadAsync(fs, Nothing, Nothing, Nothing)
        Do Until mfu.UploadCompleted
            System.Threading.Thread.Sleep(500)
            index += 1
            If index > waitTime Then
                Exit Do
            End If
        Loop
    End Sub

    Public Function GetMyMailCaptureProfile() As RDMailCaptureProfile
        Dim node = UserRolesObj.GetMyMailCaptureProfile()
        Dim rNode As Xml.XmlNode = HandleResult(node)
        Return New RDMailCaptureProfile(Me, rNode)
    End Function

    ''' <summary>
    ''' Finds a workflow template by exact name and starts an instance with optional parameters.
    ''' Throws "Template not found!" when the search returns nothing.
    ''' </summary>
    Public Function StartWorkflow(templateName As String, data As Dictionary(Of String, String)) As RDWorkflowInstance
        ' The name is XML-escaped before it is placed in the search expression, so characters such
        ' as < or & cannot break the criteria XML.
        Dim tnode = WorkflowsObj.GetTemplateListScript(String.Format("<Expression><Criteria><Name>objName</Name><Type>2</Type><Operator>=</Operator><Value>{0}</Value></Criteria></Expression>", System.Security.SecurityElement.Escape(templateName)))
        Dim tl = HandleResult(tnode)
        If tl.ChildNodes.Count > 0 Then
            ' With several matches, the first one's sId is used.
            Dim tid = CLng(tl.ChildNodes(0).Attributes("sId").Value)
            Dim paras As Xml.XmlNode = Nothing
            If data IsNot Nothing Then
                Dim exd As New Xml.XmlDocument
                paras = exd.CreateElement("Paras")
                For Each k In data.Keys
                    Dim p = exd.CreateElement("Para")
                    p.Attributes.Append(exd.CreateAttribute("name")).Value = k
                    p.Attributes.Append(exd.CreateAttribute("value")).Value = data(k)
                    paras.AppendChild(p)
                Next
            End If

            Dim node = WorkflowsObj.StartNewInstanceWithData(tid, "", paras, 0)
            Dim wi = HandleResult(node)
            Return New RDWorkflowInstance(Me, wi, Nothing)
        End If
        Throw New Exception("Template not found!")
    End Function

    ''' <summary>
    ''' Only RDFolder children are kept, and only RDDocument children in the document variant below.
    ''' </summary>
    Public Function GetRecentAccessFolder() As List(Of RDFolder)
        Dim node = UserRolesObj.GetRecentAccessFolder()
        Dim rnode = HandleResult(node)
        Dim rl As New List(Of RDFolder)
        For Each n As Xml.XmlNode In rnode.ChildNodes
            If n.Name = "RDFolder" Then
                Dim r As New RDFolder(Me, n, Nothing)
                rl.Add(r)
            End If
        Next
        Return rl
    End Function

    Public Function GetRecentAccessDocument() As List(Of RDDocument)
        Dim node = UserRolesObj.GetRecentAccessDocument()
        Dim rnode = HandleResult(node)
        Dim rl As New List(Of RDDocument)
        For Each n As Xml.XmlNode In rnode.ChildNodes
            If n.Name = "RDDocument" Then
                Dim r As New RDDocument(Me, n, Nothing)
                rl.Add(r)
            End If
        Next
        Return rl
    End Function

    Public Function GetFunctionalLevels(Optional expression As String = "", Optional start As Integer = 0, Optional count As Integer = 0, _
                                        Optional sortField As String = "", Optional sortAsc As Boolean = True) As List(Of RDRoleFunctionalLevel)
        Dim node = UserRolesObj.GetFunctionalLevels(expression, start, count, sortField, sortAsc)
        Dim rnode = HandleResult(node)
        Dim rl As New List(Of RDRoleFunctionalLevel)
        For Each n As Xml.XmlNode In rnode.ChildNodes
            If n.Name = "RDRoleFunctionalLevel" Then
                Dim r As New RDRoleFunctionalLevel(Me, n)
                rl.Add(r)
            End If
        Next
        Return rl
    End Function

    Public Function CreateRole(oid As Long, name As String, description As String, auditLogAccess As Boolean _
                               , folderAccess As Boolean, indexCardAccess As Boolean _
                               , userRoleAccess As Boolean, trashCanAccess As Boolean _
                               , trashAdminAccess As Boolean, purgeTrashFileAccess As Boolean _
                               , rootFolderAccess As Boolean, permLevelAccess As Boolean _
                               , workflowWebAccess As Boolean, systemWebAccess As Boolean _
                               , adminAccess As Boolean, authAccess As Boolean, ddAccess As Boolean) As RDRole
        Dim node = UserRolesObj.CreateRole(oid, name, description, auditLogAccess, folderAccess, _
                                     indexCardAccess, userRoleAccess, trashCanAccess, trashAdminAccess, _
                                     purgeTrashFileAccess, rootFolderAccess, permLevelAccess, workflowWebAccess, _
                                     systemWebAccess, adminAccess, authAccess, ddAccess)
        Dim rnode = HandleResult(node)
        Return New RDRole(Me, rnode)
    End Function

    Public Function CreateFunctionalLevel(oid As Long, name As String, description As String) As RDRoleFunctionalLevel
        ' Builds the property XML by hand. Name and description are escaped; the numeric oid needs
        ' no escaping.
        Dim pstr As String = "<Props><ouName>" & oid.ToString & "</ouName><objName>" & System.Security.SecurityElement.Escape(name) & "</objName><objDesc>" & System.Security.SecurityElement.Escape(description) & "</objDesc></Props>"
        Dim node = UserRolesObj.AddFunctionalLevel(pstr)

        Dim rnode = HandleResult(node)
        Return New RDRoleFunctionalLevel(Me, rnode)
    End Function

    ''' <summary>
    ''' Sends a whole preview file as one byte array, with its extension including the dot (e.g.
    ''' ".png"), for the given version and page.
    ''' </summary>
    Public Function AddPreview(vId As Long, page As Integer, ByVal filePath As String) As String
        Dim sc As WSServices.Services = ServiceObj
        Dim objStream As System.IO.FileStream = New System.IO.FileStream(filePath, System.IO.FileMode.Open)
        Dim fileSize = objStream.Length
        Dim fileByte(fileSize - 1) As Byte
        objStream.Read(fileByte, 0, fileSize)
        objStream.Close()
        Dim ext = System.IO.Path.GetExtension(filePath)
        Return sc.AddPreview(vId, page, ext, fileByte)
    End Function

    ''' <summary>
    ''' createlookup
    ''' </summary>
    ''' <param name="name">name of look up</param>
    ''' <param name="filePath">file path</param>
    ''' <returns></returns>
    ''' <remarks>CreateLookup</remarks>
    Public Function ImportLookup(name As String, filePath As String) As String
        ' Two steps: the file goes to the temporary area, then the server imports it under name
        ' from the returned identifier.
        Dim _tempfile As String
        _tempfile = UploadFileToTempfolder(filePath)
        Return IndexcardsObj.ImportLookupItem(name, _tempfile)
    End Function

    ''' <summary>
    ''' GetLookupOptionsWithFilter
    ''' </summary>
    ''' <param name="lId">id of index card of lookup</param>
    ''' <param name="optionFieldName">fielname need to return</param>
    ''' <param name="expstr">condition expression, same as the searchfolder expression</param>
    ''' <returns>return a string of lookup item name</returns>
    ''' <remarks></remarks>
    Public Function GetLookupOptionsWithFilter(lId As Long, optionFieldName As String, expstr As String) As String
        ' The filter expression and field name are passed to the server unchanged, and its string
        ' reply is returned as it is.
        Return IndexcardsObj.GetLookupOptionsWithFilter(lId, optionFieldName, expstr)
    End Function


    ''' <summary>
    ''' Splits a file into ChunkSize pieces and sends them through the MFU client. The first reply
    ''' supplies the upload identifier that later chunks and the commit use. One helper serves one
    ''' upload at a time; _stream being non-Nothing marks an upload in progress.
    ''' </summary>
    Friend Class MFUUploadHelper
        Private _stream As IO.FileStream
        Private _p As RDServer.UploadFileProgress
        Private _c As RDServer.UploadFileComplete
        Private _br As IO.BinaryReader
        Private _srv As RDServer
        Private _identifier As String
        Private WithEvents _mfuObj As mfu.MFUHandler
        ''' <summary>
        ''' Set when a read returns fewer than ChunkSize bytes, so the next chunk completion event
        ''' commits instead of reading again.
        ''' </summary>
        Private _lastChunk As Boolean = False
        Private _doc As RDDocument
        ''' <summary>
        ''' Counts bytes sent so far and feeds the progress callback.
        ''' </summary>
        Private _uploadedSize As Long = 0
        ''' <summary>
        ''' Set only at the end of UploadEnd, after the completion callback, so pollers see the
        ''' result only once the callback has returned.
        ''' </summary>
        Private _uploadCompleted As Boolean = False
        Private _uploadResult As String = ""

        Public ReadOnly Property Identifier As String
            Get
                Return _identifier
            End Get
        End Property

        Public ReadOnly Property UploadCompleted As Boolean
            Get
                Return _uploadCompleted
            End Get
        End Property

        Public ReadOnly Property UploadResult As String
            Get
                Return _uploadResult
            End Get
        End Property

        Public Sub New(ByRef srv As RDServer)
            _srv = srv
            _mfuObj = srv.MFUObj
            ' Subscribes explicitly, because the WithEvents field has no Handles clause.
            AddHandler _mfuObj.UploadChunkCompleted, AddressOf UploadChunkCompleted
        End Sub

        ''' <summary>
        ''' Blocking upload: sends each chunk in turn and then commits through FinalizeUpload. An
        ''' empty file sends no chunk and commits with an empty identifier.
        ''' </summary>
        Public Function StartUpload(ByRef fin As IO.FileStream, ByRef doc As RDDocument) As String
            _identifier = ""
            _stream = fin
            _doc = doc
            _br = New IO.BinaryReader(fin)

            Dim barr = _br.ReadBytes(_srv.ChunkSize)
            Do Until barr.Length = 0
                ' The first call passes "" and the reply becomes the identifier; later replies are
                ' not checked here.
                Dim r = _mfuObj.UploadChunk(_identifier, barr)
                If _identifier = "" Then
                    _identifier = r
                End If
                barr = _br.ReadBytes(_srv.ChunkSize)
            Loop

            FinalizeUpload()

            Return _uploadResult

        End Function

        Public Sub StartUploadAsync(ByRef fin As IO.FileStream, ByRef doc As RDDocument, ByRef p As RDServer.UploadFileProgress, ByRef c As RDServer.UploadFileComplete)
            ' Refuses to start while another upload holds the stream; UploadEnd frees it again.
            If _stream Is Nothing Then
                _identifier = ""
                _lastChunk = False
                _uploadedSize = 0
                _uploadCompleted = False
                _uploadResult = ""
                _stream = fin
                _br = New IO.BinaryReader(fin)
                _p = p
                _c = c
                _doc = doc

                ' The total length is captured once so progress always reports against the
                ' starting size.
                Dim pLen As Long = fin.Length
                ' The chunks are sent on a thread-pool task, so the callbacks run on that thread,
                ' not the caller's.
                Task.Run(Sub()
                             ' A failed chunk ends the upload: it is cancelled and the callback gets
                             ' the error.
                             Try
                                 Dim barr = _br.ReadBytes(_srv.ChunkSize)
                                 Do Until barr.Length = 0
                                     Dim r = _mfuObj.UploadChunk(_identifier, barr)
                                     ' An "Error:" reply aborts the upload and reaches the catch,
                                     ' which cancels it on the server once an identifier exists.
                                     If r.StartsWith("Error:") Then
                                         Throw New Exception(r)
                                     End If
                                     ' Progress is reported after each chunk: for 500000 bytes,
                                     ' 204800, 409600, then 500000 out of 500000.
                                     _uploadedSize += barr.Length
                                     If _p IsNot Nothing Then
                                         _p.Invoke(_uploadedSize, pLen)
                                     End If
                                     ' Only the first chunk's reply is taken as the identifier;
                                     ' the progress callback has already run for that chunk.
                                     If _identifier = "" Then
                                         _identifier = r
                                     End If
                                     barr = _br.ReadBytes(_srv.ChunkSize)
                                 Loop
                                 FinalizeUpload()
                             Catch ex As Exception
                                 UploadEnd(ex.Message, True)
                             End Try
                         End Sub)
            Else
                Throw New Exception("Current upload is not complete!")
            End If
        End Sub

        ''' <summary>
        ''' Handler for asynchronous chunk completions. Each completion reports progress, then
        ''' either sends the next chunk or commits. Any error or "Error:" reply ends the upload with
        ''' cancellation.
        ''' </summary>
        Private Sub UploadChunkCompleted(sender As Object, e As mfu.UploadChunkCompletedEventArgs)
            Try
                If e.Error IsNot Nothing Then
                    Throw e.Error
                Else
                    If e.Result.StartsWith("Error:") Then
                        Throw New Exception(e.Result)
                    End If
                    If _p IsNot Nothing Then
                        _p.Invoke(_uploadedSize, _stream.Length)
                    End If
                    If _identifier = "" Then
                        _identifier = e.Result
                    End If

                    If _lastChunk Then
                        FinalizeUpload()
                    Else
                        Dim barr = _br.ReadBytes(_srv.ChunkSize)
                        ' A short read marks the last chunk. For a length that is an exact
                        ' multiple, e.g. 409600 bytes, the third read is empty and the branch
                        ' below commits at once.
                        If barr.Length < _srv.ChunkSize Then
                            _lastChunk = True
                        End If
                        If barr.Length > 0 Then
                            ' The size is counted before the chunk is sent, so the next completion
                            ' reports it as already uploaded.
                            _uploadedSize += barr.Length
                            _mfuObj.UploadChunkAsync(_identifier, barr)
                        Else
                            FinalizeUpload()
                        End If
                    End If

                End If
            Catch ex As Exception
                UploadEnd(ex.Message, True)
            End Try
        End Sub

        ''' <summary>
        ''' Single exit for every upload path. It optionally cancels the server-side upload,
        ''' releases the file, calls the completion callback, then marks completion.
        ''' </summary>
        Private Sub UploadEnd(result As String, needCancel As Boolean)
            If needCancel Then
                Try
                    ' Cancelling needs an identifier, and any failure while cancelling is ignored
                    ' so cleanup still runs.
                    If _identifier <> "" Then
                        _mfuObj.CancelUpload(_identifier)
                    End If
                Catch ex As Exception
                End Try
            End If
            ' BinaryReader.Close also closes the underlying stream. The stream is then set to
            ' Nothing, which allows the next StartUploadAsync.
            If _br IsNot Nothing Then
                _br.Close()
                _br = Nothing
            End If
            If _stream IsNot Nothing Then
                _stream.Close()

                _stream = Nothing
            End If
            ' The callback gets "" on success or the error text.
            If _c IsNot Nothing Then
                _c.Invoke(result)
            End If
            _uploadResult = result
            _uploadCompleted = True
        End Sub

        ''' <summary>
        ''' Commits the uploaded chunks into a document or a task attachment and reloads _doc from
        ''' the reply. Without a document it just ends the upload, keeping the identifier for the
        ''' caller.
        ''' </summary>
        Private Sub FinalizeUpload()
            Dim errMsg As String = ""
            ' Stays True while only local work (the preview read, the parent id) can fail, so such
            ' a failure cancels the temporary upload. It is cleared right before the server
            ' commit.
            Dim needCancel = True
            Try
                Dim pid As String = ""
                If _doc IsNot Nothing Then
                    Dim preview_arry As Byte() = Nothing
                    If IO.File.Exists(_doc.PreviewFilePath) Then
                        Using fs = New IO.FileStream(_doc.PreviewFilePath, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                            Dim objbinaryreader = New IO.BinaryReader(fs)
                            preview_arry = objbinaryreader.ReadBytes(fs.Length)
                            objbinaryreader.Close()
                        End Using
                    End If

                    ' A new document is committed under its parent; an existing one under its own
                    ' id.
                    If _doc.IsNew Then
                        pid = _doc.ParentId
                    Else
                        pid = _doc.Id
                    End If

                    ' A marker is appended to the id string to tell the server the new document is
                    ' an attachment.
                    If _doc.IsNew AndAlso _doc.IsAttachment Then
                        pid &= "#$IS_NEW_ATTACHMENT"
                    End If

                    needCancel = False
                    ' A document bound to an inbox item is committed as a task attachment of that
                    ' workflow step and ignores any preview.
                    If _doc.Inbox IsNot Nothing Then
                        Dim node = _srv.DocumentsObj.CreateTaskAttachmentScript(_doc.Inbox.WiId, _doc.Name, _doc.Desc, _doc.Inbox.WitrId, _doc.UpdateNodeString, _identifier)
                        Dim rnode = _srv.HandleResult(node)
                        _doc.reload(rnode)
                    Else
                        Dim node As Xml.XmlNode = Nothing
                        Dim rnode As Xml.XmlNode = Nothing
                        If preview_arry Is Nothing Then
                            node = _mfuObj.CompleteUploadClient(_doc.Name, _doc.Desc, _identifier, pid, _doc.UpdateNodeString)
                            rnode = _srv.HandleResult(node)
                        Else
                            node = _mfuObj.CompleteUploadClientWithPreview(_doc.Name, _doc.Desc, _identifier, pid, _doc.UpdateNodeString, preview_arry)
                            rnode = _srv.HandleResult(node)
                        End If
                        _doc.reload(rnode)
                    End If
                Else
                    ' Nothing to commit and nothing to cancel, so UploadEnd reports success with
                    ' the identifier kept.
                    needCancel = False
                End If
            Catch ex As Exception
                errMsg = ex.ToString
            Finally
                ' Runs on success and failure alike. Failures report ex.ToString, which is the
                ' full exception text, unlike the ex.Message used elsewhere in the helper.
                UploadEnd(errMsg, needCancel)
            End Try

        End Sub
    End Class

End Class
