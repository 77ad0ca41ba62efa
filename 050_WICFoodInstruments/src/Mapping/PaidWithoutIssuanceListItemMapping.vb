' Lists the three columns read from V_ITEMS_PAID_WITHOUT_ISSUANCE, a serial number, a paid date
' and a paid amount, each under a property of the same name.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

   Public Class PaidWithoutIssuanceListItemMapping
      Inherits MappingBase

#Region "Mappings"

      Public Shared Function GetMappings() As FieldMappings
         Dim oMappings As New FieldMappings

         With oMappings
            .TableName = "V_ITEMS_PAID_WITHOUT_ISSUANCE"

            ' No entry here passes True as its third argument, unlike the mappings that mark an
            ' id. SerialNo is Text of size 8.
            .Add(New FieldMapping("SerialNo", "SerialNo", False, "String", DRALENIA.BPDS.DataAccess.DataType.Text, 8))
            .Add(New FieldMapping("PaidDate", "PaidDate", False, "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))

            ' Decimal keeps the cents, like the Decimal PaidAmount in the redemption log.
            .Add(New FieldMapping("PaidAmount", "PaidAmount", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Number, 0, FieldMapping.FieldTypeEnum.None))

         End With

         Return oMappings
      End Function
#End Region
   End Class

End Namespace
