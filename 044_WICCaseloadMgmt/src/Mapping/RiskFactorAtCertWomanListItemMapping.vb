' Maps the V_RISKFACTOR_AT_CERTIFICATION_WOMAN view onto a list item with agency, state code and
' risk code. It adds counts for pregnant, breastfeeding and non-breastfeeding women, five race or
' ethnicity counts, and a certification effective date. GetMappings is shared and builds a new
' FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class RiskFactorAtCertWomanListItemMapping
        Inherits MappingBase

#Region " Interface "

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_RISKFACTOR_AT_CERTIFICATION_WOMAN"

                .Add(New FieldMapping("AgencyId", "AgencyID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("StateCode", "StateCd", False, "String", DataType.String, 2))
                .Add(New FieldMapping("RiskCode", "RiskCode", False, "String", DataType.String, 3))
                ' These three category counts replace the child age-group counts of the child
                ' mapping. All eight counts in this mapping are tagged FieldTypeEnum.Read.
                .Add(New FieldMapping("PregnantCnt", "PregnantCnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("BreastfedCnt", "BreastfedCnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("NBreastfedCnt", "NBreastfedCnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("WhiteCnt", "WhiteCnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("BlackCnt", "BlackCnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("HispanicCnt", "HispanicCnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("AsianCnt", "AsianCnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("OtherCnt", "OtherCnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                ' CertEffectiveDate is added last here, after the counts, whereas the child and
                ' infant mappings add it before RiskCode. It carries no FieldTypeEnum tag.
                .Add(New FieldMapping("CertEffectiveDate", "CertEffectiveDate", False, "Date", DataType.Date, 0))

            End With

            Return mappings

        End Function

#End Region

    End Class

End Namespace
