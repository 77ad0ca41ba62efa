' Defines a per-row record of breast pump inventory counts and a typed collection that hands those
' records back. The item builds on the shared inventory base, which supplies the agency, service
' site, product and brand fields it resets. It adds counts of pumps ordered, received, pending
' receipt, consigned, issued, returned and in stock, plus one transaction date. InitObject brings
' an item to a known state: it loads field values first, then clears each field. The collection's
' indexer casts each stored object back to this item type.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports BPDS.Com.SDC.Common

Public Class BreastPumpInventoryListItem
    Inherits BFInventoryListItemBase

    ''' <summary>
    ''' Counts are plain Integers, so a count that was never set reads as 0, and InitObject also
    ''' returns each of them to 0.
    ''' </summary>
    Private mQuantityIssued As Integer
    Private mQuantityReturned As Integer

    ''' <summary>
    ''' InitObject resets this to the default Date, midnight on 1 January of year 1, which is what
    ''' callers see when no transaction date was set.
    ''' </summary>
    Private mTransactionDate As Date

    Private mQuantityOrdered As Integer

    Private mQuantityReceived As Integer

    Private mPendingReceipt As Integer

    Private mQuantityConsigned As Integer

    Private mQuantityInStock As Integer

    Public Property QuantityIssued() As Integer
        Get
            Return mQuantityIssued
        End Get
        Set(ByVal Value As Integer)
            mQuantityIssued = Value
        End Set
    End Property

    Public Property QuantityReturned() As Integer
        Get
            Return mQuantityReturned
        End Get
        Set(ByVal Value As Integer)
            mQuantityReturned = Value
        End Set
    End Property

    Public Property TransactionDate() As Date
        Get
            Return mTransactionDate
        End Get
        Set(ByVal Value As Date)
            mTransactionDate = Value
        End Set
    End Property

    Public Property QuantityOrdered() As Integer
        Get
            Return mQuantityOrdered
        End Get
        Set(ByVal Value As Integer)
            mQuantityOrdered = Value
        End Set
    End Property

    Public Property QuantityReceived() As Integer
        Get
            Return mQuantityReceived
        End Get
        Set(ByVal Value As Integer)
            mQuantityReceived = Value
        End Set
    End Property

    Public Property PendingReceipt() As Integer
        Get
            Return mPendingReceipt
        End Get
        Set(ByVal Value As Integer)
            mPendingReceipt = Value
        End Set
    End Property

    Public Property QuantityConsigned() As Integer
        Get
            Return mQuantityConsigned
        End Get
        Set(ByVal Value As Integer)
            mQuantityConsigned = Value
        End Set
    End Property


    Public Property QuantityInStock() As Integer
        Get
            Return mQuantityInStock
        End Get
        Set(ByVal Value As Integer)
            mQuantityInStock = Value
        End Set
    End Property

    ''' <summary>
    ''' Loads field values from the FieldMappings the object already holds. Unlike the other list
    ''' items, no mapping is assigned here, so the load uses whatever FieldMappings contains at this
    ''' point.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldValues.Load(Me.FieldMappings)

        ' Assigning Nothing to an Integer stores 0 and to a Date stores the default Date, so these
        ' lines zero the counts rather than leave them empty.
        mQuantityIssued = Nothing
        mQuantityReturned = Nothing
        mTransactionDate = Nothing

        mQuantityOrdered = Nothing
        mQuantityReceived = Nothing
        mPendingReceipt = Nothing
        mQuantityConsigned = Nothing
        mQuantityInStock = Nothing

        ' These agency, site, product and brand fields come from the base class; the strings go to
        ' empty text and the brand type id goes to its default value.
        mAgencyId = ""
        mAgencyName = ""
        mServiceSiteId = ""
        mServiceSiteName = ""
        mProductClass = ""
        mProductSubClass = ""
        mManufacturerName = ""
        mBrand = ""
        mBrandTypeId = Nothing
        mBrandType = ""
        mProductSubClassUse = ""
        mProductSubClassType = ""
    End Sub

    Public Overrides Sub Verify()

        ' insert verifications so Set methods
        ' can be called in any order

    End Sub

End Class 'BreastPumpInventoryListItem

Public Class BreastPumpInventoryListItems
    Inherits BusinessObjectCollection

    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) _
        As BreastPumpInventoryListItem
        Get
            ' CType throws InvalidCastException if the stored object is not a
            ' BreastPumpInventoryListItem, so only items of that type should be added to this
            ' collection.
            Return CType(MyBase.Item(index), BreastPumpInventoryListItem)
        End Get
    End Property

End Class 'BreastPumpInventoryListItems
