' Holds one EB card account record (card PAN number, account id, status code, status date and
' reason, plus create and modify audit fields) and a typed collection of such records. InitObject
' loads the column layout from EBTCardAccountMapping into FieldValues, then clears the string
' fields. StatusDescription is not stored; it turns the status code into display text through the
' LocalCache Dictionary each time it is read.
Imports WIC.Participant.Mapping
Imports WIC.LocalCache
Imports DRALENIA.BPDS.FieldValues
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS

''' <summary>
''' An Electronic Benefits (EB) Card Account.
''' </summary>
Public Class EBTCardAccount
    Inherits BusinessObject
#Region "Declarations"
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
            ' Computed on every read, so it follows any change to Status at once. It uses the
            ' two-argument form of GetListItemDescription, whereas EBTCardAcctHistory passes an
            ' extra False to the same call.
            Return Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.EBTPANNumberStatus, mStatus)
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
        ' FieldMappings must be assigned before FieldValues.Load, because Load is handed the
        ' mappings that were just assigned.
        FieldMappings = EBTCardAccountMapping.GetMappings
        FieldValues.Load(FieldMappings)
        'Now Initialize the values for each data type
        mEBTCardPanNbr = ""
        ' For a Decimal, Nothing is its default value, so the id becomes 0 rather than a null.
        mEBAccountId = Nothing
        ' The three date fields are not reset here; in a new instance they keep the Date default.
        mStatus = ""
        mStatusReason = ""

        ' The mapping tags these columns UserAdd and UserUpdate, and tags the two audit dates
        ' TimeAdd and TimeUpdate.
        mCreateUserId = ""
        mModifyUserId = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub
#End Region

End Class

#Region "Collection of EBTCardAccount Objects"

''' <summary>
''' Collection of EBTCardAccount objects
''' </summary>
Public Class EBTCardAccounts
    Inherits BusinessObjectCollection
#Region " Properties "
    ''' <summary>
    ''' Declared Default so callers can write accounts(i). Shadows hides the base Item, and the
    ''' getter casts with CType, so an element that is not an EBTCardAccount throws
    ''' InvalidCastException when read. The setter stores the value into the base list unchanged.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As EBTCardAccount
        Get
            Return CType(MyBase.Item(index), EBTCardAccount)
        End Get
        Set(ByVal value As EBTCardAccount)
            MyBase.Item(index) = value
        End Set
    End Property
#End Region

End Class

#End Region
