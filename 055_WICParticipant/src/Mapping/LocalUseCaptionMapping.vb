' Maps the LOCALUSECAPTION table and gives new rows their CaptionId from a SQL-side generator. A
' ValueGenerator is configured first to call GetNextValue with the key code LocalUseCaption and
' the current user's name. It is set to insert mode and attached to the CaptionId mapping, with
' CaptionId as its output property. LocalUseCodeMapping stores a CaptionId column of its own.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess
Namespace Mapping
Public Class LocalUseCaptionMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

        Dim mappings As New FieldMappings

        ' Built fresh on every call, so the user name in its parameters is the one read when
        ' GetMappings runs; a FieldMappings kept and reused later still carries that name.
        Dim CaptionIdGenerator As New DRALENIA.BPDS.ValueGenerator
        With CaptionIdGenerator
            .By = DRALENIA.BPDS.ValueGenerator.Method.SQL
            .Function = "GetNextValue"
            .Parameters.Add("keycode", "LocalUseCaption")
            .Parameters.Add("ModifyUserId", System.Threading.Thread.CurrentPrincipal.Identity.Name)
            ' This parameter is named like OutputPropertyName and the CaptionId mapping; renaming
            ' one of the three without the others breaks that match.
            .Parameters.Add("CaptionId", "")
            .On = DRALENIA.BPDS.ValueGenerator.Mode.Insert
            .OutputPropertyName = "CaptionId"
        End With

        With mappings
            .TableName = "LOCALUSECAPTION"
            .Add(New FieldMapping("CaptionId", "CAPTIONID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0, CaptionIdGenerator))
            .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 50))
            .Add(New FieldMapping("WicStatus", "WICSTATUS", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 1))

            .Add(New FieldMapping("Ordinalposition", "ORDINALPOSITION", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.NUMBER, 0, FieldMapping.FieldTypeEnum.CymType))
            ' IsInUse is a Boolean property stored in a one-character VARCHAR2 column.
            .Add(New FieldMapping("IsInUse", "INUSE", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 1))
            .Add(New FieldMapping("AgencyId", "AGENCYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 3))

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE, 0, FieldMapping.FieldTypeEnum.ModifyDate))

            .Add(New FieldMapping("Required", "REQUIRED", False, "String", DRALENIA.BPDS.DataAccess.DataType.VARCHAR2, 3))
            ' DateReset is added without a length argument, using the shorter FieldMapping
            ' overload.
            .Add(New FieldMapping("DateReset", "DATERESET", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE))

        End With

        Return mappings

    End Function
End Class
End Namespace
