' Extends ProductListItem with the inventory fields of one stocked item: item id, serial number,
' tracking flag, quantity, a status code and its description, and the inventory location. New
' calls the base constructor and then InitObject. InitObject binds this type's field mappings and
' resets each backing field, so after New every string here is empty, every number zero and the
' flag False.
Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory
    Public Class BFInventoryListItem
        Inherits ProductListItem

#Region "Member Variables"

        Private mInventoryItemId As Int32
        Private mInventoryId As Int32
        Private mSerialNumber As String
        Private mIsTracked As Boolean
        Private mQuantity As Int32
        ''' <summary>
        ''' Status and StatusDescription are stored independently. Setting one never updates the
        ''' other, so callers must keep the pair consistent themselves.
        ''' </summary>
        Private mStatus As String
        Private mInventoryLocationId As Int32
        Private mStatusDescription As String

#End Region

#Region "Properties"


        Public Property InventoryItemId() As Int32
            Get
                Return mInventoryItemId
            End Get
            Set(ByVal Value As Int32)
                mInventoryItemId = Value
            End Set
        End Property

        Public Property SerialNumber() As String
            Get
                Return mSerialNumber
            End Get
            Set(ByVal Value As String)
                mSerialNumber = Value
            End Set
        End Property

        Public Property IsTracked() As Boolean
            Get
                Return mIsTracked
            End Get
            Set(ByVal Value As Boolean)
                mIsTracked = Value
            End Set
        End Property

        ''' <summary>
        ''' Quantity has no range check, so zero and negative values are stored exactly as given.
        ''' </summary>
        Public Property Quantity() As Int32
            Get
                Return mQuantity
            End Get
            Set(ByVal Value As Int32)
                mQuantity = Value
            End Set
        End Property

        Public Property Status() As String
            Get
                Return mStatus
            End Get
            Set(ByVal Value As String)
                mStatus = Value
            End Set
        End Property

        Public Property InventoryLocationId() As Int32
            Get
                Return mInventoryLocationId
            End Get
            Set(ByVal Value As Int32)
                mInventoryLocationId = Value
            End Set
        End Property


        Public Property StatusDescription() As String
            Get
                Return mStatusDescription
            End Get
            Set(ByVal Value As String)
                mStatusDescription = Value
            End Set
        End Property


#End Region

#Region "Constructor"

        Public Sub New()
            MyBase.New()
            InitObject()

        End Sub

#End Region

#Region "Methods"


        ''' <summary>
        ''' Called from New once the base constructor has finished, so the mappings assigned here
        ''' replace any the base may have set. The assignment must come before FieldValues.Load,
        ''' which receives FieldMappings as its argument.
        ''' </summary>
        Protected Overrides Sub InitObject()
            FieldMappings = BFInventoryListItemMapping.GetMappings
            FieldValues.Load(FieldMappings)
            mInventoryItemId = 0
            mInventoryId = 0
            ' String.Empty rather than Nothing lets SerialNumber, Status and StatusDescription be
            ' read, compared or concatenated on a new item without a null check.
            mSerialNumber = String.Empty
            mIsTracked = False
            mQuantity = 0
            mStatus = String.Empty
            mInventoryLocationId = 0
            mStatusDescription = String.Empty
        End Sub

        Public Overrides Sub Verify()

        End Sub

#End Region

    End Class

End Namespace
