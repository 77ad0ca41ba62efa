' Maps the VENDORCOLLECTION table of checks received. CollectionID is the only field flagged True,
' and the audit fields at the end carry their FieldTypeEnum roles.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class VendorCollectionMapping
    Inherits MappingBase

    ''' <summary>
    ''' Maps collection checks received from vendors. CollectionID is the key, the follow-up's
    ''' ID that SaveVendorCollection gives it.
    ''' </summary>
    Public Shared Function GetMappings() As FieldMappings
        Dim mapping As New FieldMappings

        With mapping
            .TableName = "VENDORCOLLECTION"

            ' CollectionID pairs an Int32 property with DataType.Decimal and length 0, like the
            ' other numeric IDs. It carries no Sequence or Identity tag.
            .Add(New FieldMapping("CollectionID", "COLLECTIONID", True, "Int32", DataType.Decimal, 0))
            .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
            .Add(New FieldMapping("MonitoringDate", "MONITORINGDATE", False, "Date", DataType.DateTime, 0))
            ' CheckNumber is an Int32 property, so a check number with letters cannot be stored in
            ' it, and leading zeros are lost.
            .Add(New FieldMapping("CheckNumber", "CHECKNUMBER", False, "Int32", DataType.Decimal, 0))
            .Add(New FieldMapping("CheckDate", "CHECKDATE", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("CheckAmount", "CHECKAMOUNT", False, "Decimal", DataType.Decimal, 0))
            ' The property DateReceived reads the column CHECKRECEIVEDDATE. It is the only field
            ' here whose property and column names differ by more than letter case.
            .Add(New FieldMapping("DateReceived", "CHECKRECEIVEDDATE", False, "Date", DataType.DateTime, 0))

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDttm", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDttm", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))
        End With

        Return mapping
    End Function

End Class
End Namespace
