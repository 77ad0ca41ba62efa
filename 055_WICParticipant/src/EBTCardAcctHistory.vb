' Holds one row of EB card account history, with the same fields as EBTCardAccount plus its own
' EBTCardAcctHistoryId, and a typed collection of such rows. InitObject takes the column layout
' from EBTCardAcctHistoryMapping, loads it into FieldValues, and then zeroes the ids and clears
' the string fields. StatusDescription resolves the stored status code to text through the
' Dictionary lookup on every read.
Imports WIC.Participant.Mapping
Imports WIC.LocalCache
Imports DRALENIA.BPDS.FieldValues
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS

''' <summary>
''' An Electronic Benefits (EB) Account History.  This was added for Track It #2697 - EBT Error Code Handling (Phase 1) - Process Updates, Errors and Warnings
''' </summary>
Public Class EBTCardAcctHistory
    Inherits BusinessObject
#Region "Declarations"
    ''' <summary>
    ''' A Decimal here, while EBTCardAcctHistoryMapping declares the column as DataType.Int32 with
    ''' the type name "Decimal" and makes it one of three key columns.
    ''' </summary>
    Private mEBTCardAcctHistoryId As System.Decimal
    Private mEBTCardPanNbr As String
    Private mEBAccountId As System.Decimal
    Private mStatus As String
    Private mStatusDate As Date
    Private mStatusReason As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date


#End Region
#Region "Properties"
    Public Property EBTCardAcctHistoryId() As System.Decimal
        Get
            Return mEBTCardAcctHistoryId
        End Get
        Set(value As System.Decimal)
            mEBTCardAcctHistoryId = value
        End Set
    End Property

    Public Property EBTCardPanNbr() As String
        Get
            Return mEBTCardPanNbr
        End Get
        Set(value As String)
            mEBTCardPanNbr = value
        End Set
    End Property

    Public Property EBAccountId() As System.Decimal
        Get
            Return mEBAccountId
        End Get
        Set(value As System.Decimal)
            mEBAccountId = value
        End Set
    End Property

    Public Property Status() As String
        Get
            Return mStatus
        End Get
        Set(value As String)
            mStatus = value
        End Set
    End Property

    Public Property StatusDate() As Date
        Get
            Return mStatusDate
        End Get
        Set(value As Date)
            mStatusDate = value
        End Set
    End Property

    Public Property StatusReason() As String
        Get
            Return mStatusReason
        End Get
        Set(value As String)
            mStatusReason = value
        End Set
    End Property

    Public ReadOnly Property StatusDescription() As String
        Get
            ' Same category as the lookup in EBTCardAccount, but this call passes an extra False
            ' argument to GetListItemDescription.
            Return Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.EBTPANNumberStatus, mStatus, False)
        End Get
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(value As Date)
            mModifyDate = value
        End Set
    End Property

#End Region
#Region "Constructors"

    ''' <summary>
    ''' Create a new blank instance
    ''' </summary>
    Public Sub New()

    End Sub
#End Region
#Region "Methods"
    ''' <summary>
    ''' Initialize the object with default values from the Database or as Blanks/zeros
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' The order matters: FieldValues.Load reads the FieldMappings just assigned, so swapping
        ' these two lines would load stale or empty mappings.
        FieldMappings = EBTCardAcctHistoryMapping.GetMappings
        FieldValues.Load(FieldMappings)
        'Now Initialize the values for each data type
        mEBTCardAcctHistoryId = Nothing
        mEBTCardPanNbr = ""
        mEBAccountId = Nothing
        mStatus = ""
        ' The status, create and modify dates are left untouched and keep the Date default on a
        ' new instance.
        mStatusReason = ""

        mCreateUserId = ""
        mModifyUserId = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub
#End Region

End Class

#Region "Collection of EBTCardAcctHistory Objects"

''' <summary>
''' Collection of EBTCardAcctHistory objects
''' </summary>
Public Class EBTCardAcctHistories
    Inherits BusinessObjectCollection
#Region " Properties "
    ''' <summary>
    ''' Unlike EBTCardAccounts and EBTHotCards, this property is not Default, so callers must write
    ''' histories.Item(i); histories(i) does not resolve to it. The getter's CType throws
    ''' InvalidCastException if the stored element is of another type.
    ''' </summary>
    Public Shadows Property Item(ByVal index As Integer) As EBTCardAcctHistory
        Get
            Return CType(MyBase.Item(index), EBTCardAcctHistory)
        End Get
        Set(ByVal value As EBTCardAcctHistory)
            MyBase.Item(index) = value
        End Set
    End Property
#End Region

End Class

#End Region
