' Carries the outcome of each asynchronous financial service call to its completion handler, with
' one event-argument class per remote operation. Every class passes the exception, the cancelled
' flag and the caller's user state to AsyncCompletedEventArgs, and keeps the raw results array it
' was given. Reading Result first calls RaiseExceptionIfNecessary, which rethrows a failure or
' reports a cancellation. Only after that does it convert element 0 of that array. The Is
' operations convert to Boolean and every other class converts to String, and Option Strict Off
' lets each conversion be decided at run time rather than checked at compile time.
Option Strict Off
Option Explicit On

Imports WIC.LocalCache
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Global.WIC.LocalCache.FinancialServices

    ''' <summary>
    ''' Event data for a finished GetStatementLineAccounts call. UserState tells overlapping calls
    ''' apart. Every class in this file follows the same contract: check Error, then Cancelled, then
    ''' read Result. Hand edits are lost if the proxy classes are produced again.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetStatementLineAccountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the call's return values, with the one this class exposes at index 0. No other
        ''' member touches it.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend means only code in this assembly can build these arguments. The array is stored
        ''' by reference, so later changes the caller makes to it show through Result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps exception, cancelled and userState as Error, Cancelled and
            ' UserState. RaiseExceptionIfNecessary reads them, so they must be passed up
            ' unchanged.
            MyBase.New(exception, cancelled, userState)
            ' No check is made here, so a Nothing array is stored as it is. It fails with
            ' NullReferenceException only when Result is read after the error and cancel checks
            ' pass. Error, Cancelled and UserState stay readable in that case.
            Me.results = results
        End Sub

        ''' <summary>
        ''' Reading this is only valid when Error is Nothing and Cancelled is False. Otherwise it
        ''' throws instead of returning a value.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                ' This check must stay ahead of the index read. If Error is set, it throws
                ' TargetInvocationException wrapping that error. If the call was cancelled, it
                ' throws InvalidOperationException. Either way the real cause comes out instead of
                ' a failure from the array.
                Me.RaiseExceptionIfNecessary
                ' Only element 0 is read and anything after it is ignored. A Nothing element gives
                ' Nothing, not an empty string. An empty array throws IndexOutOfRangeException.
                ' With Option Strict Off, a non-String element is converted rather than rejected.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveStatementLineAccounts. The outcome text is Nothing if element 0 is
    ''' Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveStatementLineAccountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Set once by the constructor and read only by Result. Element 0 carries the save's
        ''' outcome text, and no later element is ever looked at.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Only code in the same assembly can call this, so handlers receive these arguments but
        ''' cannot build their own with a chosen error or result.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' If exception is non-Nothing and cancelled is True, Error wins.
            ' RaiseExceptionIfNecessary throws TargetInvocationException before it ever looks at
            ' Cancelled.
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference, with no copy and no check, so a short or Nothing array is only
            ' noticed when Result is read.
            Me.results = results
        End Sub

        ''' <summary>
        ''' The value is worked out again on every read, so two reads of Result each repeat the
        ''' check and the conversion.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' For a results array of {42}, this yields the text "42" rather than an error,
                ' because Option Strict Off lets the Integer be converted.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveStatementLineAccount, the single-item save. It is a separate class from
    ''' the plural one above, so the two events can be handled apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveStatementLineAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds what the single-item save returned. Only element 0 is ever read.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' The signature matches every other constructor in this namespace. Where the classes
        ''' differ at all, it is in the type Result converts to.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' UserState is passed up unchanged, so a handler can match this completion to the call
            ' that started it when several saves overlap.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Cancelled alone, with no Error, throws InvalidOperationException here, so a
                ' cancelled save never reaches the index read.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element returns Nothing, so a handler that calls Length or Trim on the
                ' result must test for Nothing first.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetFundObligationVariants. Read Result only after Error and Cancelled are
    ''' clear.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetFundObligationVariantsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The values the call returned. This class exposes only the first entry.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without a copy. If the same array object is changed after construction,
            ' Result shows the changed element 0.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' A handler that skipped the Error check still sees the failure here, as
                ' TargetInvocationException with the original exception as InnerException.
                Me.RaiseExceptionIfNecessary
                ' For {Nothing, "x"} this returns Nothing, and the "x" in element 1 is dropped.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetDistinctFundObligationVariantYears. The text result may be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetDistinctFundObligationVariantYearsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Only the constructor writes this field and only Result reads it.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Once this call stores them, Error, Cancelled and UserState are served by the base
            ' class. This class adds no storage of its own for them.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' The check runs on each read, so a handler may read Error or Cancelled freely but
                ' should read Result only on success.
                Me.RaiseExceptionIfNecessary
                ' An Integer element such as 2020 converts to the text "2020". A Nothing element
                ' stays Nothing and does not become an empty string.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveFundObligationVariants.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveFundObligationVariantsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' A reference to the results array as given. It is not ReadOnly, but only the constructor
        ''' assigns it.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No length check is made. An empty array is accepted here and throws
            ' IndexOutOfRangeException only when Result is read.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Order matters. Moving the index read above this line would turn a reported
                ' failure into an unrelated array exception.
                Me.RaiseExceptionIfNecessary
                ' A Boolean True in element 0 comes back as the text "True", since the conversion
                ' is late-bound.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveFundObligationVariant, the single-item counterpart of the class above.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveFundObligationVariantCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Outcome storage for the single-variant save, read only through Result.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Passing cancelled as True with no exception makes every later Result read throw
            ' InvalidOperationException.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary
                ' Returns whatever element 0 holds, converted to text, with no trimming or
                ' parsing.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetDistinctFinancialYears.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetDistinctFinancialYearsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The first element carries the years as text. The rest are unused.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as is, with no copy, the same as in every class here.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' This call throws on cancellation. A handler that wants to react without catching
                ' should test Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' The years arrive as one String. Splitting or parsing them is left to the caller.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetAllFinancialAccounts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetAllFinancialAccountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Read only by Result. Element 0 holds the accounts text.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored by reference. These arguments never make their own copy of the accounts text.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Each read repeats the check, so catching the exception once and reading again
                ' throws again.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element gives Nothing while a failed call throws, so the two cases can
                ' be told apart.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveFinancialAccount.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveFinancialAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The save's returned value sits at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps the caller's user state for the handler to read back.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Without this check, a failed save whose results array is Nothing would show up
                ' as NullReferenceException instead of the real error.
                Me.RaiseExceptionIfNecessary
                ' Any non-Nothing element is turned into text here. For example, a Decimal 10
                ' becomes "10".
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for IsFinancialAccountInUse. The result is Boolean, so a failure cannot show up
    ''' as Nothing; it throws from Result instead.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class IsFinancialAccountInUseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Element 0 holds the in-use answer, converted to Boolean on each read. Numeric 0 gives
        ''' False, 3 gives True, and the text "True" gives True.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' A Nothing array is not rejected here. Result then throws NullReferenceException
            ' rather than returning False.
            Me.results = results
        End Sub

        ''' <summary>
        ''' Unlike most results in this file, this one is a yes/no answer. It is never Nothing,
        ''' because conversion fills in False.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' This runs before the conversion, so a failed or cancelled check throws instead
                ' of quietly returning False.
                Me.RaiseExceptionIfNecessary
                ' CType turns a Nothing element into False, so an empty answer reads the same as a
                ' real "not in use". Trust False only after checking Error and Cancelled.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetAllNaturalAccounts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetAllNaturalAccountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Private to this class. Only the constructor assigns it, and only Result reads it.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept as passed, with no defensive copy and no null check.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' For a completion built with an exception, this throws TargetInvocationException
                ' wrapping that exception, whatever element 0 holds.
                Me.RaiseExceptionIfNecessary
                ' Element 0 of {""} gives the empty string, which differs from Nothing, so callers
                ' checking for no data may need to test both.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveNaturalAccount.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveNaturalAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The save's reply sits at index 0. Nothing but the constructor writes it.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Assigned after the base constructor has stored the error, cancel and user state.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Cancelled is only consulted when Error is Nothing.
                Me.RaiseExceptionIfNecessary
                ' With two elements, such as {"ok", "extra"}, the result is "ok" and the second
                ' value is ignored.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for IsNaturalAccountInUse. It is Boolean like IsFinancialAccountInUse, with the
    ''' same False-on-Nothing behaviour.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class IsNaturalAccountInUseCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the in-use answer for a natural account at index 0. Text that is neither a Boolean
        ''' nor a number, such as "abc", throws InvalidCastException when read.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without any validation, like every other constructor here.
            Me.results = results
        End Sub

        ''' <summary>
        ''' Yes/no result. A Nothing element reads as False.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' This must stay first. A cancelled call has no answer, and without this check it
                ' would read as False.
                Me.RaiseExceptionIfNecessary
                ' Nothing converts to False here too, so a missing answer looks like "not in use".
                ' Any element that will not convert to Boolean throws InvalidCastException.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetFundFinancialAccounts. GetAllFundFinancialAccounts has its own class
    ''' further down.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetFundFinancialAccountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The fund's accounts text is at element 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is not copied. If handlers may read Result later, leave the array
            ' unchanged after the event is raised.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' This throws before any array access, so an Error with a Nothing results array
                ' still reports the real error.
                Me.RaiseExceptionIfNecessary
                ' The conversion is late-bound, so a Long 7 in element 0 yields "7".
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetJournalInfo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetJournalInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The journal details arrive at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as given, so Result and any other holder of the array see the same elements.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Reading Error directly does not throw. Only this property's call to the base
                ' check does.
                Me.RaiseExceptionIfNecessary
                ' A failure would already have thrown above, so a Nothing here only means element
                ' 0 itself was Nothing.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveJournal. SaveJournalEntry and PostJournal each report through their own
    ''' class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveJournalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Only Result reads this field, and only its first element.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' When both an exception and cancelled are given, Error takes precedence, so a handler
            ' sees the exception rather than a cancellation.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Guards the read below for both failure and cancellation.
                Me.RaiseExceptionIfNecessary
                ' Only index 0 is read, so a results array of length one is enough.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveJournalEntry.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveJournalEntryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the entry save's reply at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Nothing is accepted here and only fails later, on the index read in Result.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' The base check throws InvalidOperationException when Cancelled is True and Error
                ' is Nothing.
                Me.RaiseExceptionIfNecessary
                ' A Nothing entry stays Nothing, while an empty array throws
                ' IndexOutOfRangeException.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for PostJournal. A failed post surfaces only when Result is read or Error is
    ''' checked.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class PostJournalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the post's reply text at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The UserState passed here is how a handler tells one post from another when several
            ' are in flight.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Nothing in this property catches the exception, so it propagates out of a
                ' handler that does not catch it itself.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply text exactly as element 0 converts, with no further
                ' processing.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetAllFundFinancialAccounts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetAllFundFinancialAccountsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The accounts text for all funds is at element 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The same storage rule as the other classes: the reference is kept, not a copy.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Throws for Error first and for Cancelled second, before any conversion.
                Me.RaiseExceptionIfNecessary
                ' An Integer 0 in element 0 reads as "0", not Nothing.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SearchJournal.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SearchJournalCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The search outcome is held at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without a length check, so a search that produced an empty array fails only
            ' when Result is read.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Search failures surface here as TargetInvocationException. Catch that type and
                ' read InnerException for the underlying error.
                Me.RaiseExceptionIfNecessary
                ' Values beyond index 0 are never read, so only what is inside that one value
                ' reaches the caller.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetFinancialAccountBalances.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetFinancialAccountBalancesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The balances text sits at element 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Result reads from this same array every time it is called.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' A cancelled balance request throws here rather than returning text.
                Me.RaiseExceptionIfNecessary
                ' Balances arrive as text, and any number parsing happens in the caller, not here.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for IsJournalEntriesExistsForFund. The Boolean result has the same
    ''' False-on-Nothing rule as the other Is classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class IsJournalEntriesExistsForFundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Index 0 carries whether the fund has journal entries.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' An empty array is stored without complaint and throws IndexOutOfRangeException on
            ' the first Result read.
            Me.results = results
        End Sub

        ''' <summary>
        ''' Yes/no result. A Nothing element reads as False.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                ' This keeps a failed lookup from being read as False, which the Boolean
                ' conversion below would give for a Nothing element.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element comes back as False, the same as "no journal entries exist".
                ' Confirm Error is Nothing before treating False as a real answer.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveRebateSupplier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveRebateSupplierCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The supplier save's reply is at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array arrives from the completion as is. No length or null check happens until
            ' Result is read.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' If the save was cancelled, this throws InvalidOperationException, and Error is
                ' Nothing in that case.
                Me.RaiseExceptionIfNecessary
                ' Returns the reply text, or Nothing when element 0 is Nothing.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetRebateManufacturerProducts.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetRebateManufacturerProductsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Only Result reads this field. Element 0 holds the product list text.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept by reference, so the handler and the creator of the array share it.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' A handler that reads only UserState never triggers this check. Only reading
                ' Result does.
                Me.RaiseExceptionIfNecessary
                ' All products come back inside one String, and nothing here splits them.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveRebateManufacturerProduct.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveRebateManufacturerProductCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The product save's reply sits at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The exception, cancelled flag and user state go to the base class untouched, so
            ' Error and Cancelled reflect exactly what was passed.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Throws before the read below whenever the save did not complete normally.
                Me.RaiseExceptionIfNecessary
                ' For {"abc"} this returns "abc", and for {Nothing} it returns Nothing.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for DeleteRebateManufacturerProduct. Even a delete returns text here, not a
    ''' Boolean.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class DeleteRebateManufacturerProductCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The delete's reply is held at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored by reference, like every other class here.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' A failed delete reaches the handler only through this throw or through Error.
                ' There is no Boolean success flag to check.
                Me.RaiseExceptionIfNecessary
                ' Returns the delete's reply text unchanged.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveRebateAgreement.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveRebateAgreementCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' One array per completion. Element 0 is the agreement save's reply.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is neither validated nor copied.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Throws on every read while Error or Cancelled is set, so each repeated read
                ' needs the same handling.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element yields Nothing, and any other element is converted to text.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetRebateSchedules.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetRebateSchedulesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The schedules text is at element 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Nothing here copies or validates the array.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' A cancelled fetch throws here, so element 0 is never read for it.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element yields Nothing.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveRebateSchedule.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveRebateScheduleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The schedule save's reply is at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class's Error, Cancelled and UserState are read-only, so the values passed
            ' here are fixed for the life of the object.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Runs the failure and cancel checks before the conversion below.
                Me.RaiseExceptionIfNecessary
                ' A non-String element, such as a Short 1, comes back as "1".
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetRebateAgreementItems.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetRebateAgreementItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The agreement items text sits at element 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as is, with no check on its length.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' The index read below is never reached when this throws.
                Me.RaiseExceptionIfNecessary
                ' Extra elements after the first are dropped.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveRebateAgreementItem.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveRebateAgreementItemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The item save's reply is at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' If the caller changes element 0 of this same array later, Result reflects the newest
            ' value.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Error is checked before Cancelled, so an item save that both failed and was
                ' cancelled reports the failure.
                Me.RaiseExceptionIfNecessary
                ' Converts element 0 to text, or returns Nothing for a Nothing element.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for DeleteRebateAgreementItem. Like the other delete, it returns text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class DeleteRebateAgreementItemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The item delete's reply is held at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No defensive copy is taken of the array.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' A failed delete throws here, wrapped in TargetInvocationException.
                Me.RaiseExceptionIfNecessary
                ' The reply text is returned without interpretation, so deciding whether the
                ' delete took effect is up to the caller.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetRebateAgreementItemRxs. SaveRebateAgreementItemRxs has its own class
    ''' further down.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetRebateAgreementItemRxsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The Rxs text for an agreement item sits at element 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored without validation. A Nothing array fails only on the index read.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Reading Result on a cancelled call throws InvalidOperationException here.
                Me.RaiseExceptionIfNecessary
                ' Only the first element reaches the caller.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetRebateSupplierListItems.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetRebateSupplierListItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The supplier list text is at element 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Shared by reference with whatever built the array.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Must precede the read below, so that failures are reported as themselves and not
                ' as array errors.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing for a Nothing element and text for anything convertible.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetRebateSupplierInfo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetRebateSupplierInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The supplier details are held at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored as given and read later on demand.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Throws whenever Error is set, regardless of what the array holds.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is converted late-bound. For example, a Byte 5 becomes "5".
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetFinancialsMaster.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetFinancialsMasterCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The master data text sits at element 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No length or null check is made when storing.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' A cancelled request throws here before any conversion.
                Me.RaiseExceptionIfNecessary
                ' The whole master data comes back as one text value.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetSortedAccountingPeriods. Any ordering of the periods comes from the text
    ''' that arrives; this class does not sort.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetSortedAccountingPeriodsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the accounting periods text at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stored by reference, with no copy.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' A failed request throws TargetInvocationException here, and the service's
                ' exception is its InnerException.
                Me.RaiseExceptionIfNecessary
                ' A Nothing element returns Nothing, not an empty list.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for SaveRebateAgreementItemRxs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class SaveRebateAgreementItemRxsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' The Rxs save's reply is at index 0.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Kept as passed, without any validation.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Error outranks Cancelled in this check, as in every class here.
                Me.RaiseExceptionIfNecessary
                ' Only element 0 is read and converted to text.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for GetFoodObligationExpenditureReportData. The report data comes back as a
    ''' single text value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5420"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Diagnostics.DebuggerStepThroughAttribute()> _
    Public Class GetFoodObligationExpenditureReportDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the report text at index 0 for as long as this object is referenced.
        ''' </summary>
        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The array is not copied, so a large report is not duplicated in memory by this step.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' A failed or cancelled report request throws here and never reaches the
                ' conversion.
                Me.RaiseExceptionIfNecessary
                ' Returns the report text as element 0 converts, or Nothing when that element is
                ' Nothing.
                Return CType(Me.results(0), String)
            End Get
        End Property
    End Class

End Namespace
