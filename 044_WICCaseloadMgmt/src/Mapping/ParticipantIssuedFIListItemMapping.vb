' Maps the V_PARTICIPANTS_FI_ISSUED view onto a list item. Its text columns are service site, WIC
' status, sub-status and priority, each as a code plus description, followed by a ParticipationCYM
' value and a count. GetMappings keeps no shared state and builds a new FieldMappings on each
' call.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

	Public Class ParticipantIssuedFIListItemMapping
		Inherits MappingBase

#Region " Interface "

		Public Shared Function GetMappings() As FieldMappings

			Dim mappings As New FieldMappings

			With mappings

				.TableName = "V_PARTICIPANTS_FI_ISSUED"

				.Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServiceSiteDesc", "SERVICESITENAME", False, "String", DataType.String, 50))
                ' Each one-character code is followed by its description: WICSTATUS with
                ' WICSTATUSDESC (size 8), WICSUBSTATUS with WICSUBSTATUSDESC (17), and PRIORITY
                ' with PRIORITYDESC (10).
                .Add(New FieldMapping("WicStatus", "WICSTATUS", False, "String", DataType.String, 1))
                .Add(New FieldMapping("WicStatusDesc", "WICSTATUSDESC", False, "String", DataType.String, 8))
                .Add(New FieldMapping("WicSubStatus", "WICSUBSTATUS", False, "String", DataType.String, 1))
                .Add(New FieldMapping("WicSubStatusDesc", "WICSUBSTATUSDESC", False, "String", DataType.String, 17))
                .Add(New FieldMapping("Priority", "PRIORITY", False, "String", DataType.String, 1))
                .Add(New FieldMapping("PriorityDesc", "PRIORITYDESC", False, "String", DataType.String, 10))
                ' The item name ParticipantionCYM is used as spelled and maps to the column
                ' PARTICIPATIONCYM. Both numeric entries are tagged FieldTypeEnum.Read.
                .Add(New FieldMapping("ParticipantionCYM", "PARTICIPATIONCYM", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("CLCount", "CLCount", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))

            End With

            Return mappings

		End Function

#End Region

	End Class

End Namespace
