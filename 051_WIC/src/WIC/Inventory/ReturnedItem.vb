' Holds one returned item as a BusinessObject: product id, return date, notes, RManNumber, serial
' number, quantity and create/modify audit values, each kept in a private field behind a plain
' property. The constructor calls InitObject, which gets the mappings from ReturnedItemMapping,
' loads them into FieldValues and then resets every field to its default.
Imports Wic.Inventory.Mapping
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Namespace WIC.Inventory

Public Class ReturnedItem
    Inherits BusinessObject

#Region "Private fields"
    ''' <summary>
    ''' Backs InventoryReturnedItemId, so a search for the field name alone will not find the public
    ''' property.
    ''' </summary>
    Private mReturnedItemId As Integer
    Private mProductId As Integer
    Private mReturnedDate As DateTime
    Private mNotes As String
    Private mRManNumber As String
    Private mSerialNbr As String
    Private mQuantity As Int32
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
#End Region


#Region "Public properties"

    Public Property InventoryReturnedItemId() As Integer
        Get
            Return mReturnedItemId
        End Get
        Set(ByVal Value As Integer)
            mReturnedItemId = Value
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

    Public Property ReturnedDate() As DateTime
        Get
            Return mReturnedDate
        End Get
        Set(ByVal Value As DateTime)
            mReturnedDate = Value
        End Set
    End Property

    Public Property Notes() As String
        Get
            Return mNotes
        End Get
        Set(ByVal Value As String)
            mNotes = Value
        End Set
    End Property

    Public Property RManNumber() As String
        Get
            Return mRManNumber
        End Get
        Set(ByVal Value As String)
            mRManNumber = Value
        End Set
    End Property

    Public Property SerialNbr() As String
        Get
            Return mSerialNbr
        End Get
        Set(ByVal Value As String)
            mSerialNbr = Value
        End Set
    End Property

    Public Property Quantity() As Int32
        Get
            Return mQuantity
        End Get
        Set(ByVal Value As Int32)
            mQuantity = Value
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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Construction always goes through InitObject, so each new instance starts with its mappings
    ''' loaded and its fields at their defaults.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub
#End Region

#Region "Protected, Public, Private methods"
    Protected Overrides Sub InitObject()

        ' FieldMappings must be assigned before FieldValues.Load receives it. Swapping the two
        ' lines would load whatever FieldMappings held before.
        FieldMappings = ReturnedItemMapping.GetMappings()

        FieldValues.Load(FieldMappings)

        ' Nothing gives each type its default value. Integer fields become 0 and DateTime fields
        ' become DateTime.MinValue, so a new item reports an id, ProductId and Quantity of 0.
        mReturnedItemId = Nothing
        mProductId = Nothing
        mReturnedDate = nothing
        ' Strings are set to "" rather than Nothing, so Notes, RManNumber, SerialNbr and the user
        ' ids read back as empty strings on a new object.
        mNotes = ""
        mRManNumber = ""
        mSerialNbr = ""
        mQuantity = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End sub

    ''' <summary>
    ''' The override's body is empty, so calling Verify leaves every field as it was set.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
End Namespace
