' Lets a user create or edit one vendor's online login profile, which holds a username, password,
' security questions and answers, active and locked flags, and an expiration date. The caller
' supplies a profile dataset and, for an existing vendor, a vendor list item before the form
' loads. On load, InitializeInterface copies that dataset into a working copy, seeds or decrypts
' its single row and binds the controls to it. On OK, pending edits are pushed into the row,
' Verify checks them, and the working copy is saved through the vendor service and refreshed from
' the service's reply. The KeyPress handlers filter keystrokes so that the text reaching Verify is
' already limited to allowed characters.
Imports WIC.Common
Imports WIC.ServiceAgents

Public Class FrmOnlineProfile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "declarations"
    ''' <summary>
    ''' The special characters a password may contain. The password KeyPress filters accept them,
    ''' and Verify counts them as the fourth character class.
    ''' </summary>
    Private Const PASSWORD_CHARS_SPECIAL As String = "~!@#$^-_"

    ''' <summary>
    ''' Dataset supplied by the caller. It is only read here, through Copy, so edits made on the
    ''' form do not reach it.
    ''' </summary>
    Private mOnlineProfile As WIC.Vendor.dsOnlineProfile
    ''' <summary>
    ''' Vendor being edited. Nothing means the profile is for a new vendor, which switches the form
    ''' to the new-vendor panel and its extra required fields.
    ''' </summary>
    Private mVendorID As WIC.Vendor.VendorListItem

    ''' <summary>
    ''' Working copy that all controls are bound to and that OK saves. It is created empty so the
    ''' field is never Nothing, then replaced by InitializeInterface.
    ''' </summary>
    Private mWorkingOnlineProfileDS As New WIC.Vendor.dsOnlineProfile

#End Region

    Public Sub New(ByVal FormIcon As System.Drawing.Icon, ByVal FormTitle As String)
        InitializeComponent()
        ' Clones the icon so the form holds its own instance rather than sharing the caller's.
        Me.Icon = If(FormIcon IsNot Nothing, CType(FormIcon.Clone(), System.Drawing.Icon), Nothing)
        Me.Text = FormTitle
    End Sub

#Region "Properties"


    Public Property OnlineProfileDS() As WIC.Vendor.dsOnlineProfile
        Get
            Return mOnlineProfile
        End Get
        Set(ByVal value As WIC.Vendor.dsOnlineProfile)
            mOnlineProfile = value
        End Set
    End Property

    Public Property CurrentVendor() As WIC.Vendor.VendorListItem
        Get
            Return mVendorID
        End Get
        Set(ByVal value As WIC.Vendor.VendorListItem)
            mVendorID = value
        End Set
    End Property


#End Region

    ''' <summary>
    ''' Collects every failed check into one rules list and, if there are any, throws a single
    ''' FormVerificationException from Finally so that btnOk_Click stops before saving. The vendor
    ''' name, contact and email checks run only for a new vendor.
    ''' </summary>
    Private Sub Verify()
        Dim lBusinessRules As New DRALENIA.BPDS.Rules

        Try

            ClearHalo()

            ' For an existing vendor these fields are hidden, so they are not validated.
            If CurrentVendor Is Nothing Then

                'If vendor info not filled in for new vendor
                If txtVendorName.Text.Trim = String.Empty Then lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredField).Replace("{Control Label}", lblVendorName.Text), "", CStr(txtVendorName.Tag))
                If txtFirstName.Text.Trim = String.Empty Then lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredField).Replace("{Control Label}", lblFirstName.Text), "", CStr(txtFirstName.Tag))
                If txtLastName.Text.Trim = String.Empty Then lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredField).Replace("{Control Label}", lblLastName.Text), "", CStr(txtLastName.Tag))
                ' Telephone is optional. A raw, unmasked value that is present but shorter than 10
                ' characters, such as 7 digits, is rejected.
                If umeTelephoneNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim <> String.Empty Then
                    If umeTelephoneNumber.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length < 10 Then
                        lBusinessRules.Add( _
                            DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                            WIC.Common.ResourceManager.EditStrings( _
                                ResourceManager.EditErrorMessagesTypeEnum.EQO086).Replace("{control label}", lblTelephone.Text), "", _
                            CStr(umeTelephoneNumber.Tag))
                    End If
                End If
                ' Email is optional, but when present it must pass the shared address validator.
                If txtEmail.Text.Trim.Length > 0 Then
                    If Not WIC.Common.Utilities.IsEmailAddressValid(txtEmail.Text.Trim) Then
                        lBusinessRules.Add( _
                            DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                            WIC.Common.ResourceManager.EditStrings( _
                                ResourceManager.EditErrorMessagesTypeEnum.PCSI010).Replace("{Control Label}", lblEmail.Text), "", _
                            CStr(txtEmail.Tag))
                    End If
                End If
            End If

            If txtUserName.Text.Trim.Length < 8 Then
                lBusinessRules.Add( _
                    DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The Username must be at least 8 characters.", "", CStr(txtUserName.Tag))
            End If

            ' Looks up profiles already stored under this username to enforce uniqueness. An empty
            ' reply leaves the table with zero rows, so no duplicate is reported.
            Dim lDupliDS As New WIC.Vendor.dsOnlineProfile
            Dim lXML As String = Nothing
            lXML = ServiceInstance.VendorServices.GetOnlineProfilesByUsername(txtUserName.Text.Trim)
            If lXML IsNot Nothing Then lDupliDS.Merge(WIC.Common.ObjectTranslator.fromXML(lXML, GetType(WIC.Vendor.dsOnlineProfile)))
            If lDupliDS.Tables.Item(0).Rows.Count > 0 Then
                ' When editing, a match on the profile's own OnlineProfileID is allowed. Only the
                ' first returned row is compared.
                If mWorkingOnlineProfileDS.OnlineProfile.Rows.Count = 1 Then
                    Dim lProfile As WIC.Vendor.dsOnlineProfile.OnlineProfileRow = CType(mWorkingOnlineProfileDS.OnlineProfile.Rows(0), WIC.Vendor.dsOnlineProfile.OnlineProfileRow)
                    If lProfile.OnlineProfileID <> lDupliDS.Tables.Item(0).Rows(0)("OnlineProfileID") Then lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                        "Duplicate {0} values exist.  Each {0} must be unique.".Replace("{0}", lblUserName.Text), "", CStr(txtUserName.Tag))
                Else
                    ' With no single working row to compare, any match counts as a duplicate.
                    lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "Duplicate {0} values exist.  Each {0} must be unique.".Replace("{0}", lblUserName.Text), "", CStr(txtUserName.Tag))
                End If
            End If

            ' Password minimum length, and the confirmation must be the same
            ' as the value entered into the Password field
            If txtPassword.Text.Trim.Length < 8 Then
                lBusinessRules.Add( _
                    DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The Password must be at least 8 characters.", "", CStr(txtPassword.Tag))
            End If

            ' Both sides are trimmed before comparing, so differences in leading or trailing
            ' spaces are ignored.
            If txtPassword.Text.Trim <> txtConfirmPassword.Text.Trim Then
                lBusinessRules.Add( _
                    DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The Confirmation Password does not match the Password entered.", "", CStr(txtConfirmPassword.Tag))
            End If

            ' Password strength: have at least 3 of the 4 classifications of characters.
            ' Number of character classifications that is currently used
            Dim iValue As Integer = 0

            ' One flag per character class, so each class is counted once however many times it
            ' appears.
            Dim bLowerCase As Boolean = False
            Dim bUpperCase As Boolean = False
            Dim bNumeric As Boolean = False
            Dim bSpecialChars As Boolean = False

            ' Check if the password is at least the minimum length first
            ' If it is, then check whether or not it is strong enough
            If txtPassword.Text.Trim.Length >= 8 Then
                ' Example: "abcdefg1" yields lower case and numeric, so iValue is 2 and the
                ' password is rejected. "Abcdefg1" reaches 3 at its last character and passes.
                For Each c As Char In txtPassword.Text.Trim.ToCharArray
                    ' Check if there's a numeric, if it's the first time, add to iValue
                    If Not bNumeric AndAlso WIC.Common.Utilities.IsNumericCharacter(Asc(c)) Then
                        bNumeric = True
                        iValue = iValue + 1
                    End If
                    ' Check if there's a lower case, if it's the first time, add to iValue
                    If Not bLowerCase AndAlso WIC.Common.Utilities.IsLowerCaseCharacter(Asc(c)) Then
                        bLowerCase = True
                        iValue = iValue + 1
                    End If
                    ' Check if there's an upper case, if it's the first time, add to iValue
                    If Not bUpperCase AndAlso WIC.Common.Utilities.IsUpperCaseCharacter(Asc(c)) Then
                        bUpperCase = True
                        iValue = iValue + 1
                    End If
                    ' Check if there's a special character, if it's the first time, add to iValue
                    If Not bSpecialChars AndAlso InStr(PASSWORD_CHARS_SPECIAL, c) > 0 Then
                        bSpecialChars = True
                        iValue = iValue + 1
                    End If
                    ' Three classes are enough, so the scan stops early.
                    If iValue >= 3 Then Exit For
                Next

                ' If there's less than 3 character classifications, then the password is not strong
                If iValue <= 2 Then
                    lBusinessRules.Add( _
                        DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The Password given is not strong enough.", "", CStr(txtPassword.Tag))
                End If
            End If

            'Security Questions
            Dim lSecurityQuestions As String = ""
            ' lSecurityQuestions records which combos have a selection, in order. For example,
            ' questions 1 and 3 chosen gives "13". A selected question requires its answer.
            If cboSecurityQues1.SelectedIndex > -1 Then
                lSecurityQuestions = lSecurityQuestions + "1"
                If txtSecurityAnswer1.Text.Trim.Length = 0 Then
                    lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredField).Replace("{Control Label}", lblSecurityAnswer1.Text), "", CStr(txtSecurityAnswer1.Tag))
                End If
            End If
            If cboSecurityQues2.SelectedIndex > -1 Then
                lSecurityQuestions = lSecurityQuestions + "2"
                If txtSecurityAnswer2.Text.Trim.Length = 0 Then
                    lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredField).Replace("{Control Label}", lblSecurityAnswer2.Text), "", CStr(txtSecurityAnswer2.Tag))
                End If
            End If
            If cboSecurityQues3.SelectedIndex > -1 Then
                lSecurityQuestions = lSecurityQuestions + "3"
                If txtSecurityAnswer3.Text.Trim.Length = 0 Then
                    lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredField).Replace("{Control Label}", lblSecurityAnswer3.Text), "", CStr(txtSecurityAnswer3.Tag))
                End If
            End If
            ' Uniqueness is checked only when at least two questions are selected. A single
            ' selection, or none, skips this block.
            If lSecurityQuestions.Length > 1 Then
                Select Case True
                    ' All three selected: Select Case True reports only the first equal pair it
                    ' finds, tagging both combos of that pair.
                    Case lSecurityQuestions.Length = 3
                        Select Case True
                            Case cboSecurityQues1.SelectedValue.Equals(cboSecurityQues2.SelectedValue)
                                lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The selected security questions must be unique.", "", CStr(cboSecurityQues1.Tag))
                                lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The selected security questions must be unique.", "", CStr(cboSecurityQues2.Tag))
                            Case cboSecurityQues1.SelectedValue.Equals(cboSecurityQues3.SelectedValue)
                                lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The selected security questions must be unique.", "", CStr(cboSecurityQues1.Tag))
                                lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The selected security questions must be unique.", "", CStr(cboSecurityQues3.Tag))
                            Case cboSecurityQues2.SelectedValue.Equals(cboSecurityQues3.SelectedValue)
                                lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The selected security questions must be unique.", "", CStr(cboSecurityQues2.Tag))
                                lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The selected security questions must be unique.", "", CStr(cboSecurityQues3.Tag))
                        End Select
                    Case lSecurityQuestions.Length = 2
                        Select Case True
                            ' Questions 1 and 2 selected: only their uniqueness is checked.
                            Case lSecurityQuestions.Contains("1") AndAlso lSecurityQuestions.Contains("2")
                                If cboSecurityQues1.SelectedValue.Equals(cboSecurityQues2.SelectedValue) Then
                                    lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The selected security questions must be unique.", "", CStr(cboSecurityQues1.Tag))
                                    lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The selected security questions must be unique.", "", CStr(cboSecurityQues2.Tag))
                                End If
                            ' Questions 1 and 3 selected: besides the uniqueness check, question 2
                            ' is always reported as required.
                            Case lSecurityQuestions.Contains("1") AndAlso lSecurityQuestions.Contains("3")
                                If cboSecurityQues1.SelectedValue.Equals(cboSecurityQues3.SelectedValue) Then
                                    lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The selected security questions must be unique.", "", CStr(cboSecurityQues1.Tag))
                                    lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The selected security questions must be unique.", "", CStr(cboSecurityQues3.Tag))
                                End If
                                lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The Security Question 2 must be selected.", "", CStr(cboSecurityQues2.Tag))
                            ' Questions 2 and 3 selected: besides the uniqueness check, question 1
                            ' is always reported as required.
                            Case lSecurityQuestions.Contains("2") AndAlso lSecurityQuestions.Contains("3")
                                If cboSecurityQues2.SelectedValue.Equals(cboSecurityQues3.SelectedValue) Then
                                    lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The selected security questions must be unique.", "", CStr(cboSecurityQues2.Tag))
                                    lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The selected security questions must be unique.", "", CStr(cboSecurityQues3.Tag))
                                End If
                                lBusinessRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "The Security Question 1 must be selected.", "", CStr(cboSecurityQues1.Tag))
                        End Select
                End Select
            End If
        Catch ex As Exception
            ' Any exception during checking, such as a failed username lookup, is turned into a
            ' rule so that the caller still receives a FormVerificationException with the message.
            lBusinessRules.Add( _
                DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                ex.Message, _
                "", _
                "")
        Finally
            ' When any rule exists the exception leaves here, so the ClearHalo and cleanup below
            ' run only on success.
            If lBusinessRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(lBusinessRules)
            End If

            ClearHalo()
            lBusinessRules = Nothing
        End Try
    End Sub

    Private Sub llblPasswordHelp_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblPasswordHelp.LinkClicked
        Dim msg As String
        ' Text shown to the user. The checks it describes are applied in Verify.
        msg = "Passwords must be 8 to 24 characters long and each password must have at least 3 of 4 classifications of characters.  " & _
            Environment.NewLine & Environment.NewLine & _
            "The four classifications of characters for a strong password are lower case letters (a to z), upper case letters (A to Z), numbers (0 to 9), and special characters (~,!,@,#,$,^,-,_)."
        MessageBox.Show(msg, "Strong Password Help", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Sets the context help topic, then builds the interface. If setup fails, every top-level
    ''' control except Cancel is disabled so no half-bound profile can be saved.
    ''' </summary>
    Private Sub FrmOnlineProfile_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            'Set up the context help file for this form
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "50100")

            InitializeInterface()
        Catch ex As Exception
            Dim ctl As Control
            For Each ctl In Me.Controls
                ctl.Enabled = False
            Next
            btnCancel.Enabled = True
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Must run after OnlineProfileDS, and CurrentVendor if any, are set, because it copies the
    ''' dataset and picks the layout from CurrentVendor. It leaves the working copy with exactly one
    ''' profile row, so later handlers read Rows(0).
    ''' </summary>
    Public Sub InitializeInterface()
        Try
            ' Works on a copy so that Cancel leaves the caller's dataset untouched.
            mWorkingOnlineProfileDS = CType(OnlineProfileDS.Copy, WIC.Vendor.dsOnlineProfile)

            ' Default of 30 expiration days, used unless the application parameters give one
            ' value.
            Dim lExpirationDays As Decimal = 30
            Dim lDS As DataSet
            lDS = ServiceInstance.VendorServices.GetVendorOnlineApplicationParameters

            'Get Default valued from database
            Dim dv As DataView = New DataView()
            dv.Table = lDS.Tables(0)
            dv.RowFilter = "[Page] = 'Web Access Information' AND [Feature] = 'ExpirationDays'"
            ' The parameter is used only when exactly one row matches, and it is capped at 99. For
            ' example, a stored 120 becomes 99.
            If dv.Count = 1 Then

                lExpirationDays = CType(dv(0)("Value"), Decimal)
                If lExpirationDays > 99 Then lExpirationDays = 99
            End If
            txtExtendDays.Text = CType(lExpirationDays, String)

            ' No profile yet: a new row is seeded with ID 0, active, not locked, and an expiration
            ' date that many days from now.
            If mWorkingOnlineProfileDS.OnlineProfile.Rows.Count = 0 Then
                Dim row As WIC.Vendor.dsOnlineProfile.OnlineProfileRow
                row = CType(mWorkingOnlineProfileDS.OnlineProfile.NewRow, WIC.Vendor.dsOnlineProfile.OnlineProfileRow)
                row.OnlineProfileID = 0
                row.UserName = ""
                row.Password = ""
                row.Active = "Y"
                row.Locked = "N"
                row.ExpirationDate = Now().AddDays(lExpirationDays)
                chkActive.Checked = True
                chkLocked.Checked = False
                If CurrentVendor Is Nothing Then
                    ' For a new vendor, an ID is requested from the service. A blank reply leaves
                    ' VendorID unset.
                    Dim lPVendorID As String = ServiceInstance.VendorServices.GetNextPVendorID
                    If lPVendorID.Trim.Length <> 0 Then
                        row.VendorID = lPVendorID
                        row.OldVendorID = lPVendorID
                    End If
                Else
                    row.VendorID = CurrentVendor.VendorId
                End If
                mWorkingOnlineProfileDS.OnlineProfile.Rows.Add(row)
            Else
                'Decrypt password and security answers to display in text boxes 
                Dim row As WIC.Vendor.dsOnlineProfile.OnlineProfileRow
                ' Existing profile: the password and any non-null, non-empty answers are decrypted
                ' in place in the working row, so the bound text boxes show plain text.
                row = CType(mWorkingOnlineProfileDS.OnlineProfile.Rows(0), WIC.Vendor.dsOnlineProfile.OnlineProfileRow)

                Dim lKey As String = String.Empty
                Dim lIV As String = String.Empty

                Dim lCrypt As New DRALENIA.BPDS.Security.CryptographicProvider

                Dim lNewPassword As String = String.Empty
                Dim lNewSecurityAnswer1 As String = String.Empty
                Dim lNewSecurityAnswer2 As String = String.Empty
                Dim lNewSecurityAnswer3 As String = String.Empty

                ' GetParts fills the key and IV by reference. They are shared by every Decrypt
                ' call below.
                WIC.Common.Utilities.GetParts(lKey, lIV)
                lNewPassword = lCrypt.Decrypt(row.Password, lKey, lIV)
                row.Password = lNewPassword

                If Not IsDBNull(row("SecurityAnswer1")) Then
                    If row("SecurityAnswer1").Length > 0 Then
                        lNewSecurityAnswer1 = lCrypt.Decrypt(row.SecurityAnswer1, lKey, lIV)
                        row.SecurityAnswer1 = lNewSecurityAnswer1
                    End If
                End If
                If Not IsDBNull(row("SecurityAnswer2")) Then
                    If row("SecurityAnswer2").Length > 0 Then
                        lNewSecurityAnswer2 = lCrypt.Decrypt(row.SecurityAnswer2, lKey, lIV)
                        row.SecurityAnswer2 = lNewSecurityAnswer2
                    End If
                End If
                If Not IsDBNull(row("SecurityAnswer3")) Then
                    If row("SecurityAnswer3").Length > 0 Then
                        lNewSecurityAnswer3 = lCrypt.Decrypt(row.SecurityAnswer3, lKey, lIV)
                        row.SecurityAnswer3 = lNewSecurityAnswer3
                    End If
                End If

                ' The confirmation box is not data-bound, so it is preloaded with the decrypted
                ' password to let an unchanged password pass the match check.
                txtConfirmPassword.Text = row.Password
                chkActive.Checked = row.Active = "Y"
                chkLocked.Checked = row.Locked = "Y"
            End If

            ' Only one vendor panel is shown, moved to the top-left. New vendors get bound entry
            ' fields, and existing vendors get read-only labels.
            If CurrentVendor Is Nothing Then ' get info for new vendor
                grbNewVendor.Visible = True
                grbCurrentVendor.Visible = False
                grbNewVendor.Location = New Point(12, 12)
                txtVendorName.DataBindings.Add("Text", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.VendorNameColumn.ColumnName)
                txtFirstName.DataBindings.Add("Text", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.FirstNameColumn.ColumnName)
                txtLastName.DataBindings.Add("Text", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.LastNameColumn.ColumnName)
                umeTelephoneNumber.DataBindings.Add("Text", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.TelephoneColumn.ColumnName)
                txtEmail.DataBindings.Add("Text", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.EmailColumn.ColumnName)

            Else
                grbNewVendor.Visible = False
                grbCurrentVendor.Visible = True
                grbCurrentVendor.Location = New Point(12, 12)
                lblCurrentVendorName.Text = CurrentVendor.TradeName.Trim()
                lblCurrentVendorID.Text = CurrentVendor.VendorId
                lblCurrentStampNumber.Text = CurrentVendor.StampNumber.Trim()
            End If
            txtUserName.DataBindings.Add("Text", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.UserNameColumn.ColumnName)
            txtPassword.DataBindings.Add("Text", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.PasswordColumn.ColumnName)
            lblExpirationDt.DataBindings.Add("Text", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.ExpirationDateColumn.ColumnName)
            ' The bound label first shows the raw date text. It is then reformatted to date-only
            ' for display.
            If lblExpirationDt.Text.Length > 0 Then lblExpirationDt.Text = CType(lblExpirationDt.Text, Date).ToString("MM/dd/yyyy")

            lblLastLoginAttemptDt.DataBindings.Add("Text", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.LastLoginAttemptColumn.ColumnName)
            ' The last login attempt is reformatted to date and time in the same way, when
            ' present.
            If lblLastLoginAttemptDt.Text.Length > 0 Then lblLastLoginAttemptDt.Text = CType(lblLastLoginAttemptDt.Text, Date).ToString("MM/dd/yyyy h:mm tt")

            ' Each combo gets its data source first, then its initial selection from the row, or
            ' no selection when the row's ID is blank, and only then its binding, so an empty ID
            ' shows as no selection.
            cboSecurityQues1.DataSource = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.SecurityQuestion, True, False)
            cboSecurityQues1.ValueMember = "ExternalID"
            cboSecurityQues1.DisplayMember = "Description"
            If mWorkingOnlineProfileDS.OnlineProfile.Rows.Count > 0 AndAlso mWorkingOnlineProfileDS.OnlineProfile.Rows(0).Item("SecurityQuestionID1").ToString.Length > 0 Then
                cboSecurityQues1.SelectedValue = mWorkingOnlineProfileDS.OnlineProfile.Rows(0).Item("SecurityQuestionID1")
            Else
                cboSecurityQues1.SelectedIndex = -1
            End If
            cboSecurityQues1.DataBindings.Add("SelectedValue", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.SecurityQuestionID1Column.ColumnName)
            txtSecurityAnswer1.DataBindings.Add("Text", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.SecurityAnswer1Column.ColumnName)

            ' Same setup as question 1, for the row's second question.
            cboSecurityQues2.DataSource = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.SecurityQuestion, True, False)
            cboSecurityQues2.ValueMember = "ExternalID"
            cboSecurityQues2.DisplayMember = "Description"
            If mWorkingOnlineProfileDS.OnlineProfile.Rows.Count > 0 AndAlso mWorkingOnlineProfileDS.OnlineProfile.Rows(0).Item("SecurityQuestionID2").ToString.Length > 0 Then
                cboSecurityQues2.SelectedValue = mWorkingOnlineProfileDS.OnlineProfile.Rows(0).Item("SecurityQuestionID2")
            Else
                cboSecurityQues2.SelectedIndex = -1
            End If
            cboSecurityQues2.DataBindings.Add("SelectedValue", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.SecurityQuestionID2Column.ColumnName)
            txtSecurityAnswer2.DataBindings.Add("Text", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.SecurityAnswer2Column.ColumnName)

            ' Same setup as question 1, for the row's third question.
            cboSecurityQues3.DataSource = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.SecurityQuestion, True, False)
            cboSecurityQues3.ValueMember = "ExternalID"
            cboSecurityQues3.DisplayMember = "Description"
            If mWorkingOnlineProfileDS.OnlineProfile.Rows.Count > 0 AndAlso mWorkingOnlineProfileDS.OnlineProfile.Rows(0).Item("SecurityQuestionID3").ToString.Length > 0 Then
                cboSecurityQues3.SelectedValue = mWorkingOnlineProfileDS.OnlineProfile.Rows(0).Item("SecurityQuestionID3")
            Else
                cboSecurityQues3.SelectedIndex = -1
            End If
            cboSecurityQues3.DataBindings.Add("SelectedValue", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.SecurityQuestionID3Column.ColumnName)
            txtSecurityAnswer3.DataBindings.Add("Text", mWorkingOnlineProfileDS.OnlineProfile, mWorkingOnlineProfileDS.OnlineProfile.SecurityAnswer3Column.ColumnName)

            BindingContext.Item(mWorkingOnlineProfileDS).Position = 1
        Catch ex As Exception
            ' Let the caller handle the exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Closes the dialog with Cancel, leaving the caller's dataset unchanged.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' Save path: commit pending edits, validate, save the vendor if new, sync flags, then save the
    ''' profile. Any failure, including a verification exception, goes to HandleException and leaves
    ''' the dialog open.
    ''' </summary>
    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            ' Pushes values still held in focused, bound controls into the row so that Verify and
            ' the save see them.
            BindingContext.Item(mWorkingOnlineProfileDS.OnlineProfile).EndCurrentEdit()

            ' Throws on any failed rule, which skips everything below.
            Verify()

            Dim row As WIC.Vendor.dsOnlineProfile.OnlineProfileRow
            row = CType(mWorkingOnlineProfileDS.OnlineProfile.Rows(0), WIC.Vendor.dsOnlineProfile.OnlineProfileRow)
            If CurrentVendor Is Nothing Then
                Dim lVendorID As String = row.VendorID
                ' The name is upper-cased and trimmed, and single quotes are doubled, before it is
                ' passed to SavePVendor.
                Dim lVendorName As String = row.VendorName.Replace("'", "''").ToUpper.Trim()
                ServiceInstance.VendorServices.SavePVendor(lVendorID, lVendorName)
            End If
            ' The checkboxes are not bound, so their state is copied into the Y/N columns. A
            ' column is written only when it differs.
            If chkActive.Checked And row.Active = "N" Then
                row.Active = "Y"
            ElseIf Not chkActive.Checked And row.Active = "Y" Then
                row.Active = "N"
            End If

            If chkLocked.Checked And row.Locked = "N" Then
                row.Locked = "Y"
            ElseIf Not chkLocked.Checked And row.Locked = "Y" Then
                row.Locked = "N"
            End If

            ' The profile is sent only when the working copy has changes. The service's XML reply
            ' is loaded back into the working copy, which is then marked unchanged.
            If mWorkingOnlineProfileDS.GetChanges IsNot Nothing Then
                Dim xml As String = ServiceInstance.VendorServices.SaveOnlineProfiles(mWorkingOnlineProfileDS)
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                translator.fromXML(xml, CObj(mWorkingOnlineProfileDS))
                mWorkingOnlineProfileDS.AcceptChanges()
            End If
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sets the expiration date to today plus the number of days entered, and refreshes the labels.
    ''' </summary>
    Private Sub btnExtendExpDt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtendExpDt.Click
        Dim row As WIC.Vendor.dsOnlineProfile.OnlineProfileRow
        row = CType(mWorkingOnlineProfileDS.OnlineProfile.Rows(0), WIC.Vendor.dsOnlineProfile.OnlineProfileRow)
        If row IsNot Nothing Then
            ' Rejects 0, 00 and blank. Digit-only typing is enforced by txtExtendDays_KeyPress.
            If txtExtendDays.Text.Trim = "0" Or txtExtendDays.Text.Trim = "00" Or txtExtendDays.Text.Trim = String.Empty Then
                MessageBox.Show("The Days to Extend is not valid.  Values must be between 1 and 99.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ' The text is converted implicitly to a number of days. For example, "15" gives
                ' today + 15 days, counted from midnight rather than the current time.
                row.ExpirationDate = Today.AddDays(txtExtendDays.Text)
                lblExpirationDt.Text = row.ExpirationDate.ToString("MM/dd/yyyy")
                If lblLastLoginAttemptDt.Text.Length > 0 Then lblLastLoginAttemptDt.Text = CType(lblLastLoginAttemptDt.Text, Date).ToString("MM/dd/yyyy h:mm tt")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Discards keystrokes in the name boxes that the shared name validator rejects. Setting
    ''' Handled to True suppresses the character.
    ''' </summary>
    Private Sub txtFirstLastName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFirstName.KeyPress, txtLastName.KeyPress
        Try

            e.Handled = Not WIC.Common.Utilities.IsNameValid(AscW(e.KeyChar))

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    Private Sub txtUserName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtUserName.KeyPress
        Try

            ' Usernames accept only characters the alphanumeric-ID check allows.
            e.Handled = Not WIC.Common.Utilities.IsAlphanumericId(AscW(e.KeyChar))

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    Private Sub txtPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPassword.KeyPress
        Try

            Dim lGood As Boolean = False

            ' A character is accepted if it passes the alphanumeric-ID check or appears in
            ' PASSWORD_CHARS_SPECIAL. Everything else is dropped, so typed passwords stay within
            ' the classes Verify counts.
            If Not WIC.Common.Utilities.IsAlphanumericId(AscW(e.KeyChar)) Then
                If InStr(PASSWORD_CHARS_SPECIAL, e.KeyChar) > 0 Then lGood = True
            Else
                lGood = True
            End If


            e.Handled = Not lGood

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    Private Sub txtConfirmPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtConfirmPassword.KeyPress
        Try

            Dim lGood As Boolean = False

            ' Same filter as the password box, so both boxes accept the same characters and can
            ' match.
            If Not WIC.Common.Utilities.IsAlphanumericId(AscW(e.KeyChar)) Then
                If InStr(PASSWORD_CHARS_SPECIAL, e.KeyChar) > 0 Then lGood = True
            Else
                lGood = True
            End If

            e.Handled = Not lGood

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    Private Sub txtExtendDays_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtExtendDays.KeyPress
        Try
            ' Only digits are accepted, which keeps the text convertible in btnExtendExpDt_Click.
            e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub
End Class
