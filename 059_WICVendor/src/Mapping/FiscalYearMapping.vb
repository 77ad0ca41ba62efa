' Maps only VendorId and Year from REDEMPTIONHISTORY. Year is flagged True in the third argument,
' and both fields are untyped with size 6. GetMappings returns a new FieldMappings on each call.
#Region "Namespaces"

Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.Vendor.BusinessLogicLayer.FinalDisposition

#End Region

#Region "FiscalYearMapping Class"

Namespace Mapping

Public Class FiscalYearMapping : Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fms
            .TableName = "REDEMPTIONHISTORY"
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", , , , 6))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Year", "YEAR", True, , , 6))

        End With
        GetMappings = fms
    End Function

End Class

#End Region

End Namespace
