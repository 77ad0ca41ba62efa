' Represents one corporate store report item. It extends VendorAddressReportListItem with a parent
' ID and name, a redemption month kept as text, a redeemed count and a redeemed amount. The
' constructor runs InitObject, which sets the base-class field mappings, loads FieldValues from
' them and then resets each added field. CorporateStores wraps the base collection with a typed
' indexer.
Option Strict On
Option Explicit On

''' <summary>
''' CorporateStore class
''' </summary>
Public Class CorporateStore
    Inherits VendorAddressReportListItem

#Region "Private Members"

    Private mCorporateParentId As Int32
    Private mCorporareParentName As String
    Private mMonthOfRedemption As String
    Private mNumFIRedeemed As Int32
    Private mAmountOfFIRedeemed As Decimal

#End Region

#Region "Public Members"
    Public Property CorporateParentId() As Int32
        Get
            Return mCorporateParentId
        End Get
        Set(ByVal Value As Int32)
            mCorporateParentId = Value
        End Set
    End Property

    Public Property CorporareParentName() As String
        Get
            Return mCorporareParentName
        End Get
        Set(ByVal Value As String)
            mCorporareParentName = Value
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

    Public Property NumFIRedeemed() As Int32
        Get
            Return mNumFIRedeemed
        End Get
        Set(ByVal Value As Int32)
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

    Public Sub New()
        InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' Mappings are assigned before FieldValues.Load, in the same order CorporateParent uses.
        ' The fields declared here start at 0 or an empty string, never Nothing.
        MyBase.FieldMappings = Mapping.CorporateStoreMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        mCorporateParentId = 0
        mCorporareParentName = ""
        mMonthOfRedemption = ""
        mNumFIRedeemed = 0
        mAmountOfFIRedeemed = 0
    End Sub

    ''' <summary>
    ''' Access the Verification logic of the corporate store business object
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class

''' <summary>
''' Collection of the CorporateStore objects
''' </summary>
Public Class CorporateStores
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Casts each base item back to CorporateStore; an item of another type throws
    ''' InvalidCastException.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As CorporateStore
        Get
            Return CType(MyBase.Item(index), CorporateStore)
        End Get
        Set(ByVal Value As CorporateStore)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
