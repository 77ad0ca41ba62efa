' Maps the EDUCATIONCONTACT table. GetMappings creates a new FieldMappings, names the table, adds
' each column with its type and length, sets a default sort and returns it. A row is keyed by four
' fields together: state WIC id, contact date, contact method and contact type. One participant
' can therefore have several contacts on the same date, as long as the method or type differs.
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS.DataAccess.MappingExtentions

Namespace Mapping

    Public Class EducationContactMapping

        Inherits MappingBase

        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings

            Dim mappings As New DRALENIA.BPDS.DataAccess.FieldMappings

            With mappings
                .TableName = "EDUCATIONCONTACT"

                .Add(New FieldMapping("StateWicId", "STATEWICID", IsPrimaryKey:=True,
                                      DataType:="String", ExternalDataType:=DataType.CHAR, length:=8))
                .Add(New FieldMapping("ContactDate", "CONTACTDATE", IsPrimaryKey:=True,
                                      DataType:="Date", ExternalDataType:=DataType.DATE))
                ' The first names differ from the column names here: MethodCode for CONTACTMETHOD
                ' and TypeCode for CONTACTTYPE. Both are one-character codes and both belong to
                ' the key.
                .Add(New FieldMapping("MethodCode", "CONTACTMETHOD", IsPrimaryKey:=True,
                                      DataType:="String", ExternalDataType:=DataType.CHAR, length:=1))
                .Add(New FieldMapping("TypeCode", "CONTACTTYPE", IsPrimaryKey:=True,
                                      DataType:="String", ExternalDataType:=DataType.CHAR, length:=1))
                .Add(New FieldMapping("CertStartDate", "CERTSTARTDATE", IsPrimaryKey:=False,
                                      DataType:="Date", ExternalDataType:=DataType.DATE))
                .Add(New FieldMapping("WICStatusCode", "WICSTATUS", IsPrimaryKey:=False,
                                      DataType:="String", ExternalDataType:=DataType.CHAR, length:=1))
                ' The four audit columns carry the FieldTypeEnum values CreateUserId, CreateDate,
                ' ModifyUserId and ModifyDate, which set them apart from the data fields above,
                ' where fieldType is left unset.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", IsPrimaryKey:=False,
                                      DataType:="String", ExternalDataType:=DataType.CHAR, length:=20,
                                      fieldType:=FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", IsPrimaryKey:=False,
                                      DataType:="Date", ExternalDataType:=DataType.DATE,
                                      fieldType:=FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", IsPrimaryKey:=False,
                                      DataType:="String", ExternalDataType:=DataType.CHAR, length:=20,
                                      fieldType:=FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", IsPrimaryKey:=False,
                                      DataType:="Date", ExternalDataType:=DataType.DATE,
                                      fieldType:=FieldMapping.FieldTypeEnum.ModifyDate))

                ' Sorts by the first name ContactDate, not the column name CONTACTDATE, in
                ' descending order, so the newest contact date comes first.
                .OrderBy.Add("ContactDate", SortDirection.Descending)

            End With

            Return mappings

        End Function

    End Class

End Namespace
