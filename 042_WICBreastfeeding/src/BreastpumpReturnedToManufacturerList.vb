' Describes one breast pump returned to the manufacturer for listing, together with a typed
' collection of such rows. The item adds to the shared inventory base the return date and reason,
' a description of damage, and the participant's state WIC id and name parts. It also holds
' descriptions of the product subclass use and type. InitObject assigns this item's mapping, loads
' field values from it, and resets only the fields declared here.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports BPDS.Com.SDC.Common

Public Class BreastpumpReturnedToManufacturerListItem
    Inherits BFInventoryListItemBase

    ''' <summary>
    ''' This is the only Date field; InitObject sets it to the default Date, midnight on 1 January
    ''' of year 1.
    ''' </summary>
    Private mReturnedDate As Date
    Private mReturnedReason As String
    Private mDescriptionOfDamage As String
    Private mStateWicId As String
    Private mFirstName As String
    Private mLastName As String
    Private mMiddleInitial As String
    Private mProductSubClassUseDesc As String
    Private mProductSubClassTypeDesc As String

    Public Property ProductSubClassTypeDesc() As String
        Get
            Return mProductSubClassTypeDesc
        End Get
        Set(ByVal Value As String)
            mProductSubClassTypeDesc = Value
        End Set
    End Property

    Public Property ProductSubClassUseDesc() As String
        Get
            Return mProductSubClassUseDesc
        End Get
        Set(ByVal Value As String)
            mProductSubClassUseDesc = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property
    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property
    Public Property MiddleInitial() As String
        Get
            Return mMiddleInitial
        End Get
        Set(ByVal Value As String)
            mMiddleInitial = Value
        End Set
    End Property
    Public Property LastName() As String
        Get
            Return mLastName
        End Get
        Set(ByVal Value As String)
            mLastName = Value
        End Set
    End Property

    Public Property ReturnedDate() As Date
        Get
            Return mReturnedDate
        End Get
        Set(ByVal Value As Date)
            mReturnedDate = Value
        End Set
    End Property
    Public Property ReturnedReason() As String
        Get
            Return mReturnedReason
        End Get
        Set(ByVal Value As String)
            mReturnedReason = Value
        End Set
    End Property
    Public Property DescriptionOfDamage() As String
        Get
            Return mDescriptionOfDamage
        End Get
        Set(ByVal Value As String)
            mDescriptionOfDamage = Value
        End Set
    End Property
    ''' <summary>
    ''' The mapping must be assigned before FieldValues.Load reads it.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Initialize Field Mapping
        Me.FieldMappings = Mapping.BreastpumpReturnedToManufacturerListItemMapping.GetMappings()
        FieldValues.Load(Me.FieldMappings)
        ' Only this class's own fields are reset here; unlike in the other inventory list items,
        ' the inherited agency, site, product and brand fields are left as they are.
        mReturnedDate = Nothing
        mReturnedReason = ""
        mDescriptionOfDamage = ""
        mStateWicId = ""
        mFirstName = ""
        mLastName = ""
        mMiddleInitial = ""
        mProductSubClassUseDesc = ""
        mProductSubClassTypeDesc = ""
    End Sub
    Public Overrides Sub Verify()
        ' insert verifications so Set methods
        ' can be called in any order

    End Sub
End Class 'BreastpumpReturnedToManufacturerListItem

Public Class BreastpumpReturnedToManufacturerListItems
    Inherits BusinessObjectCollection

    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) _
        As BreastpumpReturnedToManufacturerListItem
        Get
            ' CType throws InvalidCastException if the stored object is not a
            ' BreastpumpReturnedToManufacturerListItem.
            Return CType(MyBase.Item(index), BreastpumpReturnedToManufacturerListItem)

        End Get
    End Property
End Class
