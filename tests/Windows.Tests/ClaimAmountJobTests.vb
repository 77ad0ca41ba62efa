Imports System.Windows.Forms

''' <summary>VF2 Event Log > Claim (064 frmClaim): the amount typed in Claim Assessed is shown whole, decimals included.</summary>
Public Class ClaimAmountJobTests

    <Fact>
    Public Sub TheAmountTypedIsShownBesideTheSpinButtons()
        Using claim As New WIC.Windows.Vendor.frmClaim(Nothing, Nothing)
            Dim box As WIC.Windows.Common.UltraNumericEditorControl = CType(claim.Controls.Find("umeClaimAssessed", True).Single(), WIC.Windows.Common.UltraNumericEditorControl)
            box.Text = "75.50"
            box.PerformLayout()

            Dim typed As TextBox = box.Controls.OfType(Of TextBox)().Single()
            Assert.Equal(75.5, CDbl(box.Value))
            Assert.Equal("75.50", typed.Text)
            ' Right-aligned, the text part's right end is what shows: it must not lie under the spin buttons.
            Assert.True(typed.Right <= box.Controls.Cast(Of Control)().Single(Function(c) c IsNot typed).Left)
        End Using
    End Sub

End Class
