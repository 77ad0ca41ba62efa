' One item row under a survey response, bound to VQSSURVEYRESPONSEITEM through
' SurveyResponseItemMapping. It carries both the parent SurveyResponseId and the SurveyId, plus
' type, tag and value strings and a read-only code. The constructor's InitObject installs a fresh
' mapping set, loads FieldValues from it and then resets every field to 0 or to an empty string.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

<Serializable()> _
Public Class SurveyResponseItem

   Inherits BusinessObject

#Region " Properties "

   Private mSurveyResponseItemId As Integer
   ''' <summary>
   ''' Links the item to its SurveyResponse row by id; the survey id is stored on the item as well.
   ''' </summary>
   Private mSurveyResponseId As Integer
   Private mSurveyId As Integer
   ''' <summary>
   ''' Mapped lengths: ResponseType 50, ResponseTag 255, ResponseValue 50 and ReadOnlyCd 3
   ''' characters.
   ''' </summary>
   Private mResponseType As String
   Private mResponseTag As String
   ''' <summary>
   ''' The value is kept as a string whatever the response type.
   ''' </summary>
   Private mResponseValue As String
   Private mReadOnlyCd As String

   Public Property SurveyResponseItemId() As Integer
      Get
         Return mSurveyResponseItemId
      End Get
      Set(ByVal Value As Integer)
         mSurveyResponseItemId = Value
      End Set
   End Property

   Public Property SurveyResponseId() As Integer
      Get
         Return mSurveyResponseId
      End Get
      Set(ByVal Value As Integer)
         mSurveyResponseId = Value
      End Set
   End Property

   Public Property SurveyId() As Integer
      Get
         Return mSurveyId
      End Get
      Set(ByVal Value As Integer)
         mSurveyId = Value
      End Set
   End Property

   Public Property ResponseType() As String
      Get
         Return mResponseType
      End Get
      Set(ByVal Value As String)
         mResponseType = Value
      End Set
   End Property

   Public Property ResponseTag() As String
      Get
         Return mResponseTag
      End Get
      Set(ByVal Value As String)
         mResponseTag = Value
      End Set
   End Property

   Public Property ResponseValue() As String
      Get
         Return mResponseValue
      End Get
      Set(ByVal Value As String)
         mResponseValue = Value
      End Set
   End Property

   Public Property ReadOnlyCd() As String
      Get
         Return mReadOnlyCd
      End Get
      Set(ByVal Value As String)
         mReadOnlyCd = Value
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

      ' The mapping assignment comes before FieldValues.Load, which is passed it.
      FieldMappings = SurveyResponseItemMapping.GetMappings()
      FieldValues.Load(FieldMappings)
   mSurveyResponseItemId = 0
   mSurveyResponseId = 0
   mSurveyId = 0
   mResponseType = ""
   mResponseTag = ""
   mResponseValue = ""
   mReadOnlyCd = ""

 End Sub

#End Region

#Region " Verify "

 Public Overrides Sub Verify()
 End Sub

#End Region

End Class
