' Maps the LEGALMUNICIPALITYESTIMATED table, which holds estimated eligibles and an affirmative
' action score under fiscal year and legal municipality identifiers, along with create and modify
' audit columns. GetMappings builds and returns a new FieldMappings each time.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
<System.Diagnostics.CodeAnalysis.SuppressMessage( _
      "Microsoft.Design", _
      "CA1053:StaticHolderTypesShouldNotHaveConstructors" _
      )> _
        Public Class MunicipalityEstimatedItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim objMappings As New FieldMappings

        With objMappings
            .TableName = "LEGALMUNICIPALITYESTIMATED"
            ' FiscalYearId and LegalMunicipalityCode are the only entries in this document whose
            ' third argument is True; every other mapping passes False.
            .Add(New FieldMapping("FiscalYearId", "FISCALYEARID", True, "String", DataType.String, 4))
            .Add(New FieldMapping("LegalMunicipalityCode", "LEGALMUNICIPALITYID", True, "String", DataType.String, 4))
            ' The member EstimatedEligiblesBalanceAmount reads the ESTIMATEDELIGIBLES column.
            .Add(New FieldMapping("EstimatedEligiblesBalanceAmount", "ESTIMATEDELIGIBLES", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("AffirmativeActionScore", "AFFIRMATIVEACTIONSCORE", False, "Decimal", DataType.Int32, 0))
            ' The four audit entries pair a user id and a timestamp for creation and for
            ' modification. They are distinguished by the InsertOnly, InsertDate, UpdateOnly and
            ' UpdateDate field types.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertOnly))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.InsertDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateOnly))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.UpdateDate))
        End With

        Return objMappings
    End Function

End Class
End Namespace
