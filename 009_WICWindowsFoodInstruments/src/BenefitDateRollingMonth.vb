Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Utilities
Imports DRALENIA.BPDS

Public Class BenefitDateRollingMonth
    Inherits BenefitDateBase

    ''' <summary>
    ''' Find the length of the benefit period to get the desired LDTU. If the desired LDTU occurs in 
    ''' the past, find the first future benefits period that ends on or after Today.
    ''' </summary>
    Public Overrides Function DetermineBenefitsPeriod(ByVal MemberIssuance As MemberIssuance, ByVal MostRecent As FoodInstrumentSetListItem, ByVal isFirstSet As Boolean, ByRef FDTU As Date, ByRef LDTU As Date, ByRef PrintedFDTU As Date) As FISetInfo
        Dim periodStartDate As DateTime
        If MostRecent Is Nothing = False Then
            periodStartDate = GetExpectedFDTUFromMostRecent(isFirstSet, MostRecent, MemberIssuance)
        Else
            periodStartDate = GetExpectedFDTUFromMemberRecord(isFirstSet, MostRecent, MemberIssuance)
        End If

        ' FDTU is never earlier than Today. Unlike the calendar-month rule, the previous set's
        ' LDTU is not compared here.
        FDTU = Me.MaxDate(Me.Today, periodStartDate)
        ' Rolling period, e.g. a start of Mar 15 gives Apr 14.
        LDTU = periodStartDate.AddMonths(1).AddDays(-1)
        While LDTU < Me.Today
            ' AddMonths clamps to month length, so the day can drift down, e.g. Jan 31 becomes Feb
            ' 28 and then Mar 28.
            periodStartDate = periodStartDate.AddMonths(1)
            LDTU = periodStartDate.AddMonths(1).AddDays(-1)
        End While

        While DateDiff(DateInterval.Month, periodStartDate, FDTU) > 1
            periodStartDate = periodStartDate.AddMonths(1)
        End While

        PrintedFDTU = Me.GetEarlierDate(periodStartDate, FDTU)

        If MemberIssuance.GetTrueCertEffectiveDate() <> periodStartDate Then
            PrintedFDTU = Me.AdjustPFDTU(periodStartDate, MemberIssuance)
            If PrintedFDTU = Nothing Then
                mCancelIssuance = True
                Return Nothing
            End If
        End If
        Return New FISetInfo() With {.FDTU = FDTU, .LDTU = LDTU, .PrintedFDTU = PrintedFDTU}
    End Function

    Private Function GetExpectedFDTUFromMemberRecord(ByVal isFirstSet As Boolean, ByVal MostRecent As FoodInstrumentSetListItem, ByVal MI As MemberIssuance) As Date
        ' No recorded LDTU means the period starts today.
        If MI.LastcheckLDTU = Nothing Then
            Return Me.Today
        End If

        ' E.g. LastcheckLDTU Apr 14 gives FDTU Mar 15 and LDTU Apr 15. LDTU is the value returned
        ' as the period start.
        Dim FDTU As Date = (MI.LastcheckLDTU.AddDays(1)).AddMonths(-1)
        Dim LDTU As Date = FDTU.AddMonths(1)

        ' A start already past moves up to at least the cert effective date. This applies only if
        ' there is no previous cert end date, or that end date is more than 36 days before Today.
        If LDTU < Me.Today Then
            Dim certEndDate As Date = MI.GetPreviousCertEndDate()
            If certEndDate = Nothing OrElse (certEndDate.AddDays(36) < Me.Today) Then
                LDTU = Me.MaxDate(MI.GetTrueCertEffectiveDate(), LDTU)
            End If
        ElseIf FDTU < MI.GetTrueCertEffectiveDate() Then
            LDTU = Me.Today
        End If
        Return LDTU
    End Function

    Private Function GetExpectedFDTUFromMostRecent(ByVal isFirstSet As Boolean, ByVal MostRecent As FoodInstrumentSetListItem, ByVal MI As MemberIssuance) As Date
        Dim MostRecent_FDTU As Date = MostRecent.FirstUseDate
        If MostRecent_FDTU = Nothing Then
            ' E.g. LastUseDate Apr 14 gives a derived FDTU of Mar 15.
            MostRecent_FDTU = MostRecent.LastUseDate.AddMonths(-1).AddDays(1)
        End If
        Dim lastSet_LDTU As Date
        If isFirstSet Then
            lastSet_LDTU = MI.LastcheckLDTU
        Else
            lastSet_LDTU = MostRecent.LastUseDate
        End If

        Dim pfdtu As Date = MostRecent.PrintedFDTU
        If (lastSet_LDTU - MostRecent.PrintedFDTU).Days < 30 AndAlso MostRecent.PrintedFDTU = MI.GetTrueCertEffectiveDate() Then
            ' If the most recent Food Instrument Set does not span a full calendar month, then check as if its PFDTU is the prior month.
            Dim newPFDTU As Date = lastSet_LDTU.AddMonths(-1).AddDays(1)
            If PFDTUIsWithinACert(newPFDTU, MI) Then pfdtu = newPFDTU
        End If

        Dim expectedFDTU As Date = MostRecent_FDTU.AddMonths(1)
        ' When there is no last LDTU, the next period starts exactly one month after the most
        ' recent FDTU.
        If lastSet_LDTU <> Nothing Then
            Dim expectedLDTU As Date = MostRecent_FDTU.AddMonths(1).AddDays(-1)

            ' A set covering a full rolling month starts the next period one month after its FDTU.
            If lastSet_LDTU >= expectedLDTU Then
                ' Last set FDTU rolls to next month regardless of LDTU
                Return expectedFDTU
            Else
                ' A short set that has already started is followed on the next day, so coverage
                ' has no gap.
                If MostRecent_FDTU <= Me.Today Then
                    ' The expectedFDTU is before today.  We can't have any coverage gaps,
                    ' so we must set the FDTU to the earliest non-overlapping date
                    expectedFDTU = lastSet_LDTU.AddDays(1)
                    If DateDiff(DateInterval.Month, MostRecent.PrintedFDTU, expectedFDTU) > 1 Then
                        expectedFDTU = expectedFDTU.FirstDayOfMonth.AddDays(-1)
                    End If
                ElseIf lastSet_LDTU.AddDays(30) > Me.Today Then
                    ' We can allow a one month gap without issuing for today.
                    expectedFDTU = lastSet_LDTU.AddDays(1)
                    If DateDiff(DateInterval.Month, MostRecent_FDTU, expectedFDTU) > 1 Then
                        expectedFDTU = expectedFDTU.FirstDayOfMonth.AddDays(-1)
                    End If
                End If
            End If
        End If
        Return expectedFDTU
    End Function


    ''' <summary>
    ''' Calculate the printed FDTU based on LDTU for use when FoodInstrumentSetListItems do not exist.
    ''' </summary>
    ''' <param name="LDTU">LDTU</param>
    ''' <returns>PDTFU</returns>
    Public Function CalculatePFDTU(ByVal LDTU As DateTime) As Date
        Dim printedFDTU As Date = Nothing

        ' 30 days back when the previous month has 31 days, e.g. LDTU Jan 14 gives Dec 15. March
        ' uses 30 in years divisible by 4 and 29 otherwise. All other months use 29, e.g. May 14
        ' gives Apr 15.
        Select Case LDTU.Month
            Case 1, 2, 4, 6, 8, 9, 11
                printedFDTU = LDTU.AddDays(-30)
            Case 3
                If LDTU.Year Mod 4 = 0 Then
                    printedFDTU = LDTU.AddDays(-30)
                Else
                    printedFDTU = LDTU.AddDays(-29)
                End If
            Case Else
                printedFDTU = LDTU.AddDays(-29)
        End Select
        Return printedFDTU
    End Function

    Public Sub New(ByVal getPromptForPFDTUAdjustment As Boolean)
        MyBase.New(getPromptForPFDTUAdjustment)
    End Sub
End Class
