Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSSecuObjects
    
    ''' <summary>
    ''' Client for the secured objects (ACLs, comments, relations, shares, trash) SOAP service, holding the operations the RD classes call.
    ''' RDServer sets Url, cookies and credentials before the first call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="SecuObjectsSoap", [Namespace]:="http://www.nordatra.com/3.0")>  _
    Public Class SecuObjects
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            ' Only the base SOAP client setup runs here. No Url, cookies or credentials are
            ' assigned, so each must be set on the instance before the first call, and every
            ' operation below sends through that shared state.
            MyBase.New
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/CopyACL", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CopyACL(ByVal sId As Long) As System.Xml.XmlNode
            ' Invoke finds this method by the name passed, reads its SoapDocumentMethod attribute
            ' for the action and namespaces, and, in Wrapped style, sends the array items as
            ' children of one request element in declared parameter order; a SOAP fault surfaces
            ' as a SoapException and a transport failure as a WebException, neither caught here.
            Dim results() As Object = Me.Invoke("CopyACL", New Object() {sId})
            ' The response carries a single return value, so index 0 is it; with literal use the
            ' XML payload arrives as a node the caller must read itself.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetShareObjects", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetShareObjects(ByVal sId As Long) As System.Xml.XmlNode
            ' The name string must stay equal to this method's name, or Invoke cannot locate the
            ' attribute that describes the request.
            Dim results() As Object = Me.Invoke("GetShareObjects", New Object() {sId})
            ' The node is handed back unchecked; its layout is whatever the service returns.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/Restore", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Restore(ByVal sId As Long) As String
            ' Same one-id request pattern as CopyACL, but the reply is text rather than XML.
            Dim results() As Object = Me.Invoke("Restore", New Object() {sId})
            ' The caller reads the outcome from this string; nothing here interprets it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddRelation", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddRelation(ByVal sId As Long, ByVal ids As String) As String
            ' The ids argument is one string, so several related ids must already be packed by the
            ' caller in the form the service parses; it is passed through unchanged.
            Dim results() As Object = Me.Invoke("AddRelation", New Object() {sId, ids})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetRelations", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRelations(ByVal sId As Long) As System.Xml.XmlNode
            ' A single id goes out and the relations come back as one XML node.
            Dim results() As Object = Me.Invoke("GetRelations", New Object() {sId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetComments", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComments(ByVal sId As Long) As System.Xml.XmlNode
            ' Same shape as GetRelations: one id in, one node out.
            Dim results() As Object = Me.Invoke("GetComments", New Object() {sId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetDeltaComments", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDeltaComments(ByVal sId As Long, ByVal comId As Long) As System.Xml.XmlNode
            ' Values map to request elements by position, so with sId 10 and comId 3 the request
            ' carries sId 10 and comId 3; swapping the two array items would send 3 as sId.
            Dim results() As Object = Me.Invoke("GetDeltaComments", New Object() {sId, comId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddComment", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddComment(ByVal sId As Long, ByVal relateId As Long, ByVal comment As String) As System.Xml.XmlNode
            ' Three values go out in order sId, relateId, comment; the comment text is serialized
            ' as given, with no trimming or length check here.
            Dim results() As Object = Me.Invoke("AddComment", New Object() {sId, relateId, comment})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/DeleteComment", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteComment(ByVal sId As Long, ByVal comId As Long) As String
            ' The reply is text, unlike AddComment, which returns a node.
            Dim results() As Object = Me.Invoke("DeleteComment", New Object() {sId, comId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/AddACLV2", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function AddACLV2(ByVal sId As Long, ByVal suId As String, ByVal rflId As Long, ByVal plId As Long) As System.Xml.XmlNode
            ' The four values must keep this order; suId is the only string among them, and the
            ' others are sent as Long.
            Dim results() As Object = Me.Invoke("AddACLV2", New Object() {sId, suId, rflId, plId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllACL", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllACL(ByVal sId As Long) As System.Xml.XmlNode
            ' Returns the whole ACL set for one id as one node.
            Dim results() As Object = Me.Invoke("GetAllACL", New Object() {sId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveACL", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveACL(ByVal sId As Long, ByVal aid As Long) As System.Xml.XmlNode
            ' aid picks the entry to remove from the object given by sId; the reply is a node, not
            ' a status string.
            Dim results() As Object = Me.Invoke("RemoveACL", New Object() {sId, aid})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetSecuObjectById", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSecuObjectById(ByVal sId As Long) As System.Xml.XmlNode
            ' One id in, one node out, as in GetAllACL.
            Dim results() As Object = Me.Invoke("GetSecuObjectById", New Object() {sId})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/Delete", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Delete(ByVal sId As Long) As String
            ' The reply is text; any success marker inside it is left to the caller.
            Dim results() As Object = Me.Invoke("Delete", New Object() {sId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/Purge", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function Purge(ByVal sId As Long) As String
            ' Same request as Delete under a different action name; the two stay distinct only by
            ' the string passed to Invoke.
            Dim results() As Object = Me.Invoke("Purge", New Object() {sId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/GetAllPermissionLevel", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllPermissionLevel() As System.Xml.XmlNode
            ' An empty array still produces a request element, just with no children, because the
            ' method declares no parameters.
            Dim results() As Object = Me.Invoke("GetAllPermissionLevel", New Object() {})
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/UpdateShareObject", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function UpdateShareObject(ByVal shId As Long, ByVal linkLimit As Boolean, ByVal validFrom As String, ByVal validTo As String, ByVal password As String, ByVal read As Boolean, ByVal write As Boolean, ByVal export As Boolean, ByVal isDelete As Boolean) As System.Xml.XmlNode
            ' Nine values map by position: shId, linkLimit, validFrom, validTo, password, read,
            ' write, export, isDelete; the two dates travel as strings, so their format is
            ' whatever the caller builds.
            Dim results() As Object = Me.Invoke("UpdateShareObject", New Object() {shId, linkLimit, validFrom, validTo, password, read, write, export, isDelete})
            ' Returns the updated share as a node.
            Return CType(results(0),System.Xml.XmlNode)
        End Function
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://www.nordatra.com/3.0/RemoveShare", RequestNamespace:="http://www.nordatra.com/3.0", ResponseNamespace:="http://www.nordatra.com/3.0", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function RemoveShare(ByVal sId As Long, ByVal shId As Long) As String
            ' Both ids are sent, sId first and shId second, matching the declared order.
            Dim results() As Object = Me.Invoke("RemoveShare", New Object() {sId, shId})
            ' The string result is returned as is.
            Return CType(results(0),String)
        End Function
    End Class
End Namespace
