Namespace WIC.Common

    Partial Public Class Utilities

#Region " Null values "

        ''' <summary>
        ''' A database value as a trimmed string: DBNull, Nothing and an empty value give "".
        ''' </summary>
        Public Shared Function IsItNull(ByVal value As Object) As String
            If value Is Nothing OrElse value Is System.DBNull.Value Then
                Return ""
            ElseIf CType(value, String) = String.Empty Then
                Return ""
            Else
                Return Trim(CType(value, String))
            End If
        End Function

        ''' <summary>
        ''' A database value, or the default of its type when it is DBNull or Nothing: "" for the
        ''' text types, 0 for the number types and Nothing (an empty date) for ftDate.
        ''' </summary>
        Public Shared Function IsNull(ByVal value As Object, ByVal type As SQLDBTypeEnum) As Object
            If value Is Nothing OrElse value Is System.DBNull.Value Then
                Select Case type
                    Case SQLDBTypeEnum.ftString
                        Return ""
                    Case SQLDBTypeEnum.ftDate
                        Return Nothing
                    Case Else
                        Return 0
                End Select
            End If
            Return value
        End Function

#End Region

#Region " Periods "

        ''' <summary>
        ''' A CCYYMM code moved by the given number of months, e.g. ("202310", 3) gives "202401"
        ''' and ("202403", -4) gives "202311".
        ''' </summary>
        Public Shared Function MonthAddCYM(ByVal yearMonth As String, ByVal months As Integer) As String
            Return GetYearMonth(GetMonthStartDate(yearMonth).AddMonths(months))
        End Function

        ''' <summary>The first day of the month of a CCYYMM code, e.g. "202402" gives 1 Feb 2024.</summary>
        Public Shared Function GetMonthStartDate(ByVal yearMonth As String) As Date
            Return DateSerial(CInt(Left(yearMonth, 4)), CInt(Mid(yearMonth, 5, 2)), 1)
        End Function

        ''' <summary>The first day of the month of a date.</summary>
        Public Shared Function GetMonthStartDate(ByVal value As Date) As Date
            Return DateSerial(value.Year, value.Month, 1)
        End Function

        ''' <summary>The last day of the month of a date, e.g. 10 Feb 2024 gives 29 Feb 2024.</summary>
        Public Shared Function GetMonthEndDate(ByVal value As Date) As Date
            Return DateSerial(value.Year, value.Month + 1, 0)
        End Function

        ''' <summary>A date string moved by the given number of days, as a date string.</summary>
        Public Shared Function ChangeDateByX(ByVal value As String, ByVal days As Integer) As String
            Return CStr(DateAdd(DateInterval.Day, days, CDate(value)))
        End Function

        ''' <summary>
        ''' The federal fiscal year of today, named by the year it ends in: October 2023 to
        ''' September 2024 is 2024.
        ''' </summary>
        Public Shared Function GetCurrentFiscalYear() As Integer
            If Today.Month >= 10 Then
                Return Today.Year + 1
            End If
            Return Today.Year
        End Function

        ''' <summary>
        ''' The start of the year that holds the CCYYMM month, for a year that starts on the month
        ''' and day of yearStartDate: with a start of 1 Oct, "202403" gives 1 Oct 2023 and
        ''' "202411" gives 1 Oct 2024.
        ''' </summary>
        Private Shared Function GetYearStart(ByVal yearStartDate As Date, ByVal yearMonth As String) As Date
            Dim month As Date = GetMonthStartDate(yearMonth)
            Dim start As Date = DateSerial(month.Year, yearStartDate.Month, yearStartDate.Day)
            If month < DateSerial(month.Year, yearStartDate.Month, 1) Then
                start = start.AddYears(-1)
            End If
            Return start
        End Function

        ''' <summary>
        ''' The start date (MM/dd/yyyy) of the federal fiscal year that holds the CCYYMM month. The
        ''' month and day come from process control's federal year start date.
        ''' </summary>
        Public Shared Function DetermineFedStartDate(ByVal federalYearStartDate As Date, ByVal yearMonth As String) As String
            Return GetYearStart(federalYearStartDate, yearMonth).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' The start month (CCYYMM) of the federal fiscal year that holds the CCYYMM month, e.g.
        ''' ("10/01/2023", "202403") gives "202310".
        ''' </summary>
        Public Shared Function DetermineFedStartCCYYMM(ByVal federalYearStartDate As Date, ByVal yearMonth As String) As String
            Return GetYearMonth(GetYearStart(federalYearStartDate, yearMonth))
        End Function

        ''' <summary>
        ''' The stop date (MM/dd/yyyy) of the federal fiscal year that holds the CCYYMM month: one
        ''' year after its start, less a day. The federal stop date gives the length of the year.
        ''' </summary>
        Public Shared Function DetermineFedStopDate(ByVal federalYearStopDate As Date, ByVal yearMonth As String) As String
            Dim start As Date = GetYearStart(federalYearStopDate.AddDays(1), yearMonth)
            Return start.AddYears(1).AddDays(-1).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' The last month (CCYYMM) of the federal fiscal year that starts on the given date, e.g.
        ''' "10/01/2023" gives "202409".
        ''' </summary>
        Public Shared Function DetermineFedStopCCYYMM(ByVal federalYearStartDate As Date) As String
            Return GetYearMonth(federalYearStartDate.AddMonths(11))
        End Function

        ''' <summary>
        ''' The start date (MM/dd/yyyy) of the calendar year that holds the CCYYMM month, from
        ''' process control's calendar year start date.
        ''' </summary>
        Public Shared Function DetermineCalStartDate(ByVal calendarYearStartDate As Date, ByVal yearMonth As String) As String
            Return GetYearStart(calendarYearStartDate, yearMonth).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>The first month (CCYYMM) of the calendar year of a date, e.g. 31 Mar 2024 gives "202401".</summary>
        Public Shared Function DetermineCalStartCCYYMM(ByVal value As Date) As String
            Return CStr(value.Year) & "01"
        End Function

        ''' <summary>
        ''' The start date (MM/dd/yyyy) of the state fiscal year that holds the CCYYMM month, from
        ''' process control's state year start date.
        ''' </summary>
        Public Shared Function DetermineStateStartDate(ByVal stateYearStartDate As Date, ByVal yearMonth As String) As String
            Return GetYearStart(stateYearStartDate, yearMonth).ToString("MM/dd/yyyy", System.Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' The start month (CCYYMM) of the state fiscal year that holds the CCYYMM month, e.g.
        ''' with a July start, "200801" gives "200707".
        ''' </summary>
        Public Shared Function DetermineStateStart_CCYYMM(ByVal stateYearStartDate As Date, ByVal yearMonth As String) As String
            Return GetYearMonth(GetYearStart(stateYearStartDate, yearMonth))
        End Function

#End Region

    End Class

End Namespace
