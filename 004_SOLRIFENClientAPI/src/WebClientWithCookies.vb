' Extends WebClient so that every request from an instance shares one cookie container, can opt
' into pre-authentication, and can download a file in the background with progress and completion
' sent to caller-supplied delegates. StartDownloadAsyn records the path and delegates, sets the
' busy flag and starts DownloadFileAsync. The base class events then call the progress handler,
' and the completion handler clears the flag, checks the saved file and reports back.
Imports System.Net

Public Class WebClientWithCookies 
    Inherits WebClient
    Private _cc As CookieContainer
    Private _filePath As String
    Private _p As RDServer.SaveFileProgress
    Private _c As RDServer.SaveFileComplete
    ''' <summary>
    ''' True from StartDownloadAsyn until DownloadFileCompleted fires; while set, FilePath rejects
    ''' changes so the path of the running download stays fixed.
    ''' </summary>
    Private _downloading As Boolean

    Private _preAuthenticate As Boolean
    Public Property PreAuthenticate() As Boolean
        Get
            Return _preAuthenticate
        End Get

        Set(ByVal Value As Boolean)
            _preAuthenticate = Value
        End Set
    End Property

    Public Property FilePath() As String
        Get
            Return _filePath
        End Get
        Set(ByVal Value As String)
            If Not _downloading Then
                _filePath = Value
            Else
                Throw New Exception("Download in progress")
            End If
        End Set
    End Property

    Public Property Progress() As RDServer.SaveFileProgress
        Get
            Return _p
        End Get
        Set(ByVal Value As RDServer.SaveFileProgress)
            _p = Value
        End Set
    End Property

    Public Property Complete() As RDServer.SaveFileComplete
        Get
            Return _c
        End Get
        Set(ByVal Value As RDServer.SaveFileComplete)
            _c = Value
        End Set
    End Property 
    Public Property CookieContainer() As CookieContainer
        Get
            Return _cc
        End Get
        Set(ByVal Value As CookieContainer)
            _cc = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New
        _downloading = False
        _preAuthenticate = False
        ' Headers are cleared before the user-agent is added, so the instance starts with that one
        ' header only.
        Me.Headers.Clear
        Me.Headers.Add("user-agent", "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.2; .NET CLR 1.0.3705;)")
    End Sub

    'see http://support.microsoft.com/default.aspx?kbid=812406
    Public Function CheckDownloadFile() As String
        Dim objReader As System.IO.StreamReader
        objReader = New System.IO.StreamReader(_filePath) 
        Dim cbuffer(100) As [Char]
        Dim startStr As String
        Dim returnValue As String
        ' Reads at most the first 100 characters; for a shorter file the unused buffer slots stay
        ' null characters and remain in the string built below.
        objReader.ReadBlock(cbuffer, 0, 100)
        objReader.Close() 
        startStr = cbuffer
        ' A file starting with this text is treated as an error reply saved in place of the
        ' content: it is deleted and its opening text returned, while the empty string signals
        ' success.
        If startStr.StartsWith("Error getting the file") Then
            System.IO.File.Delete(_filePath)
            returnValue = cbuffer
        Else
            returnValue = ""
        End If
        
        Return returnValue
    End Function

    Protected Overrides Function GetWebRequest(ByVal address As Uri) As WebRequest
        Dim request As HttpWebRequest = MyBase.GetWebRequest(address)
        If Me.PreAuthenticate Then
            request.PreAuthenticate = True
        End If
        If Not (request Is Nothing) Then
            If (_cc Is Nothing) Then
                ' Created on the first request and reused afterwards, so cookies set by one
                ' response are sent with later requests from this instance.
                _cc = New CookieContainer
            End If
            request.CookieContainer = _cc
        End If
        Return request
    End Function

    Public Sub StartDownloadAsyn(ByVal url As String, ByVal path As String, ByVal p As RDServer.SaveFileProgress, ByVal c As RDServer.SaveFileComplete)
        Me.FilePath = path
        _p = p
        _c = c
        Dim address As New Uri(url)
        ' Set before the transfer starts so FilePath cannot change mid-download; the completion
        ' handler clears it.
        _downloading = True
        Me.DownloadFileAsync(address, Me.FilePath)
    End Sub 'StartDownloadAsyn

    Private Sub WebClientWithCookies_DownloadFileCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles MyBase.DownloadFileCompleted
        _downloading = False
        If Not (_c Is Nothing) Then
            If (e.Error Is Nothing) Then
                ' A cancelled download clears the flag but never calls the completion delegate.
                If Not (e.Cancelled) Then
                    Dim str As String = CheckDownloadFile
                    _c(str)
                End If
            Else
                ' On failure the delegate gets the error text followed by its stack trace; on
                ' success it gets CheckDownloadFile's result.
                _c((e.Error.ToString & ("" & (vbCrLf & e.Error.StackTrace))))
            End If
        End If
    End Sub

    Private Sub WebClientWithCookies_DownloadProgressChanged(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles MyBase.DownloadProgressChanged
        If Not (_p Is Nothing) Then
            ' TotalBytesToReceive is -1 when the response gives no length, so progress handlers
            ' must not divide by it unchecked.
            _p(e.BytesReceived, e.TotalBytesToReceive)
        End If
    End Sub

End Class
