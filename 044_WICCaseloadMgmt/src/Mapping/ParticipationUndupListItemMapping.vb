' Maps the V_REPORTED_PARTICIPATION_UNDUP view onto a list item with service site, WIC status
' code, ParticipationCYM and fiscal year. GetMappings is shared and returns a new FieldMappings on
' each call.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	Public Class ParticipationUndupListItemMapping
		Inherits MappingBase

#Region " Interface "

		Public Shared Function GetMappings() As FieldMappings

			Dim mappings As New FieldMappings

			With mappings

                .TableName = "V_REPORTED_PARTICIPATION_UNDUP"

                .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServicesiteName", "SERVICESITENAME", False, "String", DataType.String, 50))
                .Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DataType.String, 1))
                ' Only the two numeric columns are tagged FieldTypeEnum.Read; the three text
                ' columns pass no tag.
                .Add(New FieldMapping("ParticipationCYM", "PARTICIPATIONCYM", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("FiscalYear", "FISCALYEAR", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
			End With

			Return mappings

		End Function

#End Region

	End Class

End Namespace
