' Delivers the outcome of each asynchronous data sync web service call to its completion handlers,
' with one class per operation. Every class stores the reply array and passes the error, cancel
' flag and userState to AsyncCompletedEventArgs. It then exposes element 0 of that array as a
' typed Result. Reading Result first lets the base class throw for a failed or cancelled call, so
' handlers check Error and Cancelled before touching it. The classes share no state: each instance
' holds only its own array, set once in its constructor.
Option Strict Off
Option Explicit On

Imports WIC.LocalCache
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Global.WIC.LocalCache.DataSyncServices
    
    ''' <summary>
    ''' Completion data for an asynchronous IsConnected call, handed to IsConnectedCompleted
    ''' handlers. The classes below follow the same pattern and differ only in the type of Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IsConnectedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values in order, with the method's return value at index 0. It may be Nothing when
        ''' the call failed or was cancelled.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds these. The error, cancel flag and caller's
        ''' userState go straight to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Visual Basic requires MyBase.New to be the first statement, so Error, Cancelled and
            ' UserState are in place before the reply array is stored.
            MyBase.New(exception, cancelled, userState)
            ' Arrays are reference types, so this keeps the caller's array itself rather than a
            ' copy, and later changes to it show through Result.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Only element 0 is reachable, so any further reply values in results cannot be read
        ''' through this class.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' Must run before results is read. It throws a TargetInvocationException wrapping
                ' Error when the call failed, or an InvalidOperationException when it was
                ' cancelled. Handlers should check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' With Option Strict Off this conversion happens at run time, and a Nothing value
                ' becomes False rather than an exception.
                Return CType(Me.results(0),Boolean)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as IsConnectedCompletedEventArgs, for the FileLength call. Result is a 64-bit
    ''' Long, so a large length is not cut short.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FileLengthCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Result indexes this array directly, so a successful call with an empty array would throw
        ''' IndexOutOfRangeException, and one with Nothing would throw NullReferenceException.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so handlers outside this assembly only receive instances and never build their
        ''' own.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The run-time conversion accepts a boxed number or a numeric string at index 0. Any other
        ''' type throws InvalidCastException.
        ''' </summary>
        Public ReadOnly Property Result() As Long
            Get
                ' When Error is set this throws first, so a failed call never yields the zero that
                ' a Nothing reply would convert to.
                Me.RaiseExceptionIfNecessary
                ' A Nothing reply converts to 0, so a zero length cannot be told apart from a
                ' missing value here.
                Return CType(Me.results(0),Long)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for GetChangedData. Result is the reply's first value as a String, passed on
    ''' without parsing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetChangedDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Read-only with no setter, so a handler cannot replace the reply for other handlers of
        ''' the same event.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing stays Nothing here, so callers must handle a null string as well as an
                ' empty one.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for GetOneChangedDataTable. Like GetChangedData it yields a String, and that
    ''' string arrives unparsed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetOneChangedDataTableCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Each read repeats the exception check and the conversion. Nothing is cached beyond the
        ''' stored array.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' For a cancelled call this throws InvalidOperationException even when results
                ' holds a value.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for ProcessChangedData, whose reply value is exposed as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ProcessChangedDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Callers get Nothing, an empty string or text. This class does not tell these cases
        ''' apart.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for SetClinicStatus. The status reply comes back as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SetClinicStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' As in the other classes, the check runs before index 0 is read, so a failure
                ' surfaces as an exception rather than a null string.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for GetDSHistory, the only class here whose Result is a Date.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetDSHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' A boxed Date converts directly. A string at index 0 would be parsed at run time, and one
        ''' that does not parse throws InvalidCastException.
        ''' </summary>
        Public ReadOnly Property Result() As Date
            Get
                Me.RaiseExceptionIfNecessary
                ' A Nothing reply converts to the default Date (midnight, 1 January of year 1),
                ' not an error.
                Return CType(Me.results(0),Date)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for GetAllDSHistory, whose reply is a whole DataSet rather than a single
    ''' value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetAllDSHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' The CType is a cast to DataSet. A reply value of any other type throws
        ''' InvalidCastException instead of being converted.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary
                ' The DataSet is returned as held in the reply. It may be Nothing, and every read
                ' of Result returns the same instance.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for GetMembersTransfered. Its reply is exposed as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetMembersTransferedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Like the other String results, the value is not checked or trimmed here.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for LogMessages. The service's reply value is exposed as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LogMessagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As String
            Get
                ' A handler that catches the exception from this check can still read Error and
                ' UserState from the base class.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Completion data for GetSyncTables. Its reply value is exposed as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.3053"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
                ' As with every class here, only the first reply value is returned, and only after
                ' the error and cancel check has passed.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
