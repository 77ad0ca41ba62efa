' Windows dialog that logs a received application for a vendor, or shows a logged one read-only,
' depending on the inherited form mode. Load runs Initialize, which fills the returned-reason
' list, then either defaults the dates to today (Add) or fetches and locks the stored values
' (Read), and finally fills the sent and due labels from the parent letter. OK, or Enter in any
' input control, runs Verify, serializes the vendor and the entered application to XML and sends
' both to the vendor service. The follow-up returned by the service replaces mOccurence before the
' dialog closes with OK.
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.LocalCache
Imports WIC.Windows.Common
Imports WIC.Windows.Participant
Imports WIC.ServiceAgents
Imports Wic.CaseloadMgmt
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.Text

#Region " Class frmLogApplicant "
Public Class frmLogApplicant
    Inherits Global.WIC.Windows.Vendor.frmDialogBase

    ' **********************************************************************************
    '   Variables and Constants
    ' **********************************************************************************
    Shadows Const CancelText As String = "Close"
    ''' <summary>
    ''' Parent occurrence whose letter supplies the Date Sent and Date Due labels; Nothing when the
    ''' form is built without one.
    ''' </summary>
    Private mParentOccurence As WIC.Vendor.Occurence
    Const EnterKey As String = "13"

    ' **********************************************************************************
    '   Constructors
    ' **********************************************************************************

    'Used by the designer     
    Sub New()

        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ' Log Applicant (i.e. received application)
    Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo)
        ' Only sets the inherited mVendorInfo; btnOK_Click reads mVendorInfo.Vendor, so saving
        ' needs one of the constructors that take a VendorInfo.
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mVendorInfo = vendorInfo
    End Sub

    Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo, ByVal ParentOccurence As WIC.Vendor.Occurence)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mVendorInfo = vendorInfo
        ' Without a parent occurrence SetDateSentDueValues skips its service call and the sent and
        ' due labels keep their designer text.
        mParentOccurence = ParentOccurence
    End Sub

    ' **********************************************************************************
    '   General Functions
    ' **********************************************************************************
    Private Sub LoadReasonReturned()

        Dim comboItems As New DictionaryListItem
        Dim dictionaryListItems As DictionaryListItems
        Dim dictionaryItem As DictionaryListItem

        Try
            ' Items are sorted by SortValue before being added, so the combo order is the
            ' SortValue order that SetControlValues relies on when it selects by position.
            dictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.ReasonForReturnedApplication, False, False)
            dictionaryListItems.Sort("SortValue", SortDirection.Ascending)

            With cboReasonReturned
                ' Items are added directly rather than bound, so DisplayMember makes each entry
                ' show its Description, and btnOK_Click reads ExternalID from the selected item
                ' itself.
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With

            For Each dictionaryItem In dictionaryListItems
                cboReasonReturned.Items.Add(dictionaryItem)
            Next
        Catch excep As Exception
            Throw (excep)
        Finally
            dictionaryListItems = Nothing
            comboItems = Nothing
        End Try

    End Sub

    Private Sub Initialize()

        ' Must run before SetControlValues, which selects a reason by its position in the combo's
        ' Items.
        Call LoadReasonReturned()

        ' Add mode starts both dates at today; Read mode hides OK, relabels Cancel and loads the
        ' saved values. Any other mode leaves the controls as designed.
        If mFormMode = FormModeTypeEnum.Add Then
            btnOK.Visible = True
            btnCancel.Visible = True
            uccDatePostmarkedOrFaxed.Value = Date.Today
            uccDateReceived.Value = Date.Today
        ElseIf mFormMode = FormModeTypeEnum.Read Then
            btnOK.Visible = False
            btnCancel.Visible = True
            btnCancel.Text = CancelText
            SetControlValues()
        End If
        ' Runs in every mode, because the sent and due dates come from the parent letter, not from
        ' the received application.
        SetDateSentDueValues()
    End Sub

    Private Sub SetControlValues()
        Me.Cursor = Cursors.WaitCursor

        Dim receivedApplication As New ReceivedApplication
        Dim results As String
        Dim translator As New Translator

        Try
            ' Uses the inherited mOccurence, so Read mode needs that occurrence set before the
            ' form loads.
            results = ServiceAgents.ServiceInstance.VendorServices.GetApplicationReceived(mOccurence.OccurenceID)
            translator.fromXML(results, CType(receivedApplication, BusinessObject))
            uccDatePostmarkedOrFaxed.Value = receivedApplication.PostMarkFaxDate
            uccDateReceived.Value = receivedApplication.ReceivedDate
            chkAplicationCompleted.Checked = receivedApplication.IsCompleted
            chkReturnedUndelivered.Checked = receivedApplication.IsReturnedUndeliverable
            ' The stored code is turned into a list position: code "3" gives CDbl 3, minus 1,
            ' index 2. This assumes the sorted list holds the reason with code n at position n -
            ' 1; an empty code leaves nothing selected.
            If receivedApplication.ReturnedReasonCode <> "" Then
                cboReasonReturned.SelectedItem = cboReasonReturned.Items(CInt(CDbl(receivedApplication.ReturnedReasonCode) - 1))
            End If
            ' Notes are stored with bare line feeds; they are widened to CRLF for the TextBox, and
            ' btnOK_Click narrows them back before saving.
            txtNotes.Text = receivedApplication.Notes.Replace(vbLf, vbCrLf)
            uccDatePostmarkedOrFaxed.Enabled = False
            uccDateReceived.Enabled = False
            chkAplicationCompleted.Enabled = False
            chkReturnedUndelivered.Enabled = False
            ' Must come after setting chkReturnedUndelivered, because checking it fires
            ' CheckedChanged, which enables the combo again.
            cboReasonReturned.Enabled = False
            txtNotes.ReadOnly = True
        Catch excep As Exception
            Throw (excep)
        Finally
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Set the Date Sent and Date Due Values
    Private Sub SetDateSentDueValues()
        Me.Cursor = Cursors.WaitCursor
        Dim letter As New Letter
        Dim results As String
        Dim translator As New Translator
        Try
            ' Only a parent occurrence of the checked Type has a letter to read; other parents
            ' leave the labels unchanged.
            If mParentOccurence IsNot Nothing AndAlso (mParentOccurence.Type = 12 Or mParentOccurence.Type = 12) Then
                results = ServiceAgents.ServiceInstance.VendorServices.GetLetter(mParentOccurence.OccurenceID)
                translator.fromXML(results, CType(letter, BusinessObject))
                ' Only these follow-up letter types carry a response deadline; any other letter
                ' type leaves the labels unchanged.
                Select Case letter.LetterType
                    Case active_follow_up_occurence.NO_RESPONSE_APPLICATION, active_follow_up_occurence.APPLICATION_SIGNATURE_REQUIRED, _
                    active_follow_up_occurence.DECLARATION_OF_DOMICILE, active_follow_up_occurence.NO_RESPONSE_APPLICATION_NOTARIZING_AGENCY
                        ' Date.MinValue means the letter has no create date, so both labels are
                        ' left as they are.
                        If letter.CreateDate <> Date.MinValue Then
                            lblDateSentVal.Text = letter.createDate.ToString("MM/dd/yyyy")
                            ' The due date is always 30 days after the letter was created: a
                            ' letter created on day 1 of a 31-day month shows day 31 of that
                            ' month.
                            lblDateDueVal.Text = CDate(letter.createDate).AddDays(30).ToString("MM/dd/yyyy")
                        End If
                End Select
            End If
        Catch excep As Exception
            Throw (excep)
        Finally
            letter = Nothing
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Verify()
        Dim resMgr As New WIC.Common.ResourceManager
        Dim rules As New Rules
        Try
            ' Every problem found is gathered here instead of stopping at the first one, so the
            ' user sees all warnings together.
            rules.Clear()
            ClearHalo()
            ' DBNull means the user cleared the date. Otherwise a date later than today is
            ' flagged, and the message's placeholder is swapped for the field's label.
            If uccDatePostmarkedOrFaxed.Value Is DBNull.Value Then
                rules.Add(Rule.LevelTypeEnum.Warning, resMgr.GetString(CInt(MessageNumberEnum.RequiredFieldValidationMsg)).Replace("{Control Label}", lblDatePostmarkedOrFaxed.Text), "", CStr(uccDatePostmarkedOrFaxed.Tag))
            ElseIf IsDate(uccDatePostmarkedOrFaxed.Value) AndAlso uccDatePostmarkedOrFaxed.Value > Date.Today Then
                rules.Add(Rule.LevelTypeEnum.Warning, resMgr.GetString(CInt(MessageNumberEnum.DateGreaterThanValidationMsg)).Replace("date entered", lblDatePostmarkedOrFaxed.Text), "", CStr(uccDatePostmarkedOrFaxed.Tag))
            End If
            If uccDateReceived.Value Is DBNull.Value Then
                rules.Add(Rule.LevelTypeEnum.Warning, resMgr.GetString(CInt(MessageNumberEnum.RequiredFieldValidationMsg)).Replace("{Control Label}", lblDateReceived.Text), "", CStr(uccDateReceived.Tag))
            ElseIf IsDate(uccDateReceived.Value) AndAlso uccDateReceived.Value > Date.Today Then
                rules.Add(Rule.LevelTypeEnum.Warning, resMgr.GetString(CInt(MessageNumberEnum.DateGreaterThanValidationMsg)).Replace("date entered", lblDateReceived.Text), "", CStr(uccDateReceived.Tag))
            End If
            ' If the checkbox "ReturnedUndelivered" then a reason must be selected in the cboReasonReturned dropdown
            If chkReturnedUndelivered.Checked And cboReasonReturned.SelectedIndex = -1 Then
                rules.Add(Rule.LevelTypeEnum.Warning, resMgr.GetString(CInt(MessageNumberEnum.RequiredSelectionValidationMsg)).Replace("{Control Label}", lblReasonReturned.Text), "", CStr(cboReasonReturned.Tag))
            End If

        Catch excep As Exception
            ' An unexpected error while checking also becomes a warning, so it reaches the user
            ' through the same exception as the validation rules.
            rules.Add(Rule.LevelTypeEnum.Warning, excep.Message, "", "")
        Finally
            resMgr = Nothing
            ' Raised from Finally so that both validation failures and caught errors end in one
            ' FormVerificationException carrying all rules.
            If rules.Count > 0 Then Throw New FormVerificationException(rules)
        End Try
    End Sub

    ' **********************************************************************************
    '   Events
    ' **********************************************************************************

    ' Form Load
    Private Sub frmLogApplicant_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        Dim resMgr As WIC.Common.ResourceManager = New WIC.Common.ResourceManager

        ' Help setup runs outside the Try, so a failure there is not passed to HandleException.
        Me.Icon = resMgr.GetIcon(CInt(MessageNumberEnum.LogApplicationIconMsg))

        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.Vendor, WIC.Common.HelpIntegration.MainExecutableModeEnum.IntegratedMode)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "38600")

        Try
            ' Errors from loading data are shown through HandleException and the form stays open
            ' rather than failing to load.
            Call Initialize()
        Catch excep As Exception
            HandleException(excep, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ' Save/Add Log Applicant (Received Application)
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor
        Dim receivedApplication As New ReceivedApplication
        Dim newFollowup As New WIC.Vendor.FollowupActivity
        Dim resultXML As String = String.Empty
        Dim vendorInfoXML As String = String.Empty
        Dim letterDueResult As String
        Dim translator As Translator
        Dim letter As New Letter
        translator = New Translator

        Try
            ' Throws FormVerificationException when any rule fails; the Catch below shows it, and
            ' DialogResult is not set, so the dialog stays open for correction.
            Verify()
            ' Construct Received Application
            With receivedApplication
                .Notes = txtNotes.Text.Replace(vbCrLf, vbLf)
                ' A cleared date is simply not assigned, so the object keeps its default value;
                ' Verify normally blocks this case first.
                If Not uccDatePostmarkedOrFaxed.Value Is DBNull.Value Then .PostMarkFaxDate = uccDatePostmarkedOrFaxed.Value
                .IsCompleted = chkAplicationCompleted.Checked
                .IsReturnedUndeliverable = chkReturnedUndelivered.Checked
                ' No selection, including the one cleared when the checkbox is unticked, leaves
                ' ReturnedReasonCode at its default.
                If Not cboReasonReturned.SelectedItem Is Nothing Then
                    .ReturnedReasonCode = CType(cboReasonReturned.SelectedItem, DictionaryListItem).ExternalID
                End If
                .VendorId = mVendorInfo.Vendor.VendorId
                If Not uccDateReceived.Value Is DBNull.Value Then .ReceivedDate = uccDateReceived.Value
            End With
            ' The vendor travels as its own XML document alongside the application XML.
            vendorInfoXML = WIC.Common.Utilities.FromObjectToXML(mVendorInfo.Vendor)

            ' Convert logApplicantion into an XML format to be sent as parameter to the service class
            translator.toXML(receivedApplication, resultXML)

            ' Send request to the web service
            letterDueResult = ServiceAgents.ServiceInstance.VendorServices.LogApplicant(vendorInfoXML, resultXML, mParentId, mParentIsAnEvent, mOccurence.StartDate)

            ' Convert the returned XML into an object
            Dim occurence As New WIC.Vendor.FollowupActivity
            ' The reply is read as a follow-up activity and replaces mOccurence, so after an OK
            ' result the caller can read the follow-up it produced.
            translator.fromXML(letterDueResult, CType(occurence, BusinessObject))
            mOccurence = occurence
            ' Setting DialogResult closes the modal dialog and returns OK to the caller's
            ' ShowDialog.
            Me.DialogResult = DialogResult.OK
        Catch excep As Exception
            HandleException(excep, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Close the modal dialog
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = DialogResult.Cancel
    End Sub

    ' Close the form
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Closes the dialog with Cancel, so mOccurence keeps the value it had when the form
        ' opened.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub chkReturnedUndelivered_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkReturnedUndelivered.CheckedChanged
        If chkReturnedUndelivered.Checked Then
            cboReasonReturned.Enabled = True
            lblReasonReturned.Enabled = True
        Else
            cboReasonReturned.Enabled = False
            ' Clearing the index and text on untick means btnOK_Click finds no SelectedItem and
            ' sends no stale reason code.
            cboReasonReturned.SelectedIndex = -1
            cboReasonReturned.Text = ""
            lblReasonReturned.Enabled = False
        End If
    End Sub

    Private Sub uccDatePostmarkedOrFaxed_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccDatePostmarkedOrFaxed.KeyDown
        ' Enter submits through the same path as the OK button, including verification.
        If e.KeyCode = Keys.Enter Then
            Call btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub uccDateReceived_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccDateReceived.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub chkAplicationCompleted_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkAplicationCompleted.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub chkReturnedUndelivered_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles chkReturnedUndelivered.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub cboReasonReturned_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cboReasonReturned.KeyDown
        If e.KeyCode = Keys.Enter Then
            Call btnOK_Click(sender, e)
        End If
    End Sub
End Class
#End Region
