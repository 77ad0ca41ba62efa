' Three report types valued 0 to 2; the later names are aliases, so Detail equals Details.
Imports WIC.Windows.Common
Namespace Global.WIC.Windows.Common
Public Enum ReportTypeEnum
    rtDetail
    rtSummary
    rtBoth
    Both = rtBoth
    Detail = rtDetail
    Details = rtDetail
    Summary = rtSummary
End Enum
End Namespace
