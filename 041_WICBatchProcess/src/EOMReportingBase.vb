' Gathers the fixed values that month-end reporting code shares: a date pattern and program code
' for derived classes, category and Y/N flag codes, and the table and column names for the vendor
' high-risk, vendor, food instrument and vendor–agency association tables. Nothing here runs.
' Every member is a compile-time constant, so any code that refers to one gets its literal text.
' Each table's group starts with a constant holding the table's own name, followed by one constant
' per column, so a query for one table can be built from that group alone.
Imports WIC.Common

Partial Public Class EOMReportingBase
    Inherits BusinessManagerBase

    ''' <summary>
    ''' StartProcess formats the month-end dates with this pattern. InsertRecords turns them back
    ''' into dates with CDate, so any new pattern must still be read correctly by CDate.
    ''' </summary>
    Protected Const DateFormat As String = "MM/dd/yyyy"
    ''' <summary>
    ''' This is declared as text, not a number, so comparing or joining it with other strings uses
    ''' the string "0". Being Protected, it can be read only by this class and classes derived from
    ''' it, unlike the Public constants below.
    ''' </summary>
    Protected Const ProgramCode As String = "0"

    ''' <summary>
    ''' The insert in ParticipantFormula filters BaseFoodCategoryID on its own literal 'A' and does
    ''' not read this constant, so changing this value does not change that query.
    ''' </summary>
    Public Const gsWIC_FORMULA_BASE_CATEGORY = "A"
    ''' <summary>
    ''' This is a single character, the same width as the VARCHAR(1) breastfed columns that
    ''' CreateChildBackup creates.
    ''' </summary>
    Public Const gsWIC_FULLY_BREASTFED = "1"

#Region "Constants"

    ''' <summary>
    ''' Public constants are compiled into the calling code. After changing any value in this class,
    ''' every assembly that uses it must be rebuilt.
    ''' </summary>
    Public Const VENDORHIGHRISK As String = "VendorHighRisk"

    ''' <summary>
    ''' Several tables share column names such as CreateDTTM, ModifyDTTM, VendorID and UpdateRecord.
    ''' Each table keeps its own constant so one can change without touching the others.
    ''' </summary>
    Public Const VENDORHIGHRISK_CREATEDATE As String = "CreateDTTM"
    ''' <summary>
    ''' The text here matches VENDOR_CREATEUSERID, FOODINSTRUMENT_CREATEUSERID and
    ''' VENDORLAASSOCIATION_CREATEUSERID exactly, so swapping one for another gives the same string
    ''' today but would silently break if one table's column were renamed.
    ''' </summary>
    Public Const VENDORHIGHRISK_CREATEUSERID As String = "CreateUserID"

    ''' <summary>
    ''' HighAvg, HighCost, LoVar and the other score columns have no table prefix in their text. A
    ''' statement that reads them alongside Vendor columns can name them unqualified only while no
    ''' Vendor column uses the same name.
    ''' </summary>
    Public Const VENDORHIGHRISK_HIGHAVG As String = "HighAvg"

    Public Const VENDORHIGHRISK_HIGHCOST As String = "HighCost"

    Public Const VENDORHIGHRISK_HIGHRISKMONTH As String = "HighRiskMonth"

    Public Const VENDORHIGHRISK_LOVAR As String = "LoVar"

    ''' <summary>
    ''' ModifyDTTM here matches VENDOR_MODIFYDATE and FOODINSTRUMENT_MODIFYDATE, but not the
    ''' association table's modify-date constant.
    ''' </summary>
    Public Const VENDORHIGHRISK_MODIFYDATE As String = "ModifyDTTM"
    Public Const VENDORHIGHRISK_MODIFYUSERID As String = "ModifyUserID"

    Public Const VENDORHIGHRISK_NUMCOMPLAINTS As String = "NumComplaints"

    Public Const VENDORHIGHRISK_OUTSIDEAREA As String = "OutsideArea"

    Public Const VENDORHIGHRISK_RANK As String = "Rank"

    Public Const VENDORHIGHRISK_RISKSCORE As String = "RiskScore"

    Public Const VENDORHIGHRISK_UPDATERECORD As String = "UpdateRecord"

    Public Const VENDORHIGHRISK_VENDORID As String = "VendorID"

    Public Const VENDORHIGHRISK_VOLSCORE As String = "VolScore"

    ''' <summary>
    ''' The digits in Over10Percent, FiveDollarOfMax and Within85Percent are part of the column name
    ''' text, not thresholds that this class defines or that code reads from here.
    ''' </summary>
    Public Const VENDORHIGHRISK_OVER_10_PERCENT As String = "Over10Percent"
    Public Const VENDORHIGHRISK_FIVE_DOLLAR_OF_MAX As String = "FiveDollarOfMax"
    Public Const VENDORHIGHRISK_WITHIN_85_PERCENT As String = "Within85Percent"
    Public Const VENDORHIGHRISK_PERCENT_INCREASE As String = "PercentIncrease"


    ''' <summary>
    ''' The table-name constant for the vendor group. VENDOR_VENDORID below holds the same VendorID
    ''' text as VENDORHIGHRISK_VENDORID, FOODINSTRUMENT_VENDORID and VENDORLAASSOCIATION_VENDORID.
    ''' </summary>
    Public Const VENDOR As String = "Vendor"
    Public Const VENDOR_ACCOUNTNUMBER As String = "AccountNumber"
    Public Const VENDOR_ANNUALFOODSALES As String = "AnnualFoodSales"
    Public Const VENDOR_ANNUALGROSSSALES As String = "AnnualGrossSales"
    Public Const VENDOR_ANNUALNONFOODSALES As String = "AnnualNonFoodSales"
    Public Const VENDOR_APPLICATIONPENDING As String = "ApplicationPending"
    Public Const VENDOR_AUTHORIZATIONDATE As String = "AuthorizationDate"
    Public Const VENDOR_AUTHORIZEDAGENTFIRSTNAME As String = "AuthorizedAgentFirstName"

    Public Const VENDOR_AUTHORIZEDAGENTLASTNAME As String = "AuthorizedAgentLastName"

    Public Const VENDOR_AUTHORIZEDAGENTSALUTATION As String = "AuthorizedAgentSalutation"

    Public Const VENDOR_AUTHORIZEDAGENTTITLE As String = "AuthorizedAgentTitle"

    Public Const VENDOR_BANKNAME As String = "BankName"

    Public Const VENDOR_BANKTRANSITNUMBER As String = "BankTransitNumber"

    Public Const VENDOR_CASHIERS As String = "Cashiers"

    Public Const VENDOR_CENSUSTRACT As String = "CensusTract"

    Public Const VENDOR_CHECKOUTREGISTERS As String = "CheckoutRegisters"

    Public Const VENDOR_CONTRACTENDDATE As String = "ContractEndDate"

    Public Const VENDOR_CONTRACTSTARTDATE As String = "ContractStartDate"

    Public Const VENDOR_CORPORATEPARENTID As String = "CorporateParentID"

    Public Const VENDOR_COUNTY As String = "County"

    ''' <summary>
    ''' CreateDTTM matches the high-risk table's create-date text exactly, letter case included.
    ''' </summary>
    Public Const VENDOR_CREATEDATE As String = "CreateDTTM"
    Public Const VENDOR_CREATEUSERID As String = "CreateUserID"

    Public Const VENDOR_CURRENTAPPLICATION As String = "CurrentApplication"

    Public Const VENDOR_CURRENTSTATUS As String = "CurrentStatus"

    Public Const VENDOR_CURRENTLYENROLLED As String = "CurrentlyEnrolled"

    Public Const VENDOR_DATEINITCONTRACT As String = "DateInitContract"

    Public Const VENDOR_DIRECTIONS As String = "Directions"

    Public Const VENDOR_DISTRICT As String = "District"

    Public Const VENDOR_EBT As String = "EBT"

    Public Const VENDOR_ELECTRONICSCANNERS As String = "ElectronicScanners"

    Public Const VENDOR_FSAUTHORIZATIONNUMBER As String = "FSAuthorizationNumber"

    Public Const VENDOR_FEDERALTAXNUMBER As String = "FederalTaxNumber"

    Public Const VENDOR_FISCALYEAREND As String = "FiscalYearEnd"

    Public Const VENDOR_FISCALYEARSTART As String = "FiscalYearStart"

    Public Const VENDOR_GROCERYSUPPLIERID As String = "GrocerySupplierID"

    Public Const VENDOR_HEALTHID As String = "HealthID"

    Public Const VENDOR_KOSHERFOODS As String = "KosherFoods"

    Public Const VENDOR_LASTSTATUSCHANGEDATE As String = "LastStatusChangeDate"

    Public Const VENDOR_MAILINGADDRESS1 As String = "MailingAddress1"

    Public Const VENDOR_MAILINGADDRESS2 As String = "MailingAddress2"

    Public Const VENDOR_MAILINGCITY As String = "MailingCity"

    Public Const VENDOR_MAILINGSTATE As String = "MailingState"

    ''' <summary>
    ''' This is spelled MailingZIP in capitals, while VENDOR_PHYSICALZIP holds PhysicalZip. Under
    ''' VB's default binary string comparison these differ in case, so each must be used exactly as
    ''' written.
    ''' </summary>
    Public Const VENDOR_MAILINGZIP As String = "MailingZIP"

    Public Const VENDOR_MODIFYDATE As String = "ModifyDTTM"
    Public Const VENDOR_MODIFYUSERID As String = "ModifyUserID"

    Public Const VENDOR_MUNICIPALITY As String = "Municipality"

    Public Const VENDOR_OPENREQUIREDHOURS As String = "OpenRequiredHours"

    Public Const VENDOR_OTHEROWNERSHIPSTRUCTURE As String = "OtherOwnershipStructure"

    Public Const VENDOR_OTHEROWNERSHIPSTRUCTUREID As String = "OtherOwnershipStructureID"

    Public Const VENDOR_OWNERSHIPSTRUCTURE As String = "OwnershipStructure"

    Public Const VENDOR_PEERGROUP As String = "PeerGroup"

    Public Const VENDOR_PHYSICALADDRESS1 As String = "PhysicalAddress1"

    Public Const VENDOR_PHYSICALADDRESS2 As String = "PhysicalAddress2"

    Public Const VENDOR_PHYSICALCITY As String = "PhysicalCity"

    Public Const VENDOR_PHYSICALSTATE As String = "PhysicalState"

    Public Const VENDOR_PHYSICALZIP As String = "PhysicalZip"

    Public Const VENDOR_RECOGNIZEWICFOODS As String = "RecognizeWICFoods"

    Public Const VENDOR_REINSTATEDATE As String = "ReinstateDate"
    Public Const VENDOR_SQUAREFOOTAGE As String = "SquareFootage"

    Public Const VENDOR_STAFFID As String = "StaffID"

    Public Const VENDOR_STAMPNUMBER As String = "StampNumber"

    Public Const VENDOR_STATESALESTAXNUMBER As String = "StateSalesTaxNumber"

    Public Const VENDOR_TELEPHONE As String = "Telephone"

    Public Const VENDOR_TRADENAME As String = "TradeName"

    Public Const VENDOR_TYPE As String = "Type"

    Public Const VENDOR_UPDATERECORD As String = "UpdateRecord"

    Public Const VENDOR_VENDORID As String = "VendorID"

    Public Const VENDOR_WICCONTACTFIRSTNAME As String = "WICContactFirstName"

    Public Const VENDOR_WICCONTACTLASTNAME As String = "WICContactLastName"

    Public Const VENDOR_WICCONTACTSALUTATION As String = "WICContactSalutation"

    Public Const VENDOR_WICCONTACTTITLE As String = "WICContactTitle"

    Public Const VENDOR_WHOLESALERID As String = "WholesalerID"

    Public Const VENDOR_PENDINGDISQUALDATE As String = "PendingDisqualDate"

    ''' <summary>
    ''' The table-name constant for the food instrument group. Several of its columns repeat text
    ''' held by the vendor constants, such as VendorID, StampNumber, PeerGroup and District.
    ''' </summary>
    Public Const FOODINSTRUMENT As String = "FoodInstrument"
    ''' <summary>
    ''' This is spelled CreateDttm, differing only in case from the other tables' CreateDTTM
    ''' constants.
    ''' </summary>
    Public Const FOODINSTRUMENT_CREATEDATE As String = "CreateDttm"
    Public Const FOODINSTRUMENT_CREATEUSERID As String = "CreateUserID"
    Public Const FOODINSTRUMENT_FOODINSTRUMENTSETID As String = "FoodInstrumentSetID"
    Public Const FOODINSTRUMENT_ISSUEDCODE As String = "IssuedCode"
    Public Const FOODINSTRUMENT_MODIFYDATE As String = "ModifyDTTM"
    Public Const FOODINSTRUMENT_MODIFYUSERID As String = "ModifyUserID"
    Public Const FOODINSTRUMENT_PHARMACYALLOWED As String = "PharmacyAllowed"
    Public Const FOODINSTRUMENT_PROGRAMCODE As String = "ProgramCode"
    Public Const FOODINSTRUMENT_REBATE As String = "Rebate"
    Public Const FOODINSTRUMENT_REPORTEDSTOLENDATE As String = "ReportedStolenDate"
    Public Const FOODINSTRUMENT_REPRINTREASON As String = "ReprintReason"
    Public Const FOODINSTRUMENT_SERIALNO As String = "SerialNo"
    Public Const FOODINSTRUMENT_STATEWICID As String = "StateWICID"
    Public Const FOODINSTRUMENT_UPDATERECORD As String = "UpdateRecord"
    Public Const FOODINSTRUMENT_VOIDREASON As String = "VoidReason"
    Public Const FOODINSTRUMENT_VOIDEDDATE As String = "VoidedDate"
    Public Const FOODINSTRUMENT_STAFFIDVOIDSTOLEN As String = "StaffIDVoidStolen"
    ''' <summary>
    ''' ObligationAmt, PresentmentAmt and PaidAmt each name a separate column. Nothing in this class
    ''' links them or says which one a report should total.
    ''' </summary>
    Public Const FOODINSTRUMENT_OBLIGATIONAMT As String = "ObligationAmt"
    Public Const FOODINSTRUMENT_PRESENTMENTAMT As String = "PresentmentAmt"
    Public Const FOODINSTRUMENT_PAIDAMT As String = "PaidAmt"
    Public Const FOODINSTRUMENT_PAIDDATE As String = "PaidDate"
    Public Const FOODINSTRUMENT_EXPIRATIONDATE As String = "ExpirationDate"
    Public Const FOODINSTRUMENT_VENDORID As String = "VendorID"
    Public Const FOODINSTRUMENT_STAMPNUMBER As String = "StampNumber"
    ''' <summary>
    ''' This holds "PeerGroup", the same column name as VENDOR_PEERGROUP, not a name ending in ID.
    ''' </summary>
    Public Const FOODINSTRUMENT_PEERGROUPID As String = "PeerGroup"
    Public Const FOODINSTRUMENT_FOODINSTRUMENTTYPE As String = "FoodInstrumentType"
    Public Const FOODINSTRUMENT_RECONCILED As String = "Reconciled"
    Public Const FOODINSTRUMENT_REJECTED As String = "Rejected"
    ''' <summary>
    ''' AgencyID and District repeat the text of VENDORLAASSOCIATION_LOCALAGENCYID and
    ''' VENDOR_DISTRICT. A statement that names both tables must qualify these columns to avoid an
    ''' ambiguous-column error.
    ''' </summary>
    Public Const FOODINSTRUMENT_AGENCYID As String = "AgencyID"
    Public Const FOODINSTRUMENT_DISTRICT As String = "District"
    Public Const FOODINSTRUMENT_FORCEPAYIND As String = "ForcePayInd"

    ''' <summary>
    ''' The table-name constant for the vendor-to-agency association. A column list for this table
    ''' must use VENDORLAASSOCIATION_MODIFYDATE, because borrowing another table's modify-date
    ''' constant would name a column, ModifyDTTM, that this group does not list.
    ''' </summary>
    Public Const VENDORLAASSOCIATION As String = "VendorLAAssociation"
    Public Const VENDORLAASSOCIATION_CREATEDATE As String = "CreateDTTM"
    Public Const VENDORLAASSOCIATION_CREATEUSERID As String = "CreateUserID"
    ''' <summary>
    ''' This holds "AgencyID", the same text as FOODINSTRUMENT_AGENCYID.
    ''' </summary>
    Public Const VENDORLAASSOCIATION_LOCALAGENCYID As String = "AgencyID"
    ''' <summary>
    ''' This holds "ModifyDate", unlike the "ModifyDTTM" held by the other tables' modify-date
    ''' constants.
    ''' </summary>
    Public Const VENDORLAASSOCIATION_MODIFYDATE As String = "ModifyDate"
    Public Const VENDORLAASSOCIATION_MODIFYUSERID As String = "ModifyUserID"
    Public Const VENDORLAASSOCIATION_PRIMARYAGENCY As String = "PrimaryAgency"
    Public Const VENDORLAASSOCIATION_UPDATERECORD As String = "UpdateRecord"
    ''' <summary>
    ''' VendorID here has the same text as the vendor, high-risk and food instrument VendorID
    ''' constants, so all four resolve to one column name.
    ''' </summary>
    Public Const VENDORLAASSOCIATION_VENDORID As String = "VendorID"

#End Region


    ''' <summary>
    ''' The category codes are upper case with no separators, for example HIGHCOSTMINFOODITEMS. A VB
    ''' comparison with = against them is case-sensitive unless the project sets Option Compare
    ''' Text.
    ''' </summary>
    Public Const gsCATEGORY_HIGH_COST_MIN_FOOD_ITEMS As String = "HIGHCOSTMINFOODITEMS"
    Public Const gsCATEGORY_HIGH_AVG_VEN_OVER_PCT As String = "HIGHAVGVENOVERPCT"
    Public Const gsCATEGORY_HIGH_COST_VEN_OVER_PCT As String = "HIGHCOSTVENOVERPCT"
    ''' <summary>
    ''' Flags are stored as "Y"/"N" text. The insert in ParticipantFormula compares ISPACK with the
    ''' same 'Y'.
    ''' </summary>
    Public Const gsWIC_DB_TRUE As String = "Y"
    ''' <summary>
    ''' This is the counterpart to gsWIC_DB_TRUE. A stored value that is neither constant, such as
    ''' an empty string or a lowercase y, equals neither one. So testing against one constant is not
    ''' the same as negating a test against the other.
    ''' </summary>
    Public Const gsWIC_DB_FALSE As String = "N"

End Class
