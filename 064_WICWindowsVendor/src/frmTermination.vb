' Runs a dialog that records a vendor termination or, for an existing one, shows it read-only and
' prints its letter. The constructor checks the vendor's current status first, and the Load
' handler closes the form when that check fails. Otherwise Initialize fills the reason list, then
' switches the controls by mode. btnOK_Click uses the button's caption to choose between verifying
' and saving a new termination and printing a stored one. Both paths end in ShowLetter, which
' opens the letter form for the chosen reason.
#Region " Imports "

Imports WIC.LocalCache
Imports WIC.Vendor
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports WIC.Common


#End Region


#Region " frmTermination code "

Public Class frmTermination

    ''' <summary>
    ''' Collects the validation failures from one Verify run; it is cleared at the start of each
    ''' run, so errors never carry over between clicks.
    ''' </summary>
    Private mBrokenRules As New Rules()
    ''' <summary>
    ''' Filled from the service only in view-only mode, and then passed to the letter form when
    ''' Print is clicked.
    ''' </summary>
    Private mTermDisqualification As New TermDisqualification

    Private mIsDialogCalledForEvent As Boolean
    ''' <summary>
    ''' Set by the constructor when the vendor's status rules out a termination; the Load handler
    ''' reads it and closes the form instead of initializing.
    ''' </summary>
    Private mPreventLoading As Boolean = False

    Const WindowTitle As String = "Termination"
    ''' <summary>
    ''' These captions double as state: btnOK_Click compares btnOK.Text with OKText to decide
    ''' whether to save or print.
    ''' </summary>
    Const CancelText As String = "Close"
    Const PrintText As String = "Print"
    Const OKText As String = "OK"
    Const LetterWindowTitle As String = "Send Letter"

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' The vendor and mode must be assigned before CheckCanTerminateVendor runs, because
    ''' CanTerminateVendor reads both.
    ''' </summary>
    Public Sub New(ByVal vendorInfo As VendorInfo, ByVal icon As Icon, ByVal formMode As WIC.Windows.Common.FormModeTypeEnum)
        InitializeComponent()
        mVendorInfo = vendorInfo
        Mode = formMode
        CheckCanTerminateVendor()
        If Not icon Is Nothing Then
            Me.Icon = icon
        End If
    End Sub

    Private Sub CheckCanTerminateVendor()
        If Not CanTerminateVendor() Then
            Dim msg As String = "A terminate event cannot be added.  The vendor must be enrolled."
            MsgBox(msg, MsgBoxStyle.Exclamation, "Vendor Folder")
            mPreventLoading = True
        End If
    End Sub
    ''' <summary>
    ''' Only statuses "3", "4", "7" and "8" allow a termination, and a missing vendor, vendor record
    ''' or status gives False. Status "4" is rejected in Add mode only, so a status-4 vendor can
    ''' still be opened in other modes.
    ''' </summary>
    Private Function CanTerminateVendor() As Boolean

        If Not mVendorInfo Is Nothing AndAlso _
           Not mVendorInfo.Vendor Is Nothing AndAlso _
           Not mVendorInfo.Vendor.CurrentStatus Is Nothing Then

            'Cannot add a Termination event to vendor's already terminated (adding in NEW mode).
            If Me.Mode = FormModeTypeEnum.Add And _
            mVendorInfo.Vendor.CurrentStatus = "4" Then
                Return False
            End If

            Select Case mVendorInfo.Vendor.CurrentStatus
                Case "3", _
                    "4", _
                    "7", _
                    "8"
                    Return True
                Case Else
                    Return False
            End Select
        Else
            Return False

        End If

    End Function

    ''' <summary>
    ''' Called only from the Load handler, after mPreventLoading has been checked, so
    ''' mVendorInfo.Vendor is known to be non-null here.
    ''' </summary>
    Private Sub Initialize()
        LoadTerminationReasons()
        lblStampNumberValue.Text = mVendorInfo.Vendor.StampNumber

        EnableDisableControls()
    End Sub


    Private Sub LoadTerminationReasons()
        Dim termReasons As New DictionaryListItems
        Dim termReason As New DictionaryListItem()
        Try

            termReasons = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.VendorTerminationReasonCodes, False, False)
            ' The list is ordered by its SortValue field rather than by description, so the combo
            ' shows the dictionary's own ordering.
            termReasons.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            With cboReasonForTermination
                ' A fresh BindingContext gives this combo its own currency manager, so its
                ' position is not shared with other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = termReasons
                .DisplayMember = "Description"
                .ValueMember = "ExternalID"
                ' Starting with no selection makes the user pick a reason; Verify reports an error
                ' while SelectedIndex is still -1.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            HandleException(ex, CStr(Me.Text))
        Finally
            termReasons = Nothing
            termReason = Nothing
        End Try

    End Sub

    Private Sub EnableDisableControls()
        Dim mModifiedXml As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Try

            ' In view-only mode the saved record is fetched by the current occurrence's ID and
            ' copied into the disabled controls, and the OK button becomes Print.
            If IsViewOnly() Then
                uccBankTerminationDate.Enabled = False
                uccTerminationDate.Enabled = False
                cboReasonForTermination.Enabled = False
                btnOK.Text = PrintText
                btnCancel.Text = CancelText
                mModifiedXml = WIC.ServiceAgents.ServiceInstance.VendorServices.GetTermDisqualification(mOccurence.OccurenceID)
                translator.fromXML(mModifiedXml, mTermDisqualification)

                uccBankTerminationDate.Text = mTermDisqualification.BankTermDate
                uccTerminationDate.Text = mTermDisqualification.TerminationDate
                cboReasonForTermination.SelectedValue = mTermDisqualification.Reason

                ' Print is allowed only for a numeric reason greater than 0 and at most 4. For
                ' example "2" enables the button, while "5", "0" or a non-numeric value disables
                ' it.
                If IsNumeric(mTermDisqualification.Reason) AndAlso (CDbl(mTermDisqualification.Reason) > 0 And CDbl(mTermDisqualification.Reason) <= 4) Then
                    btnOK.Enabled = True
                Else
                    btnOK.Enabled = False
                End If

            Else
                If IsAdd() Then
                    btnOK.Text = OKText
                End If

            End If
        Catch ex As Exception
            HandleException(ex, CStr(Me.Text))
        End Try

    End Sub

    ''' <summary>
    ''' Every rule is checked, not just the first that fails, so the user sees all errors at once.
    ''' Focus moves to each failing control in turn, leaving it on the last one. Callers learn about
    ''' failures only through the FormVerificationException thrown from Finally.
    ''' </summary>
    Private Sub Verify()
        Dim rm As New WIC.Common.ResourceManager

        Me.Cursor = Cursors.WaitCursor
        mBrokenRules.Clear()
        ClearHalo()

        Try

            If uccBankTerminationDate.Text = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    rm.GetString(10032).Replace("{Control Label}", lblBankTerminationDate.Text), _
                    "", _
                    uccBankTerminationDate.Tag)

                uccBankTerminationDate.Focus()
            End If
            If uccBankTerminationDate.Text.Trim <> String.Empty Then
                ' The bank termination date may be today or later: today passes, because the
                ' comparison is strictly less-than, and yesterday fails.
                If CDate(uccBankTerminationDate.Text) < CDate(System.DateTime.Today) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    rm.GetString(10622).Replace("{0} date", lblBankTerminationDate.Text), _
                    "", _
                    uccBankTerminationDate.Tag)
                    uccBankTerminationDate.Focus()
                End If
            End If
            If uccTerminationDate.Text = String.Empty Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    rm.GetString(10032).Replace("{Control Label}", lblDateOfTermination.Text), _
                    "", _
                    uccTerminationDate.Tag)
                uccTerminationDate.Focus()
            End If
            If uccTerminationDate.Text.Trim <> String.Empty Then
                ' The termination date must be today or earlier, which is the reverse of the bank
                ' date rule; tomorrow fails.
                If CDate(uccTerminationDate.Text) > CDate(System.DateTime.Today) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    rm.GetString(10619).Replace("{0} date", lblDateOfTermination.Text), _
                    "", _
                    uccTerminationDate.Tag)
                    uccTerminationDate.Focus()
                End If
            End If
            If cboReasonForTermination.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, _
                    rm.GetString(10041).Replace("{Control Label}", lblReasonForTermination.Text), _
                    "", _
                    cboReasonForTermination.Tag)
                cboReasonForTermination.Focus()
            End If


        Catch ex As Exception
            Throw ex

        Finally
            Me.Cursor = Cursors.Default

            ' Throwing here, inside Finally, means the cursor is always reset first, and any
            ' broken rules replace whatever exception the Try block rethrew.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try

    End Sub
    ''' <summary>
    ''' The letter type follows the reason currently selected in the combo, which in view-only mode
    ''' was set from the saved record.
    ''' </summary>
    Private Sub ShowLetter(ByVal termDisqualification As TermDisqualification)
        Dim sendLetterFrm As New frmSendLetters(mOccurence, mVendorInfo, _
            VendorLetterTypeEnum.CustomLetter, LetterWindowTitle, Nothing)

        Try
            sendLetterFrm.TermDisqualification = termDisqualification
            If IsViewOnly() Then
                sendLetterFrm.Mode = FormModeTypeEnum.View
            End If

            Select Case Val(cboReasonForTermination.SelectedValue)
                Case TerminationReasonEnum.Closed
                    sendLetterFrm.VendorLetterType = VendorLetterTypeEnum.TermLetterClosed
                Case TerminationReasonEnum.Expired
                    sendLetterFrm.VendorLetterType = VendorLetterTypeEnum.TermLetterExpired
                Case TerminationReasonEnum.Fraudulent
                    sendLetterFrm.VendorLetterType = VendorLetterTypeEnum.TermLetterFraud
                Case TerminationReasonEnum.Other
                    sendLetterFrm.VendorLetterType = VendorLetterTypeEnum.Other
                ' For a reason outside the four mapped values no letter is shown, and the Finally
                ' block still disposes the letter form.
                Case Else
                    Exit Sub
            End Select

            ' Only in view mode does a confirmed letter also close this form with OK; in Add mode
            ' the caller sets DialogResult after ShowLetter returns.
            If sendLetterFrm.ShowDialog() = DialogResult.OK Then
                If mFormMode = FormModeTypeEnum.View Then
                    Me.DialogResult = DialogResult.OK
                End If
            End If
        Catch ex As Exception
            HandleException(ex, CStr(Me.Text))
        Finally
            sendLetterFrm.Dispose()
        End Try
    End Sub
    Private Sub frmTermination_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() _
                 & WIC.Common.HelpIntegration.GetHelpPath( _
                     WIC.Common.HelpIntegration.MainExecutableEnum.WIC, WIC.Common.HelpIntegration.MainExecutableModeEnum.STANDALONE)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        ' Ties F1 on this form to a fixed topic ID in the application's help file.
        HelpProvider1.SetHelpKeyword(Me, "440")

        Try
            If Not mPreventLoading Then
                Me.Text = WindowTitle
                Initialize()
            Else
                ' The constructor has already shown the reason, so the form closes without loading
                ' any data.
                Close()
            End If


        Catch ex As Exception
            HandleException(ex, CStr(Me.Text))
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim occurenceXML As String
        Dim terminationXML As String
        Dim termDisqualification As New TermDisqualification
        Dim terminationXmlString As String = String.Empty
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim vendorEvents As New VendorEvents

        Try
            Me.Cursor = Cursors.WaitCursor

            ' The caption is OKText in Add mode and PrintText in view-only mode, which is how this
            ' handler chooses between saving and printing.
            If btnOK.Text = OKText Then

                ' When a rule fails, Verify throws and the Catch below handles it, so nothing is
                ' saved and the dialog stays open.
                Verify()

                termDisqualification.TerminationDate = uccTerminationDate.Text
                termDisqualification.BankTermDate = uccBankTerminationDate.Text
                termDisqualification.Reason = cboReasonForTermination.SelectedValue
                termDisqualification.VendorId = mVendorInfo.Vendor.VendorId
                ' A ParentId of 0 saves a standalone termination event; otherwise the termination
                ' is saved as a follow-up activity under ParentId.
                If ParentId = 0 Then
                    translator.toXML(termDisqualification, terminationXmlString)
                    ' update the database
                    occurenceXML = ServiceAgents.ServiceInstance.VendorServices.SaveTermDisqualificationEvent(mOccurence.StartDate, mOccurence.Description, terminationXmlString)
                    ' set state data with returned value
                    translator.fromXML(occurenceXML, vendorEvents)
                    ' The service can return one or two events. The first becomes the current
                    ' occurrence, and a second, when present, is kept as mSecondCreatedEvent.
                    mOccurence = vendorEvents(0)
                    If vendorEvents.Count = 2 Then
                        mSecondCreatedEvent = vendorEvents(1)
                    End If
                Else
                    Dim termDisqualificationEx As New EventFollowupObj

                    translator.toXML(termDisqualification, terminationXmlString)
                    ' update the database
                    terminationXML = ServiceAgents.ServiceInstance.VendorServices.SaveVendorTerminationFollowupActivity(mOccurence.StartDate, ParentId, ParentIsAnEvent, terminationXmlString)
                    ' set state data with returned value
                    translator.fromXML(terminationXML, termDisqualificationEx)
                    mOccurence = termDisqualificationEx.FollowupActivity
                    ' A follow-up save may also create a vendor event, which is kept in the same
                    ' field as the second event in the standalone branch.
                    If termDisqualificationEx.VendorEvent IsNot Nothing Then
                        mSecondCreatedEvent = termDisqualificationEx.VendorEvent
                    End If
                End If

                ShowLetter(termDisqualification)

                ' Setting DialogResult closes the modal form only after the save and the letter
                ' step are done.
                Me.DialogResult = DialogResult.OK
            Else
                'If view only
                If ParentIsAnEvent Then
                    ' Records whether the parent is an event before printing the stored
                    ' termination.
                    mIsDialogCalledForEvent = True
                Else
                    mIsDialogCalledForEvent = False
                End If
                ' Prints from the record loaded in EnableDisableControls, not from the disabled
                ' controls.
                ShowLetter(mTermDisqualification)
            End If

        Catch ex As Exception
            HandleException(ex, CStr(Me.Text))

        Finally
            Me.Cursor = Cursors.Default
            translator = Nothing
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
    End Sub


    ''' <summary>
    ''' Rewrites a parseable entry in MM/dd/yyyy form, so single-digit months and days get a leading
    ''' zero. Text that cannot be parsed is left as typed, and Verify's CDate then deals with it.
    ''' </summary>
    Private Sub uccBankTerminationDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccBankTerminationDate.LostFocus

        Try
            Dim dateStr As String = uccBankTerminationDate.Text
            uccBankTerminationDate.Text = DateTime.Parse(dateStr).ToString("MM/dd/yyyy")
        Catch

        End Try

    End Sub
    Private Sub uccTerminationDate_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles uccTerminationDate.LostFocus
        Try
            Dim dateStr As String = uccTerminationDate.Text
            uccTerminationDate.Text = DateTime.Parse(dateStr).ToString("MM/dd/yyyy")
        Catch
        End Try
    End Sub
    Private Sub uccBankTerminationDate_BeforeDropDown(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles uccBankTerminationDate.BeforeDropDown
    End Sub

End Class

#End Region
