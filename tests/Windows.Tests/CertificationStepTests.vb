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

End Class
