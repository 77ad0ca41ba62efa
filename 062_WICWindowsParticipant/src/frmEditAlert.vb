' Loads an existing Alert into the inherited add-alert form so it can be edited, then saves it
' back through the participant service agent. OnFormLoad copies the alert's date, scope,
' protection flag and text into the controls. It also enables the security group only for staff
' with edit permission on alert management. OnOKButtonClick then rebuilds the alert from the
' controls, verifies it and saves it. Any failure in either handler goes to HandleException, and
' the dialog result stays unset.
Imports WIC.Shared.Security
Imports WIC.Participant

Public Class frmEditAlert
    Inherits frmAddAlert

    Private Const EnterKey As String = "13"

#Region "Methods"

    ''' <summary>
    ''' Persists the Alert as built by CreateAlert; it is reached only after Verify has not thrown.
    ''' </summary>
    Private Sub UpdateAlert()
        Try
            ServiceAgents.Instance.ParticipantServicesAgent.SaveAlert(Alert)
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region "Form Events"

    Protected Overrides Sub OnFormLoad(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        Dim resMgr As New WIC.Common.ResourceManager

        Try
            Me.Icon = resMgr.GetIcon(4177D)
            Me.Text = "Edit Alert"

            'set the default values using the current alert being edited.
            uccActiveDate.Value = Alert.ActiveDate

            If Alert.IsHousehold = True Then
                Me.radAlertTypeHousehold.Checked = True
                Me.radAlertTypeIndividual.Checked = False
            Else
                Me.radAlertTypeIndividual.Checked = True
                Me.radAlertTypeHousehold.Checked = False
            End If

            If Alert.IsProtected = True Then
                radSecurityProtected.Checked = True
                radSecurityNotProtected.Checked = False
            Else
                radSecurityNotProtected.Checked = True
                radSecurityProtected.Checked = False
            End If

            ' The "\n" literal is the two characters backslash and n in VB, not a newline, so
            ' stored markers are expanded to CRLF for the multiline text box.
            txtAlertText.Text = Alert.MessageText.Replace("\n", vbCrLf)

            ' Staff without edit rights on ParticipantManageAlerts can still edit the text and
            ' date, but the protected/not-protected choice is locked.
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.ParticipantManageAlerts) = True Then
                grpAlertSecurity.Enabled = True
            Else
                grpAlertSecurity.Enabled = False
            End If
        Catch ex As Exception
            MyBase.HandleException(ex, MyBase.Text)
        Finally
            resMgr = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Protected Overrides Sub OnOKButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor

        Try
            CreateAlert()

            ' Verify runs after CreateAlert and before the save, so a verification exception skips
            ' UpdateAlert and leaves DialogResult unset, keeping the form open.
            Me.Verify()

            UpdateAlert()

            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

End Class
