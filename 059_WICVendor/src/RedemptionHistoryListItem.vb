' Holds one line of a vendor's redemption history: the vendor and corporate parent ids, the month,
' and the count and total amount of food instruments redeemed. InitObject links the item to
' RedemptionHistoryListItemMapping and resets every value. RedemptionHistoryListItems wraps the
' base collection so that indexing returns this type directly.
Imports WIC.Vendor.Mapping
Public Class RedemptionHistoryListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Constructor "

    Public Sub New()

    End Sub

#End Region

#Region " Properties "

    Private mVendorId As String = ""
    Private mCorporateParentId As Integer = 0
    Private mMonthOfRedemption As String = ""
    Private mNumFIRedeemed As Integer = 0
    Private mAmountOfFIRedeemed As Decimal = 0

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)

            mVendorId = Value

        End Set
    End Property

    Public Property CorporateParentId() As Integer
        Get
            Return mCorporateParentId
        End Get
        Set(ByVal Value As Integer)

            mCorporateParentId = Value

        End Set
    End Property

    Public Property MonthOfRedemption() As String
        Get
            Return mMonthOfRedemption
        End Get
        Set(ByVal Value As String)

            mMonthOfRedemption = Value

        End Set
    End Property


    Public Property NumFIRedeemed() As Integer
        Get
            Return mNumFIRedeemed
        End Get
        Set(ByVal Value As Integer)

            mNumFIRedeemed = Value

        End Set
    End Property

    Public Property AmountOfFIRedeemed() As Decimal
        Get
            Return mAmountOfFIRedeemed
        End Get
        Set(ByVal Value As Decimal)

            mAmountOfFIRedeemed = Value

        End Set
    End Property

#End Region

#Region "Mapping of fields "
    ''' <summary>
    ''' Mappings are assigned before FieldValues.Load reads them; the resets that follow match the
    ''' field initializers, so a re-initialised item equals a new one.
    ''' </summary>
    Protected Overrides Sub InitObject()

        FieldMappings = RedemptionHistoryListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mVendorId = ""
        mCorporateParentId = 0
        mMonthOfRedemption = ""
        mNumFIRedeemed = 0
        mAmountOfFIRedeemed = 0

    End Sub
#End Region

    ''' <summary>
    ''' No rules are checked, so Verify accepts any values.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class

Public Class RedemptionHistoryListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As RedemptionHistoryListItem
        Get
            ' CType throws InvalidCastException if the stored item is not a
            ' RedemptionHistoryListItem.
            Return CType(MyBase.Item(index), RedemptionHistoryListItem)
        End Get
        Set(ByVal Value As RedemptionHistoryListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
