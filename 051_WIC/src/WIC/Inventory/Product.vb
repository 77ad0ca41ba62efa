' Models a catalog product and its related data. It holds its id and the manufacturer, brand and
' brand-type ids it belongs to. It also holds class, sub-class, use, type, unit-of-measure and
' status codes, each paired with a description string. Beyond those come a base food category id,
' an equivalent unit of measure with a package-units count, and audit fields. The constructor
' calls the base constructor and then InitObject, which assigns ProductMapping's field mappings,
' loads them into FieldValues, and resets all 24 fields to zero, an empty string or Date.MinValue.
' Products is the typed collection and reads elements back by index with a cast.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports System
Imports WIC.Inventory.Mapping

Namespace WIC.Inventory

    Public Class Product
        Inherits BusinessObject

#Region "Class Variables"
        ''' <summary>
        ''' The four ids are Integers that start at 0 after InitObject. Nothing in this class
        ''' requires the brand and brand-type ids to belong to the given manufacturer.
        ''' </summary>
        Private mProductId As Integer
        Private mManufacturerId As Integer
        Private mManufacturerBrandId As Integer
        Private mManufacturerBrandTypeId As Integer
        ''' <summary>
        ''' ProductClass, SubClass, SubClassUseCode, SubClassTypeCode, UnitOfMeasure and Status hold
        ''' codes, and their descriptions live in separate fields further down. Setting a code never
        ''' changes its description.
        ''' </summary>
        Private mProductClass As String
        Private mSubClass As String
        Private mSubClassUseCode As String
        Private mSubClassTypeCode As String
        Private mUnitOfMeasure As String
        Private mStatus As String
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
        ''' <summary>
        ''' The name and description fields are plain strings with no tie to the code fields above.
        ''' For example, changing Status does not update StatusDescription, so a caller that changes
        ''' a code must also set the matching description or the two will disagree.
        ''' </summary>
        Private mProductName As String
        Private mClassDescription As String
        Private mSubClassDescription As String
        Private mSubClassUseDescription As String
        Private mSubClassTypeDescription As String
        ''' <summary>
        ''' mUomDescription is exposed as UnitOfMeasureDescription, so the field name and property
        ''' name differ.
        ''' </summary>
        Private mUomDescription As String
        Private mStatusDescription As String
        ''' <summary>
        ''' BaseFoodCategoryId is a String, unlike the Integer ids above.
        ''' </summary>
        Private mBaseFoodCategoryId As String
        Private mWicEquivalentUOM As String
        ''' <summary>
        ''' WicEquivalentPkgUnits is a Decimal, so a fractional count such as 0.5 is kept exactly.
        ''' It is paired with the WicEquivalentUOM string, but nothing here checks one against the
        ''' other.
        ''' </summary>
        Private mWicEquivalentPkgUnits As Decimal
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

        Public Property ManufacturerId() As Integer
            Get
                Return mManufacturerId
            End Get
            Set(ByVal Value As Integer)
                mManufacturerId = Value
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

        Public Property SubClassUseCode() As String
            Get
                Return mSubClassUseCode
            End Get
            Set(ByVal Value As String)
                mSubClassUseCode = Value
            End Set
        End Property

        Public Property SubClassTypeCode() As String
            Get
                Return mSubClassTypeCode
            End Get
            Set(ByVal Value As String)
                mSubClassTypeCode = Value
            End Set
        End Property

        Public Property UnitOfMeasure() As String
            Get
                Return mUnitOfMeasure
            End Get
            Set(ByVal Value As String)
                mUnitOfMeasure = Value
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

        Public Property CreateUserId() As String
            Get
                Return mCreateUserId
            End Get
            Set(ByVal Value As String)
                mCreateUserId = Value
            End Set
        End Property

        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal Value As Date)
                mCreateDate = Value
            End Set
        End Property

        Public Property ModifyUserId() As String
            Get
                Return mModifyUserId
            End Get
            Set(ByVal Value As String)
                mModifyUserId = Value
            End Set
        End Property

        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal Value As Date)
                mModifyDate = Value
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

        Public Property ClassDescription() As String
            Get
                Return mClassDescription
            End Get
            Set(ByVal Value As String)
                mClassDescription = Value
            End Set
        End Property

        Public Property SubClassDescription() As String
            Get
                Return mSubClassDescription
            End Get
            Set(ByVal Value As String)
                mSubClassDescription = Value
            End Set
        End Property

        Public Property SubClassUseDescription() As String
            Get
                Return mSubClassUseDescription
            End Get
            Set(ByVal Value As String)
                mSubClassUseDescription = Value
            End Set
        End Property

        Public Property SubClassTypeDescription() As String
            Get
                Return mSubClassTypeDescription
            End Get
            Set(ByVal Value As String)
                mSubClassTypeDescription = Value
            End Set
        End Property

        Public Property UnitOfMeasureDescription() As String
            Get
                Return mUomDescription
            End Get
            Set(ByVal Value As String)
                mUomDescription = Value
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

        Public Property BaseFoodCategoryId() As String
            Get
                Return mBaseFoodCategoryId
            End Get
            Set(ByVal Value As String)
                mBaseFoodCategoryId = Value
            End Set
        End Property

        ''' <summary>
        ''' Both equivalent values start empty or zero, so a product that has not been loaded
        ''' reports 0 package units.
        ''' </summary>
        Public Property WicEquivalentUOM() As String
            Get
                Return mWicEquivalentUOM
            End Get
            Set(ByVal Value As String)
                mWicEquivalentUOM = Value
            End Set
        End Property

        Public Property WicEquivalentPkgUnits() As Decimal
            Get
                Return mWicEquivalentPkgUnits
            End Get
            Set(ByVal Value As Decimal)
                mWicEquivalentPkgUnits = Value
            End Set
        End Property

#End Region

#Region "Constructors"
        ''' <summary>
        ''' InitObject runs after MyBase.New has returned, so the defaults it sets are what a new
        ''' Product holds.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            InitObject()
        End Sub
#End Region

#Region "Methods"
        Protected Overrides Sub InitObject()
            ' FieldMappings must hold ProductMapping's mappings before FieldValues.Load is called
            ' with it.
            FieldMappings = ProductMapping.GetMappings()
            FieldValues.Load(FieldMappings)
            mProductId = 0
            mManufacturerId = 0
            mManufacturerBrandId = 0
            mManufacturerBrandTypeId = 0
            mProductClass = ""
            mSubClass = ""
            mSubClassUseCode = ""
            mSubClassTypeCode = ""
            mUnitOfMeasure = ""
            mStatus = ""
            mCreateUserId = ""
            ' Date fields default to Date.MinValue because a Date cannot hold Nothing, so treat
            ' MinValue as a date that was never set.
            mCreateDate = Date.MinValue
            mModifyUserId = ""
            mModifyDate = Date.MinValue
            ' String.Empty and "" produce the same zero-length string, so mixing them here has no
            ' effect.
            mProductName = String.Empty
            mClassDescription = ""
            mSubClassDescription = ""
            mSubClassUseDescription = ""
            mSubClassTypeDescription = ""
            mUomDescription = ""
            mStatusDescription = ""
            mBaseFoodCategoryId = ""
            mWicEquivalentPkgUnits = 0.0
            mWicEquivalentUOM = ""
        End Sub

        ''' <summary>
        ''' No field is validated, so an empty ProductName or a zero ProductId is accepted.
        ''' </summary>
        Public Overrides Sub Verify()
            'Do nothing
        End Sub
#End Region

    End Class

    Public Class Products
        Inherits BusinessObjectCollection

        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As Product
            Get

                ' CType throws InvalidCastException for an element that is not a Product. Because
                ' Item is shadowed, a reference typed as BusinessObjectCollection uses the base
                ' indexer and skips this cast.
                Return CType(MyBase.Item(index), Product)

            End Get
        End Property
#Region "Public Properties"
#End Region

    End Class


End Namespace
