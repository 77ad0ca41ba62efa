' Defines twenty-four event-argument classes, one per remote operation, that carry the outcome of
' asynchronous calls in the case-load services namespace. Each class derives from
' AsyncCompletedEventArgs and takes four values through its Friend constructor: the returned
' object array, any exception, the cancellation flag and the caller's user state. Each exposes the
' first array element as a typed Result. Reading Result first calls RaiseExceptionIfNecessary, so
' a failed or cancelled call surfaces as an exception instead of a value. Two classes type Result
' as DataSet and the other twenty-two as String, and no class shares state with another.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CaseLoadServices


#Region "GetParticipantIssuedFI"
    ''' <summary>
    ''' Carries the completion of the participant issued FI call, and its Result is a DataSet rather
    ''' than a String. DebuggerStepThrough makes the debugger step over these members.
    ''' DesignerCategory("code") makes the designer open the class as code.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetParticipantIssuedFICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the values the asynchronous call returned, and only element 0 is ever read. The
        ''' field keeps a reference to the caller's array, so later changes to that array show
        ''' through Result.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend scope lets only code in the same assembly build these arguments, which fits
        ''' raising them from the proxy when the call finishes.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores the exception, cancellation flag and user state that Error,
            ' Cancelled and UserState expose and that RaiseExceptionIfNecessary checks.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' This throws before the array is touched. When Error is set, it throws a
                ' TargetInvocationException wrapping Error. Otherwise, when Cancelled is True, it
                ' throws an InvalidOperationException. Handlers should therefore test Error and
                ' Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary()
                ' Element 0 must exist. CType yields Nothing when the element is Nothing and
                ' throws InvalidCastException when it holds something other than a DataSet.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

#End Region

#Region "GetUnduplicateEnrollmentYearlyReportData"
    ''' <summary>
    ''' Completion arguments for the unduplicate enrollment yearly report call, whose Result returns
    ''' element 0 as a String.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetUnduplicateEnrollmentYearlyReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Return values are indexed from zero, and Result reads index 0 and ignores any further
        ''' elements.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Example: with Error Nothing and Cancelled False, the check passes and results =
                ' {s} gives back s. With Cancelled True, the getter throws and s is never reached.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetReportedPaticipantionUndupYearlyReportData"
    ''' <summary>
    ''' Same shape as the other String-returning classes, here for the reported paticipantion undup
    ''' yearly call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetReportedPaticipantionUndupYearlyReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Arguments pass straight through: exception, cancelled and userState go to the base, and
        ''' results goes to the field.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' A Nothing element converts to Nothing without error, so a call that succeeds can
                ' still produce a Nothing Result.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetUnduplicatedRedemptionMonthlyReportData"
    ''' <summary>
    ''' Completion arguments for the unduplicated redemption monthly report call, with a String
    ''' Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetUnduplicatedRedemptionMonthlyReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Nothing is validated here, so a Nothing or empty results array is only noticed when
        ''' Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Checking the base state first means the error path never depends on what the
                ' array holds.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetMinorityHealthSurveyReportData"
    ''' <summary>
    ''' Completion arguments for the minority health survey report call, with a String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetMinorityHealthSurveyReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Set once by the constructor and never reassigned, so every read of Result sees the same
        ''' element.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Reading Result repeatedly repeats the check and the cast but returns the same
                ' element each time.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetCaseloadProjectionReportData"
    ''' <summary>
    ''' Completion arguments for the caseload projection report call, with a String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetCaseloadProjectionReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The userState given here comes back as UserState, letting a handler match this
        ''' completion to the call that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' An exception stored in the base is rethrown wrapped, so the original failure is
                ' reached through InnerException.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetFormulaSupplementOfBFI"
    ''' <summary>
    ''' The second of the two classes whose Result is a DataSet, here for the formula supplement of
    ''' BFI call.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetFormulaSupplementOfBFICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The DataSet travels inside the generic results array, and the property below restores
        ''' its type.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' A value of any other type in element 0 makes this cast throw
                ' InvalidCastException rather than return Nothing.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property
    End Class

#End Region

#Region "GetUnduplicatedEnrollmentYearlyState"
    ''' <summary>
    ''' Completion arguments for the unduplicated enrollment yearly state call, with a String
    ''' Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetUnduplicatedEnrollmentYearlyStateCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Exception and cancelled together decide whether Result can be read at all: a non-Nothing
        ''' exception or True cancelled makes it throw.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' With both Error and Cancelled set, Error wins and the wrapped exception is
                ' thrown, not the cancellation one.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GenerateHighRiskOutReach"
    ''' <summary>
    ''' Completion arguments for the generate high risk outreach call, with a String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GenerateHighRiskOutReachCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' This array is private and has no other accessor, so Result is the only way to reach the
        ''' returned value.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' CType to String accepts a String element unchanged, so the text comes back
                ' exactly as the call produced it.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetUnduplicatedEnrollmentYearlyFederalReportData"
    ''' <summary>
    ''' Completion arguments for the unduplicated enrollment yearly federal report call, with a
    ''' String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetUnduplicatedEnrollmentYearlyFederalReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Building the object raises no event by itself; whoever creates it is responsible for
        ''' passing it to the completion handler.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Example: Error = ex with Cancelled False throws a TargetInvocationException
                ' whose InnerException is ex.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetUnduplicatedEnrollmentYearlyCalendarReportData"
    ''' <summary>
    ''' Completion arguments for the unduplicated enrollment yearly calendar report call, with a
    ''' String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetUnduplicatedEnrollmentYearlyCalendarReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The field name matches the constructor parameter, so Me is what tells the field apart
        ''' from the argument in the assignment.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Only the base state guards this getter. A results array of length zero passes
                ' the check and then fails on index 0.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GenerateRedeemedHighRiskPriority"
    ''' <summary>
    ''' Completion arguments for the generate redeemed high risk priority call, with a String
    ''' Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GenerateRedeemedHighRiskPriorityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The parameter order (results, exception, cancelled, userState) is shared by every class
        ''' in this namespace.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Cancellation alone, with no error, still blocks access and throws
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetUnduplicatedEnrollmentYearlyStateReportData"
    ''' <summary>
    ''' Completion arguments for the unduplicated enrollment yearly state report data call, with a
    ''' String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetUnduplicatedEnrollmentYearlyStateReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' Only the first element of results matters to this class, so an array longer than one is
        ''' accepted without complaint.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetEnrolleesByAgeRaceReportData"
    ''' <summary>
    ''' Completion arguments for the enrollees by age race report call, with a String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetEnrolleesByAgeRaceReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' The check has to precede the index so that a failed call reports its own
                ' exception instead of an unrelated array error.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetParticipationByPriorityCategoryEthnicityReportData"
    ''' <summary>
    ''' Completion arguments for the participation by priority category ethnicity report call, with
    ''' a String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetParticipationByPriorityCategoryEthnicityReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Example: Error Nothing, Cancelled False and results = {Nothing} passes the
                ' check, and Result returns Nothing.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetEnrollmentMonthlyReportReportData"
    ''' <summary>
    ''' Completion arguments for the enrollment monthly report call, with a String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetEnrollmentMonthlyReportReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' This stores the array reference without copying it, so the caller should not reuse
            ' the array after handing it over.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetRdmdParticipationPrioritySummaryReportData"
    ''' <summary>
    ''' Completion arguments for the rdmd participation priority summary report call, with a String
    ''' Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetRdmdParticipationPrioritySummaryReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' This is the same guarded read as in the sibling classes: the base check first,
                ' then element 0 cast to String.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetEstimatedEligCompRptdPartReportData"
    ''' <summary>
    ''' Completion arguments for the estimated elig comp rptd part report call, with a String
    ''' Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetEstimatedEligCompRptdPartReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' UserState stays readable even when this getter throws, because it comes from the
                ' base and not from the results array.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetParticipationProcStatsReportData"
    ''' <summary>
    ''' Completion arguments for the participation proc stats report call, with a String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetParticipationProcStatsReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' A handler that wraps Result in Try and Catch should expect
                ' TargetInvocationException for errors and InvalidOperationException for
                ' cancellation.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetRdmdFIExpendituresReportData"
    ''' <summary>
    ''' Completion arguments for the rdmd FI expenditures report call, with a String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetRdmdFIExpendituresReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' A value type stored in element 0 would be converted to its string form by CType,
                ' but a reference of another type throws.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetFoodInstrumentPackageCostReportData"
    ''' <summary>
    ''' Completion arguments for the food instrument package cost report call, with a String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetFoodInstrumentPackageCostReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Error and Cancelled are fixed at construction, so this check gives the same
                ' outcome on every read.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetRdmdParticipationUnduplicatedYearlyReportData"
    ''' <summary>
    ''' Completion arguments for the rdmd participation unduplicated yearly report call, with a
    ''' String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetRdmdParticipationUnduplicatedYearlyReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Reading Result leaves the stored array unchanged, so reads in any order return
                ' the same element.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetSummaryStatsSupplementalItems"
    ''' <summary>
    ''' Completion arguments for the summary stats supplemental items call, with a String Result.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetSummaryStatsSupplementalItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Any failure recorded at construction is rethrown here on each access, not just
                ' the first.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

#Region "GetSummaryStatsBreastfeedingItems"
    ''' <summary>
    ''' Completion arguments for the summary stats breastfeeding items call, the last of the
    ''' String-returning classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class GetSummaryStatsBreastfeedingItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Example: Error Nothing, Cancelled True and results = {s} throws
                ' InvalidOperationException, and s is never returned.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

#End Region

End Namespace
