' Builds the field mappings for the V_DIRECTDIST_REDEEM_GROCERY_LIST view, with columns for the
' participant, first and last use dates, item, quantities, redemption values and vendor details.
' Unlike RedeemedHeldRecieptMapping, it sets no id generator and no audit fields, and every entry
' passes False as the third argument.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.FieldMapping

''' <summary>
''' RedeemGroceryListMapping class
''' </summary>
Public Class RedeemGroceryListMapping
    Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
    ''' <summary>
    ''' This function returns the mapping of the redeem grocery list view.
    ''' </summary>
    Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
        ' A new FieldMappings is built on every call, so changes a caller makes to the returned
        ' set do not reach later calls.
        Dim oMappings As New DRALENIA.BPDS.DataAccess.FieldMappings
        Dim oOrderClause As New DRALENIA.BPDS.DataAccess.OrderbyClause
    
        With oMappings
            ' TableName names a view. Each column name here is the upper-case form of its property
            ' name, e.g. StateWicID maps to STATEWICID.
            .TableName = "V_DIRECTDIST_REDEEM_GROCERY_LIST"

            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateWicID", "STATEWICID", False, "String", DRALENIA.BPDS.DataAccess.DataType.STRING, 8))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SerialNo", "SERIALNO", False, "String", DRALENIA.BPDS.DataAccess.DataType.STRING, 8))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ParticipantName", "PARTICIPANTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.STRING, 46))
            ' The two Date entries leave out the length argument, whereas the Date audit entries
            ' in RedeemedHeldRecieptMapping pass 0.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FirstUseDate", "FIRSTUSEDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("LastUseDate", "LASTUSEDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DATE))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DistributionItemDesc", "DISTRIBUTIONITEMDESC", False, "String", DRALENIA.BPDS.DataAccess.DataType.STRING, 65))
            ' Every INT32 entry in this mapping is tagged CALCULATED, while none of the STRING or
            ' DATE entries are.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ItemQuantity", "ITEMQUANTITY", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.INT32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CALCULATED))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DistributedQty", "DISTRIBUTEDQTY", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.INT32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CALCULATED))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AvailableQty", "AVAILABLEQTY", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.INT32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CALCULATED))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TodayRedemption", "TODAYREDEMPTION", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.INT32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CALCULATED))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PreviousRedemption", "PREVIOUSREDEMPTION", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.INT32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CALCULATED))
            ' Length 1 holds a single-character code, and ProgramCode and DeliverySystemType use
            ' the same size.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BaseFoodCategoryID", "BASEFOODCATEGORYID", False, "String", DRALENIA.BPDS.DataAccess.DataType.STRING, 1))
            ' DistributionItemID is CALCULATED here, while RedeemedHeldRecieptMapping maps the
            ' same column as a plain Int32 field.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DistributionItemID", "DISTRIBUTIONITEMID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.INT32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CALCULATED))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EnablePrintReceipt", "ENABLEPRINTRECEIPT", False, "Int16", DRALENIA.BPDS.DataAccess.DataType.INT32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CALCULATED))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FoodInstrumentID", "FOODINSTRUMENTID", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.INT32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CALCULATED))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ProgramCode", "PROGRAMCODE", False, "String", DRALENIA.BPDS.DataAccess.DataType.STRING, 1))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DeliverySystemType", "DELIVERYSYSTEMTYPE", False, "String", DRALENIA.BPDS.DataAccess.DataType.STRING, 1))
            ' VendorID is limited to 6 characters, and StampNumber below is limited to 7.
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorID", "VENDORID", False, "String", DRALENIA.BPDS.DataAccess.DataType.STRING, 6))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PeerGroupCode", "PEERGROUPCODE", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.INT32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CALCULATED))
            .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StampNumber", "STAMPNUMBER", False, "String", DRALENIA.BPDS.DataAccess.DataType.STRING, 7))
        End With
        ' Callers receive the set with its twenty field entries.
        Return oMappings
    End Function

End Class
