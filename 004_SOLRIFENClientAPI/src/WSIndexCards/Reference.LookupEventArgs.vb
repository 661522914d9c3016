' Delivers the outcome of asynchronous calls to the code waiting on them. Each class derives from
' AsyncCompletedEventArgs, keeps the object array it was built with, and exposes that array's
' first element through a typed Result property. The constructors are Friend, so only code in this
' assembly can create these objects, and outside callers can only read them. Result first lets the
' base class throw if the call failed or was cancelled, and only then casts element 0 to XmlNode,
' String or, in one class, Boolean. Error, Cancelled and UserState come from the base class and
' can be read without that check.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WSIndexCards
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members instead of into them.
    ''' DesignerCategory("code") makes Visual Studio open the file in the code editor instead of a
    ''' designer. Neither attribute changes behaviour at run time.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MoveIndexfieldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the exact array passed to the constructor, not a copy. Arrays are reference types,
        ''' so later writes to that array by its creator show through Result. Only element 0 is ever
        ''' read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend keeps construction inside this assembly. The exception, cancellation flag and
        ''' user state go to the base class, which reports them through Error, Cancelled and
        ''' UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' In VB the base constructor call must be the first statement. It records the failure
            ' and cancellation state that RaiseExceptionIfNecessary checks later.
            MyBase.New(exception, cancelled, userState)
            ' The array is stored without any check, so a Nothing or empty array only causes an
            ' error when Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws TargetInvocationException wrapping Error if the call failed, or
                ' InvalidOperationException if it was cancelled. The array is therefore read only
                ' for calls that neither failed nor were cancelled.
                Me.RaiseExceptionIfNecessary
                ' CType to XmlNode gives Nothing when element 0 is Nothing and throws
                ' InvalidCastException for any other type. A Nothing array throws
                ' NullReferenceException here, and an empty one throws IndexOutOfRangeException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MoveIndexFieldUpCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same reference-holding field as the one above. Result reads only index 0 of it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Can be created only from this assembly. Three of the arguments go to the base class and
        ''' the array is kept locally.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' This check must stay ahead of the cast. A cancelled call throws
                ' InvalidOperationException here, and a failed one throws
                ' TargetInvocationException with the original exception as InnerException.
                Me.RaiseExceptionIfNecessary
                ' The String conversion keeps Nothing as Nothing and turns a boxed primitive into
                ' its text instead of rejecting it, so an Integer 3 in element 0 comes back as
                ' "3".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class MoveIndexFieldDownCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array reference is shared with whoever built it. Nothing here reads past index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing is validated here. A missing or short array only shows up when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A caller can read Cancelled and Error first to avoid the exception this call
                ' throws.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String. An object that is neither a primitive nor Nothing
                ' makes this throw InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetIndexFieldAccessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results. The typed view of them is the XmlNode returned by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Creation is limited to this assembly, so outside code cannot build a completed result of
        ''' this kind for itself.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws before any access to the array when the operation ended with an error or
                ' was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns the node object itself, not a clone. Changes made through it by one
                ' handler are seen by any other handler reading the same instance.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddIndexFieldRoleAccessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The same array instance stays reachable for as long as this object lives.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The user state passed here is what lets a handler match this completion to the call that
        ''' started it, through UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Reading Result on a cancelled instance throws InvalidOperationException, even
                ' when element 0 holds a value.
                Me.RaiseExceptionIfNecessary
                ' A non-XmlNode in element 0 throws InvalidCastException, and Nothing comes back
                ' as Nothing. Callers should test for Nothing before using the node.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RemoveIndexFieldRoleAccessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only index 0 is used. Any further elements the array holds are ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array reference unchanged after the base class has taken the other three
        ''' arguments.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Order matters: if the cast came first, a failed call could surface as a cast or
                ' index error instead of its real exception.
                Me.RaiseExceptionIfNecessary
                ' The String result may be Nothing if element 0 is Nothing. Callers comparing it
                ' should allow for that.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMgrLookupsAdvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Backing array for Result. Its length is never checked.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same four-argument shape as the other classes here, so every completion is built the
        ''' same way.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Failure is reported as TargetInvocationException. The server or transport
                ' exception is in its InnerException.
                Me.RaiseExceptionIfNecessary
                ' A reference cast, so no conversion takes place: the object must already be an
                ' XmlNode or Nothing.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLookupRoleAccessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept private. Outside code reaches element 0 only through the checked Result getter.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend visibility means this type can be created only inside this assembly, though any
        ''' code can handle it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Each read of Result repeats this check, so the exception is thrown every time,
                ' not just once.
                Me.RaiseExceptionIfNecessary
                ' Gives back element 0 as an XmlNode. Reading Result twice returns the same
                ' reference.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddLookupRoleAccessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Shared array reference. Replacing element 0 afterwards changes what Result returns.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Neither exception nor userState has to be set. With no exception and cancelled False,
        ''' Result reads straight from the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' With Error set and Cancelled also True, the base class throws
                ' TargetInvocationException first, because it checks Error before Cancelled.
                Me.RaiseExceptionIfNecessary
                ' Element 0 must be an XmlNode or Nothing. Anything else fails with
                ' InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RemoveLookupRoleAccessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw reply array. Only the first slot matters to this type.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base class keeps the exception, flag and state. This class adds only the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards the String conversion below against failed and cancelled calls.
                Me.RaiseExceptionIfNecessary
                ' Conversions.ToString turns a boxed Boolean True into "True". A String already in
                ' element 0 is returned unchanged.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLookupItemRoleAccessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private store for the completion payload. It is never replaced after construction.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The array is assigned after the base constructor and never written again by this class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Cancellation throws InvalidOperationException here. Handlers that allow
                ' cancellation should check Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Typed as XmlNode. An XmlDocument or XmlElement in element 0 also passes, since
                ' both derive from XmlNode.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddLookupItemRoleAccessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The single backing field. Result is the only code that reads it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Creation is limited to this assembly, matching every other completion class here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Without this check, a failed call with a Nothing array would show up as a
                ' NullReferenceException and hide the real error.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 cast to XmlNode, or Nothing if the slot is empty.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RemoveLookupItemRoleAccessCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only index 0 of this array is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base class takes exception, cancelled and userState, and this class keeps the array
        ''' itself.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for errors and cancellations before the conversion is tried.
                Me.RaiseExceptionIfNecessary
                ' An empty array makes this line throw IndexOutOfRangeException. Element 0 holding
                ' Nothing simply gives a Nothing String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllLookupsAdvCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reference to the completion array, which may be shared with the code that built it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor: only this assembly creates these objects.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' A handler that reads only UserState or Cancelled never reaches this check.
                Me.RaiseExceptionIfNecessary
                ' The cast fails with InvalidCastException if element 0 is a String or any other
                ' non-node type.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLookupsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results in the same way as every other class here.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No defensive copy is made of the array passed in.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' The exception thrown for a failed call wraps Error, so handlers should look at
                ' InnerException for the cause.
                Me.RaiseExceptionIfNecessary
                ' Result is element 0 as an XmlNode. Nothing passes through unchanged.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllLookupsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The results are kept untyped and typed only when Result is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The four arguments follow the base class order, plus the leading array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' This check runs on every read, so reading Result repeatedly costs a check each
                ' time but no new request.
                Me.RaiseExceptionIfNecessary
                ' A reference cast to XmlNode, with no parsing or conversion of strings.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLookupByNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Backing array. Its first element is what Result exposes.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only this assembly may create this type.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' An error recorded at construction makes every read of Result throw. The array is
                ' never reached.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is expected to be an XmlNode. A Nothing slot gives Nothing and any
                ' other type throws.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLookupByIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private field holding the whole array, although only its first slot is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the state in the base class first, then the array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' InvalidOperationException means cancellation, and TargetInvocationException
                ' means failure.
                Me.RaiseExceptionIfNecessary
                ' The same node reference is returned on every read, with no copy.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateLookupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw completion payload, referenced and not copied.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor shared in form with every other class in this namespace.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Must come before the array access so that failures show up as their own
                ' exception.
                Me.RaiseExceptionIfNecessary
                ' Casts the first slot to XmlNode. A missing array causes a NullReferenceException
                ' here.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateLookupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the array the constructor was given.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No validation happens here. Length and element type are checked only by the cast in
        ''' Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Blocks access to the result after a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' An XmlNode subclass in element 0 is accepted, and unrelated types throw
                ' InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateLookupDetailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only element 0 of this field is used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Construction is limited to this assembly, and the object does not change afterwards.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws for a failed or cancelled call each time Result is read.
                Me.RaiseExceptionIfNecessary
                ' Element 0 as an XmlNode, or Nothing if that slot is Nothing.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteLookupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array reference is stored as given.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base class keeps the completion status, and this class keeps the values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Runs before the String conversion so that errors are not mistaken for empty
                ' results.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element gives a Nothing String, not an empty string. Tests for "" will
                ' not catch it.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLookupItemsForFieldCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Untyped store for the completion values.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend visibility limits creation to code in this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' A cancelled call throws InvalidOperationException here, whatever the array
                ' holds.
                Me.RaiseExceptionIfNecessary
                ' Cast to XmlNode without conversion. A non-node object throws
                ' InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLookupItemsWithFilterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array. Result reads index 0 only.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception passed in is rethrown, wrapped, when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Check Error first to handle a failure without catching
                ' TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' Returns the node in element 0 or Nothing.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLookupOptionsWithFilterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Backing array for a String-typed Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction pattern as the other classes, limited to this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before the conversion if the call did not finish normally.
                Me.RaiseExceptionIfNecessary
                ' A boxed Double 1.5 would come back as its text in the current culture, since
                ' Conversions.ToString uses that culture for numbers.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLookupItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the array reference without copying it.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built only from inside this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Reading Result after a cancellation throws InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' An XmlNode or Nothing is expected in element 0. Any other value throws
                ' InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLookupItemsByNameCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw results. Only the first is used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base class holds the exception and cancellation state that the getter below checks.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' A recorded failure makes this throw TargetInvocationException, with the cause in
                ' InnerException.
                Me.RaiseExceptionIfNecessary
                ' Returns the first array element as an XmlNode.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetLookupItemsByNameV2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same single-field layout as the other classes, with its own array per instance.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, so only this assembly creates instances.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws on error or cancellation before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is cast to XmlNode, and Nothing gives Nothing.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckLookupModifiedAfterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Backing array for the only Boolean-typed Result in this namespace.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array unchecked. A missing first element shows up only when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Without this check, a failed call with Nothing in element 0 would quietly read
                ' as False, not as an error.
                Me.RaiseExceptionIfNecessary
                ' Conversions.ToBoolean makes Nothing False and a non-zero number True, and parses
                ' the strings "True" or "False". So a boxed Integer 0 gives False and a String
                ' "True" gives True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddLookupItemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the completion array by reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Only this assembly can construct this type.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' A cancelled or failed call throws here, before any cast.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as an XmlNode. A value of another type throws
                ' InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateLookupItemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private array, read only through Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base class receives exception, cancelled and userState, and the array is kept here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Checks for failure and cancellation on every read.
                Me.RaiseExceptionIfNecessary
                ' Casts the first slot to XmlNode. Nothing passes through.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteLookupItemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the result array as given.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor, limited to this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' A failed call throws TargetInvocationException here and never reaches the String
                ' conversion.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is converted to String. Nothing stays Nothing, and primitives become
                ' their text.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ImportLookupItemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array behind the String Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No checks on the array. Problems with it show up only when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Cancellation throws InvalidOperationException before the array is touched.
                Me.RaiseExceptionIfNecessary
                ' A non-primitive object that is not a String makes this conversion throw
                ' InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetIndexCardAccessPermissionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw completion values, kept by reference.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Creation is limited to this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws when Error is set or Cancelled is True.
                Me.RaiseExceptionIfNecessary
                ' Gives element 0 as an XmlNode, or Nothing.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateIndexCardAccessPermissionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private array. Result reads its first entry.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Follows the same constructor pattern as every class in this namespace.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Blocks reading the payload of an unsuccessful call.
                Me.RaiseExceptionIfNecessary
                ' A reference cast. Values that are not XmlNode throw InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateIndexCardAccessPermissionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Keeps the array exactly as passed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend visibility limits construction to this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Each read repeats the failure and cancellation check.
                Me.RaiseExceptionIfNecessary
                ' Returns the node in element 0 without copying it.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteIndexCardAccessPermissionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Backing array for this String result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The array is stored after the base class records the completion status.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on a recorded error or cancellation.
                Me.RaiseExceptionIfNecessary
                ' Nothing in element 0 gives Nothing, and a boxed number gives its text.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.4084.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ReplaceProjectCodeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the result array. This is the last completion class in the namespace.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor like every other one here, so instances come only from this assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Must stay before the conversion so that a failed call shows its own exception,
                ' not an index or cast error.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to String. An empty array throws IndexOutOfRangeException,
                ' and Nothing in element 0 gives a Nothing String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
