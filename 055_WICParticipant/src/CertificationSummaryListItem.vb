''' <summary>
''' Holds one certification's ID with its start, end and effective dates for a summary list.
''' InitObject installs this type's field mappings and loads FieldValues from them before zeroing
''' the ID and setting each date to Nothing.
''' </summary>
Public Class CertificationSummaryListItem
  Inherits DRALENIA.BPDS.BusinessObject

#Region " Fields "

  Private mCertificationId As Integer
  Private mEndDate As Date
  Private mStartDate As Date
  Private mCertEffectiveDate As Date


#End Region

#Region " Properties "

  Public Property CertificationId() As Integer
    Get
      Return mCertificationId
    End Get
    Set(ByVal Value As Integer)
      mCertificationId = Value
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
  Public Property StartDate() As Date
    Get
      Return mStartDate
    End Get
    Set(ByVal Value As Date)
      mStartDate = Value
    End Set
  End Property
  Public Property CertEffectiveDate() As Date
    Get
      Return mCertEffectiveDate
    End Get
    Set(ByVal Value As Date)
      mCertEffectiveDate = Value
    End Set
  End Property
#End Region

#Region " Constructors "

  Public Sub New()
    MyBase.New()
  End Sub

#End Region

#Region " Public Overridable Methods "

  Protected Overrides Sub InitObject()
    MyBase.FieldMappings = Mapping.CertificationSummaryListItemMapping.GetMappings()
    FieldValues.Load(FieldMappings)

    ' Nothing sets each Date to 1/1/0001 at midnight, so an unfilled item looks like certification
    ' 0 with placeholder dates.
    mCertificationId = 0
    mStartDate = Nothing
    mEndDate = Nothing
    mCertEffectiveDate = Nothing

  End Sub

#End Region

#Region " Base Verification Function "

  Public Overrides Sub Verify()

  End Sub

#End Region

End Class
