' Maps comment rows from the V_SURVEY_COMMENTS view: agency, site and up to 4000 characters of
' memo text, with no column flagged True.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class SurveyCommentListItemMapping : Inherits MappingBase

#Region "Mapping"

        Public Shared Function GetMappings() As FieldMappings
            Dim targetTable As String = "V_SURVEY_COMMENTS"
            Dim mappings As New FieldMappings() With {.TableName = targetTable}

            mappings.Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
            mappings.Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
            mappings.Add(New FieldMapping("Comments", "MEMOTEXT", False, "String", DataType.String, 4000))

            ' Rows sort by site and then by comment text. Agency is not part of the sort, so
            ' comments from two agencies whose sites share an id are interleaved.
            Dim orderby As New OrderbyClause
            orderby.Add("ServiceSiteId", SortDirection.Asc)
            orderby.Add("Comments", SortDirection.Asc)
            mappings.OrderBy = orderby

            Return mappings

        End Function

#End Region

    End Class
End Namespace
