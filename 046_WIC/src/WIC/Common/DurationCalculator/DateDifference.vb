' Works out the calendar gap between two dates, taken in either order, as days plus months. Whole
' years are either reported separately or folded into the month count. The constructor does all
' the arithmetic once: it borrows a month's length when the day of month would go negative and
' carries that borrow into the month and year steps. Results are then read through Years, Months
' and Days, or formatted by ToString.
Imports System.Text

Namespace WIC.Common.DurationCalculator
    Public Class DateDifference
        ''' <summary>
        ''' Days per month, indexed by month minus one. The -1 marks February, whose length the
        ''' constructor picks by leap year.
        ''' </summary>
        Private monthDay() As Integer = {31, -1, 31, 30, 31, 30, 31, 31, 30, 31, 30, 31}
        Private fromDate As Date
        Private toDate As Date
        Private year As Integer
        Private month As Integer
        Private day As Integer
        Private mGetYears As Boolean

        Public ReadOnly Property Years() As Integer
            Get
                Return year
            End Get
        End Property

        Public ReadOnly Property Months() As Integer
            Get
                Return month
            End Get
        End Property

        Public ReadOnly Property Days() As Integer
            Get
                Return day
            End Get
        End Property

        Public Property GetYears() As Boolean
            Get
                Return mGetYears
            End Get
            Set(ByVal value As Boolean)
                mGetYears = value
            End Set
        End Property


        Public Sub New(ByVal d1 As Date, ByVal d2 As Date, Optional ByVal bGetYears As Boolean = False)
            Dim mnth As Integer = 0

            ' Equal dates count as one day with zero months and years. In that case fromDate,
            ' toDate and GetYears keep their defaults.
            If d1 = d2 Then
                day = 1
            Else
                If d1 > d2 Then
                    fromDate = d2
                    toDate = d1
                Else
                    fromDate = d1
                    toDate = d2
                End If

                'Calcuate Days
                mnth = 0
                ' The borrow uses the length of fromDate's month. For 2023-03-20 to 2024-05-10,
                ' the borrow is 31, giving 10 + (31 - 20) = 21 days and a carry of 1.
                If fromDate.Day > toDate.Day Then mnth = monthDay(fromDate.Month - 1)
                If mnth = -1 Then ' if this month is february
                    If Date.IsLeapYear(fromDate.Year) Then 'if leap year
                        mnth = 29
                    Else
                        mnth = 28
                    End If
                End If

                If mnth <> 0 Then
                    day = toDate.Day + (mnth - fromDate.Day)
                    mnth = 1
                Else
                    day = toDate.Day - fromDate.Day
                End If

                'calculate months
                If fromDate.Month + mnth > toDate.Month Then
                    month = toDate.Month + 12 - (fromDate.Month + mnth)
                    mnth = 1
                Else
                    month = toDate.Month - (fromDate.Month + mnth)
                    mnth = 0
                End If

                GetYears = bGetYears

                'calculate years
                If GetYears Then
                    year = toDate.Year - (fromDate.Year + mnth)
                Else
                    month = month + ((toDate.Year - (fromDate.Year + mnth)) * 12)
                End If


            End If
        End Sub


        ''' <summary>
        ''' Builds text such as "1 year, 1 month, 21 day(s)". Zero parts are omitted, a count of 1
        ''' takes the singular and larger counts the "(s)" form, and the parts are joined with
        ''' commas. An all-zero result gives an empty string.
        ''' </summary>
        Public Overrides Function ToString() As String
            Dim output As New StringBuilder

            Dim dayStr As String = String.Empty
            Dim monthStr As String = String.Empty
            Dim yearStr As String = String.Empty

            'get year string first
            If year > 1 Then
                yearStr = year & " year(s)"
            ElseIf year = 1 Then
                yearStr = year & " year"
            End If

            ' Years are shown only when GetYears is set. VB compares an empty string as equal to
            ' Nothing, so an unset string counts as absent.
            If GetYears And yearStr <> Nothing Then
                output.Append(yearStr)
            End If

            'get month string
            If month > 1 Then
                monthStr = month & " month(s)"
            ElseIf month = 1 Then
                monthStr = month & " month"
            End If

            If monthStr <> Nothing Then
                If output.Length > 0 Then
                    output.Append(", ")
                    output.Append(monthStr)
                Else
                    output.Append(monthStr)
                End If
            End If

            'get day string
            If day > 1 Then
                dayStr = day & " day(s)"
            ElseIf day = 1 Then
                dayStr = day & " day"
            End If

            If dayStr <> Nothing Then
                If output.Length > 0 Then
                    output.Append(", ")
                    output.Append(dayStr)
                Else
                    output.Append(dayStr)
                End If

            End If

            Return output.ToString

        End Function
    End Class
End Namespace
