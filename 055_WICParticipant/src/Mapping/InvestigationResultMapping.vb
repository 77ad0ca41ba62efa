' Maps a record that pairs two people onto the DUPLICATEENROLLPARTICIPATION table. Each
' FieldMapping ties a property name to a column, a .NET type name, a database type and a length.
' Fields ending in 1 and 2 hold the two people's details. Participation and investigation columns
' follow, and the four audit columns come last. GetMappings is shared and builds a new
' FieldMappings on every call, so callers never share one instance.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class InvestigationResultMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim mappings As New FieldMappings

        With mappings
            .TableName = "DUPLICATEENROLLPARTICIPATION"
            ' StateWicId1 and StateWicId2 are the only fields here whose third argument is True,
            ' the flag the other mappings in this folder set on their identifier fields.
            .Add(New FieldMapping("StateWicId1", "STATEWICID1", True, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 8))
            ' The first household property is Household1, while the second is HouseholdId2, so
            ' code reading these values must use the names exactly as written even though the
            ' columns are HOUSEHOLDID1 and HOUSEHOLDID2.
            .Add(New FieldMapping("Household1", "HOUSEHOLDID1", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 8))
            .Add(New FieldMapping("LastName1", "LASTNAME1", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 25))
            .Add(New FieldMapping("FirstName1", "FIRSTNAME1", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20))
            .Add(New FieldMapping("MiddileInitial1", "MIDDLEINITIAL1", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 1))
            .Add(New FieldMapping("Gender1", "GENDER1", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 1))
            ' Date fields pass 0 as the length, as every DATE and NUMBER mapping in this folder
            ' does when it passes a length at all.
            .Add(New FieldMapping("DateOfBirth1", "DATEOFBIRTH1", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0))
            .Add(New FieldMapping("StateWicId2", "STATEWICID2", True, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 8))
            .Add(New FieldMapping("HouseholdId2", "HOUSEHOLDID2", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 8))
            .Add(New FieldMapping("LastName2", "LASTNAME2", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 25))
            .Add(New FieldMapping("FirstName2", "FIRSTNAME2", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20))
            .Add(New FieldMapping("MiddileInitial2", "MIDDLEINITIAL2", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 1))
            .Add(New FieldMapping("Gender2", "GENDER2", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 1))
            .Add(New FieldMapping("DateOfBirth2", "DATEOFBIRTH2", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0))
            ' DualEnrollPrintCym, ParticipationCYM and CymlastReported add FieldTypeEnum.CymType
            ' as a seventh argument, the slot the audit columns below use for their own tags.
            .Add(New FieldMapping("DualEnrollPrintCym", "DUALENROLLPRINTCYM", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0, FieldMapping.FieldTypeEnum.CymType))
            .Add(New FieldMapping("ParticipationCYM", "PARTICIPATIONCYM", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0, FieldMapping.FieldTypeEnum.CymType))
            ' Participation columns carry a PART prefix in the table but not in the property
            ' names; for example, property AgencyId maps to column PARTAGENCYID.
            .Add(New FieldMapping("AgencyId", "PARTAGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 3))
            .Add(New FieldMapping("ServiceSiteId", "PARTSERVICESITEID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 3))
            .Add(New FieldMapping("CymlastReported", "PARTCYMLASTREPORTED", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0, FieldMapping.FieldTypeEnum.CymType))
            .Add(New FieldMapping("InvestigationCode", "PARTINVESTIGATIONCD", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 2))
            .Add(New FieldMapping("InvestigationDate", "PARTINVESTIGATIONDT", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0))
            
            ' The four audit columns are tagged through FieldTypeEnum. Most mappings in this
            ' folder repeat this same block with the same lengths.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, FieldMapping.FieldTypeEnum.ModifyDate))

        End With

        Return mappings
    End Function

End Class
End Namespace
