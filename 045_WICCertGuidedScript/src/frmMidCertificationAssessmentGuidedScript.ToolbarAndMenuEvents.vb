' Routes the mid-certification assessment form's toolbar and menu commands to form-level methods
' and modal dialogs for documents, labels and reports. The toolbar handler picks its action by the
' clicked button's position in the Buttons collection. Several handlers show a wait cursor and
' restore the default in a Finally block. Exceptions go to HandleException, with either
' MessageBoxCaption or the form's Text as the caption.
Option Strict On
Option Explicit On 

Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.Windows.Participant

Partial Public Class frmMidCertificationAssessmentGuidedScript
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Events"

    ''' <summary>
    ''' Button position, not the button's identity, decides the action, so reordering the toolbar
    ''' changes which command runs.
    ''' </summary>
    Private Sub tbCertGuidedScript_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbCertGuidedScript.ButtonClick

        Cursor = Cursors.WaitCursor

        Try

            ' An index other than 0 or 1 matches no case and does nothing.
            Select Case tbCertGuidedScript.Buttons.IndexOf(e.Button)

                'End Cert
                Case 0
                    EndMidCertificationAssessment()

                    'Close Cert
                Case 1
                    CloseMidCertificationAssessment()

            End Select

        Catch ex As Exception

            'handle all exceptions
            HandleException(ex, MessageBoxCaption)

        Finally
            ' Finally restores the cursor whether the command succeeded or threw.
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Same command as toolbar index 0, but errors are reported with the form's Text as the
    ''' caption.
    ''' </summary>
    Private Sub miEndCert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miEndCert.Click
        Try
            EndMidCertificationAssessment()
        Catch ex As Exception
            'handle all exceptions
            HandleException(ex, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Same command as toolbar index 1.
    ''' </summary>
    Private Sub miCloseCert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles miCloseCert.Click
        CloseMidCertificationAssessment()
    End Sub

    Private Sub miWaitinglist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.InvokeWaitingListDialog()
    End Sub

    ''' <summary>
    ''' Each dialog here is shown modally and disposed after ShowDialog returns.
    ''' </summary>
    Private Sub miDocuments_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Cursor = Cursors.WaitCursor
        Try
            Dim GenerateDocumentsForm As New frmGenerateDocuments
            GenerateDocumentsForm.ShowDialog()
            GenerateDocumentsForm.Dispose()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The labels form is created before the wait cursor is set, so an exception from its
    ''' constructor is not caught by this handler.
    ''' </summary>
    Private Sub miLabels_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim GenerateLabelsForm As New frmGenerateLabels
        Cursor = Cursors.WaitCursor
        Try
            GenerateLabelsForm.ShowDialog()
            GenerateLabelsForm.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub miReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Cursor = Cursors.WaitCursor
        Try
            ' In State application mode the state office report list opens; in any other mode the
            ' generate-reports dialog opens.
            If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.State Then
                Dim StateOfficeReportListForm As New frmStateOfficeReportList
                StateOfficeReportListForm.ShowDialog()
                StateOfficeReportListForm.Dispose()
            Else
                Dim GenerateReportsForm As New frmGenerateReports
                GenerateReportsForm.ShowDialog()
                GenerateReportsForm.Dispose()
            End If
        Catch ex As Exception
            HandleException(ex, Text)
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub miManageAlerts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miManageAlerts.Click
        ManageHouseholdAlerts()
    End Sub

    Private Sub miManageNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miManageNotes.Click
        Cursor = Cursors.WaitCursor
        Try
            ManageNotes()
        Catch ex As Exception
            HandleException(ex, MessageBoxCaption)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Close runs the form's normal closing sequence, including any FormClosing handlers.
    ''' </summary>
    Private Sub miExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles miExit.Click
        Close()
    End Sub

#End Region

End Class
