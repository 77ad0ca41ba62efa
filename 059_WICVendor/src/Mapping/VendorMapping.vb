' Builds the field list that binds vendor properties to columns of the VENDOR table, and decides
' on each call how a new vendor's identifier is produced. GetMappings asks
' GetVendorIDAssignmentMethod for the current rule. Unless that rule is UseStampNumber, the
' VendorId mapping carries a ValueGenerator that runs the GetNextVendorId stored procedure on
' create and writes its output into VendorId. The remaining mappings are fixed and follow VendorId
' in order. Because the rule is read every time GetMappings runs, a change in its result shows up
' in the next collection built.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache.BusinessRules

Namespace Mapping

Public Class VendorMapping
    Inherits Base.MappingBase

#Region "Public Shared Function: GetMappings"

    Public Shared Function GetMappings() As FieldMappings

        Dim mappings As New FieldMappings
        Dim createVendorId As Boolean
        Dim vg As New ValueGenerator

        ' Only UseStampNumber turns generation off. Any other value returned here attaches the
        ' generator to VendorId.
        If GetVendorIDAssignmentMethod() = VendorIDAssignmentMethodEnum.UseStampNumber Then createVendorId = False Else createVendorId = True

        If createVendorId Then
            ' The VendorId parameter starts as an empty string and shares its name with
            ' OutputPropertyName. Mode.Create ties the stored procedure call to creation, and its
            ' result is written back into the VendorId property.
            With vg
                .By = ValueGenerator.Method.StoredProcedure
                .Function = "GetNextVendorId"
                .Parameters.Add("VendorId", String.Empty)
                .On = ValueGenerator.Mode.Create
                .OutputPropertyName = "VendorId"
            End With
        End If

        With mappings

            .TableName = "VENDOR"

            ' Both branches map VendorId to VENDORID with the same flag, type and length 6. They
            ' differ only in whether vg is attached. VendorId is the only mapping in this file
            ' whose third argument is True.
            If createVendorId Then
                .Add(New FieldMapping("VendorId", "VENDORID", True, "String", DataType.String, 6, vg))
            Else
                .Add(New FieldMapping("VendorId", "VENDORID", True, "String", DataType.String, 6))
            End If
            ' PeerGroupCode is given length 2 here, while the list item mapping gives the same
            ' column length 0. Apart from that, the Int32 properties over Decimal columns use
            ' length 0 and ReadOnly, except AreaId further down.
            .Add(New FieldMapping("PeerGroupCode", "PEERGROUP", False, "Int32", DataType.Decimal, 2, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("CorporateParentId", "CORPORATEPARENTID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("UserId", "USERID", False, "String", DataType.String, 20))
            .Add(New FieldMapping("OtherOwnershipStructureId", "OTHEROWNERSHIPSTRUCTUREID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("HealthCountryCode", "HEALTHCOUNTYCD", False, "String", DataType.String, 3))
            .Add(New FieldMapping("GrocerySupplierId", "GROCERYSUPPLIERID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("PharmacyWholesalerId", "PHARMACYWHOLESALERID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("MilkWholesalerId", "MILKWHOLESALERID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("FormulaWholesalerId", "FORMULAWHOLESALERID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("TradeName", "TRADENAME", False, "String", DataType.String, 50))
            .Add(New FieldMapping("CensusTract", "CENSUSTRACT", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("Telephone", "TELEPHONE", False, "String", DataType.String, 10))
            .Add(New FieldMapping("Directions", "DIRECTIONS", False, "String", DataType.String, 4000))
            .Add(New FieldMapping("StoreTypeId", "STORETYPEID", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            ' Boolean properties are stored in one-character String columns. This mapping only
            ' declares the pair of types; it does not convert the values itself.
            .Add(New FieldMapping("IsOpenRequiredHours", "OPENREQUIREDHOURS", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("FederalTaxNumber", "FEDERALTAXNUMBER", False, "String", DataType.String, 10))
            .Add(New FieldMapping("SquareFootage", "SQUAREFOOTAGE", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("CheckoutRegisters", "CHECKOUTREGISTERS", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("CashiersCount", "CASHIERS", False, "Int32", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("HasElectronicScanners", "ELECTRONICSCANNERS", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("IsWicFoodRecognizer", "RECOGNIZEWICFOODS", False, "Boolean", DataType.String, 1))
            ' The sales amounts follow two patterns. Gross, WIC, non-WIC, SNAP, alcohol, tobacco
            ' and other non-WIC sales are String properties over Decimal columns with no field
            ' type. Food and non-food sales are Decimal properties marked ReadOnly. Check which
            ' pattern a property uses before changing its type.
            .Add(New FieldMapping("AnnualGrossSalesAmount", "ANNUALGROSSSALES", False, "String", DataType.Decimal, 0))
            .Add(New FieldMapping("AnnualFoodSalesAmount", "ANNUALFOODSALES", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            .Add(New FieldMapping("AnnualNonFoodSalesAmount", "ANNUALNONFOODSALES", False, "Decimal", DataType.Decimal, 0, FieldMapping.FieldTypeEnum.ReadOnly))
            ' FoodStampAuthNumber reads FSAUTHORIZATIONNUMBER, the same column the list item
            ' mapping exposes as FsAuthorizationNumber, so the property name differs between the
            ' two mappings.
            .Add(New FieldMapping("FoodStampAuthNumber", "FSAUTHORIZATIONNUMBER", False, "String", DataType.String, 15))
            .Add(New FieldMapping("IsApplicationPending", "APPLICATIONPENDING", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("AuthorizationDate", "AUTHORIZATIONDATE", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("KosherFoodCode", "KOSHERFOODS", False, "String", DataType.String, 1))
            .Add(New FieldMapping("HealthId", "HEALTHID", False, "String", DataType.String, 8))
            .Add(New FieldMapping("HasElectronicBenefitTransfer", "EBT", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("OwnershipStructureCode", "OWNERSHIPSTRUCTURE", False, "String", DataType.String, 1))
            ' IsOtherOwnershipStructureSelected is declared with property type String rather than
            ' Boolean, although its column is also one character long like the flags around it.
            .Add(New FieldMapping("IsOtherOwnershipStructureSelected", "OTHEROWNERSHIPSTRUCTURE", False, "String", DataType.String, 1))
            .Add(New FieldMapping("IsCurrentApplicationPending", "CURRENTAPPLICATION", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("StateSalesTaxNumber", "STATESALESTAXNUMBER", False, "String", DataType.String, 15))
            .Add(New FieldMapping("BankName", "BANKNAME", False, "String", DataType.String, 50))
            .Add(New FieldMapping("BankTransitNumber", "BANKTRANSITNUMBER", False, "String", DataType.String, 25))
            .Add(New FieldMapping("AccountNumber", "ACCOUNTNUMBER", False, "String", DataType.String, 25))
            ' CurrentStatus has the same column and length 1 as in the list item mapping, so both
            ' views of a vendor agree on its size.
            .Add(New FieldMapping("CurrentStatus", "CURRENTSTATUS", False, "String", DataType.String, 1))
            .Add(New FieldMapping("LastStatusChangeDate", "LASTSTATUSCHANGEDATE", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("IsCurrentlyEnrolled", "CURRENTLYENROLLED", False, "Boolean", DataType.String, 1))
            .Add(New FieldMapping("InitialContractDate", "DATEINITCONTRACT", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("StampNumber", "STAMPNUMBER", False, "String", DataType.String, 7))
            .Add(New FieldMapping("ContractStartDate", "CONTRACTSTARTDATE", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("ContractEndDate", "CONTRACTENDDATE", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("FiscalYearStartDate", "FISCALYEARSTART", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("FiscalYearEndDate", "FISCALYEAREND", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("DisqualificationPendingDate", "PENDINGDISQUALDATE", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("ReinstateDate", "REINSTATEDATE", False, "Date", DataType.Date, 0))
            .Add(New FieldMapping("AnnualWicFoodSales", "ANNUALWICFOODSALES", False, "String", DataType.Decimal, 0))
            .Add(New FieldMapping("AnnualNonWicFoodSales", "ANNUALNONWICFOODSALES", False, "String", DataType.Decimal, 0))
            .Add(New FieldMapping("Email", "EMAILADDRESS", False, "String", DataType.String, 100))
            .Add(New FieldMapping("FaxNumber", "FAXNBR", False, "String", DataType.String, 10))
            .Add(New FieldMapping("UpdateRecordCode", "UPDATERECORD", False, "String", DataType.String, 1))
            ' The four audit mappings are the only ones in this file tagged with OnCreateUser,
            ' OnCreateDate, OnModifyUser or OnModifyDate. Their user columns are length 20,
            ' matching UserId.
            .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.OnCreateUser))
            .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.OnCreateDate))
            .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.String, 20, FieldMapping.FieldTypeEnum.OnModifyUser))
            .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.OnModifyDate))
            ' AreaId is the one Int32 property over a Decimal column that is not marked ReadOnly.
            .Add(New FieldMapping("AreaId", "AREAID", False, "Int32", DataType.Decimal, 0))
            .Add(New FieldMapping("AnnualSNAPFoodSales", "ANNUALSNAPFOODSALES", False, "String", DataType.Decimal, 0))
            .Add(New FieldMapping("CertificationDate", "CERTIFICATIONDATE", False, "Date", DataType.Date, 0))
            ' From here on, several column names are written in mixed case, exactly as the
            ' property names, unlike the upper-case column names above. Above50Percent is the
            ' exception and maps to Above50PercentVendor.
            .Add(New FieldMapping("AnnualAlcoholSales", "AnnualAlcoholSales", False, "String", DataType.Decimal, 0))
            .Add(New FieldMapping("AnnualTobaccoSales", "AnnualTobaccoSales", False, "String", DataType.Decimal, 0))
            .Add(New FieldMapping("AnnualOtherNonWicSales", "AnnualOtherNonWicSales", False, "String", DataType.Decimal, 0))
            .Add(New FieldMapping("BankTelephone", "BankTelephone", False, "String", DataType.String, 100))
            .Add(New FieldMapping("BankEmailAddress", "BankEmailAddress", False, "String", DataType.String, 100))
            .Add(New FieldMapping("Above50Percent", "Above50PercentVendor", False, "Boolean", DataType.String, 1))
            ' APLType is the only String mapping in this file marked ReadOnly.
            .Add(New FieldMapping("APLType", "APLTYPE", False, "String", DataType.String, 10, FieldMapping.FieldTypeEnum.ReadOnly))

        End With

        Return mappings

    End Function

#End Region

End Class

End Namespace
