' Maps the food instrument object onto the FOODINSTRUMENT table, including how new key and serial
' number values are produced. GetMappings first builds two ValueGenerator objects, each set to run
' a SQL function with this machine's id. It then attaches them to the FoodinstrumentId key mapping
' and the SerialNo mapping in place of a field kind. The machine id is read through
' WIC.Common.Utilities.GetMachineId each time GetMappings runs, so every returned collection
' carries the id current at that call. The remaining entries pair properties with columns for
' status dates, amounts, flags, audit fields and reprint shipping details.
Imports WIC.Common
Imports DRALENIA.BPDS.Utilities
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports WIC.FoodInstruments.Components
Imports DRALENIA.BPDS

Namespace Mapping
Public Class FoodInstrumentMapping
    Inherits MappingBase

#Region " Map "


    Public Shared Function GetMappings() As FieldMappings

        Dim fiMaps As New FieldMappings

        'Add a value generator to generate FoodInstrumentId
        Dim foodinstrument As New ValueGenerator
        ' This generator calls GetNextFoodInstrumentId in Read mode with two named parameters. The
        ' first is MachineId; the second is a FoodInstrumentId parameter whose name matches
        ' OutputPropertyName.
        foodinstrument.By = ValueGenerator.Method.Sql
        foodinstrument.Function = "GetNextFoodInstrumentId"
        foodinstrument.Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId())
        foodinstrument.Parameters.Add("FoodInstrumentId", "")
        foodinstrument.On = ValueGenerator.Mode.Read
        foodinstrument.OutputPropertyName = "FoodInstrumentId"

        'Add a value generator to generate serial number
        Dim serialnumber As New ValueGenerator
        ' Set up the same way as the key generator, but it calls GetNextSerialNumber and binds its
        ' output to the SerialNo property.
        serialnumber.By = ValueGenerator.Method.Sql
        serialnumber.Function = "GetNextSerialNumber"
        serialnumber.Parameters.Add("MachineId", WIC.Common.Utilities.GetMachineId())
        serialnumber.Parameters.Add("SerialNo", "")
        serialnumber.On = ValueGenerator.Mode.Read
        serialnumber.OutputPropertyName = "SerialNo"

        With fiMaps
            .TableName = "FOODINSTRUMENT"

            'PK
            .Add(New FieldMapping("FoodinstrumentId", "FOODINSTRUMENTID", True, "Int32", DataType.Decimal, 0, foodinstrument))

            'Attributes
            .Add(New FieldMapping("FoodinstrumentSetId", "FOODINSTRUMENTSETID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("ProgramCode", "PROGRAMCODE", False, "String", DataType.String, 1))
            .Add(New FieldMapping("DeliverySystemType", "DELIVERYSYSTEMTYPE", False, "String", DataType.String, 1))
            ' SerialNo is a string of up to 8 characters whose value comes from the serialnumber
            ' generator rather than from a field kind. It is not part of the key.
            .Add(New FieldMapping("SerialNo", "SERIALNO", False, "String", DataType.String, 8, serialnumber))
            .Add(New FieldMapping("IssuedCode", "ISSUEDCODE", False, "String", DataType.String, 1))
            .Add(New FieldMapping("Rebate", "REBATE", False, "String", DataType.String, 1))

            ' Properties typed Boolean here (PharmacyAllowed, IsRejected, IsReconciled and
            ' Reprint) are kept in one-character string columns, leaving the conversion to the
            ' mapping layer.
            .Add(New FieldMapping("PharmacyAllowed", "PHARMACYALLOWED", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("VoidedDate", "VOIDEDDATE", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("VoIdReason", "VOIDREASON", False, "String", DataType.String, 1))

            .Add(New FieldMapping("ReportedStolenDate", "REPORTEDSTOLENDATE", False, "Date", DataType.DateTime, 0))
            ' Defect 7919
            .Add(New FieldMapping("ReportedLostDate", "REPORTEDLOSTDATE", False, "Date", DataType.DateTime, 0))

            .Add(New FieldMapping("Expirationdate", "EXPIRATIONDATE", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("StaffIdVoIdStolen", "STAFFIDVOIDSTOLEN", False, "String", DataType.String, 10))

            .Add(New FieldMapping("FoodInstrumentType", "FOODINSTRUMENTTYPE", False, "String", DataType.String, 5))
            ' The obligation, presentment and printed amounts are tagged Numeric and held as
            ' decimals.
            .Add(New FieldMapping("ObligationAmount", "OBLIGATIONAMT", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("PresentmentAmount", "PRESENTMENTAMT", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("PaidAmount", "PAIDAMT", False, "String", DataType.Decimal))
            .Add(New FieldMapping("PaidDate", "PAIDDATE", False, "Date", DataType.DateTime, 0))
            .Add(New FieldMapping("IsRejected", "REJECTED", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("IsReconciled", "RECONCILED", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("StampNumber", "STAMPNUMBER", False, "String", DataType.String, 7))
            .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))

            '2016-09-24, new for WIC.Net 2.15
            .Add(New FieldMapping("PeerGroupCode", "PEERGROUP", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))

            .Add(New FieldMapping("FoodInstrumentEsignId", "FOODINSTRUMENTESIGNID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))
            .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))

            'Audit
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditCreateUser))
            ' The create and modify user and date columns are tagged with the audit field kinds
            ' rather than ordinary kinds. User ids are sized up to 20 characters.
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.AuditCreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.AuditWriteUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.AuditWriteDate))


            'D-1990 Food Instrument Reprinting
            .Add(New FieldMapping("PrintedAmount", "PRINTEDAMOUNT", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Numeric))
            ' BankFileName and the ShipTo flag, address, city, state code and ZIP code are plain
            ' strings, sized from 1 to 50 characters.
            .Add(New FieldMapping("BankFileName", "BankFileName", False, "String", DataType.String, 50))
            .Add(New FieldMapping("ShipTo", "ShipTo", False, "String", DataType.String, 1))
            .Add(New FieldMapping("ShipToAddress", "ShipToAddress", False, "String", DataType.String, 50))
            .Add(New FieldMapping("ShipToCity", "ShipToCity", False, "String", DataType.String, 30))
            .Add(New FieldMapping("ShipToStateCD", "ShipToStateCD", False, "String", DataType.String, 2))
            .Add(New FieldMapping("ShipToZIPCode", "ShipToZIPCode", False, "String", DataType.String, 9))
            .Add(New FieldMapping("Reprint", "Reprint", False, "Boolean", DataType.String, 1))
        End With

        ' A fresh collection holding both generators is returned on each call.
        Return fiMaps

    End Function

#End Region

End Class
End Namespace
