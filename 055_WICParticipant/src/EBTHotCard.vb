' Holds one EB hot card record: card PAN number, account id, transaction type, agency and service
' site codes, transaction and unlock dates, a reason code and audit fields. A typed collection of
' these records goes with it. InitObject pulls the column layout from EBTHotCardMapping into
' FieldValues before it clears the string fields and zeroes the account id. The properties are
' plain read and write wrappers, so no value is checked or normalised on assignment.
Imports WIC.Participant.Mapping
Imports WIC.LocalCache
Imports DRALENIA.BPDS.FieldValues
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS

''' <summary>
''' An Electronic Benefits (EB) Hot Card.
''' </summary>
Public Class EBTHotCard
    Inherits BusinessObject
#Region "Declarations"
    ''' <summary>
    ''' Together with mEBAccountId this forms the key pair in EBTHotCardMapping, where the column
    ''' holds up to 20 characters.
    ''' </summary>
    Private mEBTCardPanNbr As String
    Private mEBAccountId As System.Decimal
    ''' <summary>
    ''' TransType, AgencyId and ServicesiteId are each mapped as 3-character string columns, and
    ''' ReasonCode as a 2-character column. Nothing here enforces those lengths.
    ''' </summary>
    Private mTransType As String
    Private mAgencyId As String
    Private mServicesiteId As String
    Private mTransDate As Date
    ''' <summary>
    ''' Neither TransDate nor UnlockDate is reset by InitObject, so both start at the Date default
    ''' until they are set.
    ''' </summary>
    Private mUnlockDate As Date
    Private mReasonCode As String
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

    Public Property TransType() As String
        Get
            Return mTransType
        End Get
        Set(value As String)
            mTransType = value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(value As String)
            mAgencyId = value
        End Set
    End Property

    Public Property ServicesiteId() As String
        Get
            Return mServicesiteId
        End Get
        Set(value As String)
            mServicesiteId = value
        End Set
    End Property

    Public Property TransDate() As Date
        Get
            Return mTransDate
        End Get
        Set(value As Date)
            mTransDate = value
        End Set
    End Property

    Public Property UnlockDate() As Date
        Get
            Return mUnlockDate
        End Get
        Set(value As Date)
            mUnlockDate = value
        End Set
    End Property

    Public Property ReasonCode() As String
        Get
            Return mReasonCode
        End Get
        Set(value As String)
            mReasonCode = value
        End Set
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
        ' The mappings are fetched anew on each call, since GetMappings builds a new FieldMappings
        ' every time. They must be in place before FieldValues.Load runs.
        FieldMappings = EBTHotCardMapping.GetMappings
        FieldValues.Load(FieldMappings)
        'Now Initialize the values for each data type
        mEBTCardPanNbr = ""
        ' Nothing assigned to a Decimal gives 0.
        mEBAccountId = Nothing
        mTransType = ""
        mAgencyId = ""
        mServicesiteId = ""
        mReasonCode = ""

        ' Only the user ids are blanked; the matching dates keep whatever they held.
        mCreateUserId = ""
        mModifyUserId = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub
#End Region

End Class

#Region "Collection of EBTHotCard Objects"

''' <summary>
''' Collection of EBTHotCard objects
''' </summary>
Public Class EBTHotCards
    Inherits BusinessObjectCollection
#Region " Properties "
    ''' <summary>
    ''' Default lets callers index the collection directly as hotCards(i). The getter's CType cast
    ''' fails with InvalidCastException for any element that is not an EBTHotCard.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As EBTHotCard
        Get
            Return CType(MyBase.Item(index), EBTHotCard)
        End Get
        Set(ByVal value As EBTHotCard)
            MyBase.Item(index) = value
        End Set
    End Property
#End Region

End Class

#End Region
