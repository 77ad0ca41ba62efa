' Represents one returned check and a typed list of such checks. A check holds its food
' instrument, issue and printed dates, original and adjusted pay amounts, a denial reason code and
' a serial number. The constructor calls InitObject, which installs the column mappings into the
' inherited FieldMappings and FieldValues and then resets each backing field. ReturnedChecks is
' the collection type that ReturnedCheckBundle holds in its Checks property.
Imports DRALENIA.BPDS.Base


''' <summary>
''' Business Object class for ReturnedCheck
''' </summary>
Public Class ReturnedCheck
	Inherits DRALENIA.BPDS.BusinessObject


#Region " Variable Declaration "
	''' <summary>
	''' Shares its name with ReturnedCheckBundle.ReturnedFIBundleId, but nothing in this class
	''' checks that the two agree.
	''' </summary>
	Private mReturnedFIBundleId As Integer
	Private mFoodIntrumentId As Integer
	Private mIssueDate As Date
	Private mPrintedFDTU As Date
	''' <summary>
	''' The original and adjusted amounts are kept separately. Setting one never changes the other,
	''' and both start at 0.
	''' </summary>
	Private mOriginalPayAmount As Decimal
	Private mAdjustedPayAmount As Decimal
	''' <summary>
	''' Codes are stored exactly as given; Verify places no limits on their values.
	''' </summary>
	Private mReasonDeniedCode As String
	Private mUpdateRecordCode As String
	Private mCreateUserId As String
	Private mCreateDate As Date
       Private mModifyUserId As String
       Private mModifyDate As Date
       Private mSerialNumber As String
#End Region

#Region " Properties "
       Public Property ReturnedFIBundleId() As Integer
           Get
               Return mReturnedFIBundleId
           End Get
           Set(ByVal Value As Integer)
               mReturnedFIBundleId = Value
           End Set
       End Property


       Public Property FoodIntrumentId() As Integer
		Get
			Return mFoodIntrumentId
		End Get
		Set(ByVal Value As Integer)
			mFoodIntrumentId = Value
		End Set
	End Property

	Public Property IssueDate() As Date
		Get
			Return mIssueDate
		End Get
		Set(ByVal Value As Date)
			mIssueDate = Value
		End Set
	End Property

	Public Property PrintedFDTU() As Date
		Get
			Return mPrintedFDTU
		End Get
		Set(ByVal Value As Date)
			mPrintedFDTU = Value
		End Set
	End Property

	Public Property OriginalPayAmount() As Decimal
		Get
			Return mOriginalPayAmount
		End Get
		Set(ByVal Value As Decimal)
			Me.mOriginalPayAmount = Value
		End Set
	End Property

	Public Property AdjustedPayAmount() As Decimal
		Get
			Return mAdjustedPayAmount
		End Get
		Set(ByVal Value As Decimal)
			Me.mAdjustedPayAmount = Value
		End Set
	End Property

	Public Property ReasonDeniedCode() As String
		Get
			Return mReasonDeniedCode
		End Get
		Set(ByVal Value As String)
			mReasonDeniedCode = Value
		End Set
	End Property

	Public Property UpdateRecordCode() As String
		Get
			Return mUpdateRecordCode
		End Get
		Set(ByVal Value As String)
			mUpdateRecordCode = Value
		End Set
	End Property

	Public Property CreateUserId() As String
		Get
			Return mCreateUserId
		End Get
		Set(ByVal Value As String)
			mCreateUserId = Value
		End Set
	End Property

	Public Property CreateDate() As Date
		Get
			Return mCreateDate
		End Get
		Set(ByVal Value As Date)
			mCreateDate = Value
		End Set
	End Property

	Public Property ModifyUserId() As String
		Get
			Return mModifyUserId
		End Get
		Set(ByVal Value As String)
			mModifyUserId = Value
		End Set
	End Property

       Public Property ModifyDate() As Date
           Get
               Return mModifyDate
           End Get
           Set(ByVal Value As Date)
               mModifyDate = Value
           End Set
       End Property

       Public Property SerialNumber() As String
           Get
               Return mSerialNumber
           End Get
           Set(ByVal value As String)
               mSerialNumber = value
           End Set
       End Property

#End Region

#Region " Initialization "

	Sub New()
		' Running InitObject here means a new check has its mappings loaded and its fields reset
		' before any property is read.
		InitObject()
       End Sub


       Protected Overrides Sub InitObject()
           ' Assigned before FieldValues.Load, which receives these mappings as its argument.
           FieldMappings = Mapping.ReturnedCheckMapping.GetMappings()
           FieldValues.Load(FieldMappings)
           ' Nothing yields type defaults: 0 for the IDs and both amounts, and the minimum Date
           ' value for the four dates.
           mReturnedFIBundleId = Nothing
           mFoodIntrumentId = Nothing
           mIssueDate = Nothing
           mPrintedFDTU = Nothing
           mOriginalPayAmount = Nothing
           mAdjustedPayAmount = Nothing
           ' Strings start empty instead of Nothing so callers can use them without a null check.
           mReasonDeniedCode = String.Empty
           mUpdateRecordCode = String.Empty
           mCreateUserId = ""
           mCreateDate = Nothing
           mModifyUserId = ""
           mModifyDate = Nothing
           mSerialNumber = ""
       End Sub

#End Region

#Region " Public Methods "

       ''' <summary>
       ''' No validation is done, so zero or negative amounts are accepted.
       ''' </summary>
       Public Overrides Sub Verify()

       End Sub

#End Region

   End Class

   Public Class ReturnedChecks
       Inherits DRALENIA.BPDS.BusinessObjectCollection

       Default Public Overloads Property Item(ByVal index As Integer) As ReturnedCheck
           Get
               ' Throws InvalidCastException if the element at this index is not a ReturnedCheck.
               Return DirectCast(MyBase.Item(index), WIC.Vendor.ReturnedCheck)
           End Get
           Set(ByVal Value As ReturnedCheck)
               MyBase.Item(index) = Value
           End Set
       End Property

   End Class
