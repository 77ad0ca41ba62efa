Imports System.Windows.Forms

''' <summary>F1 referrals: the program picked in 062's referral programs tree is the one handed on.</summary>
Public Class ReferralProgramsViewTests

    <Fact>
    Public Sub PickingFoodBankHandsOnFoodBankNotAnotherProgramOfTheSameLevel()
        Using form As New Form(), view As New WIC.Windows.Participant.ctlReferralProgramsView()
            view.ReferralItems = New WIC.Participant.ReferralItems()
            view.ReferralItems.Add(New WIC.Participant.ReferralItem With {.ProgramLevel = "S", .StateProgramId = 2, .ProgramName = "Immunization clinic"})
            view.ReferralItems.Add(New WIC.Participant.ReferralItem With {.ProgramLevel = "S", .StateProgramId = 1, .ProgramName = "Food bank"})
            form.Controls.Add(view)
            form.Show()
            view.UpdateNodes()
            Dim picked As WIC.Participant.ReferralItem = Nothing
            AddHandler view.Program_Selected, Sub(item) picked = item

            view.tvReferrals.SelectedNode = view.tvReferrals.Nodes(0).Nodes.Cast(Of WIC.Windows.Participant.ProgramTreeNode)().First(Function(n) n.Text = "Food bank")

            Assert.Equal(1, picked.StateProgramId)
        End Using
    End Sub

    ''' <summary>The participant read back from a Referrals tab not yet shown (062 ctlReferrals, before its Load, as on
    ''' a folder tab never opened) keeps her other program contacts (the tab's blank values cleared them).</summary>
    <Fact>
    Public Sub AReferralsTabNotYetShownLeavesTheParticipantsProgramContacts()
        Using referrals As New WIC.Windows.Participant.ctlReferrals()
            Dim participant As New WIC.Participant.Participant()
            participant.OtherProgramContacts = New WIC.Participant.OtherProgramContacts()
            referrals.Participant = participant

            Assert.NotNull(referrals.Participant.OtherProgramContacts)
        End Using
    End Sub

End Class
