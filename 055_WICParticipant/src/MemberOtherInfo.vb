' Carries a StateWicId, twelve caption/value id pairs split into a state group and a local group,
' an UpdateRecord string, and create and modify user and date stamps. Each is a get/set
' pass-through on a BusinessObject. InitObject first gives MemberOtherInfoMapping's mappings to
' FieldValues, then resets strings to empty, ids to 0 and dates to Date.MinValue. No property
' checks or changes its input, and Verify enforces nothing, so any agreement between pairs, or
' between the audit fields, depends on the calling code.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

Public Class MemberOtherInfo
    Inherits BusinessObject

#Region "Declaration"
    ''' <summary>
    ''' Holds extra codes for one participant, keyed by StateWicId: six state-level and six
    ''' local caption/value id pairs, plus audit fields.
    ''' </summary>
    Private mStateWicId As String
    ''' <summary>
    ''' Caption ids and value ids are separate Integer fields numbered One to Six. Nothing here
    ''' links a value id to its caption id, so code that sets one of a pair must also set the
    ''' other to keep them matched.
    ''' </summary>
    Private mStateCaptionIdOne As Integer
    Private mStateValueIdOne As Integer
    Private mStateCaptionIdTwo As Integer
    Private mStateValueIdTwo As Integer
    Private mStateCaptionIdThree As Integer
    Private mStateValueIdThree As Integer
    Private mStateCaptionIdFour As Integer
    Private mStateValueIdFour As Integer
    Private mStateCaptionIdFive As Integer
    Private mStateValueIdFive As Integer
    Private mStateCaptionIdSix As Integer
    Private mStateValueIdSix As Integer
    ''' <summary>
    ''' The local pairs mirror the state pairs field for field. Changing how many pairs exist
    ''' means changing the declarations, properties and InitObject together.
    ''' </summary>
    Private mLocalCaptionIdOne As Integer
    Private mLocalValueIdOne As Integer
    Private mLocalCaptionIdTwo As Integer
    Private mLocalValueIdTwo As Integer
    Private mLocalCaptionIdThree As Integer
    Private mLocalValueIdThree As Integer
    Private mLocalCaptionIdFour As Integer
    Private mLocalValueIdFour As Integer
    Private mLocalCaptionIdFive As Integer
    Private mLocalValueIdFive As Integer
    Private mLocalCaptionIdSix As Integer
    Private mLocalValueIdSix As Integer
    ''' <summary>
    ''' UpdateRecord is a String, not a Boolean. It starts as an empty string and is stored
    ''' exactly as set.
    ''' </summary>
    Private mUpdateRecord As String
    ''' <summary>
    ''' The create and modify user ids are plain strings. No member here fills them from a current
    ''' user or stamps the matching date.
    ''' </summary>
    Private mCreateUserId As String
    ''' <summary>
    ''' CreateDate and ModifyDate are plain Date values, and an unset date reads as
    ''' Date.MinValue.
    ''' </summary>
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region "Property"
    ''' <summary>
    ''' Setting StateWicId does not reload or clear the id pairs. An instance reused for another
    ''' StateWicId keeps the earlier codes unless InitObject runs again.
    ''' </summary>
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property

    ''' <summary>
    ''' Each caption and value property is a direct read and write of its Integer field. Any Integer
    ''' is accepted, negatives included, and nothing here checks an id against a list of known
    ''' codes.
    ''' </summary>
    Public Property StateCaptionIdOne() As Integer
        Get
            Return mStateCaptionIdOne
        End Get
        Set(ByVal value As Integer)
            mStateCaptionIdOne = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning StateValueIdOne leaves StateCaptionIdOne as it was. For example, setting the value
    ''' to 7 right after InitObject gives caption 0 and value 7.
    ''' </summary>
    Public Property StateValueIdOne() As Integer
        Get
            Return mStateValueIdOne
        End Get
        Set(ByVal value As Integer)
            mStateValueIdOne = value
        End Set
    End Property
    Public Property StateCaptionIdTwo() As Integer
        Get
            Return mStateCaptionIdTwo
        End Get
        Set(ByVal value As Integer)
            mStateCaptionIdTwo = value
        End Set
    End Property

    Public Property StateValueIdTwo() As Integer
        Get
            Return mStateValueIdTwo
        End Get
        Set(ByVal value As Integer)
            mStateValueIdTwo = value
        End Set
    End Property
    Public Property StateCaptionIdThree() As Integer
        Get
            Return mStateCaptionIdThree
        End Get
        Set(ByVal value As Integer)
            mStateCaptionIdThree = value
        End Set
    End Property

    Public Property StateValueIdThree() As Integer
        Get
            Return mStateValueIdThree
        End Get
        Set(ByVal value As Integer)
            mStateValueIdThree = value
        End Set
    End Property
    Public Property StateCaptionIdFour() As Integer
        Get
            Return mStateCaptionIdFour
        End Get
        Set(ByVal value As Integer)
            mStateCaptionIdFour = value
        End Set
    End Property

    Public Property StateValueIdFour() As Integer
        Get
            Return mStateValueIdFour
        End Get
        Set(ByVal value As Integer)
            mStateValueIdFour = value
        End Set
    End Property
    ''' <summary>
    ''' Pairs are numbered by name, not by index. Code that walks all six pairs must name each
    ''' property in turn, because there is no array form to loop over.
    ''' </summary>
    Public Property StateCaptionIdFive() As Integer
        Get
            Return mStateCaptionIdFive
        End Get
        Set(ByVal value As Integer)
            mStateCaptionIdFive = value
        End Set
    End Property

    Public Property StateValueIdFive() As Integer
        Get
            Return mStateValueIdFive
        End Get
        Set(ByVal value As Integer)
            mStateValueIdFive = value
        End Set
    End Property

    Public Property StateCaptionIdSix() As Integer
        Get
            Return mStateCaptionIdSix
        End Get
        Set(ByVal value As Integer)
            mStateCaptionIdSix = value
        End Set
    End Property

    Public Property StateValueIdSix() As Integer
        Get
            Return mStateValueIdSix
        End Get
        Set(ByVal value As Integer)
            mStateValueIdSix = value
        End Set
    End Property

    ''' <summary>
    ''' The local group is independent of the state group. Setting LocalCaptionIdOne to 3 does not
    ''' touch StateCaptionIdOne, which keeps whatever it held, 0 after InitObject.
    ''' </summary>
    Public Property LocalCaptionIdOne() As Integer
        Get
            Return mLocalCaptionIdOne
        End Get
        Set(ByVal value As Integer)
            mLocalCaptionIdOne = value
        End Set
    End Property

    Public Property LocalValueIdOne() As Integer
        Get
            Return mLocalValueIdOne
        End Get
        Set(ByVal value As Integer)
            mLocalValueIdOne = value
        End Set
    End Property
    Public Property LocalCaptionIdTwo() As Integer
        Get
            Return mLocalCaptionIdTwo
        End Get
        Set(ByVal value As Integer)
            mLocalCaptionIdTwo = value
        End Set
    End Property

    Public Property LocalValueIdTwo() As Integer
        Get
            Return mLocalValueIdTwo
        End Get
        Set(ByVal value As Integer)
            mLocalValueIdTwo = value
        End Set
    End Property
    Public Property LocalCaptionIdThree() As Integer
        Get
            Return mLocalCaptionIdThree
        End Get
        Set(ByVal value As Integer)
            mLocalCaptionIdThree = value
        End Set
    End Property

    Public Property LocalValueIdThree() As Integer
        Get
            Return mLocalValueIdThree
        End Get
        Set(ByVal value As Integer)
            mLocalValueIdThree = value
        End Set
    End Property
    Public Property LocalCaptionIdFour() As Integer
        Get
            Return mLocalCaptionIdFour
        End Get
        Set(ByVal value As Integer)
            mLocalCaptionIdFour = value
        End Set
    End Property

    Public Property LocalValueIdFour() As Integer
        Get
            Return mLocalValueIdFour
        End Get
        Set(ByVal value As Integer)
            mLocalValueIdFour = value
        End Set
    End Property
    Public Property LocalCaptionIdFive() As Integer
        Get
            Return mLocalCaptionIdFive
        End Get
        Set(ByVal value As Integer)
            mLocalCaptionIdFive = value
        End Set
    End Property

    Public Property LocalValueIdFive() As Integer
        Get
            Return mLocalValueIdFive
        End Get
        Set(ByVal value As Integer)
            mLocalValueIdFive = value
        End Set
    End Property

    Public Property LocalCaptionIdSix() As Integer
        Get
            Return mLocalCaptionIdSix
        End Get
        Set(ByVal value As Integer)
            mLocalCaptionIdSix = value
        End Set
    End Property

    Public Property LocalValueIdSix() As Integer
        Get
            Return mLocalValueIdSix
        End Get
        Set(ByVal value As Integer)
            mLocalValueIdSix = value
        End Set
    End Property
    ''' <summary>
    ''' The setter accepts Nothing, so a reader may get Nothing here even though InitObject starts
    ''' the field as an empty string.
    ''' </summary>
    Public Property UpdateRecord() As String
        Get
            Return mUpdateRecord
        End Get
        Set(ByVal value As String)
            mUpdateRecord = value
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

    ''' <summary>
    ''' CreateDate and ModifyDate are independent. Nothing here requires ModifyDate to be on or
    ''' after CreateDate, or sets either one when other properties change.
    ''' </summary>
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    ''' <summary>
    ''' ModifyUserId holds only what a caller assigns. Changing any other property does not update
    ''' it or ModifyDate.
    ''' </summary>
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property
#End Region

#Region "Constructor"

    ''' <summary>
    ''' This only calls the BusinessObject constructor. Until InitObject runs, the strings here hold
    ''' Nothing, while the Integers and Dates already hold their language defaults of 0 and
    ''' Date.MinValue.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

#Region "base method override"
    ''' <summary>
    ''' Sets up the mappings and then resets all thirty backing fields. Running it on an object that
    ''' already holds data discards every value assigned through the properties.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load uses them.
        FieldMappings = MemberOtherInfoMapping.GetMappings()
        ' Load gets the same mapping set just stored in FieldMappings. The private fields below
        ' are assigned afterwards and apart from FieldValues.
        FieldValues.Load(FieldMappings)
        ' StateWicId starts empty rather than Nothing, so its Length can be read before any
        ' assignment. A later set to Nothing undoes that.
        mStateWicId = ""

        ' All twenty-four ids start at 0. After initialization, an id of 0 cannot be told
        ' apart from a pair that was never loaded.
        mStateCaptionIdOne = 0
        mStateValueIdOne = 0
        mStateCaptionIdTwo = 0
        mStateValueIdTwo = 0
        mStateCaptionIdThree = 0
        mStateValueIdThree = 0
        mStateCaptionIdFour = 0
        mStateValueIdFour = 0
        mStateCaptionIdFive = 0
        mStateValueIdFive = 0
        mStateCaptionIdSix = 0
        mStateValueIdSix = 0
        mLocalCaptionIdOne = 0
        mLocalValueIdOne = 0
        mLocalCaptionIdTwo = 0
        mLocalValueIdTwo = 0
        mLocalCaptionIdThree = 0
        mLocalValueIdThree = 0
        mLocalCaptionIdFour = 0
        mLocalValueIdFour = 0
        mLocalCaptionIdFive = 0
        mLocalValueIdFive = 0
        mLocalCaptionIdSix = 0
        mLocalValueIdSix = 0
        mUpdateRecord = ""

        mCreateUserId = ""
        ' New Date is Date.MinValue, the same value Nothing gives a Date.
        mCreateDate = New Date
        mModifyUserId = ""
        ' ModifyDate gets the same Date.MinValue as CreateDate, so right after initialization the
        ' two dates compare equal.
        mModifyDate = New Date

    End Sub
    ''' <summary>
    ''' No validation rules are applied to these codes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
