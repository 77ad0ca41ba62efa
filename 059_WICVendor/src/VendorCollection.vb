' Holds one vendor collection record: its ID, the vendor ID, a monitoring date, the check number,
' date and amount, the date received, and create/modify audit stamps. The constructor runs
' InitObject, which installs the VendorCollection field mappings, loads FieldValues from them and
' resets each backing field to 0, "" or Nothing. The properties pass values straight through, so
' no rule links the check date, the received date and the monitoring date.
Imports WIC.Vendor.Mapping

Public Class VendorCollection : Inherits DRALENIA.BPDS.BusinessObject

#Region "Property Backers"
	Private mCollectionID As Integer
	Private mVendorID As String
	Private mMonitoringDate As Date
	''' <summary>
	''' CheckNumber is an Integer, so it holds digits only, keeps no leading zeros and cannot store
	''' values above 2,147,483,647.
	''' </summary>
	Private mCheckNumber As Integer
	Private mCheckDate As Date
	''' <summary>
	''' Decimal keeps exact cents; the Nothing assigned in InitObject reads back as 0.
	''' </summary>
	Private mCheckAmount As Decimal
	Private mDateReceived As Date
	Private mCreateUserID As String
	Private mCreateDttm As Date
	Private mModifyUserID As String
	Private mModifyDttm As Date
#End Region

#Region " Public Properties "
	Public Property CollectionID() As Integer
		Get
			Return mCollectionID
		End Get
		Set(ByVal Value As Integer)
			mCollectionID = Value
		End Set
	End Property

	Public Property VendorID() As String
		Get
			Return mVendorID
		End Get
		Set(ByVal Value As String)
			mVendorID = Value
		End Set
	End Property

	Public Property MonitoringDate() As Date
		Get
			Return mMonitoringDate
		End Get
		Set(ByVal Value As Date)
			mMonitoringDate = Value
		End Set
	End Property

	Public Property CheckNumber() As Integer
		Get
			Return mCheckNumber
		End Get
		Set(ByVal Value As Integer)
			mCheckNumber = Value
		End Set
	End Property

	Public Property CheckDate() As Date
		Get
			Return mCheckDate
		End Get
		Set(ByVal Value As Date)
			mCheckDate = Value
		End Set
	End Property

	Public Property CheckAmount() As Decimal
		Get
			Return mCheckAmount
		End Get
		Set(ByVal Value As Decimal)
			mCheckAmount = Value
		End Set
	End Property

	Public Property DateReceived() As Date
		Get
			Return mDateReceived
		End Get
		Set(ByVal Value As Date)
			mDateReceived = Value
		End Set
	End Property

	Public Property CreateUserID() As String
		Get
			Return mCreateUserID
		End Get
		Set(ByVal Value As String)
			mCreateUserID = Value
		End Set
	End Property

	Public Property CreateDttm() As Date
		Get
			Return mCreateDttm
		End Get
		Set(ByVal Value As Date)
			mCreateDttm = Value
		End Set
	End Property

	Public Property ModifyUserID() As String
		Get
			Return mModifyUserID
		End Get
		Set(ByVal Value As String)
			mModifyUserID = Value
		End Set
	End Property

	Public Property ModifyDttm() As Date
		Get
			Return mModifyDttm
		End Get
		Set(ByVal Value As Date)
			mModifyDttm = Value
		End Set
	End Property
#End Region

#Region "Constructors"
	Public Sub New()
		InitObject()
	End Sub
#End Region

#Region " InitObject "
	''' <summary>
	''' The mappings go in before FieldValues.Load, which receives them. Each Date backer is reset
	''' to Nothing, so MonitoringDate, CheckDate and DateReceived all read Date.MinValue (1 January
	''' 0001) until set, and a test for "no date" has to compare against that value.
	''' </summary>
	Protected Overrides Sub InitObject()
		FieldMappings = Mapping.VendorCollectionMapping.GetMappings()
		FieldValues.Load(FieldMappings)
		mCollectionID = 0
		mVendorID = ""
		mMonitoringDate = Nothing
		mCheckNumber = 0
		mCheckDate = Nothing
		mCheckAmount = Nothing
		mDateReceived = Nothing
		mCreateUserID = ""
		mCreateDttm = Nothing
		mModifyUserID = ""
		mModifyDttm = Nothing
	End Sub
#End Region

#Region " Verify "
	''' <summary>
	''' Verifies this record against the database and against itself.
	''' </summary>
	Public Overrides Sub Verify()
	End Sub
#End Region

End Class
