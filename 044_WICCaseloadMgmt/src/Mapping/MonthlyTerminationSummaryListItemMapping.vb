' Maps V_MONTHLY_TERMINATION_SUMMARY onto a monthly termination summary list item. Agency, service
' site and termination reason codes come with five Int32 count columns and the agency and clinic
' names. GetMappings builds a fresh FieldMappings on each call.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
<System.Diagnostics.CodeAnalysis.SuppressMessage( _
      "Microsoft.Design", _
      "CA1053:StaticHolderTypesShouldNotHaveConstructors" _
      )> _
        Public Class MonthlyTerminationSummaryListItemMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim objMappings As New FieldMappings

        With objMappings
            .TableName = "V_MONTHLY_TERMINATION_SUMMARY"

            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.String, 3))
            .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))
            ' TermReasonCode allows two characters here, against one in the detail mapping over
            ' the same TERMREASON column name.
            .Add(New FieldMapping("TermReasonCode", "TERMREASON", False, "String", DataType.String, 2))
            .Add(New FieldMapping("TermReasonDesc", "TERMREASONDESC", False, "String", DataType.String, 135))
            ' Count members end in Cnt while their columns start with COUNT; for example,
            ' InfantCnt reads COUNTINFANTS.
            .Add(New FieldMapping("PregnantCnt", "COUNTPREGNANT", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("BreastFedCnt", "COUNTBREASTFED", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("NonBreastFedCnt", "COUNTNONBREASTFED", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("InfantCnt", "COUNTINFANTS", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("ChildrenCnt", "COUNTCHILDREN", False, "Int32", DataType.Int32, 0))
            .Add(New FieldMapping("AgencyName", "NAME", False, "String", DataType.String, 50))
            ' ClinicName reads servicesitename, written in lower case, while AgencyName reads
            ' NAME.
            .Add(New FieldMapping("ClinicName", "servicesitename", False, "String", DataType.String, 50))

        End With

        Return objMappings
    End Function

End Class
End Namespace
