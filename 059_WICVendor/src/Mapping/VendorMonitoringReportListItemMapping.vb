' Builds the field list that binds monitoring report item properties to columns of
' V_VENDOR_MONITORING_REPORTITEMS, creating a new collection on each GetMappings call. Every
' column name matches its property name letter for letter. No mapping sets the third argument to
' True or attaches a value generator.
Option Explicit On

Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

Public Class VendorMonitoringReportListItemMapping
    Inherits Base.MappingBase


#Region "Public Shared Function: GetMapping"

    Public Shared Function GetMappings() As FieldMappings

        Dim mappings As New FieldMappings

        With mappings

            .TableName = "V_VENDOR_MONITORING_REPORTITEMS"

            .Add(New FieldMapping("StaffName", "StaffName", False, "String", DataType.String, 10))
            .Add(New FieldMapping("VendorId", "VendorId", False, "String", DataType.String, 6))
            .Add(New FieldMapping("VendorName", "VendorName", False, "String", DataType.String, 50))
            .Add(New FieldMapping("VisitType", "VisitType", False, "String", DataType.String, 135))
            .Add(New FieldMapping("VisitDate", "VisitDate", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("VisitReason", "VisitReason", False, "String", DataType.String, 135))
            .Add(New FieldMapping("ViolationDescription", "ViolationDescription", False, "String", DataType.String, 135))
            ' SanctionPoints and MonitoringVisitId follow the pattern the other vendor mappings
            ' use for integer properties: Int32 over a Decimal column, length 0, ReadOnly.
            .Add(New FieldMapping("SanctionPoints", "SanctionPoints", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("MonitoringVisitId", "MonitoringVisitId", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))


        End With

        Return mappings

    End Function

#End Region

End Class


End Namespace
