' Defines how the one-row vendor profile view V_VENDORPROFILE maps onto object properties. Each
' FieldMapping pairs a property name with a view column and gives a .NET type name, a DataType and
' a width. GetMappings is Shared and builds a new FieldMappings on every call. It names the view,
' adds each entry in turn and returns the collection. Several properties read columns with
' different names, such as ContractEnrolledDate reading DATEINITCONTRACT and FASanctions reading
' FOLLOWUPSANCTIONS. To find which column feeds a property, read the first two arguments of its
' entry rather than relying on the property name.
Namespace Mapping
    ''' <summary>
    ''' Maps V_VENDORPROFILE: vendor details, bank data, store hours, wholesalers and sanction
    ''' counts in one row. No column is flagged True.
    ''' </summary>
    Public Class VendorProfileListItemMapping
        Inherits DRALENIA.BPDS.DataAccess.Base.MappingBase
        ''' <summary>
        ''' The method is Shared, so no mapping instance is needed. Nothing is cached between calls,
        ''' and each caller receives its own list of entries.
        ''' </summary>
        Public Shared Function GetMappings() As DRALENIA.BPDS.DataAccess.FieldMappings
            Dim FMS As New DRALENIA.BPDS.DataAccess.FieldMappings
            With FMS
                ' Every entry below names a column of this view in its second argument, so a
                ' column missing from the view breaks only the entry that names it.
                .TableName = "V_VENDORPROFILE"
                ' The last plain argument is the width. Char entries give their character limit,
                ' here 25, while the Int32 and DTTM entries in this mapping pass 0.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AccountNumber", "ACCOUNTNUMBER", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 25))
                ' The three sales fields, cashiers, census tract, checkout registers and square
                ' footage are all tagged CalculatedField. The sanction counts further down are
                ' not.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AnnualFoodSales", "ANNUALFOODSALES", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CalculatedField))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AnnualGrossSales", "ANNUALGROSSSALES", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CalculatedField))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AnnualNonFoodSales", "ANNUALNONFOODSALES", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CalculatedField))
                ' Agent first and last names are 20 and 25 characters wide. The WIC contact names
                ' further down use the same widths.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AuthorizedAgentFirstName", "AUTHORIZEDAGENTFIRSTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("AuthorizedAgentLastName", "AUTHORIZEDAGENTLASTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 25))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BankName", "BANKNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("BankTransitNumber", "BANKTRANSITNUMBER", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 25))
                ' Cashiers and CheckOutRegisters pass "Int32" as the property type, while the
                ' sales fields, census tract and square footage pass "Decimal". All five use
                ' DataType.Int32, so the type name string and the DataType are set independently
                ' and must each be changed on purpose.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Cashiers", "CASHIERS", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CalculatedField))
                ' The census tract is held as a Decimal rather than text, unlike the tax and stamp
                ' numbers.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CensusTractNumber", "CENSUSTRACT", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CalculatedField))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("CheckOutRegisters", "CHECKOUTREGISTERS", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CalculatedField))
                ' Both contract dates are DTTM entries with width 0, the same form as
                ' StoreHoursCreateDate further down.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ContractStartDate", "CONTRACTSTARTDATE", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DTTM, 0))
                ' County is 30 characters wide, the same as MailingCity and PhysicalCity.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("County", "COUNTY", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 30))
                ' The property name does not appear in the column name DATEINITCONTRACT, so
                ' searching the view for "ContractEnrolled" will not find this column.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ContractEnrolledDate", "DATEINITCONTRACT", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DTTM, 0))
                ' Directions allow up to 4000 characters, the widest column in this mapping.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("DirectionsToStore", "DIRECTIONS", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4000))
                ' This is a Boolean on the object but a single character in the view.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("HasElectronicScanner", "ELECTRONICSCANNERS", False, "Boolean", DRALENIA.BPDS.DataAccess.DataType.Char, 1))
                ' Tax numbers are strings, so leading zeros survive.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FederalTaxNumber", "FEDERALTAXNUMBER", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 10))
                ' The mailing and physical address blocks use the same widths: 50 for each address
                ' line, 30 for the city, 2 for the state code and 9 for the ZIP. A ZIP+4 therefore
                ' fits only without its hyphen (5 + 4 = 9 characters).
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailingAddress1", "MAILINGADDRESS1", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailingAddress2", "MAILINGADDRESS2", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailingCity", "MAILINGCITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 30))
                ' The property says StateCode but the column is MAILINGSTATECD. The physical block
                ' follows the same pattern with PHYSICALSTATECD.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailingStateCode", "MAILINGSTATECD", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MailingZipCode", "MAILINGZIPCODE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 9))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalAddress1", "PHYSICALADDRESS1", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalAddress2", "PHYSICALADDRESS2", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalCity", "PHYSICALCITY", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 30))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalStateCode", "PHYSICALSTATECD", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 2))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PhysicalZipCode", "PHYSICALZIPCODE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 9))
                ' EmailAddress allows 100 characters, the widest contact field apart from the
                ' free-text columns.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EmailAddress", "EMAILADDRESS", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 100))
                ' FaxNumber reads FAXNBR and, like Telephone below, is 10 characters wide. A
                ' ten-digit number fits only without separators such as dashes or parentheses.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FaxNumber", "FAXNBR", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 10))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SquareFootage", "SQUAREFOOTAGE", False, "Decimal", DRALENIA.BPDS.DataAccess.DataType.Int32, 0, DRALENIA.BPDS.DataAccess.FieldMapping.FieldTypeEnum.CalculatedField))
                ' The stamp number is a 7-character string.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StampNumber", "STAMPNUMBER", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 7))
                ' The state sales tax number is text of up to 15 characters, wider than the 10
                ' allowed for the federal number.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StateSalesTaxNumber", "STATESALESTAXNUMBER", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 15))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("Telephone", "TELEPHONE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 10))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TradeName", "TRADENAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                ' VendorId has the same Char width, 6, as the VendorId entry in
                ' VendorPriceListItemMapping. Changing one width without the other lets the two
                ' disagree on how long an identifier can be.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorId", "VENDORID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 6))
                ' WIC contact names use the same 20 and 25 character widths as the authorized
                ' agent names above.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicContactFirstName", "WICCONTACTFIRSTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 20))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WicContactLastName", "WICCONTACTLASTNAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 25))
                ' Store hours are 4-character strings for each day. They are not parsed into
                ' times, so any comparison between them is textual.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FridayClose", "FRIDAYCLOSE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                ' Within the store-hours entries, each day lists Close before Open. The days run
                ' in alphabetical order rather than weekday order, and Friday is separated from
                ' the rest by the two audit columns.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FridayOpen", "FRIDAYOPEN", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                ' The view's CREATEDTTM appears as StoreHoursCreateDate and CREATEUSERID appears
                ' as UserId. This mapping sizes UserId at 10 characters; the price mappings
                ' declare 20 for CREATEUSERID.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StoreHoursCreateDate", "CREATEDTTM", False, "Date", DRALENIA.BPDS.DataAccess.DataType.DTTM, 0))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UserId", "CREATEUSERID", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 10))
                ' Every Open and Close entry is 4 characters wide, whichever day it belongs to.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MondayClose", "MONDAYCLOSE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MondayOpen", "MONDAYOPEN", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SaturdayClose", "SATURDAYCLOSE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SaturdayOpen", "SATURDAYOPEN", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SundayClose", "SUNDAYCLOSE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SundayOpen", "SUNDAYOPEN", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ThursdayClose", "THURSDAYCLOSE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("ThursdayOpen", "THURSDAYOPEN", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TuesdayClose", "TUESDAYCLOSE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("TuesdayOpen", "TUESDAYOPEN", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                ' UpdateRecordCode is a single character like ELECTRONICSCANNERS. Unlike that
                ' column, it stays a String on the object and is not mapped to Boolean.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 1))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WednesdayClose", "WEDNESDAYCLOSE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("WednesdayOpen", "WEDNESDAYOPEN", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 4))
                ' Status, store type, owner type and kosher columns allow 135 characters. The
                ' property names mark them as descriptions or names, not short codes.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("VendorStatus", "VENDORSTATUS", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 135))
                ' PeerGroupDescription is capped at 50 characters, not the 135 used by the
                ' surrounding description columns.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PeerGroupDescription", "PEERGROUPDESCRIPTION", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                ' Property names and columns differ here: StoreTypeName reads STORETYPE and
                ' OwnerTypeDesc reads OWNERTYPE.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("StoreTypeName", "STORETYPE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 135))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OwnerTypeDesc", "OWNERTYPE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 135))
                ' KosherFoods reads a column named KOSHERVALUE and keeps it as text of up to 135
                ' characters.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("KosherFoods", "KOSHERVALUE", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 135))
                ' GrocerySupplierName is 50 characters wide, the same as the milk, pharmacy and
                ' formula wholesaler names below.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("GrocerySupplierName", "GROCERYSUPPLIER", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                ' UserName reads the NAME column, up to 100 characters.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("UserName", "NAME", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 100))
                ' Both sanction counts are plain Int32 fields with no CalculatedField tag.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("EventSanctions", "EVENTSANCTIONS", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
                ' The property prefix FA does not match the column name FOLLOWUPSANCTIONS. Like
                ' EventSanctions, it has a width of 0 because it is an Int32 entry.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FASanctions", "FOLLOWUPSANCTIONS", False, "Int32", DRALENIA.BPDS.DataAccess.DataType.Int32, 0))
                ' Each wholesaler entry maps a name column to a String of up to 50 characters.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("MilkWholesalerName", "MILKWHOLESALER", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("PharmacyWholesalerName", "PHARMACYWHOLESALER", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("FormulaWholesalerName", "FORMULAWHOLESALER", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 50))
                ' SharedClinics and OtherWicPrograms each come back as one string of up to 2000
                ' characters. Nothing here splits them into separate entries.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("SharedClinics", "SHAREDCLINICS", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 2000))
                ' OtherWicPrograms has the same 2000-character width as SharedClinics.
                .Add(New DRALENIA.BPDS.DataAccess.FieldMapping("OtherWicPrograms", "OTHERWICPROGRAMS", False, "String", DRALENIA.BPDS.DataAccess.DataType.Char, 2000))
            End With
            ' Returns the collection built by this call, holding the view name and every entry
            ' added above in the order they were added.
            Return FMS
        End Function
    End Class
End Namespace
