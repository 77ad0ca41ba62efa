' Builds the field-to-column maps for the rebate records: agreements, invoice items, invoices,
' manufacturer products, projection list items, schedules and supplier list items. Each class has
' a shared GetMappings that creates a new FieldMappings, sets its TableName and adds one
' FieldMapping per property. Each FieldMapping gives the property name, the column name, a Boolean
' flag, a .NET type name, a DataType and a length. The agreement, invoice, product and schedule
' maps also attach a ValueGenerator to one field; it names the GetNextValue function, a key code,
' the current thread's user name and an empty output parameter, with Mode.Insert. No state is
' shared between calls, and every call returns a fresh collection.
Imports System.Threading
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace Mapping

    ''' <summary>
    ''' Maps agreement properties to REBATEAGREEMENT columns; AgreementId is the one field whose
    ''' value comes from a generator.
    ''' </summary>
    Public Class RebateAgreementMapping
        Inherits MappingBase

        ''' <summary>
        ''' Builds the generator first because the AgreementId FieldMapping takes it as its last
        ''' constructor argument; the list below cannot be built without it.
        ''' </summary>
        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            ' Configures a call to the GetNextValue function instead of a fixed value, with the
            ' key code REBATEAGREEMENT selecting which counter is asked for.
            Dim agreementIdGenerator As New ValueGenerator
            With agreementIdGenerator
                .By = ValueGenerator.Method.Function
                .Function = "GetNextValue"
                .Parameters.Add("Keycode", "REBATEAGREEMENT")
                ' Reads the principal's name on every GetMappings call, so a FieldMappings built
                ' on one thread or user and reused later still carries the name that was current
                ' when it was built.
                .Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
                ' Passed as an empty string; its name matches OutputPropertyName below, which is
                ' the name the result is read back under.
                .Parameters.Add("AgreementId", "")
                ' Mode.Insert ties the generator to inserts only, and the result is stored under
                ' the AgreementId property named by OutputPropertyName.
                .On = ValueGenerator.Mode.Insert
                .OutputPropertyName = "AgreementId"
            End With

            ' Every Number and Date field is given length 0, and only Varchar fields carry a size.
            ' Example: AgreementTitle allows 120 characters and BillToStateCode allows 2.
            With mappings
                .TableName = "REBATEAGREEMENT"
                ' SupplierId and AgreementId are the only fields here passed True as the third
                ' argument; the rest pass False.
                .Add(New FieldMapping("SupplierId", "SUPPLIERID", True, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("AgreementId", "AGREEMENTID", True, "Int32", DataType.Number, 0, agreementIdGenerator))
                .Add(New FieldMapping("BaseFoodCategoryId", "BASEFOODCATEGORYID", False, "String", DataType.Varchar, 1))
                .Add(New FieldMapping("AgreementTitle", "AGREEMENTTITLE", False, "String", DataType.Varchar, 120))
                .Add(New FieldMapping("EffectiveDate", "EFFECTIVEDT", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("ExpirationDate", "EXPIRATIONDT", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("BillToAddress1", "BILLTOADDRESS1", False, "String", DataType.Varchar, 50))
                .Add(New FieldMapping("BillToAddress2", "BILLTOADDRESS2", False, "String", DataType.Varchar, 50))
                .Add(New FieldMapping("BillToCity", "BILLTOCITY", False, "String", DataType.Varchar, 30))
                .Add(New FieldMapping("BillToStateCode", "BILLTOSTATECD", False, "String", DataType.Varchar, 2))
                .Add(New FieldMapping("BillToZipCode", "BILLTOZIPCODE", False, "String", DataType.Varchar, 9))
                .Add(New FieldMapping("ContactSalutation", "CONTACTSALUTATION", False, "String", DataType.Varchar, 5))
                .Add(New FieldMapping("ContactFirstName", "CONTACTFIRSTNAME", False, "String", DataType.Varchar, 20))
                .Add(New FieldMapping("ContactLastName", "CONTACTLASTNAME", False, "String", DataType.Varchar, 25))
                .Add(New FieldMapping("Telephone", "TELEPHONE", False, "String", DataType.Varchar, 20))
                .Add(New FieldMapping("FaxNumber", "FAXNBR", False, "String", DataType.Varchar, 10))
                .Add(New FieldMapping("ContractBasisNumber", "CONTRACTBASISCD", False, "String", DataType.Varchar, 1))
                ' IsAdjustment is typed Boolean on the .NET side but stored in a one-character
                ' Varchar column, so the value is converted between a Boolean and a single
                ' character.
                .Add(New FieldMapping("IsAdjustment", "ADJMETHODIND", False, "Boolean", DataType.Varchar, 1))
                ' The four audit fields end the list and carry the InsertOnly, CreateDate,
                ' UpdateOnly and ModifyDate tags. The same set appears in the item, invoice and
                ' product maps, but the invoice map names the user properties CreateUserId and
                ' ModifyUserId.
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.InsertOnly))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.UpdateOnly))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function

    End Class

    ''' <summary>
    ''' Maps invoice line items to REBATEINVOICEITEM and has no generator, so every key value has to
    ''' be supplied by the caller.
    ''' </summary>
    Public Class RebateInvoiceItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "REBATEINVOICEITEM"
                ' InvoiceId and InvoiceSequence are the two fields passed True as the third
                ' argument, and together they pick out one line.
                .Add(New FieldMapping("InvoiceId", "INVOICEID", True, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("InvoiceSequence", "INVOICESEQ", True, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                ' Every data field from SupplierId through Units, including the Decimal
                ' RebatePerUnit and Units, is tagged LookupField.
                .Add(New FieldMapping("SupplierId", "SUPPLIERID", False, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("AgreementId", "AGREEMENTID", False, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("ScheduleId", "SCHEDULEID", False, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("ProductId", "PRODUCTID", False, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("IssueYear", "ISSUEYR", False, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("IssueMonth", "ISSUEMO", False, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("RebatePerUnit", "REBATEPERUNIT", False, "Decimal", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", False, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("Units", "UNITS", False, "Decimal", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.InsertOnly))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.UpdateOnly))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function

    End Class

    ''' <summary>
    ''' Maps invoice headers to REBATEINVOICE, and its InvoiceId is generated from the REBATEINVOICE
    ''' key code.
    ''' </summary>
    Public Class RebateInvoiceMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            ' Set up the same way as the agreement generator: an empty InvoiceId output parameter,
            ' Mode.Insert, and a result stored under the InvoiceId property.
            Dim invoiceIdGenerator As New ValueGenerator
            With invoiceIdGenerator
                .By = ValueGenerator.Method.Function
                .Function = "GetNextValue"
                .Parameters.Add("Keycode", "REBATEINVOICE")
                .Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
                .Parameters.Add("InvoiceId", "")
                .On = ValueGenerator.Mode.Insert
                .OutputPropertyName = "InvoiceId"
            End With

            With mappings
                .TableName = "REBATEINVOICE"
                ' Ids and counts here are typed Decimal, while the item map types InvoiceId and
                ' SupplierId as Int32, so values passed between the two maps need converting.
                .Add(New FieldMapping("InvoiceId", "INVOICEID", True, "Decimal", DataType.Number, 0, invoiceIdGenerator))
                .Add(New FieldMapping("SupplierId", "SUPPLIERID", False, "Decimal", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("InvoiceDate", "INVOICEDT", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("RedeemedYear", "REDEEMEDYR", False, "Decimal", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("RedeemedMonth", "REDEEMEDMO", False, "Decimal", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                ' AdjtoInvoiceId is mapped like the other numeric LookupField columns. This map
                ' adds no rule that links it to another invoice.
                .Add(New FieldMapping("AdjtoInvoiceId", "ADJTOINVOICEID", False, "Decimal", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("InvoiceUnits", "INVOICEUNITS", False, "Decimal", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("InvoiceAmount", "INVOICEAMT", False, "Decimal", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("InvoiceBeginBalance", "INVOICEBEGINBAL", False, "Decimal", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("InvoiceEndBalance", "INVOICEENDBAL", False, "Decimal", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("CountBreastfed", "NBRBREASTFED", False, "Decimal", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("CountNonBreastfed", "NBRNONBREASTFED", False, "Decimal", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("ExpressMailRef", "EXPRESSMAILREF", False, "String", DataType.Varchar, 40))
                ' These audit properties are named CreateUserId and ModifyUserId, unlike
                ' CreateUser and ModifyUser in the sibling maps, so code that sets them by name
                ' has to use these spellings.
                .Add(New FieldMapping("CreateUserId", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.InsertOnly))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUserId", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.UpdateOnly))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With
            Return mappings
        End Function

    End Class

    ''' <summary>
    ''' Maps manufacturer products to REBATEMFCTRPRODUCT, and ProductId comes from the
    ''' REBATEMFCTRPRODUCT key code.
    ''' </summary>
    Public Class RebateManufacturerProductMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            Dim rebateProductIdGenerator As New ValueGenerator
            With rebateProductIdGenerator
                .By = ValueGenerator.Method.Function
                .Function = "GetNextValue"
                .Parameters.Add("Keycode", "REBATEMFCTRPRODUCT")
                .Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
                ' The output parameter and OutputPropertyName are both spelled in upper case as
                ' PRODUCTID, while the mapped property below is ProductId. Here the parameter name
                ' matches the column name instead of the property name.
                .Parameters.Add("PRODUCTID", "")
                .On = ValueGenerator.Mode.Insert
                .OutputPropertyName = "PRODUCTID"
            End With

            With mappings
                .TableName = "REBATEMFCTRPRODUCT"
                .Add(New FieldMapping("SupplierId", "SUPPLIERID", True, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                ' SupplierId and ProductId are passed True as the third argument, and only
                ' ProductId is tied to the generator.
                .Add(New FieldMapping("ProductId", "PRODUCTID", True, "Int32", DataType.Number, 0, rebateProductIdGenerator))
                .Add(New FieldMapping("BaseFoodCategoryId", "BASEFOODCATEGORYID", False, "String", DataType.Varchar, 1))
                .Add(New FieldMapping("UOMCode", "UOMCD", False, "String", DataType.Varchar, 3))
                .Add(New FieldMapping("ProductDescription", "PRODUCTDESC", False, "String", DataType.Varchar, 100))
                .Add(New FieldMapping("UPC", "UPC", False, "String", DataType.Varchar, 30))
                .Add(New FieldMapping("CreateUser", "CREATEUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.InsertOnly))
                .Add(New FieldMapping("CreateDate", "CREATEDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.CreateDate))
                .Add(New FieldMapping("ModifyUser", "MODIFYUSERID", False, "String", DataType.Varchar, 20, FieldMapping.FieldTypeEnum.UpdateOnly))
                .Add(New FieldMapping("ModifyDate", "MODIFYDTTM", False, "Date", DataType.Date, 0, FieldMapping.FieldTypeEnum.ModifyDate))
            End With

            Return mappings
        End Function

    End Class

    ''' <summary>
    ''' Maps the read-only projection rows from V_REBATE_PROJECTION. It has no generator and no
    ''' audit fields, and no field is passed True.
    ''' </summary>
    Public Class RebateProjectionListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_REBATE_PROJECTION"
                .Add(New FieldMapping("SupplierId", "SUPPLIERID", False, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("SupplierName", "SUPPLIERNAME", False, "String", DataType.Varchar, 50))
                .Add(New FieldMapping("BaseFoodCategoryId", "BASEFOODCATEGORYID", False, "String", DataType.Varchar, 1))
                ' RedemptionMonth and IssueMonth are six-character strings here, while the invoice
                ' item map stores IssueYear and IssueMonth as separate Int32 values.
                .Add(New FieldMapping("RedemptionMonth", "MONTHOFREDEMPTION", False, "String", DataType.Varchar, 6))
                .Add(New FieldMapping("IssueMonth", "ISSUEMONTH", False, "String", DataType.Varchar, 6))
                ' PeerGroupId further down maps to the column PEERGROUP, so a property name here
                ' does not always match its column name.
                .Add(New FieldMapping("DistributionItemId", "DISTRIBUTIONITEMID", False, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("Description", "DESCRIPTION", False, "String", DataType.Varchar, 60))
                .Add(New FieldMapping("FoodSubCategory", "FOODSUBCATEGORY", False, "String", DataType.Varchar, 60))
                .Add(New FieldMapping("FormulaFormulation", "FORMULAFORMULATION", False, "String", DataType.Varchar, 271))
                .Add(New FieldMapping("FormulaType", "FORMULATYPE", False, "String", DataType.Varchar, 135))
                .Add(New FieldMapping("PeerGroupId", "PEERGROUP", False, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                ' AveragePrice, ActualRedeemedPrice, EstimatedUnits and RebatePerUnit carry no
                ' FieldTypeEnum tag, unlike the Id fields that are tagged LookupField.
                .Add(New FieldMapping("AveragePrice", "AVERAGEPRICE", False, "Decimal", DataType.Number, 0))
                .Add(New FieldMapping("ActualRedeemedPrice", "ACTUALPRICE", False, "Decimal", DataType.Number, 0))
                .Add(New FieldMapping("EstimatedUnits", "ESTIMATEDUNITS", False, "Int32", DataType.Number, 0))
                .Add(New FieldMapping("RebatePerUnit", "REBATEPERUNIT", False, "Decimal", DataType.Number, 0))
            End With

            Return mappings
        End Function

    End Class

    ''' <summary>
    ''' Maps schedules to REBATESCHEDULE, where a row is keyed by AgreementId, SupplierId and
    ''' ScheduleId, the three fields passed True.
    ''' </summary>
    Public Class RebateScheduleMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            ' The output parameter and property are spelled SCHEDULEID in upper case, while the
            ' mapped property below is ScheduleId.
            Dim scheduleIdGenerator As New ValueGenerator
            With scheduleIdGenerator
                .By = ValueGenerator.Method.Function
                .Function = "GetNextValue"
                .Parameters.Add("Keycode", "REBATESCHEDULE")
                .Parameters.Add("ModifyUserId", Thread.CurrentPrincipal.Identity.Name)
                .Parameters.Add("SCHEDULEID", "")
                .On = ValueGenerator.Mode.Insert
                .OutputPropertyName = "SCHEDULEID"
            End With

            With mappings
                .TableName = "REBATESCHEDULE"
                .Add(New FieldMapping("AgreementId", "AGREEMENTID", True, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("SupplierId", "SUPPLIERID", True, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                ' Only ScheduleId is generated; AgreementId and SupplierId must already be set on
                ' the object before an insert.
                .Add(New FieldMapping("ScheduleId", "SCHEDULEID", True, "Int32", DataType.Number, 0, scheduleIdGenerator))
                .Add(New FieldMapping("AdjustmentEffectiveDate", "ADJEFFECTIVEDT", False, "Date", DataType.Date, 0))
            End With
            Return mappings
        End Function

    End Class

    ''' <summary>
    ''' Maps rows of V_REBATE_SUPPLIER_LIST, whose column names are given in mixed case rather than
    ''' the upper case used by the other maps.
    ''' </summary>
    Public Class RebateSupplierListItemMapping
        Inherits MappingBase

        Public Shared Function GetMappings() As FieldMappings
            Dim mappings As New FieldMappings

            With mappings
                .TableName = "V_REBATE_SUPPLIER_LIST"
                ' Here the column names match the property names, except for the two dates below.
                .Add(New FieldMapping("SupplierId", "SupplierId", False, "Int32", DataType.Number, 0, FieldMapping.FieldTypeEnum.LookupField))
                .Add(New FieldMapping("SupplierName", "SupplierName", False, "String", DataType.Varchar, 50))
                .Add(New FieldMapping("Address", "Address", False, "String", DataType.Varchar, 145))
                .Add(New FieldMapping("Telephone", "Telephone", False, "String", DataType.Varchar, 20))
                .Add(New FieldMapping("Status", "Status", False, "String", DataType.Varchar, 2))
                ' The EffectiveDTTM and ExpirationDTTM properties map to the columns EffectiveDate
                ' and ExpirationDate.
                .Add(New FieldMapping("EffectiveDTTM", "EffectiveDate", False, "Date", DataType.Date, 0))
                .Add(New FieldMapping("ExpirationDTTM", "ExpirationDate", False, "Date", DataType.Date, 0))
            End With
            Return mappings
        End Function

    End Class

End Namespace
