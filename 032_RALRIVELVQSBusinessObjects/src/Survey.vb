' Survey record bound to VQSSURVEY through SurveyMapping, with one backing field per mapped
' column. The constructor runs InitObject, which takes a fresh mapping set, loads FieldValues from
' it and then resets every field to 0, to an empty string, or to Nothing for the two dates.
' SurveyId starts at 0; its mapping attaches a sequence value generator that is set for insert and
' whose output property is SurveyId.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
<Serializable()> _
Public Class Survey

  Inherits BusinessObject

#Region " Properties "

  Private mSurveyId As Integer
  ''' <summary>
  ''' The mapping declares a length of 7 for VISIBILITY.
  ''' </summary>
  Private mVisibility As String
  Private mCaption As String
  Private mClientEmailAddr As String
  ''' <summary>
  ''' Date is a value type, so an unset date is the default Date produced by Nothing, not a null
  ''' reference.
  ''' </summary>
  Private mExpirationDate As Date
  ''' <summary>
  ''' Mapped to the column PUBLISHEDDTTM rather than to a column named after the property.
  ''' </summary>
  Private mDttmPublished As Date
  ''' <summary>
  ''' Mapped as a one-character column.
  ''' </summary>
  Private mDeleteInd As String
  Private mExternalId As String
  ''' <summary>
  ''' Declared with length 4000, the longest string column of any mapping here.
  ''' </summary>
  Private mArchivePath As String
  Private mSurveyTypeCd As String

  Public Property SurveyId() As Integer
     Get
        Return mSurveyId
     End Get
     Set(ByVal Value As Integer)
        mSurveyId = Value
     End Set
  End Property

  Public Property Visibility() As String
     Get
        Return mVisibility
     End Get
     Set(ByVal Value As String)
        mVisibility = Value
     End Set
  End Property

  Public Property Caption() As String
     Get
        Return mCaption
     End Get
     Set(ByVal Value As String)
        mCaption = Value
     End Set
  End Property

  Public Property ClientEmailAddr() As String
     Get
        Return mClientEmailAddr
     End Get
     Set(ByVal Value As String)
        mClientEmailAddr = Value
     End Set
  End Property

  Public Property ExpirationDate() As Date
     Get
        Return mExpirationDate
     End Get
     Set(ByVal Value As Date)
        mExpirationDate = Value
     End Set
  End Property

  Public Property DttmPublished() As Date
     Get
        Return mDttmPublished
     End Get
     Set(ByVal Value As Date)
        mDttmPublished = Value
     End Set
  End Property

  Public Property DeleteInd() As String
     Get
        Return mDeleteInd
     End Get
     Set(ByVal Value As String)
        mDeleteInd = Value
     End Set
  End Property

  Public Property ExternalId() As String
     Get
        Return mExternalId
     End Get
     Set(ByVal Value As String)
        mExternalId = Value
     End Set
  End Property

  Public Property ArchivePath() As String
     Get
        Return mArchivePath
     End Get
     Set(ByVal Value As String)
        mArchivePath = Value
     End Set
  End Property

  Public Property SurveyTypeCd() As String
     Get
        Return mSurveyTypeCd
     End Get
     Set(ByVal Value As String)
        mSurveyTypeCd = Value
     End Set
  End Property

#End Region

#Region " Construction "

  Public Sub New()

     InitObject()

  End Sub

#End Region

#Region " InitObject "

  Protected Overrides Sub InitObject()

     ' The mappings are assigned first because FieldValues.Load receives them as its argument.
     FieldMappings = SurveyMapping.GetMappings()
     FieldValues.Load(FieldMappings)
     mSurveyId = 0
     mVisibility = ""
     mCaption = ""
     mClientEmailAddr = ""
     mExpirationDate = Nothing
     mDttmPublished = Nothing
     mDeleteInd = ""
     mExternalId = ""
     mArchivePath = ""
     mSurveyTypeCd = ""

  End Sub

#End Region

#Region " Verify "

  Public Overrides Sub Verify()
  End Sub

#End Region

End Class
