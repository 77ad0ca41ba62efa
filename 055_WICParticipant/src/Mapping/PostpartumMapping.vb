' Builds the list that ties a postpartum object's properties to columns of the POSTPARTUM table.
' Each call to the shared GetMappings creates and fills a new FieldMappings, so nothing is kept
' between calls. The PostpartumId column gets its value from a custom value generator that runs on
' insert. Several columns are tagged ForeignKey, four audit columns carry their own field type
' tags, and the rest are plain data columns.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS

Namespace Mapping
Public Class PostpartumMapping
   Inherits MappingBase
    ''' <summary>
    ''' Each FieldMapping gives the property name, then the column name, a flag, the property's type
    ''' name and the column's DataType. Where present, a length follows, then a field type tag or a
    ''' value generator.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings

        ' note that there is an underscore at the end, then mappings get initialized
        Dim mappings As New FieldMappings _
            With {.TableName = "POSTPARTUM"}

        ' The generator runs only on insert. It calls the custom function named below with a
        ' MachineId parameter and then a PostpartumId parameter, and writes the result to the
        ' property named by OutputPropertyName. PregnancyMapping calls the same function name for
        ' its own id.
        Dim generatedValueGeneratorforPostpartumId As ValueGenerator = New ValueGenerator()
        generatedValueGeneratorforPostpartumId.By = ValueGenerator.Method.Custom
        generatedValueGeneratorforPostpartumId.Function = "GetNextParticipantConsignmentId"
        ' GetMachineId is called here, while the mappings are built, so the generator holds the
        ' value current at that moment.
        generatedValueGeneratorforPostpartumId.Parameters.Add("MachineId", Common.Utilities.GetMachineId)
        generatedValueGeneratorforPostpartumId.Parameters.Add("PostpartumId", "")
        generatedValueGeneratorforPostpartumId.[On] = ValueGenerator.Mode.Insert
        generatedValueGeneratorforPostpartumId.OutputPropertyName = "PostpartumId"
        ' This is the only mapping in the list that passes True as the flag, and the only one that
        ' takes a value generator in place of a field type tag.
        mappings.Add(New FieldMapping("PostpartumId", "POSTPARTUMID", True, "Int32", DataAccess.DataType.Int32, 0, generatedValueGeneratorforPostpartumId))
        mappings.Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataAccess.DataType.String, 8))
        ' PREGNANCYID is tagged ForeignKey here, and it matches the column that PregnancyMapping
        ' fills with its generated id.
        mappings.Add(New FieldMapping("PregnancyId", "PREGNANCYID", False, "Int32", DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.ForeignKey))
        mappings.Add(New FieldMapping("ActualDeliveryDate", "ACTDELIVDATE", False, "Date", DataAccess.DataType.Date, 0))
        mappings.Add(New FieldMapping("LmpStartDate", "LMPSTART", False, "Date", DataAccess.DataType.Date, 0))
        mappings.Add(New FieldMapping("ExpectedDeliveryDate", "EXPDELIVDATE", False, "Date", DataAccess.DataType.Date, 0))
        mappings.Add(New FieldMapping("DischargeDate", "DISCHARGEDATE", False, "Date", DataAccess.DataType.Date, 0))
        mappings.Add(New FieldMapping("WeightGained", "WEIGHTGAINED", False, "String", DataAccess.DataType.Int32))
        mappings.Add(New FieldMapping("WeightAtDelivery", "WEIGHTATDELIVERY", False, "String", DataAccess.DataType.Int32))
        ' Boolean properties such as this one are stored in one-character String columns, here and
        ' in the other yes/no fields below.
        mappings.Add(New FieldMapping("HadCSection", "CSECTION", False, "Boolean", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("WasOnWicDuringPregnancy", "ONWICDURINGPREGNANCY", False, "Boolean", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("HadNoPrenatalCare", "NOPRENATALCARE", False, "Boolean", DataAccess.DataType.String, 1))
        ' PrenatalCareBeganDate is a six-character String on both the property and the column
        ' side, not a Date, so it holds text.
        mappings.Add(New FieldMapping("PrenatalCareBeganDate", "PRENATALCAREBEGANDATE", False, "String", DataAccess.DataType.String, 6))
        mappings.Add(New FieldMapping("FinalTrimesterCigerettesPerDay", "FINALTRIMESTERCIGSDAY", False, "String", DataAccess.DataType.Int32))
        mappings.Add(New FieldMapping("CurrentCigarettesPerDay", "CURCIGSDAY", False, "String", DataAccess.DataType.Int32))
        mappings.Add(New FieldMapping("SmokingChangeCode", "SMOKINGCHANGE", False, "String", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("HouseholdSmokingCode", "HOUSEHOLDSMOKING", False, "String", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("FinalTrimesterDrinksPerWeek", "FINALTRIMESTERDRINKSWEEK", False, "String", DataAccess.DataType.Int32))
        mappings.Add(New FieldMapping("CurrentDrinksPerWeek", "CURDRINKSWEEK", False, "String", DataAccess.DataType.Int32))
        mappings.Add(New FieldMapping("HealthFacilityId", "HEALTHFACILITYID", False, "Int32", DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.ForeignKey))
        mappings.Add(New FieldMapping("HadLowBirthWeight", "LOWBIRTHWEIGHT", False, "Boolean", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("WasPrematureBirth", "PREMATUREBIRTH", False, "Boolean", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("HadNeonatalDeath", "NEONATALDEATH", False, "Boolean", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("DateReportedToCdc", "CDCREPORTEDDT", False, "Date", DataAccess.DataType.Date, 0))
        mappings.Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataAccess.DataType.String, 1))
        ' The four audit columns are tagged CreateUser, CreateDate, ModifyUser and LastModified
        ' rather than left as plain data fields. The two user id columns allow up to 20
        ' characters.
        mappings.Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
        mappings.Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
        mappings.Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataAccess.DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
        mappings.Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataAccess.DataType.Date, 0, FieldMapping.FieldTypeEnum.LastModified))
        mappings.Add(New FieldMapping("MultiFetalGestation", "MULTIFETALGESTATION", False, "Boolean", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("DiabetesMellitus", "DIABETESMELLITUS", False, "Boolean", DataAccess.DataType.String, 1))
        mappings.Add(New FieldMapping("Hypertension", "HYPERTENSION", False, "Boolean", DataAccess.DataType.String, 1))
        ' PrepregBMI uses the same arguments as the PrepregBMI mapping in PregnancyMapping, so a
        ' change to one should be matched in the other.
        mappings.Add(New FieldMapping("PrepregBMI", "PREPREGBMI", False, "Decimal", DataAccess.DataType.Int32, 0, FieldMapping.FieldTypeEnum.ForeignKey))
        ' The property and column names differ here, CloseLiveBirth being the column for
        ' LiveBirthWithin18Months, just as ActualDeliveryDate maps to ACTDELIVDATE.
        ' PregnancyMapping uses the same pairing.
        mappings.Add(New FieldMapping("LiveBirthWithin18Months", "CLOSELIVEBIRTH", False, "Boolean", DataAccess.DataType.String, 1))

        Return mappings
    End Function
End Class
End Namespace
