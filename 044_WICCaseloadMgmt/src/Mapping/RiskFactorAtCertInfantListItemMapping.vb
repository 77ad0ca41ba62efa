' Maps the V_RISKFACTOR_AT_CERTIFICATION_INFANT view onto a list item with agency, state code,
' certification effective date and risk code, plus five race or ethnicity counts. GetMappings is
' shared and stateless, and each call returns a new FieldMappings.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class RiskFactorAtCertInfantListItemMapping
        Inherits MappingBase

#Region " Interface "

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_RISKFACTOR_AT_CERTIFICATION_INFANT"

                ' Column names here use mixed case, such as AgencyID and StateCd, unlike the
                ' upper-case names in several other mappings; they are passed exactly as written.
                .Add(New FieldMapping("AgencyId", "AgencyID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("StateCode", "StateCd", False, "String", DataType.String, 2))
                .Add(New FieldMapping("CertEffectiveDate", "CertEffectiveDate", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("RiskCode", "RiskCode", False, "String", DataType.String, 3))
                ' These five count columns match the child and woman mappings in name and tag;
                ' only the group columns before them differ.
                .Add(New FieldMapping("WhiteCnt", "WhiteCnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("BlackCnt", "BlackCnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("HispanicCnt", "HispanicCnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("AsianCnt", "AsianCnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("OtherCnt", "OtherCnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))

            End With

            Return mappings

        End Function

#End Region

    End Class

End Namespace
