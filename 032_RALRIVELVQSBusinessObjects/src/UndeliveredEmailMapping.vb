' Builds a new column map for UndeliveredEmail on each call. It sets table VQSUNDELIVEREDEMAIL,
' three property-to-column pairs and an insert-time sequence generator for EmailAddressId.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess


Public Class UndeliveredEmailMapping
   Inherits MappingBase

#Region " GetMappings "

   Public Shared Function GetMappings() As FieldMappings

      ' Calls vqsgetnextval by the Sequence method for the sequence named EmailAddressId, with
      ' output to that property on insert.
      Dim vg As New ValueGenerator

      vg.By = ValueGenerator.Method.Sequence
      vg.Function = "vqsgetnextval"
      vg.Parameters.Add("Sequence", "EmailAddressId")
      vg.Parameters.Add("EmailAddressId", "")
      vg.On = ValueGenerator.Mode.Insert
      vg.OutputPropertyName = "EmailAddressId"

      Dim mappings As New FieldMappings

      ' No OrderBy is set, unlike the other mappings here.
      With mappings

               .TableName = "VQSUNDELIVEREDEMAIL"
               .Add(New FieldMapping("EmailAddressId", "EMAILADDRESSID", True, "Int32", DataType.Int32, 9, vg))
               .Add(New FieldMapping("EmailAddress", "EMAILADDRESS", False, "String", DataType.String, 100))
               .Add(New FieldMapping("DttmCreated", "CREATEDDTTM", False, "Date", DataType.Date))

            End With


      Return mappings

   End Function

#End Region

End Class
