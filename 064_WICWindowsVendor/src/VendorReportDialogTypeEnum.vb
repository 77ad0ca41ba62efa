''' <summary>
''' VendorReportDialogTypeEnum
''' </summary>

Public Enum VendorReportDialogTypeEnum

    ''' <summary>With destination and date range.</summary>
    DateRangeWithDestination = 1
    ''' <summary>Vendor report (requires input of date range and vendor name and address and destination.</summary>
    VendorDateRangeWithDestination

End Enum
