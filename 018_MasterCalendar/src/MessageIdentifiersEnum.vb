''' <summary>
''' Messages of the master calendar window; each value is the number of the message text that
''' WIC.Common.ResourceManager.GetString returns.
''' </summary>
Public Enum MessageIdentifiersEnum
    bizRuleDoNotAllowManualScheduleChanges = 20091
    bizRuleEdnClassesDefinedOnBusinessDaysOnly = 20092
    bizRuleCannotEditOrDefinePreviousDates = 10191
End Enum
