' Serves as the shared base for vendor report managers. It holds the table, view and column names
' that reports use to build SQL, loads per-user report context when constructed, and provides
' small helpers for SQL literals and database values. The constructor reads process control
' information, the database owner prefix, the report heading from StateBusinessRules and the
' current user's display name, then closes the connection unless a transaction is open. BuildDates
' needs SelectedYearMonth to be set first. SQL_Format, Double_Char_In_String, IsItNull and
' Convert_DB_Field_Number quote literals and turn null, empty or non-numeric values into "" or 0.
Imports WIC.Common
Imports WIC.Utilities
Imports System.Text

''' <summary>
''' Implements VendorReportingBase
''' </summary>
Public Class VendorReportingBase
	Inherits BusinessManagerBase

	'Table "PeerGroup" Field Constants
	Public Const TablePeerGroup As String = "PEERGROUP"
	''' <summary>
	''' The column has the same name as its table, so a qualified reference reads
	''' PEERGROUP.PEERGROUP.
	''' </summary>
	Public Const TablePeerGroupPeerGroup As String = "PEERGROUP"
	Public Const TablePeerGroupDescription As String = "DESCRIPTION"
	Public Const TablePeerGroupPercentOver As String = "PERCENTOVER"
	Public Const TablePeerGroupBillingPercent As String = "BILLINGPERCENT"

	'Table "Vendor" Field Constants
	Public Const TableVendor As String = "v_Vendor"
	''' <summary>
	''' These are column names in the v_Vendor view named by TableVendor. Most keep their constant's
	''' spelling in mixed case.
	''' </summary>
	Public Const TableVendorAccountNumber As String = "AccountNumber"
	Public Const TableVendorAnnualFoodSales As String = "AnnualFoodSales"
	Public Const TableVendorAnnualGrossSales As String = "AnnualGrossSales"
	Public Const TableVendorAnnualNonFoodSales As String = "AnnualNonFoodSales"
	Public Const TableVendorApplicationPending As String = "ApplicationPending"
	Public Const TableVendorAuthorizationDate As String = "AuthorizationDate"
	Public Const TableVendorAuthorizedAgentFirstName As String = "AuthorizedAgentFirstName"
	Public Const TableVendorAuthorizedAgentLastName As String = "AuthorizedAgentLastName"
	Public Const TableVendorAuthorizedAgentSalutation As String = "AuthorizedAgentSalutation"
	Public Const TableVendorAuthorizedAgentTitle As String = "AuthorizedAgentTitle"
	Public Const TableVendorBankName As String = "BankName"
	Public Const TableVendorBankTransitNumber As String = "BankTransitNumber"
	Public Const TableVendorCashiers As String = "Cashiers"
	Public Const TableVendorCensusTract As String = "CensusTract"
	Public Const TableVendorCheckoutRegisters As String = "CheckoutRegisters"
	Public Const TableVendorContractEndDate As String = "ContractEndDate"
	Public Const TableVendorContractStartDate As String = "ContractStartDate"
	Public Const TableVendorCorporateParentID As String = "CorporateParentID"
	Public Const TableVendorCounty As String = "County"
	Public Const TableVendorCreateDate As String = "CreateDate"
	Public Const TableVendorCreateUserID As String = "CreateUserID"
	Public Const TableVendorCurrentApplication As String = "CurrentApplication"
	Public Const TableVendorCurrentStatus As String = "CurrentStatus"
	Public Const TableVendorCurrentlyEnrolled As String = "CurrentlyEnrolled"
	Public Const TableVendorDateInitContract As String = "DateInitContract"
	Public Const TableVendorDirections As String = "Directions"
	Public Const TableVendorDistrict As String = "District"
	Public Const TableVendorEBT As String = "EBT"
	Public Const TableVendorElectronicScanners As String = "ElectronicScanners"
	Public Const TableVendorFSAuthorizationNumber As String = "FSAuthorizationNumber"
	Public Const TableVendorFederalTaxNumber As String = "FederalTaxNumber"
	Public Const TableVendorFiscalYearEnd As String = "FiscalYearEnd"
	Public Const TableVendorFiscalYearStart As String = "FiscalYearStart"
	Public Const TableVendorGrocerySupplierID As String = "GrocerySupplierID"
	Public Const TableVendorHealthID As String = "HealthID"
	Public Const TableVendorKosherFoods As String = "KosherFoods"
	Public Const TableVendorLastStatusChangeDate As String = "LastStatusChangeDate"
	Public Const TableVendorMailingAddress1 As String = "MailingAddress1"
	Public Const TableVendorMailingAddress2 As String = "MailingAddress2"
	Public Const TableVendorMailingCity As String = "MailingCity"
	Public Const TableVendorMailingState As String = "MailingState"
	Public Const TableVendorMailingZIP As String = "MailingZIP"
	Public Const TableVendorModifyDate As String = "ModifyDate"
	Public Const TableVendorModifyUserID As String = "ModifyUserID"
	Public Const TableVendorMunicipality As String = "Municipality"
	Public Const TableVendorOpenRequiredHours As String = "OpenRequiredHours"
	Public Const TableVendorOtherOwnershipStructure As String = "OtherOwnershipStructure"
	Public Const TableVendorOtherOwnershipStructureID As String = "OtherOwnershipStructureID"
	Public Const TableVendorOwnershipStructure As String = "OwnershipStructure"
	Public Const TableVendorPeerGroup As String = "PeerGroup"
	Public Const TableVendorPhysicalAddress1 As String = "PhysicalAddress1"
	Public Const TableVendorPhysicalAddress2 As String = "PhysicalAddress2"
	Public Const TableVendorPhysicalCity As String = "PhysicalCity"
	''' <summary>
	''' The physical state and ZIP columns are PHYSICALSTATECD and PHYSICALZIPCODE. The work-table
	''' constants TEMPTABLESTATEcd and TEMPTABLEZIPCODE hold PhysicalState and PhysicalZip instead,
	''' so the two sets name different columns and cannot be swapped in SQL text.
	''' </summary>
	Public Const TableVendorPhysicalState As String = "PHYSICALSTATECD"
	Public Const TableVendorPhysicalZip As String = "PHYSICALZIPCODE"
	Public Const TableVendorRecognizeWICFoods As String = "RecognizeWICFoods"
	Public Const TableVendorReinstateDate As String = "ReinstateDate"
	Public Const TableVendorSquareFootage As String = "SquareFootage"
	Public Const TableVendorStaffID As String = "StaffID"
	Public Const TableVendorStampNumber As String = "StampNumber"
	Public Const TableVendorStateSalesTaxNumber As String = "StateSalesTaxNumber"
	Public Const TableVendorTelephone As String = "Telephone"
	Public Const TableVendorTradeName As String = "TradeName"
	Public Const TableVendorType As String = "Type"
	Public Const TableVendorUpdateRecord As String = "UpdateRecord"
	Public Const TableVendorVendorID As String = "VendorID"
	Public Const TableVendorWICContactFirstName As String = "WICContactFirstName"
	Public Const TableVendorWICContactLastName As String = "WICContactLastName"
	Public Const TableVendorWICContactSalutation As String = "WICContactSalutation"
	Public Const TableVendorWICContactTitle As String = "WICContactTitle"
	Public Const TableVendorWholesalerID As String = "WholesalerID"
	Public Const TableVendorPendingDisqualDate As String = "PendingDisqualDate"



	''' <summary>
	''' FoodInstrument column names. The date constants end in DTTM, but their values are CreateDate
	''' and ModifyDate.
	''' </summary>
	Public Const TableFoodInstrument As String = "FoodInstrument"
	Public Const TableFoodInstrumentCreateDTTM As String = "CreateDate"
	Public Const TableFoodInstrumentCreateUserId As String = "CreateUserID"
	Public Const TableFoodInstrumentFOODINSTRUMENTID As String = "FoodInstrumentID"
	Public Const TableFoodInstrumentFOODINSTRUMENTSETID As String = "FoodInstrumentSetID"
	Public Const TableFoodInstrumentISSUEDCODE As String = "IssuedCode"
	Public Const TableFoodInstrumentModifyDTTM As String = "ModifyDate"
	Public Const TableFoodInstrumentMODIFYUSERID As String = "ModifyUserID"
	Public Const TableFoodInstrumentPHARMACYALLOWED As String = "PharmacyAllowed"
	Public Const TableFoodInstrumentPROGRAMCODE As String = "ProgramCode"
	Public Const TableFoodInstrumentREBATE As String = "Rebate"
	Public Const TableFoodInstrumentREPORTEDSTOLENDATE As String = "ReportedStolenDate"
	Public Const TableFoodInstrumentReprintReason As String = "ReprintReason"
	Public Const TableFoodInstrumentSerialno As String = "SerialNo"
	Public Const TableFoodInstrumentStatewicid As String = "StateWICID"
	Public Const TableFoodInstrumentUpdateRecord As String = "UpdateRecord"
	Public Const TableFoodInstrumentVoidReason As String = "VoidReason"
	Public Const TableFoodInstrumentVoidedDate As String = "VoidedDate"
	Public Const TableFoodInstrumentStaffIDVoidStolen As String = "StaffIDVoidStolen"
	Public Const TableFoodInstrumentObligationAmt As String = "ObligationAmt"
	Public Const TableFoodInstrumentPresentmentAmt As String = "PresentmentAmt"
	Public Const TableFoodInstrumentPaidAmt As String = "PaidAmt"
	Public Const TableFoodInstrumentPaidDate As String = "PaidDate"
	Public Const TableFoodInstrumentExpirationDate As String = "ExpirationDate"
	Public Const TableFoodInstrumentVendorId As String = "VendorID"
	Public Const TableFoodInstrumentStampNumber As String = "StampNumber"
	''' <summary>
	''' The value is the column name PeerGroup, not PeerGroupID as the constant name suggests.
	''' </summary>
	Public Const TableFoodInstrumentPeerGroupId As String = "PeerGroup"
	Public Const TableFoodInstrumentFoodInstrumentType As String = "FoodInstrumentType"
	Public Const TableFoodInstrumentReconciled As String = "Reconciled"
	Public Const TableFoodInstrumentRejected As String = "Rejected"
	Public Const TableFoodInstrumentAgencyid As String = "AgencyID"
	Public Const TableFoodInstrumentDistrict As String = "District"
	Public Const TableFoodInstrumentForcepayInd As String = "ForcePayInd"

	Public Const TableFoodInstrumentSet As String = "FOODINSTRUMENTSET"
	Public Const TableFoodInstrumentSetAgencyID As String = "AGENCYID"

	Public Const TABLEFOODINSTRUMENTSETWICSTATUS As String = "WICSTATUS"
	'Added for All Table Reports

	Public Const TEMPTABLEROWTYPE As String = "RowType"
	''' <summary>
	''' These are column names for report work tables, in the same set as TEMPTABLEROWTYPE above.
	''' They are only names; the reports that build the tables decide what values go into them.
	''' </summary>
	Public Const TEMPTABLEDISTRICTID As String = "DistrictID"
	Public Const TEMPTABLEDISTRICTNAME As String = "DistrictName"
	Public Const TEMPTABLEPEERGROUP As String = "PeerGroup"
	Public Const TEMPTABLEPEERGROUPDESC As String = "PeerGroupDesc"
	Public Const TEMPTABLECURMONUMB As String = "CurMoNumb"

	Public Const TEMPTABLETOTALFIRDMD As String = "TotalFIRdmd"
	Public Const TEMPTABLENUMBERFISBELOW5 As String = "NumberFIsBelow5"
	Public Const TEMPTABLENUMBERFISBELOW4 As String = "NumberFIsBelow4"
	Public Const TEMPTABLENUMBERFISBELOW3 As String = "NumberFIsBelow3"
	Public Const TEMPTABLENUMBERFISBELOW2 As String = "NumberFIsBelow2"
	Public Const TEMPTABLENUMBERFISBELOW1 As String = "NumberFIsBelow1"
	Public Const TEMPTABLENUMBERFISATMAX As String = "NumberFIsAtMax"
	Public Const TEMPTABLEPEERGROUPTOTALFIRDMD As String = "PeerGroupTotalFIRdmd"
	Public Const TEMPTABLESTATEcd As String = "PhysicalState"
	Public Const TEMPTABLEVENDORID As String = "VendorID"
	Public Const TEMPTABLEZIPCODE As String = "PhysicalZip"
	Public Const TEMPTABLEVENDORAVGIF As String = "VendorAvgIF"
	Public Const TEMPTABLEVENDORAVGPB As String = "VendorAvgPB"
	Public Const TEMPTABLEVENDORAVGNC As String = "VendorAvgNC"
	Public Const TEMPTABLEGROUPAVGIF As String = "GroupAvgIF"
	Public Const TEMPTABLEGROUPAVGPB As String = "GroupAvgPB"
	Public Const TEMPTABLEGROUPAVGNC As String = "GroupAvgNC"
	Public Const TEMPTABLEPEERGROUPFIRDMDIF As String = "PeerGroupFIRdmdIF"
	Public Const TEMPTABLEPEERGROUPFIRDMDPB As String = "PeerGroupFIRdmdPB"
	Public Const TEMPTABLEPEERGROUPFIRDMDNC As String = "PeerGroupFIRdmdNC"
	Public Const TEMPTABLEPEERGROUPAMTRDMDIF As String = "PeerGroupAMTRdmdIF"
	Public Const TEMPTABLEPEERGROUPAMTRDMDPB As String = "PeerGroupAMTRdmdPB"
	Public Const TEMPTABLEPEERGROUPAMTRDMDNC As String = "PeerGroupAMTRdmdNC"
	Public Const TEMPTABLENUMBERFISBELOW90 As String = "NumberFIsBelow90"
	Public Const TEMPTABLENUMBERFISBELOW95 As String = "NumberFIsBelow95"
	Public Const TEMPTABLENUMBERFISBELOW100 As String = "NumberFIsBelow100"
	Public Const TEMPTABLENUMBERFISOVER100 As String = "NumberFIsOver100"
	''' <summary>
	''' The DISTRICT table and its District and Description columns.
	''' </summary>
	Public Const TABLEDISTRICT As String = "DISTRICT"
	Public Const TABLEDISTRICTDISTRICT As String = "District"
	Public Const TABLEDISTRICTDESCRIPTION As String = "Description"

	''' <summary>
	''' These constants hold the same strings as the gsTABLE_PEERGROUPFOODINSTTYPEPRICE set further
	''' down, so either set produces identical SQL.
	''' </summary>
	Public Const TABLEPEERGROUPFOODINSTTYPEPRICE As String = "PeerGroupFoodInstTypePrice"
	Public Const TABLEPEERGROUPFOODINSTTYPEPRICEFOODINSTRUMENTTYPE As String = "FoodInstrumentType"
	Public Const TABLEPEERGROUPFOODINSTTYPEPRICEPEERGROUPID As String = "PEERGROUP"
	Public Const TABLEPEERGROUPFOODINSTTYPEPRICEAVGPRICE As String = "AVGPRICE"
	Public Const TABLEPEERGROUPFOODINSTTYPEPRICEPRICE As String = "PRICE"
	Public Const TABLEPEERGROUPFOODINSTTYPEPRICECREATEUSERID As String = "CREATEUSERID"
	Public Const TABLEPEERGROUPFOODINSTTYPEPRICECREATEDATE As String = "CREATEDATE"
	Public Const TABLEPEERGROUPFOODINSTTYPEPRICEMODIFYUSERID As String = "MODIFYUSERID"
	Public Const TABLEPEERGROUPFOODINSTTYPEPRICEMODIFYDATE As String = "MODIFYDATE"
	Public Const TABLEPEERGROUPFOODINSTTYPEPRICEDISTRICT As String = "DISTRICT"

	''' <summary>
	''' This is a shorter set of VendorHighRisk columns. FiveDollarOfMax here and Five_Dollar_Of_Max
	''' in the gsTABLE_VENDORHIGHRISK set are different strings, so SQL text treats them as two
	''' different columns.
	''' </summary>
	Public Const TABLEVENDORHIGHRISK As String = "VendorHighRisk"
	Public Const TABLEVENDORHIGHRISKCREATEDATE As String = "CreateDate"
	Public Const TABLEVENDORHIGHRISKCREATEUSERID As String = "CreateUserID"
	Public Const TABLEVENDORHIGHRISKHIGHAVG As String = "HighAvg"
	Public Const TABLEVENDORHIGHRISKHIGHCOST As String = "HighCost"
	Public Const TABLEVENDORHIGHRISKHIGHRISKMONTH As String = "HighRiskMonth"
	Public Const TABLEVENDORHIGHRISKFIVEDOLLAROFMAX As String = "FiveDollarOfMax"
	Public Const TABLEVENDORHIGHRISKVENDORID As String = "VendorID"

	'Vendor Reports modules now manage their own variables for tables
	Public Const gsTABLE_PEERGROUP As String = "PEERGROUP"
	''' <summary>
	''' The same strings as the TablePeerGroup constants at the top of the class.
	''' </summary>
	Public Const gsTABLE_PEERGROUP_PEERGROUP As String = "PEERGROUP"
	Public Const gsTABLE_PEERGROUP_DESCRIPTION As String = "DESCRIPTION"
	Public Const gsTABLE_PEERGROUP_PERCENTOVER As String = "PERCENTOVER"
	Public Const gsTABLE_PEERGROUP_BILLINGPERCENT As String = "BILLINGPERCENT"

	''' <summary>
	''' FoodRxItem column names, all in upper case.
	''' </summary>
	Public Const gsTABLE_FOODRXITEM As String = "FoodRxItem"
	Public Const gsTABLE_FOODRXITEM_PRESCRIPTIONITEMID As String = "PRESCRIPTIONITEMID"
	Public Const gsTABLE_FOODRXITEM_CATEGORYID As String = "CATEGORYID"
	Public Const gsTABLE_FOODRXITEM_PACKAGEID As String = "PACKAGEID"
	Public Const gsTABLE_FOODRXITEM_DESCRIPTION As String = "DESCRIPTION"
	Public Const gsTABLE_FOODRXITEM_EQUIVALENCEUNITS As String = "EQUIVALENCEUNITS"
	Public Const gsTABLE_FOODRXITEM_DISTRIBUTIONRULE As String = "DISTRIBUTIONRULE"
	Public Const gsTABLE_FOODRXITEM_CHECKNUMBER As String = "CHECKNUMBER"
	Public Const gsTABLE_FOODRXITEM_MAXQUANTITYONCHECK As String = "MAXQUANTITYONCHECK"
	Public Const gsTABLE_FOODRXITEM_FORMULATYPE As String = "FORMULATYPE"
	Public Const gsTABLE_FOODRXITEM_FORMULAFORMULATION As String = "FORMULAFORMULATION"
	Public Const gsTABLE_FOODRXITEM_REBATECONTRACT As String = "REBATECONTRACT"
	Public Const gsTABLE_FOODRXITEM_PRORATE As String = "PRORATE"
	Public Const gsTABLE_FOODRXITEM_MAXIMUMUNITS As String = "MAXIMUMUNITS"
	Public Const gsTABLE_FOODRXITEM_BASEFOODCATEGORYID As String = "BASEFOODCATEGORYID"

	''' <summary>
	''' V_FoodItemOnCheck is referenced as a view. Its SerialNo column has the same text as the
	''' FoodInstrument SerialNo constant.
	''' </summary>
	Public Const gsTABLE_FOODITEMONCHECK As String = "V_FoodItemOnCheck"
	Public Const gsTABLE_FOODITEMONCHECK_FOODDISTRIBUTIONITEM As String = "FoodDistributionItem"
	Public Const gsTABLE_FOODITEMONCHECK_FOODPRESCRIPTIONITEM As String = "FoodPrescriptionItem"
	Public Const gsTABLE_FOODITEMONCHECK_ITEMQUANTITY As String = "ItemQuantity"
	Public Const gsTABLE_FOODITEMONCHECK_SERIALNO As String = "SerialNo"

	Public Const gsTABLE_PEERGROUPFOODINSTTYPEPRICE As String = "PeerGroupFoodInstTypePrice"
	Public Const gsTABLE_PEERGROUPFOODINSTTYPEPRICE_FOODINSTRUMENTTYPE As String = "FoodInstrumentType"
	Public Const gsTABLE_PEERGROUPFOODINSTTYPEPRICE_PEERGROUPID As String = "PEERGROUP"
	Public Const gsTABLE_PEERGROUPFOODINSTTYPEPRICE_AVGPRICE As String = "AVGPRICE"
	Public Const gsTABLE_PEERGROUPFOODINSTTYPEPRICE_PRICE As String = "PRICE"
	Public Const gsTABLE_PEERGROUPFOODINSTTYPEPRICE_CREATEUSERID As String = "CREATEUSERID"
	Public Const gsTABLE_PEERGROUPFOODINSTTYPEPRICE_CREATEDATE As String = "CREATEDATE"
	Public Const gsTABLE_PEERGROUPFOODINSTTYPEPRICE_MODIFYUSERID As String = "MODIFYUSERID"
	Public Const gsTABLE_PEERGROUPFOODINSTTYPEPRICE_MODIFYDATE As String = "MODIFYDATE"
	Public Const gsTABLE_PEERGROUPFOODINSTTYPEPRICE_DISTRICT As String = "DISTRICT"

	Public Const gsTABLE_VENDORHIGHRISK As String = "VendorHighRisk"
	Public Const gsTABLE_VENDORHIGHRISK_CREATEDATE As String = "CreateDate"
	Public Const gsTABLE_VENDORHIGHRISK_CREATEUSERID As String = "CreateUserID"
	Public Const gsTABLE_VENDORHIGHRISK_HIGHAVG As String = "HighAvg"
	Public Const gsTABLE_VENDORHIGHRISK_HIGHCOST As String = "HighCost"
	Public Const gsTABLE_VENDORHIGHRISK_HIGHRISKMONTH As String = "HighRiskMonth"
	Public Const gsTABLE_VENDORHIGHRISK_LOVAR As String = "LoVar"
	''' <summary>
	''' This is "ModifyDate", while gsTABLE_VENDORHIGHRISK_MODIFYDTTM further down is "MODIFYDTTM".
	''' The two constants name different columns.
	''' </summary>
	Public Const gsTABLE_VENDORHIGHRISK_MODIFYDATE As String = "ModifyDate"
	Public Const gsTABLE_VENDORHIGHRISK_MODIFYUSERID As String = "ModifyUserID"
	Public Const gsTABLE_VENDORHIGHRISK_NUMCOMPLAINTS As String = "NumComplaints"
	Public Const gsTABLE_VENDORHIGHRISK_OUTSIDEAREA As String = "OutsideArea"
	Public Const gsTABLE_VENDORHIGHRISK_RANK As String = "Rank"
	Public Const gsTABLE_VENDORHIGHRISK_RISKSCORE As String = "RiskScore"
	Public Const gsTABLE_VENDORHIGHRISK_UPDATERECORD As String = "UpdateRecord"
	Public Const gsTABLE_VENDORHIGHRISK_VENDORID As String = "VendorID"
	Public Const gsTABLE_VENDORHIGHRISK_VOLSCORE As String = "VolScore"
	Public Const gsTABLE_VENDORHIGHRISK_OVER_10_PERCENT As String = "Over_10_Percent"
	Public Const gsTABLE_VENDORHIGHRISK_FIVE_DOLLAR_OF_MAX As String = "Five_Dollar_Of_Max"
	Public Const gsTABLE_VENDORHIGHRISK_WITHIN_85_PERCENT As String = "Within_85_Percent"
	Public Const gsTABLE_VENDORHIGHRISK_PERCENT_INCREASE As String = "Percent_Increase"

	'Constants for SQL_Format function
	Public Const giSQL_String As Integer = 1
	''' <summary>
	''' These values pick the Select Case branch in SQL_Format. giSQL_NUMBER has no branch of its
	''' own, so it falls to Case Else and the input comes back unchanged.
	''' </summary>
	Public Const giSQL_Date As Integer = 2
	Public Const giSQL_CRYSTAL_STRING As Integer = 3
	Public Const giSQL_NUMBER As Integer = 4

	Public Const giDATE_CHAR As String = "#"

	'Fields used for temp tables
	Public Const TEMPTABLEONSYSTEMSINCEDATE As String = "OnSystemSinceDate"
	''' <summary>
	''' More work-table column names, for dates and for monthly and fiscal-year dollar totals.
	''' </summary>
	Public Const TEMPTABLETERMDATE As String = "TermDate"
	Public Const TEMPTABLEREINSTATEMENTDATE As String = "ReinstatementDate"
	Public Const TEMPTABLEFIRDMD As String = "FIRdmd"
	Public Const TEMPTABLECURMODOLLARSPROCESSED As String = "CurMoDollarsProcessed"
	Public Const TEMPTABLECURMODOLLARSPAID As String = "CurMoDollarsPaid"
	Public Const TEMPTABLECURMODOLLARSREJECTED As String = "CurMoDollarsRejected"
	Public Const TEMPTABLEFISYRDOLLARSPROCESSED As String = "FisYrDollarsProcessed"
	Public Const TEMPTABLEFISYRDOLLARSPAID As String = "FisYrDollarsPaid"
	Public Const TEMPTABLEFISYRDOLLARSREJECTED As String = "FisYrDollarsRejected"


	'Table "FOODINSTRUMENTREJECTION" Field Constants
	Public Const TABLEFIREJECTION As String = "FoodInstrumentRejection"
	''' <summary>
	''' The constant is named SERIALNO but its value is the column FOODINSTRUMENTID, so any SQL
	''' built with it refers to that column.
	''' </summary>
	Public Const TABLEFIREJECTIONSERIALNO As String = "FOODINSTRUMENTID"
	Public Const TABLEFIREJECTIONREJECTIONCODE As String = "RejectionCode"
	Public Const TABLEFIREJECTIONREJECTIONDATE As String = "RejectionDate"
	Public Const TABLEFIREJECTIONMODIFYDATE As String = "ModifyDate"
	Public Const TABLEFIREJECTIONMODIFYUSERID As String = "ModifyUserID"
	Public Const TABLEFIREJECTIONCREATEDATE As String = "CreateDate"
	Public Const TABLEFIREJECTIONCREATEUSERID As String = "CreateUserID"
	Public Const TABLEFIREJECTIONUPDATERECORD As String = "UpdateRecord"

	'Table "STATUSHISTORY" Field Constants
	Public Const TABLESTATUSHISTORY As String = "StatusHistory"
	''' <summary>
	''' StatusHistory column names, keyed by VendorID and StatusHistoryID.
	''' </summary>
	Public Const TABLESTATUSHISTORYCREATEDATE As String = "CreateDate"
	Public Const TABLESTATUSHISTORYCREATEUSERID As String = "CreateUserID"
	Public Const TABLESTATUSHISTORYDATEOFCHANGE As String = "DateOfChange"
	Public Const TABLESTATUSHISTORYMODIFYDATE As String = "ModifyDate"
	Public Const TABLESTATUSHISTORYMODIFYUSERID As String = "ModifyUserID"
	Public Const TABLESTATUSHISTORYSTATUS As String = "Status"
	Public Const TABLESTATUSHISTORYSTATUSHISTORYID As String = "StatusHistoryID"
	Public Const TABLESTATUSHISTORYUPDATERECORD As String = "UpdateRecord"
	Public Const TABLESTATUSHISTORYVENDORID As String = "VendorID"
	''' <summary>
	''' Held as the text "4", not an Integer, so any comparison that uses it is a string comparison.
	''' </summary>
	Public Const VENDORSTATUSTERMINATED As String = "4"

	'Table "REFERENCEDICTIONARY" Field Constants
	Public Const TABLEREFERENCEDICTIONARY As String = "ReferenceDictionary"
	''' <summary>
	''' ReferenceDictionary column names. The REJECTREASON constant below is a value of its Category
	''' column, not a column name.
	''' </summary>
	Public Const TABLEREFERENCEDICTIONARYCATEGORY As String = "Category"
	Public Const TABLEREFERENCEDICTIONARYCREATEDATE As String = "CreateDate"
	Public Const TABLEREFERENCEDICTIONARYCREATEUSERID As String = "CreateUserID"
	Public Const TABLEREFERENCEDICTIONARYDESCRIPTION As String = "Description"
	Public Const TABLEREFERENCEDICTIONARYEXTERNALID As String = "ExternalID"
	Public Const TABLEREFERENCEDICTIONARYMODIFYDATE As String = "ModifyDate"
	Public Const TABLEREFERENCEDICTIONARYMODIFYUSERID As String = "ModifyUserID"
	Public Const TABLEREFERENCEDICTIONARYSORTVALUE As String = "SortValue"
	Public Const TABLEREFERENCEDICTIONARYUPDATERECORD As String = "UpdateRecord"

	'Category List
	Public Const VENDORREFDICTCATEGORYREJECTREASON As String = "REJECTREASON"

	''' <summary>
	''' Names the same v_Vendor view as TableVendor.
	''' </summary>
	Public Const gsTABLE_VENDOR As String = "v_Vendor"

	''' <summary>
	''' PEERGROUPFOODITEMHISTORY column names. The create and modify columns here are CREATEDTTM and
	''' MODIFYDTTM, unlike the CreateDate and ModifyDate columns of the other tables.
	''' </summary>
	Public Const TablePeerGroupFoodItemHistory As String = "PEERGROUPFOODITEMHISTORY"
	Public Const TablePeerGroupFoodItemHistoryPeergroupID As String = "PEERGROUP"
	Public Const TablePeerGroupFoodItemHistoryDistributionItemID As String = "DISTRIBUTIONITEMID"
	Public Const TablePeerGroupFoodItemHistoryChangedTTime As String = "CHANGEDTTIME"
	Public Const TablePeerGroupFoodItemHistoryAveragePrice As String = "AVERAGEPRICE"
	Public Const TablePeerGroupFoodItemHistoryOverridePrice As String = "OVERRIDEPRICE"
	Public Const TablePeerGroupFoodItemHistoryMaxPrice As String = "MAXPRICE"
	Public Const TablePeerGroupFoodItemHistoryFoodBasket As String = "FOODBASKET"
	Public Const TablePeerGroupFoodItemHistoryFoodBasketQty As String = "FOODBASKETQTY"
	Public Const TablePeerGroupFoodItemHistoryCreateUserid As String = "CREATEUSERID"
	Public Const TablePeerGroupFoodItemHistoryCreateDate As String = "CREATEDTTM"
	Public Const TablePeerGroupFoodItemHistoryModifyUserid As String = "MODIFYUSERID"
	Public Const TablePeerGroupFoodItemHistoryModifyDate As String = "MODIFYDTTM"
	Public Const TablePeerGroupFoodItemHistoryUpdateRecord As String = "UPDATERECORD"
	Public Const TablePeerGroupFoodItemHistoryDistrict As String = "DISTRICT"

	''' <summary>
	''' FoodDistributionItem columns. DISTRIBUTIONITEMID has the same text as the history table's
	''' item column.
	''' </summary>
	Public Const TableFoodDistributionItem As String = "FoodDistributionItem"
	Public Const TableFoodDistributionItemDistributionItemId As String = "DISTRIBUTIONITEMID"
	Public Const TableFoodDistributionItemDescription As String = "DESCRIPTION"
	Public Const TableFoodDistributionItemDescription2 As String = "DESCRIPTION2"
	Public Const TableFoodDistributionItemFoodProductid As String = "FoodProductID"

	' The same columns under the table-first names the peer group price and high risk reports use.
	Public Const PeerGroupTblPeerGroup As String = TablePeerGroupPeerGroup
	Public Const PeerGroupTblDescription As String = TablePeerGroupDescription
	Public Const PeerGroupTblPercentOver As String = TablePeerGroupPercentOver
	Public Const TableVendorID As String = TableVendorVendorID
	Public Const TableVendorPhysicalStateCd As String = TableVendorPhysicalState
	Public Const TableVendorPhysicalZipcd As String = TableVendorPhysicalZip
	Public Const FoodInstTblVendorID As String = TableFoodInstrumentVendorId
	Public Const FoodInstTblPeerGroup As String = TableFoodInstrumentPeerGroupId
	Public Const FoodInstTblPaidAmt As String = TableFoodInstrumentPaidAmt
	Public Const FoodInstTblPaidDate As String = TableFoodInstrumentPaidDate
	Public Const FoodInstTblFoodInstType As String = TableFoodInstrumentFoodInstrumentType
	''' <summary>
	''' These two take their values from the PeerGroupFoodInstTypePrice constants, not from
	''' FoodInstrument, even though their names start with FoodInstType.
	''' </summary>
	Public Const FoodInstTypeTblFoodInstType As String = TABLEPEERGROUPFOODINSTTYPEPRICEFOODINSTRUMENTTYPE
	Public Const FoodInstTypeTblPrice As String = TABLEPEERGROUPFOODINSTTYPEPRICEPRICE
	''' <summary>
	''' The value comes from the history table constant, giving "PEERGROUP", while
	''' TableFoodInstrumentPeerGroupId is "PeerGroup": the same letters in different case.
	''' </summary>
	Public Const FoodInstrumentTblPeerGroup As String = TablePeerGroupFoodItemHistoryPeergroupID
	Public Const FoodDistributionItemTblDistributionID As String = TableFoodDistributionItemDistributionItemId
	Public Const FoodDistributionItemTblDescription As String = TableFoodDistributionItemDescription
	Public Const PeerGroupFoodItemHistoryTblPeerGroup As String = TablePeerGroupFoodItemHistoryPeergroupID
	Public Const PeerGroupFoodItemHistoryTblDistributionItemID As String = TablePeerGroupFoodItemHistoryDistributionItemID
	Public Const PeerGroupFoodItemHistoryTblChangedTimeStamp As String = TablePeerGroupFoodItemHistoryChangedTTime
	Public Const PeerGroupFoodItemHistoryTblAveragePrice As String = TablePeerGroupFoodItemHistoryAveragePrice

	''' <summary>
	''' The same table name as TableFoodInstrument.
	''' </summary>
	Public Const gsTABLE_FOODINSTRUMENT As String = "FoodInstrument"

	Public Const gsTABLE_VENDORHIGHRISK_MODIFYDTTM As String = "MODIFYDTTM"

	''' <summary>
	''' Agency table column names.
	''' </summary>
	Public Const TableAgency As String = "Agency"
	Public Const TableAgencyAddress As String = "Address"
	Public Const TableAgencyAgencyid As String = "AgencyID"
	Public Const TableAgencyCity As String = "City"
	Public Const TableAgencyName As String = "Name"
	Public Const TableAgencyTelephone As String = "Telephone"
	Public Const TableAgencyZip As String = "ZIP"
	Public Const TableAgencyFairhearingOfficerName As String = "FAIRHEARINGOFFICERNAME"
	Public Const TableAgencyFairhearingOfficerTelephone As String = "FAIRHEARINGOFFICERTELEPHONE"
	Public Const TableAgencyHiddenAgency As String = "HiddenAgency"
	Protected Const ProgramDescription As String = ""
	''' <summary>
	''' A .NET custom format pattern: two-digit month (capital MM, since lower-case mm means
	''' minutes), two-digit day and four-digit year, separated by slashes.
	''' </summary>
	Protected Const StandardDateFormat As String = "MM/dd/yyyy"
	''' <summary>
	''' ReadOnly, so only the constructor can assign it. It holds the database owner followed by a
	''' dot, ready to put in front of a table name.
	''' </summary>
	Protected ReadOnly DBQualifier As String

	''' <summary>
	''' The Categoryid value the constructor looks up in StateBusinessRules to get the default
	''' report heading.
	''' </summary>
	Private Const ReportHeadingCategory As String = "REPORTHEADING"

	''' <summary>
	''' These five values match Case 1 to 5 in Convert_DB_Field_Number. giCURRENCY returns a
	''' Decimal.
	''' </summary>
	Public Const giINTEGER As Integer = 1 ' Constant to pass to Convert_DB_Field_Number
	Public Const giLONG As Integer = 2 ' Constant to pass to Convert_DB_Field_Number
	Public Const giSINGLE As Integer = 3 ' Constant to pass to Convert_DB_Field_Number
	Public Const giDOUBLE As Integer = 4 ' Constant to pass to Convert_DB_Field_Number
	Public Const giCURRENCY As Integer = 5 ' Constant to pass to Convert_DB_Field_Number


	Protected mInvokedFrom As InvokedFromTypeEnum
	''' <summary>
	''' Filled once by the constructor from SystemManager.GetProcessControlInformation.
	''' </summary>
	Protected mProcessControl As ProcessControl
	''' <summary>
	''' BuildDates writes both month bounds from mSelectedYearMonth. Both have a time of midnight;
	''' the end date is the start of the month's last day.
	''' </summary>
	Protected mMonthStartDate As Date
	Protected mMonthEndDate As Date
	''' <summary>
	''' Expected in YYYYMM form, read by BuildDates. The setter trims it, so surrounding spaces do
	''' not shift the Substring positions.
	''' </summary>
	Protected mSelectedYearMonth As String
	Protected mCloseoutYearMonth As String
	Protected mPriorYearMonth As String
	Protected mCurrentYearMonth As String

	''' <summary>
	''' The AgencyId and ServiceSiteId setters trim their values, unlike ReportHeading and
	''' StaffMember.
	''' </summary>
	Protected mAgencyId As String
	Protected mServiceSiteId As String
	Protected mReportHeading As String
	Protected mStaffMember As String

	Public Property InvokedFrom() As InvokedFromTypeEnum
		Get
			Return mInvokedFrom
		End Get
		Set(ByVal value As InvokedFromTypeEnum)
			mInvokedFrom = value
		End Set
	End Property

	Public Property SelectedYearMonth() As String
		Get
			Return mSelectedYearMonth
		End Get
		Set(ByVal Value As String)
			' Trim is called on the value itself, so assigning Nothing throws a
			' NullReferenceException instead of storing Nothing.
			mSelectedYearMonth = Value.Trim
		End Set
	End Property


	Public Property AgencyId() As String
		Get
			Return mAgencyId
		End Get
		Set(ByVal Value As String)
			' Trimmed on the way in, so assigning Nothing throws a NullReferenceException.
			mAgencyId = Value.Trim
		End Set
	End Property

	Public Property ServiceSiteId() As String
		Get
			Return mServiceSiteId
		End Get
		Set(ByVal Value As String)
			mServiceSiteId = Value.Trim
		End Set
	End Property

	Public Property ReportHeading() As String
		Get
			Return mReportHeading
		End Get
		Set(ByVal value As String)
			' Stored exactly as given, with no trimming. This replaces the heading the constructor
			' loaded.
			mReportHeading = value
		End Set
	End Property

	Public Property StaffMember() As String
		Get
			Return mStaffMember
		End Get
		Set(ByVal value As String)
			' Replaces the display name the constructor built from the user's profile.
			mStaffMember = value
		End Set
	End Property


	''' <summary>
	''' Loads the context every report shares before any report-specific work runs. After
	''' DBQualifier it also reads the report heading with ExecuteScalar on the REPORTHEADING
	''' category and casts the result to String. All the work is inside one Try, so a failure at any
	''' step is rethrown and the object is not created.
	''' </summary>
	Public Sub New()
		Try
			Dim sysMgr As New SystemManager
			' The SystemManager instance is used only for this call, then released.
			mProcessControl = sysMgr.GetProcessControlInformation()
			sysMgr = Nothing

			' DBHelper.Owner plus a dot, for example "dbo." when the owner is dbo.
			DBQualifier = DBHelper.Owner & "."

			'Get report heading-Incorporated for Defect 200
			mReportHeading = CType(DBHelper.ExecuteScalar("SELECT Description FROM StateBusinessRules WHERE Categoryid='" & ReportHeadingCategory & "'"), String)

			'Fetch StaffMember for all reports


			Dim DsStaffMember As New DataSet
			Dim UserID As String

			' The connection's current user decides whose profile is read, not any value the
			' caller passes in.
			UserID = DBHelper.User
			' Single quotes in the user ID are doubled before it goes into the literal, so a quote
			' inside the ID stays part of the value.
			DsStaffMember = DBHelper.ExecuteDataSet("Select * from Userprofile where Userid='" & Replace(UserID, "'", "''") & "'")

			' The loop reads only the first returned row because of Exit For. If no profile row
			' exists, mStaffMember is left unset.
			For Each dvStaffname As DataRowView In DsStaffMember.Tables(0).DefaultView

				' The middle initial is converted to a string and trimmed first, so a DBNull or
				' blank initial both take the two-part form.
				If Convert.ToString(dvStaffname.Item("MiddleInitial")).Trim.Length = 0 Then

					' Two-part display name, joined by a single space: "FirstName LastName".
					mStaffMember = CType(dvStaffname.Item("FirstName") + " " + dvStaffname.Item("LastName"), String)

				Else

					' Three-part form: the initial is followed by a period and a space, giving
					' "FirstName M. LastName".
					mStaffMember = CType(dvStaffname.Item("FirstName") + " " + dvStaffname.Item("MiddleInitial") + ". " + dvStaffname.Item("LastName"), String)
				End If

				' Stops after the first profile row, so extra rows for the same user are ignored.
				Exit For
			Next

		Catch ex As System.Exception

			Throw ex
		Finally
			' Closes the connection only when no transaction is active. An open transaction keeps
			' its connection for the caller's later statements.
			If DBHelper.inTransaction = False AndAlso _
		   DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If
		End Try


	End Sub
	'So we can add future functionality when appropriate
	Protected Sub CreateTable(ByVal SQLText As String)
		' Runs the given SQL text exactly as supplied, so it can carry any DDL. Table creation is
		' not checked. Errors are rethrown, and the Finally closes the connection unless a
		' transaction is open.
		Try
			DBHelper.ExecuteNonQuery(SQLText)


		Catch ex As System.Exception
			Throw ex   'One could so some error processing here can say the udf 6, 1997
		Finally
			If DBHelper.inTransaction = False AndAlso _
		   DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If


		End Try
	End Sub
	''' <summary>
	''' Drops a dbo-schema user table only if it exists, so calling it for a missing table is a
	''' no-op instead of an error. That makes it usable before CreateTable to clear a leftover work
	''' table.
	''' </summary>
	Protected Sub DropTable(ByVal TableName As String)
		Try
			Dim SqlText As New StringBuilder
			' The sysobjects check with IsUserTable = 1 limits the drop to user tables, so a view
			' or system object with the same name is left alone.
			SqlText.Append("if exists (select * from dbo.sysobjects where id = object_id(N'[dbo].[{TableName}]') and OBJECTPROPERTY(id, N'IsUserTable') = 1)")
			SqlText.Append("drop table [dbo].[{TableName}]")
			' Replaces every {TableName} placeholder, in both the existence check and the drop,
			' with the trimmed name.
			SqlText.Replace("{TableName}", TableName.Trim)

			' Both statements go to the server as one batch, so the check and the drop run
			' together.
			DBHelper.ExecuteNonQuery(SqlText.ToString)
			'So we can add future functionality when appropriate.
		Catch ex As System.Exception
			Throw ex   'One could so some error processing here can say the udf
		Finally
			If DBHelper.inTransaction = False AndAlso _
		   DBHelper.DatabaseConnection.State = ConnectionState.Open Then
				DBHelper.DatabaseConnection.Close()
			End If

		End Try
	End Sub
	Protected Sub BuildDates()
		Dim lMonth As String
		Dim lYear As String

		' Build starting and ending dates for the month
		lYear = mSelectedYearMonth.Substring(0, 4)
		' Characters 1 to 4 are the year and 5 to 6 the month. A value shorter than six characters
		' makes Substring throw, and non-digits make CInt throw.
		lMonth = mSelectedYearMonth.Substring(4, 2)
		' The first day of the selected month, at midnight.
		mMonthStartDate = DateSerial(CInt(lYear), CInt(lMonth), 1)
		' Day 0 of the next month is the last day of this month. For month 02 in a leap year,
		' DateSerial(year, 3, 0) gives February 29, so the end date is the 29th. For month 12,
		' Month + 1 = 13 rolls over to January of the next year, and day 0 gives December 31. The
		' CStr and CInt pair only passes the day number through.
		mMonthEndDate = DateSerial(CInt(lYear), CInt(lMonth), CInt(CStr(Microsoft.VisualBasic.Day(DateSerial(mMonthStartDate.Year, mMonthStartDate.Month + 1, 0)))))
	End Sub
	'SQL_Format Function
	'
	'The SQL_Format Function returns the format required for the SQL Dialect for various
	'data types. It will handle Strings, Whole Date, Date and Numbers.
	'                                                                  Revision 6.0.32
	'################################################################################
	Protected Function SQL_Format(ByVal String_To_Format As String, ByVal SQL_Format_Type As Integer) As String

		' Builds a literal for SQL text or Crystal formula text, depending on the format type.
		Dim temp_Return_String As String

		' The integer values match the giSQL_ constants: 1 string, 2 date, 3 Crystal string. Any
		' other value returns the input untouched.
		Select Case SQL_Format_Type

			' Both branches wrap the value in single quotes, and embedded quotes are not doubled.
			' A blank value becomes two adjacent quotes.
			Case giSQL_Date
				If Trim(String_To_Format) <> "" Then

					' The date text goes in as given, so its format must already be one the
					' database accepts.
					temp_Return_String = "'" & String_To_Format & "'"
				Else

					temp_Return_String = "'" & String_To_Format & "'"

				End If

				'Change single quote to double quotes for crystal String format.  Defect3621
			Case giSQL_String
				' Embedded quotes are doubled first. For example, O'Brien becomes 'O''Brien',
				' which SQL reads back as O'Brien.
				temp_Return_String = "'" & Double_Char_In_String(String_To_Format, "'") & "'"

			Case giSQL_CRYSTAL_STRING
				' A value with a single quote is wrapped in double quotes, so O'Brien becomes
				' "O'Brien". Without a quote it gets single quotes, so Smith becomes 'Smith'. The
				' text inside is never escaped.
				If InStr(String_To_Format, "'") > 0 Then
					temp_Return_String = """" & String_To_Format & """"
				Else
					temp_Return_String = "'" & String_To_Format & "'"
				End If

			Case Else   '-- Giving a default clause
				' Numbers and unknown types are returned with no quotes, so the caller must make
				' sure the text is a valid SQL expression.
				temp_Return_String = String_To_Format

		End Select

		' Case Else assigns the variable, so it always has a value when the function returns.
		Return temp_Return_String

	End Function

	'Double_Char_In_String Function
	'
	'The Double_Char_In_String function returns a String with any single quotes doubled
	'for use in any method of inserting into an Access table.
	'                                                                  Revision 3.0.16
	'*****************************************************************************
	Protected Function Double_Char_In_String(ByVal string_To_Format As String, ByVal char_To_Double As String) As String

		' Doubles each occurrence of char_To_Double by inserting a second copy right after it,
		' then searches on past both copies.
		Dim temp_First_Half_String As String
		Dim temp_Second_Half_String As String
		Dim temp_InStr_Pos As Integer
		Dim temp_Return_String As String
		Dim temp_Start_Pos As Integer

		Try
			' InStr, Left and Mid are 1-based, so the search starts at 1.
			temp_Start_Pos = 1
			temp_Return_String = string_To_Format

			' The loop ends when no more matches are found. An empty input, or one with no match,
			' comes back unchanged.
			While InStr(temp_Start_Pos, temp_Return_String, char_To_Double) > 0
				temp_InStr_Pos = InStr(temp_Start_Pos, temp_Return_String, char_To_Double)
				' Left keeps everything up to and including the matched character.
				temp_First_Half_String = Left(temp_Return_String, temp_InStr_Pos)

				' The else branch covers a match in the last position, where nothing follows the
				' character.
				If Len(temp_Return_String) >= temp_InStr_Pos + 1 Then
					temp_Second_Half_String = Mid(temp_Return_String, temp_InStr_Pos + 1)
				Else
					temp_Second_Half_String = ""
				End If

				' For O'Brien with a quote, the match is at position 2. The first half is O', the
				' second half is Brien, and the result is O''Brien.
				temp_Return_String = temp_First_Half_String & char_To_Double & temp_Second_Half_String
				' Moves past the original and the inserted copy. In the example the search resumes
				' at 4, so the newly added quote is not matched again, and the loop ends.
				temp_Start_Pos = temp_InStr_Pos + 2

			End While

			' The function returns by assigning to its own name instead of using Return.
			Double_Char_In_String = temp_Return_String

		Catch ex As System.Exception
			Throw ex   'One could so some error processing here can say the udf
		End Try

	End Function

	'IsItNull() Function
	'
	'This function is absoultly essential to all but the newest data handling routines
	'when checking to see if the DML set a variable to null. This enters a function
	'similar to VB6 IsNull but additionally checks for empty also.
	'                                                                  Revision 3.0.16
	'*****************************************************************************
	Protected Function IsItNull(ByVal InputString As Object) As String

		' Turns a database value into trimmed text, mapping DBNull and empty to "". Callers test
		' the result against "" to detect a missing value.
		Try
			' Compared by reference with the DBNull singleton, which is how ADO.NET marks a null
			' column. In VB string comparison Nothing equals String.Empty, so Nothing takes the
			' next branch and also returns "".
			If InputString Is System.DBNull.Value Then    'This will only work on DBNull, does not seem to trap other nulls
				Return ""
			ElseIf CType(InputString, String) = String.Empty Then
				Return ""
			Else
				' Other values are converted to a string and trimmed. A boxed 12 gives "12", and
				' an all-space string gives "", because the comparison above does not trim first.
				Return Trim(CType(InputString, String))
			End If

		Catch ex As System.Exception
			Throw ex   'One could so some error processing here can say the udf
		End Try
	End Function
	''' <summary>
	''' Returns a number boxed as Object, of the type chosen by Opt (see the giINTEGER to giCURRENCY
	''' constants). Missing or non-numeric input becomes 0.
	''' </summary>
	Protected Function Convert_DB_Field_Number(ByVal vntItem As Object, ByVal Opt As Integer) As Object

		Try
			' DBNull, Nothing, empty and all-space values all give "" from IsItNull, so they
			' become 0.
			If IsItNull(vntItem) = "" Then
				' This boxed Integer 0 is returned whatever Opt asks for. Callers that cast the
				' result to another type must allow for that.
				Convert_DB_Field_Number = 0
			Else

				' IsNumeric accepts strings and numbers that VB can convert. Text such as "abc"
				' falls to the outer Else and returns 0.
				If IsNumeric(vntItem) Then

					Select Case Opt
						' VB conversion to Integer rounds to the nearest even number, so "2.5"
						' gives 2 and "3.5" gives 4. A value outside the Integer range raises an
						' OverflowException, which is rethrown.
						Case 1 : Return CType(vntItem, Integer)
						Case 2 : Return CType(vntItem, Long)
						Case 3 : Return CType(vntItem, Single)
						Case 4 : Return CType(vntItem, Double)
						' Option 5 gives a Decimal, which keeps currency amounts exact.
						Case 5 : Return CType(vntItem, Decimal)
						' An Opt outside 1 to 5 gives 0 even for valid numeric input, so a wrong
						' option passes silently.
						Case Else : Return 0
					End Select

				Else
					' Non-numeric text also comes back as a boxed Integer 0.
					Return 0
				End If
			End If

		Catch ex As System.Exception
			Throw ex   'One could so some error processing here can say the udf
		End Try

	End Function

End Class
