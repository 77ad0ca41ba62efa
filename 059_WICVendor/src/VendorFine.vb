' Holds one fine assessed against a vendor: the amount, the date, the staff member, and create and
' modify audit fields. The constructor calls InitObject, which loads the VendorFineMapping column
' mappings into FieldValues and resets every field to an empty default. Verify is empty, so no
' rule is checked for a fine.
Imports WIC.Vendor.Mapping


Public Class VendorFine
    Inherits DRALENIA.BPDS.BusinessObject


    Private mFineID As Integer

    Public Property FineID() As Integer
        Get
            Return Me.mFineID
        End Get
        Set(ByVal Value As Integer)
            Me.mFineID = Value
        End Set
    End Property

    Private mVendorID As String

    Public Property VendorID() As String
        Get
            Return Me.mVendorID
        End Get
        Set(ByVal Value As String)
            Me.mVendorID = Value
        End Set
    End Property

    Private mFineDate As Date

    Public Property FineDate() As Date
        Get
            Return Me.mFineDate
        End Get
        Set(ByVal Value As Date)
            Me.mFineDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Decimal keeps the assessed amount exact, without the binary rounding of Double.
    ''' </summary>
    Private mFineAssessed As Decimal

    Public Property FineAssessed() As Decimal
        Get
            Return Me.mFineAssessed
        End Get
        Set(ByVal Value As Decimal)
            Me.mFineAssessed = Value
        End Set
    End Property

    Private mStaffMember As String

    Public Property StaffMember() As String
        Get
            Return Me.mStaffMember
        End Get
        Set(ByVal Value As String)
            Me.mStaffMember = Value
        End Set
    End Property

    Private mCreateUserID As String

    Public Property CreateUserID() As String
        Get
            Return Me.mCreateUserID
        End Get
        Set(ByVal Value As String)
            Me.mCreateUserID = Value
        End Set
    End Property

    Private mCreateDttm As Date

    Public Property CreateDttm() As Date
        Get
            Return Me.mCreateDttm
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDttm = Value
        End Set
    End Property

    Private mModifyUserID As String

    Public Property ModifyUserID() As String
        Get
            Return Me.mModifyUserID
        End Get
        Set(ByVal Value As String)
            Me.mModifyUserID = Value
        End Set
    End Property

    Private mModifyDttm As Date

    Public Property ModifyDttm() As Date
        Get
            Return Me.mModifyDttm
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDttm = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub


    ''' <summary>
    ''' FieldMappings must be set before FieldValues.Load, which is passed them. Dates start at
    ''' Date.MinValue, the amount and id at 0, and text at "".
    ''' </summary>
    Protected Overrides Sub InitObject()

        MyBase.FieldMappings = Mapping.VendorFineMapping.GetMappings
        Me.FieldValues.Load(MyBase.FieldMappings)

        Me.mFineID = 0
        Me.mVendorID = ""
        Me.mFineDate = Date.MinValue
        Me.mFineAssessed = 0
        Me.mStaffMember = ""
        Me.mCreateUserID = ""
        Me.mCreateDttm = Date.MinValue
        Me.mModifyUserID = ""
        Me.mModifyDttm = Date.MinValue

    End Sub

    ''' <summary>
    ''' Left empty: a VendorFine passes verification whatever its field values.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
