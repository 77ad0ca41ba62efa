''' <summary>F2 Health Information of an infant (062 ctlHealthInformation): the right-hand labels of the Feeding Information
''' group are each taller than a line of their font (Mono draws no line taller than its label: at 13 pixels none showed,
''' so "Date Supplemental Feeding Began", which OK asks for, had no label beside its field).</summary>
Public Class FeedingLabelsTests

    <Fact>
    Public Sub TheFeedingDateLabelsHoldALineOfTheirText()
        Using page As New WIC.Windows.Participant.ctlHealthInformation()
            Dim group = page.Controls.Find("grpFeedingInfo", True).Single()
            Dim dateLabels = group.Controls.OfType(Of System.Windows.Forms.Label)().Where(Function(l) l.Left = 444).OrderBy(Function(l) l.Top).ToList()

            Assert.Equal(6, dateLabels.Count)
            Assert.All(dateLabels, Sub(l) Assert.True(l.Height > l.Font.Height, l.Text))
        End Using
    End Sub

End Class
