' Defines an EBT card account business object holding the card number, account ID, status with its
' date and reason, and audit fields. Alongside it is a typed collection class for
' EBTCardAcctHistory items. Field mappings and default values are set in InitObject, which the
' parameterless constructor here does not call itself.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

' --------------------------------------------------------------------
' EBTCardAccount --
' --------------------------------------------------------------------
Public Class EBTCardAccount
    Inherits BusinessObject

    Private mEBTCardPanNbr As String
    Private mEBAccountId As Decimal
    Private mStatus As String
    Private mStatusDate As DateTime
    Private mStatusReason As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    Public Property EBTCardPanNbr As String
        Get
            Return mEBTCardPanNbr
        End Get
        Set(value As String)
            mEBTCardPanNbr = value
        End Set
    End Property

    Public Property EBAccountId As Decimal
        Get
            Return mEBAccountId
        End Get
        Set(value As Decimal)
            mEBAccountId = value
        End Set
    End Property

    Public Property Status As String
        Get
            Return mStatus
        End Get
        Set(value As String)
            mStatus = value
        End Set
    End Property

    Public Property StatusDate As DateTime
        Get
            Return mStatusDate
        End Get
        Set(value As DateTime)
            mStatusDate = value
        End Set
    End Property

    Public Property StatusReason As String
        Get
            Return mStatusReason
        End Get
        Set(value As String)
            mStatusReason = value
        End Set
    End Property

    Public Property CreateUserId As String
        Get
            Return mCreateUserId
        End Get
        Set(value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate As DateTime
        Get
            Return mCreateDate
        End Get
        Set(value As DateTime)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId As String
        Get
            Return mModifyUserId
        End Get
        Set(value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate As DateTime
        Get
            Return mModifyDate
        End Get
        Set(value As DateTime)
            mModifyDate = value
        End Set
    End Property

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Status codes to store in Status, for active, terminated and voided accounts.
    ''' </summary>
    Public Const StatusActive As String = "A"
    Public Const StatusTerminated As String = "T"
    Public Const StatusVoided As String = "V"


    ''' <summary>
    ''' Loads this class's field mappings, then resets the text fields to empty and the account ID
    ''' to 0. The date fields are not touched, so they keep whatever value they already hold.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.EBTCardAccountMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mEBTCardPanNbr = ""
        mEBAccountId = 0
        mStatus = ""
        mStatusReason = ""
        mCreateUserId = ""
        mModifyUserId = ""
    End Sub

    Public Overrides Sub Verify()
    End Sub
End Class

' --------------------------------------------------------------------
' EBTCardAcctHistories --
' --------------------------------------------------------------------
Public Class EBTCardAcctHistories
    Inherits BusinessObjectCollection

    ' Provide a handy subscript property
    Default Public Shadows Property Item(ByVal index As Integer) As EBTCardAcctHistory
        Get
            ' Casts the base item to EBTCardAcctHistory; an item of another type throws
            ' InvalidCastException.
            Return CType(MyBase.Item(index), EBTCardAcctHistory)
        End Get
        Set(ByVal value As EBTCardAcctHistory)
            MyBase.Item(index) = value
        End Set
    End Property
End Class
