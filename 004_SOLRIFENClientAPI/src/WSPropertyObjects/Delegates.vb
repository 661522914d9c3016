Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSPropertyObjects
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateBatchPropsScriptCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateBatchPropsScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CopyIndexToCompletedEventHandler(ByVal sender As Object, ByVal e As CopyIndexToCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdatePropsScriptCompletedEventHandler(ByVal sender As Object, ByVal e As UpdatePropsScriptCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdatePropsCompletedEventHandler(ByVal sender As Object, ByVal e As UpdatePropsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllSequencesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllSequencesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateSequenceCompletedEventHandler(ByVal sender As Object, ByVal e As CreateSequenceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateSequenceCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateSequenceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteSequenceCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteSequenceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllDefaultRulesCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllDefaultRulesCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateRuleCompletedEventHandler(ByVal sender As Object, ByVal e As CreateRuleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateRuleCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateRuleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteRuleCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteRuleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetAllRulePatternsCompletedEventHandler(ByVal sender As Object, ByVal e As GetAllRulePatternsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub CreateRulePatternCompletedEventHandler(ByVal sender As Object, ByVal e As CreateRulePatternCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdateRulePatternCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateRulePatternCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeleteRulePatternCompletedEventHandler(ByVal sender As Object, ByVal e As DeleteRulePatternCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetPropertyDetailItemsCompletedEventHandler(ByVal sender As Object, ByVal e As GetPropertyDetailItemsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddPropertyDetailItemCompletedEventHandler(ByVal sender As Object, ByVal e As AddPropertyDetailItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub AddPropertyDetailItemByBatchCompletedEventHandler(ByVal sender As Object, ByVal e As AddPropertyDetailItemByBatchCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub UpdatePropertyDetailItemCompletedEventHandler(ByVal sender As Object, ByVal e As UpdatePropertyDetailItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub DeletePropertyDetailItemCompletedEventHandler(ByVal sender As Object, ByVal e As DeletePropertyDetailItemCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetVAControlRoleCompletedEventHandler(ByVal sender As Object, ByVal e As GetVAControlRoleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0")>  _
    Public Delegate Sub GetACLVAMemberListCompletedEventHandler(ByVal sender As Object, ByVal e As GetACLVAMemberListCompletedEventArgs)
    
End Namespace
