' Runs a dialog that adds a new outreach agency or edits the one passed in, depending on whether
' OutreachAgency is set before the form loads. Loading binds the county list filtered by StateCode
' and then either fills the fields from the agency or clears them. OK runs Verify, which gathers
' every broken rule and throws them together, so nothing is saved unless all checks pass. The form
' then copies the fields into the agency, saves it through the service agent, and in add mode
' appends the saved object to OutreachAgencies. StateCode, and in add mode OutreachAgencies, must
' be set before the form is shown.
Option Strict On
Option Explicit On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Windows.Common

Namespace WIC.AgencyOutreach
	Public Class frmAgencyDetails
		Inherits DRALENIA.BPDS.Windows.Forms.Form

		Public Sub New()
			InitializeComponent()
		End Sub

#Region " Class Level Variables "

		Private mOutreachAgency As Utilities.OutreachAgency
		Private mOutreachAgencies As Utilities.OutreachAgencies
		Private mStateCode As String
		''' <summary>
		''' Reused on every Verify call and cleared at its start, so each run reports only the
		''' current failures.
		''' </summary>
		Private mBrokenRules As New Rules
		Private mUtil As WIC.Common.Utilities
#End Region

#Region " Constants "

		Private Const WindowTitleAdd As String = "Add Outreach Agency Information"
		Private Const WindowTitleEdit As String = "Edit Outreach Agency Information"
		''' <summary>
		''' Property name used in the uniqueness filter in Verify.
		''' </summary>
		Private Const OrganizationName As String = "OrganizationName"
		Private Const TelephoneFormat As String = "(###) ### - ####"
		Private Const ZipFormat As String = "##### - ####"

#End Region

#Region " Business & Presentation Logic "

		''' <summary>
		''' Nothing selects add mode. After a successful OK it holds the object returned by the
		''' save.
		''' </summary>
		Public Property OutreachAgency() As Utilities.OutreachAgency
			Get
				Return mOutreachAgency
			End Get
			Set(ByVal Value As Utilities.OutreachAgency)
				mOutreachAgency = Value
			End Set
		End Property

		Public Property OutreachAgencies() As Utilities.OutreachAgencies
			Get
				Return mOutreachAgencies
			End Get
			Set(ByVal Value As Utilities.OutreachAgencies)
				mOutreachAgencies = Value
			End Set
		End Property

		''' <summary>
		''' Used both to filter the county list and as the State text shown in edit mode.
		''' </summary>
		Public Property StateCode() As String
			Get
				Return mStateCode
			End Get
			Set(ByVal Value As String)
				mStateCode = Value
			End Set
		End Property

		''' <summary>
		''' Collects every failing check instead of stopping at the first. Any collected rule ends
		''' in a FormVerificationException raised from Finally, which btnOK_Click relies on to stop
		''' before saving.
		''' </summary>
		Private Sub Verify()

			Dim Resource As New ResourceManager()

			Try

				mBrokenRules.Clear()
				ClearHalo()

				' Organization Name required
				If txtOrganizationName.Text.Trim = String.Empty Then
					' Message 10032 is a template whose {Control Label} placeholder takes the
					' label's caption. Each rule carries the control's Tag so the failure can be
					' tied back to that control.
					mBrokenRules.Add(Rule.LevelTypeEnum.Break, Resource.GetString(10032).Replace("{Control Label}", lblOrgName.Text), "", CType(txtOrganizationName.Tag, String))
				End If

				' Address required
				If txtAddress.Text.Trim = String.Empty Then
					mBrokenRules.Add(Rule.LevelTypeEnum.Break, Resource.GetString(10032).Replace("{Control Label}", lblAddress.Text), "", CType(txtAddress.Tag, String))
				End If

				' City required
				If txtCity.Text.Trim = String.Empty Then
					mBrokenRules.Add(Rule.LevelTypeEnum.Break, Resource.GetString(10032).Replace("{Control Label}", lblCity.Text), "", CType(txtCity.Tag, String))
				End If

				' State required
				If txtState.Text.Trim = String.Empty Then
					mBrokenRules.Add(Rule.LevelTypeEnum.Break, Resource.GetString(10032).Replace("{Control Label}", lblState.Text), "", CType(txtState.Tag, String))

					' State is two characters in length
				Else
					' txtState_KeyPress admits only letters, so this check catches a single
					' letter.
					If txtState.Text.Trim.Length < 2 Then
						mBrokenRules.Add(Rule.LevelTypeEnum.Break, Resource.GetString(10198), "", CType(txtState.Tag, String))
					End If
				End If

				' Zip needs to be 5 or 9 digits
				If umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim <> String.Empty Then
					' And binds tighter than Or, so this reads as length < 5 Or (5 < length < 9).
					' A raw entry of 5 or 9 digits passes, 3 digits fails on the first test, and 7
					' digits fails on the second.
					If (umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 5) Or _
					   (umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length > 5) And _
					   (umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 9) Then
						mBrokenRules.Add(Rule.LevelTypeEnum.Break, Resource.GetString(10199), "", CType(umeZip.Tag, String))
					End If
				End If

				' Telephone Necessary Characteristics of Data:
				'
				' It needs to be a 10 digit US-based telephone number
				' or blank
				If umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim <> String.Empty Then
					' Raw mode returns only the typed digits, so a partly filled mask such as 7
					' digits fails here while an empty one passes.
					If umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim.Length < 10 Then
						mBrokenRules.Add(Rule.LevelTypeEnum.Break, Resource.GetString(10197), "", CType(umeTelephone.Tag, String))
					End If
				End If

				' Ensure uniqueness of the organization name when adding
				Dim outreachAgencies As Utilities.OutreachAgencies
				Dim filters As New Filters

				filters.Add(New Filter(OrganizationName, OperatorType.Equal, txtOrganizationName.Text.Trim), ComparerType.And_)
				' The name check runs only in add mode, so an edit may keep its own name. It
				' searches the collection already held in memory.
				If mOutreachAgency Is Nothing Then
					outreachAgencies = CType(mOutreachAgencies.Search(filters), Utilities.OutreachAgencies)
					If outreachAgencies.Count > 0 Then
						mBrokenRules.Add(Rule.LevelTypeEnum.Break, Resource.GetString(10196), "", CType(txtOrganizationName.Tag, String))
					End If
				End If
				outreachAgencies = Nothing
				filters = Nothing

			Catch ex As Exception
				' An unexpected error is reported as one more broken rule, so it also surfaces
				' through the FormVerificationException.
				mBrokenRules.Add(Rule.LevelTypeEnum.Break, ex.Message, "", "")
			Finally
				Resource = Nothing

				' throw form verification exception if needed
				If mBrokenRules.Count > 0 Then
					Throw New FormVerificationException(mBrokenRules)
				End If

			End Try

		End Sub


		''' <summary>
		''' Loads the whole county table from the local cache, then keeps only the counties whose
		''' StateCode matches mStateCode.
		''' </summary>
		Private Sub BindCountyCombo()

			Dim counties As Utilities.Counties

			Try
				Dim localReferenceData As New WIC.LocalCache.LocalReferenceData
				Dim countyCollection As New Utilities.Counties
				Dim filters As Filters

				localReferenceData.GetData( _
				WIC.LocalCache.LocalReferenceData.TableEnum.County, _
				Utilities.Mapping.CountyMapping.GetMappings, _
				CType(countyCollection, DRALENIA.BPDS.BusinessObjectCollection), _
				CType(Nothing, Filters), _
				False)

				filters = New Filters()
				filters.Add(New Filter("StateCode", OperatorType.Equal, mStateCode.ToString), ComparerType.And_)

				counties = CType(countyCollection.Search(filters), Utilities.Counties)

				localReferenceData = Nothing
				filters = Nothing

				' A fresh BindingContext gives the combo its own currency manager, so its position
				' is not shared with other controls bound to the same list.
				cboCounty.BindingContext = New BindingContext
				cboCounty.DataSource = counties
				cboCounty.DisplayMember = "Name"
				cboCounty.ValueMember = "CountyCode"

				' Starts with no county chosen. In edit mode, LoadInEditMode selects one
				' afterwards by value, which is why Load binds first.
				cboCounty.SelectedIndex = -1

			Catch ex As Exception
				Throw ex
			Finally
				counties = Nothing
			End Try

		End Sub

		''' <summary>
		''' Needs mOutreachAgency and the bound county list. The State box takes mStateCode rather
		''' than the agency's own state.
		''' </summary>
		Private Sub LoadInEditMode()

			Dim formattedTelephone As String
			Dim idx As Integer
			Dim ex As Exception

			Try

				formattedTelephone = String.Empty

				txtOrganizationName.Text = mOutreachAgency.OrganizationName.Trim
				txtContactName.Text = mOutreachAgency.ContactName.Trim
				txtAddress.Text = mOutreachAgency.Address.Trim
				txtCity.Text = mOutreachAgency.City.Trim
				txtState.Text = mStateCode.Trim

				' The list shows the ZIP as "99002 - 1234"; the box takes its digits alone.
				umeZip.Text = mOutreachAgency.ZipCode.Replace(" - ", String.Empty)

				' Keeps only digits, for example "(555) 123 - 4567" becomes "5551234567", so the
				' masked box can apply its own format.
				For idx = 0 To mOutreachAgency.Telephone.Length - 1
					If IsNumeric(OutreachAgency.Telephone.Substring(idx, 1)) Then
						formattedTelephone &= OutreachAgency.Telephone.Substring(idx, 1)
					End If
				Next

				umeTelephone.Text = formattedTelephone.Trim

				cboCounty.SelectedValue = mOutreachAgency.CountyCode.Trim

			Catch ex

				Throw ex

			End Try

		End Sub

		Private Sub LoadInAddMode()
			txtOrganizationName.Text = String.Empty
			txtContactName.Text = String.Empty
			txtAddress.Text = String.Empty
			txtCity.Text = String.Empty
			txtState.Text = String.Empty

			umeZip.Text = String.Empty
			umeTelephone.Text = String.Empty

			cboCounty.SelectedIndex = -1
		End Sub

		''' <summary>
		''' An error during loading is shown through HandleException, and the form stays open.
		''' </summary>
		Private Sub frmAgencyDetails_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

			Me.Cursor = Cursors.WaitCursor

			Try
				Dim resource As New ResourceManager

				Me.Icon = resource.GetIcon(4038)

				BindCountyCombo()

				' Edit Mode
				If Not (mOutreachAgency Is Nothing) Then
					Me.Text = WindowTitleEdit
					LoadInEditMode()
				Else
					' Add Mode
					Me.Text = WindowTitleAdd
					LoadInAddMode()
				End If

				resource = Nothing
			Catch ex As Exception
				HandleException(ex, Me.Text)
			Finally
				Me.Cursor = Cursors.Default
			End Try

		End Sub

		Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

			Me.Cursor = Cursors.WaitCursor

			Try
				' If Verify throws, control jumps to the Catch, nothing is saved and DialogResult
				' is not set, so the dialog stays open for correction.
				Verify()

				' Edit Existing Record
				If Not (OutreachAgency Is Nothing) Then

					mOutreachAgency.OrganizationName = txtOrganizationName.Text.Trim
					mOutreachAgency.ContactName = txtContactName.Text.Trim
					mOutreachAgency.Address = txtAddress.Text.Trim
					mOutreachAgency.City = txtCity.Text.Trim
					mOutreachAgency.StateCode = txtState.Text.Trim
					' Raw mode stores digits only, without the mask's spaces and dash.
					mOutreachAgency.ZipCode = umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim
					mOutreachAgency.Telephone = umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim
					mOutreachAgency.CountyCode = CStr(cboCounty.SelectedValue)

					' The service returns the saved agency, which replaces the local object.
					' County is a display name taken from the combo after the save.
					mOutreachAgency = ServiceAgents.Instance.SystemServicesAgent.SaveOutreachAgency(mOutreachAgency)
					mOutreachAgency.County = cboCounty.Text.Trim
					' Add New Record
				Else

					mOutreachAgency = New Utilities.OutreachAgency
					' A new agency belongs to the signed-in staff member's location agency.
					mOutreachAgency.AgencyId = WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
					mOutreachAgency.OrganizationName = txtOrganizationName.Text.Trim
					mOutreachAgency.ContactName = txtContactName.Text.Trim
					mOutreachAgency.Address = txtAddress.Text.Trim
					mOutreachAgency.City = txtCity.Text.Trim
					mOutreachAgency.StateCode = txtState.Text.Trim
					mOutreachAgency.ZipCode = umeZip.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim
					mOutreachAgency.Telephone = umeTelephone.GetText(Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw).Trim
					mOutreachAgency.CountyCode = CStr(cboCounty.SelectedValue)

					mOutreachAgency = ServiceAgents.Instance.SystemServicesAgent.SaveOutreachAgency(mOutreachAgency)
					mOutreachAgency.County = cboCounty.Text.Trim
					' Adds the saved object, so the caller's collection includes the new agency.
					mOutreachAgencies.Add(OutreachAgency)

				End If

				Me.DialogResult = DialogResult.OK

			Catch ex As Exception
				HandleException(ex, Me.Text)
			Finally
				Me.Cursor = Cursors.Default
			End Try

		End Sub

		Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
			' Closes by disposing the form without setting DialogResult.
			Me.Dispose()
		End Sub

#End Region

#Region " Event Handlers "

		Private Sub txtState_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtState.KeyPress
			' Swallows any key for which IsAlphaCharacter returns False, so only those characters
			' reach the State box.
			e.Handled = Not Common.Utilities.IsAlphaCharacter(AscW(e.KeyChar))
		End Sub

#End Region

	End Class
End Namespace
