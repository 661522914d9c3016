Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSAuditLogs
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAuditLogYearCompletedEventHandler(ByVal sender As Object, ByVal e As GetAuditLogYearCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAuditLogOfSecuObjectScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetAuditLogOfSecuObjectScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAuditLogOfSecuObjectCompletedEventHandler(ByVal sender As Object, ByVal e As GetAuditLogOfSecuObjectCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAuditLogOfSecuObjectSimpleCompletedEventHandler(ByVal sender As Object, ByVal e As GetAuditLogOfSecuObjectSimpleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAuditLogScriptCompletedEventHandler(ByVal sender As Object, ByVal e As GetAuditLogScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAuditLogCompletedEventHandler(ByVal sender As Object, ByVal e As GetAuditLogCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetChangeLogOfFolderCompletedEventHandler(ByVal sender As Object, ByVal e As GetChangeLogOfFolderCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetCurrentLogSinceCompletedEventHandler(ByVal sender As Object, ByVal e As GetCurrentLogSinceCompletedEventArgs)
    
End Namespace
