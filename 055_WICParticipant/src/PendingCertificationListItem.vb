' Describes one pending certification for a list. It adds certification start, appointment and
' application dates, an incomplete reason, and service site and agency names to the household
' address data inherited from HouseholdAddressLabel. The constructor runs InitObject, which loads
' this class's field mappings. InitObject then blanks this class's own fields and the inherited
' name, address, status, site and phone properties.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS

#Region "PendingCertificationListItem"
<Serializable()> _
Public Class PendingCertificationListItem
	Inherits HouseholdAddressLabel

	Private mCertStartDate As DateTime
	Public Property CertStartDate() As DateTime
		Get
			Return mCertStartDate
		End Get
		Set(ByVal oCertStartDate As DateTime)
			mCertStartDate = oCertStartDate
		End Set
	End Property

	Private mAppointmentDate As DateTime
	Public Property AppointmentDate() As DateTime
		Get
			Return mAppointmentDate
		End Get
		Set(ByVal Value As DateTime)
			mAppointmentDate = Value
		End Set
	End Property

	Private mInCompleteReason As String
	Public Property InCompleteReason() As String
		Get
			Return mInCompleteReason
		End Get
		Set(ByVal Value As String)
			mInCompleteReason = Value
		End Set
	End Property

	Private mApplicationDate As DateTime
	Public Property ApplicationDate() As DateTime
		Get
			Return mApplicationDate
		End Get
		Set(ByVal Value As DateTime)
			mApplicationDate = Value
		End Set
	End Property


	Private mServiceSiteName As String
	Public Property ServiceSiteName() As String
		Get
			Return mServiceSiteName
		End Get
		Set(ByVal Value As String)
			mServiceSiteName = Value
		End Set
	End Property

	Private mAgencyId As String
	Public Property AgencyId() As String
		Get
			Return mAgencyId
		End Get
		Set(ByVal Value As String)
			mAgencyId = Value
		End Set
	End Property


	Private mAgencyName As String
	Public Property AgencyName() As String
		Get
			Return mAgencyName
		End Get
		Set(ByVal Value As String)
			mAgencyName = Value
		End Set
	End Property

	Public Sub New()
		' Me.InitObject runs the override below.
		Me.InitObject()
	End Sub

	Protected Overrides Sub InitObject()
		' This assignment overwrites whatever FieldMappings held before. FieldValues.Load must
		' follow it so that it loads this class's set.
		Me.FieldMappings = Mapping.PendingCertificationListItemMapping.GetMappings

		FieldValues.Load(Me.FieldMappings)


		' ApplicationDate is not assigned here. As a DateTime it still starts at Date.MinValue,
		' the same empty value the other dates get.
		mCertStartDate = Date.MinValue
		mAppointmentDate = Date.MinValue
		mInCompleteReason = String.Empty
		mServiceSiteName = String.Empty
		' Inherited values go through their property setters rather than fields, so any logic in
		' those setters runs here too.
		Me.HouseholdId = String.Empty
		Me.StateWicId = ""
		Me.Address = ""
		Me.State = ""
		Me.Zip = ""
		Me.City = ""
		Me.FirstName = ""
		Me.MiddleInitial = ""
		Me.LastName = ""
		Me.WicStatus = ""
		Me.ServiceSiteId = ""
		Me.TelephoneNo = ""
		mAgencyId = ""
		mAgencyName = ""
	End Sub

	Public Overrides Sub Verify()
	End Sub

End Class

<Serializable()> _
Public Class PendingCertificationListItems
	Inherits BusinessObjectCollection

	Public Shadows Default Property Item(ByVal index As Integer) As PendingCertificationListItem
		Get
			Return CType(MyBase.Item(index), PendingCertificationListItem)
		End Get
		Set(ByVal Value As PendingCertificationListItem)
			MyBase.Item(index) = Value
		End Set
	End Property

End Class
#End Region
