' Extends the agency case load list item with clinic-level data: a service site ID and name plus
' integer totals for assigned, pregnant, child, infant, breastfeeding and non-breastfeeding case
' loads. Clinics joins the site ID and name into one display label. InitObject swaps in the clinic
' field mappings and resets every field declared in this class.
Imports WIC.Common
Public Class ClinicCaseLoadListItem
	Inherits AgencyCaseLoadListItem

#Region "Variables"

       Private mServicesiteId As String
       Private mTotalassignedcaseload As Integer
	Private mPregnantcaseload As Integer
	Private mChildcaseload As Integer
       Private mInfantcaseload As Integer
	Private mNonbreastfeedingcaseload As Integer
       Private mBreastfeedingcaseload As Integer

       'Clinic Admin Reports
       Private mServicesiteName As String

#End Region

#Region "Properties"

       Public Property ServicesiteId() As String
           Get
               Return mServicesiteId
           End Get
           Set(ByVal Value As String)
               mServicesiteId = Value
           End Set
       End Property

       Public Property ServicesiteName() As String
           Get
               Return mServicesiteName
           End Get
           Set(ByVal Value As String)
               mServicesiteName = Value
           End Set
       End Property

       Public Property Totalassignedcaseload() As Integer
		Get
			Return mTotalassignedcaseload
		End Get
           Set(ByVal Value As Integer)
			mTotalassignedcaseload = Value

		End Set
       End Property

       Public Property Pregnantcaseload() As Integer
           Get
               Return mPregnantcaseload
           End Get
           Set(ByVal Value As Integer)
               mPregnantcaseload = Value

           End Set
       End Property

       Public Property Childcaseload() As Integer
           Get
               Return mChildcaseload
           End Get
           Set(ByVal Value As Integer)
               mChildcaseload = Value

           End Set
       End Property
       Public Property Infantcaseload() As Integer
           Get
               Return mInfantcaseload
           End Get
           Set(ByVal Value As Integer)
               mInfantcaseload = Value

           End Set
       End Property

       Public Property Nonbreastfeedingcaseload() As Integer
           Get
               Return mNonbreastfeedingcaseload
           End Get
           Set(ByVal Value As Integer)
               mNonbreastfeedingcaseload = Value

           End Set
       End Property
       Public Property Breastfeedingcaseload() As Integer
           Get
               Return mBreastfeedingcaseload
           End Get
           Set(ByVal Value As Integer)
               mBreastfeedingcaseload = Value

           End Set
       End Property

       ''' <summary>
       ''' Joins the ID and name with a spaced hyphen, so ID 12 and name North give "12 - North".
       ''' Nothing in either part is treated as empty text, so two unset parts give " - ".
       ''' </summary>
       Public ReadOnly Property Clinics() As String
           Get
               Return mServicesiteId & " - " & mServicesiteName
           End Get
       End Property

#End Region

#Region "New"

       ''' <summary>
       ''' The constructor does no work of its own. The fields declared here are reset only when
       ''' InitObject runs; until then the strings are Nothing and the counts are 0.
       ''' </summary>
       Public Sub New()
		' None
	End Sub

	''' <summary>
	''' Replaces the mappings with Mapping.ClinicCaseLoadListItemMapping and resets only this
	''' class's fields; fields inherited from the agency item are not touched here.
	''' </summary>
	Protected Overrides Sub InitObject()
		FieldMappings = Mapping.ClinicCaseLoadListItemMapping.GetMappings()
		FieldValues.Load(FieldMappings)

		mServicesiteId = ""
		mTotalassignedcaseload = 0
		mPregnantcaseload = 0
		mChildcaseload = 0
		mInfantcaseload = 0
		mNonbreastfeedingcaseload = 0
		mBreastfeedingcaseload = 0
		mServicesiteName = ""
	End Sub

#End Region

#Region "Delegated Mapping Methods"

	''' <summary>
	''' Empty, so this class adds no validation.
	''' </summary>
	Public Overrides Sub Verify()
		' None
	End Sub
#End Region

#Region "Public Methods"
#End Region

   End Class
