''' <summary>
''' Lets the user pick where a report goes: screen, printer or PDF, each with its own radio button.
''' The OutputDestination getter works out its result from which button is checked and stores it in
''' mOutputDestination. It falls back to screen when neither the PDF nor the printer button is
''' checked. The setter, the click handlers and Load only write that field and leave the buttons
''' unchanged.
''' </summary>
Public Class ctlReportDestination
    Inherits System.Windows.Forms.UserControl

    Private mOutputDestination As Reporting.OutputDestination

    Public Property OutputDestination() As Reporting.OutputDestination
        Get
            If rdoSaveAsPDF.Checked Then
                mOutputDestination = WIC.Reporting.OutputDestination.wicPdf
            ElseIf rdoSendToPrinter.Checked Then
                mOutputDestination = WIC.Reporting.OutputDestination.wicPrint
            Else
                mOutputDestination = WIC.Reporting.OutputDestination.wicScreen
            End If
            ' The checked buttons always win, so a value assigned through the setter is replaced
            ' on the next read.
            Return mOutputDestination
        End Get
        Set(ByVal Value As Reporting.OutputDestination)
            mOutputDestination = Value
        End Set
    End Property

    Private Sub rdoDisplayOnScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoDisplayOnScreen.Click
        OutputDestination = WIC.Reporting.OutputDestination.wicScreen
    End Sub

    Private Sub rdoSendToPrinter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSendToPrinter.Click
        OutputDestination = WIC.Reporting.OutputDestination.wicPrint
    End Sub

    Private Sub rdoSaveAsPDF_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoSaveAsPDF.Click
        OutputDestination = WIC.Reporting.OutputDestination.wicPdf
    End Sub

    Private Sub ctlReportDestination_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The stored field is reset to screen on load, but the radio buttons keep their current
        ' checked state.
        OutputDestination = WIC.Reporting.OutputDestination.wicScreen
    End Sub
End Class
