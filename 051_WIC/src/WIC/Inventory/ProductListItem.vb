' Holds one product row for product lists. Each row carries ids, a name, class and sub-class codes
' with descriptions, use and type strings, a unit-of-measure description, a status, an inventory
' id and an IsTracked flag. ProductDescription is computed on each read and adds the use and type
' to the name only when SubClass is "P". When the use is empty it is left out, so no double space
' appears. The constructor runs the base constructor and then InitObject, which loads this type's
' mappings into FieldValues and resets all fourteen fields. ProductListItems is the typed
' collection, with a read-only indexer.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.Inventory.Mapping

Namespace WIC.Inventory
    Public Class ProductListItem
        Inherits BusinessObject

#Region "Class Variables"
        Private mProductId As Integer
        Private mManufacturerBrandId As Integer
        Private mManufacturerBrandTypeId As Integer
        Private mProductName As String
        Private mProductClass As String
        Private mSubClass As String
        Private mClassDescription As String
        Private mSubClassDescription As String
        Private mSubclassUse As String
        Private mSubclassType As String
        Private mUOMDescription As String
        Private mProductStatus As String
        ''' <summary>
        ''' InventoryID starts at 0 and is set independently of IsTracked, and nothing here keeps
        ''' the two consistent.
        ''' </summary>
        Private mInventoryID As Integer
        Private mIsTracked As Boolean 'This variable holds true if the product is currently in clinic inventory
#End Region

#Region "Public Properties"
        Public Property ProductId() As Integer
            Get
                Return mProductId
            End Get
            Set(ByVal Value As Integer)
                mProductId = Value
            End Set
        End Property
        Public Property ManufacturerBrandId() As Integer
            Get
                Return mManufacturerBrandId
            End Get

            Set(ByVal Value As Integer)
                mManufacturerBrandId = Value
            End Set
        End Property
        Public Property ManufacturerBrandTypeId() As Integer
            Get
                Return mManufacturerBrandTypeId
            End Get
            Set(ByVal Value As Integer)
                mManufacturerBrandTypeId = Value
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
        Public Property ClassDescription() As String
            Get
                Return mClassDescription
            End Get

            Set(ByVal Value As String)
                mClassDescription = Value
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
        Public ReadOnly Property ProductDescription() As String
            Get
                ' The name alone is returned for any SubClass other than "P", including the empty
                ' SubClass of a new row.
                Dim ProductDesc As String = mProductName

                If mSubClass = "P" Then
                    ' In Visual Basic string comparison a value of Nothing equals "", so a use
                    ' that was never set also takes this shorter branch.
                    If mSubclassUse = "" Then
                        'e.g., Elecric Breastpump, Self-Use - must add a space betwen name & type for display purposes
                        ProductDesc += " " + mSubclassType
                    Else
                        ' With use U and type T, a name N becomes "N U T", while the branch above
                        ' gives "N T" when the use is empty.
                        ProductDesc += " " + mSubclassUse + " " + mSubclassType
                    End If
                End If

                Return ProductDesc
            End Get
        End Property
        Public Property InventoryID() As Integer
            Get
                Return mInventoryID
            End Get
            Set(ByVal Value As Integer)
                mInventoryID = Value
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
        ''' The property is spelled SubclassDescription while its field is mSubClassDescription, and
        ''' the getter and setter both work on that one field.
        ''' </summary>
        Public Property SubclassDescription() As String
            Get
                Return mSubClassDescription
            End Get
            Set(ByVal Value As String)
                mSubClassDescription = Value
            End Set
        End Property

        Public Property UOMDescription() As String
            Get
                Return mUOMDescription
            End Get
            Set(ByVal Value As String)
                mUOMDescription = Value
            End Set
        End Property
        Public Property ProductStatus() As String
            Get
                Return mProductStatus
            End Get
            Set(ByVal Value As String)
                mProductStatus = Value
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
        ''' <summary>
        ''' FieldValues.Load is handed the mappings assigned on the line before it, so the two lines
        ''' must stay in this order.
        ''' </summary>
        Protected Overrides Sub InitObject()
            FieldMappings = ProductListItemMapping.GetMappings()
            FieldValues.Load(FieldMappings)
            mProductId = 0
            mInventoryID = 0
            mProductName = ""
            mProductClass = ""
            mSubClass = String.Empty
            ' IsTracked is reset to False here, so a new row reports the product as not tracked
            ' until a caller sets it.
            mIsTracked = False
            mManufacturerBrandTypeId = 0
            mSubclassUse = String.Empty
            mSubclassType = String.Empty
            mSubClassDescription = String.Empty
            mManufacturerBrandId = 0
            mClassDescription = ""
            mUOMDescription = ""
            mProductStatus = ""
        End Sub

        ''' <summary>
        ''' No validation happens, so any combination of SubClass, use and type is accepted as set.
        ''' </summary>
        Public Overrides Sub Verify()
            'Do nothing
        End Sub
#End Region

    End Class

    Public Class ProductListItems
        Inherits BusinessObjectCollection

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As ProductListItem
            Get

                ' CType throws InvalidCastException if the element is not a ProductListItem.
                Return CType(MyBase.Item(index), ProductListItem)

            End Get
        End Property
    End Class

End Namespace
