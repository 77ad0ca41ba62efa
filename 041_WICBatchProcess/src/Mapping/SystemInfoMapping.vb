' Returns a new FieldMappings for SYSTEMINFORMATION, keyed by MachineId, which has the only True
' flag. It holds several version strings, a three-character ServiceSiteId, the EODLastRunDate date
' and four audit fields tagged by FieldTypeEnum. Each call builds a separate list, so a caller
' that changes the returned FieldMappings does not affect later calls.
Option Strict On
Option Explicit On
Imports DRALENIA.BPDS.DataAccess


Namespace Mapping

    Public Class SystemInfoMapping
        Inherits Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim map As New FieldMappings
            With map
                .TableName = "SYSTEMINFORMATION"

                ' MachineId allows up to 100 characters, shorter than the 256-character ProcessId
                ' keys in the scheduled job mappings.
                .Add(New FieldMapping("MachineId", "MACHINEID", True, "String", DataType.String, 100))

                ' Five of the six version columns allow 8 characters; VendorDBVersion allows 6.
                .Add(New FieldMapping("ServiceSiteDBVersion", "SERVICESITEDBVERSION", False, "String", DataType.String, 8))

                .Add(New FieldMapping("SystemAdminVersion", "SYSTEMADMINVERSION", False, "String", DataType.String, 8))

                .Add(New FieldMapping("QueueManagerVersion", "QUEUEMANAGERVERSION", False, "String", DataType.String, 8))

                .Add(New FieldMapping("ReferenceDBVersion", "REFERENCEDBVERSION", False, "String", DataType.String, 8))

                .Add(New FieldMapping("StatewideDBVersion", "STATEWIDEDBVERSION", False, "String", DataType.String, 8))

                .Add(New FieldMapping("ServiceSiteId", "SERVICESITEID", False, "String", DataType.String, 3))

                .Add(New FieldMapping("VendorDBVersion", "VENDORDBVERSION", False, "String", DataType.String, 6))

                .Add(New FieldMapping("EODLastRunDate", "EODLASTRUNDATE", False, "Date", DataType.Date, 0))

                ' The audit user properties here are named CreateUser and ModifyUser, not
                ' CreateUserId and ModifyUserId as in the other mappings, though the columns are
                ' still CREATEUSERID and MODIFYUSERID.
                .Add(New FieldMapping("CreateUser", _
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

                .Add(New FieldMapping("ModifyUser", _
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
