''' <summary>
''' Message numbers of WIC.Common.ResourceManager.GetString, as the other administration screens
''' pass them: a value must be entered for {Control Label} (10032), a date later than today
''' (10005), the From date after the To date (10012), no log records (20043), data purged (20042).
''' </summary>
Public Enum MessageEnum
    ControlGreaterThanSystemDate = 10005
    ControlGreaterThan = 10012
    ControlNotSet = 10032
    DataPurged = 20042
    NoLogRecordsMessage = 20043
End Enum
