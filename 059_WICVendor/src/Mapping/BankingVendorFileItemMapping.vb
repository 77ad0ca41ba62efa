' Maps rows of the V_EOD_BANKING_VENDOR_FILE_INFO view to vendor properties and returns a new
' FieldMappings on each call. Several properties read a column with a different name. The property
' names match the other vendor mappings, while the column names come from this view.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess

#End Region

Namespace Mapping

    ''' <summary>
    ''' Models the database mapping when building the ACH banking vendor file
    ''' </summary>    
    ''' <remarks></remarks>
    Public Class BankingVendorFileItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Returns the field mappings
        ''' </summary>
        ''' <returns>FieldMappings</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As FieldMappings

            Dim map As New FieldMappings
            With map
                .TableName = "V_EOD_BANKING_VENDOR_FILE_INFO"
                ' VendorId is the only entry passed True as the third argument. Here that flagged
                ' field is a 6-character string rather than an Int32.
                .Add(New FieldMapping("VendorId", "VendorId", True, "String", DataType.DbString, 6))
                ' PeerGroup alone carries FieldTypeEnum.StoreProcedure. The size of 0 is placed
                ' before it so the enum lands in that argument.
                .Add(New FieldMapping("PeerGroup", "PeerGroup", False, "Int32", DataType.DbInt, 0, FieldMapping.FieldTypeEnum.StoreProcedure))
                .Add(New FieldMapping("PharmacyInd", "PharmacyInd", False, "String", DataType.DbString, 1))
                .Add(New FieldMapping("BankTransitNumber", "BankTransitNumber", False, "String", DataType.DbString, 25))
                ' BankAccountNumber reads AccountNumber, and VendorName reads VendorTradeName.
                .Add(New FieldMapping("BankAccountNumber", "AccountNumber", False, "String", DataType.DbString, 25))
                .Add(New FieldMapping("VendorName", "VendorTradeName", False, "String", DataType.DbString, 50))
                ' The Physical* properties and StateCode are filled from the Mailing* columns, so
                ' these properties hold the mailing address values.
                .Add(New FieldMapping("PhysicalAddress1", "MailingAddress1", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalAddress2", "MailingAddress2", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalCity", "MailingCity", False, "String", DataType.DbString, 30))
                .Add(New FieldMapping("StateCode", "MailingStateCd", False, "String", DataType.DbString, 2))
                .Add(New FieldMapping("PhysicalZipCode", "MailingZipCode", False, "String", DataType.DbString, 9))
            End With

            Return map

        End Function

    End Class

End Namespace
