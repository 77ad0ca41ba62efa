' Builds the field map for the VOUCHERBATCH table: one FieldMapping per column, each pairing a
' property name with its column, a .NET type name, a DataType and a size. Only the batch id is
' flagged as key, and it carries a generator set to call GetNextValue with the VoucherBatch
' keycode and the current user on insert. Audit columns are tagged with FieldTypeEnum values
' rather than sized.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
    Public Class VoucherBatchMapping
        Inherits MappingBase
        ''' <summary>
        ''' Shared methods cannot be overridden, so callers must name VoucherBatchMapping directly;
        ''' a call made through MappingBase reaches the base version, not this one.
        ''' </summary>
        Public Shared Overloads Function GetMappings() As FieldMappings
            Dim fmMap As New FieldMappings
            Const sTablename = "VOUCHERBATCH"
            Dim GeneratorUtility As DRALENIA.BPDS.ValueGenerator
            GeneratorUtility = New DRALENIA.BPDS.ValueGenerator
            With GeneratorUtility
                .By = DRALENIA.BPDS.ValueGenerator.Method.ByFunction
                .Function = "GetNextValue"
                .Parameters.Add("keycode", "VoucherBatch")
                .Parameters.Add("ModifyUserId", Threading.Thread.CurrentPrincipal.Identity.Name)
                ' The id entry starts as an empty string and is spelled the same as
                ' OutputPropertyName below, both in the column's upper case rather than as the
                ' property VoucherBatchID.
                .Parameters.Add("VOUCHERBATCHID", "")
                .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
                .OutputPropertyName = "VOUCHERBATCHID"
            End With

            With fmMap
                .TableName = sTablename

                'all table key columns need to be in here - the insert statement building functions all assume a single key field
                .Add(New FieldMapping("VoucherBatchID", "VOUCHERBATCHID", True, "Int32", DataType.int32, Nothing, GeneratorUtility))
                .Add(New FieldMapping("StampNumber", "STAMPNUMBER", False, "String", DataType.varChar, 7))
                .Add(New FieldMapping("VendorID", "VENDORID", False, "String", DataType.varChar, 6))
                .Add(New FieldMapping("StatusCd", "STATUSCD", False, "String", DataType.varChar, 1))
                .Add(New FieldMapping("DateOpened", "DATEOPENED", False, "Date", DataType.datetime, 0))
                .Add(New FieldMapping("DatePosted", "DATEPOSTED", False, "Date", DataType.datetime, 0))
                .Add(New FieldMapping("NumberVouchers", "NUMBERVOUCHERS", False, "Int32", DataType.int32, 5))
                ' The three money fields declare "Decimal" as their .NET type, pass Nothing for
                ' size and carry the DontCare field type, unlike the sized text and integer
                ' columns.
                .Add(New FieldMapping("TotalPresentmentAmt", "TOTALPRESENTMENTAMT", False, "Decimal", DataType.int32, Nothing, FieldMapping.FieldTypeEnum.DontCare))
                .Add(New FieldMapping("TotalPaidAmt", "TOTALPAIDAMT", False, "Decimal", DataType.int32, Nothing, FieldMapping.FieldTypeEnum.DontCare))
                .Add(New FieldMapping("CheckAmt", "CHECKAMT", False, "Decimal", DataType.int32, Nothing, FieldMapping.FieldTypeEnum.DontCare))
                .Add(New FieldMapping("CheckDate", "CHECKDATE", False, "Date", DataType.datetime, 0))
                .Add(New FieldMapping("CheckNumber", "CHECKNUMBER", False, "String", DataType.varChar, 8))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.varChar, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                ' CreateDate and ModifyDate map to columns CREATEDTTM and MODIFYDTTM, so a lookup
                ' must go through this map rather than assume matching names.
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.datetime, Nothing, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.varChar, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.datetime, Nothing, FieldMapping.FieldTypeEnum.ModifyDate))
                .Add(New FieldMapping("DateClosed", "DATECLOSED", False, "Date", DataType.datetime, 0))
            End With

            Return fmMap
        End Function
    End Class
End Namespace
