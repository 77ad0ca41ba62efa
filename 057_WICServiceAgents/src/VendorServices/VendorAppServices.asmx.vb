' Hands the outcome of each asynchronous vendor web service call to its completion handler, with
' one argument type per operation. Every type stores the returned value array next to the error,
' cancellation flag and caller state kept by AsyncCompletedEventArgs. Reading Result first
' rethrows a recorded failure or cancellation, then returns element 0. Most types convert that
' element to String, while the listings and data set types pass it through as Object. The Friend
' constructors limit construction to this assembly. Handlers only read these objects and should
' check Error or Cancelled before reading Result.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Namespace VendorServices
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Partial Public Class GetVendorListingsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Holds the values the call returned; element 0 is the only one Result reads.
    ''' </summary>
    Private results() As Object

    ''' <summary>
    ''' Friend keeps construction inside this assembly, so handlers elsewhere receive instances but
    ''' cannot build them.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As Object
        Get
            ' If Error is set, this throws TargetInvocationException with that error as its
            ' InnerException; if only Cancelled is set, it throws InvalidOperationException.
            Me.RaiseExceptionIfNecessary()
            ' No cast is applied, so the element keeps its runtime type and the handler must cast
            ' it; a Nothing element comes back as Nothing.
            Return Me.results(0)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetTrainingAttendedCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base class keeps these three values and exposes them as Error, Cancelled and
        ' UserState, so a handler can tell apart several calls by their state object.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' CType goes through the Visual Basic string conversion, so a String element is
            ' returned as is and Nothing stays Nothing.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetVendorProfileCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The array reference itself is kept, not a copy, so later writes to the same array by its
        ' creator show up through Result.
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' Checking first means a failed call surfaces its own exception, not an
            ' IndexOutOfRangeException or NullReferenceException from a missing array.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Diagnostics.DebuggerStepThroughAttribute()> _
Partial Public Class GetAllVendorsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' No argument is validated here. A Nothing or empty results array is accepted and faults only
    ''' when Result is read after a successful call.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' Example: results = {"a", "b"} gives "a"; "b" cannot be reached through this type.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetAllVendorNamesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Declared as an Object array so the same storage fits any return type; the property decides
    ''' the conversion.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' Nothing is cached, so the state check and the indexing run again on each read of
            ' Result.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetAllVendors_ReportCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Passing the exception here lets Error report it without Result ever being touched.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' If element 0 holds a type the string conversion does not support, an
            ' InvalidCastException is raised here rather than in the handler's own code.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetTipReportListItemsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Error, cancellation and state are fixed at construction; the base class exposes them as
    ''' read-only properties.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' A cancelled call with no error yields InvalidOperationException here, so a handler
            ' that only wants the value should test Cancelled first.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetVendorsWithNoRedemptionsInLast90DaysCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' The array is stored after the base call; nothing reads it until Result is accessed.
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' Worked case: Error = Nothing, Cancelled = False and results = {Nothing} return
            ' Nothing rather than an empty string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetVendorWithoutMonitoringVisitReportListItemsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' The arguments come in a fixed order: the result array first, then the three values the base
    ''' class keeps.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' Error takes precedence: if Error is set and Cancelled is True, the
            ' TargetInvocationException is the one thrown.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetVendorNoOnsiteVisitsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Private, so Result is how a handler reaches the returned values.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' Only the first slot is converted; apart from indexing slot 0, the property does not
            ' look at the array length.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetVendorFIDetailCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' userState is passed on untouched and returned by UserState, so handlers can match this
        ' completion with the token that was supplied.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' This must stay ahead of the index below. If it came after, a failed call could
            ' escape as an indexing or null error and hide Error.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetVendorPendingPriceListCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Besides the base values, the array is the only state this type holds, and it has no setter.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' For results = {"p1"} the handler gets "p1"; for results = Nothing after a successful
            ' call, a NullReferenceException is thrown.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetDataSetCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' There is one slot per returned value, and here that slot is handed out untyped.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As Object
        Get
            ' This is the same check as in the String-typed classes, so an untyped result still
            ' cannot be read from a failed or cancelled call.
            Me.RaiseExceptionIfNecessary()
            ' Returned as Object, so the caller decides the cast, and any InvalidCastException
            ' happens in the caller's code rather than here.
            Return Me.results(0)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetStatementCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' A Nothing exception with cancelled set to False marks success, and only then does Result
    ''' hand back data.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' The conversion runs on each read, so two reads give equal strings unless the array
            ' changed in between.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetVendorScanEventImageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' The constructor only stores its arguments and does nothing that depends on what the results
    ''' array contains.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' The string is passed through as is, with no trimming or parsing.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetVendorImageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Holding the reference keeps the result array alive as long as this object is reachable.
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' This throws before any data is read, so a handler that catches the
            ' TargetInvocationException should look at its InnerException for the original fault.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class DeleteVendorImageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' This is the same four-argument shape as the other classes here, so each is built the same
    ''' way.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' The operation's return value reaches the handler only through this string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class SaveVendorImageAndOccurenceCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Not exposed directly, so a handler cannot see how many elements the call returned.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' If a handler reads Result without checking Error first, a failure will throw out of
            ' the handler itself.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class SaveVendorImageCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Friend rather than Public, so code in other assemblies cannot construct one directly.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' A value of another supported type, such as the Integer 3, would come back as "3"
            ' through this conversion.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetVendorImagesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' exception and cancelled together decide whether Result will return data or throw.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' With an empty array, results(0) throws IndexOutOfRangeException, which is not
            ' wrapped like the exceptions from the check above.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetEBTMARVariablesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' This is the only state this type adds to its base class.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' Worked case: with Error = Nothing and Cancelled = True, the check above throws
            ' before this line runs, even if the array is filled.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class SaveEBTMARVariablesCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Cancellation is recorded here only as a flag; this type does nothing to stop any work.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' Each throw creates a new exception object that wraps the same Error instance.
            Me.RaiseExceptionIfNecessary()
            ' A Boolean True in slot 0 would come back as "True" through this conversion.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class CalculateEBTMARCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' The base class stores these values; this type reads none of them directly and relies on
        ' the check in Result.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' The handler receives the returned value only as text, so any numeric use needs
            ' parsing by the handler.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class SaveNewMARsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Assigned in the constructor; Result only reads it.
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' Because it throws inside the property, a handler that ignores Error cannot mistake a
            ' failed call for an empty result.
            Me.RaiseExceptionIfNecessary()
            ' results = {""} yields "", which is a successful result and distinct from the
            ' exception a failed call produces.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetMARApprovalsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' After the leading results array, the argument order matches the base constructor, so the
    ''' last three pass straight through.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' A type mismatch in the element surfaces here as InvalidCastException, not through
            ' Error.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class SaveMARApprovalsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Any later element in the array can be reached only by code that holds the same array
        ' reference.
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' On success this returns without effect and the read goes ahead.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class LoadMAROverrideCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Accepts an exception of any type; it is kept as given and later wrapped, not replaced.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' For results = {"ov"} this returns "ov"; for results = {Nothing} it returns Nothing,
            ' so handlers should test for Nothing before using string members.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetEBTNotificationCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Filled by the constructor and read by Result.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' An InvalidOperationException here means the call was cancelled and no error was
            ' recorded.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class SaveEBTNotificationCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' The constructor checks neither that results has an element nor that it agrees with the state
    ''' flags.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' The returned string is the only value the operation hands back; success itself is
            ' shown by Error being Nothing and Cancelled being False.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetComplianceBuyParticipantCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        ' Storing the reference is the last step, so the instance is complete once this line runs.
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' Protected in the base class, so handlers cannot run the check themselves; reading
            ' Result is what triggers it.
            Me.RaiseExceptionIfNecessary()
            ' For results = {"1", "2"} only "1" is returned.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetComplianceBuyFICompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' userState may be Nothing; it is passed through without checks.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' A handler that wraps Result in a Try can catch TargetInvocationException and
            ' InvalidOperationException separately to tell failure from cancellation.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetComplianceBuyParticipantByStateWicCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Nothing requires cancelled to be False when exception is Nothing, or the other way round;
    ''' both are stored as given.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' A Nothing array reaches this line only when the call succeeded, and then fails with
            ' NullReferenceException.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetVendorGeographicAreaModeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' These values stay readable through Error, Cancelled and UserState even when Result would
        ' throw.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' Returns slot 0 as text, so for results = {"A"} the handler gets "A".
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class SaveVendorGeographicAreaModeCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' Failure is reported through Error by this check, and any returned value through slot
            ' 0.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetVendorGeographicalAreasCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    ''' <summary>
    ''' Friend ties creation to this assembly, while the Public type can still be received by
    ''' handlers in other assemblies.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' Nothing in slot 0 is returned as Nothing, which a handler may need to tell apart
            ' from an empty string.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class SaveVendorGeographicalAreasCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' After a cancelled call this throws even if the array holds a value.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetAllVendorsWithAreasCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Holds the returned values, which are read only through Result.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' For results = {"v"}, Result returns "v"; for an empty array it throws
            ' IndexOutOfRangeException without wrapping.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
End Namespace
