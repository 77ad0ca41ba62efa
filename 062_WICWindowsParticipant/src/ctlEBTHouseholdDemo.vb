Imports DRALENIA.BPDS.Windows.Forms
Imports Wic.FinancialManagement
Public Class ctlEBTHouseholdDemo
    Inherits WIC.Windows.Participant.ctlParticipantControlBase

    Protected Overrides Sub OnSetControlValues()
        Try

        Catch ex As Exception
            ' Must be hosted on a DRALENIA.BPDS Form, or this handler itself throws.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub


End Class
