' Builds the mapping for the Routine Monitoring schedule search results read from
' V_ROUTINE_MONITORING_SCHEDULE. It pairs vendor, address, staff, agency and current status
' properties with their columns.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    ''' --Routine Monitoring--
    ''' <summary>
    ''' Mapping class for the Routine Monitoring report's Monitoring Department schedule status search results.
    ''' </summary>
    Public Class RoutineMonitoringReportListItemMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As FieldMappings

            Dim mapping = New FieldMappings
            With mapping
                .TableName = "V_ROUTINE_MONITORING_SCHEDULE"

                ' No entry here passes True as the third argument and none carries a field type
                ' tag, so this mapping has no key or audit columns. Several column names are mixed
                ' case and are used exactly as written.
                .Add(New FieldMapping("VendorId", "VendorId", False, "String", DataType.String, 6))
                .Add(New FieldMapping("VendorName", "VendorName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", DataType.String, 50))
                .Add(New FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", False, "String", DataType.String, 50))
                .Add(New FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", DataType.String, 30))
                .Add(New FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", DataType.String, 9))
                .Add(New FieldMapping("Staff", "Staff", False, "String", DataType.String, 10))
                ' IsPrimaryAgency declares its property type as Boolean while its DataType is
                ' String with size 1. The two sides have to be kept in step if either changes.
                .Add(New FieldMapping("IsPrimaryAgency", "IsPrimaryAgency", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))

                .Add(New FieldMapping("CurrentStatus", "CURRENTSTATUS", False, "String", DataType.String, 1))

            End With

            Return mapping
        End Function
    End Class
End Namespace
