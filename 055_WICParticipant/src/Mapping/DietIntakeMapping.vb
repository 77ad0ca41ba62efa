' Reads diet-intake contacts from the view V_DietIntakeContact. It repeats the
' DietIntakeContactMapping columns and adds AgeDescription. Unlike that mapping, no field is
' passed True, so StateWicId and ContactDate are ordinary fields here. An OrderBy entry on
' ContactDate ascending is set up as the default sort, placing a participant's earliest contact
' first.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class DietIntakeMapping
        Inherits DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DataAccess.FieldMappings
            Dim mappings As New DataAccess.FieldMappings
            With mappings

                .TableName = "V_DietIntakeContact"

                ' StateWicId and ContactDate are passed False here, although they are the True
                ' fields in DietIntakeContactMapping.
                .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
                .Add(New FieldMapping("ContactDate", "CONTACTDATE", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("AgeCategoryId", "DIAGECATEGORYID", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                .Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CertificationStartDate", "CERTSTARTDATE", False, "Date", DataType.Date, 0))
                ' BreastfeedingTimesPerDay and FormulaOzsPerDay are tagged Key here, unlike in
                ' DietIntakeContactMapping, where they are plain fields.
                .Add(New FieldMapping("BreastfeedingTimesPerDay", "BFTIMESPERDAY", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                .Add(New FieldMapping("FormulaOzsPerDay", "FORMULAOZSPERDAY", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                .Add(New FieldMapping("PlannedFeedingMethodCode", "PLANNEDFEEDINGMETHOD", False, "String", DataType.String, 2))
                ' The yes/no answers are again named as Boolean but declared as one-character
                ' strings.
                .Add(New FieldMapping("IsEatingNonFoodItems", "EATINGNONFOODITEMS", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsTakingVitamins", "VITAMINS", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsTakingIronSupplements", "IRONSUPPLEMENTS", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsOnASpecialDiet", "SPECIALDIET", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("ReferedToBreastfeedingCounselor", "REFERBFCOUNSELOR", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.UpdateDate))
                ' AgeDescription comes from the view and has no counterpart in DIETINTAKECONTACT.
                .Add(New FieldMapping("AgeDescription", "AgeDescription", False, "String", DataType.String, 30))

                'default sort order
                .OrderBy.Add("ContactDate", SortDirection.Ascending)


            End With

            Return mappings
        End Function

    End Class


End Namespace
