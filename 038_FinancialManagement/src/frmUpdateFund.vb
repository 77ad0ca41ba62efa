' Windows form for viewing, creating or editing one fund record held in mSelectedFund. On load,
' Initialize fills every drop-down from the local dictionary cache and reads process-control dates
' from the system service. The FormMode then decides what happens: View copies the fund into the
' controls and locks them, New clears the fields and defaults the state from the state profile,
' and Edit copies the fund in for change. OK runs Verify, copies the controls back into
' mSelectedFund, and sends the fund as XML to SaveFund. The reply is read back into the same
' object. SelectedFund and FormMode must be set by the caller before the form loads.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Uilities
Imports System.ComponentModel
Imports WIC.FinancialManagement

Partial Public Class frmUpdateFund

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region "Properties"
    ''' <summary>
    ''' Starts as an empty Fund so that New mode has an object for GetControlValues to fill; View
    ''' and Edit replace it through SelectedFund before loading.
    ''' </summary>
    Private mSelectedFund As New Fund
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    ''' <summary>
    ''' Converts between objects and XML in both directions. It is re-created before each read so
    ''' that every deserialisation starts from a fresh instance.
    ''' </summary>
    Private Translator As New Translator
    ''' <summary>
    ''' Filled in Initialize from the service's process-control XML;
    ''' cboFiscalYearType_SelectedIndexChanged reads its federal and state year start dates.
    ''' </summary>
    Private ProcessControl As WIC.Utilities.ProcessControl
    ''' <summary>
    ''' Raw ZIP digit count with the plus-four part; Verify compares against ZipCodeLength - 4, so 5
    ''' is the short ZIP length.
    ''' </summary>
    Private Const ZipCodeLength As Integer = 9
    ''' <summary>
    ''' Raw digit count a telephone number must reach; umeZip_Leave also uses it as the pad width of
    ''' 10.
    ''' </summary>
    Private Const TelephoneLength As Integer = 10
    Private Const CloseCaption As String = "Close"
    ''' <summary>
    ''' After a successful OK this holds the fund as returned by SaveFund, not just what the user
    ''' typed.
    ''' </summary>
    Public Property SelectedFund() As Fund
        Get
            Return mSelectedFund
        End Get
        Set(ByVal Value As Fund)
            mSelectedFund = Value
        End Set
    End Property
    ''' <summary>
    ''' Chooses the branch in frmUpdateFund_Load and turns on the Edit-only journal-entry checks in
    ''' Verify and the FundId copy in btnOK_Click.
    ''' </summary>
    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' The combos are filled before anything selects values in them. ProcessControl is loaded last,
    ''' and the fiscal-year handler stays detached until then. An exception from any loader is
    ''' reported and skips the remaining steps, including ProcessControl.
    ''' </summary>
    Private Sub Initialize()
        Try
            LoadFundType()
            LoadStatus()
            LoadProgram()
            LoadClass()
            LoadSubclass()
            LoadBeginFiscalYear()
            LoadFiscalYearType()
            LoadState()
            ProcessControl = New WIC.Utilities.ProcessControl
            Translator = New Translator
            ' fromXML fills the ProcessControl instance from the XML string returned by
            ' GetProcessControlInfo.
            Translator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetProcessControlInfo, ProcessControl)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Each Load method binds one dictionary category. ExternalID is the value stored in the Fund
    ''' codes and Description is what the user sees. A new BindingContext keeps the combo's current
    ''' position separate from the form's, and SelectedIndex -1 leaves it blank until a value is
    ''' set.
    ''' </summary>
    Private Sub LoadFundType()
        Dim dictCollection As New WIC.LocalCache.DictionaryListItems
        ' The empty collection created above is discarded here and replaced by the cached list.
        dictCollection = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FinanceFundType, False, False)
        With cboFundType
            .BindingContext = New BindingContext
            .DataSource = dictCollection
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With
        dictCollection = Nothing
        cboFundType.SelectedIndex = -1
    End Sub
    Private Sub LoadStatus()
        Dim dictCollection As New WIC.LocalCache.DictionaryListItems
        dictCollection = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FinanceStatus, False, False)
        With cboStatus
            .BindingContext = New BindingContext
            .DataSource = dictCollection
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With
        dictCollection = Nothing
        cboStatus.SelectedIndex = -1
    End Sub
    Private Sub LoadProgram()
        Dim dictCollection As New WIC.LocalCache.DictionaryListItems
        dictCollection = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FinanceProgram, False, False)
        With cboProgram
            .BindingContext = New BindingContext
            .DataSource = dictCollection
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With
        dictCollection = Nothing
        cboProgram.SelectedIndex = -1
    End Sub
    Private Sub LoadClass()
        Dim dictCollection As New WIC.LocalCache.DictionaryListItems
        ' cboClass is filled from the FinancePurpose category, and its selected ExternalID becomes
        ' FundClassCode.
        dictCollection = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FinancePurpose, False, False)
        With cboClass
            .BindingContext = New BindingContext
            .DataSource = dictCollection
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With
        dictCollection = Nothing
        cboClass.SelectedIndex = -1
    End Sub
    Private Sub LoadSubclass()
        Dim dictCollection As New WIC.LocalCache.DictionaryListItems
        dictCollection = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FinanceSubclass, False, False)
        With cboSubClass
            .BindingContext = New BindingContext
            .DataSource = dictCollection
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With
        dictCollection = Nothing
        cboSubClass.SelectedIndex = -1
    End Sub
    Private Sub LoadBeginFiscalYear()
        Dim dictCollection As New WIC.LocalCache.DictionaryListItems
        ' Month list whose ExternalID is a month number held as text. SetControlValues and the
        ' fiscal-year handler select items with CStr of a month, and GetControlValues turns the
        ' selection back into an Integer.
        dictCollection = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FinanceMonths, False, False)
        With cboBeginFiscalYear
            .BindingContext = New BindingContext
            .DataSource = dictCollection
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With
        dictCollection = Nothing
        cboBeginFiscalYear.SelectedIndex = -1
    End Sub

    Private Sub LoadFiscalYearType()
        Dim dictCollection As New WIC.LocalCache.DictionaryListItems
        ' Binding the data source and resetting the index can raise SelectedIndexChanged. The
        ' handler reads ProcessControl, which Initialize has not created yet, so it is detached
        ' for the binding.
        RemoveHandler cboFiscalYearType.SelectedIndexChanged, AddressOf cboFiscalYearType_SelectedIndexChanged
        Try
            dictCollection = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.FinanceFiscalYear, False, False)
            With cboFiscalYearType
                .BindingContext = New BindingContext
                .DataSource = dictCollection
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With
            dictCollection = Nothing
            cboFiscalYearType.SelectedIndex = -1
            AddHandler cboFiscalYearType.SelectedIndexChanged, AddressOf cboFiscalYearType_SelectedIndexChanged
        Catch ex As Exception
            ' The exception goes back to Initialize with the handler still detached, because
            ' AddHandler sits inside the Try.
            Throw (ex)
        End Try
    End Sub
    ''' <summary>
    ''' States are sorted ascending by code and display the code itself rather than a description.
    ''' Errors here are reported locally instead of stopping Initialize.
    ''' </summary>
    Private Sub LoadState()
        Try
            Dim dictCollection As New WIC.LocalCache.DictionaryListItems
            dictCollection = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.DemographicState, False, False)
            dictCollection.Sort("ExternalID", DRALENIA.BPDS.DataAccess.SortDirection.ASC)
            With cboState
                .BindingContext = New BindingContext
                .DataSource = dictCollection
                .ValueMember = "ExternalID"
                .DisplayMember = "ExternalID"
            End With
            cboState.SelectedIndex = -1
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Text is trimmed before storing. The masked edits are read in Raw mode, so only the typed
    ''' characters are stored and the mask literals are dropped.
    ''' </summary>
    Private Sub GetControlValues()
        Try
            mSelectedFund.FundName = txtFundName.Text.Trim
            mSelectedFund.ContactSalutation = txtContactSalutation.Text.Trim
            mSelectedFund.ContactFirstName = txtFirstName.Text.Trim
            mSelectedFund.ContactLastName = txtLastName.Text.Trim
            mSelectedFund.Address1 = txtAddress1.Text.Trim
            mSelectedFund.Address2 = txtAddress2.Text.Trim
            mSelectedFund.City = txtCity.Text.Trim

            mSelectedFund.FundProgramCode = CStr(cboProgram.SelectedValue)
            mSelectedFund.FundClassCode = CStr(cboClass.SelectedValue)
            mSelectedFund.FundSubClassCode = CStr(cboSubClass.SelectedValue)
            mSelectedFund.FundStatusCode = CStr(cboStatus.SelectedValue)
            mSelectedFund.FundTypeCode = CStr(cboFundType.SelectedValue)
            mSelectedFund.StateCode = CStr(cboState.SelectedValue)
            mSelectedFund.TelephoneNumber = umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            mSelectedFund.ZipCode = umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw)
            mSelectedFund.FiscalYearType = CStr(cboFiscalYearType.SelectedValue)
            ' An unselected combo gives Nothing, which CInt turns into 0; SetControlValues treats
            ' 0 as "no begin period".
            mSelectedFund.BeginFiscalPeriod = CInt(cboBeginFiscalYear.SelectedValue)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Only non-Nothing codes are pushed into the combos, so a missing code leaves the combo blank
    ''' from the load.
    ''' </summary>
    Private Sub SetControlValues()
        Try
            txtFundId.Text = CStr(mSelectedFund.FundId)
            txtFundName.Text = mSelectedFund.FundName
            txtContactSalutation.Text = mSelectedFund.ContactSalutation
            txtFirstName.Text = mSelectedFund.ContactFirstName
            txtLastName.Text = mSelectedFund.ContactLastName
            txtAddress1.Text = mSelectedFund.Address1
            txtAddress2.Text = mSelectedFund.Address2
            txtCity.Text = mSelectedFund.City
            umeTelephone.Text = mSelectedFund.TelephoneNumber
            umeZip.Text = mSelectedFund.ZipCode

            If Not mSelectedFund.FundStatusCode Is Nothing Then
                cboStatus.SelectedValue = mSelectedFund.FundStatusCode
            End If
            If Not mSelectedFund.FundTypeCode Is Nothing Then
                cboFundType.SelectedValue = mSelectedFund.FundTypeCode
            End If
            If Not mSelectedFund.FundProgramCode Is Nothing Then
                cboProgram.SelectedValue = mSelectedFund.FundProgramCode
            End If
            If Not mSelectedFund.FundClassCode Is Nothing Then
                cboClass.SelectedValue = mSelectedFund.FundClassCode
            End If
            If Not mSelectedFund.FundSubClassCode Is Nothing Then
                cboSubClass.SelectedValue = mSelectedFund.FundSubClassCode
            End If
            If Not mSelectedFund.FiscalYearType Is Nothing Then
                ' Setting the fiscal year type fires its handler, which picks a begin month from
                ' ProcessControl. The stored period below is set afterwards, so it overrides that
                ' default.
                cboFiscalYearType.SelectedValue = mSelectedFund.FiscalYearType
            End If
            ' A period of 0 means unset. Otherwise it is turned into text to match the month
            ' ExternalID, for example 7 becomes "7".
            If Not mSelectedFund.BeginFiscalPeriod.Equals(CType(0, Integer)) Then
                cboBeginFiscalYear.SelectedValue = (CStr(mSelectedFund.BeginFiscalPeriod))
            End If
            If Not mSelectedFund.StateCode Is Nothing Then
                cboState.SelectedValue = mSelectedFund.StateCode
            End If

        Catch ex As Exception
            MyBase.HandleException(ex, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Called only in View mode, after SetControlValues, so values are shown first and then frozen.
    ''' </summary>
    Private Sub DiasbleControls()
        'set all the controls to read only
        LockAllChildControls(Me)
    End Sub
    ''' <summary>
    ''' Walks the control tree recursively. A control with children is only searched, not locked,
    ''' and a leaf is locked according to its type. Text and masked edits become read-only, combos
    ''' and check boxes are disabled, and buttons are untouched, so Cancel or Close still works.
    ''' </summary>
    Private Sub LockAllChildControls(ByVal Form As Control)
        Dim objMyControl As Control
        Dim enumMyControls As System.Collections.IEnumerator
        Try
            enumMyControls = Form.Controls.GetEnumerator
            While (enumMyControls.MoveNext())
                objMyControl = CType(enumMyControls.Current, Control)
                If objMyControl.Controls.Count > 0 Then
                    LockAllChildControls(objMyControl)
                Else
                    If TypeOf objMyControl Is TextBox Then
                        CType(objMyControl, TextBox).ReadOnly = True
                    ElseIf TypeOf objMyControl Is WIC.Windows.Common.UltraMaskedEditControl Then
                        CType(objMyControl, WIC.Windows.Common.UltraMaskedEditControl).ReadOnly = True
                    ElseIf TypeOf objMyControl Is ComboBox Then
                        CType(objMyControl, ComboBox).Enabled = False
                    ElseIf TypeOf objMyControl Is CheckBox Then
                        CType(objMyControl, CheckBox).Enabled = False
                    End If
                End If
            End While
        Finally
            ' The enumerator is disposed only when its type supports IDisposable.
            If TypeOf enumMyControls Is IDisposable Then
                CType(enumMyControls, IDisposable).Dispose()
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Every check runs and all failures are collected, so the user sees them all at once. The
    ''' Finally block throws one FormVerificationException when any rule is broken, and an
    ''' unexpected exception during the checks becomes a rule carrying its message.
    ''' </summary>
    Private Sub Verify()
        Dim objResManager As New WIC.Common.ResourceManager
        Dim brokenRules As New Rules
        Try
            brokenRules.Clear()
            ClearHalo()

            ' Disabled combos are exempt from the required check. Each message comes from a
            ' resource string whose label placeholder is replaced with the control's Tag or label
            ' text.
            If cboStatus.Text = "" And cboStatus.Enabled Then
                brokenRules.Add(Rule.LevelTypeEnum.Error, objResManager.GetString(10041D).Replace("{Control Label}", CType(cboStatus.Tag, String)), "", CType(cboStatus.Tag, String))
            End If

            If txtFundName.Text.Trim = String.Empty Then
                brokenRules.Add(New Rule(Rule.LevelTypeEnum.Error, objResManager.GetString(10032D).Replace("{Control Label}", CType(txtFundName.Tag, String)), "", CType(txtFundName.Tag, String)))
                txtFundName.Focus()
            End If

            ' Raw ZIP length decides the case. 0 gives the required-field message, 1 to 4 gives
            ' the invalid-format message, exactly 5 passes, and more than 5 moves on to check the
            ' plus-four part.
            If umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length = 0 Then
                brokenRules.Add(Rule.LevelTypeEnum.Error, objResManager.GetString(10032D).Replace("{Control Label}", lblZIP.Text), "", CType(umeZip.Tag, String))
            ElseIf umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < ZipCodeLength - 4 Then
                brokenRules.Add(Rule.LevelTypeEnum.Error, objResManager.GetString(10202D).Replace("{control label}", lblZIP.Text), "", CType(umeZip.Tag, String))
            ElseIf umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > ZipCodeLength - 4 Then
                ' Removes dashes and takes everything after the first five digits. For a displayed
                ' "12345-67", the string "1234567" gives Substring(5, 2) = "67", which is shorter
                ' than 4 and fails. For "12345-6789", the result is "6789" and the check passes.
                If umeZip.Text.Replace("-", "").Substring(5, umeZip.Text.Length - 6).Length < 4 Then
                    brokenRules.Add(Rule.LevelTypeEnum.Error, objResManager.GetString(10202D).Replace("{control label}", lblZIP.Text), "", CType(umeZip.Tag, String))
                End If
            End If
            ' Telephone is required: 1 to 9 raw digits is an invalid format, 0 is a missing value,
            ' and only 10 passes.
            If umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Replace("-", "").Trim.Length > 0 And umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Replace("-", "").Trim.Length < TelephoneLength Then
                brokenRules.Add(Rule.LevelTypeEnum.Error, objResManager.GetString(10202D).Replace("{control label}", lblTelephone.Text), "", CType(umeTelephone.Tag, String))
                umeTelephone.Focus()
            ElseIf umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Replace("-", "").Trim.Length = 0 Then
                brokenRules.Add(Rule.LevelTypeEnum.Error, objResManager.GetString(10024D).Replace("{Control Label}", lblTelephone.Text), "", CType(umeTelephone.Tag, String))
                umeTelephone.Focus()
            End If

            If cboFundType.Text = "" And cboFundType.Enabled Then
                brokenRules.Add(Rule.LevelTypeEnum.Error, objResManager.GetString(10041D).Replace("{Control Label}", lblFundType.Text), "", CType(cboFundType.Tag, String))
            End If

            ' In Edit mode a new fund type is refused once the fund has journal entries. AndAlso
            ' makes the service call only when the combo is enabled and its value differs from the
            ' stored code, and the fund id comes from txtFundId.
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                If (cboFundType.Enabled And Not cboFundType.SelectedValue.Equals(mSelectedFund.FundTypeCode) AndAlso WIC.ServiceAgents.ServiceInstance.FinancialServices.IsJournalEntriesExistsForFund(CInt(txtFundId.Text.ToString))) Then
                    brokenRules.Add(Rule.LevelTypeEnum.Error, objResManager.GetString(10387D), "", CType(cboFundType.Tag, String))
                End If
            End If


            If cboProgram.Text = "" And cboProgram.Enabled Then
                brokenRules.Add(Rule.LevelTypeEnum.Error, objResManager.GetString(10041D).Replace("{Control Label}", lblProgram.Text), "", CType(cboProgram.Tag, String))
            End If


            If cboClass.Text = "" And cboClass.Enabled Then
                brokenRules.Add(Rule.LevelTypeEnum.Error, objResManager.GetString(10041D).Replace("{Control Label}", lblClass.Text), "", CType(cboClass.Tag, String))
            End If

            If cboSubClass.Text = "" And cboSubClass.Enabled Then
                brokenRules.Add(Rule.LevelTypeEnum.Error, objResManager.GetString(10041D).Replace("{Control Label}", lblSubClass.Text), "", CType(cboSubClass.Tag, String))
            End If

            If cboFiscalYearType.Text = "" And cboFiscalYearType.Enabled Then
                brokenRules.Add(Rule.LevelTypeEnum.Error, objResManager.GetString(10041D).Replace("{Control Label}", lblFiscalYearType.Text), "", CType(cboFiscalYearType.Tag, String))
            End If

            ' The same journal-entry guard applies to the fiscal year type, this time without
            ' checking whether the combo is enabled.
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                If (Not cboFiscalYearType.SelectedValue.Equals(mSelectedFund.FiscalYearType) AndAlso WIC.ServiceAgents.ServiceInstance.FinancialServices.IsJournalEntriesExistsForFund(CInt(txtFundId.Text.ToString))) Then
                    brokenRules.Add(Rule.LevelTypeEnum.Error, objResManager.GetString(10406D), "", CType(cboFiscalYearType.Tag, String))
                End If
            End If

        Catch ex As Exception
            brokenRules.Add(Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally
            objResManager = Nothing
            If brokenRules.Count > 0 Then
                Throw New FormVerificationException(brokenRules)
            End If
        End Try
    End Sub
    Private Sub SetBeginFiscalYear()

    End Sub


    ''' <summary>
    ''' Help is taken from a path under the application's base directory. cboBeginFiscalYear is
    ''' disabled in every mode because its value comes only from the fiscal-year handler or from the
    ''' stored fund.
    ''' </summary>
    Private Sub frmUpdateFund_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICOF, WIC.Common.HelpIntegration.MainExecutableModeEnum.WIC)

        Try
            Initialize()
            cboBeginFiscalYear.Enabled = False
            If FormMode = WIC.Windows.Common.FormModeTypeEnum.View Then
                btnOK.Visible = False
                btnCancel.Visible = True
                ' In View mode the single visible button closes the form, so its caption is
                ' changed.
                btnCancel.Text = CloseCaption
                SetControlValues()
                DiasbleControls()
            ElseIf FormMode = WIC.Windows.Common.FormModeTypeEnum.New Then
                ' New funds default to the state in the system state profile. The profile XML is
                ' read into a StateProfileDetail and its StateCode is selected in cboState.
                Dim pcinfo As New WIC.Utilities.StateProfileDetail
                Translator = New Translator
                Translator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetStateProfile(), pcinfo)
                cboState.SelectedValue = pcinfo.StateCode
                pcinfo = Nothing

                txtFundId.Text = String.Empty
                cboStatus.SelectedIndex = -1
                txtFundName.Text = String.Empty
                txtContactSalutation.Text = String.Empty
                txtFirstName.Text = String.Empty
                txtLastName.Text = String.Empty
                txtAddress1.Text = String.Empty
                txtAddress2.Text = String.Empty
                txtCity.Text = String.Empty
                umeZip.Text = String.Empty
                umeTelephone.Text = String.Empty

                cboFundType.SelectedIndex = -1
                cboProgram.SelectedIndex = -1
                cboClass.SelectedIndex = -1
                cboSubClass.SelectedIndex = -1
                cboFiscalYearType.SelectedIndex = -1
                ' The fund id is never typed by the user. In Edit mode Verify and btnOK_Click read
                ' it back from this box.
                txtFundId.ReadOnly = True
                btnOK.Visible = True
                btnCancel.Visible = True
            ElseIf FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                txtFundId.ReadOnly = True
                btnOK.Visible = True
                btnCancel.Visible = True
                SetControlValues()
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Verify throws before GetControlValues, so a failed form check leaves mSelectedFund
    ''' untouched. In Edit mode the FundId is copied from the text box and the fund's own Verify
    ''' runs. The fund's BrokenRules are then checked in every mode. Any exception is reported and
    ''' DialogResult stays unset, so the dialog stays open.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Dim serializedObject As String = String.Empty
        Try
            Verify()
            GetControlValues()
            If mFormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                mSelectedFund.FundId = CInt(txtFundId.Text.ToString)
                mSelectedFund.Verify()
            End If
            If mSelectedFund.BrokenRules.Count > 0 Then
                Throw New FormVerificationException(mSelectedFund.BrokenRules)
            End If
            ' toXML fills serializedObject, which SaveFund receives. The XML it returns is read
            ' into mSelectedFund, so the caller sees the saved state through SelectedFund.
            Translator.toXML(mSelectedFund, serializedObject)
            Translator = New Translator
            Translator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices.SaveFund(serializedObject), mSelectedFund)
            ' Setting DialogResult on a modal form closes it and returns OK to the caller.
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The form is disposed directly and DialogResult is not set here.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub Name_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtContactSalutation.KeyPress, txtFirstName.KeyPress, txtLastName.KeyPress, txtCity.KeyPress
        Try
            ' Setting Handled to True discards the key, so a character is accepted only when
            ' IsSpecialChar returns True for its code.
            e.Handled = Not WIC.Common.Utilities.IsSpecialChar(AscW(e.KeyChar))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub txtAddress1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFundName.KeyPress, txtAddress1.KeyPress, txtAddress2.KeyPress
        Try
            ' The fund name and both address lines accept a key only when IsAddressValid returns
            ' True for its character code.
            e.Handled = Not WIC.Common.Utilities.IsAddressValid(AscW(e.KeyChar))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cboFiscalYearType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFiscalYearType.SelectedIndexChanged
        ' "F" takes the month of the federal year start and every other value takes the state year
        ' start month. The month number becomes text to match the month list's ExternalID; a
        ' federal start in October, for instance, selects "10".
        If cboFiscalYearType.SelectedValue = "F" Then
            cboBeginFiscalYear.SelectedValue = (CStr(ProcessControl.FederalCurrentYearStartDate.Month))
        Else
            cboBeginFiscalYear.SelectedValue = (CStr(ProcessControl.StateCurrentYearStartDate.Month))
        End If
    End Sub

    ''' <summary>
    ''' Releases the form's references to the process-control data and the translator when the form
    ''' closes.
    ''' </summary>
    Private Sub frmUpdateFund_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ProcessControl = Nothing
        Translator = Nothing
    End Sub

    Private Sub umeZip_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeZip.Leave
        Try
            ' Only an entry of exactly five raw digits is padded. Text is filled on the right with
            ' "0" to a width of TelephoneLength (10), so a displayed "12345-" becomes "12345-0000"
            ' and then passes Verify's four-digit plus-four check.
            If umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Length = 5 Then
                umeZip.Text = umeZip.Text.ToString.PadRight(TelephoneLength, "0"c)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

End Class
