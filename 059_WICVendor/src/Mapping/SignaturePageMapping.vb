' Maps signature page records to SIGNATUREPAGE: a key, the vendor, a returned date, a sent date
' and the four audit columns. Unlike most mappings in this document, it has no UPDATERECORD
' column.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS

Namespace Mapping


    Public Class SignaturePageMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As FieldMappings

            Dim mapping = New FieldMappings
            With mapping
                .TableName = "SIGNATUREPAGE"

                'Key fields
                .Add(New FieldMapping("SignaturePageId", "SIGNATUREPAGEID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))

                'Non key fields
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                ' The property name ReturendDate is used as written and maps to RETURNEDDATE.
                ' ContractSentDate on the next line maps to the AGREEMENTSENT column.
                .Add(New FieldMapping("ReturendDate", "RETURNEDDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("ContractSentDate", "AGREEMENTSENT", False, "Date", DataType.DateTime, 0))

                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                ' The audit date properties are named CreateDTTM and ModifyDTTM in this mapping,
                ' rather than CreateDate and ModifyDate, though the columns and tags are the same.
                .Add(New FieldMapping("CreateDTTM", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDTTM))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDTTM", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDTTM))
            End With

            Return mapping
        End Function

    End Class
End Namespace
