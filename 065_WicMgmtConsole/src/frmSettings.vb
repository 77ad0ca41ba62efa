' Edits the password, lockout and session-timeout policy held in a single security setting. On
' load, the settings arrive as XML from the security service and are translated into
' mSecuritySettings, and the first item's values are copied into the controls. On OK, the control
' values are copied back into mSecuritySetting first and only then checked by Verify. A new or
' changed setting is then turned into XML and sent back to the service. Numeric boxes use blank
' text for a stored zero in both directions.
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Common.Utilities
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class frmSettings
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Filled from the service XML in frmSettings_Load; only its first item is ever shown or saved.
    ''' </summary>
    Private mSecuritySettings As New WIC.Common.SecuritySettings
    ''' <summary>
    ''' Replaced by the first loaded item when the collection is not empty; otherwise it stays this
    ''' fresh instance, and that is what btnOK_Click fills and may save.
    ''' </summary>
    Private mSecuritySetting As New WIC.Common.SecuritySetting
    ''' <summary>
    ''' Codes kept in PwdDefaultType to record which password radio button is selected.
    ''' </summary>
    Private Const PwdUserSpecific As String = "U"
    Private Const PwdGlobal As String = "G"

    ''' <summary>
    ''' Puts every control back to its default: blank numbers, all format checks off, and
    ''' user-specific password mode with the global password box disabled.
    ''' </summary>
    Private Sub ClearControls()
        umePwdMinLength.Text = String.Empty
        umePwdExpireAfter.Text = String.Empty
        umePwdCannotReuseLast.Text = String.Empty
        txtPwdGlobal.Text = String.Empty

        umeLockoutFor.Text = String.Empty
        umeLockoutAfter.Text = String.Empty

        umeTimeoutAfter.Text = String.Empty

        chkUpperCase.Checked = False
        chkLowerCase.Checked = False
        chkNumbers.Checked = False
        chkSpecialCharacters.Checked = False
        chkDictionaryCheck.Checked = False

        radUserSpecific.Checked = True
        radGlobal.Checked = False
        ' Set directly because assigning False to radGlobal raises no CheckedChanged when it is
        ' already False, so the handler might not run.
        txtPwdGlobal.Enabled = False
    End Sub

    ''' <summary>
    ''' Clears first so that an empty collection leaves the defaults on screen rather than stale
    ''' values.
    ''' </summary>
    Private Sub SetObjectValuesToControls()
        ClearControls()

        If mSecuritySettings.Count > 0 Then
            mSecuritySetting = mSecuritySettings(0)
            With mSecuritySetting
                umePwdMinLength.Text = ConvertZeroToEmptyString(.PwdMinimumLength)
                umePwdExpireAfter.Text = ConvertZeroToEmptyString(.PwdExpiresAfterDays)
                umePwdCannotReuseLast.Text = ConvertZeroToEmptyString(.PwdCannotReuseLast)
                txtPwdGlobal.Text = .PwdResetValue

                umeLockoutFor.Text = ConvertZeroToEmptyString(.LockoutMinutes)
                umeLockoutAfter.Text = ConvertZeroToEmptyString(.LockoutAfterAttempts)

                umeTimeoutAfter.Text = ConvertZeroToEmptyString(.UserSessionTimeoutMinutes)

                chkUpperCase.Checked = .PwdFormatUpper
                chkLowerCase.Checked = .PwdFormatLower
                chkNumbers.Checked = .PwdFormatNumeric
                chkSpecialCharacters.Checked = .PwdFormatSpecialCharacters
                chkDictionaryCheck.Checked = .PwdDictionaryCheck

                ' A code matching neither constant leaves the user-specific default set by
                ' ClearControls.
                Select Case .PwdDefaultType
                    Case PwdUserSpecific
                        radUserSpecific.Checked = True
                    Case PwdGlobal
                        ' This change raises radGlobal_CheckedChanged, which enables txtPwdGlobal.
                        radGlobal.Checked = True
                End Select
            End With
        End If
    End Sub

    ''' <summary>
    ''' Reverse of SetObjectValuesToControls, writing straight into the loaded setting so that
    ''' PropertyValuesHaveChanged can later report the edit.
    ''' </summary>
    Private Sub SetControlValuesToObject()
        With mSecuritySetting
            .PwdMinimumLength = ConvertEmptyStringToZero(umePwdMinLength.Text)
            .PwdExpiresAfterDays = ConvertEmptyStringToZero(umePwdExpireAfter.Text)
            .PwdCannotReuseLast = ConvertEmptyStringToZero(umePwdCannotReuseLast.Text)
            .PwdResetValue = txtPwdGlobal.Text

            .LockoutMinutes = ConvertEmptyStringToZero(umeLockoutFor.Text)
            .LockoutAfterAttempts = ConvertEmptyStringToZero(umeLockoutAfter.Text)

            .UserSessionTimeoutMinutes = ConvertEmptyStringToZero(umeTimeoutAfter.Text)

            .PwdFormatUpper = chkUpperCase.Checked
            .PwdFormatLower = chkLowerCase.Checked
            .PwdFormatNumeric = chkNumbers.Checked
            .PwdFormatSpecialCharacters = chkSpecialCharacters.Checked
            .PwdDictionaryCheck = chkDictionaryCheck.Checked

            If radUserSpecific.Checked Then
                .PwdDefaultType = PwdUserSpecific
            ElseIf radGlobal.Checked Then
                .PwdDefaultType = PwdGlobal
            Else
                ' Reached only if neither radio button is checked.
                .PwdDefaultType = String.Empty
            End If
        End With
    End Sub

    ''' <summary>
    ''' Reads the control text rather than the object, collects every failure into one Rules list
    ''' and throws a single FormVerificationException, so the user sees all errors at once. Each
    ''' rule carries the control's Tag to identify the field.
    ''' </summary>
    Private Sub Verify()
        Dim mRules As New DRALENIA.BPDS.Rules
        With mSecuritySetting
            ' A filled box is range-checked with CDbl; for example, "0" or "16" fails and "8"
            ' passes. A blank minimum length is caught by the next check instead.
            If umePwdMinLength.Text.Trim.Length > 0 AndAlso (CDbl(umePwdMinLength.Text) <= 0 OrElse CDbl(umePwdMinLength.Text) > 15) Then
                mRules.Add(Rule.LevelTypeEnum.Error, "The Minimum Length must be between 1 and 15.", String.Empty, CStr(umePwdMinLength.Tag))
            End If
            If umePwdMinLength.Text.Trim.Length <= 0 Then
                mRules.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10604D, lblPwdMinLength.Text), String.Empty, CStr(umePwdMinLength.Tag))
            End If
            ' Blank passes, since it is stored as zero; otherwise the value must lie from 30 to
            ' 180, so "29" fails.
            If umePwdExpireAfter.Text.Trim.Length > 0 AndAlso (CDbl(umePwdExpireAfter.Text) < 30 OrElse CDbl(umePwdExpireAfter.Text) > 180) Then
                mRules.Add(Rule.LevelTypeEnum.Error, "The Expire after must be between 30 and 180.", String.Empty, CStr(umePwdExpireAfter.Tag))
            End If
            If umePwdCannotReuseLast.Text.Trim.Length > 0 AndAlso (CDbl(umePwdCannotReuseLast.Text) < 1 OrElse CDbl(umePwdCannotReuseLast.Text) > 9) Then
                mRules.Add(Rule.LevelTypeEnum.Error, "The Cannot Reuse Last must be between 1 and 9.", String.Empty, CStr(umePwdCannotReuseLast.Tag))
            End If
            ' The global password is required only when the global mode is selected.
            If radGlobal.Checked And txtPwdGlobal.Text.Trim.Length = 0 Then
                mRules.Add(Rule.LevelTypeEnum.Error, "An entry is required for Global Password.", String.Empty, CStr(txtPwdGlobal.Tag))
            End If
            If umeLockoutFor.Text.Trim.Length > 0 AndAlso (CDbl(umeLockoutFor.Text) < 1 OrElse CDbl(umeLockoutFor.Text) > 99) Then
                mRules.Add(Rule.LevelTypeEnum.Error, "The Lockout For must be between 1 and 99.", String.Empty, CStr(umeLockoutFor.Tag))
            End If
            If umeLockoutAfter.Text.Trim.Length > 0 AndAlso (CDbl(umeLockoutAfter.Text) < 1 OrElse CDbl(umeLockoutAfter.Text) > 9) Then
                mRules.Add(Rule.LevelTypeEnum.Error, "The Lockout After must be between 1 and 9.", String.Empty, CStr(umeLockoutAfter.Tag))
            End If
            If umeTimeoutAfter.Text.Trim.Length > 0 AndAlso (CDbl(umeTimeoutAfter.Text) < 30 OrElse CDbl(umeTimeoutAfter.Text) > 500) Then
                mRules.Add(Rule.LevelTypeEnum.Error, "The Timeout after must be between 30 and 500.", String.Empty, CStr(umeTimeoutAfter.Tag))
            End If
            ' The lockout fields must be filled together or left blank together. For example,
            ' Lockout After "3" with Lockout For blank yields an error naming lblLockoutFor's
            ' text.
            If umeLockoutFor.Text.Trim.Length <= 0 And umeLockoutAfter.Text.Trim.Length > 0 Then
                mRules.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10604D, lblLockoutFor.Text), String.Empty, CStr(umeLockoutFor.Tag))
            End If
            If umeLockoutAfter.Text.Trim.Length <= 0 And umeLockoutFor.Text.Trim.Length > 0 Then
                mRules.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10604D, lblLockoutAfter.Text), String.Empty, CStr(umeLockoutAfter.Tag))
            End If
            If mRules.Count > 0 Then Throw New FormVerificationException(mRules)
        End With
    End Sub

    ''' <summary>
    ''' The wait cursor is restored in Finally even if the service call or the translation fails;
    ''' any failure is reported through HandleException and the form stays open.
    ''' </summary>
    Private Sub frmSettings_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = Cursors.WaitCursor
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.ManagementConsole, HelpIntegration.MainExecutableModeEnum.Windows)
            Me.Icon = ResourceManager.GetIcon(ResourceManager.IconResourceLocatorTypeEnum.Settings, ResourceManager.IconDimension.Size32)

            Dim ts As New Translator
            Dim xml As String = ServiceInstance.SecurityServices.GetSecuritySettings
            ts.fromXML(xml, CType(mSecuritySettings, DRALENIA.BPDS.BusinessObjectCollection))           ' update the Business Object

            If Not (mSecuritySettings Is Nothing) Then
                SetObjectValuesToControls()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Keeps the global password box editable only while the global mode is selected.
    ''' </summary>
    Private Sub radGlobal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radGlobal.CheckedChanged
        txtPwdGlobal.Enabled = radGlobal.Checked
    End Sub

    ''' <summary>
    ''' The order matters: the object is filled before Verify, so a failed check leaves the edited
    ''' values in mSecuritySetting while the form stays open for correction.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            SetControlValuesToObject()
            Verify()

            ' When nothing is new or changed, the service call is skipped, but the dialog still
            ' ends with OK.
            If (mSecuritySetting.IsNew() Or mSecuritySetting.PropertyValuesHaveChanged) Then

                Dim ts As New Translator
                Dim xml As String = String.Empty
                ts.toXML(mSecuritySetting, xml)

                ' The service returns empty text on success; any other text is raised as an
                ' exception and shown by HandleException, and the form is not closed.
                xml = ServiceInstance.SecurityServices.SaveSecuritySetting(xml)

                If xml.Trim.Length > 0 Then
                    Throw New Exception(xml)
                Else
                    Me.Close()
                End If
            End If

            ' Also reached after Me.Close on a successful save, so the caller sees OK in both the
            ' saved and unchanged cases.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Setting Cancel before closing tells the caller that nothing was saved.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Swallows typed spaces in the global password box by marking the key as handled.
    ''' </summary>
    Private Sub PasswordKeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPwdGlobal.KeyPress
        Try
            If e.KeyChar = Chr(Keys.Space) Then
                e.Handled = True
                Exit Sub
            Else
                e.Handled = False
            End If

        Catch ex As Exception
            ' Errors are reported through the parent form's handler, using the parent's title.
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try
    End Sub

End Class
