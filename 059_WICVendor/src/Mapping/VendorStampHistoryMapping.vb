' Maps VENDORSTAMPHISTORY rows onto a vendor stamp history object. GetMappings returns a new
' FieldMappings on each call. It holds the table name, an identifier entry, the stamp and event
' columns, and four audit columns marked CreateByUser, CreateByDate, UpdateByUser and
' UpdateByDate.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class VendorStampHistoryMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim MyFieldMappings As New FieldMappings
            With MyFieldMappings
                .TableName = "VENDORSTAMPHISTORY"
                ' This is the only entry with the third argument True. It is also the only one
                ' built with the shorter constructor that leaves out the length.
                .Add(New FieldMapping("VendorStampHistoryId", "VENDORSTAMPHISTORYID", True, "Int32", DataType.Decimal))
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                .Add(New FieldMapping("EventDate", "EVENTDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("Status", "STATUS", False, "String", DataType.String, 1))
                .Add(New FieldMapping("EventType", "EVENTTYPE", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.NullIfZero))
                ' STAMPNUMBER is seven characters, the same width as the STAMPNUMBER entry in
                ' VendorStampMapping.
                .Add(New FieldMapping("StampNumber", "STAMPNUMBER", False, "String", DataType.String, 7))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateByUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateByDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateByUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateByDate))


            End With
            Return MyFieldMappings
        End Function
    End Class
End Namespace
