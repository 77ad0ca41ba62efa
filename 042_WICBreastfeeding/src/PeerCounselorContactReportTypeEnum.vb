''' <summary>
''' Picks the contact report kind; the last two names equal PrenatalContact.
''' </summary>
Public Enum PeerCounselorContactReportTypeEnum
	BreastfeedingContact = 0
	PrenatalContact = 1
	WIC_Participants = PrenatalContact
	PrenatalWomenPeerCounselorReferralReport = PrenatalContact
End Enum
