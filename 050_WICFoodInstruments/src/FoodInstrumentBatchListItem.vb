Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Imports System


''' <summary>
''' One issued voucher row in a batch listing. Fields mirror the mapping file, and Date.MinValue
''' or an empty string stands for a value that is not set.
''' </summary>
<Serializable()> _
Public Class FoodInstrumentBatchListItem
    Inherits BusinessObject

    ' These are all of the field level variables that represent the fields
    ' defined in the mapping file.
    Private mFoodInstrumentId As Integer
    Private mBatchIssueId As Integer
    Private mSerialNo As String
    Private mIssuedDate As Date
    Private mLastUseDate As Date
    Private mStateWicId As String
    Private mHouseholdId As String
    Private mFoodInstrumentSetId As Integer
    Private mVoidedDate As Date
    Private mReportedStolenDate As Date
    Private mReportedLostDate As Date
    Private mPaidDate As Date
    Private mFoodInstrumentItems As New FoodInstrumentItems
    Private mDeliverySystemType As String
    Private mVoidReason As String
    Private mAddedDttm As Date

    Public Property FoodInstrumentSetId() As Integer
        Get
            Return mFoodInstrumentSetId
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentSetId = Value
        End Set
    End Property
    Public Property BatchIssueId() As Integer
        Get
            Return mBatchIssueId
        End Get
        Set(ByVal Value As Integer)
            mBatchIssueId = Value
        End Set
    End Property
    ''' <summary>
    ''' Accepts Nothing, and the getter returns the field as is, so callers that then iterate
    ''' the items get a NullReferenceException.
    ''' </summary>
    Public Property FoodInstrumentItems() As FoodInstrumentItems
        Get
            Return mFoodInstrumentItems
        End Get
        Set(ByVal Value As FoodInstrumentItems)
            mFoodInstrumentItems = Value
        End Set
    End Property
    ''' <summary>
    ''' Zero means not yet assigned, as set in InitObject.
    ''' </summary>
    Public Property FoodInstrumentId() As Integer
        Get
            Return mFoodInstrumentId
        End Get
        Set(ByVal Value As Integer)
            mFoodInstrumentId = Value
        End Set
    End Property
    Public Property SerialNumber() As String
        Get
            Return mSerialNo
        End Get
        Set(ByVal Value As String)
            mSerialNo = Value
        End Set
    End Property
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property
    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property
    Public Property LastUseDate() As Date
        Get
            Return mLastUseDate
        End Get
        Set(ByVal Value As Date)
            mLastUseDate = Value
        End Set
    End Property
    Public Property IssuedDate() As Date
        Get
            Return mIssuedDate
        End Get
        Set(ByVal Value As Date)
            mIssuedDate = Value
        End Set
    End Property
    Public Property VoidedDate() As Date
        Get
            Return mVoidedDate
        End Get
        Set(ByVal Value As Date)
            mVoidedDate = Value
        End Set
    End Property
    Public Property ReportedStolenDate() As Date
        Get
            Return mReportedStolenDate
        End Get
        Set(ByVal Value As Date)
            mReportedStolenDate = Value
        End Set
    End Property
    Public Property ReportedLostDate() As Date
        Get
            Return mReportedLostDate
        End Get
        Set(ByVal Value As Date)
            mReportedLostDate = Value
        End Set
    End Property

    Public Property PaidDate() As Date
        Get
            Return mPaidDate
        End Get
        Set(ByVal Value As Date)
            mPaidDate = Value
        End Set
    End Property

    Public Property DeliverySystemType() As String
        Get
            Return mDeliverySystemType
        End Get
        Set(ByVal value As String)
            mDeliverySystemType = value
        End Set
    End Property

    Public Property VoidReason() As String
        Get
            Return mVoidReason
        End Get
        Set(ByVal value As String)
            mVoidReason = value
        End Set
    End Property

    Public Property AddedDttm() As Date
        Get
            Return mAddedDttm
        End Get
        Set(ByVal value As Date)
            mAddedDttm = value
        End Set
    End Property

    ''' <summary>
    ''' All defaults come from InitObject, so a new item has no items and zero ids until it is
    ''' filled from data.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    ' Use this method to provide the field and value mappings for this object
    '     define the mappings using the MapField method of the mFieldValues object
    ' A field is any variable holding a property such as a name, ID, status code
    ' and must be a value type that can be represented in a string.
    ' A value is an actual value assigned to a field variable. 
    ' No business rules or validations should be implemented in this class.
    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before FieldValues.Load, which is given these
        ' mappings to build from.
        FieldMappings = Wic.FoodInstruments.Mapping.FoodInstrumentBatchListItemMapping.GetMappings

        ' You only have to run this line once to initialize a member collection. Thereafter, you can just call clear.
        ' If you add a member of a new status to the array, the collection is automatically initialized.
        FieldValues.Load(FieldMappings)
        ' Resets fields to their unset values. VoidedDate, ReportedStolenDate and
        ' ReportedLostDate are not reset here; on a new object they hold Date.MinValue as the
        ' Date default, but a repeated call keeps their earlier values.
        mFoodInstrumentId = 0
        mFoodInstrumentSetId = 0
        mBatchIssueId = 0
        ' Date.MinValue marks a date with no value; code testing IssuedDate, PaidDate or the
        ' other dates checks against it.
        mIssuedDate = Date.MinValue
        mLastUseDate = Date.MinValue
        mStateWicId = ""
        mHouseholdId = ""
        mSerialNo = ""
        mPaidDate = Date.MinValue
        mAddedDttm = Date.MinValue
        ' Replaces the items collection held before this call, so items added earlier are
        ' dropped rather than cleared in place.
        mFoodInstrumentItems = New FoodInstrumentItems
        mDeliverySystemType = ""
        mVoidReason = ""
    End Sub

    ' Use this method to add custom verification code for client side verification of the object
    ' You can use the DRALENIA.BPDS.Base.Validator object for most validations
    ' Use this method to implement all business rules involving the combination of more than one
    ' field in this object. e.g. If field x has a certain value, then fields y MUST have a 
    ' value. Field level validations cannot be included in this method.
    Public Overrides Sub Verify()
    End Sub


End Class
