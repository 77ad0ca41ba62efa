' Holds one product row for a clinic list: the product id, name, class and sub-class, the
' brand-type id, use and type strings, an inventory location id and an IsTracked flag.
' ProductDescription is computed on each read by joining the name, use and type with single
' spaces. The constructor runs the base constructor and then InitObject, which loads this type's
' mappings into FieldValues and resets seven of the nine fields. ProductClinicListItems is the
' matching collection, with a typed, read-only indexer.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports System
Imports WIC.Inventory.Mapping

Namespace WIC.Inventory

    Public Class ProductClinicListItem
        Inherits BusinessObject

#Region "Class Variables"
        Private mProductId As Integer
        Private mProductName As String
        Private mSubClass As String
        Private mManufacturerBrandTypeId As Integer
        Private mSubclassUse As String
        Private mSubclassType As String
        ''' <summary>
        ''' mProductClass is not reset in InitObject, so ProductClass reads Nothing on a new row
        ''' until it is loaded or set.
        ''' </summary>
        Private mProductClass As String
        ''' <summary>
        ''' mIsTracked is not reset there either; as a Boolean it is False until set.
        ''' </summary>
        Private mIsTracked As Boolean  'This variable holds true if the product is currently in clinic inventory
        Private mInventoryLocationId As Integer

#End Region

#Region "Public Properties"

        Public Property ManufacturerBrandTypeId() As Integer
            Get
                Return mManufacturerBrandTypeId
            End Get
            Set(ByVal Value As Integer)
                mManufacturerBrandTypeId = Value
            End Set
        End Property

        Public Property ProductId() As Integer
            Get
                Return mProductId
            End Get
            Set(ByVal Value As Integer)
                mProductId = Value
            End Set
        End Property
        Public Property ProductName() As String
            Get
                Return mProductName
            End Get
            Set(ByVal Value As String)
                mProductName = Value
            End Set
        End Property
        Public Property ProductClass() As String
            Get
                Return mProductClass
            End Get

            Set(ByVal Value As String)
                mProductClass = Value
            End Set
        End Property
        Public Property SubClass() As String
            Get
                Return mSubClass
            End Get

            Set(ByVal Value As String)
                mSubClass = Value
            End Set
        End Property

        Public Property SubclassUse() As String
            Get
                Return mSubclassUse
            End Get
            Set(ByVal Value As String)
                mSubclassUse = Value
            End Set
        End Property

        Public Property SubclassType() As String
            Get
                Return mSubclassType
            End Get
            Set(ByVal Value As String)
                mSubclassType = Value
            End Set
        End Property

        Public Property InventoryLocationId() As Integer
            Get
                Return mInventoryLocationId
            End Get
            Set(ByVal Value As Integer)
                mInventoryLocationId = Value
            End Set
        End Property

        Public ReadOnly Property ProductDescription() As String
            Get
                ' All three parts are joined even when some are empty. A name N, an empty use and
                ' a type T give "N  T" with two spaces, and an empty use and type leave two
                ' trailing spaces. Because + is applied to Strings, a part that is Nothing is
                ' joined as an empty string rather than raising an error.
                Return mProductName + " " + mSubclassUse + " " + mSubclassType
            End Get
        End Property

        Public Property IsTracked() As Boolean
            Get
                Return mIsTracked
            End Get
            Set(ByVal Value As Boolean)
                mIsTracked = Value
            End Set
        End Property

#End Region

#Region "Constructors"
        Public Sub New()
            MyBase.New()
            InitObject()
        End Sub
#End Region

#Region "Methods"
        Protected Overrides Sub InitObject()
            ' The mappings are assigned before FieldValues.Load uses them.
            FieldMappings = ProductClinicListItemMapping.GetMappings()
            FieldValues.Load(FieldMappings)
            mProductId = 0
            mProductName = ""
            mSubClass = String.Empty
            mManufacturerBrandTypeId = 0
            mSubclassUse = String.Empty
            mSubclassType = String.Empty
            mInventoryLocationId = 0
        End Sub

        ''' <summary>
        ''' No checks run, so a zero ProductId or InventoryLocationId is kept.
        ''' </summary>
        Public Overrides Sub Verify()
            'Do nothing
        End Sub

#End Region

    End Class

    Public Class ProductClinicListItems
        Inherits BusinessObjectCollection

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As ProductClinicListItem
            Get
                ' CType throws InvalidCastException when an element of another type is stored.
                Return CType(MyBase.Item(index), ProductClinicListItem)
            End Get
        End Property
    End Class
End Namespace
