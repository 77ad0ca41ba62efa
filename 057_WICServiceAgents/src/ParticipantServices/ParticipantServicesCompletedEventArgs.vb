' Carries the outcome of each asynchronous service call to whoever handles its completion event.
' Each class keeps the raw object array given to its Friend constructor and passes the error,
' cancellation flag and caller's state object to AsyncCompletedEventArgs. Reading Result first
' calls RaiseExceptionIfNecessary, so a failed or cancelled call throws at the moment of reading
' instead of yielding a value, and only then is element 0 converted to the declared type. The
' forty classes share no state and none inherits from another. Each instance owns only the array
' reference it was handed. Most expose a String, two a DataSet and one a Boolean.
Option Strict Off
Option Explicit On

' The result types of the proxy's asynchronous calls (one per XxxCompleted event): results(0) is
' the return value, the ByRef parameters follow in order.
Namespace ParticipantServices

    ''' <summary>
    ''' Template for every class below: the members differ only in the declared type of Result. A
    ''' change to how results are read has to be repeated in each class to keep them consistent.
    ''' </summary>
    Public Class DetermineAutomaticUpdatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Holds the caller's array reference itself, not a copy, so an element replaced in that
        ''' array after construction is what Result later returns.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend limits construction to code in this assembly; handlers elsewhere can only read an
        ''' instance, never build one with a chosen result or error.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class keeps exception, cancelled and userState and exposes them as Error,
            ' Cancelled and UserState, which can be read without throwing, unlike Result.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Throws a TargetInvocationException whose InnerException is Error when Error is
                ' set, otherwise an InvalidOperationException when Cancelled is True. Error is
                ' checked first, so a call that both failed and was cancelled reports the failure.
                Me.RaiseExceptionIfNecessary()
                ' Runs only after the status check passes. CType to String returns a String
                ' element unchanged and Nothing as Nothing; for example results {"ok", 5} gives
                ' "ok", and the 5 is never read.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Same layout as the class above. Result does no caching, so every read repeats the status
    ''' check and the conversion.
    ''' </summary>
    Public Class DetermineSDUPCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' No length or type check happens here; a malformed array is only noticed when Result
            ' is read.
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' A handler that wants no exception can test Error and Cancelled first and read
                ' Result only when both show success.
                Me.RaiseExceptionIfNecessary()
                ' An empty results array fails here with IndexOutOfRangeException and a Nothing
                ' array with NullReferenceException, because nothing checks the array before it is
                ' indexed.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class GetActiveEBTCardAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' userState is whatever object the caller supplied when starting the call; it passes
        ''' through untouched, letting one handler tell several outstanding calls apart.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' This getter is where an error given to the constructor first becomes an exception in the
        ''' handler's own code.
        ''' </summary>
        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Returning Nothing here is ambiguous: it can mean element 0 was Nothing, not that
                ' the call failed, since failures throw one line earlier.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class GetAppointmentDetailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The three status arguments go to the base class before results is stored, so the base
        ''' fields are set even if this class's own assignment is never reached.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Because Error is checked before the value, a populated results array is never
                ' returned when an exception was supplied with it.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class GetCertificationDetailCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' A boxed number in element 0 is converted rather than rejected; for example a
                ' boxed 42 comes back as the string "42".
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class GetCertificationHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Strings are immutable, so several handlers holding this Result cannot change
                ' each other's copy.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class GetEBAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' The original error is not rethrown as is. A caller catching it must look at
                ' InnerException of the TargetInvocationException, or read Error directly.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class GetEbtActiveHouseholdChangeStateWicIdsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' A boxed Boolean in element 0 becomes "True" or "False" through the same
                ' conversion instead of causing an InvalidCastException.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class GetEBTCardAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Only element 0 is ever read by this class, so any later elements in the array
                ' are ignored by Result.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class GetEBTCardHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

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

    ''' <summary>
    ''' One of the two classes whose Result is a DataSet; the array layout and status check are the
    ''' same as for the text results.
    ''' </summary>
    Public Class GetEbtPendingFoodInstrumentItemDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Unlike the String properties, a wrong element type is not converted here; the caller
        ''' gets an exception instead of a value.
        ''' </summary>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' CType to DataSet is a reference cast: a DataSet element is returned as the same
                ' instance, Nothing gives Nothing, and any other type, such as a DataTable or a
                ' String, throws InvalidCastException.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property

    End Class

    Public Class GetEbtPendingHouseholdsByHouseholdIdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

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

    Public Class GetEBTTransactionHistoryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' When Cancelled is True and Error is Nothing, reading this throws
                ' InvalidOperationException even if results holds a value.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class GetEducationContactsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' A Nothing element passes through as Nothing, so callers that use string members
                ' on Result need their own Nothing check.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Second DataSet-valued class, with the same behaviour as the one above.
    ''' </summary>
    Public Class GetFoodInstrumentItemDetailsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' The DataSet handed out is the one stored in the array, not a clone, so rows a
                ' handler adds or removes are seen by any later reader of Result on this instance.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property

    End Class

    Public Class GetMoreParticipantInfoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Repeated reads return the same reference each time, since the array element is
                ' never replaced by this class.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class GetOutreachAgenciesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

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

    Public Class GetQUALATIATransactionTypesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Conversion happens on every read; a caller that needs the value several times
                ' can keep it in a local after one successful read.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' The only class here whose Result is a value type, so a missing element cannot come back as
    ''' Nothing.
    ''' </summary>
    Public Class HasOutstandingChecksCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        ''' <summary>
        ''' Read the status properties rather than relying on False, because False is what a Nothing
        ''' element also produces.
        ''' </summary>
        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' CType to Boolean converts rather than casts: Nothing gives False, a boxed 0
                ' gives False, any other number gives True, and the string "True" gives True. A
                ' string that is not a Boolean or a number throws InvalidCastException.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

    End Class

    Public Class HouseholdHasAnActiveCertificationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Even if the string reads like a yes or no answer, it stays a String; no Boolean
                ' parsing happens in this class.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class InsertNewParticipantAndReturnDCNCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' The same sequence applies: status check, then index 0, then conversion;
                ' reordering them would let a failed call return a leftover value.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormulaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' results(0) is read at the time of the property call, not at construction, so the
                ' value seen depends on the array's contents when Result is read.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class LoadBMICompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' A cancelled call with Error set still throws TargetInvocationException, not
                ' InvalidOperationException, because Error is tested first.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class SaveAutomaticExternalUpdatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' A non-String element such as a boxed Date is converted to its string form rather
                ' than rejected.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class SaveDupScenerio1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Result has no setter and the field is Private, so after construction only
                ' whoever kept the original array can change what this returns.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class SaveDupScenerio2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' As in every class here, reading Result on a failed call throws, while Error,
                ' Cancelled and UserState stay readable.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class SaveEBAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Element 0 of Nothing yields Nothing here, with no exception, once the status
                ' check has passed.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class SaveEBTCardAccountCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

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

    Public Class SaveRiskFactorThresholdCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Both this class and the next read only element 0 and are otherwise identical
                ' apart from the class name.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class SaveRiskFactorThresholdsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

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

    Public Class SaveStaffESignatureCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' An empty array passes the status check and then fails on indexing, so a handler
                ' sees IndexOutOfRangeException rather than a status exception.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class SaveUnDupScenerio1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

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

    Public Class SaveUnDupScenerio2CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' The conversion is the last step; any exception it raises reaches the caller
                ' directly and is not wrapped in TargetInvocationException.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class SearchClinicCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Handlers that read Result without checking status should expect either
                ' TargetInvocationException or InvalidOperationException from the line above.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class SearchDailyAppointmentsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' The returned string is whatever element 0 held; no trimming, parsing or
                ' validation is done in this class.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class SearchExternalSystemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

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

    Public Class SearchForDuplicatesInExternalSystemCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' A Nothing array passes the status check and then throws NullReferenceException
                ' on this line.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class SearchOnSiteCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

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

    Public Class SearchStatewideCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Each instance keeps its own array reference, so results for one call cannot leak
                ' into another class's Result.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class UpdateParticipantInVelvirexCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' Reads the value only after the status check, the same order used by every other
                ' class in this namespace.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

End Namespace
