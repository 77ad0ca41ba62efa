' Maps postpartum infant data to POSTPARTUMINFANT, with GetMappings building a new FieldMappings
' on each call. PostPartumId and InfantNumber pass True as the third argument and every other
' entry passes False. InfantNumber and the four weight and length integers carry the FindOnly
' role, while the four audit columns carry the create and modify roles. Two Boolean properties are
' stored in one-character columns, so for them the type name in the fourth argument differs from
' the DataType in the fifth.
#Region "Generated Code - Regions, Comments, and Debugger Attributes removed as needed"

Imports System
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
    Public Class PostPartumInfantMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim fs As FieldMappings = New FieldMappings()
            Dim fm As FieldMapping

            With fs
                .TableName = "POSTPARTUMINFANT"

                ' Integer entries give a length of 9 for the two identifiers and 5 for the
                ' measurements.
                fm = New FieldMapping("PostPartumId", "POSTPARTUMID", True, "Int32", DataType.INT32, 9)
                .Add(fm)
                ' InfantNumber is the only entry here that is both True-flagged and FindOnly.
                fm = New FieldMapping("InfantNumber", "INFANTNUMBER", True, "Int32", DataType.INT32, 9, FieldMapping.FieldTypeEnum.FindOnly)
                .Add(fm)

                fm = New FieldMapping("BreastfeedingVerifiedDate", "BFVERIFIEDDATE", False, "Date", DataType.DATE, 0)
                .Add(fm)
                fm = New FieldMapping("SupplementalFeedBeganDate", "SUPPFEEDBEGANDATE", False, "Date", DataType.DATE, 0)
                .Add(fm)
                fm = New FieldMapping("GenderCode", "GENDER", False, "String", DataType.CHARACTER, 1)
                .Add(fm)
                fm = New FieldMapping("StatusPostPartumVisitCode", "STATUSPPVISIT", False, "String", DataType.CHARACTER, 1)
                .Add(fm)
                ' Weight is split into whole pounds and ounces, and length into inches and
                ' eighths, each held in its own Int32 column; a reading of 7 lb 8 oz is held as 7
                ' and 8.
                fm = New FieldMapping("WeightPounds", "WEIGHTPOUNDS", False, "Int32", DataType.INT32, 5, FieldMapping.FieldTypeEnum.FindOnly)
                .Add(fm)
                fm = New FieldMapping("WeightOunces", "WEIGHTOUNCES", False, "Int32", DataType.INT32, 5, FieldMapping.FieldTypeEnum.FindOnly)
                .Add(fm)
                fm = New FieldMapping("LengthInches", "LENGTHINCHES", False, "Int32", DataType.INT32, 5, FieldMapping.FieldTypeEnum.FindOnly)
                .Add(fm)
                fm = New FieldMapping("LengthEighths", "LENGTHEIGHTHS", False, "Int32", DataType.INT32, 5, FieldMapping.FieldTypeEnum.FindOnly)
                .Add(fm)
                ' HasEverBeenBreastfed stays a String, while IsCurrentlyBreastfed on the next
                ' entry declares Boolean over the same one-character column type.
                fm = New FieldMapping("HasEverBeenBreastfed", "EVERBREASTFED", False, "String", DataType.CHARACTER, 1)
                .Add(fm)
                fm = New FieldMapping("IsCurrentlyBreastfed", "CURRENTLYBREASTFED", False, "Boolean", DataType.CHARACTER, 1)
                .Add(fm)
                fm = New FieldMapping("AmountBreastfeedingCode", "AMOUNTBREASTFEEDING", False, "String", DataType.CHARACTER, 1)
                .Add(fm)
                fm = New FieldMapping("BreastfeedingEndDate", "BREASTFEEDINGEND", False, "Date", DataType.DATE, 0)
                .Add(fm)
                fm = New FieldMapping("BreastfeedingBeganDate", "BREASTFEEDINGBEGAN", False, "Date", DataType.DATE, 0)
                .Add(fm)
                fm = New FieldMapping("AgeIntroducedToFormulaCode", "AGEINTROFORMULA", False, "String", DataType.CHARACTER, 1)
                .Add(fm)
                fm = New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.CHARACTER, 20, FieldMapping.FieldTypeEnum.CreateUserID)
                .Add(fm)
                fm = New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DATE, 0, FieldMapping.FieldTypeEnum.CreateDate)
                .Add(fm)
                fm = New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.CHARACTER, 20, FieldMapping.FieldTypeEnum.ModifyUserID)
                .Add(fm)
                fm = New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DATE, 0, FieldMapping.FieldTypeEnum.ModifyDate)
                .Add(fm)
                ' UpdateRecordCode is an ordinary one-character String with no FieldTypeEnum role,
                ' even though it follows the audit entries.
                fm = New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.CHARACTER, 1)
                .Add(fm)

                ' StateWicId passes False here and sits after the audit block, unlike the referral
                ' mappings, where it passes True and comes first.
                fm = New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.CHARACTER, 8)
                .Add(fm)
                fm = New FieldMapping("IsInfantInFosterCare", "FOSTERCAREINFANT", False, "Boolean", DataType.CHARACTER, 1)
                .Add(fm)
            End With

            Return fs

        End Function
    End Class
End Namespace
#End Region
