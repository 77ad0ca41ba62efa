' Collects journal search criteria in a modal dialog, runs the search through the financial
' service and keeps the matching journals for the caller. The constructor fetches one
' FinancialsMaster from the service and fills every lookup combo from it, from the local cache
' dictionary, from local reference data and from the staff list. Picking a fund rebuilds the
' financial account combo from that master's fund-to-account links. OK checks the dates, calls
' SearchJournals and closes with DialogResult.OK, after which the caller reads JournalListItems.
' The resource manager is created in the Load handler, so Verify and the OK path depend on Load
' having run first.
#Region " Imports statements "

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows.Forms
Imports Wic.Common
Imports Wic.Common.Utilities
Imports Wic.FinancialManagement
Imports Wic.LocalCache
Imports Wic.ServiceAgents
Imports Wic.Utilities

#End Region

Public Class frmFilterJournalView

#Region " Form Constants "

	Private Const Title As String = "Filter Journal View"
	''' <summary>
	''' Kept as a string; the form's KeyPress handler compares it with the integer from Asc, and VB
	''' converts it for a numeric compare against the Enter key code 13.
	''' </summary>
	Private Const EnterKey As String = "13"
	Private Const AllText As String = "(all)"

	Private Const GeneralStatusCode As String = "GJ"
	Private Const SuspendedStatusCode As String = "S"

	Private Const ActualValueTypeCode As String = "A"
#End Region

#Region " Form's Private Variables "
	''' <summary>
	''' Replaced by each SearchJournals call and exposed through the JournalListItems property, so
	''' it holds the results of the most recent search.
	''' </summary>
	Private mJournalListItems As JournalListItems
	Private mFinancialsMaster As FinancialsMaster
	''' <summary>
	''' Stays Nothing until the Load handler runs.
	''' </summary>
	Private mResourceManager As Wic.Common.ResourceManager
#End Region

#Region " Form's Constructor "
	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()

		' The master is fetched once here and shared by LoadFunds, LoadNaturalAccounts and every
		' later LoadFinancialAccounts call, so fund changes never call the service again.
		Dim lTranslator As New Translator
		mFinancialsMaster = New FinancialsMaster
		lTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetFinancialsMaster(True, True, True, True, True), CObj(mFinancialsMaster))
		lTranslator = Nothing

		' Every combo is filled before the Load event, so the fixed indexes that ResetControls
		' sets point into lists that are already populated.
		Call LoadAccountingPeriods()
		Call LoadJournalTypes()
		Call LoadFunds()
		Call LoadNaturalAccounts()
		Call LoadAgencies()
		Call LoadJournalStatuses()
		Call LoadValueTypes()
		Call LoadUsers()
	End Sub
#End Region

#Region " Form's Property Procedures "
	Public Property JournalListItems() As JournalListItems
		Get
			Return mJournalListItems
		End Get
		Set(ByVal Value As JournalListItems)
			mJournalListItems = Value
		End Set
	End Property
#End Region

#Region " Form's Private Functions "

	''' <summary>
	''' Fills the period combo with "(all)" first, then the comma-separated periods from the
	''' service; each entry is trimmed and empty ones are skipped. SearchJournals later splits the
	''' selected text on "/", so every entry must keep that form.
	''' </summary>
	Private Sub LoadAccountingPeriods()
		Dim lTranslator As New Translator
		Try
			Dim lAccountingPeriods As String() = Nothing
			Dim lErrMsg As String

			Try
				cboAccountingPeriod.Items.Clear()
				cboAccountingPeriod.Items.Add(AllText)

				lErrMsg = String.Empty

				lTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().GetSortedAccountingPeriods("D"), CObj(lErrMsg))
				lAccountingPeriods = lErrMsg.Split(Chr(44))

				If lAccountingPeriods.Length > 0 Then
					For i As Integer = 0 To lAccountingPeriods.Length - 1
						If lAccountingPeriods(i).Trim <> String.Empty Then
							cboAccountingPeriod.Items.Add(lAccountingPeriods(i).Trim)
						End If
					Next
				End If
			Catch ex As Exception
				Throw ex
			End Try
		Finally
			lTranslator = Nothing
		End Try
	End Sub

	''' <summary>
	''' Unlike the other lists, no "(all)" entry is added, so index 0 is the first type in
	''' description order and SearchJournals always sends the selected type.
	''' </summary>
	Private Sub LoadJournalTypes()
		Dim lJournalTypes As DictionaryListItems
		Try
			Try
				lJournalTypes = Dictionary.GetList(Wic.LocalCache.Dictionary.DictionaryCategoryEnum.JournalGroup, False, False)

				If lJournalTypes.Count > 0 Then
					lJournalTypes.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
					With cboJournalType
						.BindingContext = New BindingContext
						.ValueMember = "ExternalID"
						.DisplayMember = "Description"
						.DataSource = lJournalTypes
						.SelectedIndex = 0
					End With
				End If
			Catch ex As Exception
				Throw ex
			End Try
		Finally
			lJournalTypes = Nothing
		End Try
	End Sub

	''' <summary>
	''' The Handles subscription is removed so that binding and setting index 0 do not run
	''' LoadFinancialAccounts while the form is built; the Finally block subscribes it again even if
	''' binding throws.
	''' </summary>
	Private Sub LoadFunds()
		Try
			'Remove the SelectedIndexChanged event handler
			RemoveHandler cboFund.SelectedIndexChanged, AddressOf cboFund_SelectedIndexChanged

			If mFinancialsMaster.Funds.Count > 0 Then
				mFinancialsMaster.Funds.Sort("FundName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

				' "(all)" is inserted into the shared master collection itself, so it becomes part
				' of that list from here on.
				mFinancialsMaster.Funds.Insert(0, AllText)

				With cboFund
					.BindingContext = New BindingContext
					.DataSource = mFinancialsMaster.Funds
					.ValueMember = "FundId"
					.DisplayMember = "FundName"

					.SelectedIndex = 0
				End With
			End If

		Catch ex As Exception
			Throw ex
		Finally
			'Add the SelectedIndexChanged event handler
			AddHandler cboFund.SelectedIndexChanged, AddressOf cboFund_SelectedIndexChanged
		End Try
	End Sub

	''' <summary>
	''' Works in two steps: the fund-to-account links for fundId are gathered, then their account
	''' codes are joined with Or into a second filter against the master's accounts. For example,
	''' links with codes 10 and 20 give the filter code = 10 Or code = 20, and the matches are
	''' sorted by name behind a leading "(all)".
	''' </summary>
	Private Sub LoadFinancialAccounts(ByVal fundId As Integer)
		Try
			Dim lFilter As New Filters
			lFilter.Add(New Filter("FundId", OperatorType.Equal, fundId), ComparerType.And_)
			Dim fundFinacialAccounts As FundFinancialAccounts = mFinancialsMaster.FundFinancialAccounts.Search(lFilter)
			If fundFinacialAccounts.Count > 0 Then
				lFilter = New Filters
				For Each fundFinacialAccount As FundFinancialAccount In fundFinacialAccounts
					lFilter.Add(New Filter("FinancialAccountCode", OperatorType.Equal, fundFinacialAccount.FinancialAccountCode), ComparerType.Or_)
				Next
				Dim lFinacialAccounts As FinancialAccounts = mFinancialsMaster.FinancialAccounts.Search(lFilter)
				If lFinacialAccounts.Count > 0 Then
					lFinacialAccounts.Sort("FinancialAccountName", SortDirection.Ascending)

					lFinacialAccounts.Insert(0, AllText)

					With cboFinancialAccount
						.BindingContext = New BindingContext
						.DataSource = lFinacialAccounts
						.ValueMember = "FinancialAccountCode"
						.DisplayMember = "FinancialAccountName"
						.SelectedIndex = 0
					End With
				End If
			Else
				' With no links for the fund, the combo is reduced to a single "(all)" item.
				' DataSource must be cleared first because Items cannot be changed while the combo
				' is bound.
				With cboFinancialAccount
					.DataSource = Nothing
					.Items.Clear()
					.Items.Add(AllText)

					.SelectedIndex = 0
				End With
			End If

		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Private Sub LoadNaturalAccounts()
		Try
			If mFinancialsMaster.NaturalAccounts.Count > 0 Then
				mFinancialsMaster.NaturalAccounts.Sort("NaturalAccountName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

				mFinancialsMaster.NaturalAccounts.Insert(0, AllText)

				With cboNaturalAccount
					.BindingContext = New BindingContext
					.DataSource = mFinancialsMaster.NaturalAccounts
					.ValueMember = "NaturalAccountCode"
					.DisplayMember = "NaturalAccountName"

					.SelectedIndex = 0
				End With
			End If

		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	Private Sub LoadAgencies()
		Dim lLocalReferenceData As New LocalReferenceData
		Try
			Dim lAgencies As Agencies

			Try
				lAgencies = New Agencies
				lLocalReferenceData.GetData(Wic.LocalCache.LocalReferenceData.TableEnum.Agency, Mapping.AgencyMapping.GetMappings, lAgencies, Nothing, False)

				If lAgencies.Count > 0 Then
					lAgencies.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

					lAgencies.Insert(0, AllText)

					With cboAgency
						.BindingContext = New BindingContext
						.DataSource = lAgencies
						.ValueMember = "AgencyId"
						.DisplayMember = "Name"
						.SelectedIndex = 0
					End With

				End If
			Catch ex As Exception
				Throw ex
			End Try
		Finally
			lLocalReferenceData = Nothing
		End Try
	End Sub

	Private Sub LoadJournalStatuses()
		Dim lJournalStatuses As DictionaryListItems
		Try
			Try
				lJournalStatuses = Dictionary.GetList(Wic.LocalCache.Dictionary.DictionaryCategoryEnum.JournalStatus, False, False)

				If lJournalStatuses.Count > 0 Then
					lJournalStatuses.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

					lJournalStatuses.Insert(0, AllText)

					With cboStatus
						.BindingContext = New BindingContext
						.ValueMember = "ExternalID"
						.DisplayMember = "Description"
						.DataSource = lJournalStatuses

						' Index 0 is "(all)", so this default is the second status in description
						' order; ResetControls must use the same index.
						.SelectedIndex = 2
					End With
				End If
			Catch ex As Exception
				Throw ex
			End Try
		Finally
			lJournalStatuses = Nothing
		End Try
	End Sub

	Private Sub LoadValueTypes()
		Dim lValueTypes As DictionaryListItems
		Try
			Try
				lValueTypes = Dictionary.GetList(Wic.LocalCache.Dictionary.DictionaryCategoryEnum.ValueType, False, False)

				If lValueTypes.Count > 0 Then
					lValueTypes.Sort("Description", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

					lValueTypes.Insert(0, AllText)

					With cboValueType
						.BindingContext = New BindingContext
						.ValueMember = "ExternalID"
						.DisplayMember = "Description"
						.DataSource = lValueTypes

						' Defaults to the first value type in description order, just behind
						' "(all)"; ResetControls repeats this index.
						.SelectedIndex = 1
					End With
				End If
			Catch ex As Exception
				Throw ex
			End Try
		Finally
			lValueTypes = Nothing
		End Try
	End Sub

	''' <summary>
	''' The staff list is not wrapped in Try, so a service or translation failure propagates
	''' unchanged to the constructor.
	''' </summary>
	Private Sub LoadUsers()
		Dim lStaffMembers As New StaffMembers
		Dim lTranslator As New Translator

		lTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices().GetClinicStaffMembers(String.Empty, String.Empty), CObj(lStaffMembers))

		If lStaffMembers.Count > 0 Then
			lStaffMembers.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

			lStaffMembers.Insert(0, AllText)

			With cboCreatedBy
				.BindingContext = New BindingContext
				.DataSource = lStaffMembers
				.ValueMember = "UserProfileId"
				.DisplayMember = "Name"
				.SelectedIndex = 0
			End With
		End If

		lTranslator = Nothing
		lStaffMembers = Nothing
	End Sub

	''' <summary>
	''' Each failed check adds a rule to lRules. Exit Sub still runs the Finally block, so a missing
	''' date leaves with one rule, and any rule at all is thrown as a FormVerificationException. An
	''' exception raised during the checks becomes a rule carrying its message.
	''' </summary>
	Private Sub Verify()
		Dim lRules As New Rules

		Try
			' The halo from an earlier run is cleared before checking, so only the current
			' failures are shown.
			Me.ClearHalo()

			' Check for Null start and end dates
			If uccStartDate.Value Is DBNull.Value Then
				lRules.Add(Rule.LevelTypeEnum.Error_, mResourceManager.GetString(10032).Replace("{Control Label}", "Starting"), "", CStr(uccStartDate.Tag))
				Exit Sub
			End If

			If (Not uccStartDate.Value Is DBNull.Value And uccEndDate.Value Is DBNull.Value) Then
				lRules.Add(Rule.LevelTypeEnum.Error_, mResourceManager.GetString(10032).Replace("{Control Label}", "Ending"), "", CStr(uccEndDate.Tag))
				Exit Sub
			End If

			If Not (uccStartDate.Value Is DBNull.Value And uccEndDate.Value Is DBNull.Value) Then
				' Reached only when both dates are set. A start date later than the end date adds
				' a rule but does not stop the method.
				If CDate(uccStartDate.Value) > CDate(uccEndDate.Value) Then
					lRules.Add(Rule.LevelTypeEnum.Error_, mResourceManager.GetString(10403), "", CStr(uccStartDate.Tag))
				End If
			End If

		Catch ex As Exception
			lRules.Add(Rule.LevelTypeEnum.Error_, ex.Message, "", "")
		Finally
			If lRules.Count > 0 Then
				Throw New FormVerificationException(lRules)
			End If
		End Try
	End Sub

	''' <summary>
	''' Turns the combo selections into service arguments. A combo at index 0 ("(all)") gives an
	''' empty string, while fund, financial account and natural account are passed through Val, so a
	''' non-numeric value or an empty journal ID text becomes 0.
	''' </summary>
	Public Sub SearchJournals()
		Dim lTransaltor As New Translator

		Try
			Dim lAccountingPeriods As String() = New String(1) {String.Empty, String.Empty}
			Dim lAgency As String
			Dim lStatus, lJournalType, lValueType, lCreatedBy As String
			Dim lStartDate, lEndDate As Date

			If cboAccountingPeriod.SelectedIndex > 0 Then
				' A period text split on "/" puts its second part in the first period argument and
				' its first part in the second; for "7/12" the service gets 12, then 7. At "(all)"
				' both parts stay empty and Val turns them into 0.
				lAccountingPeriods = cboAccountingPeriod.Text.Split(Chr(47))
			End If
			' A cleared date, as left by unchecking chkSelectByTranDt, is sent as
			' DateTime.MinValue.
			lStartDate = IIf(uccStartDate.Value Is DBNull.Value, DateTime.MinValue, uccStartDate.Value)
			lEndDate = IIf(uccEndDate.Value Is DBNull.Value, DateTime.MinValue, uccEndDate.Value)

			lJournalType = IIf(cboJournalType.SelectedValue Is Nothing, String.Empty, CStr(cboJournalType.SelectedValue))
			lAgency = IIf(cboAgency.SelectedIndex > 0, CStr(cboAgency.SelectedValue), String.Empty)
			lStatus = IIf(cboStatus.SelectedIndex > 0, CStr(cboStatus.SelectedValue), String.Empty)
			lValueType = IIf(cboValueType.SelectedIndex > 0, CStr(cboValueType.SelectedValue), String.Empty)
			lCreatedBy = IIf(cboCreatedBy.SelectedIndex > 0, CStr(cboCreatedBy.SelectedValue), String.Empty)

			mJournalListItems = New JournalListItems

			lTransaltor.fromXML(WIC.ServiceAgents.ServiceInstance.FinancialServices().SearchJournal(lStartDate, lEndDate, CInt(Val(txtJournalID.Text)), CInt(Val(lAccountingPeriods(1))), CInt(Val(lAccountingPeriods(0))), lJournalType, CInt(Val(cboFund.SelectedValue)), CInt(Val(cboFinancialAccount.SelectedValue)), CInt(Val(cboNaturalAccount.SelectedValue)), lAgency, lStatus, lValueType, lCreatedBy), CObj(mJournalListItems))
			If mJournalListItems.Count > 0 Then
				' Without the check box the list keeps the order the service returned.
				If chkSortByTransactionDate.Checked Then
					mJournalListItems.Sort("TransactionDate", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
				End If
			End If
		Catch ex As Exception
			Throw ex
		Finally
			lTransaltor = Nothing
		End Try
	End Sub

	''' <summary>
	''' Sets the defaults shown when the form opens. The status and value type indexes must match
	''' the ones chosen in LoadJournalStatuses and LoadValueTypes.
	''' </summary>
	Private Sub ResetControls()
		' Setting this to True raises CheckedChanged when the box was unchecked, which enables
		' both date controls again.
		chkSelectByTranDt.Checked = True
		Me.uccStartDate.Value = Today.Date
		Me.uccEndDate.Value = Today.Date
		txtJournalID.Text = String.Empty
		cboAccountingPeriod.SelectedIndex = 0
		cboJournalType.SelectedIndex = 0
		' Setting an index that is already selected raises no change event, so the financial
		' account combo is rebuilt here directly.
		If Me.cboFund.DataSource IsNot Nothing Then
			cboFund.SelectedIndex = 0
		End If

		With cboFinancialAccount
			.DataSource = Nothing
			.Items.Clear()
			.Items.Add(AllText)
			.SelectedIndex = 0
		End With
		If Me.cboNaturalAccount.DataSource IsNot Nothing Then
			cboNaturalAccount.SelectedIndex = 0
		End If
		cboAgency.SelectedIndex = 0
		cboStatus.SelectedIndex = 2
		cboValueType.SelectedIndex = 1
		cboCreatedBy.SelectedIndex = 0
		chkSortByTransactionDate.Checked = False
	End Sub
#End Region

#Region " Form's Control Event Handlers "
	Private Sub frmFilterJournalView_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
		Me.Cursor = Cursors.WaitCursor

		HelpProvider1.HelpNamespace = Wic.Common.HelpIntegration.GetHelpPath(Wic.Common.HelpIntegration.MainExecutableEnum.FinancialManagement, Wic.Common.HelpIntegration.MainExecutableModeEnum.Normal)

		Try
			' Created here, not in the constructor, so GetString calls made before Load would find
			' it still Nothing.
			mResourceManager = New Wic.Common.ResourceManager
			Me.Icon = mResourceManager.GetIcon(4126)

			Me.Text = Title

			Call ResetControls()

			Me.chkSelectByTranDt.Select()

		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub

	Private Sub cboFund_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboFund.SelectedIndexChanged
		Me.Cursor = Cursors.WaitCursor

		Try
			Call LoadFinancialAccounts(CInt(Val(Me.cboFund.SelectedValue)))
		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub

	Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
		Me.Cursor = Cursors.WaitCursor
		Try
			If Me.chkSelectByTranDt.Checked Then
				Call Verify()
			End If
			' Runs even when the date check is skipped, so with chkSelectByTranDt cleared the
			' search goes out with both dates as DateTime.MinValue.
			Call SearchJournals()

			' Above 1000 results the user is asked whether to go on, with No as the default
			' button. Answering No returns without setting DialogResult, so the dialog stays open
			' while mJournalListItems already holds these results.
			If mJournalListItems.Count > 1000 Then
				If MsgBox(mResourceManager.GetString(10385).Replace("<nnnn>", mJournalListItems.Count.ToString), MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.No Then
					Exit Sub
				End If
			End If

			Me.DialogResult = DialogResult.OK
		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub

	Private Sub chkSelectByTranDt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSelectByTranDt.CheckedChanged
		Me.Cursor = Cursors.WaitCursor
		Try
			' Unchecking clears both dates, so Verify is skipped and SearchJournals sends
			' DateTime.MinValue for each.
			If Not chkSelectByTranDt.Checked Then
				uccStartDate.Value = DBNull.Value
				uccEndDate.Value = DBNull.Value
			End If
			uccStartDate.Enabled = chkSelectByTranDt.Checked
			uccEndDate.Enabled = chkSelectByTranDt.Checked
		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try
	End Sub

	Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
		Me.DialogResult = DialogResult.Cancel
	End Sub

	Private Sub txtJournalID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtJournalID.KeyPress
		Try
			' Characters for which IsNumericCharacter returns False are marked handled and never
			' reach the text box.
			e.Handled = Not IsNumericCharacter(AscW(e.KeyChar))
		Catch ex As Exception
			HandleException(ex, Me.Text)
		End Try
	End Sub

	Private Sub frmFilterJournalView_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
		' Enter runs the same path as the OK button, passing the key press arguments along as its
		' event arguments.
		If Asc(e.KeyChar) = EnterKey Then
			Call btnOK_Click(sender, e)
		End If

	End Sub
#End Region

End Class
