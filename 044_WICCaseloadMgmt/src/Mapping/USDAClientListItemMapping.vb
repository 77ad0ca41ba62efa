' Maps the USDAClientListItem entity onto the V_USDA_DATA view, which holds one client's identity,
' demographic and certification fields. GetMappings builds a new FieldMappings object on each call
' and adds each property with its column name, type and width. Every mapping passes False as its
' third argument. No state is kept between calls.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class USDAClientListItemMapping
        Inherits MappingBase
        ''' <summary>
        ''' Returns the mappings for USDAClientListItem entity
        ''' </summary>
        ''' <returns>The <see cref="FieldMappings">field mappings</see> for USDAClientListItem entity.</returns>
        Public Shared Function GetMappings() As FieldMappings
            Dim fieldMappings As New FieldMappings()

            With fieldMappings
                .TableName = "V_USDA_DATA"
                ' StateWicId and HouseholdId are both 8 characters wide here.
                .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
                .Add(New FieldMapping("DateOfBirth", "DATEOFBIRTH", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.String, 20))
                .Add(New FieldMapping("Gender", "GENDER", False, "String", DataType.String, 1))
                .Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", False, "String", DataType.String, 8))
                .Add(New FieldMapping("LastName", "LASTNAME", False, "String", DataType.String, 25))
                .Add(New FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DataType.String, 1))
                ' The WicStatusCode property reads the WICSTATUS column, a single character.
                .Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DataType.String, 1))
                .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
                ' IneligibleDate reads the CATEGORICALINELIGIBILITYDATE column, so the property
                ' name and the column name do not match.
                .Add(New FieldMapping("IneligibleDate", "CATEGORICALINELIGIBILITYDATE", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("CertEndDate", "CERTENDDATE", False, "Date", DataType.Date, 0))
                ' IsTerminated is mapped as a one-character String, not a Boolean.
                .Add(New FieldMapping("IsTerminated", "TERMINATED", False, "String", DataType.String, 1))
                .Add(New FieldMapping("TerminatedDate", "TERMINATEDDATE", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("IsUnderMedicaid", "MEDICAID", False, "Boolean", DataType.String, 1))
                ' The property is spelled RaceEthencity while its column is RACEETHNICITY. Code
                ' that refers to the property must use the property's spelling.
                .Add(New FieldMapping("RaceEthencity", "RACEETHNICITY", False, "String", DataType.String, 3))
                .Add(New FieldMapping("EducationLevel", "EDUCATIONLEVEL", False, "String", DataType.String, 1))
                ' CertEffectiveDate is read as a 10-character String, not as a Date like the other
                ' date columns here.
                .Add(New FieldMapping("CertEffectiveDate", "CertEffectiveDate", False, "String", DataType.String, 10))
                .Add(New FieldMapping("CertAssignedPriority", "CERTASSIGNEDPRIORITY", False, "String", DataType.String, 10))
                .Add(New FieldMapping("Migrant", "MIGRANT", False, "String", DataType.String, 2))
                ' HousholdCount, spelled as shown on both sides, is the view's only Int32 column.
                .Add(New FieldMapping("HousholdCount", "HOUSHOLDCOUNT", False, "Int32", DataType.Int, 0))
                ' The State property reads the FEDSTATECD column, which is up to 20 characters
                ' wide.
                .Add(New FieldMapping("State", "FEDSTATECD", False, "String", DataType.String, 20))
            End With

            Return fieldMappings
        End Function
    End Class
End Namespace
