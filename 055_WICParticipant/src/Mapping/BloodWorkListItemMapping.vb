' Builds a new FieldMappings on each call to GetMappings, tying the delayed blood work view's
' columns to list item properties and fixing the row order. Every column maps to a property of the
' same name except the clinic one, and each column's type and width are set here.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    ''' <summary>
    ''' Reads rows from V_DelayedBloodWorkListItems for a list. No field is a key. Rows sort by
    ''' service site name, then by last name.
    ''' </summary>
    Public Class BloodWorkListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings
            Dim orderBys As New DRALENIA.BPDS.DataAccess.OrderbyClause
            With mappings
                .TableName = "V_DelayedBloodWorkListItems"
                .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, GetType(String).Name, DataType.ftString, 50))
                .Add(New FieldMapping("StateWicId", "StateWicId", False, GetType(String).Name, DataType.ftString, 8))
                .Add(New FieldMapping("ParticipantName", "ParticipantName", False, GetType(String).Name, DataType.ftString, 49))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, GetType(String).Name, DataType.ftString, 3))
                ' The ClinicId property reads the view's ServiceSiteId column.
                .Add(New FieldMapping("ClinicId", "ServiceSiteId", False, GetType(String).Name, DataType.ftString, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, GetType(String).Name, DataType.ftString, 50))
                ' Date fields pass zero as their length, while string fields pass their column
                ' width.
                .Add(New FieldMapping("ResultDate", "ResultDate", False, "Date", DataType.ftDate, 0))
                .Add(New FieldMapping("PossibleTerminationDate", "PossibleTerminationDate", False, "Date", DataType.ftDate, 0))

                ' The order of these calls matters: rows group by service site name first, and
                ' last name only breaks ties within a site.
                .OrderBy.Add("ServiceSiteName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                ' LastName is not among the mapped fields, so rows sort by a view column that no
                ' property reads.
                .OrderBy.Add("LastName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            End With
            Return mappings
        End Function
    End Class

End Namespace
