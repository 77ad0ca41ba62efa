' Builds the list that links a pregnancy object's properties to the PREGNANCY table's columns.
' Each call to the shared GetMappings creates and fills a new FieldMappings. The PregnancyId
' column is filled on insert by a custom generator set up the same way as the postpartum id. Two
' columns are tagged ForeignKey and four audit columns carry field type tags; the rest are plain
' data columns, with yes/no values stored as one-character strings.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS

Namespace Mapping
Public Class PregnancyMapping
   Inherits MappingBase
    Public Shared Function GetMappings() As FieldMappings

        ' note that there is an underscore at the end, then mappings get initialized
        Dim mappings As New FieldMappings _
            With {.TableName = "PREGNANCY"}

        ' The generator runs only on insert and calls the same custom function name as the
        ' postpartum id generator. The two differ only in the second parameter name and in
        ' OutputPropertyName, which sends the result to PregnancyId.
        Dim generatedValueGeneratorforPregnancyId As ValueGenerator = New ValueGenerator()
        generatedValueGeneratorforPregnancyId.By = ValueGenerator.Method.Custom
        generatedValueGeneratorforPregnancyId.Function = "GetNextParticipantConsignmentId"
        ' GetMachineId is called when GetMappings runs, not when a row is inserted, so the
        ' parameter holds the value current at build time.
        generatedValueGeneratorforPregnancyId.Parameters.Add("MachineId", Common.Utilities.GetMachineId)
        generatedValueGeneratorforPregnancyId.Parameters.Add("PregnancyId", "")
        generatedValueGeneratorforPregnancyId.[On] = ValueGenerator.Mode.Insert
        generatedValueGeneratorforPregnancyId.OutputPropertyName = "PregnancyId"
        ' This is the only mapping here that passes True as the flag and the only one with a value
        ' generator. POSTPARTUM's PREGNANCYID column, tagged ForeignKey in PostpartumMapping,
        ' matches this column.
        mappings.Add(New FieldMapping("PregnancyId", "PREGNANCYID", True, "Int32", DataAccess.DataType.Int32, 0, generatedValueGeneratorforPregnancyId))
        mappings.Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataAccess.DataType.String, 8))
        mappings.Add(New FieldMapping("PregRecordedDate", "PREGRCDDATE", False, "Date", DataAccess.DataType.Date, 0))
        mappings.Add(New FieldMapping("InfoDate", "INFODATE", False, "Date", DataAccess.DataType.Date, 0))
        mappings.Add(New FieldMapping("LmpStartDate", "LMPSTART", False, "Date", DataAccess.DataType.Date, 0))
        mappings.Add(New FieldMapping("ExpectedDeliveryDate", "EXPDELIVDATE", False, "Date", DataAccess.DataType.Date, 0))
        ' Yes/no properties such as IsExpectingMultipleBirths are typed Boolean but stored in
        ' one-character String columns.
        mappings.Add(New FieldMapping("IsExpectingMultipleBirths", "EXPECTMULTIPLEBIRTHS", False, "Boolean", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("HasPlannedCSection", "PLANNEDCSECTION", False, "Boolean", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("HasNoPrenatalCare", "NOPRENATALCARE", False, "Boolean", DataAccess.DataType.String, 1))
        ' As in PostpartumMapping, PrenatalCareBeganDate is a six-character String, not a Date.
        mappings.Add(New FieldMapping("PrenatalCareBeganDate", "PRENATALCAREBEGANDATE", False, "String", DataAccess.DataType.String, 6))
        mappings.Add(New FieldMapping("PrePregnancyWeight", "PREPREGWEIGHT", False, "String", DataAccess.DataType.Int32))
        mappings.Add(New FieldMapping("PrePregnancyHeight", "PREPREGHEIGHT", False, "String", DataAccess.DataType.Int32))
        ' ConceptionAge is tagged ForeignKey and, unlike PrepregBMI, the other ForeignKey-tagged
        ' mapping here, it passes a length of 5.
        mappings.Add(New FieldMapping("ConceptionAge", "CONCEPTIONAGE", False, "Int32", DataAccess.DataType.Int32, 5, FieldMapping.FieldTypeEnum.ForeignKey))
        mappings.Add(New FieldMapping("EducationLevelCode", "EDUCATIONLEVEL", False, "String", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("MaritalStatusCode", "MARITALSTATUS", False, "String", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("NumberofPregnancies", "NUMBEROFPREGNANCIES", False, "String", DataAccess.DataType.Int32))
        ' The column name is passed exactly as written, in mixed case. The same is true of the two
        ' IsCurrentlyBreastfeeding columns further down.
        mappings.Add(New FieldMapping("Parity", "Parity", False, "String", DataAccess.DataType.Int32))
        mappings.Add(New FieldMapping("NumberOfLiveBirths", "NUMBERLIVEBIRTHS", False, "String", DataAccess.DataType.Int32))
        ' LastPregnancyEndCode is a six-character code, while the other code columns in this list
        ' take a single character.
        mappings.Add(New FieldMapping("LastPregnancyEndCode", "LASTPREGEND", False, "String", DataAccess.DataType.String, 6))
        mappings.Add(New FieldMapping("NumberOfWicPregnancies", "NUMBERWICPREGNANCIES", False, "String", DataAccess.DataType.Int32))
        mappings.Add(New FieldMapping("MultiVitaminUseDuringPregnancyCode", "MULTIVITAMINUSEDURINGPREG", False, "String", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("MultiVitaminUseBeforePregnancyCode", "MULTIVITAMINUSEBEFOREPREG", False, "String", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("PrepregnancyCigarettesPerDay", "PREPREGCIGSDAY", False, "String", DataAccess.DataType.Int32))
        mappings.Add(New FieldMapping("CurrentCigarettesPerDay", "CURCIGSDAY", False, "String", DataAccess.DataType.Int32))
        mappings.Add(New FieldMapping("SmokingChangeCode", "SMOKINGCHANGE", False, "String", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("HouseholdSmokingCode", "HOUSEHOLDSMOKING", False, "String", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("PrepregnancyDrinksPerWeek", "PREPREGDRINKSWEEK", False, "String", DataAccess.DataType.Int32))
        mappings.Add(New FieldMapping("CurrentDrinksPerWeek", "CURDRINKSWEEK", False, "String", DataAccess.DataType.Int32))
        mappings.Add(New FieldMapping("FeedingMethodCode", "FEEDINGMETHODCODE", False, "String", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("EatingNonFoodItemsCode", "EATINGNONFOODITEMS", False, "String", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("DateReportedToCdc", "CDCREPORTEDDT", False, "Date", DataAccess.DataType.Date, 0))
        ' These four audit columns are tagged CreateUser, CreateDate, ModifyUser and LastModified,
        ' and the user id columns allow up to 20 characters.
        mappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
        mappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
        mappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
        mappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.LastModified))
        ' Here UpdateRecordCode comes after the audit block, but in PostpartumMapping it comes
        ' before it, so the list order differs between the two tables.
        mappings.Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("GestationalDiabetes", "GESTATIONALDIABETES", False, "Boolean", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("DiabetesMellitus", "DIABETESMELLITUS", False, "Boolean", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("Hypertension", "HYPERTENSION", False, "Boolean", DataAccess.DataType.String, 1))
        ' This mapping uses the same arguments as PrepregBMI in PostpartumMapping, so a change to
        ' one should be matched in the other.
        mappings.Add(New FieldMapping("PrepregBMI", "PREPREGBMI", False, "Decimal", DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.ForeignKey))
        ' BFVerifiedPregnancy is a Date column, while BFAmtDuringPreg next to it is a
        ' one-character String code.
        mappings.Add(New FieldMapping("BFVerifiedPregnancy", "BFVERIFIEDPREGNANCY", False, "Date", DataAccess.DataType.Date, 0))
        mappings.Add(New FieldMapping("IsCurrentlyBreastfeedingInfant", "IsCurrentlyBreastfeedingInfant", False, "Boolean", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("BFAmtDuringPreg", "BFAMTDURINGPREG", False, "String", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("IsCurrentlyBreastfeedingChild", "IsCurrentlyBreastfeedingChild", False, "Boolean", DataAccess.DataType.String, 1))
        ' As in PostpartumMapping, LiveBirthWithin18Months maps to the CLOSELIVEBIRTH column.
        mappings.Add(New FieldMapping("LiveBirthWithin18Months", "CLOSELIVEBIRTH", False, "Boolean", DataAccess.DataType.String, 1))

        Return mappings
    End Function
End Class
End Namespace
