' Describes how the rows of V_INCOME_ELIGIBILITY line up with an income eligibility list item.
' Each FieldMapping gives a member name, a column name, a type name, a DataType and a length.
' GetMappings builds a fresh FieldMappings on every call, so a caller that changes the returned
' set does not affect later callers.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
''' <summary>
''' The CA1053 suppression covers a class whose members here are all Shared. The class still has the
''' implicit public constructor that Visual Basic supplies when none is declared.
''' </summary>
<System.Diagnostics.CodeAnalysis.SuppressMessage(
      "Microsoft.Design",
      "CA1053:StaticHolderTypesShouldNotHaveConstructors"
      )> _
Public Class IncomeEligibilityListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim objMappings As New FieldMappings

        With objMappings
            .TableName = "V_INCOME_ELIGIBILITY"

            ' String entries carry their maximum length in the last argument, such as 3 for the
            ' agency and site codes and 50 for their names. Int32 entries pass 0.
            .Add(New FieldMapping("AgencyId", "AgencyID", False, "String", DataType.String, 3))
            .Add(New FieldMapping("AgencyDesc", "AgencyName", False, "String", DataType.String, 50))
            .Add(New FieldMapping("ServiceSiteId", "ServiceSiteID", False, "String", DataType.String, 3))
            .Add(New FieldMapping("ServiceSiteDesc", "ServiceSiteName", False, "String", DataType.String, 50))
            .Add(New FieldMapping("WicStatus", "WICStatus", False, "String", DataType.String, 1))
            .Add(New FieldMapping("WicStatusDesc", "WICStatusDescription", False, "String", DataType.String, 8))
            .Add(New FieldMapping("RaceEthnic", "RaceEthnicity", False, "String", DataType.String, 3))
            ' The member name RaceEthenicDesc does not match its column, RaceDescription. Keep
            ' both strings exactly as written when editing.
            .Add(New FieldMapping("RaceEthenicDesc", "RaceDescription", False, "String", DataType.String, 135))
            .Add(New FieldMapping("IncomeType", "ProofOfIncome", False, "String", DataType.String, 1))
            .Add(New FieldMapping("IncomeTypeDesc", "ProofOfIncomeDescription", False, "String", DataType.String, 135))
            .Add(New FieldMapping("WicSubStatus", "WICSubStatus", False, "String", DataType.String, 8))
            .Add(New FieldMapping("WicSubStatusDesc", "WicSubStatusDescription", False, "String", DataType.String, 27))
            .Add(New FieldMapping("PriorityDesc", "PriorityDescription", False, "String", DataType.String, 16))
            ' Priority reads CertificationPriority as a single character, while its description
            ' allows up to 16 characters.
            .Add(New FieldMapping("Priority", "CertificationPriority", False, "String", DataType.String, 1))
            ' The six poverty buckets, Poverty100 through PovertyAbove250, are the only entries in
            ' this mapping flagged AllowSpecifyDisplayString.
            .Add(New FieldMapping("Poverty100", "Poverty100", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.AllowSpecifyDisplayString))
            .Add(New FieldMapping("Poverty125", "Poverty125", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.AllowSpecifyDisplayString))
            .Add(New FieldMapping("Poverty175", "Poverty175", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.AllowSpecifyDisplayString))
            .Add(New FieldMapping("Poverty185", "Poverty185", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.AllowSpecifyDisplayString))
            .Add(New FieldMapping("Poverty250", "Poverty250", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.AllowSpecifyDisplayString))
            .Add(New FieldMapping("PovertyAbove250", "PovertyAbove250", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.AllowSpecifyDisplayString))
        End With

        Return objMappings
    End Function

End Class
End Namespace
