' Builds a member with a single certification whose effective date is the only thing that varies.
' It runs the monthly benefit-date calculation against a fixed Today and checks the three dates it
' hands back through ByRef arguments. The test expects the issued period to start at Today and end
' at the month's end, while the printed start is the effective date.
Imports WIC.FoodInstruments
Imports WIC.Windows.FoodInstruments

''' <summary>The benefit dates the check-issuance window gives a participant's first set in a month.</summary>
Public Class BenefitPeriodTests

    ''' <summary>
    ''' The member's certification start and the certification's own start are the same day, so only
    ''' the effective date separates the printed first day from the issued one.
    ''' </summary>
    Private Shared Function MemberCertifiedFrom(effective As Date) As MemberIssuance
        Dim member As New MemberIssuance()
        member.CertStartDate = #3/1/2024#
        member.Certifications = New Certifications()
        Dim certification As New Certification()
        certification.CertificationId = 1
        certification.StartDate = #3/1/2024#
        certification.EffectiveDate = effective
        certification.EndDate = #8/31/2024#
        member.Certifications.Add(certification)
        Return member
    End Function

    <Fact>
    Public Sub AMonthlySetRunsFromTodayToTheMonthsEndAndPrintsFromTheCertificationsStart()
        Dim period As New BenefitDateMonthly(False)
        period.Today = #3/10/2024#
        Dim firstDay, lastDay, printedFirstDay As Date

        period.DetermineBenefitsPeriod(MemberCertifiedFrom(#3/5/2024#), Nothing, True, firstDay, lastDay, printedFirstDay)

        Assert.Equal(#3/10/2024#, firstDay)
        Assert.Equal(#3/31/2024#, lastDay)
        Assert.Equal(#3/5/2024#, printedFirstDay)
    End Sub

End Class
