' Holds civil money penalty records for vendors as plain property bags, with CivilMoneyPenalties
' giving typed indexed access over the shared business object collection. A CivilMoneyPenalty sets
' up its field mappings and default values in its constructor through InitObject, and callers then
' fill or read the properties directly. No property setter checks or changes its value.
Option Strict On
Public Class CivilMoneyPenalties
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Typed indexer over the base collection. The getter casts the stored element with CType, so
    ''' an element of any other type raises InvalidCastException. The setter stores the value as
    ''' given.
    ''' </summary>
    Default Public Property Item(ByVal index As Integer) As CivilMoneyPenalty
        Get
            Return CType(MyBase.Item(index), CivilMoneyPenalty)
        End Get
        Set(ByVal Value As CivilMoneyPenalty)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class

Public Class CivilMoneyPenalty
    Inherits DRALENIA.BPDS.BusinessObject


    Private mCMPID As Integer
    Private mVendorID As String
    Private mPenaltyDate As Date
    Private mPenaltyAssessed As Decimal
    Private mStaffMember As String
    Private mDisqDays As Integer
    Private mNote As String
    Private mCreateUserID As String
    Private mCreateDttm As Date
    Private mModifyUserID As String
    Private mModifyDttm As Date

    Public Property CMPID() As Integer
        Get
            Return mCMPID
        End Get
        Set(ByVal value As Integer)
            mCMPID = value
        End Set
    End Property

    Public Property VendorID() As String
        Get
            Return mVendorID
        End Get
        Set(ByVal value As String)
            mVendorID = value
        End Set
    End Property

    Public Property DisqDays() As Integer
        Get
            Return mDisqDays
        End Get
        Set(ByVal value As Integer)
            mDisqDays = value
        End Set
    End Property

    Public Property PenaltyDate() As Date
        Get
            Return mPenaltyDate
        End Get
        Set(ByVal value As Date)
            mPenaltyDate = value
        End Set
    End Property

    Public Property PenaltyAssessed() As Decimal
        Get
            Return mPenaltyAssessed
        End Get
        Set(ByVal value As Decimal)
            mPenaltyAssessed = value
        End Set
    End Property

    Public Property StaffMember() As String
        Get
            Return mStaffMember
        End Get
        Set(ByVal value As String)
            mStaffMember = value
        End Set
    End Property

    Public Property CreateUserID() As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal value As String)
            mCreateUserID = value
        End Set
    End Property

    Public Property CreateDttm() As Date
        Get
            Return mCreateDttm
        End Get
        Set(ByVal value As Date)
            mCreateDttm = value
        End Set
    End Property

    Public Property ModifyUserID() As String
        Get
            Return mModifyUserID
        End Get
        Set(ByVal value As String)
            mModifyUserID = value
        End Set
    End Property

    Public Property ModifyDttm() As Date
        Get
            Return mModifyDttm
        End Get
        Set(ByVal value As Date)
            mModifyDttm = value
        End Set
    End Property

    ''' <summary>
    ''' InitObject runs right after the base constructor, so a new penalty already has its mappings
    ''' loaded and its defaults set before the caller touches it.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

    Protected Overloads Overrides Sub InitObject()

        ' FieldValues.Load is given the mappings assigned on this line, so these two lines must
        ' keep this order.
        FieldMappings = Mapping.CivilMoneyPenaltyMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        mCMPID = 0
        mVendorID = ""
        mDisqDays = 0
        ' Nothing for a Date is Date.MinValue (1 January 0001), so a penalty with no date set
        ' reads back as that value rather than as an empty value. The same holds for the create
        ' and modify stamps.
        mPenaltyDate = Nothing
        ' New Decimal is zero, so a penalty with nothing assessed reads as 0.
        mPenaltyAssessed = New Decimal
        mStaffMember = ""
        mCreateUserID = ""
        mCreateDttm = Nothing
        mModifyUserID = ""
        mModifyDttm = Nothing
    End Sub


    Public Overrides Sub Verify()

    End Sub

End Class
