Imports DRALENIA.BPDS.DataAccess
Namespace WIC.Inventory.Mapping
''' <summary>
''' Maps brand types to MANUFACTURERBRANDTYPE; each type points at one brand through
''' MANUFACTURERBRANDID.
''' </summary>
Public Class ManufacturerBrandTypeMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings


        Dim mapping As New FieldMappings
        With mapping
            .TableName = "MANUFACTURERBRANDTYPE"

            'Create ValueGenerator and populate it properly 
            Dim ManufacturerTypeIdMapping As New DRALENIA.BPDS.ValueGenerator
            With ManufacturerTypeIdMapping

                'Set By to use the correct generation method (2=Sequence)
                .By = DRALENIA.BPDS.ValueGenerator.Method.Function

                'Set SequenceName to the name of the Sequence
                .Function = "GetNextValue"

                'Add Parameters to be passed into the Sequence 
                .Parameters.Add("keycode", "ManufacturerBrandType")
                ' Paired with the "ManufacturerBrandType" keycode; the name is read once per
                ' GetMappings call.
                .Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
                .Parameters.Add("ManufacturerBrandTypeId", "")

                'Set On to generate alues On Insert
                .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert

                'Set OutputPropertyName to the Control Property which gets the incoming value. 
                'Leave out if the pk and the field Name are the same !
                '-------------------------------------------------------------------
                .OutputPropertyName = "ManufacturerBrandTypeId"
            End With

            ' The key is generated on insert, so only ManufacturerBrandId and Description come
            ' from the caller.
            .Add(New FieldMapping("ManufacturerBrandTypeId", "MANUFACTURERBRANDTYPEID", True, "Int32", DataType.i_, 0, ManufacturerTypeIdMapping))
            ' Points at MANUFACTURERBRAND, whose key is generated in ManufacturerBrandMapping.
            .Add(New FieldMapping("ManufacturerBrandId", "MANUFACTURERBRANDID", False, "Int32", DataType.i_, 0, FieldMapping.FieldTypeEnum.FK))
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
