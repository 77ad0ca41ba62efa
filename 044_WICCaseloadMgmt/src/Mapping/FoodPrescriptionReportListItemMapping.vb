' Maps the columns of the V_SO_FOOD_PRESCRIPTIONS view onto the properties of the food
' prescription report list item. GetMappings returns a new FieldMappings with the view name and
' ten entries, all with False as the third argument. Integer counts are mapped as Int32, and the
' prescription date is mapped as a Date.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
   ''' <summary>
   ''' Defines the database schema mapping for the FoodPrescriptionReportListItem.
   ''' </summary>
   Public Class FoodPrescriptionReportListItemMapping
      Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

      Public Shared Function GetMappings() As FieldMappings
         Dim result As New FieldMappings
         With result
            .TableName = "V_SO_FOOD_PRESCRIPTIONS"

            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.VarChar, 3))
            .Add(New FieldMapping("AgencyName", "AGENCYNAME", False, "String", DataType.VarChar, 50))
            ' The column name is written in mixed case (StateCd) rather than in upper case like
            ' most of its neighbours, and PrescriptionDate below does the same.
            .Add(New FieldMapping("StateCode", "StateCd", False, "String", DataType.VarChar, 2))
            .Add(New FieldMapping("Status", "STATUS", False, "String", DataType.VarChar, 1))
            .Add(New FieldMapping("FoodPrescriptionTypeId", "FOODPRESCRIPTIONTYPEID", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.VarChar, 60))
            .Add(New FieldMapping("Quantity", "QUANTITY", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            ' ParticipantCount is an Int32 column like the three other integer entries, but it is
            ' added without the Numeric field type that they pass.
            .Add(New FieldMapping("ParticipantCount", "PRTCPNTCOUNT", False, "Int32", DataType.Int, 0))
            .Add(New FieldMapping("IssuedCount", "ISSUEDCOUNT", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))

            ' Date entries use 0 as their size, as the Datetime entries in the other mappings do.
            .Add(New FieldMapping("PrescriptionDate", "PrescriptionDate", False, "Date", DataType.Datetime, 0))
         End With
         Return result
      End Function
   End Class
End Namespace
