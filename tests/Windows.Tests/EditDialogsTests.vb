''' <summary>F1/F12: the edit dialogs of height/weight and alerts (062 frmEditHeightWeight, frmEditAlert) run their own designer part.</summary>
Public Class EditDialogsTests

    <Fact>
    Public Sub TheEditDialogsAreMadeByTheirOwnDesignerPart()
        Using hw As New WIC.Windows.Participant.frmEditHeightWeight(), alert As New WIC.Windows.Participant.frmEditAlert()
            Assert.Equal("frmEditHeightWeight", hw.Name)
            Assert.Equal("frmEditAlert", alert.Name)
        End Using
    End Sub

End Class
