''' <summary>
''' Selects which date decides the reporting period when counting breastfeeding initiations.
''' </summary>
Public Enum BFInitiationReportTypeEnum
	''' <summary>
	''' Report on the count of children with postive RefPG Initiations based on the BirthDate of the Initiation Form.
	''' </summary>
	BFInitiationBirth = 0

	''' <summary>
	''' Report on the count of children with postive RefGP Initiations based on the Certification date of the participant's Benefit Period.
	''' </summary>
	BFInitiationCert = 1
End Enum
