' Returns a new FieldMappings for STATUSHISTORY on each call. It holds an Int32 StatusHistoryId
' flagged True, vendor and status details, and four audit fields tagged by FieldTypeEnum. The
' audit date properties are named CreateDate and ModifyDate, not the CreateDTTM and ModifyDTTM
' used in MonthEndRestartMapping, even though the columns are the same CREATEDTTM and MODIFYDTTM.
Option Strict On
Option Explicit On
Imports DRALENIA.BPDS.DataAccess


Namespace Mapping
Public Class StatusHistoryMapping
    Inherits Base.MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim map As New FieldMappings
        With map
            .TableName = "STATUSHISTORY"

            ' StatusHistoryId is an Int32 yet passes 10 as its length, while the Int32 in
            ' SequenceNumberMapping passes 0.
            .Add(New FieldMapping("StatusHistoryId", "STATUSHISTORYID", True, "Int32", DataType.Int32, 10))

            .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))

            ' Status pairs the type name String with DataType.Boolean and a length of 1.
            .Add(New FieldMapping("Status", "STATUS", False, "String", DataType.Boolean, 1))

            .Add(New FieldMapping("DateOfChange", "DATEOFCHANGE", False, "Date", DataType.Date, 0))

            ' UpdateRecord, like Status, allows a single character.
            .Add(New FieldMapping("UpdateRecord", "UPDATERECORD", False, "String", DataType.String, 1))

            .Add(New FieldMapping("CreateUserId", _
                                  "CREATEUSERID", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  20, _
                                  FieldMapping.FieldTypeEnum.CreateUser))

            .Add(New FieldMapping("CreateDate", _
                                  "CREATEDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.Date, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.CreateDate))

            .Add(New FieldMapping("ModifyUserId", _
                                  "MODIFYUSERID", _
                                  False, _
                                  "String", _
                                  DataType.String, _
                                  20, _
                                  FieldMapping.FieldTypeEnum.ModifyUser))

            .Add(New FieldMapping("ModifyDate", _
                                  "MODIFYDTTM", _
                                  False, _
                                  "Date", _
                                  DataType.Date, _
                                  0, _
                                  FieldMapping.FieldTypeEnum.ModifyDate))

        End With
        Return map
    End Function

End Class
End Namespace
