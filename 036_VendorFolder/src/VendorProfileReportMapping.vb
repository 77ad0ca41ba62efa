' Builds a fixed table mapping that pairs uppercase report field names with property names for
' vendor profile list items. The constructor first passes two table-level names to the
' TTXTableMapping base constructor. It then fills the inherited TTXFieldMappings property with an
' array of TTXFieldMapping objects, each built from a report field name followed by a property
' name. The class declares no other members or state, so all use of these pairs happens in the
' base class or its callers. Adding a report field means adding one more pair to the array.
Imports WIC.Reporting

''' <summary>
''' Maps every VendorProfileListItem property the profile report shows.
''' </summary>
Public Class VendorProfileReportMapping
   Inherits WIC.Reporting.TTXTableMapping

   ''' <summary>
   ''' Takes no arguments, so every instance carries the same mapping. Each call evaluates the array
   ''' expression again and gets its own new array, so instances do not share one array.
   ''' </summary>
   Public Sub New()
      ' Visual Basic requires MyBase.New as the first statement, so the base constructor runs
      ' before the array assignment below. That assignment sets TTXFieldMappings and replaces any
      ' value the base constructor may have given it. Both table-level names and every field pair
      ' are plain string literals. A misspelled name or a renamed property on the item type
      ' compiles without error and shows up only when the mapping is used, so both sides of each
      ' pair must be kept in step by hand.
      MyBase.New("VendorProfile", "VendorProfileListItem")
      ' Some report names differ from their property names and are easy to misalign. CREATEDTTM
      ' maps to StoreHoursCreateDate, while other mappings use CreateDate. CREATEUSERID maps to
      ' UserId and NAME to UserName. CENSUSTRACT maps to CensusTractNumber, and FOLLOWUPSANCTIONS
      ' to FASanctions. Store hours come as separate open and close fields for each day, seven
      ' pairs in all. Entries run alphabetically by report name except MILKWHOLESALER, which is
      ' last.
      Me.TTXFieldMappings = New TTXFieldMapping() { _
           New TTXFieldMapping("ACCOUNTNUMBER", "AccountNumber"), _
           New TTXFieldMapping("ANNUALFOODSALES", "AnnualFoodSales"), _
           New TTXFieldMapping("ANNUALGROSSSALES", "AnnualGrossSales"), _
           New TTXFieldMapping("ANNUALNONFOODSALES", "AnnualNonFoodSales"), _
           New TTXFieldMapping("AUTHORIZEDAGENTFIRSTNAME", "AuthorizedAgentFirstName"), _
           New TTXFieldMapping("AUTHORIZEDAGENTLASTNAME", "AuthorizedAgentLastName"), _
           New TTXFieldMapping("BANKNAME", "BankName"), _
           New TTXFieldMapping("BANKTRANSITNUMBER", "BankTransitNumber"), _
           New TTXFieldMapping("CASHIERS", "Cashiers"), _
           New TTXFieldMapping("CENSUSTRACT", "CensusTractNumber"), _
           New TTXFieldMapping("CHECKOUTREGISTERS", "CheckOutRegisters"), _
           New TTXFieldMapping("CONTRACTSTARTDATE", "ContractStartDate"), _
           New TTXFieldMapping("COUNTY", "County"), _
           New TTXFieldMapping("CREATEDTTM", "StoreHoursCreateDate"), _
           New TTXFieldMapping("CREATEUSERID", "UserId"), _
           New TTXFieldMapping("DATEINITCONTRACT", "ContractEnrolledDate"), _
           New TTXFieldMapping("DIRECTIONS", "DirectionsToStore"), _
           New TTXFieldMapping("ELECTRONICSCANNERS", "HasElectronicScanner"), _
           New TTXFieldMapping("EMAILADDRESS", "EmailAddress"), _
           New TTXFieldMapping("EVENTSANCTIONS", "EventSanctions"), _
           New TTXFieldMapping("FAXNBR", "FaxNumber"), _
           New TTXFieldMapping("FEDERALTAXNUMBER", "FederalTaxNumber"), _
           New TTXFieldMapping("FOLLOWUPSANCTIONS", "FASanctions"), _
           New TTXFieldMapping("FORMULAWHOLESALER", "FormulaWholesalerName"), _
           New TTXFieldMapping("FRIDAYCLOSE", "FridayClose"), _
           New TTXFieldMapping("FRIDAYOPEN", "FridayOpen"), _
           New TTXFieldMapping("GROCERYSUPPLIER", "GrocerySupplierName"), _
           New TTXFieldMapping("KOSHERVALUE", "KosherFoods"), _
           New TTXFieldMapping("MAILINGADDRESS1", "MailingAddress1"), _
           New TTXFieldMapping("MAILINGADDRESS2", "MailingAddress2"), _
           New TTXFieldMapping("MAILINGCITY", "MailingCity"), _
           New TTXFieldMapping("MAILINGSTATECD", "MailingStateCode"), _
           New TTXFieldMapping("MAILINGZIPCODE", "MailingZipCode"), _
           New TTXFieldMapping("MONDAYCLOSE", "MondayClose"), _
           New TTXFieldMapping("MONDAYOPEN", "MondayOpen"), _
           New TTXFieldMapping("NAME", "UserName"), _
           New TTXFieldMapping("OTHERWICPROGRAMS", "OtherWicPrograms"), _
           New TTXFieldMapping("OWNERTYPE", "OwnerTypeDesc"), _
           New TTXFieldMapping("PEERGROUPDESCRIPTION", "PeerGroupDescription"), _
           New TTXFieldMapping("PHARMACYWHOLESALER", "PharmacyWholesalerName"), _
           New TTXFieldMapping("PHYSICALADDRESS1", "PhysicalAddress1"), _
           New TTXFieldMapping("PHYSICALADDRESS2", "PhysicalAddress2"), _
           New TTXFieldMapping("PHYSICALCITY", "PhysicalCity"), _
           New TTXFieldMapping("PHYSICALSTATECD", "PhysicalStateCode"), _
           New TTXFieldMapping("PHYSICALZIPCODE", "PhysicalZipCode"), _
           New TTXFieldMapping("SATURDAYCLOSE", "SaturdayClose"), _
           New TTXFieldMapping("SATURDAYOPEN", "SaturdayOpen"), _
           New TTXFieldMapping("SHAREDCLINICS", "SharedClinics"), _
           New TTXFieldMapping("SQUAREFOOTAGE", "SquareFootage"), _
           New TTXFieldMapping("STAMPNUMBER", "StampNumber"), _
           New TTXFieldMapping("STATESALESTAXNUMBER", "StateSalesTaxNumber"), _
           New TTXFieldMapping("STORETYPE", "StoreTypeName"), _
           New TTXFieldMapping("SUNDAYCLOSE", "SundayClose"), _
           New TTXFieldMapping("SUNDAYOPEN", "SundayOpen"), _
           New TTXFieldMapping("TELEPHONE", "Telephone"), _
           New TTXFieldMapping("THURSDAYCLOSE", "ThursdayClose"), _
           New TTXFieldMapping("THURSDAYOPEN", "ThursdayOpen"), _
           New TTXFieldMapping("TRADENAME", "TradeName"), _
           New TTXFieldMapping("TUESDAYCLOSE", "TuesdayClose"), _
           New TTXFieldMapping("TUESDAYOPEN", "TuesdayOpen"), _
           New TTXFieldMapping("UPDATERECORD", "UpdateRecordCode"), _
           New TTXFieldMapping("VENDORID", "VendorId"), _
           New TTXFieldMapping("VENDORSTATUS", "VendorStatus"), _
           New TTXFieldMapping("WEDNESDAYCLOSE", "WednesdayClose"), _
           New TTXFieldMapping("WEDNESDAYOPEN", "WednesdayOpen"), _
           New TTXFieldMapping("WICCONTACTFIRSTNAME", "WicContactFirstName"), _
           New TTXFieldMapping("WICCONTACTLASTNAME", "WicContactLastName"), _
           New TTXFieldMapping("MILKWHOLESALER", "MilkWholesalerName")}

   End Sub
End Class
