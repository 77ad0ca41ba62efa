' Wraps the outcome of asynchronous service calls in event-argument objects, one class per call,
' each deriving from AsyncCompletedEventArgs. Every class follows the same path. Code in this
' assembly passes the raw results array, the error, the cancellation flag and the caller's state
' to a Friend constructor. The base class keeps the last three and the class keeps the array. A
' handler then reads Result, which first calls RaiseExceptionIfNecessary, so a failed or cancelled
' call throws instead of returning data; only then is results(0) converted to the declared type.
' The classes differ only in that type: String, Boolean, Integer, DataSet, DataTable or Object.
Option Strict Off
Option Explicit On

' The result types of the proxy's asynchronous calls (one per XxxCompleted event): results(0) is
' the return value, the ByRef parameters follow in order.
Namespace VendorServices

    ''' <summary>
    ''' Event data for AddVendorClaimAssociatedViolations, whose payload is a DataSet. Every class
    ''' below repeats this exact shape, so a change to how results are stored or checked has to be
    ''' made in each class separately.
    ''' </summary>
    Public Class AddVendorClaimAssociatedViolationsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Raw values returned by the call, kept by reference. The array is not copied, so later
        ''' writes to it by whoever built it are visible through Result.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend keeps construction inside this assembly, so outside code only ever receives
        ''' finished instances. results may be Nothing when exception is set, because Result never
        ''' touches the array in that case.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base constructor stores exception, cancelled and userState as Error, Cancelled
            ' and UserState; RaiseExceptionIfNecessary later reads the first two.
            MyBase.New(exception, cancelled, userState)
            ' Me. is required because the parameter named results hides the field. Without it the
            ' parameter would be assigned to itself, the field would stay Nothing, and Result
            ' would raise NullReferenceException.
            Me.results = results
        End Sub

        ''' <summary>
        ''' Read-only and recomputed on every access. Nothing is cached, so each read repeats the
        ''' error check and the cast.
        ''' </summary>
        Public ReadOnly Property Result() As DataSet
            Get
                ' Throws TargetInvocationException wrapping Error when the call failed, or
                ' InvalidOperationException when it was cancelled, so the next line runs only for
                ' a successful call. Removing this check would let a handler read an empty or
                ' partial results array as if it were data.
                Me.RaiseExceptionIfNecessary()
                ' A reference cast: Nothing stays Nothing, a DataSet passes through as the same
                ' instance, and any other object type raises InvalidCastException here rather than
                ' later in the handler.
                Return CType(Me.results(0), DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of AddVendorFineAssociatedViolations. It is identical to the class above except that
    ''' the DataSet type is written fully qualified. Result therefore behaves the same: Nothing
    ''' passes through and a non-DataSet value throws InvalidCastException.
    ''' </summary>
    Public Class AddVendorFineAssociatedViolationsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' If the results array has no elements, this index raises
                ' IndexOutOfRangeException. That can only happen after the error and cancellation
                ' checks on the line above have passed.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of CheckLogo with a String payload. Result uses the Visual Basic string conversion,
    ''' so a String returns unchanged, Nothing stays Nothing, and a boxed Integer 42 would come back
    ''' as "42".
    ''' </summary>
    Public Class CheckLogoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' A value the string conversion cannot handle, such as a DataSet, raises
                ' InvalidCastException here. Because this happens after the error check, the
                ' handler sees a conversion failure rather than a service fault.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of CheckMailMergeFields as a String. A cancelled call makes Result throw
    ''' InvalidOperationException even if results(0) already holds text, so the Cancelled flag
    ''' decides, not the array contents.
    ''' </summary>
    Public Class CheckMailMergeFieldsCompletedEventArgs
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
    ''' Outcome of DeleteAndCreateNewActivity as a String, returned untouched. An empty string and
    ''' Nothing both come back as they are, so a caller that treats either one as "no data" has to
    ''' test for both.
    ''' </summary>
    Public Class DeleteAndCreateNewActivityCompletedEventArgs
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
    ''' Outcome of DeleteComplianceBuyPackages as a Boolean, converted with Visual Basic rules.
    ''' Nothing converts to False, so a missing value cannot be told apart from a real False.
    ''' </summary>
    Public Class DeleteComplianceBuyPackagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' A boxed Boolean passes through. A boxed 0 gives False and any other number gives
                ' True. The strings "True" and "False" are parsed, while a string such as "yes"
                ' raises InvalidCastException.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of DeleteLogo as a String. When both Error and Cancelled are set,
    ''' RaiseExceptionIfNecessary checks Error first, so Result throws TargetInvocationException
    ''' rather than InvalidOperationException.
    ''' </summary>
    Public Class DeleteLogoCompletedEventArgs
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
    ''' Outcome of DeleteMonitorArea as a String. The underlying failure is available as the
    ''' InnerException of the TargetInvocationException that Result throws. It is also available
    ''' directly, without any throw, through the inherited Error property.
    ''' </summary>
    Public Class DeleteMonitorAreaCompletedEventArgs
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
    ''' Outcome of DeleteMonitorResources as a String. Reading Error and Cancelled never throws, so
    ''' a handler can branch on them first and read Result only when both show success.
    ''' </summary>
    Public Class DeleteMonitorResourcesCompletedEventArgs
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
    ''' Outcome of DeleteOccurence as a String. A boxed Boolean True in results(0) would come back
    ''' as the text "True" rather than as a flag, because the conversion formats such values instead
    ''' of rejecting them.
    ''' </summary>
    Public Class DeleteOccurenceCompletedEventArgs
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
    ''' Outcome of DeleteOwner as a String. Leading or trailing whitespace in results(0) is kept,
    ''' because the conversion does no trimming.
    ''' </summary>
    Public Class DeleteOwnerCompletedEventArgs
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
    ''' Outcome of GetAbuse as a String. The userState given to the constructor comes back as
    ''' UserState, which lets one handler tell apart several GetAbuse calls that are running at the
    ''' same time.
    ''' </summary>
    Public Class GetAbuseCompletedEventArgs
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
    ''' Outcome of GetAllEventsFollowups as a DataSet, taken by reference cast. The object returned
    ''' is the very instance stored in results(0), so edits to it are seen by anything else holding
    ''' that array.
    ''' </summary>
    Public Class GetAllEventsFollowupsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetAllOccurrencesBelow as a DataSet. Each read of Result repeats the check and
    ''' the cast, so two reads return the same instance as long as the array is not altered in
    ''' between.
    ''' </summary>
    Public Class GetAllOccurrencesBelowCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of GetAllVendorsWithZones as a String. A Char array in results(0) is joined into one
    ''' string, so {"a"c, "b"c} returns "ab".
    ''' </summary>
    Public Class GetAllVendorsWithZonesCompletedEventArgs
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
    ''' Outcome of GetAncestorEventFollowup as a DataSet. A DataTable placed in results(0) is not
    ''' wrapped into a DataSet; it is rejected with InvalidCastException.
    ''' </summary>
    Public Class GetAncestorEventFollowupCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetBaseFoodCategories as a DataSet. The constructor validates nothing, so a
    ''' malformed results array only shows up when Result is first read.
    ''' </summary>
    Public Class GetBaseFoodCategoriesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetCivilMoneyPenaltyByID as a String. A boxed Long such as 123456789012 becomes
    ''' "123456789012", so an identifier returned as a number still reaches the handler as text.
    ''' </summary>
    Public Class GetCivilMoneyPenaltyByIDCompletedEventArgs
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
    ''' Outcome of GetCMPsReportData as a String. results is a private field with no other accessor,
    ''' so elements after index 0 cannot be reached through this class.
    ''' </summary>
    Public Class GetCMPsReportDataCompletedEventArgs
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
    ''' Outcome of GetCommRequestURL as a String. The text is returned exactly as stored, with no
    ''' parsing or format checking at this level.
    ''' </summary>
    Public Class GetCommRequestURLCompletedEventArgs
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
    ''' Outcome of GetComplainceBuyFI as a String. Because Result is declared String, a handler that
    ''' needs a number must parse it, and any failed parse surfaces in the handler, not here.
    ''' </summary>
    Public Class GetComplainceBuyFICompletedEventArgs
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
    ''' Outcome of GetComplianceBuyInvestigatorByID as a DataTable, by reference cast. Nothing
    ''' passes through and a DataTable is returned as the same instance. A DataSet or a String in
    ''' results(0) raises InvalidCastException.
    ''' </summary>
    Public Class GetComplianceBuyInvestigatorByIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DataTable
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataTable)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of GetComplianceBuyInvestigators as a DataTable. Unlike the DataSet classes, the
    ''' handler gets a single table directly, with no Tables collection to index into.
    ''' </summary>
    Public Class GetComplianceBuyInvestigatorsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DataTable
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataTable)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of GetComplianceBuyPackages as a DataSet. The matching Save, Delete and Update
    ''' ComplianceBuyPackages classes in this file return Boolean instead, so one Result type cannot
    ''' serve all four.
    ''' </summary>
    Public Class GetComplianceBuyPackagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetComplianceBuyParticipants as a DataTable. SaveComplianceBuyParticipants below
    ''' also returns a DataTable, so both outcomes can feed the same table-handling code.
    ''' </summary>
    Public Class GetComplianceBuyParticipantsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DataTable
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataTable)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of GetDefaultFoodPackageReportData as a String. The conversion runs on every read,
    ''' so a handler that needs the text several times can store it in a local after one read.
    ''' </summary>
    Public Class GetDefaultFoodPackageReportDataCompletedEventArgs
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
    ''' Outcome of GetDistributionItems as a DataSet. A failed call throws from Result before any
    ''' cast is attempted. An InvalidCastException from this class therefore always means the call
    ''' succeeded but returned a value of another type.
    ''' </summary>
    Public Class GetDistributionItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetEBTComplianceBuyParticipants as a DataTable, with the same shape as
    ''' GetComplianceBuyParticipants. An empty table and Nothing are different outcomes; only
    ''' Nothing makes member access on Result fail.
    ''' </summary>
    Public Class GetEBTComplianceBuyParticipantsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DataTable
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataTable)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of GetEventLogSubTabs as a DataSet. If results itself is Nothing on a successful
    ''' call, Result raises NullReferenceException at the index, not InvalidCastException.
    ''' </summary>
    Public Class GetEventLogSubTabsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetFirstDenialLetterReturned as a String. It has exactly the same shape as
    ''' GetSecondDenialLetterReturned below; the two classes differ only in name.
    ''' </summary>
    Public Class GetFirstDenialLetterReturnedCompletedEventArgs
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
    ''' Outcome of GetFITypesByPeerGroup as a String. Result returns the whole value of results(0),
    ''' so any structure inside the text is left for the caller to split or parse.
    ''' </summary>
    Public Class GetFITypesByPeerGroupCompletedEventArgs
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
    ''' Outcome of GetFollowupActivitiesForAncestor as a DataSet. It is handled the same way as
    ''' GetAncestorEventFollowup above: the stored instance is returned, and any other type raises
    ''' InvalidCastException.
    ''' </summary>
    Public Class GetFollowupActivitiesForAncestorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetFoodInstrumentByID as a String. Result is the only public member added to the
    ''' base class; Error, Cancelled and UserState come unchanged from AsyncCompletedEventArgs.
    ''' </summary>
    Public Class GetFoodInstrumentByIDCompletedEventArgs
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
    ''' Outcome of GetFoodInstrument as a String. The base constructor runs before the field is set,
    ''' but nothing reads results during construction, so that order does not affect the stored
    ''' values.
    ''' </summary>
    Public Class GetFoodInstrumentCompletedEventArgs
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
    ''' Outcome of GetFoodInstrumentForType as a String. The class is not sealed, but with only a
    ''' Friend constructor no class outside this assembly can derive from it.
    ''' </summary>
    Public Class GetFoodInstrumentForTypeCompletedEventArgs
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
    ''' Outcome of GetFoodInstrumentSet as a String. A boxed Integer -1 would come back as "-1", so
    ''' numeric values must be compared as text or parsed by the handler.
    ''' </summary>
    Public Class GetFoodInstrumentSetCompletedEventArgs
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
    ''' Outcome of GetLogo as a String. CheckLogo, SaveLogo and DeleteLogo in this file also return
    ''' String, so one routine can read all four outcomes.
    ''' </summary>
    Public Class GetLogoCompletedEventArgs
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
    ''' Outcome of GetMailMergeData as a String. GetMailMergeFields and CheckMailMergeFields also
    ''' return String, but the classes are unrelated apart from their shared base, so each must be
    ''' used with its own event.
    ''' </summary>
    Public Class GetMailMergeDataCompletedEventArgs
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
    ''' Outcome of GetMailMergeFields as a String. An empty string counts as a successful result,
    ''' because only Error and Cancelled make Result throw.
    ''' </summary>
    Public Class GetMailMergeFieldsCompletedEventArgs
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
    ''' Outcome of GetMonitorArea as a String. A handler that catches the exception from Result has
    ''' to check its type to tell a service fault (TargetInvocationException) from a cancellation
    ''' (InvalidOperationException).
    ''' </summary>
    Public Class GetMonitorAreaCompletedEventArgs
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
    ''' Outcome of GetMonitorAreaData as a String. UpdateMonitorAreaData below also returns String,
    ''' so both the read and the update report back as text.
    ''' </summary>
    Public Class GetMonitorAreaDataCompletedEventArgs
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
    ''' Outcome of GetMonitoringEvents as a DataSet. A subclass of DataSet in results(0) passes the
    ''' cast and is returned as is, because a reference cast accepts derived types.
    ''' </summary>
    Public Class GetMonitoringEventsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of GetMonitoringEventsWithViolations as a DataSet. The cast never looks at the
    ''' tables, so a DataSet with no tables is returned without complaint.
    ''' </summary>
    Public Class GetMonitoringEventsWithViolationsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetMonitorResources as a String. SaveMonitorResources and DeleteMonitorResources
    ''' also return String, and all three run results(0) through the same conversion.
    ''' </summary>
    Public Class GetMonitorResourcesCompletedEventArgs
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
    ''' Outcome of GetNextPVendorID as a String. An identifier delivered as a boxed Integer 1001
    ''' arrives as "1001", so any arithmetic on it needs parsing first.
    ''' </summary>
    Public Class GetNextPVendorIDCompletedEventArgs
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
    ''' Outcome of GetOccurenceAndActivities as a String. The error check comes before the index, so
    ''' a failed call with a Nothing results array throws TargetInvocationException, not
    ''' NullReferenceException.
    ''' </summary>
    Public Class GetOccurenceAndActivitiesCompletedEventArgs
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
    ''' Outcome of GetOnlineProfilesByUsername as a String. Result applies no filtering of its own;
    ''' it only reads and converts results(0).
    ''' </summary>
    Public Class GetOnlineProfilesByUsernameCompletedEventArgs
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
    ''' Outcome of GetOnlineProfiles as a String. SaveOnlineProfiles also returns String, so loading
    ''' and saving report back in the same form.
    ''' </summary>
    Public Class GetOnlineProfilesCompletedEventArgs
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
    ''' Outcome of GetOwner as a String. After a cancelled call, Result throws, but UserState still
    ''' returns the object passed in when the call was started.
    ''' </summary>
    Public Class GetOwnerCompletedEventArgs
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
    ''' Outcome of GetOwners as a String. Result returns one String, not a list, so any splitting
    ''' into separate owners is left to the caller.
    ''' </summary>
    Public Class GetOwnersCompletedEventArgs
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
    ''' Outcome of GetParentChildActivitiesSummary as a DataSet. Any relations between tables travel
    ''' inside the DataSet object, since this class only hands over the reference.
    ''' </summary>
    Public Class GetParentChildActivitiesSummaryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetPreviousVendorPriceLists as a String. GetPriceListDates next returns a
    ''' DataSet, so the caller has to handle these two price-list reads differently.
    ''' </summary>
    Public Class GetPreviousVendorPriceListsCompletedEventArgs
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
    ''' Outcome of GetPriceListDates as a DataSet. A boxed Date in results(0) fails the cast with
    ''' InvalidCastException, because only DataSet instances or Nothing get through.
    ''' </summary>
    Public Class GetPriceListDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of GetRedemptionData as a String. A boxed Byte 255 would come back as "255"; the
    ''' conversion formats every numeric primitive the same way.
    ''' </summary>
    Public Class GetRedemptionDataCompletedEventArgs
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
    ''' Outcome of GetRedemptionVendors as a String. Any elements at results(1) and beyond are
    ''' ignored by Result.
    ''' </summary>
    Public Class GetRedemptionVendorsCompletedEventArgs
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
    ''' Outcome of GetRescissionByID as a String. The related SaveRecission class below spells the
    ''' word differently, so a search for one spelling misses the other.
    ''' </summary>
    Public Class GetRescissionByIDCompletedEventArgs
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
    ''' Outcome of GetRetailItems as a fully qualified DataTable. SaveRetailItems below returns the
    ''' same type, so a saved table can be handled the same way as a loaded one.
    ''' </summary>
    Public Class GetRetailItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataTable)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of GetSanctionPointTotal as a String. A boxed Integer 12 in results(0) returns as
    ''' "12", so the handler must parse it, for example with Integer.TryParse, before any sum.
    ''' </summary>
    Public Class GetSanctionPointTotalCompletedEventArgs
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
    ''' Outcome of GetSavedMonitoringEventsWithUnAssessedViolations as a DataSet. Its Result works
    ''' exactly like the one in GetMonitoringEventsWithViolations above.
    ''' </summary>
    Public Class GetSavedMonitoringEventsWithUnAssessedViolationsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetScheduledMonitoringVisits as a String. The constructor is Friend, so handlers
    ''' never build one; they receive instances already built, holding whatever array was passed in.
    ''' </summary>
    Public Class GetScheduledMonitoringVisitsCompletedEventArgs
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
    ''' Outcome of GetSecondDenialLetterReturned as a String, with the same shape as
    ''' GetFirstDenialLetterReturned. SaveSecondDenialLetterReturned below also returns String.
    ''' </summary>
    Public Class GetSecondDenialLetterReturnedCompletedEventArgs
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
    ''' Outcome of GetSelectedVendorWithZone as a String. It has the same form as
    ''' GetAllVendorsWithZones, so reads of a single vendor and of many vendors both arrive as one
    ''' string.
    ''' </summary>
    Public Class GetSelectedVendorWithZoneCompletedEventArgs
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
    ''' Outcome of GetSubTabEventsFollowups as a DataSet. GetAllEventsFollowups above returns the
    ''' same type, so both can feed one DataSet-handling path.
    ''' </summary>
    Public Class GetSubTabEventsFollowupsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetValidVendorStamps as a String. A boxed Char such as "X"c would come back as
    ''' the one-character string "X".
    ''' </summary>
    Public Class GetValidVendorStampsCompletedEventArgs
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
    ''' Outcome of GetVendorAverageSales as a DataSet. Any figures stay inside the DataSet's
    ''' columns; this class converts only the outer object and never reads its contents.
    ''' </summary>
    Public Class GetVendorAverageSalesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetVendorClaimByID as a String. SaveVendorClaim below returns Object instead, so
    ''' reading a claim and saving one give different Result types.
    ''' </summary>
    Public Class GetVendorClaimByIDCompletedEventArgs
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
    ''' Outcome of GetVendorCollectionByID as a String, matching SaveVendorCollection below, which
    ''' also returns String.
    ''' </summary>
    Public Class GetVendorCollectionByIDCompletedEventArgs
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
    ''' Outcome of GetVendorFineByID as a String. SaveVendorFine returns Object instead, so a
    ''' handler cannot assume the save hands back the same form.
    ''' </summary>
    Public Class GetVendorFineByIDCompletedEventArgs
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
    ''' Outcome of GetVendorInvestigation as a String. It is the read-side counterpart of
    ''' SaveVendorInvestigation below, which returns the same type.
    ''' </summary>
    Public Class GetVendorInvestigationCompletedEventArgs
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
    ''' Outcome of GetVendorMonthlyAverageSales as a DataSet, using the same reference cast as
    ''' GetVendorAverageSales. Both an empty DataSet and Nothing pass the cast.
    ''' </summary>
    Public Class GetVendorMonthlyAverageSalesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of GetVendorOnlineApplicationParameters as a DataSet.
    ''' SetVendorOnlineApplicationParameters below returns Boolean, so reading and writing the
    ''' parameters report back in different types.
    ''' </summary>
    Public Class GetVendorOnlineApplicationParametersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetVendorSanctionPointsListItems, typed only as Object, so the handler has to
    ''' find out at run time what it received.
    ''' </summary>
    Public Class GetVendorSanctionPointsListItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary()
                ' CType to Object performs no conversion. Result returns whatever results(0)
                ' holds, including Nothing, and never raises InvalidCastException; all type checks
                ' fall to the handler.
                Return CType(Me.results(0), Object)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of GetVendorViolationReportData as a String. Like GetCMPsReportData and
    ''' GetDefaultFoodPackageReportData, it delivers its report data as a single string.
    ''' </summary>
    Public Class GetVendorViolationReportDataCompletedEventArgs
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
    ''' Outcome of GetViolationsAssociatedMonitoringEvents as a DataSet. The reference cast is the
    ''' only check, so a DataSet missing the expected tables is only discovered when the handler
    ''' indexes them.
    ''' </summary>
    Public Class GetViolationsAssociatedMonitoringEventsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetViolationsByClaimID as a DataSet, with the same handling as
    ''' GetViolationsByFineID below; both return the stored instance unchanged.
    ''' </summary>
    Public Class GetViolationsByClaimIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of GetViolationsByFineID as a DataSet. Besides the two exceptions from the error
    ''' check, a handler reading Result inside a Try block can also get InvalidCastException.
    ''' </summary>
    Public Class GetViolationsByFineIDCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetViolationSummaryByClass as a DataSet. Result returns the whole DataSet, so any
    ''' grouping must already be present in its contents; no processing happens here.
    ''' </summary>
    Public Class GetViolationSummaryByClassCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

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
    ''' Outcome of GetVoucherBatch as a String. SaveVoucherBatch below also returns String, so both
    ''' halves of the batch work read back as text.
    ''' </summary>
    Public Class GetVoucherBatchCompletedEventArgs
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
    ''' Outcome of GetVoucherReconciliation as a String. A boxed Boolean False in results(0) would
    ''' come back as the text "False".
    ''' </summary>
    Public Class GetVoucherReconciliationCompletedEventArgs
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
    ''' Outcome of GetZones as a DataSet. SaveVendorZones returns String, so a zone read and a zone
    ''' save need different handling.
    ''' </summary>
    Public Class GetZonesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), DataSet)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of HasAppVendorRecord as a Boolean. Nothing in results(0) becomes False, so "no
    ''' answer" and a real negative look the same to the handler.
    ''' </summary>
    Public Class HasAppVendorRecordCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                ' A boxed Integer 1 converts to True and 0 to False. A boxed Double 0.0 also gives
                ' False, and any non-zero Double gives True.
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of IsCorporateParentZonesUse as a String, not a Boolean. A boxed True in results(0)
    ''' would come back as the text "True", which the handler must compare or parse itself.
    ''' </summary>
    Public Class IsCorporateParentZonesUseCompletedEventArgs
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
    ''' Outcome of IsRetailItemInUse as a String. An empty string is returned as it is; it is not
    ''' treated as False.
    ''' </summary>
    Public Class IsRetailItemInUseCompletedEventArgs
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
    ''' Outcome of IsServerAvailable as a String. A failed call makes Result throw
    ''' TargetInvocationException instead of returning text, so a failure has to be caught rather
    ''' than compared.
    ''' </summary>
    Public Class IsServerAvailableCompletedEventArgs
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
    ''' Outcome of MoveFollowup as a String. Nothing in results(0) comes back as Nothing, so calling
    ''' a String method on Result without a check can raise NullReferenceException.
    ''' </summary>
    Public Class MoveFollowupCompletedEventArgs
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
    ''' Outcome of SaveAbusesNoted as a String. It reports back in the same type as GetAbuse above.
    ''' </summary>
    Public Class SaveAbusesNotedCompletedEventArgs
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
    ''' Outcome of SaveCivilMoneyPenalty as a String, matching GetCivilMoneyPenaltyByID above.
    ''' </summary>
    Public Class SaveCivilMoneyPenaltyCompletedEventArgs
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
    ''' Outcome of SaveClaim, typed as Object with no conversion. The handler must cast Result
    ''' itself, and a wrong cast then raises InvalidCastException in the handler rather than in this
    ''' class.
    ''' </summary>
    Public Class SaveClaimCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Object)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of SaveComplianceBuyInvestigators as a fully qualified DataTable. It is the same
    ''' type as GetComplianceBuyInvestigators returns, so one table-handling path can serve both.
    ''' </summary>
    Public Class SaveComplianceBuyInvestigatorsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataTable)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of SaveComplianceBuyPackages as a Boolean. Nothing and the text "False" both convert
    ''' to False, so the handler sees the same value for either.
    ''' </summary>
    Public Class SaveComplianceBuyPackagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of SaveComplianceBuyParticipants as a DataTable, by reference cast. Nothing passes
    ''' through; any other type throws InvalidCastException.
    ''' </summary>
    Public Class SaveComplianceBuyParticipantsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataTable)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of SaveLogo as a String. The check runs inside the getter, so exceptions from Result
    ''' are thrown on whichever thread reads the property.
    ''' </summary>
    Public Class SaveLogoCompletedEventArgs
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
    ''' Outcome of SaveMonitorAreas as a String. It matches GetMonitorArea and DeleteMonitorArea
    ''' above, which also return String.
    ''' </summary>
    Public Class SaveMonitorAreasCompletedEventArgs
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
    ''' Outcome of SaveMonitorResources as a String. The private field is written only in the
    ''' constructor, so the array reference cannot be swapped through this class after construction.
    ''' </summary>
    Public Class SaveMonitorResourcesCompletedEventArgs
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
    ''' Outcome of SaveOnlineApplicationResponses as a String. SendOnlineApplication below also
    ''' returns String.
    ''' </summary>
    Public Class SaveOnlineApplicationResponsesCompletedEventArgs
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
    ''' Outcome of SaveOnlinePriceSurveyResponses as a String, matching SendOnlinePriceSurvey below.
    ''' </summary>
    Public Class SaveOnlinePriceSurveyResponsesCompletedEventArgs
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
    ''' Outcome of SaveOnlineProfiles as a String. Result is read-only, so a handler cannot replace
    ''' the value it carries.
    ''' </summary>
    Public Class SaveOnlineProfilesCompletedEventArgs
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
    ''' Outcome of SaveOnlyComplianceBuy as an Integer, the only Integer-typed class in this file.
    ''' </summary>
    Public Class SaveOnlyComplianceBuyCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' Visual Basic rules apply here. Nothing gives 0, and the string "12" gives 12. A
                ' boxed Double 2.5 rounds to even and gives 2, while 3.5 gives 4. A boxed Long
                ' 3000000000 raises OverflowException.
                Return CType(Me.results(0), Integer)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of SaveOwner as a String, the same type GetOwner returns.
    ''' </summary>
    Public Class SaveOwnerCompletedEventArgs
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
    ''' Outcome of SaveOwners as a String. The whole save reports back as one String, however many
    ''' owners it covered.
    ''' </summary>
    Public Class SaveOwnersCompletedEventArgs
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
    ''' Outcome of SaveRecission as a String. The class name is used as it stands, and that spelling
    ''' is what its completion event must refer to.
    ''' </summary>
    Public Class SaveRecissionCompletedEventArgs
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
    ''' Outcome of SaveRetailItems as a fully qualified DataTable. The reference cast returns the
    ''' stored instance, so changes the handler makes to it affect that same object.
    ''' </summary>
    Public Class SaveRetailItemsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataTable
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataTable)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of SaveSecondDenialLetterReturned as a String. A boxed Integer 0 in results(0) would
    ''' come back as "0", not as an empty string.
    ''' </summary>
    Public Class SaveSecondDenialLetterReturnedCompletedEventArgs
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
    ''' Outcome of SaveVendorClaim, typed as Object. Like SaveClaim, Result hands back results(0)
    ''' unconverted, so Nothing and every type reach the handler as they are.
    ''' </summary>
    Public Class SaveVendorClaimCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Object)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of SaveVendorCollection as a String. A cancelled save makes Result throw
    ''' InvalidOperationException, leaving the stored array unread.
    ''' </summary>
    Public Class SaveVendorCollectionCompletedEventArgs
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
    ''' Outcome of SaveVendorFine, typed as Object with no conversion. The handler must determine
    ''' the actual type, for example with TypeOf, before using it.
    ''' </summary>
    Public Class SaveVendorFineCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Object
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Object)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of SaveVendorInvestigation as a String. A failed save throws from Result with the
    ''' original error as the InnerException.
    ''' </summary>
    Public Class SaveVendorInvestigationCompletedEventArgs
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
    ''' Outcome of SaveVendorZones as a String, while GetZones returns a DataSet. The save therefore
    ''' reports a summary value, not the zone data.
    ''' </summary>
    Public Class SaveVendorZonesCompletedEventArgs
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
    ''' Outcome of SaveVoucherBatch as a String. A boxed Short 5 would come back as "5"; every
    ''' numeric primitive is formatted as its digits.
    ''' </summary>
    Public Class SaveVoucherBatchCompletedEventArgs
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
    ''' Outcome of Search as a String. Any result set comes back in one piece, and it is up to the
    ''' caller to break it into individual hits.
    ''' </summary>
    Public Class SearchCompletedEventArgs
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
    ''' Outcome of SendInvitationToApplyOnline as a String. The UserState passed at the start is
    ''' available even when Result throws, which helps match a failure to the invitation that caused
    ''' it.
    ''' </summary>
    Public Class SendInvitationToApplyOnlineCompletedEventArgs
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
    ''' Outcome of SendOnlineApplication as a String. Nothing in results(0) is returned as Nothing,
    ''' not as an empty string.
    ''' </summary>
    Public Class SendOnlineApplicationCompletedEventArgs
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
    ''' Outcome of SendOnlinePriceSurvey as a String, paired with SaveOnlinePriceSurveyResponses
    ''' above, which uses the same type.
    ''' </summary>
    Public Class SendOnlinePriceSurveyCompletedEventArgs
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
    ''' Outcome of SetVendorOnlineApplicationParameters as a Boolean. The string "True" in
    ''' results(0) parses to True, while "1" or "yes" take the number path or fail, so only Boolean
    ''' or numeric values are predictable here.
    ''' </summary>
    Public Class SetVendorOnlineApplicationParametersCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of SubmitEmailJob as a String. Result reports only what the call returned in
    ''' results(0); it carries no separate status field.
    ''' </summary>
    Public Class SubmitEmailJobCompletedEventArgs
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
    ''' Outcome of TransmitEBTVendorFile as a String. If results holds no elements after a
    ''' successful call, Result raises IndexOutOfRangeException.
    ''' </summary>
    Public Class TransmitEBTVendorFileCompletedEventArgs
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
    ''' Outcome of UpdateComplianceBuyPackages as a Boolean, with the same conversion as the Save
    ''' and Delete ComplianceBuyPackages classes. A boxed 0 gives False and any other number gives
    ''' True.
    ''' </summary>
    Public Class UpdateComplianceBuyPackagesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Boolean
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), Boolean)
            End Get
        End Property

    End Class

    ''' <summary>
    ''' Outcome of UpdateMonitorAreaData as a String, the same type GetMonitorAreaData returns.
    ''' </summary>
    Public Class UpdateMonitorAreaDataCompletedEventArgs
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
    ''' Outcome of VendorEventReassign as a String. A failed reassignment call surfaces as
    ''' TargetInvocationException from Result, not as a special string value.
    ''' </summary>
    Public Class VendorEventReassignCompletedEventArgs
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
    ''' Outcome of VendorQuickSearch as a String, with the same shape as Search above; both return
    ''' their whole result as one string.
    ''' </summary>
    Public Class VendorQuickSearchCompletedEventArgs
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
    ''' Outcome of VendorReportBenefitsRedeemed as a String. The report content is passed through
    ''' unchanged apart from the string conversion of results(0).
    ''' </summary>
    Public Class VendorReportBenefitsRedeemedCompletedEventArgs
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
    ''' Outcome of VendorReportPeerGroupPriceOverride as a String, with exactly the same structure
    ''' as VendorReportPeerGroupPricing below.
    ''' </summary>
    Public Class VendorReportPeerGroupPriceOverrideCompletedEventArgs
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
    ''' Outcome of VendorReportPeerGroupPricing as a String. Like every class in this file, it
    ''' throws on error or cancellation before converting results(0).
    ''' </summary>
    Public Class VendorReportPeerGroupPricingCompletedEventArgs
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

End Namespace
