Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSQuota
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllQuotaSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllQuotaSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQuotaSchemaByIdCompletedEventHandler(ByVal sender As Object, ByVal e As GetQuotaSchemaByIdCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateQuotaSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As CreateQuotaSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateQuotaSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateQuotaSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteQuotaSchemaCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteQuotaSchemaCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetQuotaSchemaRuleCompletedEventHandler(ByVal sender As Object, ByVal e As GetQuotaSchemaRuleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateQuotaSchemaRuleCompletedEventHandler(ByVal sender As Object, ByVal e As CreateQuotaSchemaRuleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateQuotaSchemaRuleCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateQuotaSchemaRuleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteQuotaSchemaRuleCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteQuotaSchemaRuleCompletedEventArgs)
    
End Namespace
