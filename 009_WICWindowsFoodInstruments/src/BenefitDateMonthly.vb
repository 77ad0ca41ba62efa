Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Utilities

Public Class BenefitDateMonthly
    Inherits BenefitDateBase

    ''' <summary>
    ''' Get the FDTU and LDTU starting with beginning of the month if this is the first set
    ''' or the last set month-end + 1. 
    ''' Find the length of the benefit period to get the desired LDTU. If the desired LDTU occurs in 
    ''' the past, find the first future benefits period that ends on or after Today.
    ''' </summary>
    Public Overrides Function DetermineBenefitsPeriod(ByVal MemberIssuance As MemberIssuance, ByVal MostRecent As FoodInstrumentSetListItem, ByVal isFirstSet As Boolean, ByRef FDTU As Date, ByRef LDTU As Date, ByRef PrintedFDTU As Date) As FISetInfo

        Dim lastSet_LDTU As DateTime
        ' When MostRecent is Nothing, lastSet_LDTU stays Date.MinValue, so expectedFDTU cannot
        ' exceed Today and the Else branch applies.
        Dim periodStartDate As DateTime = GetExpectedFDTU(isFirstSet, MostRecent, MemberIssuance, lastSet_LDTU)

        ' The expectedFDTU is before today or before the last LDTU.  We can't have 
        ' any coverage gaps, so we must set the FDTU to the earliest non-overlapping date
        Dim expectedFDTU As DateTime = lastSet_LDTU.AddDays(1)
        ' A previous set that still runs into the future pushes FDTU to the day after it, so the
        ' two sets never overlap.
        If expectedFDTU > Me.Today Then
            FDTU = Me.MaxDate(expectedFDTU, periodStartDate)
        Else
            FDTU = Me.MaxDate(Me.Today, periodStartDate)
        End If

        ' Ends the day before the same date next month, e.g. a start of Mar 1 gives Mar 31.
        LDTU = periodStartDate.AddMonths(1).AddDays(-1)
        If LDTU < periodStartDate Then LDTU = periodStartDate.AddDays(-1)

        ' Advances whole months until the period covers Today, e.g. start Jan 1 with Today Mar 10
        ' ends at Mar 1 to Mar 31.
        While LDTU < Me.Today
            periodStartDate = periodStartDate.AddMonths(1)
            LDTU = periodStartDate.AddMonths(1).AddDays(-1)
        End While

        While DateDiff(DateInterval.Month, periodStartDate, FDTU) > 1
            periodStartDate = periodStartDate.AddMonths(1)
        End While

        ' The printed date may precede the actual first use day, e.g. period start Mar 1 and FDTU
        ' Mar 10 print Mar 1.
        PrintedFDTU = Me.GetEarlierDate(periodStartDate, FDTU)

        ' AdjustPFDTU replaces the value above. On cancel, FDTU and LDTU have already been
        ' assigned through ByRef.
        If MemberIssuance.GetTrueCertEffectiveDate() <> periodStartDate Then
            PrintedFDTU = Me.AdjustPFDTU(periodStartDate, MemberIssuance)
            If PrintedFDTU = Nothing Then
                mCancelIssuance = True
                Return Nothing
            End If
        End If
        Return New FISetInfo() With {.FDTU = FDTU, .LDTU = LDTU, .PrintedFDTU = PrintedFDTU}
    End Function

    ''' <summary>
    ''' Get the FDTU for most recent set.
    ''' </summary>
    ''' <param name="isFirstSet">True if calculating benefits for the first set</param>
    ''' <param name="MostRecent">Most recent food instrument set listitem</param>
    ''' <param name="MemberIssuance">Member Issuance</param>
    ''' <param name="lastSet_LDTU">LDTU of the most recent food instrument set</param>
    ''' <returns>First Day of Use date</returns>
    Private Function GetExpectedFDTU(ByVal isFirstSet As Boolean, ByVal MostRecent As FoodInstrumentSetListItem, ByVal MemberIssuance As MemberIssuance, ByRef lastSet_LDTU As Date) As Date

        If MostRecent Is Nothing = False Then ' There is a most recent food instrument set
            Dim mostRecent_FDTU As Date = MostRecent.FirstUseDate
            If isFirstSet Then
                ' When processing first set, the FDTU defines the start of the current certification period
                lastSet_LDTU = MemberIssuance.LastcheckLDTU
            Else
                ' Preceding food instruments define the start of the current certification period
                lastSet_LDTU = MostRecent.LastUseDate
            End If

            ' if the lastSet_LDTU is the end of the month, then FDTU is lastSet_LDTU + 1, and start a new month
            If lastSet_LDTU = lastSet_LDTU.LastDayOfMonth Then
                ' A set ending on the month's last day starts the next period the following day;
                ' otherwise the period starts at the first of that LDTU's month, and the caller's
                ' FDTU prevents overlap.
                Return lastSet_LDTU.AddDays(1)
            End If
            Return lastSet_LDTU.FirstDayOfMonth

        Else ' there are no preceding food instruments
            ' With no earlier sets, a first set always starts at the first of the current month.
            If isFirstSet Then
                Return Me.Today.FirstDayOfMonth
            Else
                ' DeliverySystemType is not foodInstrument or the member has no sets
                ' set the LDTU to Today if is the last set. Last set if LDTU = Today.LastDayOfMonth
                If Me.Today = Me.Today.LastDayOfMonth Then
                    Return Me.Today.AddDays(1)
                Else
                    Return Me.Today.FirstDayOfMonth
                End If
            End If
        End If

    End Function

    Public Sub New(ByVal getPromptForPFDTUAdjustment As Boolean)
        MyBase.New(getPromptForPFDTUAdjustment)
    End Sub
End Class
