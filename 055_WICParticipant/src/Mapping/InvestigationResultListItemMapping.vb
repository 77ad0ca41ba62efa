' Maps rows of V_PARTICIPANT_INVESTIGATION_RESULTS. Each row pairs two participants' identity
' fields, suffixed 1 and 2, with shared agency, service-site and participation fields and an
' investigation code and date. No field carries the True flag, and there are no audit field types.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.Common

Namespace Mapping

    Public Class InvestigationResultListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings

            With fms
                .TableName = "V_PARTICIPANT_INVESTIGATION_RESULTS"
                ' Column names here are mixed case and differ in casing between the two sets. For
                ' example, StateWicId1 reads StateWICId1 while StateWicId2 reads StateWICID2.
                .Add(New FieldMapping("StateWicId1", "StateWICId1", False, "String", DataType.String, 8))
                ' The first household property is Household1 over HouseholdId1, while the second
                ' is HouseholdId2. MiddileInitial1 and MiddileInitial2 keep that spelling over the
                ' MiddleInitial columns.
                .Add(New FieldMapping("Household1", "HouseholdId1", False, "String", DataType.String, 8))
                .Add(New FieldMapping("LastName1", "LastName1", False, "String", DataType.String, 25))
                .Add(New FieldMapping("FirstName1", "FirstName1", False, "String", DataType.String, 20))
                .Add(New FieldMapping("MiddileInitial1", "MiddleInitial1", False, "String", DataType.String, 1))
                .Add(New FieldMapping("Gender1", "Gender1", False, "String", DataType.String, 1))
                .Add(New FieldMapping("DateOfBirth1", "DateOfBirth1", False, "Date", DataType.Date, 0))

                .Add(New FieldMapping("StateWicId2", "StateWICID2", False, "String", DataType.String, 8))
                .Add(New FieldMapping("HouseholdId2", "HouseholdID2", False, "String", DataType.String, 8))
                .Add(New FieldMapping("LastName2", "LastName2", False, "String", DataType.String, 25))
                .Add(New FieldMapping("FirstName2", "FirstName2", False, "String", DataType.String, 20))
                .Add(New FieldMapping("MiddileInitial2", "MiddleInitial2", False, "String", DataType.String, 1))
                .Add(New FieldMapping("Gender2", "Gender2", False, "String", DataType.String, 1))
                .Add(New FieldMapping("DateOfBirth2", "DateOfBirth2", False, "Date", DataType.Date, 0))

                ' ParticipationCYM and CymlLstReported are Int32 properties over DataType.Deci
                ' columns. CymlLstReported reads PartCYMLastReported.
                .Add(New FieldMapping("ParticipationCYM", "ParticipationCYM", False, "Int32", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("AgencyId", "AgencyId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("ServiceSiteId", "ServiceSiteId", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServiceSiteName", "ServiceSiteName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("CymlLstReported", "PartCYMLastReported", False, "Int32", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))

                ' InvestigationCode holds two characters. InvestigationDate is a date mapped with
                ' size 0, like every date field here.
                .Add(New FieldMapping("InvestigationCode", "InvestigationCode", False, "String", DataType.String, 2))
                .Add(New FieldMapping("InvestigationDate", "InvestigationDate", False, "Date", DataType.Date, 0))
            End With

            Return fms
        End Function

    End Class
End Namespace
