' Maps FIRSTDENIALLETTERRETURNED rows, which record when a vendor's first denial letter came back,
' the reason code for its return and when a second letter was sent. GetMappings builds a new
' FieldMappings with the ID flagged True and searchable, followed by an update-record code and the
' four audit columns.
#Region "Namespaces"

Imports DRALENIA.BPDS.DataAccess.Base

#End Region

#Region "FirstDenialLetterReturnedMapping Class"

Namespace Mapping

Public Class FirstDenialLetterReturnedMapping : Inherits MappingBase

    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        Dim fms As New DRALENIA.BPDS.DataAccess.FieldMappings
        With fms
            .TableName = "FIRSTDENIALLETTERRETURNED"
            ' The short property name FirstDenialLetterId maps to the longer column
            ' FIRSTDENIALLETTERRETURNEDID.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstDenialLetterId", "FIRSTDENIALLETTERRETURNEDID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Searchable))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", , , , 6))
            ' The property says Returned while the column says RETURN; the same applies to the
            ' reason code below.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstLetterReturnedDate", "FIRSTLETTERRETURNDATE", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
            ' The return reason is a three-character code, the same size as Reason in
            ' DenialReasonMapping.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstLetterReturnedReasonCode", "FIRSTLETTERRETURNREASON", , , , 3))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SecondLetterSentDate", "SECONDLETTERSENTDATE", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, 0))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", , , , 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateUserId", "CREATEUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CreateDate", "CREATEDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyUserId", "MODIFYUSERID", , , , 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateUser))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ModifyDate", "MODIFYDTTM", , "Date", DRALENIA.BPDS.DataAccess.DataType.Date, , DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.LastUpdateDate))
        End With
        ' Uses Return where the other mappings assign to GetMappings; both hand back the same new
        ' list.
        Return fms
    End Function

End Class

End Namespace

#End Region
