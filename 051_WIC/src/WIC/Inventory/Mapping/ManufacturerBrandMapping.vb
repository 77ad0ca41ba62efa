Imports DRALENIA.BPDS.DataAccess
Namespace WIC.Inventory.Mapping
''' <summary>
''' Maps brands to MANUFACTURERBRAND, the level between MANUFACTURER and MANUFACTURERBRANDTYPE.
''' </summary>
Public Class ManufacturerBrandMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mapping As New FieldMappings
        With mapping
            .TableName = "MANUFACTURERBRAND"

            'Create ValueGenerator and populate it properly 
            Dim ManufacturerBrandIdMapping As New DRALENIA.BPDS.ValueGenerator
            With ManufacturerBrandIdMapping

                'Set By to use the correct generation method (2=Sequence)
                .By = DRALENIA.BPDS.ValueGenerator.Method.Function

                'Set SequenceName to the name of the Sequence
                .Function = "GetNextValue"

                'Add Parameters to be passed into the Sequence 
                .Parameters.Add("keycode", "ManufacturerBrand")
                ' Captured when GetMappings runs, so build the mapping on the thread of the user
                ' doing the insert.
                .Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
                .Parameters.Add("ManufacturerBrandId", "")

                'Set On to generate alues On Insert
                .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert

                'Set OutputPropertyName to the Control Property which gets the incoming value. 
                'Leave out if the pk and the field Name are the same !
                '-------------------------------------------------------------------
                .OutputPropertyName = "ManufacturerBrandId"
            End With

            ' Generated on insert by GetNextValue with the "ManufacturerBrand" keycode.
            .Add(New FieldMapping("ManufacturerBrandId", "MANUFACTURERBRANDID", True, "Int32", DataType.i_, 0, ManufacturerBrandIdMapping))
            ' Brand rows point at a manufacturer key produced through ManufacturerMapping.
            .Add(New FieldMapping("ManufacturerId", "MANUFACTURERID", False, "Int32", DataType.i_, 0, FieldMapping.FieldTypeEnum.FK))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.s, 30))
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.s, 20, FieldMapping.FieldTypeEnum.InsertUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.dt, 0, FieldMapping.FieldTypeEnum.InsertDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.s, 20, FieldMapping.FieldTypeEnum.ModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.dt, 0, FieldMapping.FieldTypeEnum.ModifyDate))

        End With

        Return mapping
    End Function
End Class
End Namespace
