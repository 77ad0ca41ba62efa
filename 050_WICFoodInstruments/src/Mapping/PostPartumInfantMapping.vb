' Describes how each PostPartumInfant property lines up with a POSTPARTUMINFANT column, with its
' declared type, width and any special role, for the data-access library that reads and writes
' these rows. The shared GetMappings rebuilds the whole description on each call and holds no
' state. Beside the infant fields, the mapping carries four audit columns, each tagged with its
' own create or modify role, and a StateWicId column. Its DataType members (INT32, DATE,
' CHARACTER) differ from the ones CertificationMapping uses for the same kinds of field.
Namespace Mapping

    ''' <summary>
    ''' Maps PostPartumInfant to POSTPARTUMINFANT: one row per infant of a postpartum record,
    ''' keyed by PostPartumId and InfantNumber.
    ''' </summary>
    Friend Class PostPartumInfantMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Returns a new collection each time, with one entry added per column in a fixed order.
        ''' </summary>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            With mappings
                .TableName = "POSTPARTUMINFANT"
                ' PostPartumId and InfantNumber are both passed True as the third argument, so a
                ' row is keyed by the pair: infants 1 and 2 of post-partum record 500 are two
                ' rows, (500, 1) and (500, 2).
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PostPartumId", "POSTPARTUMID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.INT32, 9))
                ' InfantNumber is the only key field that is also tagged FindOnly.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("InfantNumber", "INFANTNUMBER", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.INT32, 9, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.FindOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BreastfeedingVerifiedDate", "BFVERIFIEDDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SupplementalFeedBeganDate", "SUPPFEEDBEGANDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("GenderCode", "GENDER", False, "String", DRALENIA.BPDS.DataAccess.DataType.CHARACTER, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StatusPostPartumVisitCode", "STATUSPPVISIT", False, "String", DRALENIA.BPDS.DataAccess.DataType.CHARACTER, 1))
                ' Weight and length are each split across two integer columns declared 5 wide, and
                ' all four are tagged FindOnly. A weight entered as 7 and 8 is stored as 7 in
                ' WEIGHTPOUNDS and 8 in WEIGHTOUNCES.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WeightPounds", "WEIGHTPOUNDS", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.INT32, 5, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.FindOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WeightOunces", "WEIGHTOUNCES", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.INT32, 5, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.FindOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LengthInches", "LENGTHINCHES", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.INT32, 5, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.FindOnly))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LengthEighths", "LENGTHEIGHTHS", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.INT32, 5, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.FindOnly))
                ' HasEverBeenBreastfed stays a String, while the next entry maps a Boolean onto
                ' the same one-character column type, so the object side handles these two answers
                ' differently.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasEverBeenBreastfed", "EVERBREASTFED", False, "String", DRALENIA.BPDS.DataAccess.DataType.CHARACTER, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsCurrentlyBreastfed", "CURRENTLYBREASTFED", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.CHARACTER, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AmountBreastfeedingCode", "AMOUNTBREASTFEEDING", False, "String", DRALENIA.BPDS.DataAccess.DataType.CHARACTER, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BreastfeedingEndDate", "BREASTFEEDINGEND", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BreastfeedingBeganDate", "BREASTFEEDINGBEGAN", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AgeIntroducedToFormulaCode", "AGEINTROFORMULA", False, "String", DRALENIA.BPDS.DataAccess.DataType.CHARACTER, 1))
                ' Each of the four audit entries carries its own FieldTypeEnum tag, and the user
                ' ids are declared 20 characters wide.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.CHARACTER, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUserID))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.CHARACTER, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUserID))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DRALENIA.BPDS.DataAccess.DataType.CHARACTER, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicId", "STATEWICID", False, "String", DRALENIA.BPDS.DataAccess.DataType.CHARACTER, 8))
                ' IsInfantInFosterCare, like IsCurrentlyBreastfed, is a Boolean property held in a
                ' one-character column, and the data-access library converts between the two.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsInfantInFosterCare", "FOSTERCAREINFANT", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.CHARACTER, 1))
            End With

            Return mappings
        End Function

    End Class

End Namespace
