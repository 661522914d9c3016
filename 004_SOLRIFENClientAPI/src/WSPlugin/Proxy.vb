Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSPlugin
    
    ''' <summary>
    ''' Client for the plug-in SOAP service, holding the operations the RD classes call.
    ''' RDServer sets Url, cookies and credentials before the first call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="PluginSoap", [Namespace]:="http://www.nordatra.com/3.0")>  _
    Public Class Plugin
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
        End Sub
    End Class
End Namespace
