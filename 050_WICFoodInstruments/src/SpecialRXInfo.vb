'wrapper class used to store Special RX Info during data entry in 
'the checklist. Note this infor is passed to the Food Item so that if item
'is changed the Special RX info carries along. The collections are NOT copied
Public Class SpecialRXInfo
    Private mStartDate As Date
    Private mEndDate As Date
    Private mReasonCodes As FoodPrescriptionItemReasons
    Private mReasonGivenVerbally As Boolean
    Private mPhysicansName As String

    Public Property StartDate() As Date
        Get
            Return mStartDate
        End Get
        Set(ByVal Value As Date)
            mStartDate = Value
        End Set
    End Property

    Public Property EndDate() As Date
        Get
            Return mEndDate
        End Get
        Set(ByVal Value As Date)
            mEndDate = Value
        End Set
    End Property

    Public Property ReasonCodes() As FoodPrescriptionItemReasons
        Get
            Return mReasonCodes
        End Get
        Set(ByVal Value As FoodPrescriptionItemReasons)
            mReasonCodes = Value
        End Set
    End Property
    Public Property ReasonGivenVerbally() As Boolean
        Get
            Return mReasonGivenVerbally
        End Get
        Set(ByVal Value As Boolean)
            mReasonGivenVerbally = Value
        End Set
    End Property
    Public Property PhysicansName() As String
        Get
            Return mPhysicansName
        End Get
        Set(ByVal Value As String)
            mPhysicansName = Value
        End Set
    End Property
    ''' <summary>
    ''' Leaves ReasonCodes as Nothing and both dates at Date.MinValue; callers reading ReasonCodes
    ''' must check for Nothing.
    ''' </summary>
    Public Sub New()
        'empty
    End Sub
    Public Sub New(ByVal fpi As FoodPrescriptionItem)
        ' fpi must not be Nothing; reading its first member would throw NullReferenceException.
        With fpi
            mStartDate = .SpecialRxStartDate
            mEndDate = .SpecialRxEndDate
            mPhysicansName = .PhysicansName
            mReasonGivenVerbally = .ReasonGivenVerbally
        End With
        ' A new collection is always created, so ReasonCodes is never Nothing here, even when fpi
        ' has no reasons.
        mReasonCodes = New FoodPrescriptionItemReasons
        If fpi.ReasonCodes IsNot Nothing Then
            For Each rCode As FoodPrescriptionItemReason In fpi.ReasonCodes
                ' Adding or removing reasons on fpi later does not change this list; each entry is
                ' what rCode.Copy returns.
                mReasonCodes.Add(rCode.Copy)
            Next
        End If
    End Sub
End Class
