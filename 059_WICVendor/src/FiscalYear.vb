' Pairs a vendor id with a year as a BPDS BusinessObject. InitObject attaches FiscalYearMapping,
' loads FieldValues, clears the vendor id and sets Year to the value of
' Common.Utilities.GetCurrentFiscalYear().
Imports DRALENIA.BPDS
Imports WIC.Vendor.Mapping
Imports WIC.Common

Public Class FiscalYear
    Inherits BusinessObject


#Region " Accessors "

    Private mVendorId As String
    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal value As String)
            mVendorId = value
        End Set
    End Property

    Private mYear As Integer
    Public Property Year() As Integer
        Get
            Return mYear
        End Get
        Set(ByVal value As Integer)
            mYear = value
        End Set
    End Property

#End Region

#Region " Construction "

    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()
        MyBase.FieldMappings = FiscalYearMapping.GetMappings()
        FieldValues.Load(MyBase.FieldMappings)

        mVendorId = ""
        ' The default year comes from the shared utility rather than a fixed number, so a blank
        ' object carries whatever that utility returns at the moment InitObject runs.
        mYear = Common.Utilities.GetCurrentFiscalYear()
    End Sub

#End Region

#Region " Methods "
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
