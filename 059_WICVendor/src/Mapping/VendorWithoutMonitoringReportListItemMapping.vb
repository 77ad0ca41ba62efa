' Maps V_VENDOR_WITHOUT_MONITORING_REPORTITEMS onto a report item that lists vendors with their
' staff name, last visit and violation details. GetMappings returns a new FieldMappings on each
' call, and every column name matches its property name exactly.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class VendorWithoutMonitoringReportListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim MyFieldMappings As New FieldMappings
            With MyFieldMappings
                .TableName = "V_VENDOR_WITHOUT_MONITORING_REPORTITEMS"
                ' StaffName allows only ten characters, narrower than the fifty used for the
                ' vendor name.
                .Add(New FieldMapping("StaffName", "StaffName", False, "String", DataType.String, 10))
                .Add(New FieldMapping("VendorId", "VendorId", False, "String", DataType.String, 6))
                .Add(New FieldMapping("VendorName", "VendorName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("VisitType", "VisitType", False, "String", DataType.String, 135))
                .Add(New FieldMapping("LastVisitDate", "LastVisitDate", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("VisitReason", "VisitReason", False, "String", DataType.String, 135))
                .Add(New FieldMapping("ViolationDescription", "ViolationDescription", False, "String", DataType.String, 135))
                ' Both numeric fields here are marked NullIfZero, while StartDate and
                ' LastVisitDate have no marking.
                .Add(New FieldMapping("SanctionPoints", "SanctionPoints", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NullIfZero))
                .Add(New FieldMapping("MonitoringVisitId", "MonitoringVisitId", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NullIfZero))
                .Add(New FieldMapping("StartDate", "StartDate", False, "Date", DataType.DateTime, 0))

            End With
            Return MyFieldMappings
        End Function
    End Class
End Namespace
