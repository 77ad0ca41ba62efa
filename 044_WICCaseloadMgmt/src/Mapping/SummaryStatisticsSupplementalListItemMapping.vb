' Maps the SummaryStatisticsSupplementalListItem entity onto the V_SUPPLEMENTAL_STATISTICS view.
' GetMappings builds a new FieldMappings object on each call. It adds descriptive String columns
' that identify a row by id and description pairs, then Int32 counts per age band and a total.
' Every mapping passes False as its third argument. No state is kept between calls.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    ' Summary description for SummaryStatisticsSupplementalListItemMapping
    Public Class SummaryStatisticsSupplementalListItemMapping
        Inherits MappingBase
        ''' <summary>
        ''' Returns the mappings for SummaryStatisticsSupplementalListItem entity
        ''' </summary>
        ''' <returns>The <see cref="FieldMappings">field mappings</see> for SummaryStatisticsSupplementalListItem entity.</returns>
        Public Shared Function GetMappings() As FieldMappings
            Dim fieldMappings As New FieldMappings()

            With fieldMappings
                .TableName = "V_SUPPLEMENTAL_STATISTICS"
                ' Most column names here are mixed case, unlike the upper-case names in the other
                ' mappings. StateWICID is 10 characters wide here but 8 in the client and food
                ' package mappings.
                .Add(New FieldMapping("StateWICID", "StateWICID", False, "String", DataType.String, 10))
                .Add(New FieldMapping("AgencyId", "AgencyID", False, "String", DataType.String, 3))
                ' The ids come in pairs with descriptions: AgencyId and AgencyDesc, ServiceSiteId
                ' and ServiceSiteDesc, WicStatus and WicStatusDesc, RiskFactor and RiskFactorDesc.
                ' Each Desc property reads a differently named column.
                .Add(New FieldMapping("AgencyDesc", "AgencyName", False, "String", DataType.String, 50))
                .Add(New FieldMapping("ServiceSiteId", "ServiceSiteID", False, "String", DataType.String, 3))
                .Add(New FieldMapping("ServiceSiteDesc", "ServiceSiteName", False, "String", DataType.String, 50))
                ' The WicStatus property reads the CertWICStatus column, not a column called
                ' WicStatus.
                .Add(New FieldMapping("WicStatus", "CertWICStatus", False, "String", DataType.String, 1))
                .Add(New FieldMapping("WicStatusDesc", "WICStatusDescription", False, "String", DataType.String, 30))
                .Add(New FieldMapping("RiskFactor", "RiskFactor", False, "String", DataType.String, 3))
                .Add(New FieldMapping("RiskFactorDesc", "RiskFactorDescription", False, "String", DataType.String, 60))

                ' The month bands run from Age12Months through Age48To60Months. Each property
                ' reads the column of the same name, and every count column has length 0.
                .Add(New FieldMapping("Age12Months", "Age12Months", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age12To18Months", "Age12To18Months", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age18To24Months", "Age18To24Months", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age24To30Months", "Age24To30Months", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age30To36Months", "Age30To36Months", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age36To48Months", "Age36To48Months", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age48To60Months", "Age48To60Months", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                ' The year bands run from Age15Years to Age35Years and follow the same Int32,
                ' length 0 pattern as the month bands.
                .Add(New FieldMapping("Age15Years", "Age15Years", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age15To18Years", "Age15To18Years", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age18To35Years", "Age18To35Years", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))
                .Add(New FieldMapping("Age35Years", "Age35Years", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

                ' ReportTotal is the only count column whose name is upper case.
                .Add(New FieldMapping("ReportTotal", "REPORTTOTAL", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Normal))

            End With
            Return fieldMappings
        End Function
    End Class
End Namespace
