''' <summary>F2: the certification guided script's CPA-determined follow-up dialog (062 frmCPAFollowup) is made with its controls.</summary>
Public Class CpaFollowupTests

    <Fact>
    Public Sub TheFollowupDialogIsMadeWithItsFrequencyListAndButtons()
        Using dialog As New WIC.Windows.Participant.frmCPAFollowup()
            Assert.Equal(4, dialog.Controls.Count)
        End Using
    End Sub

End Class
