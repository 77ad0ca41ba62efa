Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache
Imports DRALENIA.BPDS.Base

'''<Summary>
'''Class represents a row in the Vendor Alert Violations Grid.
''' </Summary>
Public Class VendorViolationPointsListItem
    Inherits BusinessObject
    Private mVendorId As String
    Private mViolationTypeDescription As String
    Private mSanctionPoints As Integer

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal Value As String)
            mVendorId = Value
        End Set
    End Property
    Public Property ViolationTypeDescription() As String
        Get
            Return mViolationTypeDescription
        End Get
        Set(ByVal Value As String)
            mViolationTypeDescription = Value
        End Set
    End Property
    Public Property SanctionPoints() As Integer
        Get
            Return mSanctionPoints
        End Get
        Set(ByVal Value As Integer)
            mSanctionPoints = Value
        End Set
    End Property
    ''' <summary>
    ''' Calls InitObject directly to set the defaults below.
    ''' </summary>
    Public Sub New()
        InitObject()

    End Sub

    ''' <summary>
    ''' Unlike the other list items, no field mappings are set or loaded here; only the three
    ''' properties are reset.
    ''' </summary>
    Protected Overrides Sub InitObject()

        mVendorId = ""
        mViolationTypeDescription = ""
        mSanctionPoints = 0

    End Sub

    'The Verify method actually doesn't do anything.  It's just required by the base class.
    Public Overrides Sub Verify()

    End Sub
End Class
