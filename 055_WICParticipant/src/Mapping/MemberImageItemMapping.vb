' Maps member image list items onto the MEMBERIMAGE table. It uses the same entries as
' MemberImageMapping except CONTENTS, so items built from this map carry an image's details
' without its contents. Each call returns a newly built FieldMappings.
Imports DRALENIA.BPDS.DataAccess

Namespace Mapping
	Public Class MemberImageItemMapping
		Inherits Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim map As FieldMappings


            map = New FieldMappings()

            With map
                .TableName = "MEMBERIMAGE"

                ' StateWicId and AddedDate are the only entries given True in the third argument.
                ' Date columns here declare a length of 0.
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
                .Add(New FieldMapping("AddedDate", "ADDEDDTTM", True, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("DocumentImageTypeCd", "DOCUMENTIMAGETYPECD", False, "String", DataType.String, 2))
                .Add(New FieldMapping("Comments", "COMMENTS", False, "String", DataType.String, 250))
                ' The four audit columns carry FieldTypeEnum tags for insert and update user and
                ' date, instead of being plain fields like the rest.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.InsertUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.InsertDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.UpdateUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.UpdateDate))
                .Add(New FieldMapping("ImageType", "IMAGETYPE", False, "String", DataType.String, 1))
            End With

            Return map

        End Function

	End Class
End Namespace
