' Records a return of a product: id, product id, return date, notes, an RManNumber text, a serial
' number, a quantity, and the create and modify user ids and dates. New runs InitObject, which
' loads values from InventoryReturnedItemMapping and then sets each backing field to zero, an
' empty string or Date.MinValue. InventoryReturnedItems offers typed indexed reads of a set of
' these.
Imports System.Reflection.ParameterModifier
Imports DRALENIA.BPDS.Base.FieldValues
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory
''' <summary>
''' Verify has an empty body, so a quantity of zero or below, or an empty serial number, is not
''' checked by this class.
''' </summary>
Public Class InventoryReturnedItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Properties "

    Private mInventoryReturnedItemId As Integer
    Public Property InventoryReturnedItemId() As Integer
        Get
            Return Me.mInventoryReturnedItemId
        End Get
        Set(ByVal Value As Integer)
            Me.mInventoryReturnedItemId = Value
        End Set
    End Property

    Private mProductId As Integer
    Public Property ProductId() As Integer
        Get
            Return Me.mProductId
        End Get
        Set(ByVal Value As Integer)
            Me.mProductId = Value
        End Set
    End Property

    Private mReturnedDate As Date
    Public Property ReturnedDate() As Date
        Get
            Return Me.mReturnedDate
        End Get
        Set(ByVal Value As Date)
            Me.mReturnedDate = Value
        End Set
    End Property

    Private mNotes As String
    Public Property Notes() As String
        Get
            Return mNotes
        End Get
        Set(ByVal Value As String)
            Me.mNotes = Value
        End Set
    End Property

    ''' <summary>
    ''' RManNumber is plain text, so any characters are kept as given; it starts as String.Empty.
    ''' </summary>
    Private mRManNumber As String
    Public Property RManNumber() As String
        Get
            Return Me.mRManNumber
        End Get
        Set(ByVal Value As String)
            Me.mRManNumber = Value
        End Set
    End Property

    Private mSerialNbr As String
    Public Property SerialNbr() As String
        Get
            Return Me.mSerialNbr
        End Get
        Set(ByVal Value As String)
            Me.mSerialNbr = Value
        End Set
    End Property

    Private mQuantity As Integer
    Public Property Quantity() As Integer
        Get
            Return Me.mQuantity
        End Get
        Set(ByVal Value As Integer)
            Me.mQuantity = Value
        End Set
    End Property


    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal value As Date)
            Me.mCreateDate = value
        End Set
    End Property

    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return Me.mCreateUserId
        End Get
        Set(ByVal value As String)
            Me.mCreateUserId = value
        End Set
    End Property

    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal value As Date)
            Me.mModifyDate = value
        End Set
    End Property

    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return Me.mModifyUserId
        End Get
        Set(ByVal value As String)
            Me.mModifyUserId = value
        End Set
    End Property

#End Region


#Region " Constructors "

    ''' <summary>
    ''' Runs the override below, so the object is loaded and reset before New returns.
    ''' </summary>
    Public Sub New()
        Me.InitObject()
    End Sub

#End Region

#Region " Overridden methods "

    ''' <summary>
    ''' Initialize an instance
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Assigned first, because Load reads FieldMappings on the next line.
        Me.FieldMappings = Mapping.InventoryReturnedItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        Me.mInventoryReturnedItemId = 0
        Me.mProductId = 0
        Me.mReturnedDate = Date.MinValue
        ' String.Empty and the empty literal used below for the user ids are the same value, so
        ' mixing them has no effect.
        Me.mRManNumber = String.Empty
        Me.mSerialNbr = String.Empty
        Me.mQuantity = 0
        Me.mNotes = String.Empty
        Me.mCreateDate = Date.MinValue
        Me.mCreateUserId = ""
        Me.mModifyDate = Date.MinValue
        Me.mModifyUserId = ""
    End Sub

    ''' <summary>
    ''' Verify that this object would be able to save against the db
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

Public Class InventoryReturnedItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Returns the base element cast to InventoryReturnedItem; CType throws InvalidCastException
    ''' for an element of another type.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As InventoryReturnedItem
        Get
            Return CType(MyBase.Item(index), InventoryReturnedItem)
        End Get
    End Property

End Class
End Namespace
