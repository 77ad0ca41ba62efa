' Maps the customer entity to the CUSTOMER table and attaches a value generator to CustomerId.
' GetMappings first sets up the generator with method SPROC, function GetNextCustomerId, the
' machine id and mode Insert. It then passes the generator as the last argument of the CustomerId
' mapping, the only entry whose third argument is True. The remaining entries tag static and audit
' columns with FieldTypeEnum values.
Option Strict On
Option Explicit On

Imports WIC.Inventory.Business
Imports WIC.Common

Namespace WIC.Inventory.Mapping
Public Class CustomerMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fieldMappings As New DRALENIA.BPDS.DataAccess.FieldMappings

        ' A new generator is built on every call, so Utilities.GetMachineId is evaluated each time
        ' GetMappings runs, not once.
        Dim vgCustomerId As New DRALENIA.BPDS.ValueGenerator

        With vgCustomerId
            .By = DRALENIA.BPDS.ValueGenerator.Method.SPROC
            .Function = "GetNextCustomerId"
            .Parameters.Add("MachineId", Utilities.GetMachineId)
            ' The CustomerId parameter starts as an empty string. Its name matches
            ' OutputPropertyName below and the CustomerId property in the first mapping.
            .Parameters.Add("CustomerId", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            .OutputPropertyName = "CustomerId"
        End With

        With fieldMappings
            .TableName = "CUSTOMER"
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CustomerId", "CUSTOMERID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int, 0, vgCustomerId))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Type", "TYPE", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 2 ) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StatewicId", "STATEWICID", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 8 ) )
            ' BfcounselorId and NonWicWomanId are the only non-audit fields tagged Static.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BfcounselorId", "BFCOUNSELORID", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Static) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("NonWicWomanId", "NONWICWOMANID", False, "Int32",  DRALENIA.BPDS.DataAccess.DataType.Int , 0 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Static) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 20 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.UserFieldOnly) )
            ' Each audit column has its own field type: CREATEDTTM is SystemFieldOnly,
            ' CREATEUSERID is Creator, MODIFYUSERID is UserFieldOnly, and MODIFYDTTM passes None
            ' explicitly. The date properties drop the DTTM suffix of their columns.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", False, "Date",  DRALENIA.BPDS.DataAccess.DataType.Date , 0 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.SystemFieldOnly) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", False, "String",  DRALENIA.BPDS.DataAccess.DataType.Char , 20 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Creator) )
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date",  DRALENIA.BPDS.DataAccess.DataType.Date , 0 , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.None) )

            '#### Custom field mapping insertion stop ###
        End With
        Return fieldMappings
    End Function
End Class
End Namespace
