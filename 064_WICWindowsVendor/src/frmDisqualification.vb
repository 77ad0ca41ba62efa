' Records a vendor disqualification, or shows a saved one, and then opens the disqualification
' letter dialog. On load the form sets help and icon, shows the vendor's stamp number, fills the
' reason list and sets the controls by mode. In view-only mode the stored disqualification is
' fetched by occurrence ID and shown read-only, and the OK button prints it. In add mode the
' entries are checked by Verify, saved through the vendor service, and the new record is passed to
' the letter dialog. mTermDisqualification carries the loaded record from EnableDisableControls to
' the print path in btnOK_Click.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Vendor
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Windows.Common

Public Class frmDisqualification
    Inherits WIC.Windows.Vendor.frmDialogBase

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The vendor info is kept so Load can show its stamp number and ShowLetter can hand it to the
    ''' letter dialog.
    ''' </summary>
    Public Sub New(ByVal vendorInfo As VendorInfo)

        'This call is required by the Windows Form Designer.
        InitializeComponent()
        mVendorInfo = vendorInfo

        'Add any initialization after the InitializeComponent() call.

    End Sub

#End Region
#Region " Class Level Variables "

    Private mBrokenRules As New Rules
    ''' <summary>
    ''' Filled only in view-only mode; btnOK_Click prints this record when the form is not in add
    ''' mode.
    ''' </summary>
    Private mTermDisqualification As New TermDisqualification
    ''' <summary>
    ''' Nullable so Initialize overwrites the days box only when the property was actually set.
    ''' </summary>
    Private mDaysDisqualified As Nullable(Of Short)
#End Region
#Region " Constants "
    Private Const WindowTitle As String = "Disqualification"
    Private Const CancelText As String = "Close"
    Private Const PrintText As String = "&Print"
    Private Const OKText As String = "OK"
    Private Const DisqualificationDialogTitle As String = "Send Vendor Disqualification Letter"
    Private Const EnterKey As String = "13"

#End Region
#Region " Properties "

    ''' <summary>
    ''' Must be set before the form loads, because Initialize reads it during Load; the value then
    ''' replaces any days that EnableDisableControls filled in from the pending formula.
    ''' </summary>
    Public WriteOnly Property DaysDisqualified() As Short
        Set(ByVal Value As Short)
            mDaysDisqualified = New Nullable(Of Short)(Value)
        End Set
    End Property
#End Region
#Region " Private Methods "

    Private Sub Initialize()
        ' Reasons are bound before the controls are set, so the view-only SelectedValue assignment
        ' can match a loaded item.
        LoadDisqualificationReasons()
        EnableDisableControls()

        If mDaysDisqualified.HasValue Then
            Me.txtDaysDisqualified.Text = CStr(CInt(mDaysDisqualified))
        End If
    End Sub

    Private Sub LoadDisqualificationReasons()
        Dim mFormDictionaryItems As DictionaryListItems = New DictionaryListItems()

        Try
            mFormDictionaryItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.DisqualificationReasonsDictionaryCategory, False, False)
            ' Sorting by SortValue sets the order the reasons appear in the combo.
            mFormDictionaryItems.Sort("SortValue", SortDirection.Ascending)

            With Me.cboReasonForDisqualification
                ' A fresh BindingContext gives the combo its own currency manager, so its
                ' selection is not tied to other controls bound to the same list.
                .BindingContext = New BindingContext()
                .DataSource = mFormDictionaryItems
                .DisplayMember = "Description"
                .ValueMember = "ExternalID"
                ' No reason is selected at start; Verify reports this as a broken rule if the user
                ' leaves it so.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub EnableDisableControls()
        Dim mTranslator As New Translator
        Dim sXml As String

        Try
            If Me.IsViewOnly = True Then
                Me.uccDisqualificationDate.Enabled = False
                Me.uccBankDisqualificationDate.Enabled = False
                Me.cboReasonForDisqualification.Enabled = False
                Me.txtDaysDisqualified.Enabled = False
                Me.chkIsReferredToSNAP.Enabled = False
                Me.btnOK.Text = Me.PrintText
                Me.btnCancel.Text = Me.CancelText

                'Get the existing values from data base.
                sXml = ServiceAgents.ServiceInstance.VendorServices.GetTermDisqualification(Occurence.OccurenceID)
                ' fromXML fills the shared mTermDisqualification in place from the service's XML.
                mTranslator.fromXML(sXml, mTermDisqualification)

                Me.uccDisqualificationDate.Text = CType(mTermDisqualification.TerminationDate, String)
                Me.uccBankDisqualificationDate.Text = CType(mTermDisqualification.BankTermDate, String)
                ' SelectedValue matches against the ExternalID value member, so the stored Reason
                ' must be an ExternalID for the combo to show it.
                Me.cboReasonForDisqualification.SelectedValue = CType(mTermDisqualification.Reason, String)
                Me.txtDaysDisqualified.Text = CType(mTermDisqualification.DaysDisqualified, String)
                Me.chkIsReferredToSNAP.Checked = CType(mTermDisqualification.IsReferredToSNAP, Boolean)

            ElseIf Me.IsAdd = True Then
                ' The days box is prefilled only when the pending-disqualification formula
                ' applies; otherwise the user types it.
                If BusinessRules.GetPendingDisqualificationFormula() Then
                    Me.txtDaysDisqualified.Text = CType(BusinessRules.GetPendingDisqualificationDays(), String)
                End If
                Me.btnOK.Text = Me.OKText
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Every check runs and adds to mBrokenRules instead of stopping at the first failure; the
    ''' Finally block then throws one FormVerificationException holding all of them, which stops
    ''' btnOK_Click before anything is saved.
    ''' </summary>
    Private Sub Verify()
        Dim rm As New WIC.Common.ResourceManager
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.mBrokenRules.Clear()
        ClearHalo()
        Try
            'Date.
            If IsDate(Me.uccDisqualificationDate.Text) Then
                If IsNumeric(Me.txtDaysDisqualified.Text.Trim) Then
                    ' Example: with 30 days entered, a disqualification date later than now plus
                    ' 30 days is rejected. The check is skipped unless the date is valid and the
                    ' days are numeric.
                    If CDate(Me.uccDisqualificationDate.Text) > Date.Now.AddDays(CType(Me.txtDaysDisqualified.Text.Trim, Integer)) Then
                        Me.mBrokenRules.Add(Rule.LevelTypeEnum.Break, rm.GetString(10560), "", CStr(Me.uccDisqualificationDate.Tag))
                    End If
                End If
            End If

            ' An empty bank date is reported as required; otherwise it must parse as a date no
            ' earlier than today.
            If Me.uccBankDisqualificationDate.Text Is String.Empty Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Break, rm.GetString(10032).Replace("{Control Label}", Me.lblBankDisqualificationDate.Text), "", CStr(Me.uccBankDisqualificationDate.Tag))
            Else
                If Not IsDate(Me.uccBankDisqualificationDate.Text) Then
                    Me.mBrokenRules.Add(Rule.LevelTypeEnum.Break, rm.GetString(10638), "", CStr(Me.uccBankDisqualificationDate.Tag))
                ElseIf IsDate(Me.uccBankDisqualificationDate.Text) AndAlso DateTime.Parse(Me.uccBankDisqualificationDate.Text) < Today() Then
                    Me.mBrokenRules.Add(Rule.LevelTypeEnum.Break, rm.GetString(10638), "", CStr(Me.uccBankDisqualificationDate.Tag))
                End If
            End If
            If Me.uccDisqualificationDate.Text Is String.Empty Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Break, rm.GetString(10032).Replace("{Control Label}", Me.lblDateOfDisqualification.Text), "", CStr(Me.uccDisqualificationDate.Tag))
            Else
                If Not IsDate(Me.uccDisqualificationDate.Text) Then
                    Me.mBrokenRules.Add(Rule.LevelTypeEnum.Break, rm.GetString(10024).Replace("{Control Label}", Me.lblDateOfDisqualification.Text), "", CStr(Me.uccDisqualificationDate.Tag))
                End If
            End If

            If Me.cboReasonForDisqualification.SelectedIndex = -1 Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Break, rm.GetString(10041).Replace("{Control Label}", Me.lblReasonForDisqualification.Text), "", CStr(Me.cboReasonForDisqualification.Tag))
            End If

            ' Only emptiness is checked here; the key filter on this box keeps non-digit keys out.
            If Me.txtDaysDisqualified.Text = String.Empty Then
                Me.mBrokenRules.Add(Rule.LevelTypeEnum.Break, rm.GetString(10032).Replace("{Control Label}", Me.lblDaysDisqualified.Text), "", CStr(Me.txtDaysDisqualified.Tag))
            End If

        Catch ex As Exception
            Throw ex
        Finally
            ' Thrown from Finally, so when rules are broken this exception reaches the caller in
            ' place of anything rethrown from the Catch block.
            If Me.mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(Me.mBrokenRules)
            End If
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub ShowLetter(ByVal termDisqualification As TermDisqualification)
        Try
            Dim mSendLettersDialog As frmSendLetters

            ' The letter dialog gets the current occurrence, the vendor info, the disqualification
            ' letter type and the record to print.
            mSendLettersDialog = New frmSendLetters(mOccurence, mVendorInfo, VendorLetterTypeEnum.VendorDisqualificationForm, "Send Letter", Nothing)
            mSendLettersDialog.TermDisqualification = termDisqualification

            mSendLettersDialog.ShowDialog()
            ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here.
            mSendLettersDialog.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region
#Region " Form Event Handlers "

    Private Sub txtDaysDisqualified_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDaysDisqualified.KeyPress
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            'Only consider numeric characters.
            e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub frmDisqualification_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        ' The help file path is the application base directory plus the path given for the vendor
        ' executable in regular mode; topic 13500 opens for this form.
        Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICVendor, WIC.Common.HelpIntegration.MainExecutableModeEnum.Regular)
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
        Me.HelpProvider1.SetHelpKeyword(Me, "13500")
        Me.Icon = WIC.Common.ResourceManager.Icons(WIC.Common.ResourceManager.IconResourceLocatorTypeEnum.VendorInfractionFormIcon)

        Try
            'Form title.
            Me.Text = WindowTitle

            'Stamp number.
            Me.lblStampNumberValue.Text = Me.mVendorInfo.Vendor.StampNumber

            'Initialize screen.
            Initialize()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim mNewTermDisqualification As New TermDisqualification
        Dim xmlResults As String = String.Empty
        Dim mTranslator As New Translator
        Dim mVendorEvent As New VendorEvent
        Dim mFollowupActivity As New FollowupActivity

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try

            'Mode.
            If Me.mFormMode = FormModeTypeEnum.Add Then
                ' If Verify throws, the Catch below shows the broken rules through HandleException
                ' and the save below does not run.
                Verify()

                mNewTermDisqualification.TerminationDate = CDate(Me.uccDisqualificationDate.Text)
                mNewTermDisqualification.BankTermDate = CDate(Me.uccBankDisqualificationDate.Text)
                mNewTermDisqualification.Reason = Me.cboReasonForDisqualification.SelectedValue
                ' Verify only checks that this box is not empty before the conversion.
                mNewTermDisqualification.DaysDisqualified = CInt(Me.txtDaysDisqualified.Text)
                mNewTermDisqualification.IsReferredToSNAP = Me.chkIsReferredToSNAP.Checked
                mNewTermDisqualification.VendorId = mOccurence.VendorId
                mTranslator.toXML(mNewTermDisqualification, xmlResults)

                Dim mFollowupActivityResult As New WIC.Vendor.EventFollowupObj()
                ' The service saves the disqualification with its follow-up and returns XML that
                ' is translated into EventFollowupObj; the returned follow-up activity replaces
                ' mOccurence, so the letter is built from the saved occurrence.
                mTranslator.fromXML(ServiceAgents.ServiceInstance.VendorServices.SaveTermDisqualificationFollowup(mOccurence.StartDate, Me.mParentId, Me.mParentIsAnEvent, xmlResults, True), mFollowupActivityResult)
                Me.mOccurence = mFollowupActivityResult.FollowupActivity
                ' An EventId of 0 means no second event was created, so mSecondCreatedEvent is set
                ' only for a non-zero ID.
                If mFollowupActivityResult.VendorEvent.EventId <> 0 Then
                    Me.mSecondCreatedEvent = mFollowupActivityResult.VendorEvent
                End If

                ShowLetter(mNewTermDisqualification)
                ' Set after the letter dialog closes, so the modal form closes with OK once the
                ' save and letter are done.
                Me.DialogResult = DialogResult.OK

            Else
                ShowLetter(mTermDisqualification)
                ' None keeps the view-only dialog open after printing, so the letter can be
                ' printed again.
                Me.DialogResult = DialogResult.None

            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mTranslator = Nothing
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
