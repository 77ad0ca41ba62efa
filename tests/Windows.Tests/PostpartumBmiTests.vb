Imports System.Windows.Forms

''' <summary>P12, certifying a postpartum woman: the postpartum BMI of 062's Health Information page reads the
''' postpartum page's LMP Start Date (it read the pregnancy page's, which a postpartum woman leaves empty: leaving Weight
''' at Delivery ended the guided script on 'Conversion from type DBNull to type Date').</summary>
Public Class PostpartumBmiTests

    <Fact>
    Public Sub ThePostpartumBmiTakesThePostpartumLmpStartDate()
        Using page As New WIC.Windows.Participant.ctlHealthInformation()
            Dim participant As New WIC.Participant.Participant()
            participant.Member = New WIC.Participant.Member()
            participant.Member.DateOfBirth = #3/14/1995#
            participant.AnthropContacts = New WIC.Participant.AnthropContacts()
            page.Participant = participant
            CType(page.Controls.Find("uccLMPStartDatePostpartum", True).Single(), WIC.Windows.Common.CalendarControl).Value = #2/15/2026#
            page.Controls.Find("umeWeightGained", True).Single().Text = "25"
            page.Controls.Find("umeWeightAtDelivery", True).Single().Text = "175"

            page.CalculateBMIPP()

            Assert.Equal("", page.Controls.Find("lblBMIValuePP", True).Single().Text)
        End Using
    End Sub

    ''' <summary>With the postpartum LMP Start Date empty (the pregnancy page's filled) the BMI stays blank;
    ''' it ended on 'Conversion from type DBNull to type Date'.</summary>
    <Fact>
    Public Sub AnEmptyPostpartumLmpStartDateLeavesTheBmiBlank()
        Using page As New WIC.Windows.Participant.ctlHealthInformation()
            Dim participant As New WIC.Participant.Participant()
            participant.Member = New WIC.Participant.Member()
            participant.Member.DateOfBirth = #3/14/1995#
            participant.AnthropContacts = New WIC.Participant.AnthropContacts()
            page.Participant = participant
            CType(page.Controls.Find("uccLMPStartDate", True).Single(), WIC.Windows.Common.CalendarControl).Value = #2/15/2026#
            CType(page.Controls.Find("uccLMPStartDatePostpartum", True).Single(), WIC.Windows.Common.CalendarControl).Value = DBNull.Value
            page.Controls.Find("umeWeightGained", True).Single().Text = "25"
            page.Controls.Find("umeWeightAtDelivery", True).Single().Text = "175"

            page.CalculateBMIPP()

            Assert.Equal("", page.Controls.Find("lblBMIValuePP", True).Single().Text)
        End Using
    End Sub

End Class
