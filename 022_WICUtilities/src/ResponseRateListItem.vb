' Carries one row of response-rate figures for an agency and service site: English, Spanish and
' total answer counts, with matching percentage values held as strings. The constructor runs
' InitObject. InitObject attaches the ResponseRateListItemMapping set, loads FieldValues from it,
' then resets every field, so a new item reads zero counts and empty strings instead of Nothing.
Imports WIC.Utilities.Mapping

Public Class ResponseRateListItem
  Inherits DRALENIA.BPDS.BusinessObject

#Region " Fields "

  Private mEnglishCount As Integer
  Private mSpanishCount As Integer
  Private mTotalAnswers As Integer
  Private mEnglishPercent As String
  Private mSpanishPercent As String
  Private mTotalPercent As String
  Private mAgencyId As String
  Private mServiceSiteId As String

#End Region

#Region " Properties "

  ''' <summary>
  ''' These properties have no access modifier, which in Visual Basic makes them Public.
  ''' </summary>
  Property EnglishCount() As Integer
    Get
      Return mEnglishCount
    End Get
    Set(ByVal Value As Integer)
      mEnglishCount = Value
    End Set
  End Property

  Property SpanishCount() As Integer
    Get
      Return mSpanishCount
    End Get
    Set(ByVal Value As Integer)
      mSpanishCount = Value
    End Set
  End Property

  Property TotalAnswers() As Integer
    Get
      Return mTotalAnswers
    End Get
    Set(ByVal Value As Integer)
      mTotalAnswers = Value
    End Set
  End Property

  ''' <summary>
  ''' The percent values are strings, so no arithmetic is done on them here and TotalAnswers is not
  ''' checked against the two counts.
  ''' </summary>
  Property EnglishPercent() As String
    Get
      Return mEnglishPercent
    End Get
    Set(ByVal Value As String)
      mEnglishPercent = Value
    End Set
  End Property

  Property SpanishPercent() As String
    Get
      Return mSpanishPercent
    End Get
    Set(ByVal Value As String)
      mSpanishPercent = Value
    End Set
  End Property

  Property TotalPercent() As String
    Get
      Return mTotalPercent
    End Get
    Set(ByVal Value As String)
      mTotalPercent = Value
    End Set
  End Property

  Property AgencyId() As String
    Get
      Return mAgencyId
    End Get
    Set(ByVal Value As String)
      mAgencyId = Value
    End Set
  End Property

  Property ServiceSiteId() As String
    Get
      Return mServiceSiteId
    End Get
    Set(ByVal Value As String)
      mServiceSiteId = Value
    End Set
  End Property

#End Region

#Region " Constructors/Destructors "

  Public Sub New()
    InitObject()
  End Sub

#End Region

#Region " Initialization "

  ''' <summary>
  ''' The field resets come after FieldValues.Load, so these private defaults are what the
  ''' properties return after construction.
  ''' </summary>
  Protected Overrides Sub InitObject()
    FieldMappings = ResponseRateListItemMapping.GetMappings
    FieldValues.Load(FieldMappings)

    mEnglishCount = 0
    mSpanishCount = 0
    mTotalAnswers = 0

    mEnglishPercent = ""
    mSpanishPercent = ""
    mTotalPercent = ""

    mAgencyId = ""
    mServiceSiteId = ""
  End Sub

#End Region

#Region " Validation "

  Public Overrides Sub Verify()

  End Sub

#End Region

End Class
