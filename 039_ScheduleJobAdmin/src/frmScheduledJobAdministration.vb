' Main menu form. The user picks one job area with a radio button and presses Run, which opens
' that area's administration form as a modal dialog. Run opens a form only if the staff member
' holds Grant on that feature; otherwise it shows a resource message naming the feature. Load sets
' the help file, icon and title, and shows the batch-issue option only when the state uses batch
' issuance. Both handlers send exceptions to HandleException and restore the cursor in Finally.
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.ScheduleJobAdmin.Common
Imports Infragistics.Win.UltraWinSchedule

Public Class frmScheduledJobAdministration
#Region " Inherits "
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#End Region

    Private Const FormTitle As String = "Scheduled Job Administration"

#Region " Click Events "
    Private Sub btnRun_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles btnRun.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            ' Only the first checked option in this chain acts. If no option is checked, nothing
            ' happens.
            If rdoWicEndOfMonthAdmin.Checked Then
                ' Grant is needed here even though View was enough to start the application.
                ' Without Grant, message 5109 is shown with the verb "run" and the feature name.
                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Grant, WIC.Security.FeatureTypeEnum.EOMAdministration) Then

                    Dim frmEOM As New frmEOMAdministration()
                    ' ShowDialog blocks until the child closes. A form shown modally is not
                    ' disposed on close, so Dispose releases it here.
                    frmEOM.ShowDialog()
                    frmEOM.Dispose()
                Else
                    MsgBox(WIC.Common.ResourceManager.GetString(5109D, "run", "WIC End of Month Administration"), MsgBoxStyle.Exclamation, Me.Text)
                End If
            ElseIf rdoWICEndOfDayAdmin.Checked Then
                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Grant, WIC.Security.FeatureTypeEnum.EODAdministration) Then
                    Dim frmEOD As New frmEODAdministration()
                    frmEOD.ShowDialog()
                    frmEOD.Dispose()
                Else
                    MsgBox(WIC.Common.ResourceManager.GetString(5109D, "run", "WIC End of Day Administration"), MsgBoxStyle.Exclamation, Me.Text)
                End If
            ElseIf rdoInterrogatorAdmin.Checked Then
                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Grant, WIC.Security.FeatureTypeEnum.InterrogatorAdmin) Then

                    Dim frmInt As New frmInterrogatorAdmin()
                    frmInt.ShowDialog()
                    frmInt.Dispose()
                Else
                    MsgBox(WIC.Common.ResourceManager.GetString(5109D, "run", "Interrogator Administration"), MsgBoxStyle.Exclamation, Me.Text)
                End If
            ElseIf rdoFileManagement.Checked Then
                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Grant, WIC.Security.FeatureTypeEnum.FileManagement) Then

                    Dim frmFM As New frmFileManagement()
                    frmFM.ShowDialog()
                    frmFM.Dispose()
                Else
                    MsgBox(WIC.Common.ResourceManager.GetString(5109D, "run", "File Management"), MsgBoxStyle.Exclamation, Me.Text)
                End If
            ElseIf rdoBatchIssueResolutionAdmin.Checked Then
                ' This branch can only be reached when Load made the option visible, which happens
                ' only when batch issuance is used.
                If WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Grant, WIC.Security.FeatureTypeEnum.BatchIssueResolution) Then

                    Dim frmBatchIssueResolution As frmBatchIssueAdministration = New frmBatchIssueAdministration()
                    frmBatchIssueResolution.ShowDialog()
                    frmBatchIssueResolution.Dispose()
                Else
                    MsgBox(WIC.Common.ResourceManager.GetString(5109D, "run", "Batch Issue Resolution Administration"), MsgBoxStyle.Exclamation, Me.Text)
                End If
            End If
        Catch ex As Exception
            'Let Action Controller catch the exception
            HandleException(ex, Me.Text)
        Finally
            ' The cursor is restored even when a child form or a permission check throws.
            Me.Cursor = Cursors.Default
        End Try

    End Sub

#End Region

#Region " Page Events "

    Private Sub frmScheduledJobAdministration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
         Handles MyBase.Load

        ' The help file is looked up in a help folder one level above the application's base
        ' directory.
        Me.Cursor = Cursors.WaitCursor

        'Set help
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & "..\help\JobAdmn.chm"

        Dim objResourceAction As New WIC.Common.ResourceManager
        Try
            Me.Icon = objResourceAction.GetIcon(4030D)

            'Set Title
            Me.Text = FormTitle

            ' A hidden radio button cannot be checked by the user, so the batch-issue branch of
            ' Run stays unreachable.
            If WIC.LocalCache.BusinessRules.UsesBatchIssuance() Then
                rdoBatchIssueResolutionAdmin.Visible = True
            Else
                rdoBatchIssueResolutionAdmin.Visible = False
            End If

        Catch ex As Exception
            'Let Action Controller catch the exception
            HandleException(ex, Me.Text)
        Finally
            objResourceAction = Nothing
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

#End Region

#Region "Other Events"

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles btnClose.Click

        ' Disposing the main form destroys its window. That ends Application.Run in Startup.Main
        ' and lets its Finally log the exit.
        Me.Dispose()

    End Sub

#End Region

End Class
