' Describes how household member rows read from V_HOUSEHOLDMEMBERS map onto member item
' properties, together with the sort order applied to them. Unlike the other maps in this
' document, most entries give only property, column, type name and numeric code. There are no
' lengths on them, no generator and no audit columns. StateWicId, not HouseholdId, carries the
' True flag, and members come back ordered by date of birth, newest first.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

Public Class HouseHoldMemberItemMapping
    Inherits MappingBase

    ''' <summary>
    ''' A new map and a new OrderbyClause are built on every call, and the clause is attached to the
    ''' map before it is returned.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim memberMappings As New FieldMappings
        Dim memberOrder As New OrderbyClause

        With memberMappings
            .TableName = "V_HOUSEHOLDMEMBERS"
            .Add(New FieldMapping("HouseholdId", "HOUSEHOLDID", , "String", 16))
            ' StateWicId is the only entry here with the third argument set to True, while
            ' HouseholdId is mapped as an ordinary field.
            .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", 16))
            .Add(New FieldMapping("Name", "NAME", , "String", 16))
            .Add(New FieldMapping("WicStatus", "WICSTATUS", , "String", 16))
            .Add(New FieldMapping("WicStatusCode", "WICSTATUSCODE", , "String", 16))
            .Add(New FieldMapping("ClinicId", "CLINICID", , "String", 16))
            .Add(New FieldMapping("AgencyId", "AGENCYID", , "String", 16))
            .Add(New FieldMapping("CertStartDate", "CERTSTARTDATE", , "Date", 6))
            .Add(New FieldMapping("CertEffectiveDate", "CERTEFFECTIVEDATE", , "Date", 6))
            .Add(New FieldMapping("CertEndDate", "CERTENDDATE", , "Date", 6))
            .Add(New FieldMapping("CertTermDate", "CERTTERMDATE", , "Date", 6))
            .Add(New FieldMapping("CertIneligibleDate", "CERTINELIGIBLEDATE", , "Date", 6))
            .Add(New FieldMapping("DateOfBirth", "DATEOFBIRTH", , "Date", 6))
            ' WeeksGestation and MedicalHomeId are the only entries given a length argument and
            ' the Nullable tag. The rest rely on whatever the FieldMapping constructor uses when
            ' those arguments are omitted.
            .Add(New FieldMapping("WeeksGestation", "WEEKSGESTATION", , "Int32", 7, 0, FieldMapping.FieldTypeEnum.Nullable))
            .Add(New FieldMapping("InsuranceTypeCode", "INSURANCETYPE", , "String", 16))
            .Add(New FieldMapping("MedicalHomeId", "MEDICALHOMEID", , "Int32", 7, 0, FieldMapping.FieldTypeEnum.Nullable))
            ' The property LanguageCode reads the LANGUAGE1 column, so the property and column
            ' names differ here.
            .Add(New FieldMapping("LanguageCode", "LANGUAGE1", , "String", 16))
            .Add(New FieldMapping("MaritalStatusCode", "MARITALSTATUS", , "String", 16))
            .Add(New FieldMapping("EducationLevelCode", "EDUCATIONLEVEL", , "String", 16))
            .Add(New FieldMapping("AuthorizedRepresentative", "AUTHORIZEDREPRESENTATIVE", , "String", 16))
            .Add(New FieldMapping("Proxy1", "PROXY1", , "String", 16))
            .Add(New FieldMapping("Proxy2", "PROXY2", , "String", 16))
            .Add(New FieldMapping("AuthRepLastName", "AUTHREPLASTNAME", , "String", 16))
            .Add(New FieldMapping("AuthRepFirstName", "AUTHREPFIRSTNAME", , "String", 16))
            .Add(New FieldMapping("AuthRepMiddleInitial", "AUTHREPMIDDLEINITIAL", , "String", 16))
            .Add(New FieldMapping("AltAuthRepLastName", "ALTAUTHREPLASTNAME", , "String", 16))
            .Add(New FieldMapping("AltAuthRepFirstName", "ALTAUTHREPFIRSTNAME", , "String", 16))
            .Add(New FieldMapping("AltAuthRepMiddleInitial", "ALTAUTHREPMIDDLEINITIAL", , "String", 16))
            .Add(New FieldMapping("ProxyLastName", "PROXYLASTNAME", , "String", 16))
            .Add(New FieldMapping("ProxyFirstName", "PROXYFIRSTNAME", , "String", 16))
            .Add(New FieldMapping("ProxyMiddleInitial", "PROXYMIDDLEINITIAL", , "String", 16))
            ' The sort key is given by the property name, DateOfBirth, not by the DATEOFBIRTH
            ' column. Descending order places the youngest member first and the oldest last.
            memberOrder.Add("DateOfBirth", SortDirection.Descending)
            .OrderBy = memberOrder
        End With

        Return memberMappings
    End Function
End Class
End Namespace
