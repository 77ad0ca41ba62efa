' Maps the V_RISKFACTOR_AT_CERTIFICATION_CHILD view onto a list item. It holds agency, state code,
' certification effective date and risk code, with counts split into two child groups and five
' race or ethnicity groups. The layout matches the infant and woman risk-factor mappings except
' for the group columns. GetMappings is shared and returns a new FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class RiskFactorAtCertChildListItemMapping
        Inherits MappingBase

#Region " Interface "

        Public Shared Function GetMappings() As FieldMappings

            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_RISKFACTOR_AT_CERTIFICATION_CHILD"

                .Add(New FieldMapping("AgencyId", "AgencyID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("AgencyName", "AgencyName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("StateCode", "StateCd", False, "String", DataType.String, 2))
                ' CertEffectiveDate is a date column with no FieldTypeEnum tag, like the text
                ' columns around it.
                .Add(New FieldMapping("CertEffectiveDate", "CertEffectiveDate", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("RiskCode", "RiskCode", False, "String", DataType.String, 3))
                ' Child13Cnt and Child35Cnt appear only in this mapping: the infant mapping has no
                ' such group counts, and the woman mapping has pregnancy and breastfeeding counts
                ' in their place. Every count here is tagged FieldTypeEnum.Read with size 0.
                .Add(New FieldMapping("Child13Cnt", "Child13Cnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
                .Add(New FieldMapping("Child35Cnt", "Child35Cnt", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Read))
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
