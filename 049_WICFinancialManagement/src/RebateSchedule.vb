Imports DRALENIA.BPDS

''' <summary>
''' One rebate schedule of a supplier's agreement (a row of REBATESCHEDULE): the date from which
''' its adjusted agreement items and prescriptions apply. ScheduleId is generated on insert.
''' </summary>
Public Class RebateSchedule
	Inherits BusinessObject

#Region "Constructors"
	''' <summary> Constructor. </summary>
	Public Sub New()
		' Init object
		InitObject()
	End Sub
#End Region

#Region "Properties"
	Private mSupplierId As Integer = 0
	Public Property SupplierId() As Integer
		Get
			Return mSupplierId
		End Get
		Set(ByVal value As Integer)
			mSupplierId = value
		End Set
	End Property

	Private mAgreementId As Integer = 0
	Public Property AgreementId() As Integer
		Get
			Return mAgreementId
		End Get
		Set(ByVal value As Integer)
			mAgreementId = value
		End Set
	End Property

	Private mScheduleId As Integer = 0
	Public Property ScheduleId() As Integer
		Get
			Return mScheduleId
		End Get
		Set(ByVal value As Integer)
			mScheduleId = value
		End Set
	End Property

	Private mAdjustmentEffectiveDate As Date = Nothing
	Public Property AdjustmentEffectiveDate() As Date
		Get
			Return mAdjustmentEffectiveDate
		End Get
		Set(ByVal value As Date)
			mAdjustmentEffectiveDate = value
		End Set
	End Property
#End Region

#Region "Methods"
	''' <summary> Initializes all fields for a new object with default values </summary>
	Protected Overrides Sub InitObject()
		' Set up the properties
		Me.FieldMappings = Mapping.RebateScheduleMapping.GetMappings()
		Me.FieldValues.Load(FieldMappings)

		mSupplierId = 0
		mAgreementId = 0
		mScheduleId = 0
		mAdjustmentEffectiveDate = Nothing
	End Sub

	Public Overrides Sub Verify()
	End Sub
#End Region

End Class
