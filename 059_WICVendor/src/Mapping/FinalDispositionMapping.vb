' Describes how a final disposition record maps onto the FINALDISPOSITION table, including its key
' and audit columns. GetMappings builds a new FieldMappings on each call and names the table. It
' then adds the Int32 key, the vendor, date and outcome fields, the sanction-point pair and
' comments. Last come four audit columns tagged by FieldTypeEnum, and the list keeps the order of
' the Add calls.
#Region "Namespaces"

Imports DRALENIA.BPDS.DataAccess.Base

#End Region

#Region "FinalDispositionMapping Class"

Namespace Mapping

''' <summary>
''' Maps FINALDISPOSITION rows keyed by FinalDispositionId. Unlike the Denial and Fine keys, this
''' key is not marked Searchable.
''' </summary>
Public Class FinalDispositionMapping : Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fms
            .TableName = "FINALDISPOSITION"
            ' True in the third position flags FinalDispositionId as the key, and as an Int32 it
            ' is given no width.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FinalDispositionId", "FINALDISPOSITIONID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", , , , 6))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FinalDispositionDate", "FINALDISPOSITIONDATE", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date))
            ' OutcomeCode reads the OUTCOME column, which holds at most 2 characters.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OutcomeCode", "OUTCOME", , , , 2))
            ' IsSanctionPointsRemoved is a Boolean held in REMOVEDSANCTIONPOINTS with size 1.
            ' SanctionPointsRemoved is a separate Int32 held in POINTSREMOVED.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("IsSanctionPointsRemoved", "REMOVEDSANCTIONPOINTS", , "Boolean", DRALENIA.BPDS.DataAccess.DataType.Boolean, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SanctionPointsRemoved", "POINTSREMOVED", , "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32))
            ' Comments allows up to 4000 characters, the widest field in either mapping.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Comments", "COMMENTS", , , , 4000))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", , "String", DRALENIA.BPDS.DataAccess.DataType.Boolean, 1))
            ' The four audit entries pass a seventh argument naming their role: CreateUser,
            ' CreateDate, LastUpdateUser and LastUpdateDate. The user columns are 20 characters
            ' wide, and the date columns leave the width empty.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateDate))
        End With
        GetMappings = fms
    End Function
End Class
End Namespace
#End Region
