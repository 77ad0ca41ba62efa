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

''' <summary>F1 nutrition education, Add Individual Contact (062 frmEducationContact): once a future date has been refused on
''' leaving the date box, a contact with today's date and no topic discussed is still refused on OK.</summary>
Public Class EducationContactDialogTests
    Inherits ClinicJobTestBase
    Implements IClassFixture(Of StandInServer)

    Public Sub New(server As StandInServer)
        MyBase.New(server)
    End Sub

    <Fact>
    Public Sub AContactWithoutTopicsIsRefusedAfterAFutureDateWasRefused()
        AddHousehold("10000061")
        AddMember("20000061", "10000061", "Ada", Today.AddYears(-25), "P")
        Using window As New WIC.Windows.Participant.frmEducationContact(), clock As New System.Windows.Forms.Timer()
            window.Participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant("20000061")
            window.ContactMethod = "1"
            clock.Interval = 200
            AddHandler clock.Tick, Sub()
                                       For Each open In System.Windows.Forms.Application.OpenForms.Cast(Of System.Windows.Forms.Form)().ToList()
                                           If open IsNot window Then open.Close()
                                       Next
                                   End Sub
            clock.Start()
            window.Show()
            Dim dateBox As Object = window.Controls.Find("uccContactDate", True).Single()
            dateBox.Value = Today.AddDays(3)
            GetType(WIC.Windows.Participant.frmEducationContact).GetMethod("uccContactDate_Validating", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(window, {dateBox, New System.ComponentModel.CancelEventArgs()})
            dateBox.Value = Today
            CType(window.Controls.Find("lstTopicDiscussed", True).Single(), System.Windows.Forms.ListBox).ClearSelected()
            CType(window.Controls.Find("btnOK", True).Single(), System.Windows.Forms.Button).PerformClick()
            clock.Stop()

            Assert.NotEqual(System.Windows.Forms.DialogResult.OK, window.DialogResult)
        End Using
    End Sub

End Class
