''' <summary>F4: the guided scripts' step window (045 frmCertificationStep), widened by Mono's font scale and then sized to its
''' step control, keeps its footer buttons inside it.</summary>
Public Class CertificationStepTests

    <Fact>
    Public Sub TheFooterButtonsStayInsideTheWindowSizedToItsStep()
        Using stepWindow As New WIC.CertGuidedScript.frmCertificationStep()
            stepWindow.Scale(New System.Drawing.SizeF(1.28F, 1.0F))
            stepWindow.Width = 741
            Dim cancel As System.Windows.Forms.Control = stepWindow.Controls.Find("btnCancel", True)(0)
            Assert.InRange(cancel.Right, 1, cancel.Parent.ClientSize.Width)
        End Using
    End Sub

    ''' <summary>Cancel (or the close box) on a step with OK and Cancel (Demographics, Health Info, Referrals) reaches
    ''' the guided script as Cancel: the step's closing no longer turns it into OK, which the script took as a completed step.</summary>
    <Fact>
    Public Sub ACancelledDemographicsStepClosesWithCancel()
        Using stepWindow As New WIC.CertGuidedScript.frmCertificationStep()
            stepWindow.CertificationStep = WIC.Participant.CertificationStepTypeEnum.Demographics
            stepWindow.DialogResult = System.Windows.Forms.DialogResult.Cancel
            GetType(System.Windows.Forms.Form).GetMethod("OnFormClosed", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(stepWindow, {New System.Windows.Forms.FormClosedEventArgs(System.Windows.Forms.CloseReason.UserClosing)})
            Assert.Equal(System.Windows.Forms.DialogResult.Cancel, stepWindow.DialogResult)
        End Using
    End Sub

End Class
