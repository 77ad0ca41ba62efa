' Records a replacement of inventory: replacement, inventory and item ids, a received date, a
' quantity, notes, and the create and modify user ids and dates. Construction runs InitObject,
' which loads field values from InventoryReplacementMapping and then resets every backing field to
' zero, an empty string or Date.MinValue. InventoryReplacementItems wraps the base collection so
' that indexed reads come back typed as InventoryReplacement.
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Inventory
''' <summary>
''' Verify has an empty body, so nothing in this class requires a positive quantity, a set date or
''' filled user ids before a save.
''' </summary>
Public Class InventoryReplacement
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Properties "

    Private mInventoryReplacementId As Integer
    Public Property InventoryReplacementId() As Integer
        Get
            Return Me.mInventoryReplacementId
        End Get
        Set(ByVal value As Integer)
            Me.mInventoryReplacementId = value
        End Set
    End Property

    Private mInventoryId As Integer
    Public Property InventoryId() As Integer
        Get
            Return Me.mInventoryId
        End Get
        Set(ByVal value As Integer)
            Me.mInventoryId = value
        End Set
    End Property

    Private mInventoryitemId As Integer
    Public Property InventoryitemId() As Integer
        Get
            Return Me.mInventoryitemId
        End Get
        Set(ByVal value As Integer)
            Me.mInventoryitemId = value
        End Set
    End Property

    Private mReceivedDate As Date
    Public Property ReceivedDate() As Date
        Get
            Return Me.mReceivedDate
        End Get
        Set(ByVal value As Date)
            Me.mReceivedDate = value
        End Set
    End Property

    Private mQuantity As Integer
    Public Property Quantity() As Integer
        Get
            Return Me.mQuantity
        End Get
        Set(ByVal value As Integer)
            Me.mQuantity = value
        End Set
    End Property

    Private mNotes As String
    Public Property Notes() As String
        Get
            Return Me.mNotes
        End Get
        Set(ByVal value As String)
            Me.mNotes = value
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

    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal value As Date)
            Me.mCreateDate = value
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

    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal value As Date)
            Me.mModifyDate = value
        End Set
    End Property

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Runs the override below, so no caller needs to initialise the object separately.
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
        ' The partly qualified name Mapping resolves to WIC.Inventory.Mapping from inside this
        ' namespace; FieldMappings must be set before Load reads it.
        Me.FieldMappings = Mapping.InventoryReplacementMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        ' The reset runs after Load, so these values stand whatever Load put in FieldValues.
        ' Leaving out Me on the first line changes nothing.
        mInventoryReplacementId = 0
        Me.mInventoryId = 0
        Me.mInventoryitemId = 0
        Me.mReceivedDate = Date.MinValue
        Me.mQuantity = 0
        ' Strings start empty rather than Nothing, so Notes and the user ids can be tested with
        ' Length without a null check.
        Me.mNotes = ""
        Me.mCreateUserId = ""
        Me.mCreateDate = Date.MinValue
        Me.mModifyUserId = ""
        Me.mModifyDate = Date.MinValue

    End Sub

    ''' <summary>
    ''' Verify that this object would be able to save against the db
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class

''' <summary>
''' Collector class to hold several InventoryReplacement objects together and under one variable
''' </summary>
Public Class InventoryReplacementItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' CType raises InvalidCastException when an element of another type sits at that index.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal index As Integer) As InventoryReplacement
        Get
            Return CType(MyBase.Item(index), InventoryReplacement)
        End Get
    End Property

End Class
End Namespace
