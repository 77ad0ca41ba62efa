' Maps a full member image onto the MEMBERIMAGE table, including its CONTENTS column. It matches
' MemberImageItemMapping entry for entry apart from that column, so a change to a shared column
' belongs in both maps. Every call to GetMappings builds a fresh FieldMappings.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security
Imports Wic.Security

Namespace Mapping
	Public Class MemberImageMapping
		Inherits Base.MappingBase

        Public Shared Function GetMappings() As FieldMappings

            Dim map As FieldMappings

            map = New FieldMappings()

            With map
                .TableName = "MEMBERIMAGE"

                ' StateWicId and AddedDate are the two entries marked True in the third argument,
                ' the same pair as in the item mapping.
                .Add(New FieldMapping("StateWicId", "STATEWICID", True, "String", DataType.String, 8))
                .Add(New FieldMapping("AddedDate", "ADDEDDTTM", True, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("DocumentImageTypeCd", "DOCUMENTIMAGETYPECD", False, "String", DataType.String, 2))
                .Add(New FieldMapping("Comments", "COMMENTS", False, "String", DataType.String, 250))
                ' Contents is the only entry here built without a length argument.
                .Add(New FieldMapping("Contents", "CONTENTS", False, "String", DataType.String))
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
