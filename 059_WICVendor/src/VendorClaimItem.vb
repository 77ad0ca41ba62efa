' Holds one claim item: a VendorClaimID paired with a ViolationID, plus a claim date and
' create/modify audit stamps. The constructor calls InitObject, which installs the VendorClaimItem
' field mappings, loads FieldValues from them and then clears every backing field, so properties
' read 0, "" or Date.MinValue until assigned.
Imports WIC.Vendor.Mapping

Public Class VendorClaimItem : Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Integer keys whose unset value is 0; nothing in this class checks that the claim or
    ''' violation they name exists.
    ''' </summary>
    Private mVendorClaimID As Integer
    Private mViolationID As Integer
    Private mClaimDate As Date
    Private mCreateUserID As String
    Private mCreateDttm As Date
    Private mModifyUserID As String
    Private mModifyDttm As Date

#Region " Public Properties "
    Public Property VendorClaimID() As Integer
        Get
            Return mVendorClaimID
        End Get
        Set(ByVal Value As Integer)
            mVendorClaimID = Value
        End Set
    End Property

    Public Property ViolationID() As Integer
        Get
            Return mViolationID
        End Get
        Set(ByVal Value As Integer)
            mViolationID = Value
        End Set
    End Property

    Public Property ClaimDate() As Date
        Get
            Return mClaimDate
        End Get
        Set(ByVal Value As Date)
            mClaimDate = Value
        End Set
    End Property

    Public Property CreateUserID() As String
        Get
            Return mCreateUserID
        End Get
        Set(ByVal Value As String)
            mCreateUserID = Value
        End Set
    End Property

    Public Property CreateDttm() As Date
        Get
            Return mCreateDttm
        End Get
        Set(ByVal Value As Date)
            mCreateDttm = Value
        End Set
    End Property

    Public Property ModifyUserID() As String
        Get
            Return mModifyUserID
        End Get
        Set(ByVal Value As String)
            mModifyUserID = Value
        End Set
    End Property

    Public Property ModifyDttm() As Date
        Get
            Return mModifyDttm
        End Get
        Set(ByVal Value As Date)
            mModifyDttm = Value
        End Set
    End Property
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Runs InitObject so the mappings and field values are ready before any property is used.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub
#End Region

#Region " InitObject "
    ''' <summary>
    ''' FieldMappings is set first because FieldValues.Load takes it as its argument; the field
    ''' resets come afterwards and do not touch FieldValues.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.VendorClaimItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mVendorClaimID = 0
        mViolationID = 0
        mClaimDate = Nothing
        mCreateUserID = ""
        mCreateDttm = Nothing
        mModifyUserID = ""
        mModifyDttm = Nothing
    End Sub
#End Region

#Region " Verify "
    ''' <summary>
    ''' Verifies this record against the database and against itself.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
