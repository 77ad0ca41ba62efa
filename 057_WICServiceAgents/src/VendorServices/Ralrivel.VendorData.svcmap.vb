' Carries the outcome of each asynchronous vendor-data service operation back to its handler, with
' one event-arguments class per operation, all deriving from AsyncCompletedEventArgs. Every class
' follows the same path. Its Friend constructor hands the exception, the cancellation flag and the
' caller's user state to the base class and keeps the raw results array. Its Result property first
' calls RaiseExceptionIfNecessary and only then converts element 0 to the operation's return type.
' Fourteen classes return a System.Data.DataSet through CType and the other twenty-six return a
' String through CStr; the classes share no state.
Option Strict On

Namespace VendorServices

    ''' <summary>
    ''' Exposes the String returned by the peer-group reassessments save. Until Result is read, the
    ''' error and cancellation state sit unchecked in the base class, so reading Error or Cancelled
    ''' first never throws.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class SavePeerGroupReassessmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw reply values for the call. Result only ever reads element 0, so any further elements
        ''' are kept but ignored.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' When Error is set, this throws a TargetInvocationException whose InnerException
                ' is that error, so callers must catch the wrapper rather than the original
                ' exception type.
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class ReassessImportedPeerGroupsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The constructor is Friend, so only code in the same assembly can build these arguments.
        ''' The values pass straight through and none is validated here.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference itself, so a change made to the array after construction
            ' shows up in later reads of Result.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' If Error is Nothing but cancelled was True, this throws
                ' InvalidOperationException instead of returning, so a cancelled call never yields
                ' a string.
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Returns the certification steps as a DataSet taken from element 0 of the results array. The
    ''' Get path checks the call's outcome before it touches the array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetVendorCertificationStepsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' CType here casts rather than converts. A DataSet in element 0 comes back as the
                ' same object, Nothing gives Nothing, and any other type, for example a String,
                ' throws InvalidCastException.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class SaveVendorCertificationStepsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' A Nothing array passes the constructor unchecked. Result then fails with
        ''' NullReferenceException on the index, but only after the call is found to have succeeded
        ''' and not been cancelled.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Option Strict On forbids the implicit narrowing from Object to String, hence the
                ' explicit CStr. When element 0 is Nothing, CStr yields Nothing rather than
                ' raising an error.
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Carries the completed certification steps as a DataSet. The caller receives the very
    ''' instance held in element 0, so edits one handler makes to it are seen by anything else
    ''' holding that instance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetCompletedVendorCertificationStepsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' The check comes before indexing, so a failed call reports its real error instead
                ' of an IndexOutOfRangeException from an empty array.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Custom-activity read, typed as DataSet. Every read of Result repeats the outcome check, so a
    ''' failed call throws on each access, not just the first.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetCustomActivityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Example: results = {ds} with no error and not cancelled gives Result = ds, while results
        ''' = {} gives IndexOutOfRangeException at element 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class SaveCustomActivityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' userState is forwarded to the base class, which exposes it as UserState so a handler can
        ''' tell which request this completion belongs to.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Element 0 need not be a String: CStr turns, for instance, an Integer 5 into "5"
                ' instead of failing.
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Cost-containment food items come back as a DataSet. DebuggerStepThrough on the class makes
    ''' the debugger step over its members rather than into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetCostContainmentFoodItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No copy of the array is made here. The base constructor has already taken exception,
            ' cancelled and userState.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of the cost-containment decision save, as a String. DesignerCategory("code") makes
    ''' Visual Studio open the class in code view instead of a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class SaveCostContainmentDecisionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' When both an exception and cancelled = True are supplied, the error takes
                ' precedence and TargetInvocationException is thrown, not
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Summary result typed as DataSet. If the reply held a String in element 0, the cast below
    ''' would throw InvalidCastException even though the call itself succeeded.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetCostContainmentSummaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Only the constructor assigns this field, and nothing outside the class can reach it.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Vendor data comes back as a DataSet. Result throws on failure instead of returning Nothing,
    ''' so testing Error and Cancelled first lets a handler branch without a try block.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetVendorDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Example: exception = a service error and cancelled = False. This line throws
                ' TargetInvocationException, and the cast below never runs.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Vendor-profile data as a DataSet. An empty DataSet in element 0 is returned as it is, so an
    ''' empty reply is not treated as an error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetProfileOfVendorsDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeping the whole array, not just element 0, defers the conversion until Result is
            ' read, after the outcome check.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Peer-group structure arrives as a DataSet whose tables are whatever element 0 holds; this
    ''' class does no shaping of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetPeerGroupStructureDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' Nothing in element 0 passes the cast and is returned as Nothing, so callers
                ' reading Tables must check for it.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Cost-containment certification data for the path, as a DataSet. A Nothing exception argument
    ''' counts as success as far as RaiseExceptionIfNecessary is concerned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetPathCostContainmentCertificationDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array's length is never checked, so a zero-length array is only caught when
            ' Result indexes it.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Average-payment figures arrive as a DataSet, and any conversion of values inside its tables
    ''' is left to the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetAvgPaymenttoVendorDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' Result is ReadOnly, so a handler cannot replace the DataSet reference, though it
                ' can modify the DataSet it gets back.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Cost-neutrality report detail as a DataSet, checked and cast in the same two steps as the
    ''' other DataSet results in this namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetCostNeutralityReportDetailDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' A cancelled call with no error throws InvalidOperationException here, so a
                ' cancelled request never hands back whatever element 0 held.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Item descriptions by food instrument type, returned as a DataSet. The constructor takes
    ''' results first and then exception, cancelled and userState.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetFoodInstrumentTypeItemDescriptionDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor takes exception, cancelled and userState but no results, which
            ' is why those three are passed on and results is kept here.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Quarters-basis data as a DataSet. A second read of Result returns the same instance as the
    ''' first, since element 0 is cast, not rebuilt.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetQuartersBasisDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Example: results = {dsA, dsB} stores both, but Result yields dsA only.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Path cost-neutrality data as a DataSet. The class is Public so handlers outside the assembly
    ''' can read it, while construction stays Friend.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetPathCostNeutralityDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' The DataSet type is written fully qualified, as the file has no Imports
                ' statements.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' String reply of the vendor SNAP event delete. The text comes back exactly as CStr produced
    ''' it and is not parsed into a success flag here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class DeleteVendorEventSNAPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: element 0 holding Boolean True yields "True" through CStr, so a
                ' non-string reply still reads as text.
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Unlike the DataSet reads, this one returns the SNAP event data as a single String, so any
    ''' structure inside it must be parsed by the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetVendorEventSNAPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' The check must stay ahead of the index. Swapping the two lines would let a
                ' failed call surface as an index or cast error.
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save result as a String. Error and Cancelled on the base class can be read at any time
    ''' without throwing, unlike Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class SaveVendorEventSNAPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The arguments are taken ByVal, but the array is a reference type, so the field and the
        ''' caller's variable point to one array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Violation-classification save result as a String. A handler that reads Result inside a try
    ''' block sees TargetInvocationException, with the service error as its InnerException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class SaveViolationClassificationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' A String in element 0 is returned as that same string; only other types are
                ' converted.
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The violation classification is read back as a String, not a DataSet, so the reply arrives
    ''' as text even though this is a read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetViolationClassificationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Set once here; Result is the only member that reads it.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Delete outcome as a String. As with the save, a failed delete surfaces only when Result is
    ''' read, not when the arguments are built.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class DeleteViolationClassificationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing cancelled through makes the base Cancelled property report it, and Result
            ' then refuses to return.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Classification items arrive as one String; the items are not split or typed here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetViolationClassificationItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Nothing in element 0 gives Nothing, so a caller using the text must test for
                ' Nothing before calling string members on it.
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Violation types come back as one String, read from element 0 of the reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetViolationTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Example: exception Nothing, cancelled False and results {"A"}. Nothing is thrown
                ' here, and Result returns "A".
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save result for violation types as a String. The constructor, property and field mirror
    ''' every other String-typed class here, so a change to the pattern belongs in all of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class SaveViolationTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Example: New({"ok"}, Nothing, True, s) gives Cancelled = True and UserState = s, and
            ' Result throws.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Although the name asks a yes-or-no question, Result is typed String, so any flag arrives as
    ''' text and comparing it is up to the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class ViolationIsAssignedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' If element 0 is a Boolean, CStr gives "True" or "False"; a String is passed
                ' through as it is.
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' The maximum violation type is returned as a String, not a number. A numeric element 0 is
    ''' turned into its text form by CStr.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetMaxViolationTypeCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the exception for its Error property. This class never reads it
            ' directly, only through RaiseExceptionIfNecessary.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Violation alert for a vendor as a String. These arguments do not keep the vendor id, only
    ''' whatever userState the caller passed.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetViolationAlertbyVendorIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Indexing a Nothing array throws NullReferenceException here, after the outcome
                ' check has passed.
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save result for the first denial letter returned, as a String. Reading Result twice gives
    ''' the same answer unless the array was changed in between.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class SaveFirstDenialLetterReturnedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The field is assigned after MyBase.New, since Visual Basic requires the base
            ' constructor call to come first.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Application-received data as a String. If element 0 holds an object that has no string
    ''' conversion, CStr throws InvalidCastException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetApplicationReceivedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Throws even when results holds a value, since the outcome flags are checked
                ' before the array is looked at.
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Action dates come back as one String rather than Date values, so turning them into dates is
    ''' left to the caller.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetActionDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' If element 0 were a Date, CStr would format it as text rather than throw.
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save result for action dates as a String; this class holds no dates itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class SaveActionDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Nothing guards against reuse: one array passed to two instances is shared by both.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Signature-page content as a String. The content stays in the array until Result converts
    ''' element 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetSignaturePageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Example: results = {Nothing} with no error makes Result return Nothing rather
                ' than a string.
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save outcome for the signature page as a String, returned only after the outcome check
    ''' passes on that read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class SaveSignaturePageCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' An exception passed here is not thrown at construction. It waits in the base class
            ' until Result calls RaiseExceptionIfNecessary.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Denial data returned as a String, with the same check-then-convert order as the other String
    ''' results.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class GetDenialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Example: exception = a service error. Result throws TargetInvocationException,
                ' and InnerException is that same error object.
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Save result for the denial as a String. The constructor does no work beyond storing, so
    ''' building these arguments cannot fail for a bad results array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class SaveDenialCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' A results array whose first element is an Integer 0 yields "0", not Nothing,
                ' since CStr converts the value.
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Outcome of the application wizard save as a String, read like every other String result
    ''' here: outcome check, then CStr of element 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Web.Services", "2.0.50727.5483"), _
     System.Diagnostics.DebuggerStepThrough(), _
     System.ComponentModel.DesignerCategory("code")> _
    Public Class SaveApplicationWizardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array exactly as given. A longer array is accepted, but Result only reads
            ' its first element.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' If cancelled is True and exception is Nothing, this throws
                ' InvalidOperationException, so a cancelled wizard save never returns text.
                Me.RaiseExceptionIfNecessary()
                Return CStr(Me.results(0))
            End Get
        End Property
    End Class

End Namespace
