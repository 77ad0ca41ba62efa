' Drives a dialog that replaces a vendor's stamp number, in two modes. In Add mode it loads the
' vendor's current stamp and takes a new number, dates and a reason. Verify checks them, then the
' replacement goes as XML to the vendor service, the returned vendor event is kept and the
' replacement-stamp letter opens. In Read mode it loads a saved replacement by occurrence ID,
' shows it read-only and offers only Close and Print. The vendor ID assignment rule and the Keep
' Current Stamp Number check box decide which fields can be edited, and clicking the box rebuilds
' the whole interface.
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports WIC.Windows.Reporting
Imports WIC.Security
Imports WIC.MailMerge
Imports WIC.Reporting
Imports WIC.Shared
Imports WIC.Vendor
Imports WIC.Windows.FoodInstruments
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.OpenXml

Public Class frmReplaceVendorStamp
    Inherits frmDialogBase

    ''' <summary>
    ''' Read once when the form is built. KeepStampNumber forces the keep-current check box on and
    ''' hides it, so the user cannot choose a new number.
    ''' </summary>
    Private eVendorIDAssignmentMethod As WIC.LocalCache.BusinessRules.VendorIDAssignmentMethodEnum = LocalCache.BusinessRules.GetVendorIDAssignmentMethod
    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' Filled only in Read mode by InitializeInterface, and passed to the letter by Print. The OK
    ''' handler builds its own local item instead.
    ''' </summary>
    Private ReplaceStamp As New StampReplacementItem
    Private mBrokenRules As Rules = New Rules
    Private mResourceManager As ResourceManager = New ResourceManager
    ''' <summary>
    ''' Target length for zero-padding stamp numbers. Add mode reads it again and also sets it as
    ''' the MaxLength of both stamp text boxes.
    ''' </summary>
    Private StampNumberMaxLength As Integer = LocalCache.BusinessRules.GetStampLength

    ''' <summary>
    ''' InitializeInterface runs on Load and reads the form mode and occurrence. Both need to be set
    ''' before the form is shown.
    ''' </summary>
    Public Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call
        mVendorInfo = vendorInfo
    End Sub

    ''' <summary>
    ''' Sets up the controls for the current form mode. It also runs again on every click of the
    ''' check box, so it must rebuild every field from the mode and checked state alone.
    ''' </summary>
    Public Sub InitializeInterface()
        Dim sStampInfo As String
        Dim stampXlator As Translator = New Translator
        Dim stamp As VendorStamp = New VendorStamp
        Try
            Me.LoadReasonCode()
            If eVendorIDAssignmentMethod = WIC.LocalCache.BusinessRules.VendorIDAssignmentMethodEnum.KeepStampNumber Then
                Me.chkUseExisting.Checked = True
                chkUseExisting.Visible = False
            Else
                chkUseExisting.Visible = True
            End If

            ' Add mode fetches the vendor's current stamp so that, when the number is kept, its
            ' issue and bank dates can be reused unchanged.
            If mFormMode = FormModeTypeEnum.Add Then
                sStampInfo = ServiceAgents.ServiceInstance.VendorServices().GetVendorStamp(mVendorInfo.Vendor.StampNumber)
                stampXlator.fromXML(sStampInfo, stamp)

                btnOK.Visible = True
                btnCancel.Visible = True
                btnClose.Visible = False
                btnPrint.Visible = False
                StampNumberMaxLength = BusinessRules.GetStampLength
                txtNewStampNumber.MaxLength = StampNumberMaxLength
                txtVerifyStampNumber.MaxLength = StampNumberMaxLength
                Me.lblStampNumber.Text = mVendorInfo.Vendor.StampNumber
                ' Keeping the number locks both stamp boxes to the current number, uses the
                ' existing dates and leaves no termination date. Otherwise the termination date
                ' defaults to today and every field is open for entry.
                If eVendorIDAssignmentMethod = WIC.LocalCache.BusinessRules.VendorIDAssignmentMethodEnum.KeepStampNumber Or _
                    chkUseExisting.Checked Then
                    uccBankTerminationDate.Value = DBNull.Value
                    uccBankTerminationDate.Enabled = False
                    cboReason.SelectedItem = ""
                    cboReason.Enabled = True
                    uccStampIssuedDate.Value = stamp.IssueDate
                    uccStampIssuedDate.Enabled = False
                    uccBankEffectiveDate.Value = stamp.BankDateActivated
                    uccBankEffectiveDate.Enabled = False
                    txtNewStampNumber.Text = mVendorInfo.Vendor.StampNumber
                    txtVerifyStampNumber.Text = mVendorInfo.Vendor.StampNumber
                    txtNewStampNumber.Enabled = False
                    txtVerifyStampNumber.Enabled = False
                Else
                    uccBankTerminationDate.Value = Today
                    uccBankTerminationDate.Enabled = True
                    cboReason.SelectedItem = ""
                    cboReason.Enabled = True
                    uccStampIssuedDate.Value = DBNull.Value
                    uccStampIssuedDate.Enabled = True
                    uccBankEffectiveDate.Value = DBNull.Value
                    uccBankEffectiveDate.Enabled = True
                    txtNewStampNumber.Text = String.Empty
                    txtVerifyStampNumber.Text = String.Empty
                    txtNewStampNumber.Enabled = True
                    txtVerifyStampNumber.Enabled = True
                End If

            ElseIf mFormMode = FormModeTypeEnum.Read Then
                ' Read mode loads the saved replacement by occurrence ID into the ReplaceStamp
                ' field, so Print can pass the same item to the letter later.
                sStampInfo = ServiceAgents.ServiceInstance.VendorServices().GetStampReplacement(mOccurence.OccurenceID)
                stampXlator.fromXML(sStampInfo, ReplaceStamp)
                uccBankTerminationDate.Value = ReplaceStamp.BankTerminationDate
                uccBankEffectiveDate.Value = ReplaceStamp.BankEffectiveDate
                uccStampIssuedDate.Value = ReplaceStamp.IssueDate
                cboReason.SelectedValue = ReplaceStamp.ReturnedReasonCode
                txtNewStampNumber.Text = ReplaceStamp.NewStampNumber
                txtVerifyStampNumber.Text = ReplaceStamp.NewStampNumber
                lblStampNumber.Text = ReplaceStamp.OldStampNumber
                cboReason.Enabled = False
                uccBankTerminationDate.ReadOnly = True
                uccBankEffectiveDate.ReadOnly = True
                uccStampIssuedDate.ReadOnly = True
                txtNewStampNumber.ReadOnly = True
                txtVerifyStampNumber.ReadOnly = True
                txtNewStampNumber.Enabled = False
                txtVerifyStampNumber.Enabled = False
                btnOK.Visible = False
                btnCancel.Visible = False
                btnClose.Visible = True
                btnPrint.Visible = True
                chkUseExisting.Enabled = False
                ' Whether the number was kept is not loaded from the service; it is inferred from
                ' old and new numbers being equal.
                If lblStampNumber.Text = txtNewStampNumber.Text Then
                    chkUseExisting.Checked = True
                End If

            End If
            ' In Read mode, pressing Escape now closes the form through btnClose.
            If btnClose.Enabled And mFormMode = FormModeTypeEnum.Read Then
                CancelButton = btnClose
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Public Sub ClearControls()
        Try
            ' The termination date resets to today and every other field to blank, matching the
            ' new-number defaults in Add mode.
            uccBankTerminationDate.Text = System.DateTime.Today
            uccBankEffectiveDate.Text = ""
            uccStampIssuedDate.Text = ""
            cboReason.Text = ""
            txtNewStampNumber.Text = ""
            txtVerifyStampNumber.Text = ""
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Fills the reason combo with the replace-stamp reasons from the dictionary. The value is
    ''' ExternalID, which the OK handler stores as the returned reason code.
    ''' </summary>
    Public Sub LoadReasonCode()
        Dim dli As New DictionaryListItems
        Dim defaultListItem As New DictionaryListItem

        Try

            dli = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.ReplaceStampReason, False, False)

            ' A new BindingContext gives the combo its own currency manager, so its selection is
            ' not shared with other controls bound to the same list.
            cboReason.BindingContext = New BindingContext

            If dli.Count > 0 Then
                With cboReason
                    .DataSource = dli
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    ' No reason is chosen at start, so Verify's SelectedIndex check makes the user
                    ' pick one.
                    .SelectedIndex = -1
                    If cboReason.SelectedValue <> String.Empty Then
                        .SelectedValue = "Description"
                    End If
                End With
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            dli = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Collects every broken rule before reporting, then throws one FormVerificationException from
    ''' Finally if any were found. Callers learn of failure only through that exception.
    ''' </summary>
    Public Sub Verify()
        Try
            ClearHalo()
            mBrokenRules.Clear()
            Dim bIssueDateIsEmpty As Boolean = False

            ' A date counts as empty when its value is DBNull or its text is blank. The flag lets
            ' the date-order check skip a missing issue date.
            If System.Object.ReferenceEquals(uccStampIssuedDate.Value, System.DBNull.Value) = True _
                    Or uccStampIssuedDate.Text = "" Then
                bIssueDateIsEmpty = True
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10024).Replace("{Control Label}", Me.lblStampIssuedDate.Text), "", CType(uccStampIssuedDate.Tag, String)))
            End If
            If System.Object.ReferenceEquals(uccBankEffectiveDate.Value, System.DBNull.Value) = True OrElse uccBankEffectiveDate.Text = "" Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10024).Replace("{Control Label}", Me.lblBankEffectiveDate.Text), "", CType(uccBankEffectiveDate.Tag, String)))
            End If
            ' A termination date is required only when a new number is issued; keeping the current
            ' number needs none.
            If (System.Object.ReferenceEquals(uccBankTerminationDate.Value, System.DBNull.Value) = True OrElse uccBankTerminationDate.Text = "") _
                    And chkUseExisting.Checked = False Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10024).Replace("{Control Label}", Me.lblBankTerminationDate.Text), "", CType(uccBankTerminationDate.Tag, String)))
            End If

            If txtNewStampNumber.Text.Trim.Length = 0 Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10024).Replace("{Control Label}", lblNewStampNumber.Text), "", CType(txtNewStampNumber.Tag, String)))
            End If

            If txtVerifyStampNumber.Text.Trim.Length = 0 Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10024).Replace("{Control Label}", lblVerifyStampNumber.Text), "", CType(txtVerifyStampNumber.Tag, String)))
            End If
            If cboReason.SelectedIndex = -1 Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10041).Replace("{Control Label}", lblReason.Text), "", CType(cboReason.Tag, String)))
            End If

            ' A new number equal to the current one is rejected unless the keep box is checked.
            ' This stops a user from re-entering the same number by accident.
            If txtNewStampNumber.Text = lblStampNumber.Text And Not chkUseExisting.Checked Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Fatal, "The replacement stamp number is the same as the current stamp number.  If this is correct, please check the Keep Current Stamp Number check box.", "", CType(txtNewStampNumber.Tag, String)))
            End If


            If txtVerifyStampNumber.Text <> txtNewStampNumber.Text Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10293), "", CType(txtVerifyStampNumber.Tag, String)))
                txtVerifyStampNumber.Focus()
            End If

            'Verify bank effective date >= stamp issued date
            'when both dates have been entered
            If Not (System.Object.ReferenceEquals(uccBankEffectiveDate.Value, System.DBNull.Value)) And uccBankEffectiveDate.Text <> "" And bIssueDateIsEmpty = False Then
                ' Checked only when both dates are present. For example, a bank effective date one
                ' day before the issue date adds a fatal rule and moves focus to the effective
                ' date.
                If CType(uccBankEffectiveDate.Value, DateTime) < uccStampIssuedDate.Value Then
                    mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10292), "", CType(uccBankEffectiveDate.Tag, String)))
                    uccBankEffectiveDate.Focus()
                End If
            End If

            Dim StampTranslator As New Translator
            Dim StampCollection As New VendorStamps
            Dim stamp As New VendorStamp
            Dim StampFound As Boolean = False
            ' Looks up the entered number. If it already belongs to a different vendor, that rule
            ' is added and the rest is skipped; Finally still throws.
            Dim sStampInfo As String = ServiceAgents.ServiceInstance.VendorServices.GetVendorStamp(txtNewStampNumber.Text)
            StampTranslator.fromXML(sStampInfo, stamp)
            If stamp.VendorId <> "" And stamp.VendorId <> mVendorInfo.Vendor.VendorId Then
                mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10295), "", CType(txtNewStampNumber.Tag, String)))
                Exit Sub
            End If

            ' When the number changes, every stamp is scanned. Any existing stamp with the same
            ' number, including this vendor's own earlier ones, makes it unavailable.
            If mVendorInfo.Vendor.StampNumber <> txtNewStampNumber.Text Then
                sStampInfo = ServiceAgents.ServiceInstance.VendorServices.GetAllVendorStamps
                StampTranslator.fromXML(sStampInfo, StampCollection)
                For Each s As VendorStamp In StampCollection
                    If txtNewStampNumber.Text = s.StampNumber Then
                        StampFound = True
                        Exit For
                    End If
                Next
                If StampFound = True Then
                    mBrokenRules.Add(New Rule(Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10294), "", CType(txtNewStampNumber.Tag, String)))
                End If
            End If
        Catch ex As Exception
            ' A failure during the checks, such as a service error, becomes a fatal rule, so it
            ' reaches the user as a verification error.
            mBrokenRules.Add(Rule.LevelTypeEnum.Fatal, ex.Message, "", "")
        Finally
            If mBrokenRules.Count > 0 Then Throw New FormVerificationException(mBrokenRules)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the letter dialog for this replacement. In Read mode the letter gets the form's mode
    ''' too, so it opens the same way the form did.
    ''' </summary>
    Private Sub ShowLetter(ByVal ReplaceStamp As StampReplacementItem)
        Dim SendLetters As New frmSendLetters(mOccurence, mVendorInfo, WIC.Vendor.VendorLetterTypeEnum.ReplaceStamp, "", Nothing)
        Try
            SendLetters.StampReplacementItem = ReplaceStamp
            If mFormMode = FormModeTypeEnum.Read Then
                SendLetters.Mode = mFormMode
            End If
            SendLetters.ShowDialog()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmReplaceVendorStamp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help file is found relative to the application's base directory, one folder up in a
        ' help folder.
        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "470")
        ' Init Resource Manager and Icon
        Dim mResourceManager As New WIC.Common.ResourceManager
        Me.Icon = mResourceManager.GetIcon(4064)

        InitializeInterface()
    End Sub

    ''' <summary>
    ''' Verify throws when any rule fails. That exception jumps to the Catch, so nothing is saved,
    ''' no letter opens and the dialog stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim ve As New VendorEvent
        Dim EventDescrip As String = mOccurence.Description
        Dim ReplaceStamp As New StampReplacementItem
        Dim AllStamps As New VendorStamps
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim sStampReplacementXml As String = String.Empty
        Me.Cursor = Cursors.WaitCursor
        Try
            mBrokenRules.Clear()
            Verify()

            With ReplaceStamp
                .NewStampNumber = txtNewStampNumber.Text

                If chkUseExisting.Checked = False Then
                    .BankTerminationDate = CType(uccBankTerminationDate.Value, Date)
                End If

                ' Concatenating with an empty string turns DBNull or Nothing into an empty string,
                ' so a missing date falls back to the current time.
                If String.IsNullOrEmpty("" & uccBankEffectiveDate.Value) Then
                    .BankEffectiveDate = DateTime.Now
                Else
                    .BankEffectiveDate = CType(uccBankEffectiveDate.Value, Date)
                End If

                If String.IsNullOrEmpty("" & uccStampIssuedDate.Value) Then
                    .IssueDate = DateTime.Now
                Else
                    .IssueDate = CType(uccStampIssuedDate.Value, Date)
                End If

                .ReturnedReasonCode = cboReason.SelectedValue
                .VendorId = mVendorInfo.Vendor.VendorId


                ' A deactivate date is set only when the termination box holds a value. In the
                ' keep-number case it is left unset.
                If String.IsNullOrEmpty("" & uccBankTerminationDate.Value) Then
                Else
                    .DeactivateDate = CType(uccBankTerminationDate.Value, Date)
                End If
                .OldStampNumber = mVendorInfo.Vendor.StampNumber
            End With

            translator.toXML(ReplaceStamp, sStampReplacementXml)
            Dim vevent As New VendorEvent()
            Dim useExisting As Boolean = True
            If mVendorInfo.Vendor.StampNumber = txtNewStampNumber.Text.Trim Then
                useExisting = False
            End If
            ' The service returns the resulting vendor event as XML. It replaces the form's
            ' occurrence, so the caller gets the new event after OK.
            Dim sVendorEventInfo As String = ServiceAgents.ServiceInstance.VendorServices.ReplaceVendorStamp(sStampReplacementXml, ReplaceStamp.IssueDate, EventDescrip, mOccurence.StartDate, useExisting)
            translator.fromXML(sVendorEventInfo, vevent)
            mOccurence = vevent

            ' The letter opens before DialogResult is set, so the dialog closes only after the
            ' letter window is dismissed.
            ShowLetter(ReplaceStamp)

            DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Cancel and Close both return Cancel; the caller sees no difference between them.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            DialogResult = DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            DialogResult = DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Uses the replacement loaded in Read mode. Print is visible only in that mode.
            ShowLetter(ReplaceStamp)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub frmReplaceVendorStamp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyPreview is on, so an Enter pressed in any child control arrives here. The string
        ' constant is compared to the character code after conversion. Read mode hides OK.
        If Asc(e.KeyChar) = EnterKey AndAlso btnOK.Visible Then
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub ControlStampNumberInput(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNewStampNumber.KeyPress, txtVerifyStampNumber.KeyPress
        ' Setting Handled drops any key that IsNumericCharacter rejects, so the stamp boxes only
        ' receive characters it accepts.
        e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(Asc(e.KeyChar))
    End Sub

    Private Sub txtStampNumber_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNewStampNumber.Leave, txtVerifyStampNumber.Leave
        ' Short, non-empty entries are padded with zeros on the left when the box loses focus. For
        ' example, with a stamp length of 6, "123" becomes "000123", so the same number typed with
        ' or without leading zeros compares equal in Verify.
        If sender.Text.Length < StampNumberMaxLength And sender.Text.Length > 0 Then
            sender.Text = sender.Text.PadLeft(StampNumberMaxLength, "0"c)
        End If
    End Sub

    ''' <summary>
    ''' Click fires after the box has toggled, so InitializeInterface sees the new state. It swaps
    ''' between the keep-number and new-number layouts and throws away anything typed.
    ''' </summary>
    Private Sub chkUseExisting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkUseExisting.Click
        ClearHalo()
        InitializeInterface()
    End Sub
End Class
