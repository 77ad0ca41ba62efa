Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Risk Factors"

    ''' <summary>
    ''' Risk factor 135 (inadequate growth): True when the weight gained between the second most recent and the
    ''' most recent measurement is below the expected minimum for that time. The minimum gain per month is, by the
    ''' child's whole months of age at the recent measurement, InfantChildLowerLimit1Month (first month) to
    ''' InfantChildLowerLimit6Month (sixth month) ounces, and WeightGainPerMonth ounces from six months on; it is
    ''' prorated to the days between the two measurements (a month being 30.4375 days). Without an earlier
    ''' measurement, or with both on the same day, the growth cannot be judged and the result is False.
    ''' </summary>
    Private Function EvaluateRF135(ByVal recentContact As AnthropContact, ByVal participant As Participant) As Boolean
        Dim previousContact As AnthropContact = participant.AnthropContacts.GetSecondMostRecentAnthropcontact()
        If recentContact Is Nothing OrElse previousContact Is Nothing Then Return False

        Dim days As Double = (recentContact.MeasurementDate.Date - previousContact.MeasurementDate.Date).TotalDays
        If days <= 0 Then Return False

        Dim gainInOunces As Integer = (recentContact.WeightPounds * OnePoundInOunces + recentContact.WeightOunces) - _
                                      (previousContact.WeightPounds * OnePoundInOunces + previousContact.WeightOunces)

        Dim lowerLimitPerMonth As Integer
        Select Case WIC.Common.Utilities.MonthDiff(participant.Member.DateOfBirth, recentContact.MeasurementDate)
            Case Is < 1
                lowerLimitPerMonth = InfantChildLowerLimit1Month
            Case 1
                lowerLimitPerMonth = InfantChildLowerLimit2Month
            Case 2
                lowerLimitPerMonth = InfantChildLowerLimit3Month
            Case 3
                lowerLimitPerMonth = InfantChildLowerLimit4Month
            Case 4
                lowerLimitPerMonth = InfantChildLowerLimit5Month
            Case 5
                lowerLimitPerMonth = InfantChildLowerLimit6Month
            Case Else
                lowerLimitPerMonth = WeightGainPerMonth
        End Select

        Return gainInOunces < lowerLimitPerMonth * days / 30.4375
    End Function

#End Region

End Class
