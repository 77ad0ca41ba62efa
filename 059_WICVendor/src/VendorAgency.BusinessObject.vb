' Holds one vendor-agency record in memory: vendor and agency IDs, a primary-agency flag, an
' update record code, create and modify audit fields and a Deleted flag. Each value is stored in a
' private field behind a plain get/set property with no validation. InitObject first attaches the
' field mappings from VendorAgencyMapping and loads FieldValues from them, then resets every
' backing field. VendorAgencies collects these objects by index.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports WIC.Vendor.ConstantsVendor
Imports WIC.Vendor.BusinessProcess
Imports WIC.Common

#Region " VendorAgency "

Public Class VendorAgency
    Inherits DRALENIA.BPDS.BusinessObject

    Private mVendorId As String
    Private mAgencyId As String
    Private mIsPrimaryAgency As Boolean
    Private mUpdateRecordCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mDeleted As Boolean

    ''' <summary>
    ''' Deleted is only a stored flag here; setting it changes no other field.
    ''' </summary>
    Public Property Deleted() As Boolean
        Get
            Return mDeleted
        End Get
        Set(ByVal Value As Boolean)
            Me.mDeleted = Value
        End Set
    End Property

    Public Property VendorId() As String
        Get
            Return Me.mVendorId
        End Get
        Set(ByVal Value As String)
            Me.mVendorId = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return Me.mAgencyId
        End Get
        Set(ByVal Value As String)
            Me.mAgencyId = Value
        End Set
    End Property

    Public Property IsPrimaryAgency() As Boolean
        Get
            Return Me.mIsPrimaryAgency
        End Get
        Set(ByVal Value As Boolean)
            Me.mIsPrimaryAgency = Value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return Me.mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            Me.mUpdateRecordCode = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return Me.mCreateUserId
        End Get
        Set(ByVal Value As String)
            Me.mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            Me.mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return Me.mModifyUserId
        End Get
        Set(ByVal Value As String)
            Me.mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            Me.mModifyDate = Value
        End Set
    End Property


    Public Sub New()
        MyBase.new
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings is assigned before FieldValues.Load because Load is passed that same
        ' mapping set.
        Me.FieldMappings = VendorAgencyMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        ' After InitObject each string property returns an empty string rather than Nothing, and
        ' each flag returns False, until a setter assigns a value.
        Me.mVendorId = String.Empty
        Me.mAgencyId = String.Empty
        Me.mIsPrimaryAgency = False
        Me.mUpdateRecordCode = String.Empty
        Me.mCreateUserId = String.Empty
        ' Assigning Nothing to a DateTime gives DateTime.MinValue, so an unset CreateDate or
        ' ModifyDate reads as that minimum value, not as a null.
        Me.mCreateDate = Nothing
        Me.mModifyUserId = String.Empty
        Me.mModifyDate = Nothing
        Me.mDeleted = False
    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class

#End Region
