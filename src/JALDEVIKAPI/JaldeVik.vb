' Provides completion support for asynchronous System.Web.Services calls, with one
' AsyncCompletedEventArgs subclass and one matching handler delegate per operation. Code in the
' same assembly builds each args object from the raw result array of a finished call, together
' with any exception, the cancel flag and the caller's state. It then hands the args to the
' handler. The handler reads the typed Result property, which throws instead of returning when the
' call failed or was cancelled.
Namespace JALDEVIKAPI
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class createJobCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	''' <summary>
	''' Raw return values of the finished call. Result reads only element 0.
	''' </summary>
	Private results() As Object
	
	''' <summary>
	''' The constructor is Friend, so only code inside this assembly can create these args. The
	''' exception, cancelled flag and userState go to the base class, which exposes them as Error,
	''' Cancelled and UserState.
	''' </summary>
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	Public ReadOnly Property Result() As String
		Get
			' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when the
			' call failed, or an InvalidOperationException when it was cancelled. A handler that
			' must not throw should check Error and Cancelled before reading Result.
			Me.RaiseExceptionIfNecessary
			' A Nothing element casts to Nothing. An element of any type other than String throws
			' InvalidCastException.
			Return CType(Me.results(0),String)
		End Get
	End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getJobDataCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	Public ReadOnly Property Result() As Job
		Get
			Me.RaiseExceptionIfNecessary
			' Same pattern as createJobCompletedEventArgs.Result, but cast to a single Job, which
			' may be Nothing.
			Return CType(Me.results(0),Job)
		End Get
	End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getModifiedJobListCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	Public ReadOnly Property Result() As Job()
		Get
			Me.RaiseExceptionIfNecessary
			' Returns the array exactly as stored, so it may be Nothing or empty. Check both
			' before indexing.
			Return CType(Me.results(0),Job())
		End Get
	End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getQuoteListCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	Public ReadOnly Property Result() As String()
		Get
			Me.RaiseExceptionIfNecessary
			' The stored element must really be a String array. An Object array holding strings
			' fails this cast rather than being converted element by element.
			Return CType(Me.results(0),String())
		End Get
	End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getInvoiceListCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	Public ReadOnly Property Result() As Invoice()
		Get
			Me.RaiseExceptionIfNecessary
			Return CType(Me.results(0),Invoice())
		End Get
	End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class getQuoteCompletedEventArgs
	Inherits System.ComponentModel.AsyncCompletedEventArgs
	
	Private results() As Object
	
	Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
		MyBase.New(exception, cancelled, userState)
		Me.results = results
	End Sub
	
	Public ReadOnly Property Result() As Quote
		Get
			Me.RaiseExceptionIfNecessary
			Return CType(Me.results(0),Quote)
		End Get
	End Property
End Class

''' <summary>
''' Handler signature for the createJob completion. The delegates below have the same shape, each
''' taking its matching args type so that Result is already typed.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
Public Delegate Sub createJobCompletedEventHandler(ByVal sender As Object, ByVal e As createJobCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
Public Delegate Sub getJobDataCompletedEventHandler(ByVal sender As Object, ByVal e As getJobDataCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
Public Delegate Sub getModifiedJobListCompletedEventHandler(ByVal sender As Object, ByVal e As getModifiedJobListCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
Public Delegate Sub getQuoteListCompletedEventHandler(ByVal sender As Object, ByVal e As getQuoteListCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
Public Delegate Sub getInvoiceListCompletedEventHandler(ByVal sender As Object, ByVal e As getInvoiceListCompletedEventArgs)

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3056.0")>  _
Public Delegate Sub getQuoteCompletedEventHandler(ByVal sender As Object, ByVal e As getQuoteCompletedEventArgs)

End Namespace
