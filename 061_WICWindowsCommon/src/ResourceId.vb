''' <summary>
''' Message numbers of WIC.Common.ResourceManager checked by the food instrument redemption dialog.
''' </summary>
Public Enum ResourceId
    ''' <summary>"A valid value must be selected in the {Control Label} field."</summary>
    InvalidControlValue_10041 = 10041
    ''' <summary>"Please enter a value for {Control Label}."</summary>
    PleaseEnterValue_10024 = 10024
    ''' <summary>"The Month and Year must not be later than the current month."</summary>
    CannedReportMonthMustLessOrEqualCurrentMonth_10424 = 10424
    ''' <summary>"The Year must be less than or equal to the current year."</summary>
    DateMustLessThanToday_10443 = 10443
    ''' <summary>"The year must be between 1900 and the current year."</summary>
    YearLessThanFormatValue_10478 = 10478
End Enum
