' Maps the V_FORMULA_USAGE_ITEMS view onto the formula usage list item. Each row carries agency
' and site identity, status code and description, a food instrument type, issued and redeemed
' figures, a formula description, and a participant's name and address. GetMappings returns a new
' FieldMappings with twenty-two entries, all with False as the third argument. The column names
' are mostly upper case and often differ from the property names.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
   ''' <summary>
   ''' Defines the database schema mapping for the FormulaUsageListItem.
   ''' </summary>
   Public Class FormulaUsageListItemMapping
      Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

      Public Shared Function GetMappings() As FieldMappings
         Dim result As New FieldMappings
         With result
            .TableName = "V_FORMULA_USAGE_ITEMS"

            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DataType.VarChar, 3))
            .Add(New FieldMapping("AgencyName", "AGENCYNAME", False, "String", DataType.VarChar, 50))
            .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.VarChar, 3))
            .Add(New FieldMapping("ServiceSiteName", "SERVICESITENAME", False, "String", DataType.VarChar, 50))
            ' The property name WicStatusCode maps to the one-character WICSTATUS column. The
            ' longer text for the status comes separately through WicStatusDesc.
            .Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DataType.VarChar, 1))
            .Add(New FieldMapping("FoodInstrumentType", "FOODINSTRUMENTTYPE", False, "String", DataType.VarChar, 5))
            .Add(New FieldMapping("FITypeNumIssued", "FITYPENUMISSUED", False, "Int32", DataType.Int, 0))
            .Add(New FieldMapping("FITypeRedeemed", "FITYPEREDEEMED", False, "Int32", DataType.Int, 0))
            ' FIAmountRedeemed declares Decimal as its type name over DataType.Int with the
            ' Numeric field type. It is the only entry in this document that pairs Decimal with
            ' Int.
            .Add(New FieldMapping("FIAmountRedeemed", "FIAMOUNTREDEEMED", False, "Decimal", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("ParticipantIssued", "PARTICIPANTISSUED", False, "Int32", DataType.Int, 0))
            .Add(New FieldMapping("FormulaDescription", "FORMULADESCRIPTION", False, "String", DataType.VarChar, 121))
            .Add(New FieldMapping("FirstName", "FIRSTNAME", False, "String", DataType.VarChar, 20))
            .Add(New FieldMapping("LastName", "LASTNAME", False, "String", DataType.VarChar, 25))
            .Add(New FieldMapping("MiddleInitial", "MIDDLEINITIAL", False, "String", DataType.VarChar, 1))
            .Add(New FieldMapping("Address", "ADDRESS", False, "String", DataType.VarChar, 50))
            .Add(New FieldMapping("City", "CITY", False, "String", DataType.VarChar, 30))
            ' StateCode reads the StateCD column, which is written in mixed case. ZipCode reads
            ' ZIP as a nine-character string, so leading zeros are kept as text.
            .Add(New FieldMapping("StateCode", "StateCD", False, "String", DataType.VarChar, 2))
            .Add(New FieldMapping("ZipCode", "ZIP", False, "String", DataType.VarChar, 9))
            .Add(New FieldMapping("WicStatusDesc", "WICSTATUSDESC", False, "String", DataType.VarChar, 20))
            ' The property name DistributionId differs from its column name DistributionItemID, so
            ' renaming either string changes what the entry ties together.
            .Add(New FieldMapping("DistributionId", "DistributionItemID", False, "Int32", DataType.Int, 0, FieldMapping.FieldTypeEnum.Numeric))

            ' ParticipationDate is held as six-character text rather than as a Date, so it passes
            ' through without date conversion.
            .Add(New FieldMapping("ParticipationDate", "PARTICIPATIONDATE", False, "String", DataType.VarChar, 6))
         End With
         Return result
      End Function
   End Class
End Namespace
