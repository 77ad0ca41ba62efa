' Provides a dialog for adding or editing one food prescription age category, whose ages are
' stored either as whole years or as total months. The caller sets FormMode and, for editing,
' SelectedAgeCategory before the form loads. The Load handler fills the status list and splits
' stored ages into year and month boxes. OK runs Verify, packs the boxes back into a single age
' per bound, sends the category as XML to the participant service and replaces SelectedAgeCategory
' with the category parsed from the reply.
Imports System.ComponentModel
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports WIC.LocalCache
Imports DRALENIA.BPDS.DataAccess

Public Class frmUpdateAgeCategory

	''' <summary>
	''' Holds the category being edited, or Nothing in Add mode until OK creates one; after a
	''' successful save it holds the category parsed from the service reply, which the caller can
	''' read back through SelectedAgeCategory.
	''' </summary>
	Private mSelectedAgeCategory As WIC.Common.AgeCategory
	Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
	''' <summary>
	''' Reused by every Verify call, which clears it first, so it only ever holds the rules from the
	''' latest check.
	''' </summary>
	Private mBrokenRules As New Rules
	Private mResourceManager As New ResourceManager()

	Private Const FormTitleAddMode As String = "Add Food Prescription Age Category"
	Private Const FormTitleEditMode As String = "Edit Food Prescription Age Category"
	''' <summary>
	''' Age method codes written to AgeMethodCode: "M" means MinAge and MaxAge count total months,
	''' and "Y" means they count whole years.
	''' </summary>
	Private Const AgeMethodCodeMonths As String = "M"
	Private Const AgeMethodCodeYears As String = "Y"

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

	''' <summary>
	''' In edit mode this must be set before the form loads, because the Load handler reads its
	''' fields without checking for Nothing.
	''' </summary>
	Public Property SelectedAgeCategory() As WIC.Common.AgeCategory
		Get
			Return mSelectedAgeCategory
		End Get
		Set(ByVal Value As WIC.Common.AgeCategory)
			mSelectedAgeCategory = Value
		End Set
	End Property

	Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
		Get
			Return mFormMode
		End Get
		Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
			mFormMode = Value
		End Set
	End Property

	Private Sub LoadWicStatuses()
		Dim WicStatuses As New WIC.Common.WicStatuses
		Dim refData As New WIC.LocalCache.LocalReferenceData

		refData.GetData(LocalReferenceData.TableEnum.WicStatuses, _
			WIC.Common.Mapping.WicStatusMapping.GetMappings, _
			WicStatuses, , False)

		With cboWICStatus
			.DataSource = WicStatuses
			.DisplayMember = "Description"
			.ValueMember = "WicStatusCode"
			' Leaves no status preselected, so in Add mode the user must choose one or Verify
			' reports the combo as required.
			.SelectedIndex = -1
		End With
	End Sub
	''' <summary>
	''' Checks every required box before throwing, so one FormVerificationException carries all
	''' empty-field rules at once; each rule takes the control's Tag as its last argument.
	''' </summary>
	Private Sub Verify()
		ClearHalo()
		mBrokenRules.Clear()

		If umeAgeCategoryId.Text.Trim.Length = 0 Then
			mBrokenRules.Add(Rule.LevelTypeEnum.Halo, _
					mResourceManager.GetString(MessageId:=ResourceManager.WicMsgIds.GenRulReqControl).Replace("{Control Label}", lblAgeCategory.Text), _
					"", CStr(umeAgeCategoryId.Tag))
		End If

		If txtDescription.Text.Trim.Length = 0 Then
			mBrokenRules.Add(Rule.LevelTypeEnum.Halo, _
			 mResourceManager.GetString(MessageId:=ResourceManager.WicMsgIds.GenRulReqControl).Replace("{Control Label}", lblDescription.Text), _
			 "", CStr(txtDescription.Tag))
		End If

		If cboWICStatus.SelectedIndex = -1 Then
			mBrokenRules.Add(Rule.LevelTypeEnum.Halo, _
				mResourceManager.GetString(MessageId:=ResourceManager.WicMsgIds.ParMsgWicStReq).Replace("{Control Label}", lblWicCategory.Text), _
				"", CStr(cboWICStatus.Tag))
		End If

		If umeMinYears.Text.Trim.Length = 0 Then
			mBrokenRules.Add(Rule.LevelTypeEnum.Halo, _
			 mResourceManager.GetString(MessageId:=ResourceManager.WicMsgIds.GenRulReqControl).Replace("{Control Label}", lblMinYears.Text), _
			 "", CStr(umeMinYears.Tag))
		End If

		If umeMinMonths.Text.Trim.Length = 0 Then
			mBrokenRules.Add(Rule.LevelTypeEnum.Halo, _
			 mResourceManager.GetString(MessageId:=ResourceManager.WicMsgIds.GenRulReqControl).Replace("{Control Label}", lblMinMonths.Text), _
			 "", CStr(umeMinMonths.Tag))
		End If

		If umeMaxYears.Text.Trim.Length = 0 Then
			mBrokenRules.Add(Rule.LevelTypeEnum.Halo, _
			 mResourceManager.GetString(MessageId:=ResourceManager.WicMsgIds.GenRulReqControl).Replace("{Control Label}", lblMaxYears.Text), _
			 "", CStr(umeMaxYears.Tag))
		End If

		If umeMaxMonths.Text.Trim.Length = 0 Then
			mBrokenRules.Add(Rule.LevelTypeEnum.Halo, _
			 mResourceManager.GetString(MessageId:=ResourceManager.WicMsgIds.GenRulReqControl).Replace("{Control Label}", lblMaxMonths.Text), _
			 "", CStr(umeMaxMonths.Tag))
		End If

		If mBrokenRules.Count > 0 Then
			' This exception stops btnOK_Click before it changes the category and is handed to
			' HandleException by that handler's Catch.
			Throw New FormVerificationException(mBrokenRules)
		End If
	End Sub
	Private Sub frmUpdateAgeCategory_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

		Me.Cursor = Cursors.WaitCursor

		Try
			Me.Icon = mResourceManager.GetIcon(ResourceManager.WicClientIcons.ParticipantIcon)

			' Load the list of WicStatuses
			LoadWicStatuses()

			If FormMode = FormModeTypeEnum.Add Then
				Me.Text = FormTitleAddMode

			Else
				Me.Text = FormTitleEditMode
				cboWICStatus.SelectedValue = mSelectedAgeCategory.WicStatusCode
				umeAgeCategoryId.Text = mSelectedAgeCategory.AgeCategoryId
				txtDescription.Text = mSelectedAgeCategory.Description


				' Any code other than "M" is shown as plain years with both month boxes set to 0.
				If SelectedAgeCategory.AgeMethodCode <> AgeMethodCodeMonths Then
					umeMinYears.Text = mSelectedAgeCategory.MinAge ' No need to divide since the age is stored in years
					umeMinMonths.Text = 0
					umeMaxMonths.Text = 0
					umeMaxYears.Text = mSelectedAgeCategory.MaxAge
				Else
					' Integer division splits a month total into years and remaining months; for
					' example MinAge 30 gives 2 years and 30 - 24 = 6 months.
					umeMinYears.Text = mSelectedAgeCategory.MinAge \ 12
					If Val(umeMinYears.Text = 0) And mSelectedAgeCategory.AgeMethodCode = AgeMethodCodeMonths Then
						umeMinMonths.Text = Val(mSelectedAgeCategory.MinAge)
					Else
						umeMinMonths.Text = mSelectedAgeCategory.MinAge - (umeMinYears.Text * 12)
					End If

					umeMaxYears.Text = mSelectedAgeCategory.MaxAge \ 12
					If Val(umeMaxYears.Text = 0) And mSelectedAgeCategory.AgeMethodCode = AgeMethodCodeMonths Then
						umeMaxMonths.Text = Val(mSelectedAgeCategory.MaxAge)
					Else
						umeMaxMonths.Text = mSelectedAgeCategory.MaxAge - (umeMaxYears.Text * 12)
					End If
				End If

				' The status and identifier cannot be changed once a category exists; only the
				' description and age range are editable.
				cboWICStatus.Enabled = False
				umeAgeCategoryId.Enabled = False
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
			' Runs before any field is copied, so a failed check leaves mSelectedAgeCategory
			' unchanged.
			Verify()
			If mSelectedAgeCategory Is Nothing Then
				mSelectedAgeCategory = New WIC.Common.AgeCategory
			End If

			mSelectedAgeCategory.AgeCategoryId = umeAgeCategoryId.Text
			mSelectedAgeCategory.WicStatusCode = CStr(cboWICStatus.SelectedValue)
			mSelectedAgeCategory.Description = txtDescription.Text

			Dim minMonths As Integer
			Dim minYears As Integer
			Dim maxYears As Integer
			Dim maxMonths As Integer
			' If both month boxes are 0, ages are saved as years; 1y 0m to 4y 0m stores MinAge 1
			' and MaxAge 4 with code "Y". Otherwise both bounds become months; 2y 6m to 5y 0m
			' stores 30 and 60 with code "M".
			If Val(umeMinMonths.Text.Trim) = 0 And Val(umeMaxMonths.Text.Trim) = 0 Then
				mSelectedAgeCategory.AgeMethodCode = AgeMethodCodeYears
				mSelectedAgeCategory.MinAge = Val(umeMinYears.Text.Trim)
				mSelectedAgeCategory.MaxAge = Val(umeMaxYears.Text.Trim)

			Else
				mSelectedAgeCategory.AgeMethodCode = AgeMethodCodeMonths
				minYears = Val(umeMinYears.Text.Trim) * 12
				minMonths = Val(umeMinMonths.Text.Trim)
				mSelectedAgeCategory.MinAge = minYears + minMonths
				maxYears = Val(umeMaxYears.Text.Trim) * 12
				maxMonths = Val(umeMaxMonths.Text.Trim)
				mSelectedAgeCategory.MaxAge = maxYears + maxMonths
			End If

			Dim response As String = String.Empty
			Dim translator As New Translator
			' Serializes the category into response, which is then sent to SaveAgeCategory and
			' overwritten with the service reply.
			translator.toXML(mSelectedAgeCategory, response)

			response = WIC.ServiceAgents.ServiceInstance.ParticipantServices().SaveAgeCategory(response)
			' A reply containing this key name is treated as a duplicate identifier; the dialog
			' stays open so the user can change the values.
			If response.IndexOf("PK_AGECATEGORY") > 0 Then
				MsgBox("The AgeCategory already exist.", MsgBoxStyle.Information, Me.Text)
			Else
				' A fresh object receives the parsed reply, so the caller sees the values as the
				' service returned them.
				mSelectedAgeCategory = New WIC.Common.AgeCategory
				translator.fromXML(response, mSelectedAgeCategory)

				' Setting DialogResult closes a modally shown dialog and reports success to the
				' caller.
				Me.DialogResult = DialogResult.OK
			End If

		Catch ex As Exception
			HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try

	End Sub
	''' <summary>
	''' This handler and the click handlers below select a box's whole text so a click replaces the
	''' value instead of inserting into it.
	''' </summary>
	Private Sub umeAgeCategoryId_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeAgeCategoryId.Click
		Try
			umeAgeCategoryId.SelectAll()
		Catch ex As Exception
			HandleException(ex, Me.Text)
		End Try
	End Sub
	''' <summary>
	''' A click on the description label selects the text in the description box itself.
	''' </summary>
	Private Sub lblDescription_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDescription.Click
		Try
			txtDescription.SelectAll()
		Catch ex As Exception
			HandleException(ex, Me.Text)
		End Try
	End Sub
	Private Sub umeMinYears_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeMinYears.Click
		Try
			umeMinYears.SelectAll()
		Catch ex As Exception
			HandleException(ex, Me.Text)
		End Try
	End Sub
	Private Sub umeMinMonths_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeMinMonths.Click
		Try
			umeMinMonths.SelectAll()
		Catch ex As Exception
			HandleException(ex, Me.Text)
		End Try
	End Sub
	Private Sub umeMaxYears_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeMaxYears.Click
		Try
			umeMaxYears.SelectAll()
		Catch ex As Exception
			HandleException(ex, Me.Text)
		End Try
	End Sub
	Private Sub umeMaxMonths_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeMaxMonths.Click
		Try
			umeMaxMonths.SelectAll()
		Catch ex As Exception
			HandleException(ex, Me.Text)
		End Try
	End Sub

	''' <summary>
	''' Drops the form's helper objects when the dialog closes; mSelectedAgeCategory is kept so the
	''' caller can still read the saved category.
	''' </summary>
	Private Sub frmUpdateAgeCategory_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
		Try
			mResourceManager = Nothing
			mBrokenRules = Nothing
			mFormMode = Nothing
		Catch ex As Exception
			HandleException(ex, Me.Text)
		End Try
	End Sub
End Class
