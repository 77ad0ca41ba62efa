' Records one change of a participant's household id as a business object: StateWicId, AgencyId,
' the old and new HouseholdId, a reason code, an update-record code, and create and modify stamps.
' The properties only store and return values, so nothing here requires the old and new ids to
' differ or even to be set. InitObject loads the HouseholdIdChangeMapping field mappings into
' FieldValues, then resets each member to 0, "" or Nothing.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping
Imports WIC.Common

Public Class HouseholdIdChange
    Inherits BusinessObject

#Region " Member Declarations "
    ''' <summary>
    ''' An Integer that InitObject resets to 0; no code in this class assigns it any other value.
    ''' </summary>
    Private mHouseholdChangeId As Integer
    Private mStateWicId As String
    Private mAgencyId As String
    ''' <summary>
    ''' The old and new ids are independent strings; neither setter compares them or checks their
    ''' format.
    ''' </summary>
    Private mOldHouseholdId As String
    Private mNewHouseholdId As String
    Private mChangeReasonCode As String
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region " Property Declarations "

    Public Property HouseholdChangeId() As Integer
        Get
            Return mHouseholdChangeId
        End Get
        Set(ByVal Value As Integer)
            mHouseholdChangeId = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property OldHouseholdId() As String
        Get
            Return mOldHouseholdId
        End Get
        Set(ByVal Value As String)
            mOldHouseholdId = Value
        End Set
    End Property

    Public Property NewHouseholdId() As String
        Get
            Return mNewHouseholdId
        End Get
        Set(ByVal Value As String)
            mNewHouseholdId = Value
        End Set
    End Property

    Public Property ChangeReasonCode() As String
        Get
            Return mChangeReasonCode
        End Get
        Set(ByVal Value As String)
            mChangeReasonCode = Value
        End Set
    End Property

    ''' <summary>
    ''' UpdateRecordCode is a free string like ChangeReasonCode; no allowed values are enforced
    ''' here.
    ''' </summary>
    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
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

#End Region

#Region " Method Declarations "

    ''' <summary>
    ''' Only hands off to MyBase.New; member defaults are set in InitObject.
    ''' </summary>
    Public Sub New()
        'Call BusinessObjectBase Constructor
        MyBase.New()
    End Sub

    ''' <summary>
    ''' FieldMappings is assigned before FieldValues.Load reads it; reversing the two would load the
    ''' mappings held beforehand.
    ''' </summary>
    Protected Overrides Sub InitObject()
        'Populate Field Mapping
        FieldMappings = HouseholdIdChangeMapping.GetMappings()
        'Call Default Values
        FieldValues.Load(FieldMappings)

        'Init Member Variables
        mHouseholdChangeId = 0
        mStateWicId = ""
        mAgencyId = ""
        mOldHouseholdId = ""
        mNewHouseholdId = ""
        mChangeReasonCode = ""
        mUpdateRecordCode = ""
        mCreateUserId = ""
        ' Both dates reset to Nothing, which VB stores as Date.MinValue, so an unset date equals
        ' Nothing when compared.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    'Verify Business Rules and Add Error / Warning / Info to the BrokenRuleCollection
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
