' Shows the selected machine name in a label and lets the user confirm only after typing YES and
' their own password. On OK, Verify collects every failed check as a rule and throws them together
' as one FormVerificationException. The click handler passes that exception to HandleException and
' sets DialogResult to OK only when Verify throws nothing.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Security
Imports WIC.Shared.Security
Imports WIC.Common

Public Class frmResetMIMETOMachineConfirmation
    Private Shared ReadOnly mTS As New TraceSource(System.Reflection.MethodBase.GetCurrentMethod.DeclaringType.FullName, SourceLevels.All)
    Private mBrokenRules As New DRALENIA.BPDS.Rules

    Public Property SelectedMIMETOMachine() As String
        Get
            Return lblSelectedMIMETOMachine.Text
        End Get
        Set(ByVal Value As String)
            lblSelectedMIMETOMachine.Text = Value
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor

        Try
            Verify()
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Verify()
        ' Rules left over from an earlier OK click are dropped so that only this attempt's
        ' failures are reported.
        mBrokenRules.Clear()
        ClearHalo()
        Dim sMsg As String

        Try
            Dim sTypeYes As String
            ' Quotes are stripped, then the text is trimmed and uppercased, so typing "yes" with
            ' quotes or " Yes " both pass as YES.
            sTypeYes = txtTypeYes.Text.Replace("""", "")
            sTypeYes = sTypeYes.Trim.ToUpper
            If sTypeYes <> "YES" Then
                mTS.TraceInformation("Exit:sTypeYes<>Yes:{0}", sTypeYes)
                sMsg = "You Must Type ""Yes"""
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Errors, sMsg, "", CStr(txtTypeYes.Tag)))
            End If

            ' The typed password is encrypted with the same key and IV parts, then compared with
            ' the stored value for the current user, without decrypting the stored value.
            Dim authenticationManager As New AuthenticationManager
            Dim sCurrentPassword As String = authenticationManager.CurrentUser.Password
            Dim sCurrentEncryptedPassword As String
            Dim sPassword As String = String.Empty
            Dim sEncryptedIV As String = String.Empty
            Dim crypt As New CryptographicProvider()
            WIC.Common.Utilities.GetParts(sPassword, sEncryptedIV)
            sCurrentEncryptedPassword = crypt.Encrypt(txtTypePassword.Text, sPassword, sEncryptedIV)

            ' This check runs even when the YES check failed, so both errors can be reported at
            ' once.
            If sCurrentPassword <> sCurrentEncryptedPassword Then
                mTS.TraceInformation("Exit:CurrentEncryptedPassword<>EnteredEncryptedPassword")
                sMsg = "Incorrect Password. Please type in the password of the currently logged in person."
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Errors, sMsg, "", CStr(txtTypePassword.Tag)))
            End If
        Catch ex As Exception
            ' Any error raised while checking becomes a rule, so it reaches the user through the
            ' same verification exception.
            mBrokenRules.Add(Rule.LevelTypeEnum.Errors, ex.Message, "", "")
        Finally
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub
End Class
