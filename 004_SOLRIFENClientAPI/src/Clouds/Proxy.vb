Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Clouds
    
    ''' <summary>
    ''' Client for the cloud account and sharing SOAP service, holding the operations the RD classes call.
    ''' RDServer sets Url, cookies and credentials before the first call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="CloudsSoap", [Namespace]:="http://www.nordatra.com/3.0")>  _
    Public Class Clouds
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            ' Wraps a SOAP service as a synchronous client: each public function sends one
            ' document-literal, wrapped request and returns the service's reply. Each function
            ' hands Invoke the operation name and an object array of its own arguments, then casts
            ' the first element of the returned array to XmlNode or String. Invoke finds the
            ' calling method's SOAP attributes by that name, so the name string and the function
            ' must stay paired. The functions share no state beyond what the inherited protocol
            ' object carries between calls.
            MyBase.New
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAccount", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAccount() As System.Xml.XmlNode
            ' The empty array matches the parameterless signature. Invoke returns the deserialized
            ' reply values, with the return value at index 0.
            Dim results() As Object = Me.Invoke("GetAccount", New Object() {})
            ' With Option Strict Off, CType performs the conversion at run time. A Nothing result
            ' passes through as Nothing instead of failing.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetSchemaOfAccount", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSchemaOfAccount(ByVal aId As Long) As System.Xml.XmlNode
            ' Invoke maps array positions onto the method's declared parameters, so the array
            ' holds aId alone, in the same position as in the signature.
            Dim results() As Object = Me.Invoke("GetSchemaOfAccount", New Object() {aId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetDocumentShareLinkObject", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDocumentShareLinkObject(ByVal dId As Long) As System.Xml.XmlNode
            ' The single dId value fills the one declared parameter. The XmlNode returned is
            ' whatever element the service sent back, unparsed here.
            Dim results() As Object = Me.Invoke("GetDocumentShareLinkObject", New Object() {dId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CreateFolderShare", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateFolderShare(ByVal fId As Long, ByVal emails As String, ByVal linkLimit As Boolean, ByVal validFrom As String, ByVal validTo As String, ByVal read As Boolean, ByVal edit As Boolean, ByVal export As Boolean, ByVal subject As String, ByVal message As String) As String
            ' All ten arguments must appear in declaration order: fId, emails, linkLimit, the two
            ' validity strings, the three Boolean flags, then subject and message. The validity
            ' strings are sent as given, with no date parsing on this side.
            Dim results() As Object = Me.Invoke("CreateFolderShare", New Object() {fId, emails, linkLimit, validFrom, validTo, read, edit, export, subject, message})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/SubmitLog", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SubmitLog(ByVal identify As String, ByVal msg As String, ByVal key As String) As String
            ' The three string arguments go out in signature order. The service's string reply is
            ' returned unchanged.
            Dim results() As Object = Me.Invoke("SubmitLog", New Object() {identify, msg, key})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateDocumentShareLink", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateDocumentShareLink(ByVal shId As Long, ByVal email As String, ByVal linkLimit As Boolean, ByVal validFrom As String, ByVal validTo As String, ByVal isPwdProtect As Boolean, ByVal password As String, ByVal read As Boolean, ByVal write As Boolean, ByVal export As Boolean, ByVal isDelete As Boolean, ByVal subject As String, ByVal message As String) As System.Xml.XmlNode
            ' This array carries thirteen values in the signature's order. If a parameter is
            ' added, removed or reordered in the declaration, this array must change to match, or
            ' the values bind to the wrong request elements.
            Dim results() As Object = Me.Invoke("UpdateDocumentShareLink", New Object() {shId, email, linkLimit, validFrom, validTo, isPwdProtect, password, read, write, export, isDelete, subject, message})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
    End Class
End Namespace
