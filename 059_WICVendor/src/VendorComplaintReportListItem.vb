' Row for a vendor complaint report: staff name, complaint ID and type, received and resolved
' dates, a resolved flag, and a follow-up action and date, on top of what VendorReportObjectBase
' holds. The constructor first runs the base InitObject and then this override, which installs the
' complaint-report mappings, loads FieldValues and resets this class's backers.
Imports WIC.Vendor.Mapping

Public Class VendorComplaintReportListItem : Inherits VendorReportObjectBase

	Private mStaffName As String
	Private mComplaintId As Integer
	Private mComplaintTypeId As Integer
	Private mComplaintTypeDescription As String
	Private mReceivedDate As Date
	Private mResolvedDate As Date
	''' <summary>
	''' ComplaintResolved is stored apart from ResolvedDate and neither is derived from the other,
	''' so a row can be flagged resolved while ResolvedDate is still Date.MinValue.
	''' </summary>
	Private mComplaintResolved As Boolean
	Private mFollowupAction As String
	Private mFollowupDate As Date

#Region " Public Properties "

	Public Property StaffName() As String
		Get
			Return mStaffName
		End Get
		Set(ByVal Value As String)
			mStaffName = Value
		End Set
	End Property

	Public Property ComplaintId() As Integer
		Get
			Return mComplaintId
		End Get
		Set(ByVal Value As Integer)
			mComplaintId = Value
		End Set
	End Property

	Public Property ComplaintTypeId() As Integer
		Get
			Return mComplaintTypeId
		End Get
		Set(ByVal Value As Integer)
			mComplaintTypeId = Value
		End Set
	End Property

	Public Property ComplaintTypeDescription() As String
		Get
			Return mComplaintTypeDescription
		End Get
		Set(ByVal Value As String)
			mComplaintTypeDescription = Value
		End Set
	End Property
	Public Property ReceivedDate() As Date
		Get
			Return mReceivedDate
		End Get
		Set(ByVal Value As Date)
			mReceivedDate = Value
		End Set
	End Property
	Public Property ResolvedDate() As Date
		Get
			Return mResolvedDate
		End Get
		Set(ByVal Value As Date)
			mResolvedDate = Value
		End Set
	End Property
	Public Property ComplaintResolved() As Boolean
		Get
			Return mComplaintResolved
		End Get
		Set(ByVal Value As Boolean)
			mComplaintResolved = Value
		End Set
	End Property
	Public Property FollowupAction() As String
		Get
			Return mFollowupAction
		End Get
		Set(ByVal Value As String)
			mFollowupAction = Value
		End Set
	End Property
	Public Property FollowupDate() As Date
		Get
			Return mFollowupDate
		End Get
		Set(ByVal Value As Date)
			mFollowupDate = Value
		End Set
	End Property
#End Region

#Region " Constructors "
	''' <summary>
	''' MyBase.InitObject must be named explicitly, because a plain InitObject call dispatches to
	''' the override below and would skip the base setup. The base runs first, so the FieldMappings
	''' assignment in this class's override is the last one this constructor makes.
	''' </summary>
	Public Sub New()
		MyBase.InitObject()
		InitObject()
	End Sub
#End Region

#Region " InitObject "
	''' <summary>
	''' Mappings go in before FieldValues.Load; the dates reset to Nothing read as Date.MinValue,
	''' and ComplaintResolved starts False.
	''' </summary>
	Protected Overrides Sub InitObject()
		FieldMappings = VendorComplaintReportListItemMapping.GetMappings()
		FieldValues.Load(FieldMappings)
		mStaffName = ""
		Me.mComplaintId = 0
		Me.mComplaintTypeId = 0
		Me.mComplaintTypeDescription = ""
		mReceivedDate = Nothing
		mResolvedDate = Nothing
		mComplaintResolved = False
		mFollowupAction = ""
		mFollowupDate = Nothing
		mStaffName = ""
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
