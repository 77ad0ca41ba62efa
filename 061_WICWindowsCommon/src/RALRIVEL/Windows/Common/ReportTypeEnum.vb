Imports WIC.Windows.Common
Namespace Global.WIC.Windows.Common
''' <summary>
''' rtDetail is zero, so an unset report type reads as detail.
''' </summary>
Public Enum ReportTypeEnum
    rtDetail
    rtSummary
    rtBoth
End Enum
End Namespace
