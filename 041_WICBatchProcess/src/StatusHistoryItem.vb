' Holds one status history row for a vendor: its id, the vendor id, the status text, when it
' changed, an update record text, and create and modify audit fields. InitObject binds the object
' to the shared mapping list from Mapping.StatusHistoryMapping, loads FieldValues from it and
' resets every field to an empty value. Each property name matches a field name in that mapping.
' StatusHistoryItems is the typed collection of these objects.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess

Public Class StatusHistoryItem

    Inherits BusinessObject

#Region "  "

    ''' <summary>
    ''' Backing fields for the mapped columns; each has an entry of the same name in
    ''' StatusHistoryMapping.
    ''' </summary>
    Private mStatusHistoryId As Int32
    Private mVendorId As String
    Private mStatus As String
    Private mDateOfChange As Date
    Private mUpdateRecord As String

    ''' <summary>
    ''' Audit fields, reset in InitObject like the rest.
    ''' </summary>
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region " public methods "

    ''' <summary>
    ''' Initialize class field values.
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitObject()

        ' setup the map between the database and the class parameters
        FieldMappings = Mapping.StatusHistoryMapping.GetMappings()

        ' initialize the object values
        FieldValues.Load(FieldMappings)

        ' initialize class fields
        mStatusHistoryId = 0
        ' Strings start as String.Empty rather than Nothing, so a fresh object can be read without
        ' null checks.
        mVendorId = String.Empty
        mStatus = String.Empty
        ' Date.MinValue stands for a date that has not been set, here and for the audit dates
        ' below.
        mDateOfChange = Date.MinValue
        mUpdateRecord = String.Empty
        mCreateUserId = String.Empty
        mCreateDate = Date.MinValue
        mModifyUserId = String.Empty
        mModifyDate = Date.MinValue

    End Sub


#End Region

#Region "  "

    ''' <summary>
    ''' Plain accessors with no checks; values are stored exactly as given, including Nothing for
    ''' strings.
    ''' </summary>
    Public Property StatusHistoryId() As Int32
        Get
            Return mStatusHistoryId
        End Get
        Set(ByVal Value As Int32)
            mStatusHistoryId = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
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

    Public Property DateOfChange() As Date
        Get
            Return mDateOfChange
        End Get
        Set(ByVal Value As Date)
            mDateOfChange = Value
        End Set
    End Property

    Public Property UpdateRecord() As String
        Get
            Return mUpdateRecord
        End Get
        Set(ByVal Value As String)
            mUpdateRecord = Value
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

#End Region

#Region "BO Methods"

    ''' <summary>
    ''' Handle special primary keys allocation settings, if necessary
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class


''' <summary>
''' Collection of StatusHistoryItem
''' </summary>
''' <remarks></remarks>
Public Class StatusHistoryItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Returns the indexed business object.
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As StatusHistoryItem
        Get
            ' The cast raises InvalidCastException if the entry at that index is not a
            ' StatusHistoryItem.
            Return CType(MyBase.Item(index), StatusHistoryItem)
        End Get
    End Property

End Class
