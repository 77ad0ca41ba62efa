' Builds the list that ties each property of the vendor business object to a column of the Vendor
' table. Each entry pairs a property name and CLR type with a column name and SqlDbType.
' Vendor_App.InitObject calls GetMappings and passes the result to the inherited FieldValues.Load,
' so this list decides which properties that object's field values cover. Property names are
' passed as plain strings, so the compiler never checks them against Vendor_App; a property
' renamed there is not picked up here, and the string must be edited by hand. Every call builds
' and returns a new collection.
Imports DRALENIA.BPDS.DataAccess.Mapping
Imports WIC.Common
Imports WIC.Localization

Imports WIC.Vendor.Vendor_App


Namespace Mapping
    ''' <summary>
    ''' Holds only the shared factory below and keeps no state between calls, so callers need no
    ''' instance and cannot affect one another's results.
    ''' </summary>
    Public Class VendorMapping
        ''' <summary>
        ''' Fills the collection in a fixed order: the table name first, then one AddFieldMapping
        ''' call per column. Every entry names the same "Vendor" table, passes 0 as the length
        ''' argument and an empty string as the seventh argument. Entries differ only in property
        ''' name, CLR type, column name, SqlDbType and the boolean flags noted below.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappingCollection
            Dim oFmColl As New FieldMappingCollection
            ' The table is registered before any field mapping, and each mapping repeats this
            ' exact string. Renaming the table means changing this line and every third argument
            ' below together.
            oFmColl.Tables.Add("Vendor")

            ' VENDOR_ID is the only entry that passes True as the eighth argument; every other
            ' entry passes False there. Its CLR type is String, matching the String VendorId
            ' property on Vendor_App.
            oFmColl.AddFieldMapping(GetType(String), "VendorId", "Vendor", "VENDOR_ID", 0, SqlDbType.VarChar, "", True, False, True, False)
            oFmColl.AddFieldMapping(GetType(Integer), "PeerGroupCode", "Vendor", "PEER_GROUP_CD", 0, SqlDbType.Int, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Integer), "CorporateParentId", "Vendor", "CORPORATE_PARENT_ID", 0, SqlDbType.Int, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "UserId", "Vendor", "USER_ID", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Integer), "OtherOwnershipStructureId", "Vendor", "OTHER_OWNERSHIP_STRUCTURE_ID", 0, SqlDbType.Int, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "HealthCountryCode", "Vendor", "HEALTH_COUNTRY_CD", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Integer), "GrocerySupplierId", "Vendor", "GROCERY_SUPPL_ID", 0, SqlDbType.Int, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Integer), "PharmacyWholesalerId", "Vendor", "PHARMACY_WHOLESALER_ID", 0, SqlDbType.Int, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Integer), "MilkWholesalerId", "Vendor", "MILK_WHOLESALER_ID", 0, SqlDbType.Int, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Integer), "FormulaWholesalerId", "Vendor", "FORMULA_WHOLESALER_ID", 0, SqlDbType.Int, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "TradeName", "Vendor", "TRADE_NAME", 0, SqlDbType.VarChar, "", False, False, True, False)
            ' CensusTract is Decimal on both sides, matching the Decimal field on Vendor_App,
            ' unlike the String-typed sales amounts further down.
            oFmColl.AddFieldMapping(GetType(Decimal), "CensusTract", "Vendor", "CENSUS_TRACT", 0, SqlDbType.Decimal, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "Telephone", "Vendor", "TELEPHONE", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "Directions", "Vendor", "DIRECTIONS", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Integer), "StoreTypeId", "Vendor", "STORE_TYPE_ID", 0, SqlDbType.Int, "", False, False, True, False)
            ' Each Boolean property in this list maps to a SqlDbType.Bit column. The column names
            ' for these flags end in CODE, so a search by property name will not find the matching
            ' column.
            oFmColl.AddFieldMapping(GetType(Boolean), "IsOpenRequiredHours", "Vendor", "OPEN_MINIMUM_HRS_CODE", 0, SqlDbType.Bit, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "FederalTaxNumber", "Vendor", "FEDERAL_TAX_NUM", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Integer), "SquareFootage", "Vendor", "SQUARE_FOOTAGE", 0, SqlDbType.Int, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Integer), "CheckoutRegisters", "Vendor", "CHECKOUT_REGISTER_COUNT", 0, SqlDbType.Int, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Integer), "CashiersCount", "Vendor", "CASHIER_COUNT", 0, SqlDbType.Int, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Boolean), "HasElectronicScanners", "Vendor", "ELECTRONIC_SCANNER_CODE", 0, SqlDbType.Bit, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Boolean), "IsWicFoodRecognizer", "Vendor", "ALLOW_WIC_FOODS_CODE", 0, SqlDbType.Bit, "", False, False, True, False)
            ' AnnualGrossSalesAmount is declared here with GetType(String) but a Decimal column
            ' type, matching the String property on Vendor_App. The same String-with-Decimal
            ' pairing is used for AnnualWicFoodSales, AnnualNonWicFoodSales, AnnualSNAPFoodSales,
            ' AnnualAlcoholSales, AnnualTobaccoSales and AnnualOtherNonWicSales. Keep the CLR type
            ' here equal to the property type when changing either side.
            oFmColl.AddFieldMapping(GetType(String), "AnnualGrossSalesAmount", "Vendor", "ANNUAL_GROSS_SALES", 0, SqlDbType.Decimal, "", False, False, True, False)
            ' The food and non-food amounts are the only sales amounts typed Decimal on both
            ' sides.
            oFmColl.AddFieldMapping(GetType(Decimal), "AnnualFoodSalesAmount", "Vendor", "ANNUAL_FOOD_SALES", 0, SqlDbType.Decimal, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Decimal), "AnnualNonFoodSalesAmount", "Vendor", "ANNUAL_NON_FOOD_SALES", 0, SqlDbType.Decimal, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "FoodStampAuthNumber", "Vendor", "FOOD_STAMP_AUTH_NUM", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Boolean), "IsApplicationPending", "Vendor", "SNAP_APP_PEND_CODE", 0, SqlDbType.Bit, "", False, False, True, False)
            ' DateTime entries pair with Date fields that Vendor_App starts at DateTime.MinValue.
            oFmColl.AddFieldMapping(GetType(DateTime), "AuthorizationDate", "Vendor", "AUTH_DATE", 0, SqlDbType.DateTime, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "KosherFoodCode", "Vendor", "KOSHER_FOOD_CODE", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "HealthId", "Vendor", "HEALTH_ID", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Boolean), "HasElectronicBenefitTransfer", "Vendor", "ELECTRONIC_PAYMENT_CODE", 0, SqlDbType.Bit, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "OwnershipStructureCode", "Vendor", "OWNERSHIP_STRUCTURE_CD", 0, SqlDbType.VarChar, "", False, False, True, False)
            ' Despite its name, IsOtherOwnershipStructureSelected is a String mapped to a VarChar
            ' column. It matches the String property on Vendor_App.
            oFmColl.AddFieldMapping(GetType(String), "IsOtherOwnershipStructureSelected", "Vendor", "OTHER_OWNERSHIP_SELECTED", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(Boolean), "IsCurrentApplicationPending", "Vendor", "CURRENT_APP_PEND_CODE", 0, SqlDbType.Bit, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "StateSalesTaxNumber", "Vendor", "STATE_SALES_TAX_NUM", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "BankName", "Vendor", "BANK_NAME", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "BankTransitNumber", "Vendor", "BANK_TRANSIT_NUM", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "AccountNumber", "Vendor", "ACCOUNT_NUM", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "CurrentStatus", "Vendor", "CURRENT_STATUS_CD", 0, SqlDbType.VarChar, "", False, False, True, False)
            ' LastStatusChangeDate is one of three entries whose last argument is True; the other
            ' two are CreateDate and ModifyDate. All remaining entries pass False there.
            oFmColl.AddFieldMapping(GetType(DateTime), "LastStatusChangeDate", "Vendor", "LAST_STATUS_CHANGE_DATE", 0, SqlDbType.DateTime, "", False, False, True, True)
            oFmColl.AddFieldMapping(GetType(Boolean), "IsCurrentlyEnrolled", "Vendor", "CURRENTLY_ENROLLED_CODE", 0, SqlDbType.Bit, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(DateTime), "InitialContractDate", "Vendor", "INIT_CONTRACT_DATE", 0, SqlDbType.DateTime, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "StampNumber", "Vendor", "STAMP_NUM", 0, SqlDbType.VarChar, "", False, False, True, False)
            ' ContractStartDate and ContractEndDate map to the STAMP_CURRENT_PERIOD_FROM and _TO
            ' columns, not to columns named for a contract. Trace these two by column name.
            oFmColl.AddFieldMapping(GetType(DateTime), "ContractStartDate", "Vendor", "STAMP_CURRENT_PERIOD_FROM", 0, SqlDbType.DateTime, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(DateTime), "ContractEndDate", "Vendor", "STAMP_CURRENT_PERIOD_TO", 0, SqlDbType.DateTime, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(DateTime), "FiscalYearStartDate", "Vendor", "FY_START_DATE", 0, SqlDbType.DateTime, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(DateTime), "FiscalYearEndDate", "Vendor", "FY_END_DATE", 0, SqlDbType.DateTime, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(DateTime), "DisqualificationPendingDate", "Vendor", "DISQUALIFY_PEND_DATE", 0, SqlDbType.DateTime, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(DateTime), "ReinstateDate", "Vendor", "REINSTATE_AUTH_DATE", 0, SqlDbType.DateTime, "", False, False, True, False)
            ' These two String properties, together with AnnualSNAPFoodSales, are the inputs
            ' summed by Vendor_App.AnnualTotalFoodValue.
            oFmColl.AddFieldMapping(GetType(String), "AnnualWicFoodSales", "Vendor", "ANNUAL_WIC_FOOD_SALES_AMT", 0, SqlDbType.Decimal, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "AnnualNonWicFoodSales", "Vendor", "ANNUAL_NON_WIC_FOOD_SALES_AMT", 0, SqlDbType.Decimal, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "Email", "Vendor", "EMAIL_ADDRESS", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "FaxNumber", "Vendor", "FAX_NUM", 0, SqlDbType.VarChar, "", False, False, True, False)

            ' The audit columns from here on are mapped like the business columns. The creation
            ' and modification dates carry the same final True flag as LastStatusChangeDate.
            oFmColl.AddFieldMapping(GetType(String), "UpdateRecordCode", "Vendor", "UPDT_REC_CODE", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "CreateUserId", "Vendor", "CRT_USER_ID", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(DateTime), "CreateDate", "Vendor", "CRT_DATE", 0, SqlDbType.DateTime, "", False, False, True, True)
            oFmColl.AddFieldMapping(GetType(String), "ModifyUserId", "Vendor", "MOD_USER_ID", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(DateTime), "ModifyDate", "Vendor", "MOD_DATE", 0, SqlDbType.DateTime, "", False, False, True, True)
            oFmColl.AddFieldMapping(GetType(Integer), "AreaId", "Vendor", "AREA_ID", 0, SqlDbType.Int, "", False, False, True, False)
            ' AnnualSNAPFoodSales sits after the audit entries but belongs with the food-sales
            ' strings summed by Vendor_App.AnnualTotalFoodValue.
            oFmColl.AddFieldMapping(GetType(String), "AnnualSNAPFoodSales", "Vendor", "ANNUAL_SNAP_FOOD_SALES", 0, SqlDbType.Decimal, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(DateTime), "CertificationDate", "Vendor", "CERTIFICATION_DATE", 0, SqlDbType.DateTime, "", False, False, True, False)

            oFmColl.AddFieldMapping(GetType(String), "ApplType", "Vendor", "APPL_TYPE_CD", 0, SqlDbType.VarChar, "", False, False, True, False)
            ' Alcohol, tobacco and other non-WIC sales are the three String properties summed by
            ' Vendor_App.AnnualTotalNonFoodValue. All three use Decimal columns.
            oFmColl.AddFieldMapping(GetType(String), "AnnualAlcoholSales", "Vendor", "ANNUAL_ALCOHOL_SALES", 0, SqlDbType.Decimal, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "AnnualTobaccoSales", "Vendor", "ANNUAL_TOBACCO_SALES", 0, SqlDbType.Decimal, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "AnnualOtherNonWicSales", "Vendor", "ANNUAL_OTHER_NON_WIC_SALES", 0, SqlDbType.Decimal, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "BankTelephone", "Vendor", "BANK_TELEPHONE", 0, SqlDbType.VarChar, "", False, False, True, False)
            oFmColl.AddFieldMapping(GetType(String), "BankEmailAddress", "Vendor", "BANK_EMAIL_ADDRESS", 0, SqlDbType.VarChar, "", False, False, True, False)
            ' The caller receives the only reference to this newly built collection, so nothing
            ' else sees changes it makes.
            Return oFmColl

        End Function

    End Class

End Namespace
