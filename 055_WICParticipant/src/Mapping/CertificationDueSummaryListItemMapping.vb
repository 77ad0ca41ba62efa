' Maps certification-due summary rows from V_CertificationDueSummaryListItems, giving an agency, a
' service site with its name, a due date and a WIC status. None of the five columns is
' key-flagged. Every column name matches its property name except one.
Imports DRALENIA
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

    Public Class CertificationDueSummaryListItemMapping
        Inherits MappingBase
        Public Shared Function GetMappings() As BPDS.DataAccess.FieldMappings
            Dim mappings As New BPDS.DataAccess.FieldMappings
            With mappings
                .TableName = "V_CertificationDueSummaryListItems"
                .Add(New BPDS.DataAccess.FieldMapping("AgencyId", "AgencyId", False, GetType(String).Name, BPDS.DataAccess.DataType.ftString, 3))
                .Add(New BPDS.DataAccess.FieldMapping("ServiceSiteId", "ServiceSiteId", False, GetType(String).Name, BPDS.DataAccess.DataType.ftString, 3))
                .Add(New BPDS.DataAccess.FieldMapping("ServiceSiteName", "ServiceSiteName", False, GetType(String).Name, BPDS.DataAccess.DataType.ftString, 50))
                .Add(New BPDS.DataAccess.FieldMapping("CertificationDueDate", "CertificationDueDate", False, "Date", BPDS.DataAccess.DataType.ftDate, 0))
                ' The WicStatus property reads the CertWicStatus column, which is the only case in
                ' this map where the names differ.
                .Add(New BPDS.DataAccess.FieldMapping("WicStatus", "CertWicStatus", False, GetType(String).Name, BPDS.DataAccess.DataType.ftString, 1))
            End With
            Return mappings
        End Function
    End Class


End Namespace
