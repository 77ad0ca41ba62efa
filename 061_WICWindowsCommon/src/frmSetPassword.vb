' Shows a dialog that collects a current password, a new password and its confirmation, checks
' them against password policy, and returns the new password to the caller in encrypted form. The
' caller sets UserId, FormMode, IsDialogInvokedForCurrentUser and the encrypted current password
' (through Password) before showing the form, because the Load handler builds the title and hides
' fields from these values and Verify compares against the stored password. Pressing OK runs
' Verify, which gathers every failed rule and throws them together. Only when nothing fails is the
' new password kept and the dialog closed with OK, after which Password returns it re-encrypted.
Imports WIC.Windows.Forms
Imports WIC.Common
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.Security
Imports WIC.Security

Public Class frmSetPassword

    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Constructor"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        'Must clear the form's icon since we're going to load it at run-time.
        Me.Icon = Nothing

    End Sub
    Public Sub New(ByVal args() As String)
        ' MyClass.New runs this class's parameterless constructor, so InitializeComponent and the
        ' icon reset happen before the arguments are stored.
        MyClass.New()
        ' When no arguments are given here, the Load handler fetches the main module's arguments
        ' instead. Either way they decide the help file path and the fallback icon.
        mArgs = args
    End Sub

#End Region

#Region " Form Variables "

    Private mIconSet As Boolean

    Private mUserId As String
    ''' <summary>
    ''' Held as plain text inside the form. The Password property converts to and from the encrypted
    ''' form at its boundary.
    ''' </summary>
    Private mPassword As String
    Private mFormInvocation As String
    ''' <summary>
    ''' Defaults to edit mode, so the current-password field stays visible and is checked unless the
    ''' caller sets add mode.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum = FormModeTypeEnum.fmtEdit
    ''' <summary>
    ''' Defaults to True, so the title uses the signed-in user's full name unless the caller sets
    ''' IsDialogInvokedForCurrentUser to False.
    ''' </summary>
    Private mForCurrentUser As Boolean = True
    Private mArgs As String()

    ''' <summary>
    ''' The Load handler appends a person's name to this prefix to build the window caption.
    ''' </summary>
    Private Const WindowTitle As String = "Change Password for "
    Private Const CurrentPassword As String = "CurrentPassword"
    Private Const NewPassword As String = "NewPassword"
    Private Const ConfirmNewPassword As String = "ConfirmNewPassword"
    Private Const SysAdminInvocation As String = "System Admin"

#End Region

#Region "Form Properties"

    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(ByVal Value As String)
            mUserId = Value
        End Set
    End Property

    ''' <summary>
    ''' Callers exchange the password only in encrypted form. Both accessors fetch the key and IV
    ''' through GetParts, so a value passed in and read back out goes through the same cipher
    ''' settings.
    ''' </summary>
    Public Property Password() As String
        Get
            Dim CryptoObj As DRALENIA.BPDS.Security.CryptographicProvider
            Dim key As String = String.Empty
            Dim iv As String = String.Empty

            CryptoObj = New DRALENIA.BPDS.Security.CryptographicProvider()
            WIC.Common.Utilities.GetParts(key, iv)
            ' After a successful OK, mPassword holds the new password, so this returns the new
            ' password encrypted. Before that it returns the value that was set.
            Return CryptoObj.Encrypt(mPassword, key, iv)
        End Get
        Set(ByVal Value As String)

            Dim CryptoObj As DRALENIA.BPDS.Security.CryptographicProvider
            Dim key As String = String.Empty
            Dim iv As String = String.Empty

            CryptoObj = New DRALENIA.BPDS.Security.CryptographicProvider()
            WIC.Common.Utilities.GetParts(key, iv)
            ' Expects an encrypted value. The plain text kept in mPassword is what Verify later
            ' compares against the current-password box.
            mPassword = CryptoObj.Decrypt(Value, key, iv)

        End Set
    End Property

    Public Property FormInvocation() As String
        Get
            Return mFormInvocation
        End Get
        Set(ByVal Value As String)
            mFormInvocation = Value
        End Set
    End Property

    ''' <summary>
    ''' Set whether form is add or edit
    ''' If add, can not enter current password
    ''' </summary>
    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Set True when the password being changed belongs to the current user
    ''' </summary>
    Public WriteOnly Property IsDialogInvokedForCurrentUser() As Boolean
        Set(ByVal Value As Boolean)
            mForCurrentUser = Value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Every rule that fails is added to one collection instead of stopping at the first, so the
    ''' user sees all problems at once. Any exception raised during the checks is also turned into a
    ''' rule. The Finally block then throws a FormVerificationException whenever the collection is
    ''' not empty, which is the only way this method signals failure to btnOK_Click.
    ''' </summary>
    Private Sub Verify()
        Dim bv As DRALENIA.BPDS.Rules = Nothing
        Dim mResourceMessage As String
        Dim mNewPasswordLen As Integer
        Dim mConfirmNewPasswordLen As Integer
        Dim mPasswordMinLen As Integer
        Dim mPasswordMaxLen As Integer
        Dim mNewIsSameAsConfirm As Boolean
        Dim securitySettings As WIC.Common.SecuritySettings
        Dim securitySetting As WIC.Common.SecuritySetting

        Try
            bv = New DRALENIA.BPDS.Rules

            ClearHalo()
            securitySettings = New WIC.Common.SecuritySettings
            securitySetting = New WIC.Common.SecuritySetting

            ' When the thread has no named identity, a principal is built from the authentication
            ' manager's current user and the service credentials are reset. This happens before
            ' the security service calls below, so those calls run under that principal.
            If System.Threading.Thread.CurrentPrincipal.Identity.Name.ToString().Trim().Length = 0 Then
                Dim authenticationManager As New AuthenticationManager
                System.Threading.Thread.CurrentPrincipal = Security.StaffMemberFactory.Create(authenticationManager.CurrentUser)
                ServiceAgents.ServiceInstance.ResetSecurityCredentials()
            End If

            securitySettings = ServiceAgents.Instance.SecurityServicesAgent.GetSecuritySettings
            If Not securitySettings Is Nothing AndAlso securitySettings.Count > 0 Then
                ' Only the first setting in the returned collection is used. With none returned,
                ' the minimum length falls back to the local cache and all format, dictionary and
                ' history checks below are skipped.
                securitySetting = securitySettings(0)
            Else
                securitySetting = Nothing
            End If

            Dim key As String = String.Empty
            Dim iv As String = String.Empty
            Dim cryptoObj As New DRALENIA.BPDS.Security.CryptographicProvider
            WIC.Common.Utilities.GetParts(key, iv)
            If txtCurrentPassword.Visible Then
                If txtCurrentPassword.Text.Trim.Length = 0 Then
                    mResourceMessage = ResourceManager.GetString(10604, New String() {Me.lblCurrentPassword.Text})
                    bv.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, mResourceMessage, String.Empty, CType(Me.txtCurrentPassword.Tag, String)))
                ElseIf Not txtCurrentPassword.Text.Trim = cryptoObj.Decrypt(Password, key, iv) Then
                    mResourceMessage = ResourceManager.GetString(10081, New String() {Me.lblCurrentPassword.Text})
                    bv.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, mResourceMessage, String.Empty, CType(Me.txtCurrentPassword.Tag, String)))
                End If
            End If

            mNewPasswordLen = Me.txtNewPassword.Text.Trim.Length
            mConfirmNewPasswordLen = Me.txtConfirmNewPassword.Text.Trim.Length

            If Not securitySetting Is Nothing Then
                mPasswordMinLen = securitySetting.PwdMinimumLength
            Else
                mPasswordMinLen = LocalCache.BusinessRules.GetPasswordMinLength
            End If
            ' The maximum length always comes from the local cache, while the minimum prefers the
            ' server setting. For example, with min 8 and max 20, a new password "abc" (length 3)
            ' adds the range rule with the label, 8 and 20 as arguments.
            mPasswordMaxLen = LocalCache.BusinessRules.GetPasswordMaxLength

            ' Despite its name, this flag is set True whenever any new-password or confirmation
            ' check fails. It gates the same-as-current check so that check only runs when both
            ' fields passed.
            mNewIsSameAsConfirm = False

            If mNewPasswordLen = 0 Then
                mNewIsSameAsConfirm = True
                mResourceMessage = ResourceManager.GetString(10604, New String() {Me.lblNewPassword.Text})
                bv.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, mResourceMessage, String.Empty, CType(Me.txtNewPassword.Tag, String)))
            Else
                If mNewPasswordLen < mPasswordMinLen OrElse mNewPasswordLen > mPasswordMaxLen Then
                    mNewIsSameAsConfirm = True
                    mResourceMessage = ResourceManager.GetString(10033, New String() {Me.lblNewPassword.Text, mPasswordMinLen, mPasswordMaxLen})
                    bv.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, mResourceMessage, String.Empty, CType(Me.txtNewPassword.Tag, String)))
                End If
            End If

            '=========================================
            ' Confirm new password 
            '=========================================
            If mConfirmNewPasswordLen = 0 Then
                mNewIsSameAsConfirm = True
                mResourceMessage = ResourceManager.GetString(10604, New String() {Me.lblConfirmNewPassword.Text})
                bv.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, mResourceMessage, String.Empty, CType(Me.txtConfirmNewPassword.Tag, String)))
            Else
                ' Lengths above are measured on trimmed text, but this match and the
                ' same-as-current check compare the raw text, so a trailing space in only one box
                ' counts as a mismatch.
                If Not Me.txtNewPassword.Text = Me.txtConfirmNewPassword.Text Then
                    mNewIsSameAsConfirm = True
                    mResourceMessage = ResourceManager.GetString(10150)
                    bv.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, mResourceMessage, String.Empty, CType(Me.txtNewPassword.Tag, String))
                End If
            End If

            ' Do not let new passwon be same as current password, only if edit mode
            If Not mNewIsSameAsConfirm AndAlso mFormMode = FormModeTypeEnum.fmtEdit Then
                If Me.txtCurrentPassword.Text = Me.txtNewPassword.Text Then
                    mResourceMessage = ResourceManager.GetString(10151)
                    bv.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, mResourceMessage, String.Empty, CType(Me.txtNewPassword.Tag, String))
                End If
            End If

            Dim charCount As Integer = 0
            Dim curChar As Char

            ' The character-class checks scan the untrimmed new password. Each one that is enabled
            ' and finds no matching character adds its own rule, so several can fail together.
            If Not securitySetting Is Nothing Then
                If securitySetting.PwdFormatUpper Then
                    'at least one upper case
                    charCount = 0
                    For Each curChar In txtNewPassword.Text
                        If Char.IsUpper(curChar) Then
                            charCount = charCount + 1
                        End If
                    Next
                    If charCount = 0 Then
                        bv.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, "The password must contain at least one upper case letter.", String.Empty, CType(Me.txtNewPassword.Tag, String))
                    End If

                End If

                If securitySetting.PwdFormatLower Then
                    'at least one lower case
                    charCount = 0
                    For Each curChar In txtNewPassword.Text
                        If Char.IsLower(curChar) Then
                            charCount = charCount + 1
                        End If
                    Next
                    If charCount = 0 Then
                        bv.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, "The password must contain at least one lower case letter.", String.Empty, CType(Me.txtNewPassword.Tag, String))
                    End If

                End If

                If securitySetting.PwdFormatNumeric Then
                    'at least one number
                    charCount = 0
                    For Each curChar In txtNewPassword.Text
                        If Char.IsDigit(curChar) Then
                            charCount = charCount + 1
                        End If
                    Next
                    If charCount = 0 Then
                        bv.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, "The password must contain at least one numeric character.", String.Empty, CType(Me.txtNewPassword.Tag, String))
                    End If
                End If

                If securitySetting.PwdFormatSpecialCharacters Then
                    'at least one special character
                    charCount = 0
                    For Each curChar In txtNewPassword.Text
                        ' Anything that is not a letter or digit counts, including spaces and
                        ' punctuation. For example, "Abc123" has none and fails this check, while
                        ' "Abc 123" passes.
                        If Not Char.IsLetterOrDigit(curChar) Then
                            charCount = charCount + 1
                        End If
                    Next
                    If charCount = 0 Then
                        bv.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, "The password must contain at least one special character.", String.Empty, CType(Me.txtNewPassword.Tag, String))

                    End If
                End If

                If securitySetting.PwdDictionaryCheck Then

                    'check for password in password dictionary
                    Dim passwordDictionaryWords As New PasswordDictionaryWords()

                    ' Any non-empty result from the dictionary lookup for the trimmed new password
                    ' is treated as a match.
                    passwordDictionaryWords = ServiceAgents.Instance.SecurityServicesAgent.GetPasswordDictionaryWords(txtNewPassword.Text.Trim)
                    If Not passwordDictionaryWords Is Nothing AndAlso passwordDictionaryWords.Count > 0 Then
                        bv.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, "The password cannot be a word in the dictionary.", String.Empty, CType(Me.txtNewPassword.Tag, String))
                    End If
                End If

                If securitySetting.PwdCannotReuseLast > 0 Then

                    'make sure password has not been used before
                    Dim passwordHistoryItems As PasswordHistoryItems = ServiceAgents.Instance.SecurityServicesAgent.GetUserPasswordHistory(mUserId)

                    If passwordHistoryItems.Count > 0 Then
                        ' Sorting newest first means the loop below checks only the most recent
                        ' PwdCannotReuseLast entries. For example, with a limit of 3 and 5 stored
                        ' entries, only indexes 0 to 2 are compared.
                        passwordHistoryItems.Sort("CreateDate", DRALENIA.BPDS.DataAccess.SortDirection.Desc)
                        Dim i As Integer = 0
                        While i < passwordHistoryItems.Count And i < securitySetting.PwdCannotReuseLast

                            ' Blank history entries are skipped rather than decrypted. The loop
                            ' exits on the first match, so at most one reuse rule is added.
                            If passwordHistoryItems(i).Password.Trim.Length > 0 Then
                                If cryptoObj.Decrypt(passwordHistoryItems(i).Password, key, iv) = Me.txtNewPassword.Text.Trim Then
                                    Dim msg As New Text.StringBuilder
                                    msg.Append("The password has been used previously. The new password cannot be the same as the previous ")
                                    msg.Append(securitySetting.PwdCannotReuseLast.ToString())
                                    msg.Append(" passwords.")
                                    bv.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, msg.ToString(), String.Empty, CType(Me.txtNewPassword.Tag, String))
                                    Exit While
                                End If
                            End If
                            i += 1
                        End While


                    End If
                End If
            End If

        Catch ex As Exception
            ' Service or decryption failures become a critical rule, so they reach the caller
            ' through the same verification exception in Finally.
            bv.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Critical, ex.Message, String.Empty, String.Empty)
        Finally
            If bv.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(bv)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Builds "FirstName LastName" from the profile fetched for the given user id. It is used for
    ''' the title when the dialog is not for the current user.
    ''' </summary>
    Private Shared Function GetName(ByVal userId As String) As String
        Dim sb As New System.Text.StringBuilder
        Dim userProfile As New UserProfile

        Try

            userProfile = ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(userId)

            sb.Append(userProfile.FirstName)
            sb.Append(" ")
            sb.Append(userProfile.LastName)

            userProfile = Nothing

            Return sb.ToString()

        Catch ex As Exception

            Throw ex

        Finally

        End Try
    End Function

    ''' <summary>
    ''' Sets up help, the icon, the title, field limits and field visibility from the properties the
    ''' caller set before the form was shown. Any failure is reported through HandleException and
    ''' leaves the form open.
    ''' </summary>
    Private Sub frmSetPassword_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim am As New WIC.Shared.Security.AuthenticationManager

            'Set help file related properties
            If Not mArgs Is Nothing Then
                Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + WIC.Common.HelpIntegration.GetHelpPath(mArgs)
            Else
                mArgs = WIC.Common.HelpIntegration.GetMainModuleArguments()
                Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + WIC.Common.HelpIntegration.GetHelpPath(mArgs)
            End If
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            Me.HelpProvider1.SetHelpKeyword(Me, "14055")

            If Not Me.Owner Is Nothing Then
                ' The owner's icon is cloned so this form holds its own Icon instance rather than
                ' sharing the owner's.
                Me.Icon = CType(CType(Me.Owner, System.Windows.Forms.Form).Icon.Clone, System.Drawing.Icon)
            Else
                Me.Icon = ResourceManager.GetIcon(CType(WIC.Common.HelpIntegration.GetMainModuleIcon(mArgs), String), ResourceManager.IconDimension.Small)
            End If

            If mForCurrentUser Then
                Me.Text = New System.Text.StringBuilder(WindowTitle).Append(am.CurrentUser.FullName).ToString
            Else
                Me.Text = New System.Text.StringBuilder(WindowTitle).Append(GetName(mUserId)).ToString
            End If

            Me.txtCurrentPassword.MaxLength = LocalCache.BusinessRules.GetPasswordMaxLength
            ' All three boxes share the cached maximum length, and both new-password boxes share
            ' the cached pattern, so the text the user can enter matches the limits Verify
            ' applies.
            Me.txtNewPassword.MaxLength = Me.txtCurrentPassword.MaxLength
            Me.txtNewPassword.Pattern = LocalCache.BusinessRules.GetPasswordPattern
            Me.txtConfirmNewPassword.MaxLength = Me.txtCurrentPassword.MaxLength
            Me.txtConfirmNewPassword.Pattern = Me.txtNewPassword.Pattern

            If FormMode = FormModeTypeEnum.fmtAdd Then
                Me.lblCurrentPassword.Visible = False
                ' Hiding the box also switches off the current-password checks in Verify, which
                ' test txtCurrentPassword.Visible.
                Me.txtCurrentPassword.Visible = False
            End If

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try

            ' When Verify throws, the two lines below are skipped, so mPassword keeps its old
            ' value and DialogResult is not set, which leaves the dialog open for correction.
            Verify()

            ' The raw, untrimmed text is stored. The Password getter encrypts it for the caller.
            mPassword = CType(Me.txtNewPassword.Text, String)

            Me.DialogResult = DialogResult.OK

        Catch ex As Exception

            HandleException(ex, Me.Text)

        Finally
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Disposes the form without setting DialogResult or changing mPassword.
        Me.Dispose()
    End Sub

End Class
