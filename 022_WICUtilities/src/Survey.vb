''' <summary>
''' Holds a survey's id, title, start and end dates, and create/modify audit stamps behind plain
''' get/set properties with no checks, so nothing here compares EndDate with StartDate. The
''' constructor runs InitObject, which sets the id to 0, the strings to String.Empty and every date
''' to Nothing, which for DateTime means DateTime.MinValue. Unlike classes such as ServiceSite,
''' InitObject here assigns no FieldMappings and loads no FieldValues. mStartDate and mEndDate are
''' declared together on one line but are separate fields.
''' </summary>
Public Class Survey
  Inherits DRALENIA.BPDS.BusinessObject


#Region " Fields "

  Private mSurveyId As Integer
  Private mTitle As String
  Private mStartDate, mEndDate As DateTime
  Private mCreateUserId As String
  Private mCreateDate As DateTime
  Private mModifyUserId As String
  Private mModifyDate As DateTime

#End Region

#Region " Properties "

  Public Property SurveyId() As Integer
    Get
      Return mSurveyId
    End Get
    Set(ByVal Value As Integer)
      mSurveyId = Value
    End Set
  End Property

  Public Property Title() As String
    Get
      Return mTitle
    End Get
    Set(ByVal Value As String)
      mTitle = Value
    End Set
  End Property

  Public Property StartDate() As DateTime
    Get
      Return mStartDate
    End Get
    Set(ByVal Value As DateTime)
      mStartDate = Value
    End Set
  End Property

  Public Property EndDate() As DateTime
    Get
      Return mEndDate
    End Get
    Set(ByVal Value As DateTime)
      mEndDate = Value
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

  Protected Overrides Sub InitObject()
    mSurveyId = 0
    mTitle = String.Empty
    mStartDate = Nothing
    mEndDate = Nothing
    mCreateUserId = String.Empty
    mCreateDate = Nothing
    mModifyUserId = String.Empty
    mModifyDate = Nothing
  End Sub


  Public Overrides Sub Verify()
  End Sub

#End Region

End Class
