' Maps initial contact records to the INITIALCONTACT table, where InitialContactId is the only
' True-flagged field and is filled by a value generator. GetMappings builds the generator first,
' naming GetNextInitialContactId with the machine ID and an InitialContactId parameter, then
' passes it to the InitialContactId mapping. Here StateWicId is an ordinary field, unlike in the
' income mappings.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.Common

Namespace Mapping

    Public Class InitialContactMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim fms As New FieldMappings
            Dim vg As New ValueGenerator

            vg.By = ValueGenerator.Method.Procedure
            vg.Function = "GetNextInitialContactId"
            ' The machine ID is read when GetMappings runs, so each returned instance holds the
            ' value current at that call.
            vg.Parameters.Add("MachineId", Wic.Common.Utilities.GetMachineId)
            vg.Parameters.Add("InitialContactId", String.Empty)
            vg.On = ValueGenerator.Mode.Always

            ' OutputPropertyName, the second procedure parameter and the property mapped with vg
            ' all use the name InitialContactId.
            vg.OutputPropertyName = "InitialContactId"

            With fms
                .TableName = "INITIALCONTACT"
                ' The column name InitialContactID is written in mixed case, unlike the upper-case
                ' columns after it.
                .Add(New FieldMapping("InitialContactId", "InitialContactID", True, "Int32", DataType.Deci, 0, vg))
                .Add(New FieldMapping("StateWicId", "STATEWICID", False, "String", DataType.String, 8))
                .Add(New FieldMapping("InitialContactDate", "INITIALCONTACTDATE", False, "Date", DataType.Date, 0))
                ' InitialContactType and CertificationID are Int32 properties over DataType.Deci
                ' columns, like other integers in these mappings.
                .Add(New FieldMapping("InitialContactType", "INITIALCONTACTTYPEID", False, "Int32", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("AppointmentOfferredDate", "FIRSTAPPOINTMENTOFFEREDDATE", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("CertificationID", "CERTIFICATIONID", False, "Int32", DataType.Deci, 0, FieldMapping.FieldTypeEnum.Base))
                .Add(New FieldMapping("COMMENTS", "COMMENTS", False, "String", DataType.String, 50))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New FieldMapping("WICStatus", "WICStatus", False, "String", DataType.String, 1))
                ' InitialMigrant is a Boolean held in a one-character string column, as are the
                ' flags in IncomeContactMapping.
                .Add(New FieldMapping("InitialMigrant", "INITIALMIGRANT", False, "Boolean", DataType.String, 1))
            End With

            Return fms
        End Function

    End Class
End Namespace
