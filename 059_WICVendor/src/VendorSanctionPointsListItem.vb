' Holds one vendor's sanction points row: id, name, current status as text, and an integer point
' count. InitObject takes the field mappings from VendorSanctionPointsListItemMapping, loads them
' into FieldValues and resets the fields to empty values. VendorSanctionPointsListItems holds
' these rows by index.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS

Public Class VendorSanctionPointsListItem
    Inherits BusinessObject


#Region " Property Declarations "

    Private mVendorId As String
    Private mVendorName As String
    Private mCurrentStatus As String
    Private mSanctionPoints As Integer

#End Region

#Region " Property Accessors "

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal value As String)
            mVendorId = value
        End Set
    End Property

    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get
        Set(ByVal value As String)
            mVendorName = value
        End Set
    End Property

    Public Property CurrentStatus() As String
        Get
            Return mCurrentStatus
        End Get
        Set(ByVal value As String)
            mCurrentStatus = value
        End Set
    End Property

    Public Property SanctionPoints() As Integer
        Get
            Return mSanctionPoints
        End Get
        Set(ByVal value As Integer)
            mSanctionPoints = value
        End Set
    End Property


#End Region

#Region " Constructor "

    ''' <summary>
    ''' This constructor does not call InitObject itself, unlike the other list items here.
    ''' </summary>
    Sub New()

    End Sub

#End Region

#Region " BusinessObject Implementation "

    Protected Overrides Sub InitObject()
        ' Mappings are assigned first because the next line passes them to FieldValues.Load.
        Me.FieldMappings = VendorSanctionPointsListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        mVendorId = ""
        mVendorName = ""
        mCurrentStatus = ""
        ' Points reset to 0, and the strings to empty rather than Nothing.
        mSanctionPoints = 0
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region
End Class
