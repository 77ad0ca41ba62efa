' Groups three schedule settings objects (business days, holidays and business hours) into one
' container exposed through plain get/set properties. No defaults are set, so each property is
' Nothing until assigned, and nothing here checks that the three agree.
Namespace WIC.Calendar
Public Class ScheduleMasters
#Region " Attributes "
    Private mBusinessDays As BusinessDays
    Private mHolidays As Holidays
    Private mBusinessHours As BusinessHours
#End Region

#Region " Properties "
    Public Property BusinessDays As BusinessDays
        Get
            Return mBusinessDays
        End Get
        Set(Byval Value as BusinessDays)
            mBusinessDays = Value
        End Set
    End Property

    Public Property Holidays As Holidays
        Get
            Return mHolidays
        End Get
        Set(Byval Value as Holidays)
            mHolidays = Value
        End Set
    End Property

    Public Property BusinessHours As BusinessHours
        Get
            Return mBusinessHours
        End Get
        Set(Byval Value as BusinessHours)
            mBusinessHours = Value
        End Set
    End Property
#End Region

End Class
End Namespace
