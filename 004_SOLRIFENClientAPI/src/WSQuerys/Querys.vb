Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSQuerys
    
    ''' <summary>
    ''' Client proxy for the Querys web service. Every operation follows one pattern: a blocking
    ''' function that calls Invoke; two Async overloads, the shorter one passing Nothing as
    ''' userState; a callback field created on first use; and a private handler that raises the
    ''' operation's Completed event. The binding name and namespace must match what the server
    ''' publishes, or the server cannot match incoming requests to its operations.
    ''' DebuggerStepThrough makes the debugger step over these members. DesignerCategory("code")
    ''' makes the file open in the code editor rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="QuerysSoap", [Namespace]:="http://www.nordatra.com/3.0")>  _
    Public Class Querys
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' One callback per operation. Each stays Nothing until the first Async call of its
        ''' operation, then is reused for the life of the proxy. The fields below follow the same
        ''' rule.
        ''' </summary>
        Private SetDefaultThumbnailOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Filled by the userState overload of GetChildObjectPrepareAsync with a delegate to
        ''' OnGetChildObjectPrepareOperationCompleted.
        ''' </summary>
        Private GetChildObjectPrepareOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Points at OnGetChildObjectPrepareForDocTemplateOperationCompleted once
        ''' GetChildObjectPrepareForDocTemplateAsync has run.
        ''' </summary>
        Private GetChildObjectPrepareForDocTemplateOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Set by GetChildObjectAsync to OnGetChildObjectOperationCompleted, so a GetChildObject
        ''' completion never reaches another operation's handler.
        ''' </summary>
        Private GetChildObjectOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the delegate to OnGetChildObjectCountOperationCompleted after the first
        ''' GetChildObjectCountAsync.
        ''' </summary>
        Private GetChildObjectCountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate to OnGetQueryObjectScriptPrepareOperationCompleted, created by
        ''' GetQueryObjectScriptPrepareAsync.
        ''' </summary>
        Private GetQueryObjectScriptPrepareOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate to OnGetQueryObjectScriptPrepareAdvOperationCompleted, created by
        ''' GetQueryObjectScriptPrepareAdvAsync.
        ''' </summary>
        Private GetQueryObjectScriptPrepareAdvOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Holds the callback for GetIdolTaxonomyAsync. It is kept apart from
        ''' GetQueryObjectScriptPrepareAdv's callback even though the two take the same arguments.
        ''' </summary>
        Private GetIdolTaxonomyOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate to OnGetQueryObjectScriptOperationCompleted, created by
        ''' GetQueryObjectScriptAsync.
        ''' </summary>
        Private GetQueryObjectScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Delegate to OnGetQueryObjectScriptAdvOperationCompleted, created by
        ''' GetQueryObjectScriptAdvAsync.
        ''' </summary>
        Private GetQueryObjectScriptAdvOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetQueryObjectAsync, the XmlNode-expression query.
        ''' </summary>
        Private GetQueryObjectOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetQueryObjectAdvAsync.
        ''' </summary>
        Private GetQueryObjectAdvOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetQueryObjectCountScriptAsync.
        ''' </summary>
        Private GetQueryObjectCountScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetQueryObjectCountScriptAdvAsync.
        ''' </summary>
        Private GetQueryObjectCountScriptAdvOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetQueryObjectCountAsync.
        ''' </summary>
        Private GetQueryObjectCountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetQueryObjectCountAdvAsync.
        ''' </summary>
        Private GetQueryObjectCountAdvOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SaveSearchHistoryAsync.
        ''' </summary>
        Private SaveSearchHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for IdolAutokeywordBySearchHistoryAsync.
        ''' </summary>
        Private IdolAutokeywordBySearchHistoryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetMyFolderAsync.
        ''' </summary>
        Private GetMyFolderOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetMyFolderWebPartAsync.
        ''' </summary>
        Private GetMyFolderWebPartOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetMyFolderWebPartScriptAsync.
        ''' </summary>
        Private GetMyFolderWebPartScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetMyFolderPrepareAsync.
        ''' </summary>
        Private GetMyFolderPrepareOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetMyCheckoutPrepareAsync.
        ''' </summary>
        Private GetMyCheckoutPrepareOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetMyCheckoutScriptAsync.
        ''' </summary>
        Private GetMyCheckoutScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetMyCheckoutAsync.
        ''' </summary>
        Private GetMyCheckoutOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetMyForceCheckinListAsync.
        ''' </summary>
        Private GetMyForceCheckinListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetForceCheckinListAsync.
        ''' </summary>
        Private GetForceCheckinListOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetMyFavorPrepareAsync.
        ''' </summary>
        Private GetMyFavorPrepareOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetMyFavorAsync.
        ''' </summary>
        Private GetMyFavorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetSecuObjectsByIdAsync.
        ''' </summary>
        Private GetSecuObjectsByIdOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetSecuObjectsByIdForWPAsync.
        ''' </summary>
        Private GetSecuObjectsByIdForWPOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetTrashcanObjectScriptAsync.
        ''' </summary>
        Private GetTrashcanObjectScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetTrashcanObjectAsync.
        ''' </summary>
        Private GetTrashcanObjectOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetTrashcanObjectScriptWithParentAsync.
        ''' </summary>
        Private GetTrashcanObjectScriptWithParentOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetTrashcanObjectCountScriptAsync.
        ''' </summary>
        Private GetTrashcanObjectCountScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetTrashcanObjectCountAsync.
        ''' </summary>
        Private GetTrashcanObjectCountOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for RestoreAsync.
        ''' </summary>
        Private RestoreOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for PurgeAsync.
        ''' </summary>
        Private PurgeOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetSearchKeywordsScriptAsync.
        ''' </summary>
        Private GetSearchKeywordsScriptOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetSearchKeywordsAsync. Its handler is the only route by which an Async
        ''' caller gets the server's returned expression node.
        ''' </summary>
        Private GetSearchKeywordsOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for CreateSearchKeywordAsync.
        ''' </summary>
        Private CreateSearchKeywordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for UpdateSearchKeywordAsync.
        ''' </summary>
        Private UpdateSearchKeywordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for DeleteSearchKeywordAsync.
        ''' </summary>
        Private DeleteSearchKeywordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for CreateQueryAsync.
        ''' </summary>
        Private CreateQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for CopyQueryAsync.
        ''' </summary>
        Private CopyQueryOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for IdolAutokeywordAsync.
        ''' </summary>
        Private IdolAutokeywordOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SaveQueryHistorysAsync.
        ''' </summary>
        Private SaveQueryHistorysOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SaveQueryHistoryByQueryParameter2Async, kept separate from the callback of
        ''' the operation without the 2.
        ''' </summary>
        Private SaveQueryHistoryByQueryParameter2OperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for SaveQueryHistoryByQueryParameterAsync.
        ''' </summary>
        Private SaveQueryHistoryByQueryParameterOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetQueryHistorysAsync.
        ''' </summary>
        Private GetQueryHistorysOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for DeleteQueryHistorysAsync.
        ''' </summary>
        Private DeleteQueryHistorysOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Callback for GetHashTagSuggestionAsync, the last of the per-operation callbacks.
        ''' </summary>
        Private GetHashTagSuggestionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once the credential choice belongs to the caller, or the starting URL was not
        ''' local. While it is False, the Url setter may clear the default credentials the
        ''' constructor turned on.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Takes the endpoint from the application settings. If that endpoint is local, the proxy
        ''' turns on the credentials of the current security context and remembers that it did so
        ''' itself.
        ''' </summary>
        Public Sub New()
            ' Runs the base constructor before anything else, so the base URL and credential
            ' properties are initialized before the shadowed members below read or write them.
            MyBase.New
            ' A malformed setting value throws UriFormatException, at the latest in the local
            ' check below, so the proxy cannot be built.
            Me.Url = My.MySettings.Default.Nordatra_ClientAPI_WSQuerys_Querys
            ' Me.Url reads back the value just stored. An endpoint on host localhost with port
            ' 8080 takes the first branch. The same host with no port uses the http default of 80
            ' and takes the Else branch.
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowed setter, which sets the explicit flag to True as a
                ' side effect.
                Me.UseDefaultCredentials = true
                ' Must run after the line above. It puts the flag back to False so the Url setter
                ' may later undo this automatic choice.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' A non-local starting URL leaves UseDefaultCredentials at its base value and
                ' marks the choice as settled. Later Url changes then never touch credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows hides the base property rather than overriding it. Code that sets Url through a
        ''' SoapHttpClientProtocol or WebClientProtocol reference skips the credential reset below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                ' The shadowing adds logic only to the setter. Reading goes straight to the base
                ' value.
                Return MyBase.Url
            End Get
            Set
                ' All three conditions are needed: the URL being replaced is local, the
                ' credentials were turned on by the constructor rather than a caller, and the new
                ' URL is not local. After building on localhost port 8080, moving to another host
                ' clears the credentials, while moving to localhost port 9000 leaves them on. The
                ' old URL is read from MyBase.Url, so this test must come before the assignment
                ' below.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False. Going
                    ' through the shadowed property would record this automatic change as the
                    ' caller's own choice.
                    MyBase.UseDefaultCredentials = false
                End If
                ' Stored only after the test above has seen the old value. The setter only ever
                ' clears credentials: going back to a local URL later does not turn them on again.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like Url, this is shadowed. Setting it through a base-type reference leaves the explicit
        ''' flag unchanged.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                ' Reports the base value, which the constructor or the Url setter may have changed
                ' without passing through this property's setter.
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                ' The value is written first and the flag second. Both happen on every assignment,
                ' even when the value is unchanged.
                MyBase.UseDefaultCredentials = value
                ' Any assignment by a caller, True or False, pins the value. From then on, Url
                ' changes never clear it.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each event is raised by the matching private handler, once per finished, failed or
        ''' cancelled Async call. Events with no handler attached drop their results, including
        ''' errors.
        ''' </summary>
        Public Event SetDefaultThumbnailCompleted As SetDefaultThumbnailCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetChildObjectPrepareOperationCompleted. Its args wrap the whole Results
        ''' array, and index 0 is the XmlNode the blocking call returns.
        ''' </summary>
        Public Event GetChildObjectPrepareCompleted As GetChildObjectPrepareCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetChildObjectPrepareForDocTemplateOperationCompleted, with the XmlNode
        ''' reply at index 0 of Results.
        ''' </summary>
        Public Event GetChildObjectPrepareForDocTemplateCompleted As GetChildObjectPrepareForDocTemplateCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetChildObjectOperationCompleted, with the XmlNode reply at index 0 of
        ''' Results.
        ''' </summary>
        Public Event GetChildObjectCompleted As GetChildObjectCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetChildObjectCountOperationCompleted. Index 0 of Results is the count as an
        ''' unparsed String.
        ''' </summary>
        Public Event GetChildObjectCountCompleted As GetChildObjectCountCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetQueryObjectScriptPrepareOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetQueryObjectScriptPrepareCompleted As GetQueryObjectScriptPrepareCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetQueryObjectScriptPrepareAdvOperationCompleted, with an XmlNode at index
        ''' 0.
        ''' </summary>
        Public Event GetQueryObjectScriptPrepareAdvCompleted As GetQueryObjectScriptPrepareAdvCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetIdolTaxonomyOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetIdolTaxonomyCompleted As GetIdolTaxonomyCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetQueryObjectScriptOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetQueryObjectScriptCompleted As GetQueryObjectScriptCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetQueryObjectScriptAdvOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetQueryObjectScriptAdvCompleted As GetQueryObjectScriptAdvCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetQueryObjectOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetQueryObjectCompleted As GetQueryObjectCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetQueryObjectAdvOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetQueryObjectAdvCompleted As GetQueryObjectAdvCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetQueryObjectCountScriptOperationCompleted. Index 0 is a String count.
        ''' </summary>
        Public Event GetQueryObjectCountScriptCompleted As GetQueryObjectCountScriptCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetQueryObjectCountScriptAdvOperationCompleted. Index 0 is a String count.
        ''' </summary>
        Public Event GetQueryObjectCountScriptAdvCompleted As GetQueryObjectCountScriptAdvCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetQueryObjectCountOperationCompleted. Index 0 is a String count.
        ''' </summary>
        Public Event GetQueryObjectCountCompleted As GetQueryObjectCountCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetQueryObjectCountAdvOperationCompleted. Index 0 is a String count.
        ''' </summary>
        Public Event GetQueryObjectCountAdvCompleted As GetQueryObjectCountAdvCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnSaveSearchHistoryOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event SaveSearchHistoryCompleted As SaveSearchHistoryCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnIdolAutokeywordBySearchHistoryOperationCompleted, with an XmlNode at index
        ''' 0.
        ''' </summary>
        Public Event IdolAutokeywordBySearchHistoryCompleted As IdolAutokeywordBySearchHistoryCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetMyFolderOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetMyFolderCompleted As GetMyFolderCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetMyFolderWebPartOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetMyFolderWebPartCompleted As GetMyFolderWebPartCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetMyFolderWebPartScriptOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetMyFolderWebPartScriptCompleted As GetMyFolderWebPartScriptCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetMyFolderPrepareOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetMyFolderPrepareCompleted As GetMyFolderPrepareCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetMyCheckoutPrepareOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetMyCheckoutPrepareCompleted As GetMyCheckoutPrepareCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetMyCheckoutScriptOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetMyCheckoutScriptCompleted As GetMyCheckoutScriptCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetMyCheckoutOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetMyCheckoutCompleted As GetMyCheckoutCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetMyForceCheckinListOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetMyForceCheckinListCompleted As GetMyForceCheckinListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetForceCheckinListOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetForceCheckinListCompleted As GetForceCheckinListCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetMyFavorPrepareOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetMyFavorPrepareCompleted As GetMyFavorPrepareCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetMyFavorOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetMyFavorCompleted As GetMyFavorCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetSecuObjectsByIdOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetSecuObjectsByIdCompleted As GetSecuObjectsByIdCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetSecuObjectsByIdForWPOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetSecuObjectsByIdForWPCompleted As GetSecuObjectsByIdForWPCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetTrashcanObjectScriptOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetTrashcanObjectScriptCompleted As GetTrashcanObjectScriptCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetTrashcanObjectOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetTrashcanObjectCompleted As GetTrashcanObjectCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetTrashcanObjectScriptWithParentOperationCompleted, with an XmlNode at
        ''' index 0.
        ''' </summary>
        Public Event GetTrashcanObjectScriptWithParentCompleted As GetTrashcanObjectScriptWithParentCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetTrashcanObjectCountScriptOperationCompleted. Index 0 is a String count.
        ''' </summary>
        Public Event GetTrashcanObjectCountScriptCompleted As GetTrashcanObjectCountScriptCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetTrashcanObjectCountOperationCompleted. Index 0 is a String count.
        ''' </summary>
        Public Event GetTrashcanObjectCountCompleted As GetTrashcanObjectCountCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnRestoreOperationCompleted. Index 0 is the String status.
        ''' </summary>
        Public Event RestoreCompleted As RestoreCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnPurgeOperationCompleted. Index 0 is the String status.
        ''' </summary>
        Public Event PurgeCompleted As PurgeCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetSearchKeywordsScriptOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetSearchKeywordsScriptCompleted As GetSearchKeywordsScriptCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetSearchKeywordsOperationCompleted. Results has two entries: the XmlNode
        ''' reply at 0 and the server's copy of expression at 1.
        ''' </summary>
        Public Event GetSearchKeywordsCompleted As GetSearchKeywordsCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnCreateSearchKeywordOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event CreateSearchKeywordCompleted As CreateSearchKeywordCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnUpdateSearchKeywordOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event UpdateSearchKeywordCompleted As UpdateSearchKeywordCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnDeleteSearchKeywordOperationCompleted. Index 0 is a String status.
        ''' </summary>
        Public Event DeleteSearchKeywordCompleted As DeleteSearchKeywordCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnCreateQueryOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event CreateQueryCompleted As CreateQueryCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnCopyQueryOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event CopyQueryCompleted As CopyQueryCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnIdolAutokeywordOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event IdolAutokeywordCompleted As IdolAutokeywordCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnSaveQueryHistorysOperationCompleted. Index 0 is a String.
        ''' </summary>
        Public Event SaveQueryHistorysCompleted As SaveQueryHistorysCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnSaveQueryHistoryByQueryParameter2OperationCompleted. Index 0 is a String.
        ''' </summary>
        Public Event SaveQueryHistoryByQueryParameter2Completed As SaveQueryHistoryByQueryParameter2CompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnSaveQueryHistoryByQueryParameterOperationCompleted. Index 0 is a String.
        ''' </summary>
        Public Event SaveQueryHistoryByQueryParameterCompleted As SaveQueryHistoryByQueryParameterCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetQueryHistorysOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetQueryHistorysCompleted As GetQueryHistorysCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnDeleteQueryHistorysOperationCompleted. Index 0 is a String.
        ''' </summary>
        Public Event DeleteQueryHistorysCompleted As DeleteQueryHistorysCompletedEventHandler
        
        ''' <summary>
        ''' Raised by OnGetHashTagSuggestionOperationCompleted, with an XmlNode at index 0.
        ''' </summary>
        Public Event GetHashTagSuggestionCompleted As GetHashTagSuggestionCompletedEventHandler
        
        ''' <summary>
        ''' The action string is sent as the SOAPAction header. Request and response elements use
        ''' the service namespace. With Literal use and Wrapped style, the arguments become child
        ''' elements of one element named after the operation, named after the parameters and in the
        ''' order given. Renaming or reordering a parameter here changes what the server receives.
        ''' Every operation below carries the same attribute with its own action.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SetDefaultThumbnail", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SetDefaultThumbnail(ByVal mode As Integer) As String
            ' Invoke finds the operation by name through this class's attributes and serializes
            ' the array by position. The array must list the arguments in the declared parameter
            ' order. An error response from the server is thrown as SoapException, and a transport
            ' failure as WebException.
            Dim results() As Object = Me.Invoke("SetDefaultThumbnail", New Object() {mode})
            ' results(0) holds the return value. Any ByRef values follow at index 1 and up.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorter overload: Nothing as userState.
        ''' </summary>
        Public Overloads Sub SetDefaultThumbnailAsync(ByVal mode As Integer)
            ' All the setup lives in the full overload. Calls started here reach the completed
            ' event with UserState set to Nothing, so listeners cannot tell them apart by state.
            Me.SetDefaultThumbnailAsync(mode, Nothing)
        End Sub
        
        ''' <summary>
        ''' The callback is built once and shared by every call of this operation. Concurrent calls
        ''' are distinguished only by userState.
        ''' </summary>
        Public Overloads Sub SetDefaultThumbnailAsync(ByVal mode As Integer, ByVal userState As Object)
            ' A non-Nothing userState must differ from that of every call still pending on this
            ' proxy. The library throws ArgumentException for a duplicate. The same rule holds for
            ' every Async overload below.
            If (Me.SetDefaultThumbnailOperationCompleted Is Nothing) Then
                Me.SetDefaultThumbnailOperationCompleted = AddressOf Me.OnSetDefaultThumbnailOperationCompleted
            End If
            ' Returns at once. The result arrives through SetDefaultThumbnailCompleted, posted
            ' through the synchronization context that was current at this call. A Windows Forms
            ' or WPF caller therefore receives the event on its UI thread.
            Me.InvokeAsync("SetDefaultThumbnail", New Object() {mode}, Me.SetDefaultThumbnailOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs for every completion of this operation, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnSetDefaultThumbnailOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing delegate, so no event arguments are built when nobody
            ' listens.
            If (Not (Me.SetDefaultThumbnailCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands this callback an InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same array the blocking call reads. An error travels in Error
                ' instead of being thrown here.
                RaiseEvent SetDefaultThumbnailCompleted(Me, New SetDefaultThumbnailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' start and count select a page and go to the server unchanged, as do sortBy and sortAsc.
        ''' Which sort names are accepted is the server's rule. The reply is returned as a raw
        ''' XmlNode for the caller to read.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetChildObjectPrepare", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetChildObjectPrepare(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' With fId=7, start=0, count=25 and sortAsc=False, the array is {7L, 0, 25, sortBy,
            ' False}. Its five values become the child elements fId, start, count, sortBy and
            ' sortAsc. None is checked here, so a negative start or a zero count reaches the
            ' server as given.
            Dim results() As Object = Me.Invoke("GetChildObjectPrepare", New Object() {fId, start, count, sortBy, sortAsc})
            ' CType passes Nothing through unchanged, so a missing value at index 0 comes back as
            ' Nothing rather than an exception. The same holds for every return below.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Only forwards, with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetChildObjectPrepareAsync(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean)
            Me.GetChildObjectPrepareAsync(fId, start, count, sortBy, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Takes the same five arguments as the blocking call, plus userState, which is not sent to
        ''' the server. It only comes back in the completed event.
        ''' </summary>
        Public Overloads Sub GetChildObjectPrepareAsync(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            ' The delegate is created once per proxy. Each operation has its own field, so a
            ' completion always reaches that operation's handler.
            If (Me.GetChildObjectPrepareOperationCompleted Is Nothing) Then
                Me.GetChildObjectPrepareOperationCompleted = AddressOf Me.OnGetChildObjectPrepareOperationCompleted
            End If
            ' This array must match the blocking call's array element for element. A change to one
            ' has to be copied to the other.
            Me.InvokeAsync("GetChildObjectPrepare", New Object() {fId, start, count, sortBy, sortAsc}, Me.GetChildObjectPrepareOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the synchronization context captured when the call started. With no such context
        ''' present, that is a thread-pool thread.
        ''' </summary>
        Private Sub OnGetChildObjectPrepareOperationCompleted(ByVal arg As Object)
            ' GetChildObjectPrepareCompletedEvent is the backing field Visual Basic creates for
            ' the event. While it is Nothing, this completion, including any Error, is dropped.
            If (Not (Me.GetChildObjectPrepareCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are copied across unchanged. When Error is set,
                ' Results holds no usable reply, so a listener should test Error and Cancelled
                ' before reading the result.
                RaiseEvent GetChildObjectPrepareCompleted(Me, New GetChildObjectPrepareCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same paging as GetChildObjectPrepare, plus targetFolderId as the last argument. It must
        ''' stay last in the argument array as well.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetChildObjectPrepareForDocTemplate", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetChildObjectPrepareForDocTemplate(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal targetFolderId As Long) As System.Xml.XmlNode
            ' Six values, with targetFolderId at index 5. fId and targetFolderId are both Long, so
            ' exchanging them compiles and sends each under the other's element name.
            Dim results() As Object = Me.Invoke("GetChildObjectPrepareForDocTemplate", New Object() {fId, start, count, sortBy, sortAsc, targetFolderId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetChildObjectPrepareForDocTemplateAsync(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal targetFolderId As Long)
            Me.GetChildObjectPrepareForDocTemplateAsync(fId, start, count, sortBy, sortAsc, targetFolderId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same six arguments as the blocking call. userState stays on the client.
        ''' </summary>
        Public Overloads Sub GetChildObjectPrepareForDocTemplateAsync(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal targetFolderId As Long, ByVal userState As Object)
            If (Me.GetChildObjectPrepareForDocTemplateOperationCompleted Is Nothing) Then
                Me.GetChildObjectPrepareForDocTemplateOperationCompleted = AddressOf Me.OnGetChildObjectPrepareForDocTemplateOperationCompleted
            End If
            ' The array keeps targetFolderId in the last slot, exactly as the blocking call does.
            Me.InvokeAsync("GetChildObjectPrepareForDocTemplate", New Object() {fId, start, count, sortBy, sortAsc, targetFolderId}, Me.GetChildObjectPrepareForDocTemplateOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetChildObjectPrepareForDocTemplateOperationCompleted(ByVal arg As Object)
            ' No listener means no event args are built, and the reply is lost.
            If (Not (Me.GetChildObjectPrepareForDocTemplateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetChildObjectPrepareForDocTemplateCompleted(Me, New GetChildObjectPrepareForDocTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Differs from GetChildObjectPrepare in the thumbnail flag, which sits fourth, between
        ''' count and sortBy. Keep that position in both the blocking and Async argument arrays.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetChildObject", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetChildObject(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' The order is {fId, start, count, thumbnail, sortBy, sortAsc}, with thumbnail at
            ' index 3. Because the array holds two Booleans, putting sortAsc's value in
            ' thumbnail's slot compiles and quietly changes the request.
            Dim results() As Object = Me.Invoke("GetChildObject", New Object() {fId, start, count, thumbnail, sortBy, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetChildObjectAsync(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean)
            Me.GetChildObjectAsync(fId, start, count, thumbnail, sortBy, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same six arguments as the blocking call, plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetChildObjectAsync(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetChildObjectOperationCompleted Is Nothing) Then
                Me.GetChildObjectOperationCompleted = AddressOf Me.OnGetChildObjectOperationCompleted
            End If
            ' Array layout identical to the blocking call, thumbnail still at index 3.
            Me.InvokeAsync("GetChildObject", New Object() {fId, start, count, thumbnail, sortBy, sortAsc}, Me.GetChildObjectOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetChildObjectOperationCompleted(ByVal arg As Object)
            ' Skips the work when no handler is attached.
            If (Not (Me.GetChildObjectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetChildObjectCompleted(Me, New GetChildObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The count comes back as a String, not a number. Callers must parse it and decide what an
        ''' empty reply means.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetChildObjectCount", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetChildObjectCount(ByVal fId As Long) As String
            ' The request wrapper carries a single child element, fId.
            Dim results() As Object = Me.Invoke("GetChildObjectCount", New Object() {fId})
            ' Converting the count is left to the caller. Integer.Parse would throw on Nothing or
            ' on text that is not a number.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetChildObjectCountAsync(ByVal fId As Long)
            Me.GetChildObjectCountAsync(fId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The count arrives later as the String at index 0 of the event's Results.
        ''' </summary>
        Public Overloads Sub GetChildObjectCountAsync(ByVal fId As Long, ByVal userState As Object)
            If (Me.GetChildObjectCountOperationCompleted Is Nothing) Then
                Me.GetChildObjectCountOperationCompleted = AddressOf Me.OnGetChildObjectCountOperationCompleted
            End If
            ' One-element array, matching the blocking call.
            Me.InvokeAsync("GetChildObjectCount", New Object() {fId}, Me.GetChildObjectCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetChildObjectCountOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the count is discarded.
            If (Not (Me.GetChildObjectCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetChildObjectCountCompleted(Me, New GetChildObjectCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Script variant: expression is a String here, while GetQueryObject takes it as an
        ''' XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQueryObjectScriptPrepare", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryObjectScriptPrepare(ByVal fId As Long, ByVal iId As Long, ByVal start As Integer, ByVal count As Integer, ByVal includeSubFolder As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String) As System.Xml.XmlNode
            ' The order is fId, iId, start, count, includeSubFolder, sortBy, sortAsc, expression.
            ' expression goes last as a text element, so any markup inside it is escaped by the
            ' serializer, not parsed as XML.
            Dim results() As Object = Me.Invoke("GetQueryObjectScriptPrepare", New Object() {fId, iId, start, count, includeSubFolder, sortBy, sortAsc, expression})
            ' The reply node is handed back as is. The proxy does not read or check it.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectScriptPrepareAsync(ByVal fId As Long, ByVal iId As Long, ByVal start As Integer, ByVal count As Integer, ByVal includeSubFolder As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String)
            Me.GetQueryObjectScriptPrepareAsync(fId, iId, start, count, includeSubFolder, sortBy, sortAsc, expression, Nothing)
        End Sub
        
        ''' <summary>
        ''' Eight request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectScriptPrepareAsync(ByVal fId As Long, ByVal iId As Long, ByVal start As Integer, ByVal count As Integer, ByVal includeSubFolder As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String, ByVal userState As Object)
            If (Me.GetQueryObjectScriptPrepareOperationCompleted Is Nothing) Then
                Me.GetQueryObjectScriptPrepareOperationCompleted = AddressOf Me.OnGetQueryObjectScriptPrepareOperationCompleted
            End If
            ' Same eight-slot array as the blocking call.
            Me.InvokeAsync("GetQueryObjectScriptPrepare", New Object() {fId, iId, start, count, includeSubFolder, sortBy, sortAsc, expression}, Me.GetQueryObjectScriptPrepareOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQueryObjectScriptPrepareOperationCompleted(ByVal arg As Object)
            ' Handler runs only when something listens.
            If (Not (Me.GetQueryObjectScriptPrepareCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryObjectScriptPrepareCompleted(Me, New GetQueryObjectScriptPrepareCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The Adv variants take no start or count; they pass a para string instead, last in the
        ''' array.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQueryObjectScriptPrepareAdv", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryObjectScriptPrepareAdv(ByVal fId As Long, ByVal iId As Long, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String, ByVal para As String) As System.Xml.XmlNode
            ' The order is fId, iId, sortBy, sortAsc, expression, para. expression and para are
            ' adjacent strings, so a swap compiles and sends each under the other's element name.
            Dim results() As Object = Me.Invoke("GetQueryObjectScriptPrepareAdv", New Object() {fId, iId, sortBy, sortAsc, expression, para})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectScriptPrepareAdvAsync(ByVal fId As Long, ByVal iId As Long, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String, ByVal para As String)
            Me.GetQueryObjectScriptPrepareAdvAsync(fId, iId, sortBy, sortAsc, expression, para, Nothing)
        End Sub
        
        ''' <summary>
        ''' Six request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectScriptPrepareAdvAsync(ByVal fId As Long, ByVal iId As Long, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String, ByVal para As String, ByVal userState As Object)
            If (Me.GetQueryObjectScriptPrepareAdvOperationCompleted Is Nothing) Then
                Me.GetQueryObjectScriptPrepareAdvOperationCompleted = AddressOf Me.OnGetQueryObjectScriptPrepareAdvOperationCompleted
            End If
            ' Matches the blocking call's six-slot array.
            Me.InvokeAsync("GetQueryObjectScriptPrepareAdv", New Object() {fId, iId, sortBy, sortAsc, expression, para}, Me.GetQueryObjectScriptPrepareAdvOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQueryObjectScriptPrepareAdvOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetQueryObjectScriptPrepareAdvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryObjectScriptPrepareAdvCompleted(Me, New GetQueryObjectScriptPrepareAdvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same arguments, in the same order, as GetQueryObjectScriptPrepareAdv.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetIdolTaxonomy", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIdolTaxonomy(ByVal fId As Long, ByVal iId As Long, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String, ByVal para As String) As System.Xml.XmlNode
            ' Only the operation name differs from GetQueryObjectScriptPrepareAdv, and with it the
            ' action and the wrapper element. The six values go out in the same slots.
            Dim results() As Object = Me.Invoke("GetIdolTaxonomy", New Object() {fId, iId, sortBy, sortAsc, expression, para})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetIdolTaxonomyAsync(ByVal fId As Long, ByVal iId As Long, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String, ByVal para As String)
            Me.GetIdolTaxonomyAsync(fId, iId, sortBy, sortAsc, expression, para, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same six request arguments, plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetIdolTaxonomyAsync(ByVal fId As Long, ByVal iId As Long, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String, ByVal para As String, ByVal userState As Object)
            If (Me.GetIdolTaxonomyOperationCompleted Is Nothing) Then
                Me.GetIdolTaxonomyOperationCompleted = AddressOf Me.OnGetIdolTaxonomyOperationCompleted
            End If
            ' Six-slot array identical to the blocking call.
            Me.InvokeAsync("GetIdolTaxonomy", New Object() {fId, iId, sortBy, sortAsc, expression, para}, Me.GetIdolTaxonomyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetIdolTaxonomyOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetIdolTaxonomyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIdolTaxonomyCompleted(Me, New GetIdolTaxonomyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like GetQueryObjectScriptPrepare, but with the thumbnail flag added after count.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQueryObjectScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryObjectScript(ByVal fId As Long, ByVal iId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal includeSubFolder As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String) As System.Xml.XmlNode
            ' Nine values, with thumbnail at index 4 and includeSubFolder at index 5. With
            ' thumbnail=True and includeSubFolder=False, those values go out under those two
            ' names. Swapping the two arguments compiles and sends them exchanged.
            Dim results() As Object = Me.Invoke("GetQueryObjectScript", New Object() {fId, iId, start, count, thumbnail, includeSubFolder, sortBy, sortAsc, expression})
            ' Returned unread, like the other XmlNode replies.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectScriptAsync(ByVal fId As Long, ByVal iId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal includeSubFolder As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String)
            Me.GetQueryObjectScriptAsync(fId, iId, start, count, thumbnail, includeSubFolder, sortBy, sortAsc, expression, Nothing)
        End Sub
        
        ''' <summary>
        ''' Nine request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectScriptAsync(ByVal fId As Long, ByVal iId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal includeSubFolder As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String, ByVal userState As Object)
            If (Me.GetQueryObjectScriptOperationCompleted Is Nothing) Then
                Me.GetQueryObjectScriptOperationCompleted = AddressOf Me.OnGetQueryObjectScriptOperationCompleted
            End If
            ' Same nine-slot array, the two adjacent Booleans in the same order.
            Me.InvokeAsync("GetQueryObjectScript", New Object() {fId, iId, start, count, thumbnail, includeSubFolder, sortBy, sortAsc, expression}, Me.GetQueryObjectScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQueryObjectScriptOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetQueryObjectScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryObjectScriptCompleted(Me, New GetQueryObjectScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Adv form of GetQueryObjectScript: no paging arguments, and a para string last.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQueryObjectScriptAdv", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryObjectScriptAdv(ByVal fId As Long, ByVal iId As Long, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String, ByVal para As String) As System.Xml.XmlNode
            ' Seven values: fId, iId, thumbnail, sortBy, sortAsc, expression, para. Of the paged
            ' form, only thumbnail remains; start, count and includeSubFolder are absent.
            Dim results() As Object = Me.Invoke("GetQueryObjectScriptAdv", New Object() {fId, iId, thumbnail, sortBy, sortAsc, expression, para})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectScriptAdvAsync(ByVal fId As Long, ByVal iId As Long, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String, ByVal para As String)
            Me.GetQueryObjectScriptAdvAsync(fId, iId, thumbnail, sortBy, sortAsc, expression, para, Nothing)
        End Sub
        
        ''' <summary>
        ''' Seven request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectScriptAdvAsync(ByVal fId As Long, ByVal iId As Long, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String, ByVal para As String, ByVal userState As Object)
            If (Me.GetQueryObjectScriptAdvOperationCompleted Is Nothing) Then
                Me.GetQueryObjectScriptAdvOperationCompleted = AddressOf Me.OnGetQueryObjectScriptAdvOperationCompleted
            End If
            ' Same seven-slot array as the blocking call.
            Me.InvokeAsync("GetQueryObjectScriptAdv", New Object() {fId, iId, thumbnail, sortBy, sortAsc, expression, para}, Me.GetQueryObjectScriptAdvOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQueryObjectScriptAdvOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetQueryObjectScriptAdvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryObjectScriptAdvCompleted(Me, New GetQueryObjectScriptAdvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same argument order as GetQueryObjectScript, but expression is an XmlNode. It is
        ''' serialized as XML content rather than escaped text.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQueryObject", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryObject(ByVal fId As Long, ByVal iId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal includeSubFolder As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As System.Xml.XmlNode) As System.Xml.XmlNode
            ' expression sits at index 8. The node is written into the request as XML, so its
            ' element names and namespaces reach the server as they are. The proxy inspects
            ' nothing about its shape.
            Dim results() As Object = Me.Invoke("GetQueryObject", New Object() {fId, iId, start, count, thumbnail, includeSubFolder, sortBy, sortAsc, expression})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectAsync(ByVal fId As Long, ByVal iId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal includeSubFolder As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As System.Xml.XmlNode)
            Me.GetQueryObjectAsync(fId, iId, start, count, thumbnail, includeSubFolder, sortBy, sortAsc, expression, Nothing)
        End Sub
        
        ''' <summary>
        ''' Nine request arguments, the last an XmlNode, plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectAsync(ByVal fId As Long, ByVal iId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal includeSubFolder As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.GetQueryObjectOperationCompleted Is Nothing) Then
                Me.GetQueryObjectOperationCompleted = AddressOf Me.OnGetQueryObjectOperationCompleted
            End If
            ' Matches the blocking call slot for slot.
            Me.InvokeAsync("GetQueryObject", New Object() {fId, iId, start, count, thumbnail, includeSubFolder, sortBy, sortAsc, expression}, Me.GetQueryObjectOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQueryObjectOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetQueryObjectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryObjectCompleted(Me, New GetQueryObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both expression and paraNode are XmlNodes here. In the Script variant both are strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQueryObjectAdv", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryObjectAdv(ByVal fId As Long, ByVal iId As Long, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As System.Xml.XmlNode, ByVal paraNode As System.Xml.XmlNode) As System.Xml.XmlNode
            ' Seven values, with expression and paraNode as XmlNodes at indexes 5 and 6.
            ' Exchanging them compiles, and each then reaches the server under the other's element
            ' name.
            Dim results() As Object = Me.Invoke("GetQueryObjectAdv", New Object() {fId, iId, thumbnail, sortBy, sortAsc, expression, paraNode})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectAdvAsync(ByVal fId As Long, ByVal iId As Long, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As System.Xml.XmlNode, ByVal paraNode As System.Xml.XmlNode)
            Me.GetQueryObjectAdvAsync(fId, iId, thumbnail, sortBy, sortAsc, expression, paraNode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Seven request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectAdvAsync(ByVal fId As Long, ByVal iId As Long, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As System.Xml.XmlNode, ByVal paraNode As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.GetQueryObjectAdvOperationCompleted Is Nothing) Then
                Me.GetQueryObjectAdvOperationCompleted = AddressOf Me.OnGetQueryObjectAdvOperationCompleted
            End If
            ' Same seven-slot array as the blocking call.
            Me.InvokeAsync("GetQueryObjectAdv", New Object() {fId, iId, thumbnail, sortBy, sortAsc, expression, paraNode}, Me.GetQueryObjectAdvOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQueryObjectAdvOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetQueryObjectAdvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryObjectAdvCompleted(Me, New GetQueryObjectAdvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Counts for the Script query. The result is a String that the caller must parse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQueryObjectCountScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryObjectCountScript(ByVal fId As Long, ByVal iId As Long, ByVal includeSubFolder As Boolean, ByVal expression As String) As String
            ' Four values: fId, iId, includeSubFolder, expression. No paging or sort arguments are
            ' sent.
            Dim results() As Object = Me.Invoke("GetQueryObjectCountScript", New Object() {fId, iId, includeSubFolder, expression})
            ' A String the caller has to convert, and it may be Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectCountScriptAsync(ByVal fId As Long, ByVal iId As Long, ByVal includeSubFolder As Boolean, ByVal expression As String)
            Me.GetQueryObjectCountScriptAsync(fId, iId, includeSubFolder, expression, Nothing)
        End Sub
        
        ''' <summary>
        ''' Four request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectCountScriptAsync(ByVal fId As Long, ByVal iId As Long, ByVal includeSubFolder As Boolean, ByVal expression As String, ByVal userState As Object)
            If (Me.GetQueryObjectCountScriptOperationCompleted Is Nothing) Then
                Me.GetQueryObjectCountScriptOperationCompleted = AddressOf Me.OnGetQueryObjectCountScriptOperationCompleted
            End If
            ' Same four-slot array as the blocking call.
            Me.InvokeAsync("GetQueryObjectCountScript", New Object() {fId, iId, includeSubFolder, expression}, Me.GetQueryObjectCountScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQueryObjectCountScriptOperationCompleted(ByVal arg As Object)
            ' Drops the count when nothing listens.
            If (Not (Me.GetQueryObjectCountScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryObjectCountScriptCompleted(Me, New GetQueryObjectCountScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Count for the Adv Script query; no includeSubFolder flag is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQueryObjectCountScriptAdv", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryObjectCountScriptAdv(ByVal fId As Long, ByVal iId As Long, ByVal expression As String, ByVal para As String) As String
            ' Four values: fId, iId, expression, para. The two strings are adjacent, so their
            ' order alone tells the server which is which.
            Dim results() As Object = Me.Invoke("GetQueryObjectCountScriptAdv", New Object() {fId, iId, expression, para})
            ' Unparsed String reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectCountScriptAdvAsync(ByVal fId As Long, ByVal iId As Long, ByVal expression As String, ByVal para As String)
            Me.GetQueryObjectCountScriptAdvAsync(fId, iId, expression, para, Nothing)
        End Sub
        
        ''' <summary>
        ''' Four request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectCountScriptAdvAsync(ByVal fId As Long, ByVal iId As Long, ByVal expression As String, ByVal para As String, ByVal userState As Object)
            If (Me.GetQueryObjectCountScriptAdvOperationCompleted Is Nothing) Then
                Me.GetQueryObjectCountScriptAdvOperationCompleted = AddressOf Me.OnGetQueryObjectCountScriptAdvOperationCompleted
            End If
            ' Same four-slot array as the blocking call.
            Me.InvokeAsync("GetQueryObjectCountScriptAdv", New Object() {fId, iId, expression, para}, Me.GetQueryObjectCountScriptAdvOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQueryObjectCountScriptAdvOperationCompleted(ByVal arg As Object)
            ' Drops the count when nothing listens.
            If (Not (Me.GetQueryObjectCountScriptAdvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryObjectCountScriptAdvCompleted(Me, New GetQueryObjectCountScriptAdvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XmlNode form of GetQueryObjectCountScript, with the same argument order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQueryObjectCount", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryObjectCount(ByVal fId As Long, ByVal iId As Long, ByVal includeSubFolder As Boolean, ByVal expression As System.Xml.XmlNode) As String
            ' Four values: fId, iId, includeSubFolder, and the expression node in the last slot.
            Dim results() As Object = Me.Invoke("GetQueryObjectCount", New Object() {fId, iId, includeSubFolder, expression})
            ' Unparsed String reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectCountAsync(ByVal fId As Long, ByVal iId As Long, ByVal includeSubFolder As Boolean, ByVal expression As System.Xml.XmlNode)
            Me.GetQueryObjectCountAsync(fId, iId, includeSubFolder, expression, Nothing)
        End Sub
        
        ''' <summary>
        ''' Four request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectCountAsync(ByVal fId As Long, ByVal iId As Long, ByVal includeSubFolder As Boolean, ByVal expression As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.GetQueryObjectCountOperationCompleted Is Nothing) Then
                Me.GetQueryObjectCountOperationCompleted = AddressOf Me.OnGetQueryObjectCountOperationCompleted
            End If
            ' Same four-slot array as the blocking call.
            Me.InvokeAsync("GetQueryObjectCount", New Object() {fId, iId, includeSubFolder, expression}, Me.GetQueryObjectCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQueryObjectCountOperationCompleted(ByVal arg As Object)
            ' Drops the count when nothing listens.
            If (Not (Me.GetQueryObjectCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryObjectCountCompleted(Me, New GetQueryObjectCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XmlNode form of GetQueryObjectCountScriptAdv. paraNode is last.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQueryObjectCountAdv", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryObjectCountAdv(ByVal fId As Long, ByVal iId As Long, ByVal expression As System.Xml.XmlNode, ByVal paraNode As System.Xml.XmlNode) As String
            ' Four values, the two XmlNodes last. They are the same type, so a swap compiles.
            Dim results() As Object = Me.Invoke("GetQueryObjectCountAdv", New Object() {fId, iId, expression, paraNode})
            ' Unparsed String reply.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectCountAdvAsync(ByVal fId As Long, ByVal iId As Long, ByVal expression As System.Xml.XmlNode, ByVal paraNode As System.Xml.XmlNode)
            Me.GetQueryObjectCountAdvAsync(fId, iId, expression, paraNode, Nothing)
        End Sub
        
        ''' <summary>
        ''' Four request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetQueryObjectCountAdvAsync(ByVal fId As Long, ByVal iId As Long, ByVal expression As System.Xml.XmlNode, ByVal paraNode As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.GetQueryObjectCountAdvOperationCompleted Is Nothing) Then
                Me.GetQueryObjectCountAdvOperationCompleted = AddressOf Me.OnGetQueryObjectCountAdvOperationCompleted
            End If
            ' Same four-slot array as the blocking call.
            Me.InvokeAsync("GetQueryObjectCountAdv", New Object() {fId, iId, expression, paraNode}, Me.GetQueryObjectCountAdvOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetQueryObjectCountAdvOperationCompleted(ByVal arg As Object)
            ' Drops the count when nothing listens.
            If (Not (Me.GetQueryObjectCountAdvCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryObjectCountAdvCompleted(Me, New GetQueryObjectCountAdvCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' propsText and searchType are sent as given; the reply is a raw XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SaveSearchHistory", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveSearchHistory(ByVal propsText As String, ByVal searchType As String) As System.Xml.XmlNode
            ' Two strings, propsText at index 0 and searchType at index 1. Exchanging them
            ' compiles.
            Dim results() As Object = Me.Invoke("SaveSearchHistory", New Object() {propsText, searchType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveSearchHistoryAsync(ByVal propsText As String, ByVal searchType As String)
            Me.SaveSearchHistoryAsync(propsText, searchType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Two request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub SaveSearchHistoryAsync(ByVal propsText As String, ByVal searchType As String, ByVal userState As Object)
            If (Me.SaveSearchHistoryOperationCompleted Is Nothing) Then
                Me.SaveSearchHistoryOperationCompleted = AddressOf Me.OnSaveSearchHistoryOperationCompleted
            End If
            ' Same two-slot array as the blocking call.
            Me.InvokeAsync("SaveSearchHistory", New Object() {propsText, searchType}, Me.SaveSearchHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSearchHistoryOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.SaveSearchHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveSearchHistoryCompleted(Me, New SaveSearchHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' term and searchType are sent in that order. Swapping them would still compile, since
        ''' both are strings.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/IdolAutokeywordBySearchHistory", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IdolAutokeywordBySearchHistory(ByVal term As String, ByVal searchType As String) As System.Xml.XmlNode
            ' term goes at index 0 and searchType at index 1, each under its parameter's name as
            ' the element name.
            Dim results() As Object = Me.Invoke("IdolAutokeywordBySearchHistory", New Object() {term, searchType})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub IdolAutokeywordBySearchHistoryAsync(ByVal term As String, ByVal searchType As String)
            Me.IdolAutokeywordBySearchHistoryAsync(term, searchType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Two request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub IdolAutokeywordBySearchHistoryAsync(ByVal term As String, ByVal searchType As String, ByVal userState As Object)
            If (Me.IdolAutokeywordBySearchHistoryOperationCompleted Is Nothing) Then
                Me.IdolAutokeywordBySearchHistoryOperationCompleted = AddressOf Me.OnIdolAutokeywordBySearchHistoryOperationCompleted
            End If
            ' Same two-slot array as the blocking call.
            Me.InvokeAsync("IdolAutokeywordBySearchHistory", New Object() {term, searchType}, Me.IdolAutokeywordBySearchHistoryOperationCompleted, userState)
        End Sub
        
        Private Sub OnIdolAutokeywordBySearchHistoryOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.IdolAutokeywordBySearchHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IdolAutokeywordBySearchHistoryCompleted(Me, New IdolAutokeywordBySearchHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' GetMyFolder takes no folder id; only paging, sort and the expstr string are sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyFolder", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyFolder(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expstr As String) As System.Xml.XmlNode
            ' Five values: start, count, sortBy, sortAsc, expstr. No Long identifier is sent, so
            ' what gets listed depends only on these values and on the server.
            Dim results() As Object = Me.Invoke("GetMyFolder", New Object() {start, count, sortBy, sortAsc, expstr})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetMyFolderAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expstr As String)
            Me.GetMyFolderAsync(start, count, sortBy, sortAsc, expstr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Five request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetMyFolderAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expstr As String, ByVal userState As Object)
            If (Me.GetMyFolderOperationCompleted Is Nothing) Then
                Me.GetMyFolderOperationCompleted = AddressOf Me.OnGetMyFolderOperationCompleted
            End If
            ' Same five-slot array as the blocking call.
            Me.InvokeAsync("GetMyFolder", New Object() {start, count, sortBy, sortAsc, expstr}, Me.GetMyFolderOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyFolderOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetMyFolderCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMyFolderCompleted(Me, New GetMyFolderCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like GetMyFolder, but without expstr.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyFolderWebPart", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyFolderWebPart(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Four values: start, count, sortBy, sortAsc. The wrapper carries no filter element at
            ' all.
            Dim results() As Object = Me.Invoke("GetMyFolderWebPart", New Object() {start, count, sortBy, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetMyFolderWebPartAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean)
            Me.GetMyFolderWebPartAsync(start, count, sortBy, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Four request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetMyFolderWebPartAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetMyFolderWebPartOperationCompleted Is Nothing) Then
                Me.GetMyFolderWebPartOperationCompleted = AddressOf Me.OnGetMyFolderWebPartOperationCompleted
            End If
            ' Same four-slot array as the blocking call.
            Me.InvokeAsync("GetMyFolderWebPart", New Object() {start, count, sortBy, sortAsc}, Me.GetMyFolderWebPartOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyFolderWebPartOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetMyFolderWebPartCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMyFolderWebPartCompleted(Me, New GetMyFolderWebPartCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here the expression comes first, and paging is named offset and length instead of start
        ''' and count. Keep this order in the argument arrays.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyFolderWebPartScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyFolderWebPartScript(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' The order is expression, offset, length, sortField, sortAsc. Element names follow
            ' the parameter names, so this request carries offset and length where GetMyFolder
            ' carries start and count. Renaming these parameters changes the element names too.
            Dim results() As Object = Me.Invoke("GetMyFolderWebPartScript", New Object() {expression, offset, length, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetMyFolderWebPartScriptAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetMyFolderWebPartScriptAsync(expression, offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Five request arguments, expression first, plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetMyFolderWebPartScriptAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetMyFolderWebPartScriptOperationCompleted Is Nothing) Then
                Me.GetMyFolderWebPartScriptOperationCompleted = AddressOf Me.OnGetMyFolderWebPartScriptOperationCompleted
            End If
            ' Same five-slot array, expression still first.
            Me.InvokeAsync("GetMyFolderWebPartScript", New Object() {expression, offset, length, sortField, sortAsc}, Me.GetMyFolderWebPartScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyFolderWebPartScriptOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetMyFolderWebPartScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMyFolderWebPartScriptCompleted(Me, New GetMyFolderWebPartScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same signature and argument order as GetMyFolder.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyFolderPrepare", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyFolderPrepare(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expstr As String) As System.Xml.XmlNode
            ' Five values in GetMyFolder's order. Only the operation name, and so the action and
            ' wrapper element, differ.
            Dim results() As Object = Me.Invoke("GetMyFolderPrepare", New Object() {start, count, sortBy, sortAsc, expstr})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetMyFolderPrepareAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expstr As String)
            Me.GetMyFolderPrepareAsync(start, count, sortBy, sortAsc, expstr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Five request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetMyFolderPrepareAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expstr As String, ByVal userState As Object)
            If (Me.GetMyFolderPrepareOperationCompleted Is Nothing) Then
                Me.GetMyFolderPrepareOperationCompleted = AddressOf Me.OnGetMyFolderPrepareOperationCompleted
            End If
            ' Same five-slot array as the blocking call.
            Me.InvokeAsync("GetMyFolderPrepare", New Object() {start, count, sortBy, sortAsc, expstr}, Me.GetMyFolderPrepareOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyFolderPrepareOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetMyFolderPrepareCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMyFolderPrepareCompleted(Me, New GetMyFolderPrepareCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as GetMyFolderPrepare, with the filter named expStr.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyCheckoutPrepare", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyCheckoutPrepare(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expStr As String) As System.Xml.XmlNode
            ' The last element is named expStr. Wrapped literal style names elements after
            ' parameters, and XML names are case-sensitive, so expStr and expstr are different
            ' elements on the wire.
            Dim results() As Object = Me.Invoke("GetMyCheckoutPrepare", New Object() {start, count, sortBy, sortAsc, expStr})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetMyCheckoutPrepareAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expStr As String)
            Me.GetMyCheckoutPrepareAsync(start, count, sortBy, sortAsc, expStr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Five request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetMyCheckoutPrepareAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expStr As String, ByVal userState As Object)
            If (Me.GetMyCheckoutPrepareOperationCompleted Is Nothing) Then
                Me.GetMyCheckoutPrepareOperationCompleted = AddressOf Me.OnGetMyCheckoutPrepareOperationCompleted
            End If
            ' Same five-slot array, with the element name expStr.
            Me.InvokeAsync("GetMyCheckoutPrepare", New Object() {start, count, sortBy, sortAsc, expStr}, Me.GetMyCheckoutPrepareOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyCheckoutPrepareOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetMyCheckoutPrepareCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMyCheckoutPrepareCompleted(Me, New GetMyCheckoutPrepareCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same argument order as GetMyFolderWebPartScript: expression first, then offset and
        ''' length.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyCheckoutScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyCheckoutScript(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' expression at index 0, then offset, length, sortField and sortAsc. It is the same
            ' layout as GetMyFolderWebPartScript under a different operation name.
            Dim results() As Object = Me.Invoke("GetMyCheckoutScript", New Object() {expression, offset, length, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetMyCheckoutScriptAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetMyCheckoutScriptAsync(expression, offset, length, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Five request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetMyCheckoutScriptAsync(ByVal expression As String, ByVal offset As Integer, ByVal length As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetMyCheckoutScriptOperationCompleted Is Nothing) Then
                Me.GetMyCheckoutScriptOperationCompleted = AddressOf Me.OnGetMyCheckoutScriptOperationCompleted
            End If
            ' Same five-slot array, expression first.
            Me.InvokeAsync("GetMyCheckoutScript", New Object() {expression, offset, length, sortField, sortAsc}, Me.GetMyCheckoutScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyCheckoutScriptOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetMyCheckoutScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMyCheckoutScriptCompleted(Me, New GetMyCheckoutScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Paging and sort only; no filter expression is sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyCheckout", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyCheckout(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Four values: start, count, sortBy, sortAsc.
            Dim results() As Object = Me.Invoke("GetMyCheckout", New Object() {start, count, sortBy, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetMyCheckoutAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean)
            Me.GetMyCheckoutAsync(start, count, sortBy, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Four request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetMyCheckoutAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetMyCheckoutOperationCompleted Is Nothing) Then
                Me.GetMyCheckoutOperationCompleted = AddressOf Me.OnGetMyCheckoutOperationCompleted
            End If
            ' Same four-slot array as the blocking call.
            Me.InvokeAsync("GetMyCheckout", New Object() {start, count, sortBy, sortAsc}, Me.GetMyCheckoutOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyCheckoutOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetMyCheckoutCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMyCheckoutCompleted(Me, New GetMyCheckoutCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same arguments as GetMyCheckout.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyForceCheckinList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyForceCheckinList(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Four values in GetMyCheckout's order. Only the operation name differs.
            Dim results() As Object = Me.Invoke("GetMyForceCheckinList", New Object() {start, count, sortBy, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetMyForceCheckinListAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean)
            Me.GetMyForceCheckinListAsync(start, count, sortBy, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Four request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetMyForceCheckinListAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetMyForceCheckinListOperationCompleted Is Nothing) Then
                Me.GetMyForceCheckinListOperationCompleted = AddressOf Me.OnGetMyForceCheckinListOperationCompleted
            End If
            ' Same four-slot array as the blocking call.
            Me.InvokeAsync("GetMyForceCheckinList", New Object() {start, count, sortBy, sortAsc}, Me.GetMyForceCheckinListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyForceCheckinListOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetMyForceCheckinListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMyForceCheckinListCompleted(Me, New GetMyForceCheckinListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' uIds is one string sent last. Its format is up to the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetForceCheckinList", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetForceCheckinList(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal uIds As String) As System.Xml.XmlNode
            ' Five values: start, count, sortBy, sortAsc, uIds. uIds and sortBy are both strings
            ' but not adjacent, so a mix-up still compiles.
            Dim results() As Object = Me.Invoke("GetForceCheckinList", New Object() {start, count, sortBy, sortAsc, uIds})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetForceCheckinListAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal uIds As String)
            Me.GetForceCheckinListAsync(start, count, sortBy, sortAsc, uIds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Five request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetForceCheckinListAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal uIds As String, ByVal userState As Object)
            If (Me.GetForceCheckinListOperationCompleted Is Nothing) Then
                Me.GetForceCheckinListOperationCompleted = AddressOf Me.OnGetForceCheckinListOperationCompleted
            End If
            ' Same five-slot array, uIds last.
            Me.InvokeAsync("GetForceCheckinList", New Object() {start, count, sortBy, sortAsc, uIds}, Me.GetForceCheckinListOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetForceCheckinListOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetForceCheckinListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetForceCheckinListCompleted(Me, New GetForceCheckinListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same signature as GetMyFolderPrepare.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyFavorPrepare", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyFavorPrepare(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expstr As String) As System.Xml.XmlNode
            ' Five values: start, count, sortBy, sortAsc, expstr.
            Dim results() As Object = Me.Invoke("GetMyFavorPrepare", New Object() {start, count, sortBy, sortAsc, expstr})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetMyFavorPrepareAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expstr As String)
            Me.GetMyFavorPrepareAsync(start, count, sortBy, sortAsc, expstr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Five request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetMyFavorPrepareAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expstr As String, ByVal userState As Object)
            If (Me.GetMyFavorPrepareOperationCompleted Is Nothing) Then
                Me.GetMyFavorPrepareOperationCompleted = AddressOf Me.OnGetMyFavorPrepareOperationCompleted
            End If
            ' Same five-slot array as the blocking call.
            Me.InvokeAsync("GetMyFavorPrepare", New Object() {start, count, sortBy, sortAsc, expstr}, Me.GetMyFavorPrepareOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyFavorPrepareOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetMyFavorPrepareCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMyFavorPrepareCompleted(Me, New GetMyFavorPrepareCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' thumbnail sits after sortAsc and before expstr, unlike the child-object calls where it
        ''' precedes sortBy.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetMyFavor", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMyFavor(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal thumbnail As Boolean, ByVal expstr As String) As System.Xml.XmlNode
            ' Six values, with thumbnail at index 4 directly after sortAsc at index 3. Both are
            ' Boolean, so exchanging them compiles.
            Dim results() As Object = Me.Invoke("GetMyFavor", New Object() {start, count, sortBy, sortAsc, thumbnail, expstr})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetMyFavorAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal thumbnail As Boolean, ByVal expstr As String)
            Me.GetMyFavorAsync(start, count, sortBy, sortAsc, thumbnail, expstr, Nothing)
        End Sub
        
        ''' <summary>
        ''' Six request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetMyFavorAsync(ByVal start As Integer, ByVal count As Integer, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal thumbnail As Boolean, ByVal expstr As String, ByVal userState As Object)
            If (Me.GetMyFavorOperationCompleted Is Nothing) Then
                Me.GetMyFavorOperationCompleted = AddressOf Me.OnGetMyFavorOperationCompleted
            End If
            ' Same six-slot array, thumbnail still at index 4.
            Me.InvokeAsync("GetMyFavor", New Object() {start, count, sortBy, sortAsc, thumbnail, expstr}, Me.GetMyFavorOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMyFavorOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetMyFavorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMyFavorCompleted(Me, New GetMyFavorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' idList is one string, not an array. How ids are separated is up to the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetSecuObjectsById", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSecuObjectsById(ByVal idList As String, ByVal sortBy As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Three values: idList, sortBy, sortAsc. idList and sortBy are adjacent strings, so
            ' their order must hold.
            Dim results() As Object = Me.Invoke("GetSecuObjectsById", New Object() {idList, sortBy, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetSecuObjectsByIdAsync(ByVal idList As String, ByVal sortBy As String, ByVal sortAsc As Boolean)
            Me.GetSecuObjectsByIdAsync(idList, sortBy, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Three request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetSecuObjectsByIdAsync(ByVal idList As String, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetSecuObjectsByIdOperationCompleted Is Nothing) Then
                Me.GetSecuObjectsByIdOperationCompleted = AddressOf Me.OnGetSecuObjectsByIdOperationCompleted
            End If
            ' Same three-slot array as the blocking call.
            Me.InvokeAsync("GetSecuObjectsById", New Object() {idList, sortBy, sortAsc}, Me.GetSecuObjectsByIdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSecuObjectsByIdOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetSecuObjectsByIdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSecuObjectsByIdCompleted(Me, New GetSecuObjectsByIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes only idList, with no sort arguments.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetSecuObjectsByIdForWP", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSecuObjectsByIdForWP(ByVal idList As String) As System.Xml.XmlNode
            ' A single element, idList, in the request wrapper.
            Dim results() As Object = Me.Invoke("GetSecuObjectsByIdForWP", New Object() {idList})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetSecuObjectsByIdForWPAsync(ByVal idList As String)
            Me.GetSecuObjectsByIdForWPAsync(idList, Nothing)
        End Sub
        
        ''' <summary>
        ''' One request argument plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetSecuObjectsByIdForWPAsync(ByVal idList As String, ByVal userState As Object)
            If (Me.GetSecuObjectsByIdForWPOperationCompleted Is Nothing) Then
                Me.GetSecuObjectsByIdForWPOperationCompleted = AddressOf Me.OnGetSecuObjectsByIdForWPOperationCompleted
            End If
            ' One-element array, matching the blocking call.
            Me.InvokeAsync("GetSecuObjectsByIdForWP", New Object() {idList}, Me.GetSecuObjectsByIdForWPOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSecuObjectsByIdForWPOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetSecuObjectsByIdForWPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSecuObjectsByIdForWPCompleted(Me, New GetSecuObjectsByIdForWPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Recycle-bin listing for folder fId, with a string filter as the last argument.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTrashcanObjectScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTrashcanObjectScript(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String) As System.Xml.XmlNode
            ' Seven values: fId, start, count, thumbnail, sortBy, sortAsc, expression. The
            ' thumbnail position matches GetChildObject, at index 3.
            Dim results() As Object = Me.Invoke("GetTrashcanObjectScript", New Object() {fId, start, count, thumbnail, sortBy, sortAsc, expression})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTrashcanObjectScriptAsync(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String)
            Me.GetTrashcanObjectScriptAsync(fId, start, count, thumbnail, sortBy, sortAsc, expression, Nothing)
        End Sub
        
        ''' <summary>
        ''' Seven request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetTrashcanObjectScriptAsync(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String, ByVal userState As Object)
            If (Me.GetTrashcanObjectScriptOperationCompleted Is Nothing) Then
                Me.GetTrashcanObjectScriptOperationCompleted = AddressOf Me.OnGetTrashcanObjectScriptOperationCompleted
            End If
            ' Same seven-slot array as the blocking call.
            Me.InvokeAsync("GetTrashcanObjectScript", New Object() {fId, start, count, thumbnail, sortBy, sortAsc, expression}, Me.GetTrashcanObjectScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTrashcanObjectScriptOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetTrashcanObjectScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTrashcanObjectScriptCompleted(Me, New GetTrashcanObjectScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XmlNode form of GetTrashcanObjectScript, with the same argument order.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTrashcanObject", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTrashcanObject(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As System.Xml.XmlNode) As System.Xml.XmlNode
            ' Seven values, the last an XmlNode written into the request as XML rather than as
            ' escaped text.
            Dim results() As Object = Me.Invoke("GetTrashcanObject", New Object() {fId, start, count, thumbnail, sortBy, sortAsc, expression})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTrashcanObjectAsync(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As System.Xml.XmlNode)
            Me.GetTrashcanObjectAsync(fId, start, count, thumbnail, sortBy, sortAsc, expression, Nothing)
        End Sub
        
        ''' <summary>
        ''' Seven request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetTrashcanObjectAsync(ByVal fId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.GetTrashcanObjectOperationCompleted Is Nothing) Then
                Me.GetTrashcanObjectOperationCompleted = AddressOf Me.OnGetTrashcanObjectOperationCompleted
            End If
            ' Same seven-slot array as the blocking call.
            Me.InvokeAsync("GetTrashcanObject", New Object() {fId, start, count, thumbnail, sortBy, sortAsc, expression}, Me.GetTrashcanObjectOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTrashcanObjectOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetTrashcanObjectCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTrashcanObjectCompleted(Me, New GetTrashcanObjectCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Like GetTrashcanObjectScript, but the first argument is parentFId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTrashcanObjectScriptWithParent", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTrashcanObjectScriptWithParent(ByVal parentFId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String) As System.Xml.XmlNode
            ' The first element is named parentFId, not fId. The server matches by element name,
            ' so this call is not interchangeable with GetTrashcanObjectScript even though the
            ' values line up.
            Dim results() As Object = Me.Invoke("GetTrashcanObjectScriptWithParent", New Object() {parentFId, start, count, thumbnail, sortBy, sortAsc, expression})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTrashcanObjectScriptWithParentAsync(ByVal parentFId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String)
            Me.GetTrashcanObjectScriptWithParentAsync(parentFId, start, count, thumbnail, sortBy, sortAsc, expression, Nothing)
        End Sub
        
        ''' <summary>
        ''' Seven request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetTrashcanObjectScriptWithParentAsync(ByVal parentFId As Long, ByVal start As Integer, ByVal count As Integer, ByVal thumbnail As Boolean, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal expression As String, ByVal userState As Object)
            If (Me.GetTrashcanObjectScriptWithParentOperationCompleted Is Nothing) Then
                Me.GetTrashcanObjectScriptWithParentOperationCompleted = AddressOf Me.OnGetTrashcanObjectScriptWithParentOperationCompleted
            End If
            ' Same seven-slot array, parentFId first.
            Me.InvokeAsync("GetTrashcanObjectScriptWithParent", New Object() {parentFId, start, count, thumbnail, sortBy, sortAsc, expression}, Me.GetTrashcanObjectScriptWithParentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTrashcanObjectScriptWithParentOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetTrashcanObjectScriptWithParentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTrashcanObjectScriptWithParentCompleted(Me, New GetTrashcanObjectScriptWithParentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The recycle-bin count comes back as a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTrashcanObjectCountScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTrashcanObjectCountScript(ByVal fId As Long, ByVal expression As String) As String
            ' Two values: fId and the expression string.
            Dim results() As Object = Me.Invoke("GetTrashcanObjectCountScript", New Object() {fId, expression})
            ' Unparsed String count.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTrashcanObjectCountScriptAsync(ByVal fId As Long, ByVal expression As String)
            Me.GetTrashcanObjectCountScriptAsync(fId, expression, Nothing)
        End Sub
        
        ''' <summary>
        ''' Two request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetTrashcanObjectCountScriptAsync(ByVal fId As Long, ByVal expression As String, ByVal userState As Object)
            If (Me.GetTrashcanObjectCountScriptOperationCompleted Is Nothing) Then
                Me.GetTrashcanObjectCountScriptOperationCompleted = AddressOf Me.OnGetTrashcanObjectCountScriptOperationCompleted
            End If
            ' Same two-slot array as the blocking call.
            Me.InvokeAsync("GetTrashcanObjectCountScript", New Object() {fId, expression}, Me.GetTrashcanObjectCountScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTrashcanObjectCountScriptOperationCompleted(ByVal arg As Object)
            ' Drops the count when nothing listens.
            If (Not (Me.GetTrashcanObjectCountScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTrashcanObjectCountScriptCompleted(Me, New GetTrashcanObjectCountScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' XmlNode form of GetTrashcanObjectCountScript.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetTrashcanObjectCount", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTrashcanObjectCount(ByVal fId As Long, ByVal expression As System.Xml.XmlNode) As String
            ' Two values: fId and the expression node.
            Dim results() As Object = Me.Invoke("GetTrashcanObjectCount", New Object() {fId, expression})
            ' Unparsed String count.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetTrashcanObjectCountAsync(ByVal fId As Long, ByVal expression As System.Xml.XmlNode)
            Me.GetTrashcanObjectCountAsync(fId, expression, Nothing)
        End Sub
        
        ''' <summary>
        ''' Two request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetTrashcanObjectCountAsync(ByVal fId As Long, ByVal expression As System.Xml.XmlNode, ByVal userState As Object)
            If (Me.GetTrashcanObjectCountOperationCompleted Is Nothing) Then
                Me.GetTrashcanObjectCountOperationCompleted = AddressOf Me.OnGetTrashcanObjectCountOperationCompleted
            End If
            ' Same two-slot array as the blocking call.
            Me.InvokeAsync("GetTrashcanObjectCount", New Object() {fId, expression}, Me.GetTrashcanObjectCountOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTrashcanObjectCountOperationCompleted(ByVal arg As Object)
            ' Drops the count when nothing listens.
            If (Not (Me.GetTrashcanObjectCountCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetTrashcanObjectCountCompleted(Me, New GetTrashcanObjectCountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' suId is sent as one string. The reply is a String status that the caller must interpret.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/Restore", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Restore(ByVal suId As String) As String
            ' One element, suId, sent as text.
            Dim results() As Object = Me.Invoke("Restore", New Object() {suId})
            ' The status is passed back unread. Nothing reaches the caller as Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub RestoreAsync(ByVal suId As String)
            Me.RestoreAsync(suId, Nothing)
        End Sub
        
        ''' <summary>
        ''' One request argument plus a client-only userState.
        ''' </summary>
        Public Overloads Sub RestoreAsync(ByVal suId As String, ByVal userState As Object)
            If (Me.RestoreOperationCompleted Is Nothing) Then
                Me.RestoreOperationCompleted = AddressOf Me.OnRestoreOperationCompleted
            End If
            ' One-element array, matching the blocking call.
            Me.InvokeAsync("Restore", New Object() {suId}, Me.RestoreOperationCompleted, userState)
        End Sub
        
        Private Sub OnRestoreOperationCompleted(ByVal arg As Object)
            ' Drops the status when nothing listens. A failed Restore then leaves no trace on the
            ' client.
            If (Not (Me.RestoreCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent RestoreCompleted(Me, New RestoreCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same shape as Restore. The server decides what a purged id means.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/Purge", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Purge(ByVal suId As String) As String
            ' One element, suId, as in Restore. Only the operation name, and so the action,
            ' differs.
            Dim results() As Object = Me.Invoke("Purge", New Object() {suId})
            ' The status is passed back unread.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub PurgeAsync(ByVal suId As String)
            Me.PurgeAsync(suId, Nothing)
        End Sub
        
        ''' <summary>
        ''' One request argument plus a client-only userState.
        ''' </summary>
        Public Overloads Sub PurgeAsync(ByVal suId As String, ByVal userState As Object)
            If (Me.PurgeOperationCompleted Is Nothing) Then
                Me.PurgeOperationCompleted = AddressOf Me.OnPurgeOperationCompleted
            End If
            ' One-element array, matching the blocking call.
            Me.InvokeAsync("Purge", New Object() {suId}, Me.PurgeOperationCompleted, userState)
        End Sub
        
        Private Sub OnPurgeOperationCompleted(ByVal arg As Object)
            ' Drops the status when nothing listens.
            If (Not (Me.PurgeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent PurgeCompleted(Me, New PurgeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Expression comes first here, then start and count.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetSearchKeywordsScript", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSearchKeywordsScript(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' Five values: expression, start, count, sortField, sortAsc.
            Dim results() As Object = Me.Invoke("GetSearchKeywordsScript", New Object() {expression, start, count, sortField, sortAsc})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetSearchKeywordsScriptAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            Me.GetSearchKeywordsScriptAsync(expression, start, count, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' Five request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetSearchKeywordsScriptAsync(ByVal expression As String, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetSearchKeywordsScriptOperationCompleted Is Nothing) Then
                Me.GetSearchKeywordsScriptOperationCompleted = AddressOf Me.OnGetSearchKeywordsScriptOperationCompleted
            End If
            ' Same five-slot array, expression first.
            Me.InvokeAsync("GetSearchKeywordsScript", New Object() {expression, start, count, sortField, sortAsc}, Me.GetSearchKeywordsScriptOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSearchKeywordsScriptOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetSearchKeywordsScriptCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSearchKeywordsScriptCompleted(Me, New GetSearchKeywordsScriptCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' expression is passed ByRef, and the server's returned copy replaces the caller's node.
        ''' The Async overloads take it ByVal, so after an Async call the returned copy is found
        ''' only at index 1 of the completed event's Results.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetSearchKeywords", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSearchKeywords(ByRef expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean) As System.Xml.XmlNode
            ' The array takes the node the caller's variable holds right now. Because the
            ' parameter is ByRef, the serializer sends it and also expects it back, so Results has
            ' two entries.
            Dim results() As Object = Me.Invoke("GetSearchKeywords", New Object() {expression, start, count, sortField, sortAsc})
            ' Must run before the return. Without it, the server's updated expression is
            ' discarded.
            expression = CType(results(1),System.Xml.XmlNode)
            ' By now the caller's expression already holds the returned node. If index 1 was
            ' Nothing, the caller's variable is now Nothing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' expression is ByVal here. The server's updated copy is only in the completed event's
        ''' Results.
        ''' </summary>
        Public Overloads Sub GetSearchKeywordsAsync(ByVal expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean)
            ' Forwards with Nothing as userState.
            Me.GetSearchKeywordsAsync(expression, start, count, sortField, sortAsc, Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is client-only. The expression node the caller passes is never replaced on
        ''' this path.
        ''' </summary>
        Public Overloads Sub GetSearchKeywordsAsync(ByVal expression As System.Xml.XmlNode, ByVal start As Integer, ByVal count As Integer, ByVal sortField As String, ByVal sortAsc As Boolean, ByVal userState As Object)
            If (Me.GetSearchKeywordsOperationCompleted Is Nothing) Then
                Me.GetSearchKeywordsOperationCompleted = AddressOf Me.OnGetSearchKeywordsOperationCompleted
            End If
            ' Same five-slot array as the blocking call. Nothing here writes the reply back to the
            ' caller.
            Me.InvokeAsync("GetSearchKeywords", New Object() {expression, start, count, sortField, sortAsc}, Me.GetSearchKeywordsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSearchKeywordsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSearchKeywordsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The args receive both Results entries, so index 1 carries the returned
                ' expression to the listener.
                RaiseEvent GetSearchKeywordsCompleted(Me, New GetSearchKeywordsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' keyword and aliasword are both strings; their order in the array decides which is which
        ''' on the server.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateSearchKeyword", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateSearchKeyword(ByVal keyword As String, ByVal aliasword As String) As System.Xml.XmlNode
            ' Two strings, keyword at index 0 and aliasword at index 1.
            Dim results() As Object = Me.Invoke("CreateSearchKeyword", New Object() {keyword, aliasword})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreateSearchKeywordAsync(ByVal keyword As String, ByVal aliasword As String)
            Me.CreateSearchKeywordAsync(keyword, aliasword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Two request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub CreateSearchKeywordAsync(ByVal keyword As String, ByVal aliasword As String, ByVal userState As Object)
            If (Me.CreateSearchKeywordOperationCompleted Is Nothing) Then
                Me.CreateSearchKeywordOperationCompleted = AddressOf Me.OnCreateSearchKeywordOperationCompleted
            End If
            ' Same two-slot array as the blocking call.
            Me.InvokeAsync("CreateSearchKeyword", New Object() {keyword, aliasword}, Me.CreateSearchKeywordOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateSearchKeywordOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.CreateSearchKeywordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateSearchKeywordCompleted(Me, New CreateSearchKeywordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' kId selects the keyword to change; keyword and aliasword follow in the same order as in
        ''' CreateSearchKeyword.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateSearchKeyword", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateSearchKeyword(ByVal kId As Long, ByVal keyword As String, ByVal aliasword As String) As System.Xml.XmlNode
            ' Three values: kId, keyword, aliasword.
            Dim results() As Object = Me.Invoke("UpdateSearchKeyword", New Object() {kId, keyword, aliasword})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub UpdateSearchKeywordAsync(ByVal kId As Long, ByVal keyword As String, ByVal aliasword As String)
            Me.UpdateSearchKeywordAsync(kId, keyword, aliasword, Nothing)
        End Sub
        
        ''' <summary>
        ''' Three request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub UpdateSearchKeywordAsync(ByVal kId As Long, ByVal keyword As String, ByVal aliasword As String, ByVal userState As Object)
            If (Me.UpdateSearchKeywordOperationCompleted Is Nothing) Then
                Me.UpdateSearchKeywordOperationCompleted = AddressOf Me.OnUpdateSearchKeywordOperationCompleted
            End If
            ' Same three-slot array as the blocking call.
            Me.InvokeAsync("UpdateSearchKeyword", New Object() {kId, keyword, aliasword}, Me.UpdateSearchKeywordOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateSearchKeywordOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.UpdateSearchKeywordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateSearchKeywordCompleted(Me, New UpdateSearchKeywordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The reply is a String status, not a node.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteSearchKeyword", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteSearchKeyword(ByVal kId As Long) As String
            ' One element, kId.
            Dim results() As Object = Me.Invoke("DeleteSearchKeyword", New Object() {kId})
            ' The status is passed back unread.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeleteSearchKeywordAsync(ByVal kId As Long)
            Me.DeleteSearchKeywordAsync(kId, Nothing)
        End Sub
        
        ''' <summary>
        ''' One request argument plus a client-only userState.
        ''' </summary>
        Public Overloads Sub DeleteSearchKeywordAsync(ByVal kId As Long, ByVal userState As Object)
            If (Me.DeleteSearchKeywordOperationCompleted Is Nothing) Then
                Me.DeleteSearchKeywordOperationCompleted = AddressOf Me.OnDeleteSearchKeywordOperationCompleted
            End If
            ' One-element array, matching the blocking call.
            Me.InvokeAsync("DeleteSearchKeyword", New Object() {kId}, Me.DeleteSearchKeywordOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteSearchKeywordOperationCompleted(ByVal arg As Object)
            ' Drops the status when nothing listens.
            If (Not (Me.DeleteSearchKeywordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteSearchKeywordCompleted(Me, New DeleteSearchKeywordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Eight arguments whose order must match the array exactly. pId, tId and tIId are all
        ''' Long, so a swap compiles silently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateQuery", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateQuery(ByVal name As String, ByVal pId As Long, ByVal tId As Long, ByVal tIId As Long, ByVal expression As String, ByVal includeSubFolder As Boolean, ByVal ftext As String, ByVal crossIndexCardSearch As Boolean) As System.Xml.XmlNode
            ' The order is name, pId, tId, tIId, expression, includeSubFolder, ftext,
            ' crossIndexCardSearch. The three Longs sit at indexes 1 to 3, and expression and
            ' ftext are strings at 4 and 6.
            Dim results() As Object = Me.Invoke("CreateQuery", New Object() {name, pId, tId, tIId, expression, includeSubFolder, ftext, crossIndexCardSearch})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CreateQueryAsync(ByVal name As String, ByVal pId As Long, ByVal tId As Long, ByVal tIId As Long, ByVal expression As String, ByVal includeSubFolder As Boolean, ByVal ftext As String, ByVal crossIndexCardSearch As Boolean)
            Me.CreateQueryAsync(name, pId, tId, tIId, expression, includeSubFolder, ftext, crossIndexCardSearch, Nothing)
        End Sub
        
        ''' <summary>
        ''' Eight request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub CreateQueryAsync(ByVal name As String, ByVal pId As Long, ByVal tId As Long, ByVal tIId As Long, ByVal expression As String, ByVal includeSubFolder As Boolean, ByVal ftext As String, ByVal crossIndexCardSearch As Boolean, ByVal userState As Object)
            If (Me.CreateQueryOperationCompleted Is Nothing) Then
                Me.CreateQueryOperationCompleted = AddressOf Me.OnCreateQueryOperationCompleted
            End If
            ' Same eight-slot array as the blocking call. Keep the two in step.
            Me.InvokeAsync("CreateQuery", New Object() {name, pId, tId, tIId, expression, includeSubFolder, ftext, crossIndexCardSearch}, Me.CreateQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateQueryOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.CreateQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CreateQueryCompleted(Me, New CreateQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' qyid is the query to copy, and newParentId is where the copy goes. Both are Long, so
        ''' swapping them compiles.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CopyQuery", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CopyQuery(ByVal qyid As Long, ByVal newParentId As Long) As System.Xml.XmlNode
            ' Two Longs, qyid at index 0 and newParentId at index 1.
            Dim results() As Object = Me.Invoke("CopyQuery", New Object() {qyid, newParentId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub CopyQueryAsync(ByVal qyid As Long, ByVal newParentId As Long)
            Me.CopyQueryAsync(qyid, newParentId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Two request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub CopyQueryAsync(ByVal qyid As Long, ByVal newParentId As Long, ByVal userState As Object)
            If (Me.CopyQueryOperationCompleted Is Nothing) Then
                Me.CopyQueryOperationCompleted = AddressOf Me.OnCopyQueryOperationCompleted
            End If
            ' Same two-slot array as the blocking call.
            Me.InvokeAsync("CopyQuery", New Object() {qyid, newParentId}, Me.CopyQueryOperationCompleted, userState)
        End Sub
        
        Private Sub OnCopyQueryOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.CopyQueryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CopyQueryCompleted(Me, New CopyQueryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-term form of IdolAutokeywordBySearchHistory, with no searchType.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/IdolAutokeyword", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IdolAutokeyword(ByVal term As String) As System.Xml.XmlNode
            ' One element, term.
            Dim results() As Object = Me.Invoke("IdolAutokeyword", New Object() {term})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub IdolAutokeywordAsync(ByVal term As String)
            Me.IdolAutokeywordAsync(term, Nothing)
        End Sub
        
        ''' <summary>
        ''' One request argument plus a client-only userState.
        ''' </summary>
        Public Overloads Sub IdolAutokeywordAsync(ByVal term As String, ByVal userState As Object)
            If (Me.IdolAutokeywordOperationCompleted Is Nothing) Then
                Me.IdolAutokeywordOperationCompleted = AddressOf Me.OnIdolAutokeywordOperationCompleted
            End If
            ' One-element array, matching the blocking call.
            Me.InvokeAsync("IdolAutokeyword", New Object() {term}, Me.IdolAutokeywordOperationCompleted, userState)
        End Sub
        
        Private Sub OnIdolAutokeywordOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.IdolAutokeywordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IdolAutokeywordCompleted(Me, New IdolAutokeywordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends only a name; the reply is a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SaveQueryHistorys", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveQueryHistorys(ByVal name As String) As String
            ' One element, name.
            Dim results() As Object = Me.Invoke("SaveQueryHistorys", New Object() {name})
            ' The String reply is passed back unread.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveQueryHistorysAsync(ByVal name As String)
            Me.SaveQueryHistorysAsync(name, Nothing)
        End Sub
        
        ''' <summary>
        ''' One request argument plus a client-only userState.
        ''' </summary>
        Public Overloads Sub SaveQueryHistorysAsync(ByVal name As String, ByVal userState As Object)
            If (Me.SaveQueryHistorysOperationCompleted Is Nothing) Then
                Me.SaveQueryHistorysOperationCompleted = AddressOf Me.OnSaveQueryHistorysOperationCompleted
            End If
            ' One-element array, matching the blocking call.
            Me.InvokeAsync("SaveQueryHistorys", New Object() {name}, Me.SaveQueryHistorysOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveQueryHistorysOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.SaveQueryHistorysCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveQueryHistorysCompleted(Me, New SaveQueryHistorysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same as SaveQueryHistoryByQueryParameter plus a trailing fId. start and count are Long
        ''' here, Integer in the paging calls. On the wire they are sent as long elements, not int.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SaveQueryHistoryByQueryParameter2", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveQueryHistoryByQueryParameter2(ByVal name As String, ByVal start As Long, ByVal count As Long, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal iId As Long, ByVal getTotal As Boolean, ByVal expression As String, ByVal includeSubFolder As Boolean, ByVal crossIndexcardSearch As Boolean, ByVal fId As Long) As String
            ' Eleven values. The first ten match SaveQueryHistoryByQueryParameter slot for slot,
            ' and fId is added at index 10. iId and fId are both Long, so a swap compiles.
            Dim results() As Object = Me.Invoke("SaveQueryHistoryByQueryParameter2", New Object() {name, start, count, sortBy, sortAsc, iId, getTotal, expression, includeSubFolder, crossIndexcardSearch, fId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveQueryHistoryByQueryParameter2Async(ByVal name As String, ByVal start As Long, ByVal count As Long, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal iId As Long, ByVal getTotal As Boolean, ByVal expression As String, ByVal includeSubFolder As Boolean, ByVal crossIndexcardSearch As Boolean, ByVal fId As Long)
            Me.SaveQueryHistoryByQueryParameter2Async(name, start, count, sortBy, sortAsc, iId, getTotal, expression, includeSubFolder, crossIndexcardSearch, fId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Eleven request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub SaveQueryHistoryByQueryParameter2Async(ByVal name As String, ByVal start As Long, ByVal count As Long, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal iId As Long, ByVal getTotal As Boolean, ByVal expression As String, ByVal includeSubFolder As Boolean, ByVal crossIndexcardSearch As Boolean, ByVal fId As Long, ByVal userState As Object)
            If (Me.SaveQueryHistoryByQueryParameter2OperationCompleted Is Nothing) Then
                Me.SaveQueryHistoryByQueryParameter2OperationCompleted = AddressOf Me.OnSaveQueryHistoryByQueryParameter2OperationCompleted
            End If
            ' Same eleven-slot array, fId last.
            Me.InvokeAsync("SaveQueryHistoryByQueryParameter2", New Object() {name, start, count, sortBy, sortAsc, iId, getTotal, expression, includeSubFolder, crossIndexcardSearch, fId}, Me.SaveQueryHistoryByQueryParameter2OperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveQueryHistoryByQueryParameter2OperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.SaveQueryHistoryByQueryParameter2CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveQueryHistoryByQueryParameter2Completed(Me, New SaveQueryHistoryByQueryParameter2CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Ten arguments, several of them Boolean (sortAsc, getTotal, includeSubFolder,
        ''' crossIndexcardSearch). Their positions must match the array, because a swap compiles
        ''' silently.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SaveQueryHistoryByQueryParameter", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveQueryHistoryByQueryParameter(ByVal name As String, ByVal start As Long, ByVal count As Long, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal iId As Long, ByVal getTotal As Boolean, ByVal expression As String, ByVal includeSubFolder As Boolean, ByVal crossIndexcardSearch As Boolean) As String
            ' Ten values, with Booleans at indexes 4, 6, 8 and 9 and Longs at 1, 2 and 5. For
            ' example, getTotal=True goes out as the element getTotal only because it sits at
            ' index 6.
            Dim results() As Object = Me.Invoke("SaveQueryHistoryByQueryParameter", New Object() {name, start, count, sortBy, sortAsc, iId, getTotal, expression, includeSubFolder, crossIndexcardSearch})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub SaveQueryHistoryByQueryParameterAsync(ByVal name As String, ByVal start As Long, ByVal count As Long, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal iId As Long, ByVal getTotal As Boolean, ByVal expression As String, ByVal includeSubFolder As Boolean, ByVal crossIndexcardSearch As Boolean)
            Me.SaveQueryHistoryByQueryParameterAsync(name, start, count, sortBy, sortAsc, iId, getTotal, expression, includeSubFolder, crossIndexcardSearch, Nothing)
        End Sub
        
        ''' <summary>
        ''' Ten request arguments plus a client-only userState.
        ''' </summary>
        Public Overloads Sub SaveQueryHistoryByQueryParameterAsync(ByVal name As String, ByVal start As Long, ByVal count As Long, ByVal sortBy As String, ByVal sortAsc As Boolean, ByVal iId As Long, ByVal getTotal As Boolean, ByVal expression As String, ByVal includeSubFolder As Boolean, ByVal crossIndexcardSearch As Boolean, ByVal userState As Object)
            If (Me.SaveQueryHistoryByQueryParameterOperationCompleted Is Nothing) Then
                Me.SaveQueryHistoryByQueryParameterOperationCompleted = AddressOf Me.OnSaveQueryHistoryByQueryParameterOperationCompleted
            End If
            ' Same ten-slot array as the blocking call.
            Me.InvokeAsync("SaveQueryHistoryByQueryParameter", New Object() {name, start, count, sortBy, sortAsc, iId, getTotal, expression, includeSubFolder, crossIndexcardSearch}, Me.SaveQueryHistoryByQueryParameterOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveQueryHistoryByQueryParameterOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.SaveQueryHistoryByQueryParameterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveQueryHistoryByQueryParameterCompleted(Me, New SaveQueryHistoryByQueryParameterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation declares no parameters, so the request wrapper element is sent with no
        ''' children. The action string alone selects what runs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetQueryHistorys", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQueryHistorys() As System.Xml.XmlNode
            ' New Object(-1) {} is an empty array: Visual Basic gives the upper bound, and -1
            ' means zero elements. The operation sends no parameters.
            Dim results() As Object = Me.Invoke("GetQueryHistorys", New Object(-1) {})
            ' The reply node is returned unread.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetQueryHistorysAsync()
            Me.GetQueryHistorysAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' userState is the only argument. It stays on the client.
        ''' </summary>
        Public Overloads Sub GetQueryHistorysAsync(ByVal userState As Object)
            If (Me.GetQueryHistorysOperationCompleted Is Nothing) Then
                Me.GetQueryHistorysOperationCompleted = AddressOf Me.OnGetQueryHistorysOperationCompleted
            End If
            ' Same empty argument array as the blocking call; only userState tells calls apart.
            Me.InvokeAsync("GetQueryHistorys", New Object(-1) {}, Me.GetQueryHistorysOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per GetQueryHistorysAsync completion.
        ''' </summary>
        Private Sub OnGetQueryHistorysOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetQueryHistorysCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetQueryHistorysCompleted(Me, New GetQueryHistorysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' id selects the history entry; the reply is a String.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteQueryHistorys", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteQueryHistorys(ByVal id As Long) As String
            ' One Long element, id.
            Dim results() As Object = Me.Invoke("DeleteQueryHistorys", New Object() {id})
            ' The String reply is passed back unread.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub DeleteQueryHistorysAsync(ByVal id As Long)
            Me.DeleteQueryHistorysAsync(id, Nothing)
        End Sub
        
        ''' <summary>
        ''' One request argument plus a client-only userState.
        ''' </summary>
        Public Overloads Sub DeleteQueryHistorysAsync(ByVal id As Long, ByVal userState As Object)
            If (Me.DeleteQueryHistorysOperationCompleted Is Nothing) Then
                Me.DeleteQueryHistorysOperationCompleted = AddressOf Me.OnDeleteQueryHistorysOperationCompleted
            End If
            ' One-element array, matching the blocking call.
            Me.InvokeAsync("DeleteQueryHistorys", New Object() {id}, Me.DeleteQueryHistorysOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteQueryHistorysOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.DeleteQueryHistorysCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteQueryHistorysCompleted(Me, New DeleteQueryHistorysCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' wording is sent unchanged; the suggestions come back as an XmlNode.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetHashTagSuggestion", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHashTagSuggestion(ByVal wording As String) As System.Xml.XmlNode
            ' One element, wording.
            Dim results() As Object = Me.Invoke("GetHashTagSuggestion", New Object() {wording})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        ''' <summary>
        ''' Forwards with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetHashTagSuggestionAsync(ByVal wording As String)
            Me.GetHashTagSuggestionAsync(wording, Nothing)
        End Sub
        
        ''' <summary>
        ''' One request argument plus a client-only userState.
        ''' </summary>
        Public Overloads Sub GetHashTagSuggestionAsync(ByVal wording As String, ByVal userState As Object)
            If (Me.GetHashTagSuggestionOperationCompleted Is Nothing) Then
                Me.GetHashTagSuggestionOperationCompleted = AddressOf Me.OnGetHashTagSuggestionOperationCompleted
            End If
            ' One-element array, matching the blocking call.
            Me.InvokeAsync("GetHashTagSuggestion", New Object() {wording}, Me.GetHashTagSuggestionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHashTagSuggestionOperationCompleted(ByVal arg As Object)
            ' Drops the reply when nothing listens.
            If (Not (Me.GetHashTagSuggestionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHashTagSuggestionCompleted(Me, New GetHashTagSuggestionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Cancels the pending Async call that was started with this same userState object. Its
        ''' completed event then reports Cancelled. Calls are matched only by userState, so give
        ''' each pending call a distinct object if it may need cancelling.
        ''' </summary>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Forwards unchanged. The base method does the cancelling whether it is reached
            ' through this member or through a base-type reference.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' A missing URL counts as not local, so no Uri is built from Nothing.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' An absent URL therefore never triggers the automatic credential handling in the
                ' constructor or the Url setter.
                Return false
            End If
            ' A relative or malformed URL makes the Uri constructor throw UriFormatException. That
            ' exception surfaces from the constructor or from the Url setter, whichever called
            ' this.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port or the scheme's default (80 for http, 443 for https). A
            ' URL with no port therefore never counts as local.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                ' Port 1024 itself counts as local; 1023 does not.
                Return true
            End If
            ' Reached for any other host, or for localhost on a port below 1024.
            Return false
        End Function
    End Class
    
End Namespace
