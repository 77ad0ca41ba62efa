' Holds one household lock record as a business object: the HouseholdId and StateWicId it covers,
' LockedBy and MachineId, the locked, unlocked and benefits-issued times, and create and modify
' stamps. The properties only store and return values; no method here takes or releases a lock or
' compares the times. InitObject loads the HouseholdLockItemMapping field mappings into
' FieldValues and resets each member, which leaves all three lock times at Nothing.
Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping
Imports WIC.Common

Public Class HouseholdLockItem
    Inherits BusinessObject

#Region " Member Declarations "

    ''' <summary>
    ''' Reset to 0 by InitObject; nothing in this class assigns it another value.
    ''' </summary>
    Private mHouseholdLockId As Integer
    Private mHouseholdId As String
    Private mStateWicId As String
    ''' <summary>
    ''' LockedBy and MachineId are free strings; nothing here checks that either is filled before
    ''' the other lock fields.
    ''' </summary>
    Private mLockedBy As String
    Private mMachineId As String
    ''' <summary>
    ''' The lock times are plain Dates, so an unset one holds Date.MinValue and equals Nothing;
    ''' nothing here requires UnlockedDttm to fall after LockedDttm.
    ''' </summary>
    Private mLockedDttm As Date
    Private mUnlockedDttm As Date
    Private mBenefitsIssuedDttm As Date
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region " Property Declarations "

    Public Property HouseholdLockId() As Integer
        Get
            Return mHouseholdLockId
        End Get
        Set(ByVal Value As Integer)
            mHouseholdLockId = Value
        End Set
    End Property

    Public Property HouseholdId() As String
        Get
            Return mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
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

    Public Property LockedBy() As String
        Get
            Return mLockedBy
        End Get
        Set(ByVal Value As String)
            mLockedBy = Value
        End Set
    End Property

    Public Property MachineId() As String
        Get
            Return mMachineId
        End Get
        Set(ByVal Value As String)
            mMachineId = Value
        End Set
    End Property

    Public Property LockedDttm() As Date
        Get
            Return mLockedDttm
        End Get
        Set(ByVal Value As Date)
            mLockedDttm = Value
        End Set
    End Property

    Public Property UnlockedDttm() As Date
        Get
            Return mUnlockedDttm
        End Get
        Set(ByVal Value As Date)
            mUnlockedDttm = Value
        End Set
    End Property

    Public Property BenefitsIssuedDttm() As Date
        Get
            Return mBenefitsIssuedDttm
        End Get
        Set(ByVal Value As Date)
            mBenefitsIssuedDttm = Value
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
        FieldMappings = HouseholdLockItemMapping.GetMappings()
        'Call Default Values
        FieldValues.Load(FieldMappings)

        'Init Member Variables
        mHouseholdLockId = 0
        mHouseholdId = ""
        mStateWicId = ""
        mLockedBy = ""
        mMachineId = ""
        ' Each time reset to Nothing holds Date.MinValue, and any real lock time is later than
        ' that.
        mLockedDttm = Nothing
        mUnlockedDttm = Nothing
        mBenefitsIssuedDttm = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    'Verify Business Rules and Add Error / Warning / Info to the BrokenRuleCollection
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
