' Defines the argument objects handed to handlers when asynchronous web service calls finish, one
' class per call. Each class passes the error, the cancellation flag and the caller's state to
' AsyncCompletedEventArgs. It keeps the raw result array and exposes its first element as a typed
' Result. Reading Result first rethrows any recorded failure or cancellation, so handlers should
' check Error and Cancelled before touching it. Constructors are Friend, so only code in this
' assembly can create these objects.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace DataSyncServices
    
    ''' <summary>
    ''' DebuggerStepThrough makes the debugger step over these members, so breakpoints inside them
    ''' are not hit while stepping.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IsConnectedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw values of the completed call. Only element 0 is ever read, so the array must hold at
        ''' least one element or Result throws IndexOutOfRangeException.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the array reference itself, so changes made to that array after construction show
        ''' up in Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Boolean
            Get
                ' Throws InvalidOperationException when the call was cancelled, or a
                ' TargetInvocationException wrapping Error when one was set. This keeps a failed
                ' call from passing off a default value as a real result.
                Me.RaiseExceptionIfNecessary
                ' The conversion from Object is late-bound: a Nothing element becomes False
                ' instead of throwing, and a string such as "True" is converted to True.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FileLengthCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same pattern as the other classes. The exception, cancelled and userState values go to
        ''' the base class, which raises them through Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As Long
            Get
                ' Must run before the cast so that a failed call surfaces as an exception, not as
                ' a zero length.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element converts to 0, so a missing value is indistinguishable from an
                ' empty length of zero.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Class GetOneChangedDataTableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Guards the string result the same way, so handlers never get Nothing from a call
                ' that actually failed.
                Me.RaiseExceptionIfNecessary
                ' Nothing stays Nothing, while a non-string element is converted to its string
                ' form rather than rejected.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Class ProcessChangedDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' Cancellation is checked before Error, so a cancelled call throws
                ' InvalidOperationException even if an error was also recorded.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDSHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as a String; any extra elements in the array are ignored.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    Public Class GetAllDSHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The only result here that is a reference to a mutable object. Every read returns the
        ''' same DataSet, so edits made by one handler are seen by the next.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' This is a plain reference cast. Nothing passes through as Nothing, and an
                ' element of any other type throws InvalidCastException.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class LogMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Handlers that read Result without first checking Error must be ready for the
                ' rethrown exception.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    <System.Diagnostics.DebuggerStepThroughAttribute()>  _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053")>  _
    <System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetSyncTablesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Same String conversion as the other string-valued results. A Nothing element
                ' yields Nothing, not an empty string.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
End Namespace
