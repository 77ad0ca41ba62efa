' Dialog for adding or editing one risk factor reference record. The caller sets FormMode,
' SelectedRiskFactorReference, WicStatuses, AgeCategories and FoodPackages before showing it. Load
' calls Initialize, which binds the combo boxes from those collections and from dictionary lists
' and, in edit mode, copies the record into the controls and locks its key fields. Choosing a WIC
' status rebinds the age category and default food package lists to that status. OK runs Verify,
' copies the controls into the record, saves it as XML through the participant service, and
' replaces SelectedRiskFactorReference with the record returned by the service.
Imports WIC.LocalCache
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.Participant
Imports WIC.Common
Imports WIC.FoodInstruments
Imports WIC.Participant.Mapping

Public Class frmUpdateRiskFactor
    Inherits DRALENIA.BPDS.Windows.Forms.Form


#Region " Private Constants "

    ''' <summary>
    ''' Title used when FormMode is AddMode; every other mode uses the edit title.
    ''' </summary>
    Private Const FormTitleAddMode As String = "Add Risk Factor"
    Private Const FormTitleEditMode As String = "Edit Risk Factor"
    ''' <summary>
    ''' Compared against Asc(e.KeyChar) in the form's KeyPress handler, where VB converts between
    ''' the string and the character code.
    ''' </summary>
    Private Const EnterKey As String = "13"

#End Region

#Region " Private Variables "

    ''' <summary>
    ''' Decides whether lists are narrowed to active entries and whether Initialize fills the
    ''' controls from SelectedRiskFactorReference.
    ''' </summary>
    Private mFormMode As FormModeTypeEnum
    ''' <summary>
    ''' In add mode this can be Nothing until btnOK_Click creates a record. After a successful save
    ''' it holds a new instance read back from the service reply, not the object the caller passed
    ''' in.
    ''' </summary>
    Private mSelectedRiskFactorReference As RiskFactorReference
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Emptied at the start of each Verify call and thrown inside a FormVerificationException when
    ''' it holds any rule.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mUtil As Utilities
    Private mWicStatuses As WicStatuses
    Private mAgeCategories As AgeCategories
    Private mFoodPackages As FoodPackages
    ''' <summary>
    ''' Filled on the first read of ActiveAgeCategoryies and reused after that. It holds one key per
    ''' active age category, made by joining WicStatusCode and AgeCategoryId with the same
    ''' expression ActiveFoodPackages uses, so the two sides match.
    ''' </summary>
    Private ReadOnly mActiveAgeCategories As New List(Of String)

#End Region

#Region " Public Properties "

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property SelectedRiskFactorReference() As RiskFactorReference
        Get
            Return mSelectedRiskFactorReference
        End Get
        Set(ByVal Value As RiskFactorReference)
            mSelectedRiskFactorReference = Value
        End Set
    End Property

    Public Property AgeCategories() As AgeCategories
        Get
            Return mAgeCategories
        End Get
        Set(ByVal Value As AgeCategories)
            mAgeCategories = Value
        End Set
    End Property

    Public ReadOnly Property ActiveAgeCategoryies() As List(Of String)
        Get
            ' An empty list counts as not yet built. If no age category is active, the loop runs
            ' again on every read and still returns an empty list.
            If mActiveAgeCategories.Count = 0 Then
                For Each lAgeCategory As AgeCategory In mAgeCategories
                    If lAgeCategory.IsActive Then
                        mActiveAgeCategories.Add(lAgeCategory.WicStatusCode + lAgeCategory.AgeCategoryId)
                    End If
                Next
            End If
            Return mActiveAgeCategories
        End Get
    End Property

    Public Property WicStatuses() As WicStatuses
        Get
            Return mWicStatuses
        End Get
        Set(ByVal Value As WicStatuses)
            mWicStatuses = Value
        End Set
    End Property

    Public Property FoodPackages() As FoodPackages
        Get
            Return mFoodPackages
        End Get
        Set(ByVal Value As FoodPackages)
            mFoodPackages = Value
        End Set
    End Property

    ''' <summary>
    ''' Lazy cache behind ActiveFoodPackages. Nothing means it has not been built yet.
    ''' </summary>
    Private mActiveFoodPackages As FoodPackages
    ''' <summary>
    ''' Food packages whose status plus age category key appears in ActiveAgeCategoryies. Built once
    ''' from mFoodPackages and used only by LoadDefaultFoodPackages in add mode.
    ''' </summary>
    Private ReadOnly Property ActiveFoodPackages() As FoodPackages
        Get
            If mActiveFoodPackages Is Nothing Then
                mActiveFoodPackages = New FoodPackages
                For Each entry As FoodPackage In mFoodPackages
                    ' Joined exactly as in ActiveAgeCategoryies so Contains compares like keys.
                    Dim wicStatusCodeAgeCategory As String = entry.WicStatusCode + entry.AgeCategoryId
                    If ActiveAgeCategoryies.Contains(wicStatusCodeAgeCategory) Then
                        mActiveFoodPackages.Add(entry)
                    End If
                Next
            End If
            Return mActiveFoodPackages
        End Get
    End Property

#End Region

#Region " Private Functions and Subroutines "

    ''' <summary>
    ''' This function will help to check the RiskFactor has highRiskFormula
    ''' </summary>
    ''' <returns>It will return true if the risk factor has pre define Formula</returns>
    ''' <remarks></remarks>
    Private Function HasHighRiskFormula() As Boolean
        ' Requires SelectedRiskFactorReference to be set. If anything throws, HandleException runs
        ' and the function ends without a Return, so VB returns False.
        Try
            Dim lLocalReferenceData As New LocalReferenceData
            Dim lRiskFactorThresholds As RiskFactorThresholds
            Dim lAllRiskFactorThresholds As New RiskFactorThresholds
            ' Loads every threshold row from local reference data, then narrows it in memory
            ' below.
            lLocalReferenceData.GetData(LocalReferenceData.TableEnum.RiskFactorThreshold, _
            RiskFactorThresholdMapping.GetMappings, lAllRiskFactorThresholds, Nothing, False)

            Dim lFilter As New DRALENIA.BPDS.DataAccess.Filters
            ' A matching row must share the record's ThresholdId and also have AssignmentType "H".
            ' Both filters are joined with And.
            lFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("ThresholdId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, SelectedRiskFactorReference.ThresholdId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            lFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("AssignmentType", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "H"), DRALENIA.BPDS.DataAccess.ComparerType.And)
            lRiskFactorThresholds = New RiskFactorThresholds
            lRiskFactorThresholds = lAllRiskFactorThresholds.Search(lFilter)
            ' Any match at all counts as an existing formula.
            If lRiskFactorThresholds.Count > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' The call order matters. LoadWicStatuses leaves no status selected, so the age category and
    ''' food package loads that follow bind unfiltered lists, limited to active entries in add mode.
    ''' </summary>
    Private Sub Initialize()
        Me.Icon = mResourceManager.GetIcon(CType(CIFCodes.WICIcons.WIC, Long))

        ' Also attaches the status change handler, so later SelectedValue assignments to
        ' cboWICStatus cascade.
        LoadWicStatuses()
        LoadAssignmentMethods("C")   ' "C" is "anyWhere" Assignment Type.
        LoadAgeCategories()
        LoadBreastfeedingAmounts()
        LoadDefaultFoodPackages()

        If FormMode = FormModeTypeEnum.AddMode Then
            Me.Text = FormTitleAddMode
            ' High Risk Menu Button is disabled since the formula is not created
            btnEditHRThreshold.Enabled = False 'MGIp2b2-557+

            ' "C" is always default assignment method in Add mode.  There is only one content item.
            cboAssignmentMethod.SelectedIndex = 0
            ' Leaves the second amount blank. Otherwise the first dictionary entry, the "X" blank
            ' line, could show as selected from binding.
            cboBreastfeedingAmount2.SelectedIndex = -1
        Else
            Me.Text = FormTitleEditMode


            ' When a risk factor is selected from the list (double click), load the fields with the values from the db.
            ' When the form is closed and re-opened, mSelecetedRiskFactorReference is nothing.  So, don't lead the fields again.
            If Not (SelectedRiskFactorReference Is Nothing) Then

                txtRiskFactorId.Text = SelectedRiskFactorReference.RiskFactorCode
                txtRiskFactorId.Enabled = False
                ' Setting the status raises SelectedIndexChanged, which rebinds age categories and
                ' food packages filtered to this status. It must therefore come before the age
                ' category and food package values are set.
                cboWICStatus.SelectedValue = SelectedRiskFactorReference.WicStatusCode
                cboWICStatus.Enabled = False
                cboAgeCategory.SelectedValue = SelectedRiskFactorReference.AgeCategoryCode
                cboAgeCategory.Enabled = False
                cboBreastfeedingAmount.SelectedValue = SelectedRiskFactorReference.AmountBreastfeeding
                cboBreastfeedingAmount.Enabled = False

                cboBreastfeedingAmount2.SelectedValue = SelectedRiskFactorReference.AmountBreastfeeding2
                cboBreastfeedingAmount2.Enabled = False

                ' set a specific ("anyWhere" or "System") Assignment Method when editing.
                ' if the risk factor is "anyWhere" then include " " in case the user switches Assignment Method to "System".
                LoadAssignmentMethods(SelectedRiskFactorReference.AssignmentRestriction)

                txtPriority.Text = SelectedRiskFactorReference.PriorityCode

                'MGIp2b2-849 Key Changes for High Risk Threshold
                If SelectedRiskFactorReference.IsHighRisk Then
                    ' Changing Checked can also raise chkHighRisk_CheckedChanged, which reaches
                    ' the same button state as the explicit branch below.
                    chkHighRisk.Checked = True
                    'MGIp2b2-557+: Enabling Edit High Risk Threshold Menu button if there is existing pre defined formula

                    If HasHighRiskFormula() Then
                        btnEditHRThreshold.Enabled = True
                    Else
                        btnEditHRThreshold.Enabled = False
                    End If
                    '+
                Else
                    chkHighRisk.Checked = False
                    btnEditHRThreshold.Enabled = False
                End If
                'end MGIp2b2-849 changes

                txtDescription.Text = SelectedRiskFactorReference.Description
                ' A narrowed list holds at most one item, so that item is picked by index. A full
                ' list is matched against the stored method value.
                If cboAssignmentMethod.Items.Count = 1 Then
                    cboAssignmentMethod.SelectedIndex = 0
                Else
                    cboAssignmentMethod.SelectedValue = SelectedRiskFactorReference.AssignmentMethod
                End If
                uccActiveDate.Value = SelectedRiskFactorReference.EffectiveDate
                uccInactiveDate.Value = SelectedRiskFactorReference.ExpirationDate
                ' The food package list is already filtered to the record's status by the status
                ' assignment above.
                cboFoodPackageId.SelectedValue = SelectedRiskFactorReference.DefaultFoodPackageId
                txtDfpPriority.Text = SelectedRiskFactorReference.DfpPriorityCode
                ' Stored text uses bare LF line breaks. They are widened to CRLF so the text boxes
                ' show separate lines, and btnOK_Click narrows them back before saving.
                txtDefaultPlan.Text = Replace(SelectedRiskFactorReference.DefaultPlan, vbLf, vbNewLine)
                txtDefaultAssessment.Text = Replace(SelectedRiskFactorReference.DefaultAssessment, vbLf, vbNewLine)
            End If
        End If
    End Sub

    'MGIp2b2-1436 : Allow Wic Utility Users to add Risk Factors (Participant and Household)
    Private Sub FillRFId()
        Try
            ' Works only for ids of one to five characters. TryParse leaves intRF at 0 when the
            ' text is not a whole number.
            If (txtRiskFactorId.TextLength < 6 And txtRiskFactorId.Text.Length > 0) Then
                Dim intRF As Integer = 0
                Dim Success As Boolean = False
                Success = Int32.TryParse(txtRiskFactorId.Text, intRF)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub LoadWicStatuses()
        Try
            ' The handler is detached because setting DataSource and SelectedIndex raise
            ' SelectedIndexChanged, which would reload the dependent combos mid-bind. It is
            ' reattached once the selection is cleared.
            RemoveHandler Me.cboWICStatus.SelectedIndexChanged, AddressOf cboWicStatus_SelectedValueChanged
            ' A fresh BindingContext gives the combo its own currency manager, so its position is
            ' not shared with other controls bound to the same list.
            cboWICStatus.BindingContext = New BindingContext
            cboWICStatus.DataSource = mWicStatuses
            cboWICStatus.DisplayMember = "Description"
            cboWICStatus.ValueMember = "WicStatusCode"
            cboWICStatus.SelectedIndex = -1
            AddHandler Me.cboWICStatus.SelectedIndexChanged, AddressOf cboWicStatus_SelectedValueChanged
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    Private Sub LoadAgeCategories()
        Try
            cboAgeCategory.BindingContext = New BindingContext
            Dim lFilters As New DRALENIA.BPDS.DataAccess.Filters
            ' Filters by status only when one is selected. With no selection, age categories for
            ' all statuses are listed.
            If cboWICStatus.SelectedIndex > -1 Then
                lFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatusCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, cboWICStatus.SelectedValue), DRALENIA.BPDS.DataAccess.ComparerType.And)
            End If
            ' In add mode only active categories can be chosen. In edit mode inactive ones stay
            ' listed so a stored inactive category can still be shown.
            If Me.FormMode = FormModeTypeEnum.AddMode Then
                lFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("IsActive", DRALENIA.BPDS.DataAccess.OperatorType.Equal, True), DRALENIA.BPDS.DataAccess.ComparerType.And)
            End If
            Dim lAgeCategories As AgeCategories
            ' With no filter at all, a copy of the full collection is bound instead of a search
            ' result.
            If lFilters.Count > 0 Then
                lAgeCategories = mAgeCategories.Search(lFilters)
            Else
                lAgeCategories = CType(modBusinessObjectCollection.Copy(mAgeCategories), AgeCategories)
            End If
            ' Sorted by SortValue before binding so the drop-down order follows it.
            lAgeCategories.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
            cboAgeCategory.DataSource = lAgeCategories
            cboAgeCategory.DisplayMember = "Description"
            cboAgeCategory.ValueMember = "AgeCategoryId"
            ' Every reload clears the age category choice, so a status change forces the user to
            ' pick a category again.
            cboAgeCategory.SelectedIndex = -1
        Catch
            Throw
        End Try
    End Sub

    'MGIp2b2-1436 : Allow Wic Utility Users to add Risk Factors (Participant and Household) - Loading Comboboxes for BreastfeedingAmounts and BreastfeedingAmounts2
    Private Sub LoadBreastfeedingAmounts()
        Try

            cboBreastfeedingAmount.BindingContext = New BindingContext
            ' The same item list feeds both breastfeeding amount combos. The first combo binds it
            ' directly by ExternalID.
            Dim breastfeedingAmounts As DictionaryListItems = _
                Dictionary.GetList(Dictionary.DictionaryCategoryEnum.BreastfeedingAmount, True, False)

            With cboBreastfeedingAmount
                .DataSource = breastfeedingAmounts
                .DisplayMember = "Description"
                .ValueMember = "ExternalID"
                .SelectedIndex = -1
            End With

            ' The second combo takes a dictionary keyed by ExternalID whose first entry is the "X"
            ' blank line. Dictionary.Add throws on a repeated key, so a duplicate ExternalID, or
            ' an item whose ExternalID is "X", stops the load.
            Dim distinctBreastfeedingAmounts As New Dictionary(Of String, String)
            distinctBreastfeedingAmounts.Add("X", "") ' this is given to the Assignment Criteria grid object.  The "X"code represents the blank line.
            For Each item As DictionaryListItem In breastfeedingAmounts
                distinctBreastfeedingAmounts.Add(item.ExternalID, item.Description)
            Next

            ' A BindingSource over a dictionary exposes KeyValuePair items, which is why the
            ' members are Value and Key. No SelectedIndex is set here, so Initialize decides what
            ' shows first.
            cboBreastfeedingAmount2.DataSource = New BindingSource(distinctBreastfeedingAmounts, Nothing)
            cboBreastfeedingAmount2.DisplayMember = "Value"
            cboBreastfeedingAmount2.ValueMember = "Key"

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' A blank or Nothing argument lists every assignment method and enables the combo. Any other
    ''' value removes every item whose ExternalID differs, which leaves one item or none, and
    ''' disables the combo.
    ''' </summary>
    Private Sub LoadAssignmentMethods(ByVal OnlyValueAllowed As String)

        Try
            Dim lAssignmentMethods As New DictionaryListItems
            lAssignmentMethods = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.AssignmentMethod, False, False)

            If OnlyValueAllowed IsNot Nothing AndAlso OnlyValueAllowed.Trim <> String.Empty Then
                ' Walks backward so that RemoveAt does not shift items not yet checked. For
                ' example, with three items and "C" allowed, indices 2, 1 and 0 are tested in
                ' turn. If nothing matches, the list ends up empty and Verify later reports the
                ' missing assignment method.
                For i As Integer = lAssignmentMethods.Count - 1 To 0 Step -1
                    If lAssignmentMethods(i).ExternalID <> OnlyValueAllowed Then lAssignmentMethods.RemoveAt(i)
                Next
                Me.cboAssignmentMethod.Enabled = False
            Else
                Me.cboAssignmentMethod.Enabled = True
            End If

            With cboAssignmentMethod
                .BindingContext = New BindingContext
                .DataSource = lAssignmentMethods
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With

            ' Always cleared. Callers pick the item afterwards, by index in add mode and by index
            ' or value in edit mode.
            cboAssignmentMethod.SelectedIndex = -1

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    Private Sub LoadDefaultFoodPackages()
        Try
            Dim lFPs As FoodPackages
            'MGIp2b2-669 - Default Food Package should show only active values when user select risk factor in view mode
            If FormMode = FormModeTypeEnum.AddMode Then
                lFPs = ActiveFoodPackages
            Else
                lFPs = mFoodPackages
            End If
            cboFoodPackageId.BindingContext = New BindingContext
            ' Narrows the list to the selected status. With no status, every package in lFPs is
            ' offered.
            If cboWICStatus.SelectedIndex > -1 Then
                Dim lFilters As New DRALENIA.BPDS.DataAccess.Filters
                lFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatusCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, cboWICStatus.SelectedValue), DRALENIA.BPDS.DataAccess.ComparerType.And)
                Dim lFilteredFPs As FoodPackages = lFPs.Search(lFilters)
                cboFoodPackageId.DataSource = lFilteredFPs
            Else
                cboFoodPackageId.DataSource = lFPs
            End If
            cboFoodPackageId.DisplayMember = "Description"
            cboFoodPackageId.ValueMember = "FoodPackageId"
            ' Cleared after each rebind, so a status change also drops the default food package
            ' choice.
            cboFoodPackageId.SelectedIndex = -1
        Catch
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Collects every problem before failing, so the user sees all missing fields at once. The
    ''' single FormVerificationException stops btnOK_Click before any record property is touched.
    ''' Each rule carries the control's Tag as its third value.
    ''' </summary>
    Private Sub Verify()
        Try
            mBrokenRules.Clear()
            ClearHalo()
            ' Text fields count as empty when they hold only whitespace. The message comes from
            ' resource 10032 with the field's label put in place of "{Control Label}".
            If txtRiskFactorId.Text.Trim.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                mResourceManager.GetString(10032).Replace("{Control Label}", lblRiskFactorId.Text), "", _
                CType(txtRiskFactorId.Tag, String))
            End If
            If txtPriority.Text.Trim.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                mResourceManager.GetString(10032).Replace("{Control Label}", lblPriority.Text), "", _
                CType(txtPriority.Tag, String))
            End If
            If txtDescription.Text.Trim.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                mResourceManager.GetString(10032).Replace("{Control Label}", lblDescription.Text), "", _
                CType(txtDescription.Tag, String))
            End If
            If txtDfpPriority.Text.Trim.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                mResourceManager.GetString(10032).Replace("{Control Label}", lblDfpPriority.Text), "", _
                CType(txtDfpPriority.Tag, String))
            End If
            If uccActiveDate.Text.Trim.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                mResourceManager.GetString(10032).Replace("{Control Label}", lblActiveDate.Text), "", _
                CType(uccActiveDate.Tag, String))
            End If
            If uccInactiveDate.Text.Trim.Length = 0 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                mResourceManager.GetString(10032).Replace("{Control Label}", lblInactiveDate.Text), "", _
                CType(uccInactiveDate.Tag, String))
            End If
            ' Combos count as empty when SelectedIndex is -1, which is what every Load method
            ' leaves after binding.
            If cboWICStatus.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                mResourceManager.GetString(10041).Replace("{Control Label}", lblWicStatus.Text), "", _
                CType(cboWICStatus.Tag, String))
            End If
            If cboAgeCategory.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                mResourceManager.GetString(10041).Replace("{Control Label}", lblAgeCategoryId.Text), "", _
                CType(cboAgeCategory.Tag, String))
            End If
            If cboAssignmentMethod.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                mResourceManager.GetString(10041).Replace("{Control Label}", lblAssignmentMethod.Text), "", _
                CType(cboAssignmentMethod.Tag, String))
            End If
            If cboFoodPackageId.SelectedIndex = -1 Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                mResourceManager.GetString(10041).Replace("{Control Label}", lblDefaultFoodPackageId.Text), "", _
                CType(cboFoodPackageId.Tag, String))
            End If
            ' Compared only when both dates have text, so an empty date gets just the
            ' required-field error. The inactive date must be strictly later, so equal dates are
            ' rejected.
            If (uccActiveDate.Text.Trim.Length > 0 And uccInactiveDate.Text.Trim.Length > 0) AndAlso uccInactiveDate.Value <= uccActiveDate.Value Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResourceManager.GetString(10391), "", _
                        CType(uccInactiveDate.Tag, String))
            End If
            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " Event Handlers "

    Private Sub txtRiskFactorId_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtRiskFactorId.KeyPress
        Try
            ' Keeps dots, letters and digits. Any other key is marked handled and never reaches
            ' the text box.
            e.Handled = Not (Utilities.IsDotCharacter(AscW(e.KeyChar)) Or Utilities.IsAlphaCharacter(AscW(e.KeyChar)) Or Utilities.IsNumericCharacter(AscW(e.KeyChar)))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub txtDfpPriority_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDfpPriority.KeyPress
        Try
            ' Letters and digits only. Unlike the risk factor id, a dot is not accepted.
            e.Handled = Not (Utilities.IsAlphaCharacter(AscW(e.KeyChar)) Or Utilities.IsNumericCharacter(AscW(e.KeyChar)))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub txtPriority_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtPriority.KeyPress
        Try
            e.Handled = Not (Utilities.IsAlphanumeric(AscW(e.KeyChar)))
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub frmUpdateRiskFactor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        ' The help file is looked up in a help folder beside the application's base directory.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\RefUtil.chm"
        Try
            Me.Icon = mResourceManager.GetIcon(CType(CIFCodes.WICIcons.WIC, Long))
            ' The wait cursor stays on while Initialize binds all lists. Finally restores it even
            ' when Initialize throws.
            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Setting DialogResult on a modal form closes it and returns Cancel to the caller,
            ' leaving SelectedRiskFactorReference unchanged.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        Try
            Dim lRiskFactorReferenceXml As String = String.Empty
            Dim lXlt As New DRALENIA.BPDS.DataAccess.Translator


            ' verify the data entered by the user
            Verify()

            ' Add mode reaches here with no record, so a new one is created to carry the entered
            ' values.
            If mSelectedRiskFactorReference Is Nothing Then
                mSelectedRiskFactorReference = New RiskFactorReference
            End If

            ' set the properites of mSelectedRiskFactorReference so that they can be saved in the db
            mSelectedRiskFactorReference.RiskFactorCode = txtRiskFactorId.Text.Trim
            mSelectedRiskFactorReference.WicStatusCode = CType(cboWICStatus.SelectedValue, String)
            mSelectedRiskFactorReference.AgeCategoryCode = CType(cboAgeCategory.SelectedValue, String)
            mSelectedRiskFactorReference.AmountBreastfeeding = CType(cboBreastfeedingAmount.SelectedValue, String)
            ' Holds the dictionary key of the chosen entry, which is "X" for the blank line, or
            ' Nothing when nothing is selected, as after add-mode Initialize.
            mSelectedRiskFactorReference.AmountBreastfeeding2 = CType(cboBreastfeedingAmount2.SelectedValue, String)
            mSelectedRiskFactorReference.PriorityCode = txtPriority.Text.Trim

            'MGIp2b2-849 : Changes for High Risk Threshold
            If chkHighRisk.Checked = True Then
                mSelectedRiskFactorReference.IsHighRisk = True
            Else
                mSelectedRiskFactorReference.IsHighRisk = False
                'end MGIp2b2-849 changes
            End If

            mSelectedRiskFactorReference.Description = txtDescription.Text.Trim
            mSelectedRiskFactorReference.AssignmentMethod = CType(cboAssignmentMethod.SelectedValue, String)
            mSelectedRiskFactorReference.EffectiveDate = CType(uccActiveDate.Value, Date)
            mSelectedRiskFactorReference.ExpirationDate = CType(uccInactiveDate.Value, Date)
            ' Safe to convert because Verify has already required a food package selection.
            mSelectedRiskFactorReference.DefaultFoodPackageId = CType(cboFoodPackageId.SelectedValue, Integer)
            mSelectedRiskFactorReference.DfpPriorityCode = txtDfpPriority.Text.Trim
            ' Converts CRLF back to bare LF, the reverse of Initialize, so the stored text keeps
            ' one line-break form.
            mSelectedRiskFactorReference.DefaultAssessment = Replace(txtDefaultAssessment.Text.Trim, vbNewLine, vbLf)
            mSelectedRiskFactorReference.DefaultPlan = Replace(txtDefaultPlan.Text.Trim, vbNewLine, vbLf)

            ' check to see if the "anyWhere" gets changed to "System" on edits.
            ' If "System" then make it "anyWhere" and override the changes made by the user.
            ' If it is "anyWhere", you don't want to change the value.
            ' set the allowable value to "C" in Add mode as there is only one value in the list.
            If (mFormMode = FormModeTypeEnum.AddMode) OrElse _
                ((mSelectedRiskFactorReference.AssignmentRestriction <> " ") AndAlso _
                (mSelectedRiskFactorReference.AssignmentRestriction <> "C") AndAlso _
                (mSelectedRiskFactorReference.AssignmentRestriction <> "S")) Then
                mSelectedRiskFactorReference.AssignmentRestriction = "C"
            End If

            ' translate mSelectedRiskFactorReference to xml format
            lXlt.toXML(mSelectedRiskFactorReference, lRiskFactorReferenceXml)

            ' save the mSelectedRiskFactorReference
            lRiskFactorReferenceXml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.SaveRiskFactorReference(lRiskFactorReferenceXml)

            ' converting the updated data from Xml format to .net object 
            ' so that the data can be immediately used on adds/updates
            mSelectedRiskFactorReference = New RiskFactorReference
            ' The new instance holds only what the service sent back. If the save throws, the old
            ' object keeps the edited values and the dialog stays open.
            lXlt.fromXML(lRiskFactorReferenceXml, CType(mSelectedRiskFactorReference, DRALENIA.BPDS.BusinessObject))

            ' The description fields are built locally from the combo text and value for the
            ' caller's list display. For example, text "Foo" with value "B" gives "Foo(B)".
            mSelectedRiskFactorReference.WicStatusDescription = cboWICStatus.Text + "(" & cboWICStatus.SelectedValue & ")"
            mSelectedRiskFactorReference.AgeCategoryDescription = cboAgeCategory.Text + "(" & cboAgeCategory.SelectedValue & ")"
            mSelectedRiskFactorReference.AmountBreastfeedingDescription = cboBreastfeedingAmount.Text
            mSelectedRiskFactorReference.AmountBreastfeeding2Description = cboBreastfeedingAmount2.Text

            ' Reached only when verify, save and read-back all succeed. The caller then reads
            ' SelectedRiskFactorReference.
            Me.DialogResult = DialogResult.OK

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub cboWicStatus_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboWICStatus.SelectedIndexChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Both reloads clear their selections, so age category and food package must be chosen
            ' again after a status change.
            LoadAgeCategories()
            LoadDefaultFoodPackages()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub uccActiveDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccActiveDate.KeyDown, uccInactiveDate.KeyDown
        ' Shared by both date controls. Up and Down are swallowed while the active date holds
        ' DBNull.
        If (uccActiveDate.Value Is DBNull.Value) And (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then
            e.Handled = True
        End If
    End Sub

    Private Sub frmUpdateRiskFactor_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Enter acts as OK anywhere except in the assessment and plan boxes, where it must stay
        ' free to start a new line.
        If Asc(e.KeyChar) = EnterKey And _
        Not Me.ActiveControl.Name = "txtDefaultAssessment" And _
        Not Me.ActiveControl.Name = "txtDefaultPlan" Then
            btnOK_Click(sender, e)
        End If
    End Sub

    Private Sub txtRiskFactorId_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtRiskFactorId.Leave
        Try
            ' MGIp2b2-1436 : Allow Wic Utility Users to add Risk Factors (Participant and Household)
            FillRFId()
            If Not (SelectedRiskFactorReference Is Nothing) Then
                LoadAssignmentMethods(SelectedRiskFactorReference.AssignmentRestriction)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    'MGIp2b2-849 : Add High Risk Threshold Button help to enable Edit High Risk Threshold menu button when Risk Factor is identified as High Risk.
    Private Sub chkHighRisk_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkHighRisk.CheckedChanged
        Try
            'MGIp2b2-557+:
            If Me.chkHighRisk.Checked AndAlso (Not FormMode = FormModeTypeEnum.AddMode) Then
                'Finding there is a predefine formula exist whan viewing risk factor
                If HasHighRiskFormula() Then
                    btnEditHRThreshold.Enabled = True
                Else
                    btnEditHRThreshold.Enabled = False
                End If
                '+
            Else
                btnEditHRThreshold.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnShowHRThreshold_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnEditHRThreshold.Click
        Try
            Using frmRiskFactorThreshold As New frmRiskFactorThreshold
            ' RiskFactorCode must convert to an Integer. A non-numeric code throws, and the catch
            ' below reports it.
            frmRiskFactorThreshold.RiskFactorId = CType(SelectedRiskFactorReference.RiskFactorCode, Integer)
            Dim lLocalReferenceData As New LocalReferenceData
            Dim lAllRiskFactorThresholds As New RiskFactorThresholds

            'MGIp2b2-571 : Query all Risk Factor Thresholds records from the local reference data tables and populate 
            'mRiskFactorThresholds using the row ThresholdId from the selected the Risk factor reference record.
            lLocalReferenceData.GetData(LocalReferenceData.TableEnum.RiskFactorThreshold, _
            RiskFactorThresholdMapping.GetMappings, lAllRiskFactorThresholds, Nothing, True)

            Dim lFilter As New DRALENIA.BPDS.DataAccess.Filters
            lFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("ThresholdId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, SelectedRiskFactorReference.ThresholdId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            lFilter.Add(New DRALENIA.BPDS.DataAccess.Filter("AssignmentType", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "H"), DRALENIA.BPDS.DataAccess.ComparerType.And)
            frmRiskFactorThreshold.RiskFactorThresholds = lAllRiskFactorThresholds.Search(lFilter)
            ' The threshold dialog gets the same record object this form holds.
            frmRiskFactorThreshold.RiskFactorReference = mSelectedRiskFactorReference
            ' With no matching formula a message is shown instead of an empty dialog. An OK result
            ' from the dialog leads to no further action here.
            If frmRiskFactorThreshold.RiskFactorThresholds.Count > 0 Then
                If frmRiskFactorThreshold.ShowDialog = Windows.Forms.DialogResult.OK Then
                End If
            Else
                MsgBox("No High Risk Threshold Formula(s) Found!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "High Risk Threshold")
            End If
            End Using

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

#End Region

End Class
