''' <summary>
''' Lets the user pick a date and asks the security service to purge the access log for it. Pressing
''' OK or Enter reads the date, checks it with Verify, then calls the service. Verify throws a
''' FormVerificationException when the date is empty. HandleException catches that, so the service
''' is called and the form returns OK only when a date is filled in. Load points the help provider
''' at the system-admin help file.
''' </summary>
Public Class frmPurgeAccessLog
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New WIC.Common.ResourceManager
    ''' <summary>
    ''' Character code 13 is carriage return, which is what Enter produces in KeyPress.
    ''' </summary>
    Private Const EnterKey As String = "13"

#Region " Methods "

    ''' <summary>
    ''' Clears old highlights and rules first, so only failures from this check are reported.
    ''' </summary>
    Private Sub Verify()
        ClearHalo()

        mBrokenRules.Clear()

        If uccPurgeDate.Value Is DBNull.Value Then

            ' The message template's placeholder is filled with the control's Tag, which serves as
            ' its label.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10032D).Replace("{Control Label}", CStr(Me.uccPurgeDate.Tag)), "", CStr(Me.uccPurgeDate.Tag))

        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

    End Sub

#End Region

#Region " Event Handlers "

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Close()

    End Sub

    Private Sub frmPurgeAccessLog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try

            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WicSystemAdmin, WIC.Common.HelpIntegration.MainExecutableModeEnum.Participant)

        Catch ex As Exception

            HandleException(ex, Me.Text)

        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim purgeDate As Date

        Try

            Cursor = Cursors.WaitCursor
            ' An empty date leaves purgeDate at its default, but Verify throws before that value
            ' can reach the service.
            If Not (uccPurgeDate.Value Is DBNull.Value) Then
                purgeDate = CType(uccPurgeDate.Value, Date)
            End If

            Verify()

            WIC.ServiceAgents.ServiceInstance.SecurityServices.PurgeAccessLog(purgeDate)

            ' This is reached only if the purge call does not throw.
            DialogResult = Windows.Forms.DialogResult.OK

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            ' Runs after success and after a handled failure, so the wait cursor never stays on.
            Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub frmPurgeAccessLog_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress

        ' Sends Enter through the same verify-and-purge path as the OK button.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)
        End If

    End Sub

#End Region

End Class
