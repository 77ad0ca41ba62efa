' Maps second-denial-letter return records to SECONDDENIALLETTERRETURNED: a key, the vendor, a
' return date and a reason code, followed by the update flag and the four tagged audit columns.
' Each call builds a new FieldMappings and must be made through this class name.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base
Imports DRALENIA.BPDS

Namespace Mapping
    Public Class SecondDenialLetterReturnedMapping
        Inherits MappingBase

        Public Shared Shadows Function GetMappings() As FieldMappings

            Dim mapping = New FieldMappings
            With mapping
                .TableName = "SECONDDENIALLETTERRETURNED"

                'Key fields
                .Add(New FieldMapping("SecondDenialLetterId", "SECONDDENIALLETTERRETURNEDID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ForeignKey))

                'Non key fields
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.String, 6))
                ' Property and column names differ in form here. SecondLetterReturnedDate maps to
                ' SECONDLETTERRETURNDATE, the reason code maps to SECONDLETTERRETURNREASON, and
                ' the key SecondDenialLetterId maps to SECONDDENIALLETTERRETURNEDID, so SQL
                ' written by hand must use the column names.
                .Add(New FieldMapping("SecondLetterReturnedDate", "SECONDLETTERRETURNDATE", False, "Date", DataType.DateTime, 0))
                .Add(New FieldMapping("SecondLetterReturnedReasonCode", "SECONDLETTERRETURNREASON", False, "String", DataType.String, 3))

                ' The audit columns carry the CreateUserId, CreateDTTM, ModifyUserId and
                ' ModifyDTTM tags, matching the other mappings in this document.
                .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDTTM))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDTTM))
            End With

            Return mapping
        End Function

    End Class
End Namespace
