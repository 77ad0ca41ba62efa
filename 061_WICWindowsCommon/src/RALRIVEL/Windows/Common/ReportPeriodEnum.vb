' Five report periods, valued 0 through 4 by declaration order.
Imports WIC.Windows.Common
Namespace Global.WIC.Windows.Common
Public Enum ReportPeriodEnum
    yearly
    quarterly
    FirstHalf
    AnnualPreliminary
    AnnualFinal
End Enum
End Namespace
