''' <summary>
''' Selects which breast pump report to produce. The values run 0 through 5.
''' </summary>
Public Enum BreastpumpReportTypeEnum
	''' <summary>
	''' Each later name is set from one of these six members, so changing a number here also changes
	''' the value of every alias tied to it.
	''' </summary>
	bpBreastpumpIssuance = 0
	bpBreastpumpSupplyIssuance = 1
	bpBreastpumpIssuanceToCounselor = 2
	bpBreastpumpReturnToManufacture = 3
	bpBreastpumpLoanedToLocation = 4
	bpBreastpumpInventory = 5
	''' <summary>
	''' The aliases share values with the members above and compare equal to them, so converting a
	''' value to text may return any name that holds that value.
	''' </summary>
	BreastpumpIssuance = bpBreastpumpIssuance
	BreastPumpIssuanceList = bpBreastpumpIssuance
	BreastfeedingSuppliesIssuance = bpBreastpumpSupplyIssuance
	InventoryClinicQuantity = bpBreastpumpSupplyIssuance
	BreastpumpIssuanceToBFCounselor = bpBreastpumpIssuanceToCounselor
	BreastPumpIssuanceToBreastfeedingCounselorsList = bpBreastpumpIssuanceToCounselor
	BreastpumpReturnedToManufacturer = bpBreastpumpReturnToManufacture
	BreastPumpsReturnedToManufacturer = bpBreastpumpReturnToManufacture
	BreastpumpLoanedLocations = bpBreastpumpLoanedToLocation
	BreastpumpsOnLoanList = bpBreastpumpLoanedToLocation
	''' <summary>
	''' This is the only alias for value 5; values 0 through 4 each have two.
	''' </summary>
	BreastpumpInventory = bpBreastpumpInventory
	
End Enum
