' Carries the outcome of asynchronous SOAP web-service calls made through System.Web.Services,
' with one AsyncCompletedEventArgs subclass for each operation name and every subclass built the
' same way. Each constructor passes the error, cancellation flag and caller state to the base
' class and keeps the raw results array. The Result property later checks that base state before
' casting the first element to the operation's return type. Most classes return an XmlNode or a
' String, and FileReadCompletedEventArgs alone returns a String array. Result can be read without
' an exception only when Error is Nothing and Cancelled is False.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace WovenServ
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class UnitStatusRetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw values returned by the completed call. Result reads only index 0, so a successful
        ''' call needs at least one element here, or reading Result fails with
        ''' IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The scope is Friend, so only code inside the same assembly can build these objects; code
        ''' outside the assembly can only receive and read them.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Error, Cancelled and UserState come from this call and stay fixed for the object's
            ' life; Visual Basic requires MyBase.New to be the first statement of the constructor.
            MyBase.New(exception, cancelled, userState)
            ' Arrays are reference types, so this keeps the caller's array itself; a later change
            ' to element 0 of that array changes what Result returns.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Nothing is cached: each read repeats the state check and the cast, so two reads cost two
        ''' checks and return the same reference.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' This must run before results is touched. It throws TargetInvocationException
                ' with Error as the inner exception when the call failed, or
                ' InvalidOperationException when it was cancelled, so neither outcome reaches the
                ' cast.
                Me.RaiseExceptionIfNecessary
                ' A reference cast to XmlNode: an element of Nothing returns Nothing, and an
                ' element of any other type throws InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class TrimGreyFillOrderDtlCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The field is Private and has no other accessor, so the only way to the returned data
        ''' runs through Result and its failure check.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState is whatever the caller supplied when starting the call; passing it to the base
        ''' lets a handler match this completion to its own request when several are in flight.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Typed as XmlNode, so callers navigate the reply as XML, for example with
        ''' SelectSingleNode, rather than receiving a parsed object.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' When Error and Cancelled are both set, the error is the one raised, because the
                ' base check tests Error first.
                Me.RaiseExceptionIfNecessary
                ' For example, results = {someNode, extra} yields someNode; the second element is
                ' never reached through this property.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ProcessUpdateCloseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Set once in the constructor and never reassigned, since no member here writes to it
        ''' afterwards.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing validates results here: a Nothing or empty array is accepted and only fails
        ''' later, when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A completed handler that reads Result without first testing e.Error turns a failed call
        ''' into an exception thrown from inside the handler.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' A reply whose first value is not an XML node, such as a plain string, fails this
                ' cast with InvalidCastException instead of being converted.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class KTrimProcRetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept exactly as received; Result exposes element 0, and nothing here inspects the other
        ''' elements.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception is Nothing for a successful call, and cancelled True marks a call abandoned
        ''' before completion; either one makes Result throw.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The getter only checks and casts, so reading it never clears Error or Cancelled.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' In the success case this returns without effect; otherwise it throws, and the
                ' line below is skipped.
                Me.RaiseExceptionIfNecessary
                ' With Error Nothing, Cancelled False and results = {Nothing}, Result returns
                ' Nothing without any exception, so callers must test for Nothing themselves.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class KTrimProcCombRetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the completed call's return values; this class and KTrimProcRetCompletedEventArgs
        ''' differ only in name, and both yield an XmlNode.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' All four arguments pass straight through, three to the base and one to the field, with
        ''' no defaults or copies.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Each access re-validates, so a handler can read Result without an exception only after
        ''' Error is Nothing and Cancelled is False.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                Me.RaiseExceptionIfNecessary
                ' An XmlNode stored at index 0 is returned as the same instance, not cloned, so
                ' edits to it affect any other holder of that node.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class KTrimGreyPurSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Unlike the XmlNode classes above, the value read from here is turned into a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No resources are opened or owned; results, exception and userState are only referenced.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns text; a successful call whose first value is Nothing gives Nothing, not an empty
        ''' string.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' CType from Object to String follows Visual Basic conversion rules rather than a
                ' plain cast, so a boxed Integer 42 becomes "42" and Boolean True becomes "True";
                ' only a value with no String conversion throws InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class OCRPrintCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The DebuggerStepThrough attribute on this class makes the debugger step over its
        ''' members, so stopping here needs a breakpoint set inside them.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The object is built once for each completed call and does not change afterwards, since
        ''' no member writes to results or to the base state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Gives the first return value as an XmlNode; a handler should test Error and Cancelled
        ''' before reading it.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' The check sits here rather than in the constructor, so a failed completion can
                ' still be created and inspected through Error without throwing.
                Me.RaiseExceptionIfNecessary
                ' An element of a type derived from XmlNode, such as XmlElement, passes the cast
                ' and comes back typed as XmlNode.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class SH_BuyerOrdAmendCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Typed Object() so that one array shape serves every operation, whatever it returns; each
        ''' class casts only its own first element.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState may be Nothing; it is passed on unchanged and read back through UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A read-only view of the first result, with no way to set it after construction.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' With Cancelled True and Error Nothing this throws InvalidOperationException, so
                ' a cancelled call yields no value even if results holds one.
                Me.RaiseExceptionIfNecessary
                ' Returns the node reference held in results(0) after a reference cast, without
                ' conversion.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class kShipmentSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The String result below is taken from element 0 of this array.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor checks nothing, so any agreement between results and the exception and
        ''' cancelled flags rests on whoever constructs the object.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A String result, produced by Visual Basic conversion of element 0.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' The guard comes before the conversion so that a failed call is reported as its
                ' own error, not as a conversion failure on missing data.
                Me.RaiseExceptionIfNecessary
                ' For example, element 0 holding a boxed Long 7 gives "7", while a String element
                ' passes through as the same string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class KShipEditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only this field belongs to the derived class; the base class keeps the exception, the
        ''' cancellation flag and the user state.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Partial allows more declarations of this class to add members; the part shown holds just
        ''' this constructor, the field and Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only, so a handler cannot replace the returned node through this object.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' If this line were dropped, a cancelled call whose results are Nothing would
                ' surface as a NullReferenceException at the index below instead of
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Element 0 must be an XmlNode or Nothing; anything else throws
                ' InvalidCastException here.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class kJobSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the finished call's values, read as text by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception, cancelled and userState reach the base unchanged; this class adds no state of
        ''' its own beyond results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Text result; callers receive Nothing when the reply's first value is Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws when the call failed or was cancelled, before element 0 is read.
                Me.RaiseExceptionIfNecessary
                ' A value already typed String is returned as is; other primitives such as Decimal
                ' 1.5 are converted to their string form.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class kSampleSizeSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values returned by the call; a Nothing array makes Result throw NullReferenceException
        ''' after a successful check.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend scope keeps construction inside the assembly; each completion gets its own
        ''' instance.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Each read converts element 0 again, so numeric replies yield a new string on each
        ''' access.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Cancellation and failure are both checked here, once per read.
                Me.RaiseExceptionIfNecessary
                ' For example, results = {"OK"} returns "OK", and results = {Nothing} returns
                ' Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetProdDetCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw reply for the XmlNode result below.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' results is stored even when exception is set, but Result never reaches it in that case.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The returned node is the reply's XML, not a copy.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' When the call failed, this throws TargetInvocationException, whose
                ' InnerException is the same object as Error.
                Me.RaiseExceptionIfNecessary
                ' A reference cast, so an element of Nothing gives Nothing rather than an empty
                ' node.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetProdLOTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the completed call's values; only the first is exposed.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' cancelled True and exception Nothing describe a call stopped before it finished; Result
        ''' then throws InvalidOperationException.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only; each access checks state again before returning.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' This call must stay first in the getter, ahead of any indexing.
                Me.RaiseExceptionIfNecessary
                ' An element that is a plain string rather than a node throws InvalidCastException
                ' here.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetCMTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values from the call, kept as received.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Construction never throws for bad arguments, since nothing is checked here; failures
        ''' appear only when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the first reply value as XML; Nothing when the reply held Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Error is tested before Cancelled, so a call that both failed and was cancelled
                ' reports the failure.
                Me.RaiseExceptionIfNecessary
                ' The same node instance comes back on every read.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GetPostCostCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the return values read by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState lets a handler tell this completion apart from others of the same operation.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' XmlNode result; callers should test for Nothing after a successful call.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Guard against reading data from a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' A reference cast without conversion; a wrong element type throws
                ' InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class LOTSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The first element of this array becomes the String returned by Result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base keeps the outcome flags; this class keeps only the reply values.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Text result, converted from element 0 on each read.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' The check precedes conversion, so errors surface as TargetInvocationException or
                ' InvalidOperationException, not as cast failures.
                Me.RaiseExceptionIfNecessary
                ' Boolean False becomes "False" and Integer 0 becomes "0", while Nothing stays
                ' Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class RETLOTCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply, of which only index 0 is used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing here copies results, so the caller's array is shared with this object.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The XML reply as a node reference.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws for a failed or cancelled call; returns quietly otherwise.
                Me.RaiseExceptionIfNecessary
                ' Element 0 must be an XmlNode or Nothing for this cast to succeed.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FileWriteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the call's return values; Result gives the first as text.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' All outcome details come in through this constructor; no member sets them afterwards.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' String result; Nothing when the reply's first value was Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Must run before the conversion below, so a failed call does not show up as a
                ' conversion error.
                Me.RaiseExceptionIfNecessary
                ' Converted with Visual Basic rules, so numbers and Booleans arrive as their text
                ' form.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class FileReadCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Unlike every other class here, element 0 is expected to be a whole array of strings.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The same four arguments as the sibling classes; only the Result type differs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns String(), so callers must handle a Nothing array as well as Nothing entries
        ''' within it.
        ''' </summary>
        Public ReadOnly Property Result() As String()
            Get
                ' Throws on failure or cancellation before the array is touched.
                Me.RaiseExceptionIfNecessary
                ' This cast does not convert element by element: an Object() holding strings,
                ' rather than a String(), throws InvalidCastException, while a String() passes
                ' through as the same array the caller can still change.
                Return CType(Me.results(0),String())
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MachDCOutSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values from the call; Result reads index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Constructed once for each completion; the state given here cannot be changed later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Text result from element 0.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Guard for failed and cancelled calls.
                Me.RaiseExceptionIfNecessary
                ' A Date element would be converted to text by Visual Basic rules; a String
                ' element is returned unchanged.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class MachDCINSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the completed call's values.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No argument is checked, so a Nothing results array is accepted here and fails only when
        ''' Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' String result, produced anew on each read.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before conversion when the call did not succeed.
                Me.RaiseExceptionIfNecessary
                ' For example, results = {"12"} returns "12", and results = {12} also returns "12"
                ' after conversion.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ProcBillPassNewCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values; the node result is element 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' exception, cancelled and userState go to the base and come back through Error, Cancelled
        ''' and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' XmlNode view of the reply; its structure is whatever the call returned.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Stops the read when Error is set or Cancelled is True.
                Me.RaiseExceptionIfNecessary
                ' The cast keeps the node's identity; no parsing happens here.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GarmentBillPassNewCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for Result; this class differs from ProcBillPassNewCompletedEventArgs
        ''' only in name.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor; the base handles the outcome flags.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the XML reply's first value.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Must come first so a failed call is never read as data.
                Me.RaiseExceptionIfNecessary
                ' Nothing in element 0 yields Nothing; a non-node yields InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class kProcBILLSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values from the completed call, read as text at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores results by reference alongside the base outcome state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' String result, or Nothing when the first value was Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for error or cancellation before any conversion.
                Me.RaiseExceptionIfNecessary
                ' Converted with Visual Basic rules, so a boxed Short 3 becomes "3".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class VGarmentBILLSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply whose first element becomes the text result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor only stores; any error surfaces later, through Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only text result.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Guard that keeps failed calls from returning stale or missing data.
                Me.RaiseExceptionIfNecessary
                ' A String element passes through unchanged; other convertible types become their
                ' text form.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ProcBillPassEditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for the XmlNode result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base state and results are set together here and not changed later.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' XmlNode result, returned by reference.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' When the call failed, this throws TargetInvocationException wrapping Error.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is cast without conversion.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GarmentBillPassEditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values from the call, read at index 0 only.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState is passed on unchanged and may be Nothing.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The XML reply as a node.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' A cancelled call throws InvalidOperationException here, even with data present.
                Me.RaiseExceptionIfNecessary
                ' A reference cast: Nothing stays Nothing, and a wrong type throws.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class kJFabRecSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply, whose first value is returned as text.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The base keeps the error and cancellation state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Text result, converted on each read.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws before conversion when Error is set or Cancelled is True.
                Me.RaiseExceptionIfNecessary
                ' For example, results = {"done", 5} returns "done", and the 5 is never reached.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class kJTrimRecSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values from the call, used only at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores without validation; an empty array fails later with IndexOutOfRangeException.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' String result from element 0.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Guard for failed or cancelled calls.
                Me.RaiseExceptionIfNecessary
                ' Visual Basic conversion: Integer -1 gives "-1", and Nothing gives Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class TestMethodCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values returned by the call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The same pass-through constructor as every class in this namespace.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Text result, read after the state check.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws rather than returning data when the call did not succeed.
                Me.RaiseExceptionIfNecessary
                ' A String element comes back as the same string; other primitives are converted.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class GeneralDcEntrySaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply, read as text.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The outcome arguments go to the base; results is kept here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' String result, or Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Checks Error first, then Cancelled.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is converted by Visual Basic rules, so Boolean True yields "True".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DailyProdSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values from the completed call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' No member changes the state after this constructor.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the first value as text.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Guard before the index and conversion.
                Me.RaiseExceptionIfNecessary
                ' results = {"1"} returns "1"; an Object with no String conversion throws
                ' InvalidCastException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class DailyProdDelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply; element 0 becomes the text result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor stores, and the base keeps the outcome.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Text result, recomputed on each read.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for failed or cancelled calls.
                Me.RaiseExceptionIfNecessary
                ' A String element is returned as is; numbers are converted to their text form.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class ProdProcessSummaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply whose first element is an XML node.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState is passed up unchanged and is readable through UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' XmlNode result; Nothing when the reply's first value was Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Must precede the cast so a failure is reported as itself.
                Me.RaiseExceptionIfNecessary
                ' A reference cast without cloning or conversion.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class kBomRecNewCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values from the completed call, used at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor that stores results and passes the outcome to the base.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The XML reply's first value.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws when the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns the node held at index 0, or Nothing.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class kBomRecEditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for the node result below.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Accepts any results array, including Nothing, without checking.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only XmlNode result.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Stops on error or cancellation before indexing.
                Me.RaiseExceptionIfNecessary
                ' Element 0 must be an XmlNode or Nothing; otherwise InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class kBomISsNewCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values returned by the call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The four arguments are stored or passed on with no transformation.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Returns the first value as XML.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Guard for failed and cancelled calls, checked on each read.
                Me.RaiseExceptionIfNecessary
                ' The same node instance is returned each time.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class kBomIssEditCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply, read at index 0.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The outcome state is fixed at construction.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The XML result of the call.
        ''' </summary>
        Public ReadOnly Property Result() As System.Xml.XmlNode
            Get
                ' Throws TargetInvocationException or InvalidOperationException on failure or
                ' cancellation.
                Me.RaiseExceptionIfNecessary
                ' A reference cast; a non-node element throws InvalidCastException.
                Return CType(Me.results(0),System.Xml.XmlNode)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class BOMIssueRetSaveCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Values from the call; the first becomes the text result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores results and passes the outcome to the base without checks.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' String result, or Nothing.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Guard before conversion.
                Me.RaiseExceptionIfNecessary
                ' Converted with Visual Basic rules, so Integer 100 gives "100".
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class KBomRecDelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply for the text result.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor only stores; errors appear when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Text result from element 0.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' A String element returns unchanged, and Nothing returns Nothing.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class KBomIssDelCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the values returned by the call.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same pass-through constructor: results are kept here, and the outcome goes to the base.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' String result, recomputed on each read.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' Checks Error, then Cancelled, before touching results.
                Me.RaiseExceptionIfNecessary
                ' For example, results = {"0"} returns "0", while an empty array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
