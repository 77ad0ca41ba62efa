' Adds a wholesaler id, a license number and a system-defined flag to SupplierBase; InitObject
' runs the base set-up before switching FieldMappings to WholesalerMapping and resetting the three
' fields here.
Imports WIC.Vendor.Mapping

Public Class Wholesaler
    Inherits SupplierBase

#Region "Data Members"
    Private mWholesalerId As Integer
    Private mLicenseNumber As String
    Private mIsSystemDefined As Boolean
#End Region

#Region "Public Properties"

    Public Property WholesalerId() As Integer
        Get
            Return mWholesalerId
        End Get
        Set(ByVal value As Integer)
            mWholesalerId = value
        End Set
    End Property

    Public Property LicenseNumber() As String
        Get
            Return mLicenseNumber
        End Get
        Set(ByVal value As String)
            mLicenseNumber = value
        End Set
    End Property

    ''' <summary>
    ''' Starts as False after InitObject; nothing here stops callers from changing it.
    ''' </summary>
    Public Property IsSystemDefined() As Boolean
        Get
            Return mIsSystemDefined
        End Get
        Set(ByVal value As Boolean)
            mIsSystemDefined = value
        End Set
    End Property

#End Region

#Region "Constructors"
    Public Sub New()
    End Sub
#End Region

#Region "Initialize "

    Protected Overrides Sub InitObject()
        ' Runs the base set-up first; the assignment below then decides which mappings
        ' FieldMappings holds when this method returns, so it must stay after this call.
        MyBase.InitObject()
        FieldMappings = WholesalerMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mWholesalerId = 0
        mLicenseNumber = ""
        mIsSystemDefined = False
    End Sub
#End Region

#Region "Property Verifications"
    Public Overrides Sub Verify()
    End Sub
#End Region
End Class
