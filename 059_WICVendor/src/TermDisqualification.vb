' Records one termination or disqualification event for a vendor: the termination and bank
' termination dates, a reason, an action date, a day count and a flag for referral to SNAP, plus
' audit fields. The properties pass values straight through, so no date is derived from another
' and no value is checked. The constructor runs InitObject, which attaches the
' TermDisqualificationMapping field list, loads FieldValues from it, and sets the integers to 0,
' the strings to String.Empty, the dates to DateTime.MinValue and the flag to False.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.ExceptionHelper

Public Class TermDisqualification
    Inherits BusinessObject

#Region "Class members"

    ''' <summary>
    ''' Defaults to 0 until an id is assigned.
    ''' </summary>
    Private mTermDisqualificationId As Integer
    Private mVendorId As String
    ''' <summary>
    ''' TerminationDate, BankTermDate and ActionDate are independent values. None is computed from
    ''' another, and their order is not checked.
    ''' </summary>
    Private mTerminationDate As DateTime
    Private mBankTermDate As DateTime
    Private mReason As String
    ''' <summary>
    ''' This field is named UpdateRecord, not UpdateRecordCode as in the sibling classes, so any
    ''' code that copies between classes must match the names exactly.
    ''' </summary>
    Private mUpdateRecord As String
    Private mActionDate As DateTime
    ''' <summary>
    ''' The day count is stored as given. It is not calculated from the dates above, so it can
    ''' disagree with them, and it can also be negative or 0.
    ''' </summary>
    Private mDaysDisqualified As Integer
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    ''' <summary>
    ''' Defaults to False, so a new record reports no referral until the flag is set.
    ''' </summary>
    Private mIsReferredToSNAP As Boolean

#End Region

#Region "Class properties"

#Region "Mapped fields"

    Public Property TermDisqualificationId() As Integer
        Get
            Return mTermDisqualificationId
        End Get
        Set(ByVal Value As Integer)
            mTermDisqualificationId = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property

    Public Property TerminationDate() As DateTime
        Get
            Return mTerminationDate
        End Get
        Set(ByVal Value As DateTime)
            mTerminationDate = Value
        End Set
    End Property

    Public Property BankTermDate() As DateTime
        Get
            Return mBankTermDate
        End Get
        Set(ByVal Value As DateTime)
            mBankTermDate = Value
        End Set
    End Property

    Public Property Reason() As String
        Get
            Return mReason
        End Get
        Set(ByVal Value As String)
            mReason = Value
        End Set
    End Property

    Public Property UpdateRecord() As String
        Get
            Return mUpdateRecord
        End Get
        Set(ByVal Value As String)
            mUpdateRecord = Value
        End Set
    End Property

    Public Property ActionDate() As DateTime
        Get
            Return mActionDate
        End Get
        Set(ByVal Value As DateTime)
            mActionDate = Value
        End Set
    End Property

    Public Property DaysDisqualified() As Integer
        Get
            Return mDaysDisqualified
        End Get
        Set(ByVal Value As Integer)
            mDaysDisqualified = Value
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
        Set(ByVal Value As String)
            mModifyUserId = Value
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

    Public Property IsReferredToSNAP() As Boolean
        Get
            Return mIsReferredToSNAP
        End Get
        Set(ByVal Value As Boolean)
            mIsReferredToSNAP = Value
        End Set
    End Property


#End Region

#End Region


    ''' <summary>
    ''' The constructor runs InitObject, so the mapping and the defaults are ready at creation.
    ''' </summary>
    Public Sub New()

        InitObject()
    End Sub
    ''' <summary>
    ''' String.Empty has the same value as the "" literal used in the sibling classes. The mapping
    ''' is assigned first because FieldValues.Load reads it.
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' Set field mappings
        MyBase.FieldMappings = Vendor.Mapping.TermDisqualificationMapping.GetMappings
        ' Load field values list with mapped fields
        MyBase.FieldValues.Load(MyBase.FieldMappings)
        ' Set the default values for all the class objects
        mTermDisqualificationId = 0
        mVendorId = String.Empty
        mTerminationDate = DateTime.MinValue
        mBankTermDate = DateTime.MinValue
        mReason = String.Empty
        mUpdateRecord = String.Empty
        mActionDate = DateTime.MinValue
        mDaysDisqualified = 0
        mCreateUserId = String.Empty
        mCreateDate = DateTime.MinValue
        mModifyUserId = String.Empty
        mModifyDate = DateTime.MinValue
        mIsReferredToSNAP = False
    End Sub

    ''' <summary>
    ''' Empty, so any combination of dates, reason and day count passes Verify.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class
