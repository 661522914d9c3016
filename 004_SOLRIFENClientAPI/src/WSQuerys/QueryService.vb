' Returns the results of asynchronous query-service calls to the handlers waiting for them. Each
' class keeps the result array it is given and passes the error, cancellation flag and user state
' to the framework's AsyncCompletedEventArgs. Reading Result first lets that base class throw for
' a failed or cancelled call, and only then casts element zero to an XmlNode or a String,
' depending on the operation. The constructors are Friend, so only code in this assembly decides
' what the array holds.
Imports SOLRIFEN.ClientAPI.WSQuerys
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.Xml

Namespace WSQuerys

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateSearchKeywordCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Raw return values of the finished call; Result below reads only index zero.
	''' </summary>
	Private results() As Object
	
	''' <summary>
	''' Friend, so code outside this assembly only receives instances in completion handlers and
	''' cannot create them.
	''' </summary>
	Friend Sub New(  _
			ByVal results() As Object,  _
			ByVal exception As System.Exception,  _
			ByVal cancelled As Boolean,  _
			ByVal userState As Object)
		' The base class stores the error, cancellation flag and user state that
		' RaiseExceptionIfNecessary checks later.
		MyBase.New(exception, cancelled, userState)
		' The array is kept by reference, not copied, so later writes to it by the caller show up
		' in Result.
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As System.Xml.XmlNode
		Get
			' Throws a TargetInvocationException wrapping Error if the call failed, or an
			' InvalidOperationException if it was cancelled, so a failed call never yields a
			' value.
			Me.RaiseExceptionIfNecessary
			' Element zero must be an XmlNode or Nothing; another type gives an
			' InvalidCastException, an empty array an IndexOutOfRangeException and a Nothing array
			' a NullReferenceException.
			Return CType(Me.results(0),System.Xml.XmlNode)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class UpdateSearchKeywordCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Only element zero is meaningful here, and it is expected to be an XmlNode.
	''' </summary>
	Private results() As Object
	
	Friend Sub New(  _
			ByVal results() As Object,  _
			ByVal exception As System.Exception,  _
			ByVal cancelled As Boolean,  _
			ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		' Stored as passed; a Nothing array is accepted here and fails only when Result is read.
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As System.Xml.XmlNode
		Get
			' Must come before the cast so that a cancelled or failed update reports that state
			' and not a bad cast.
			Me.RaiseExceptionIfNecessary
			Return CType(Me.results(0),System.Xml.XmlNode)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DeleteSearchKeywordCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' For this operation element zero holds text, not an XML node.
	''' </summary>
	Private results() As Object
	
	Friend Sub New(  _
			ByVal results() As Object,  _
			ByVal exception As System.Exception,  _
			ByVal cancelled As Boolean,  _
			ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As String
		Get
			' An error takes precedence over cancellation only in the sense that either one stops
			' Result from returning.
			Me.RaiseExceptionIfNecessary
			' The Object-to-String conversion follows VB runtime rules, so a boxed number becomes
			' its text form, Nothing stays Nothing, and an unconvertible object throws
			' InvalidCastException.
			Return CType(Me.results(0),String)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CreateQueryCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Element zero is cast to XmlNode when Result is read, not here.
	''' </summary>
	Private results() As Object
	
	Friend Sub New(  _
			ByVal results() As Object,  _
			ByVal exception As System.Exception,  _
			ByVal cancelled As Boolean,  _
			ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As System.Xml.XmlNode
		Get
			' A handler should check Error or Cancelled before reading Result, or else catch the
			' exceptions thrown here.
			Me.RaiseExceptionIfNecessary
			Return CType(Me.results(0),System.Xml.XmlNode)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CopyQueryCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Element zero is expected to be an XmlNode; any extra elements are ignored.
	''' </summary>
	Private results() As Object
	
	Friend Sub New(  _
			ByVal results() As Object,  _
			ByVal exception As System.Exception,  _
			ByVal cancelled As Boolean,  _
			ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As System.Xml.XmlNode
		Get
			Me.RaiseExceptionIfNecessary
			' Every read performs the same check and cast again; nothing is cached.
			Return CType(Me.results(0),System.Xml.XmlNode)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IdolAutokeywordCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Result reads only element zero, as an XmlNode.
	''' </summary>
	Private results() As Object
	
	Friend Sub New(  _
			ByVal results() As Object,  _
			ByVal exception As System.Exception,  _
			ByVal cancelled As Boolean,  _
			ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As System.Xml.XmlNode
		Get
			' Example: with Cancelled True and Error Nothing, reading Result throws
			' InvalidOperationException even if element zero holds a node.
			Me.RaiseExceptionIfNecessary
			Return CType(Me.results(0),System.Xml.XmlNode)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SaveQueryHistorysCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Result reads element zero as text.
	''' </summary>
	Private results() As Object
	
	Friend Sub New(  _
			ByVal results() As Object,  _
			ByVal exception As System.Exception,  _
			ByVal cancelled As Boolean,  _
			ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As String
		Get
			Me.RaiseExceptionIfNecessary
			' A Nothing entry returns Nothing, so callers must handle a missing string as well as
			' an empty one.
			Return CType(Me.results(0),String)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SaveQueryHistoryByQueryParameter2CompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Result reads element zero as a String.
	''' </summary>
	Private results() As Object
	
	Friend Sub New(  _
			ByVal results() As Object,  _
			ByVal exception As System.Exception,  _
			ByVal cancelled As Boolean,  _
			ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As String
		Get
			Me.RaiseExceptionIfNecessary
			' Same conversion as the other String results: VB runtime rules apply, so only a
			' non-convertible type throws.
			Return CType(Me.results(0),String)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class SaveQueryHistoryByQueryParameterCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Result reads element zero as a String.
	''' </summary>
	Private results() As Object
	
	Friend Sub New(  _
			ByVal results() As Object,  _
			ByVal exception As System.Exception,  _
			ByVal cancelled As Boolean,  _
			ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As String
		Get
			' Neither the exception check nor the cast is cached, so every read of Result repeats
			' both.
			Me.RaiseExceptionIfNecessary
			Return CType(Me.results(0),String)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetQueryHistorysCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Result reads element zero as an XmlNode.
	''' </summary>
	Private results() As Object
	
	Friend Sub New(  _
			ByVal results() As Object,  _
			ByVal exception As System.Exception,  _
			ByVal cancelled As Boolean,  _
			ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As System.Xml.XmlNode
		Get
			Me.RaiseExceptionIfNecessary
			' A Nothing element returns Nothing rather than throwing, so callers must check for a
			' missing node.
			Return CType(Me.results(0),System.Xml.XmlNode)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class DeleteQueryHistorysCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Result reads element zero as a String.
	''' </summary>
	Private results() As Object
	
	Friend Sub New(  _
			ByVal results() As Object,  _
			ByVal exception As System.Exception,  _
			ByVal cancelled As Boolean,  _
			ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As String
		Get
			Me.RaiseExceptionIfNecessary
			' With a one-element array holding a boxed integer 3, Result returns "3" under VB's
			' conversion rules.
			Return CType(Me.results(0),String)
		End Get
	End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class GetHashTagSuggestionCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Element zero is read as an XmlNode; the other entries are never touched.
	''' </summary>
	Private results() As Object
	
	Friend Sub New(  _
			ByVal results() As Object,  _
			ByVal exception As System.Exception,  _
			ByVal cancelled As Boolean,  _
			ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	'''<remarks/>
	Public ReadOnly Property Result() As System.Xml.XmlNode
		Get
			Me.RaiseExceptionIfNecessary
			' The same cast rules as the other XmlNode results apply: a wrong type throws
			' InvalidCastException, and an empty array throws IndexOutOfRangeException.
			Return CType(Me.results(0),System.Xml.XmlNode)
		End Get
	End Property
End Class

End Namespace
