' Maps FINE rows, each recording a vendor ID, the date a fine was received and the amount
' received. GetMappings returns a new FieldMappings on each call. FineId is flagged True and
' searchable, and an update-record code and the four audit columns follow.
#Region "Namespaces"

Imports DRALENIA.BPDS.DataAccess.Base

#End Region

#Region "FineMapping Class"

Namespace Mapping

Public Class FineMapping : Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fms
            .TableName = "FINE"
            ' FineId is the key that FineViolationsMapping refers to through its own FineID field.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FineId", "FINEID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Searchable))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", , , , 6))
            ' Dates pass type name Date, DataType.Date and size 0.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReceivedDate", "RECEIVEDDATE", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
            ' ReceivedAmount is declared with type name Int32 and DataType.Int32 and is marked
            ' Searchable, unlike the date and text fields around it.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ReceivedAmount", "RECEIVEDAMOUNT", , "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Searchable))
            ' Here the UPDATERECORD column is exposed under the property name UpdateRecord.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecord", "UPDATERECORD", , , , 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateDate))

        End With
        GetMappings = fms
    End Function

End Class

#End Region

End Namespace
