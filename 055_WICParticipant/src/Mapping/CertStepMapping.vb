' Builds the field list for rows of the CertHistory table, which carry a certification id, a
' mid-certification id, a step id and an acknowledgement flag along with create and modify audit
' stamps.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
Public Class CertStepMapping
	Inherits MappingBase

	Public Shared Function GetMappings() As FieldMappings
		Dim mappings As New FieldMappings
    With mappings
      .TableName = "CertHistory"
      ' CertHistoryID is the only entry passed True as the third argument, and both integer ids
      ' use a size of 10.
      .Add(New FieldMapping("CertHistoryID", "CertHistoryID", True, "Int32", DataType.Int, 10))
      .Add(New FieldMapping("CertificationID", "CertificationID", False, "Int32", DataType.Int, 10, FieldMapping.FieldTypeEnum.Standard))
      .Add(New FieldMapping("MidCertificationID", "MidCertificationID", False, "Int32", DataType.Int, 10, FieldMapping.FieldTypeEnum.Standard))
      .Add(New FieldMapping("CertStepID", "CertStepID", False, "String", DataType.VarChar, 10))
      .Add(New FieldMapping("StepAcknowledged", "StepAcknowledged", False, "String", DataType.Bit, 1))
      ' The four audit fields carry the CreateUser, CreateDate, ModifyUser and ModifyDate field
      ' types, and their date properties bind to differently named DTTM columns.
      .Add(New FieldMapping("CreateUserId", "CreateUserId", False, "String", DataType.Chars, 20, FieldMapping.FieldTypeEnum.CreateUser))
      .Add(New FieldMapping("CreateDate", "CreateDTTM", False, "Date", DataType.DbDate, 0, FieldMapping.FieldTypeEnum.CreateDate))
      .Add(New FieldMapping("ModifyUserId", "ModifyUserID", False, "String", DataType.Chars, 20, FieldMapping.FieldTypeEnum.ModifyUser))
      .Add(New FieldMapping("ModifyDate", "ModifyDTTM", False, "Date", DataType.DbDate, 0, FieldMapping.FieldTypeEnum.ModifyDate))
    End With
    Return mappings
  End Function

End Class
End Namespace
