' Records a tally of staff work for one user: a date, a task type, the agency and service site, a
' count of occurrences, and create/modify audit stamps. Shared integer codes name the kinds of
' task, while Type itself is held as a String. The constructor runs InitObject, which attaches the
' StaffTaskMapping set, loads FieldValues from it and then resets the private fields.
Imports WIC.Utilities.Mapping

Public Class StaffTask
  Inherits DRALENIA.BPDS.BusinessObject

  Private mUserId As String
  Private mOccuredOn As Date
  Private mType As String
  Private mAgencyId As String
  Private mServiceSiteId As String
  Private mOccurances As Integer
  Private mCreateUserId As String
  Private mCreateDate As DateTime
  Private mModifyUserId As String
  Private mModifyDate As DateTime

  ''' <summary>
  ''' The task codes run 1 through 15 with no gaps or repeats, but they are not declared in numeric
  ''' order (CertificationsCompleted and ChecksIssued are 10 and 11). They are Shared fields rather
  ''' than constants, so every StaffTask shares one assignable value for each.
  ''' </summary>
  Public Shared AppointmentsGroupClasses As Integer = 1
  Public Shared CertificationsCompleted As Integer = 10
  Public Shared ChecksIssued As Integer = 11
  Public Shared DemographicsUpdated As Integer = 2
  Public Shared IncomeRecorded As Integer = 3
  Public Shared HeightWeight As Integer = 4
  Public Shared HealthInformation As Integer = 5
  Public Shared DietIntake As Integer = 6
  Public Shared FoodPrescription As Integer = 7
  Public Shared NutritionEducationRecorded As Integer = 8
  Public Shared ReferralContact As Integer = 9
  Public Shared Blood As Integer = 12
  Public Shared EBTAccountSetup As Integer = 13
  Public Shared EBTBenefitsIssued As Integer = 14
  Public Shared MidCertificationCompleted As Integer = 15

#Region " Properties "


  Public Property UserId() As String
    Get
      Return mUserId
    End Get
    Set(ByVal value As String)
      mUserId = value
    End Set
  End Property

  ''' <summary>
  ''' OccuredOn is a Date, the Visual Basic keyword for DateTime, and keeps whatever time part it is
  ''' given.
  ''' </summary>
  Public Property OccuredOn() As Date
    Get
      Return mOccuredOn
    End Get
    Set(ByVal value As Date)
      mOccuredOn = value
    End Set
  End Property

  Public Property Type() As String
    Get
      Return mType
    End Get
    Set(ByVal value As String)
      mType = value
    End Set
  End Property

  Public Property AgencyId() As String
    Get
      Return mAgencyId
    End Get
    Set(ByVal value As String)
      mAgencyId = value
    End Set
  End Property

  Public Property ServiceSiteId() As String
    Get
      Return mServiceSiteId
    End Get
    Set(ByVal value As String)
      mServiceSiteId = value
    End Set
  End Property

  Property Occurances() As Integer
    Get
      Return mOccurances
    End Get
    Set(ByVal Value As Integer)
      mOccurances = Value
    End Set
  End Property

  Public Property CreateUserId() As String
    Get
      Return mCreateUserId
    End Get
    Set(ByVal value As String)
      mCreateUserId = value
    End Set
  End Property

  Public Property CreateDate() As DateTime
    Get
      Return mCreateDate
    End Get
    Set(ByVal Value As DateTime)
      mCreateDate = Value
    End Set
  End Property

  Public Property ModifyUserId() As String
    Get
      Return mModifyUserId
    End Get
    Set(ByVal value As String)
      mModifyUserId = value
    End Set
  End Property

  Public Property ModifyDate() As DateTime
    Get
      Return mModifyDate
    End Get
    Set(ByVal Value As DateTime)
      mModifyDate = Value
    End Set
  End Property

#End Region

#Region " Constructors/Destructors "

  Public Sub New()
    InitObject()
  End Sub

#End Region

#Region " Methods "

  ''' <summary>
  ''' After the mapping set is loaded, the private fields are reset. mUserId and mOccuredOn are not
  ''' reset, so they keep Nothing and Date.MinValue until set.
  ''' </summary>
  Protected Overrides Sub InitObject()
    FieldMappings = StaffTaskMapping.GetMappings()
    FieldValues.Load(FieldMappings)
    mAgencyId = ""
    mOccurances = 0
    mServiceSiteId = ""
    mType = ""
    mCreateUserId = ""
    ' Nothing assigned to a DateTime stores DateTime.MinValue, which is what CreateDate and
    ' ModifyDate read on a new task.
    mCreateDate = Nothing
    mModifyUserId = ""
    mModifyDate = Nothing
  End Sub

  Public Overrides Sub Verify()
  End Sub

#End Region

End Class
