''' <summary>F1 nutrition education: an individual contact lists the shipped topics of the member's WIC category.</summary>
Public Class NutritionEducationTopicsTests
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        server.UseAsLocalDatabase()
    End Sub

    <Fact>
    Public Sub AnIndividualContactForAPregnantWomanListsTopics()
        ' As 062 frmEducationContact filters the topics for a primary (individual) contact.
        Dim filters As New Filters
        filters.Add(New Filter("MethodCode", OperatorType.Equal, "1"), ComparerType.Last)
        filters.Add(New Filter("TypeCode", OperatorType.Equal, "1"), ComparerType.Last)
        filters.Add(New Filter("IsActive", OperatorType.Equal, True), ComparerType.Last)
        filters.Add(New Filter("WicStatus", OperatorType.Equal, "P"), ComparerType.Last)

        Dim topics As WIC.Participant.EducationTopics = New WIC.Participant.ParticipantManager().GetEducationTopics().Search(filters)

        Assert.Equal(2, topics.Count)
    End Sub

End Class
