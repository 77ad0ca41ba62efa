' Maps rows of the V_VENDOR_CIVIL_MONEY_PENALTY_REPORTITEMS view to list-item properties and
' returns a new FieldMappings on each call. It repeats the penalty fields of
' CivilMoneyPenaltyMapping (DisqDays, PenaltyDate, PenaltyAssessed and StaffMember). It adds the
' vendor's stamp number, trade name, physical address and payment figures. No entry is passed True
' as the third argument, and none has a FieldTypeEnum.
#Region " Imports "

Imports DRALENIA.BPDS.DataAccess

#End Region

Namespace Mapping

    ''' <summary>
    ''' Models the database mapping for V_VENDOR_CIVIL_MONEY_PENALTY_REPORTITEMS
    ''' </summary>    
    Public Class CivilMoneyPenaltyListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase

        ''' <summary>
        ''' Returns the field mappings
        ''' </summary>
        ''' <returns>FieldMappings</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As FieldMappings

            Dim map As New FieldMappings
            With map
                .TableName = "V_VENDOR_CIVIL_MONEY_PENALTY_REPORTITEMS"
                .Add(New FieldMapping("VendorId", "VENDORID", False, "String", DataType.DbString, 6))
                ' StampNumber is 7 characters, one wider than VendorId.
                .Add(New FieldMapping("StampNumber", "STAMPNUMBER", False, "String", DataType.DbString, 7))
                .Add(New FieldMapping("TradeName", "TRADENAME", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", False, "String", DataType.DbString, 50))
                .Add(New FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", DataType.DbString, 30))
                .Add(New FieldMapping("PhysicalStateCd", "PHYSICALSTATECD", False, "String", DataType.DbString, 2))
                .Add(New FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", DataType.DbString, 9))
                .Add(New FieldMapping("PenaltyDate", "PENALTYDATE", False, "Date", DataType.DbDate, 0))
                .Add(New FieldMapping("StaffMember", "STAFFMEMBER", False, "String", DataType.DbString, 20))
                ' DisqDays reads DAYSDQ, the same column name the penalty table mapping uses.
                .Add(New FieldMapping("DisqDays", "DAYSDQ", False, "Int32", DataType.DbInt, 0))
                ' All three money fields pair a Decimal property type with DataType.DbInt and a
                ' size of 0.
                .Add(New FieldMapping("PenaltyAssessed", "PENALTYASSESSED", False, "Decimal", DataType.DbInt, 0))
                ' AmountRescinedCollected reads PAIDAMOUNT and UnPaidBalance reads UNPAIDAMOUNT.
                ' Property lookups by name must use these spellings as they stand.
                .Add(New FieldMapping("AmountRescinedCollected", "PAIDAMOUNT", False, "Decimal", DataType.DbInt, 0))
                ' DateReceived reads the RECEIVEDDATE column.
                .Add(New FieldMapping("DateReceived", "RECEIVEDDATE", False, "Date", DataType.DbDate, 0))
                .Add(New FieldMapping("UnPaidBalance", "UNPAIDAMOUNT", False, "Decimal", DataType.DbInt, 0))
            End With

            Return map

        End Function

    End Class

End Namespace
