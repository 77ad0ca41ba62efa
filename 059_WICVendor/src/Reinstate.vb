''' <summary>
''' Represents one reinstatement record for a vendor: its id, vendor, reinstatement date, an update
''' record code, and create/modify audit fields. InitObject loads the field mappings from
''' ReinstateMapping into FieldValues and then clears every property, using Date.MinValue for an
''' unset date. Verify performs no checks, and the Reinstates collection returns its items already
''' cast to Reinstate.
''' </summary>
Public Class Reinstate
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Constructor "
    Public Sub New()
    End Sub
#End Region

#Region " Properties "

    ''' <summary>
    ''' These fields have no initializers; the strings start as Nothing and get their empty values
    ''' only when InitObject runs.
    ''' </summary>
    Private mReinstateId As Integer
    Private mVendorId As String
    Private mReinstateDate As Date
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    Public Property ReinstateId() As Integer
        Get
            Return mReinstateId
        End Get
        Set(ByVal Value As Integer)
            mReinstateId = Value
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

    Public Property ReinstateDate() As Date
        Get
            Return mReinstateDate
        End Get
        Set(ByVal Value As Date)
            mReinstateDate = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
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

#Region " Methods "

#Region "Mapping of fields "
    ''' <summary>
    ''' Mappings are assigned before FieldValues.Load reads them. The resets after it leave a zero
    ''' id, empty strings and Date.MinValue in every date field.
    ''' </summary>
    Protected Overrides Sub InitObject()

        FieldMappings = Mapping.ReinstateMapping.GetMappings()
        ' load all fields into object
        FieldValues.Load(FieldMappings)

        mReinstateId = 0
        mVendorId = ""
        mReinstateDate = Date.MinValue
        mUpdateRecordCode = ""
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue

    End Sub
#End Region

    ''' <summary>
    ''' Empty, so any combination of values passes validation.
    ''' </summary>
    Public Overrides Sub Verify()
        'place any business rule validation in this function
    End Sub

#End Region

End Class

Public Class Reinstates
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Shadows the base indexer so callers get a Reinstate without casting; the setter stores the
    ''' value unchanged in the base collection.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As Reinstate
        Get
            ' CType throws InvalidCastException if the stored item is not a Reinstate.
            Return CType(MyBase.Item(index), Reinstate)
        End Get
        Set(ByVal Value As Reinstate)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
