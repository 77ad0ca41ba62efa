''' <summary>
''' Records the date a vendor's second denial letter came back and the reason it was returned,
''' either as a new entry or as a saved entry shown read-only. On load the form sets its buttons by
''' mode and binds the sorted denial-reason list. In view-only mode it then fetches the stored
''' record by occurrence ID and fills the controls from that record's XML. OK, or Enter, runs
''' Verify, which throws a FormVerificationException listing every failed check. SetValues then
''' copies the controls into mSecondDenialLetterReturned, which is serialized and saved, and the XML
''' the save returns becomes mOccurence before the dialog closes with OK.
''' </summary>
Public Class frmSecondDenialLetterReturned
    Inherits WIC.Windows.Vendor.frmDialogBase

#Region " Constants " 

    Private Const FormTitle As String = "Second Denial Letter Returned"
    Private Const LetterWindowTitle As String = "Send Vendor Denial Letter"
    Private Const EnterKey As String = "13"

#End Region

#Region "Class Level Variables"
    ''' <summary>
    ''' Load fills this object from saved XML and OK fills it from the controls before serializing
    ''' it, so both paths use this one instance.
    ''' </summary>
    Private mSecondDenialLetterReturned As New WIC.Vendor.SecondDenialLetterReturned

#End Region

#Region " Public Methods "
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    Public Sub New(ByVal vendorInfo As WIC.Vendor.VendorInfo)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mVendorInfo = vendorInfo
    End Sub

#End Region

#Region "Private Methods"
    Private Sub LoadReasonReturned()
        Dim reasonreturned As WIC.LocalCache.DictionaryListItems

        Try

            reasonreturned = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.DenialReason, False, False)

            reasonreturned.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            With cboReasonReturned
                .DataSource = reasonreturned
                ' ExternalID is the bound value: SetValues saves it as the reason code, and Load
                ' selects an item by it.
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' No reason is preselected, so the user must choose one; Verify reports index -1
                ' as a missing reason.
                .SelectedIndex = -1
            End With

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            reasonreturned = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' Collects every failed check as a Required rule instead of stopping at the first, and reports
    ''' them together by throwing.
    ''' </summary>
    Private Sub Verify()
        Dim rm As New WIC.Common.ResourceManager
        Dim rules As New DRALENIA.BPDS.Rules

        Try

            If uccDateSecondDenialLetterReturned.Value Is DBNull.Value Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                    rm.GetString(10032D).Replace("{Control Label}", lblDateSecondDenialLetterReturned.Text), _
                    "", _
                    "DateSecondDenialLetterReturned")
            End If


            If cboReasonReturned.SelectedIndex = -1 Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                 rm.GetString(10122D).Replace("{Control Label}", lblReasonReturned.Text), _
                 "", _
                 "ReasonReturned")
            End If

            ' AndAlso skips the date comparison when the value is DBNull; for example, today
            ' passes, while tomorrow adds a rule.
            If uccDateSecondDenialLetterReturned.Value IsNot DBNull.Value AndAlso uccDateSecondDenialLetterReturned.Value > Date.Today Then
                rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, _
                 rm.GetString(10005D).Replace("Date", "The Date Second Denial Letter Returned"), _
                 "", _
                 "DateSecondDenialLetterReturned")
            End If

        Catch ex As Exception
            ' An unexpected error while checking becomes a rule carrying its message, so the
            ' caller still gets a single FormVerificationException.
            rules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Required, ex.Message, "", "")
        Finally
            rm = Nothing
            ' Throwing here runs after all checks; an empty date and no reason together yield two
            ' rules in one exception, which stops btnOK_Click before SetValues.
            If rules.Count > 0 Then
                Me.Focus()
                Throw New DRALENIA.BPDS.FormVerificationException(rules)
            Else
                rules = Nothing
            End If
        End Try


    End Sub

    Private Sub SetValues()

        Try

            ' Without vendor info nothing is copied, and the object keeps whatever values it
            ' already had.
            If mVendorInfo IsNot Nothing Then
                If mVendorInfo.Vendor IsNot Nothing Then mSecondDenialLetterReturned.VendorId = mVendorInfo.Vendor.VendorId
                ' Verify has already rejected a DBNull date, so CDate receives a date value here.
                mSecondDenialLetterReturned.SecondLetterReturnedDate = CDate(uccDateSecondDenialLetterReturned.Value)
                mSecondDenialLetterReturned.SecondLetterReturnedReasonCode = CStr(cboReasonReturned.SelectedValue)
            End If

        Catch exp As Exception
            Throw exp
        End Try
    End Sub

    Private Sub SetControls()
        If IsViewOnly Then
            btnClose.Visible = True
            btnOK.Visible = False
            btnCancel.Visible = False
            uccDateSecondDenialLetterReturned.Enabled = False
            cboReasonReturned.Enabled = False
        ElseIf IsAdd Then
            btnOK.Visible = True
            btnCancel.Visible = True
            btnClose.Visible = False

            ' A new entry defaults to today, which also passes the future-date check in Verify.
            uccDateSecondDenialLetterReturned.Value = Date.Today
        End If
    End Sub
    Private Sub ShowLetter()

        Dim frmLetters As frmSendLetters
        Dim objDenialReasons As New WIC.Vendor.DenialReasons
        Dim objDenialReason As New WIC.Vendor.DenialReason
        'Issue 73061- 05/14/2009. Sending Reason Returned to letters
        objDenialReason.Reason = cboReasonReturned.Text
        ' The letters form gets a one-item list holding the reason's displayed text, not its code.
        objDenialReasons.Add(objDenialReason)
        objDenialReason = Nothing
        frmLetters = New frmSendLetters(mOccurence, mVendorInfo, WIC.Vendor.VendorLetterTypeEnum.SecondDenial, LetterWindowTitle, Nothing)
        frmLetters.DenialReasons = objDenialReasons
        frmLetters.ShowDialog()
    End Sub

#End Region

#Region "Control Event Procedures"

    Private Sub frmSecondDenialLetterReturned_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Dim rm As New WIC.Common.ResourceManager
        HelpProvider1.HelpNamespace() = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.VENDOR_EXE, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "11")
        Dim results As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            Me.Text = FormTitle
            Me.Icon = rm.GetIcon(4093D)
            SetControls()
            LoadReasonReturned()

            If IsViewOnly Then
                ' Only view-only mode reads a saved record, looked up by the current occurrence's
                ' ID; add mode starts from the defaults SetControls set.
                results = WIC.ServiceAgents.ServiceInstance.VendorServices.GetSecondDenialLetterReturned(mOccurence.OccurenceID)
                translator.fromXML(results, mSecondDenialLetterReturned)

                If IsDate(mSecondDenialLetterReturned.SecondLetterReturnedDate) Then uccDateSecondDenialLetterReturned.Value = mSecondDenialLetterReturned.SecondLetterReturnedDate
                ' This runs after LoadReasonReturned has bound the list, so the stored code can
                ' match an ExternalID value; an empty code leaves the combo box unselected.
                If mSecondDenialLetterReturned.SecondLetterReturnedReasonCode <> String.Empty Then cboReasonReturned.SelectedValue = mSecondDenialLetterReturned.SecondLetterReturnedReasonCode
            End If

            ' In view-only mode Escape then closes the form through the visible Close button.
            If btnClose.Enabled And IsViewOnly Then Me.CancelButton = btnClose
        Catch exp As Exception
            Me.HandleException(exp, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim denialInfo As WIC.Vendor.FollowupActivity
        Dim results As String = String.Empty
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Try
            ' If Verify or the save throws, DialogResult is never set, so the dialog stays open
            ' after HandleException shows the error.
            Verify()
            SetValues()
            translator.toXML(mSecondDenialLetterReturned, results)
            denialInfo = New WIC.Vendor.FollowupActivity
            ' The save receives the occurrence start date, the parent ID and whether the parent is
            ' an event, together with the record's XML.
            results = WIC.ServiceAgents.ServiceInstance.VendorServices.SaveSecondDenialLetterReturned(mOccurence.StartDate, ParentId, ParentIsAnEvent, results)
            translator.fromXML(results, denialInfo)
            ' The saved activity replaces mOccurence, so the form now holds the activity the
            ' service returned.
            mOccurence = denialInfo
            DialogResult = System.Windows.Forms.DialogResult.OK
        Catch exp As Exception
            HandleException(exp, MyBase.Text)
        Finally
            translator = Nothing
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub frmSecondDenialLetterReturned_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' KeyPreview is on, so Enter pressed anywhere on the form runs the OK handler while OK is
        ' shown. EnterKey is the string "13", which VB converts to a number to compare with the
        ' key code.
        If Asc(e.KeyChar) = EnterKey AndAlso btnOK.Visible Then
            btnOK_Click(sender, e)
        End If
    End Sub
#End Region

End Class
