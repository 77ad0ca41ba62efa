' Maps the invoice lines of an inventory audit to the InvAuditInvoice table and returns a new
' FieldMappings on each call. Every type is written with its full DRALENIA.BPDS.DataAccess
' namespace, although the Imports already makes the short names available. The first entry is the
' only one in these mappings tagged FieldTypeEnum.Identity, and it is also passed True as the
' third argument. The list closes with four audit entries.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess

#End Region

Namespace Mapping

	''' <summary>
	''' Models the database mapping for INVAUDITINVOICE 
	''' </summary>	
	''' <remarks></remarks>
	Public Class InvAuditInvoiceMapping
		Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

		''' <summary>
        '''  Returns the field mappings
        ''' </summary>
        ''' <returns>FieldMappings</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As FieldMappings

            Dim map As New FieldMappings
            With map
                .TableName = "InvAuditInvoice"
                .Add(New FieldMapping("InvAuditInvoiceID", "InvAuditInvoiceID", True, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.Identity))
                ' InvAuditID and DistributionItemID are plain Int32 entries with no flag and no
                ' FieldTypeEnum.
                .Add(New FieldMapping("InvAuditID", "InvAuditID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0))
                .Add(New FieldMapping("DistributionItemID", "DistributionItemID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0))
                ' UPCCode is kept as a 20-character string rather than a number, so any leading
                ' zeros in a code are preserved.
                .Add(New FieldMapping("UPCCode", "UPCCode", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 20))
                .Add(New FieldMapping("Wholesaler", "Wholesaler", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 25))
                .Add(New FieldMapping("QtyReceived", "QtyReceived", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0))
                ' UnitPrice pairs a Decimal property type with DataType.DbInt and a size of 0.
                .Add(New FieldMapping("UnitPrice", "UnitPrice", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.DbInt, 0))
                .Add(New FieldMapping("Comments", "Comments", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 200))
                .Add(New FieldMapping("DateReceived", "DateReceived", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0))
                ' The audit user properties are spelled in upper case (CREATEUSERID and
                ' MODIFYUSERID) to match their columns, while the timestamp properties are
                ' CreateDate and ModifyDate. Lookups by property name must use these exact
                ' spellings.
                .Add(New FieldMapping("CREATEUSERID", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateUser))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CreateTimeStamp))
                .Add(New FieldMapping("MODIFYUSERID", "MODIFYUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.DbString, 20, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyUser))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DbDate, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.ModifyTimeStamp))

            End With

            Return map

        End Function

    End Class

End Namespace
