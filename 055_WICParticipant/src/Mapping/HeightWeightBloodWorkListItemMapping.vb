' Maps the columns of the V_PARTICIPANTSUMMARY_HEIGHT_WEIGHT_BLOOD view onto a list-item object
' that carries blood-work results, length and weight measurements and growth figures. GetMappings
' returns a new FieldMappings on each call. No entry is passed True as the third argument, and no
' value generator is attached. Most property names repeat the view's column names exactly, so
' those column names must stay as written here for values to arrive.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping

    '''<summary>
    '''Provides Field Mapping for the V_PARTICIPANTSUMMARY_HEIGHT_WEIGHT_BLOOD view 
    '''</summary>
    Public Class HeightWeightBloodWorkListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        '''<summary>
        '''Provides the Mapping Fields for the V_PARTICIPANTSUMMARY_HEIGHT_WEIGHT_BLOOD view 
        '''</summary>
        '''<returns>DRALENIA.BPDS.DataAccess.FieldMappings object</returns>
        '''<remarks></remarks>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim fieldMappings As New FieldMappings With { _
                .TableName = "V_PARTICIPANTSUMMARY_HEIGHT_WEIGHT_BLOOD"}
            Dim orderbyClause As New OrderbyClause
            fieldMappings.Add(New FieldMapping("StateWicId", "StateWicId", False, "String", DataType.String, 8))
            fieldMappings.Add(New FieldMapping("ResultDate", "ResultDate", False, "Date", DataType.DateTime, 0))
            ' The numeric results pair Decimal or Int32 properties with Decimal columns and pass a
            ' length of 0, whereas each string column below gives an explicit length.
            fieldMappings.Add(New FieldMapping("HemoGlobin", "HemoGlobin", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.CertificationId))
            fieldMappings.Add(New FieldMapping("HematoCrit", "HEMATOCRIT", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.CertificationId))
            fieldMappings.Add(New FieldMapping("LEAD", "LEAD", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.CertificationId))
            fieldMappings.Add(New FieldMapping("EP", "EP", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.CertificationId))
            fieldMappings.Add(New FieldMapping("ExceptionReason", "ExceptionReason", False, "String", DataType.String, 1))
            fieldMappings.Add(New FieldMapping("MeasurementDate", "MeasurementDate", False, "Date", DataType.DateTime, 0))
            fieldMappings.Add(New FieldMapping("LengthInches", "LengthInches", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.CertificationId))
            ' Property Lengtheights reads column Lengtheighths. The two spellings differ, so each
            ' must be kept as written for the pairing to hold.
            fieldMappings.Add(New FieldMapping("Lengtheights", "Lengtheighths", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.CertificationId))
            ' Weight arrives as two separate Int32 values, WeightPounds and WeightOunces, in the
            ' same way that length is split between LengthInches and Lengtheights.
            fieldMappings.Add(New FieldMapping("WeightPounds", "WeightPounds", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.CertificationId))
            fieldMappings.Add(New FieldMapping("WeightOunces", "WeightOunces", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.CertificationId))
            fieldMappings.Add(New FieldMapping("ExceptionReasonDesc", "ExceptionReasonDesc", False, "String", DataType.String, 135))
            ' Stature and the percentile and BMI figures come back as String properties: up to 100
            ' characters for Stature and 20 for the others. A caller that needs a number must
            ' parse them.
            fieldMappings.Add(New FieldMapping("Stature", "Stature", False, "String", DataType.String, 100))
            fieldMappings.Add(New FieldMapping("WeightStaturePercentage", "WeightStaturePercentage", False, "String", DataType.String, 20))
            fieldMappings.Add(New FieldMapping("HeightForAgePercent", "HeightForAgePercent", False, "String", DataType.String, 20))
            fieldMappings.Add(New FieldMapping("WeightForAgePercent", "WeightForAgePercent", False, "String", DataType.String, 20))
            fieldMappings.Add(New FieldMapping("BMI", "BMI", False, "String", DataType.String, 20))
            fieldMappings.Add(New FieldMapping("BMIPercentage", "BMIPercentage", False, "String", DataType.String, 20))
            Return fieldMappings
        End Function      ' GetMappings()

    End Class

End Namespace
