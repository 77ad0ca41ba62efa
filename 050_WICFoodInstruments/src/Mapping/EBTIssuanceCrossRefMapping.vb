Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess.MappingExtentions

Namespace Mapping

    ''' <summary>
    ''' Links an EBT issuance number to a food instrument set. This file's other mappings, such as
    ''' the food set view, read these two columns side by side.
    ''' </summary>
    Public Class EBTIssuanceCrossRefMapping

        Inherits MappingBase

        ''' <summary>
        ''' Returns a new mappings object on each call. Callers may alter it freely.
        ''' </summary>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            With mappings
                .TableName = "EBTISSUANCECROSSREF"

                .Add(New FieldMapping("EBTIssuanceNumber", "EBTISSUANCENBR", IsPrimaryKey:=True,
                                      DataType:="Int32", ExternalDataType:=DataType.UINTEGER))

                'The current unique index on this table includes the EBTISSUANCENBR + FOODINSTRUMENTSETID.
                'However, since we will have to call a Madison.AMS.UnassignFoodSetFromCard() then the 
                'EBTISSUANCENBR becomes the only pk.   However, Madison.AMS.UnassignFoodSetFromCard
                'doesn't expose the Time portion of the timestamp... so currently a table modification
                'is needed to cause the Date DataType to be an intDateTime
                .Add(New FieldMapping("FoodInstrumentSetId", "FOODINSTRUMENTSETID", IsPrimaryKey:=False,
                                      DataType:="Int32", ExternalDataType:=DataType.UINTEGER))

                ' The four audit columns are tagged with their audit field types rather than left
                ' as plain data. User ids are limited to 20 characters, and both timestamps use
                ' the DATE external type.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", IsPrimaryKey:=False,
                                      DataType:="String", ExternalDataType:=DataType.CHAR, length:=20, fieldType:=FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", IsPrimaryKey:=False,
                                      DataType:="Date", ExternalDataType:=DataType.DATE, fieldType:=FieldMapping.FieldTypeEnum.CreateDate))

                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", IsPrimaryKey:=False,
                                      DataType:="String", ExternalDataType:=DataType.CHAR, length:=20, fieldType:=FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", IsPrimaryKey:=False,
                                      DataType:="Date", ExternalDataType:=DataType.DATE, fieldType:=FieldMapping.FieldTypeEnum.ModifyDate))

            End With

            Return mappings

        End Function

    End Class

End Namespace
