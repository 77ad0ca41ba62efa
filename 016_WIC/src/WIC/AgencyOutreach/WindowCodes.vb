Namespace WIC.AgencyOutreach
''' <summary>
''' The icons of the outreach windows, handed to ResourceManager.GetIcon: the outreach window
''' itself, the address-label output and the agency-listing report output.
''' </summary>
Public Enum WindowCodes
    Outreach
    Outreach_Agencies
    OutreachListingReports
End Enum
End Namespace
