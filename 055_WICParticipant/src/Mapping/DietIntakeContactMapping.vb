' Maps a participant's diet-intake contact onto DIETINTAKECONTACT. A row is identified by
' StateWicId and ContactDate. It holds the age category, WIC status, certification start, feeding
' amounts, yes/no answers and audit columns. DietIntakeMapping reads the same columns through a
' view, and responses in DIETINTAKERESPONSE reuse the StateWicId and ContactDate pair.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    Public Class DietIntakeContactMapping
        Inherits DataAccess.Base.MappingBase

        Public Shared Function GetMappings() As DataAccess.FieldMappings
            Dim mappings As New DataAccess.FieldMappings
            With mappings

                .TableName = "DIETINTAKECONTACT"

                ' StateWicId and ContactDate are the only fields passed True as the third
                ' argument.
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
                .Add(New FieldMapping("ContactDate", "CONTACTDATE", True, "Date", DataType.Date, 0))
                ' AgeCategoryId is tagged Key but passed False, unlike the two fields above.
                .Add(New FieldMapping("AgeCategoryId", "DIAGECATEGORYID", False, "Int32", DataType.Int32, 0, FieldMapping.FieldTypeEnum.Key))
                .Add(New FieldMapping("WicStatusCode", "WICSTATUS", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CertificationStartDate", "CERTSTARTDATE", False, "Date", DataType.Date, 0))
                ' Breastfeeding times and formula ounces per day are plain Int32 counts here.
                .Add(New FieldMapping("BreastfeedingTimesPerDay", "BFTIMESPERDAY", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("FormulaOzsPerDay", "FORMULAOZSPERDAY", False, "Int32", DataType.Int32, 0))
                .Add(New FieldMapping("PlannedFeedingMethodCode", "PLANNEDFEEDINGMETHOD", False, "String", DataType.String, 2))
                ' The five Is-/Refered- properties are named as Boolean but stored as
                ' one-character strings. Any conversion between the two happens outside this
                ' mapping.
                .Add(New FieldMapping("IsEatingNonFoodItems", "EATINGNONFOODITEMS", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsTakingVitamins", "VITAMINS", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsTakingIronSupplements", "IRONSUPPLEMENTS", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("IsOnASpecialDiet", "SPECIALDIET", False, "Boolean", DataType.String, 1))
                .Add(New FieldMapping("ReferedToBreastfeedingCounselor", "REFERBFCOUNSELOR", False, "Boolean", DataType.String, 1))
                ' These are the audit columns with their CreateUser, CreateDate, UpdateUser and
                ' UpdateDate field types.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.UpdateDate))

            End With
            Return mappings
        End Function

    End Class


End Namespace
