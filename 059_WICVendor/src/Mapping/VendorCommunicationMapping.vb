' Maps the VENDORCOMMUNICATION table, whose columns hold the template, document, send date and
' send method for a vendor or a corporate parent. CommunicationID is the only field flagged True
' and the only one tagged Sequence. ProcessName comes after the audit fields and is mapped as an
' ordinary string.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping
Public Class VendorCommunicationMapping
    Inherits MappingBase

    Public Shared Function GetMappings() As FieldMappings
        Dim mapping As New FieldMappings

        With mapping
            .TableName = "VENDORCOMMUNICATION"

            ' Besides the four audit roles, Sequence is the only FieldTypeEnum role in this
            ' mapping. No other mapping in these files uses it.
            .Add(New FieldMapping("CommunicationID", "COMMUNICATIONID", True, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.Sequence))

            ' CorporateParentID and VendorID are separate 20-character strings. This VendorID is
            ' wider than the 6 characters other mappings give VendorId.
            .Add(New FieldMapping("CorporateParentID", "CORPORATEPARENTID", False, "String", DataType.String, 20))

            .Add(New FieldMapping("VendorID", "VENDORID", False, "String", DataType.String, 20))
            .Add(New FieldMapping("TemplateID", "TEMPLATEID", False, "String", DataType.String, 20))
            .Add(New FieldMapping("DocumentID", "DOCUMENTID", False, "String", DataType.String, 20))


            ' The property name is spelled Sentdate, with a lower-case d. Any lookup by property
            ' name has to use that spelling.
            .Add(New FieldMapping("Sentdate", "SENTDATE", False, "Date", DataType.DateTime, 0))
            ' This field carries no role tag; only the audit column below is tagged ModifyUserId.
            .Add(New FieldMapping("HowSent", "HOWSENT", False, "String", DataType.String, 16))

            .Add(New FieldMapping("EmailAddress", "EMAILADDRESS", False, "String", DataType.String, 100))
            .Add(New FieldMapping("Fax", "FAX", False, "String", DataType.String, 20))

            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.CreateUserId))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.CreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.ModifyUserId))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.DateTime, 0, FieldMapping.FieldTypeEnum.ModifyDate))

            ' ProcessName sits after the audit fields but carries no role tag, so it is read and
            ' written like any other string field.
            .Add(New FieldMapping("ProcessName", "PROCESSNAME", False, "String", DataType.String, 20))

        End With

        Return mapping
    End Function

End Class
End Namespace
