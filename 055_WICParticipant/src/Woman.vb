''' <summary>
''' Holds a woman's medical history flags, keyed by StateWicId, together with create and modify
''' audit fields and an update record code. Every property stores its value exactly as given, with
''' no trimming or checks. InitObject loads the WomanMapping field mappings into FieldValues and
''' then resets each field. A new instance therefore starts with empty strings, MinValue dates and
''' all history flags False.
''' </summary>
Public Class Woman
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Stored untrimmed; unlike XferHistoryListItem, this class applies no Trim in its setters.
    ''' </summary>
    Private mStateWicId As String
    Private mHasHistoryLowBirthWeight As Boolean
    Private mHasHistoryofPrematureBirth As Boolean
    Private mHasHistoryofNeonatalDeath As Boolean
    Private mCreateUserId As String
    ''' <summary>
    ''' CreateDate and ModifyDate hold Date.MinValue until they are set, so a caller testing for a
    ''' missing date must compare against MinValue.
    ''' </summary>
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mUpdateRecordCode As String
    Private mHasHistoryDiabetesMellitus As Boolean
    Private mHasHistoryGestationalDiabetes As Boolean
    Private mHasHistoryPreeclampsia As Boolean

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property HasHistoryLowBirthWeight() As Boolean
        Get
            Return mHasHistoryLowBirthWeight
        End Get
        Set(ByVal Value As Boolean)
            mHasHistoryLowBirthWeight = Value
        End Set
    End Property

    Public Property HasHistoryofPrematureBirth() As Boolean
        Get
            Return mHasHistoryofPrematureBirth
        End Get
        Set(ByVal Value As Boolean)
            mHasHistoryofPrematureBirth = Value
        End Set
    End Property

    Public Property HasHistoryofNeonatalDeath() As Boolean
        Get
            Return mHasHistoryofNeonatalDeath
        End Get
        Set(ByVal Value As Boolean)
            mHasHistoryofNeonatalDeath = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property

    Public Property HasHistoryDiabetesMellitus() As Boolean
        Get
            Return mHasHistoryDiabetesMellitus
        End Get
        Set(ByVal Value As Boolean)
            mHasHistoryDiabetesMellitus = Value
        End Set
    End Property

    Public Property HasHistoryGestationalDiabetes() As Boolean
        Get
            Return mHasHistoryGestationalDiabetes
        End Get
        Set(ByVal Value As Boolean)
            mHasHistoryGestationalDiabetes = Value
        End Set
    End Property

    Public Property HasHistoryPreeclampsia() As Boolean
        Get
            Return mHasHistoryPreeclampsia
        End Get
        Set(ByVal Value As Boolean)
            mHasHistoryPreeclampsia = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' FieldMappings is assigned first because it is the argument FieldValues.Load reads. The
    ''' resets that follow give the same defaults on every call.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.Participant.Mapping.WomanMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mStateWicId = ""
        mHasHistoryLowBirthWeight = False
        mHasHistoryofPrematureBirth = False
        mHasHistoryofNeonatalDeath = False
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        mUpdateRecordCode = ""
        mHasHistoryDiabetesMellitus = False
        mHasHistoryGestationalDiabetes = False
        mHasHistoryPreeclampsia = False
    End Sub

    ''' <summary>
    ''' Adds no validation, so any combination of flags and audit values is accepted.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
