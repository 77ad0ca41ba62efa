' Dialog for adding or editing a waiting list eligibility profile: its effective and expiration
' dates, lowest unserved priority and VOC document flag, plus a grid of criteria rows that carry
' their own dates. On load, AssignValues fills the controls, SetupGrid builds the columns,
' PopulateDataGrid fetches the criteria rows and the highest priority from the participant
' service, and FilterDataGrid copies the rows at or above the chosen priority into a second table
' that the grid shows. Changing either header date rewrites that date on every criteria row in
' both tables. OK runs Verify, which throws on broken rules, and only then SaveProfile sends the
' profile and the filtered rows to the service agent and closes the dialog with OK.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows.Forms
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Shared.Security
Imports WIC.Windows
Imports WIC.Windows.Common
Imports WIC.Windows.Common.HaloSafe
Imports WIC.Participant.Exceptions
Imports WIC.Participant
Imports WIC.Windows.Participant

Public Class frmUpdateWaitingListProfile
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Variables"
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mResourceManager As New WIC.Common.ResourceManager


    ''' <summary>
    ''' Profile being edited; in Add mode AssignValues replaces it with a new one whose ID is 0, and
    ''' SaveProfile copies the control values into it.
    ''' </summary>
    Private mSelectedWaitingListEligibilityProfile As WIC.Participant.WaitingListEligibilityProfile
    ''' <summary>
    ''' Every existing profile, which VerifyDateRange walks for date overlaps; the caller must set
    ''' it before OK is pressed, because a For Each over Nothing throws.
    ''' </summary>
    Private mWaitingListEligibilityProfiles As WIC.Participant.WaitingListEligibilityProfiles

    ''' <summary>
    ''' Service result: table 0 holds the criteria rows and table 1 holds a single MaxPriority
    ''' value.
    ''' </summary>
    Private mPriorityWICStatusReferences As DataSet
    Private WithEvents mData As DataTable = Nothing
    ''' <summary>
    ''' Schema copy of mData holding only the rows whose Priority is at least the chosen lowest
    ''' unserved priority; it is what the grid shows, what VerifyCriteriaDateRange checks and what
    ''' SaveProfile sends.
    ''' </summary>
    Private mSelectedData As DataTable

#End Region
#Region "Constants"

    Private Const FormTitleAddMode As String = "Add Waiting List Profile"
    Private Const FormTitleEditMode As String = "Edit Waiting List Profile"

    Private Const AgeMethodCodeMonths As String = "M"
    Private Const AgeMethodCodeYears As String = "Y"


#End Region
#Region "Public Properties"
    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            FormMode = mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property
    Public Property SelectedWaitingListEligibilityProfile() As WIC.Participant.WaitingListEligibilityProfile
        Get
            SelectedWaitingListEligibilityProfile = mSelectedWaitingListEligibilityProfile
        End Get
        Set(ByVal Value As WIC.Participant.WaitingListEligibilityProfile)
            mSelectedWaitingListEligibilityProfile = Value
        End Set
    End Property
    Public Property WaitingListEligibilityProfiles() As WIC.Participant.WaitingListEligibilityProfiles
        Get
            WaitingListEligibilityProfiles = mWaitingListEligibilityProfiles
        End Get
        Set(ByVal Value As WIC.Participant.WaitingListEligibilityProfiles)
            mWaitingListEligibilityProfiles = Value
        End Set
    End Property
#End Region

#Region "Verify Methods"
    ''' <summary>
    ''' Checks run in three stages, each throwing a FormVerificationException with every rule
    ''' gathered so far. Emptiness comes first so that the later comparisons never read a blank date
    ''' control; the criteria rows are checked last, only once the header dates themselves are
    ''' valid.
    ''' </summary>
    Private Sub Verify()
        ClearHalo()
        mBrokenRules.Clear()

        If uccEffectiveDate.Text.Trim().Length = 0 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Effective Date cannot be empty.", "", "EffectiveDate")
        End If

        If uccExpirationDate.Text.Trim().Length = 0 Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Expiration Date cannot be empty.", "", "ExpirationDate")
        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

        If uccEffectiveDate.Value < Date.Today Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Effective Date cannot be a date in the past.", "", "EffectiveDate")
        End If
        If uccExpirationDate.Value < Date.Today Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Expiration Date cannot be a date in the past.", "", "ExpirationDate")
        End If

        If uccExpirationDate.Value < uccEffectiveDate.Value Then
            mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Expiration Date cannot be before Effective Date.", "", "ExpirationDate")
        End If

        VerifyDateRange()

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

        VerifyCriteriaDateRange()

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

    End Sub


    ''' <summary>
    ''' Compares the entered range with every other profile, skipping the one whose ID matches the
    ''' selected profile so that an edited profile is not tested against itself. All bounds are
    ''' inclusive, so ranges that share even one day overlap. Example: another profile runs from day
    ''' 1 to day 30 and the new one from day 30 to day 60; the first check fires (30 falls in 1..30)
    ''' and the fourth fires (the other's day 30 falls in 30..60).
    ''' </summary>
    Private Sub VerifyDateRange()
        ' verify there are no overlaping effective and expirations.
        Dim effDate As Date = CType(uccEffectiveDate.Value, Date)
        Dim expDate As Date = CType(uccExpirationDate.Value, Date)
        For Each waitingListEligibilityProfile As WIC.Participant.WaitingListEligibilityProfile In WaitingListEligibilityProfiles
            If (waitingListEligibilityProfile.WLEligibilityProfileID <> mSelectedWaitingListEligibilityProfile.WLEligibilityProfileID) Then
                If ((waitingListEligibilityProfile.EffectiveDate <= effDate) And (effDate <= waitingListEligibilityProfile.ExpirationDate)) Then

                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Effective Date cannot be inside of the date range of the other Waiting List Eligibility Profile.", "", "EffectiveDate")

                End If
                If ((waitingListEligibilityProfile.EffectiveDate <= expDate) And (expDate <= waitingListEligibilityProfile.ExpirationDate)) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Expiration Date cannot be inside of the date range of the other Waiting List Eligibility Profile.", "", "ExpirationDate")
                End If

                ' These last two checks catch the case where the new range fully contains another
                ' profile, which the first two miss because neither new end falls inside the other
                ' range.
                If ((effDate <= waitingListEligibilityProfile.EffectiveDate) And (waitingListEligibilityProfile.EffectiveDate <= expDate)) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, "The other profile Effective Date cannot be inside of the date range of this profile.", "", "EffectiveDate")
                    ' A second entry with no message, keyed to ExpirationDate, so this overlap
                    ' names both date fields and not only EffectiveDate.
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, "", "", "ExpirationDate")

                End If

                If ((effDate <= waitingListEligibilityProfile.ExpirationDate) And (waitingListEligibilityProfile.ExpirationDate <= expDate)) Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, "The other profile Expiration Date cannot be inside of the date range of this profile.", "", "EffectiveDate")
                    mBrokenRules.Add(Rule.LevelTypeEnum.Error, "", "", "ExpirationDate")
                End If

            End If
        Next

    End Sub
    ''' <summary>
    ''' Every filtered criteria row must begin and end inside the profile range, inclusive, and must
    ''' not end before it begins. Rows hidden by the priority filter are not checked. The cells are
    ''' Objects, so these comparisons rely on late binding.
    ''' </summary>
    Private Sub VerifyCriteriaDateRange()
        ' verify there are no overlaping effective and expirations.
        Dim effDate As Date = CType(uccEffectiveDate.Value, Date)
        Dim expDate As Date = CType(uccExpirationDate.Value, Date)

        For Each row As DataRow In mSelectedData.Rows
            If Not (effDate <= row("EffectiveDate") And row("EffectiveDate") <= expDate) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Criteria Effective Date " & row("EffectiveDate").ToString() & " must be be inside of the date range of the Waiting List Eligibility Profile.", "", "WaitingListCriteriaDataGrid")
            End If

            If Not (effDate <= row("ExpirationDate") And row("ExpirationDate") <= expDate) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Criteria Expiration Date " & row("ExpirationDate").ToString() & " must be be inside of the date range of the Waiting List Eligibility Profile.", "", "WaitingListCriteriaDataGrid")
            End If

            If row("ExpirationDate") < row("EffectiveDate") Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Error, "Criteria Expiration Date " & row("ExpirationDate").ToString() & " cannot be before Criteria Effective Date " & row("EffectiveDate").ToString() & ".", "", "WaitingListCriteriaDataGrid")
            End If

        Next

    End Sub

#End Region

#Region "Data Assignment Methods"
    ''' <summary>
    ''' In Edit mode the priority is not set here; PopulateDataGrid sets it once the spinner has its
    ''' range from the service.
    ''' </summary>
    Private Sub AssignValues()
        Try
            ' Add mode
            If FormMode = Common.FormModeTypeEnum.Add Then
                Me.Text = FormTitleAddMode
                ' Setting these dates raises their ValueChanged handlers, but those return at once
                ' here because mSelectedData is still Nothing before FilterDataGrid runs.
                uccEffectiveDate.Value = DateTime.Now.Date
                uccExpirationDate.Value = DateTime.Now.Date.AddYears(1)
                chkIncludeVOCDocument.Checked = False
                mSelectedWaitingListEligibilityProfile = New WIC.Participant.WaitingListEligibilityProfile()
                mSelectedWaitingListEligibilityProfile.WLEligibilityProfileID = 0
                mSelectedWaitingListEligibilityProfile.EffectiveDate = CType(uccEffectiveDate.Value, Date)
                mSelectedWaitingListEligibilityProfile.ExpirationDate = CType(uccExpirationDate.Value, Date)
                mSelectedWaitingListEligibilityProfile.VOCDocument = chkIncludeVOCDocument.Checked
                ' The spinner has no service-supplied range yet, so this value is provisional;
                ' PopulateDataGrid resets the spinner to MaxPriority and SaveProfile copies the
                ' final value.
                mSelectedWaitingListEligibilityProfile.LowestUnServedPriority = CType(nudLowestUnservedPriority.Value, Integer)

            Else
                Me.Text = FormTitleEditMode
                uccEffectiveDate.Value = mSelectedWaitingListEligibilityProfile.EffectiveDate
                uccExpirationDate.Value = mSelectedWaitingListEligibilityProfile.ExpirationDate
                chkIncludeVOCDocument.Checked = mSelectedWaitingListEligibilityProfile.VOCDocument

            End If             ' End of Edit mode
        Catch ex As Exception
            ' Exception handling is done here because the form is not opened yet.
            HandleException(ex, Me.Text)
        End Try

    End Sub

#End Region

#Region "Grid Setup"
    ''' <summary>
    ''' Columns bind by DataPropertyName to the names in the service table. Age category and
    ''' priority are read-only, while both dates and Active can be edited in place. The three ID
    ''' columns stay bound but hidden so that the rows passed to the save call keep their keys.
    ''' </summary>
    Private Sub SetupGrid()
        ' AGE CATEGORY column
        Dim ageCategoryColumn As New DataGridViewTextBoxColumn
        ageCategoryColumn.Name = "AgeCategory"
        ageCategoryColumn.DataPropertyName = "AgeCategory"
        ageCategoryColumn.HeaderText = "Age Category"
        ageCategoryColumn.Width = 160
        ageCategoryColumn.ReadOnly = True
        dgvWaitingListCriteria.Columns.Add(ageCategoryColumn)

        ' PRIORITY column
        Dim priorityColumn As New DataGridViewTextBoxColumn
        priorityColumn.Name = "Priority"
        priorityColumn.DataPropertyName = "Priority"
        priorityColumn.HeaderText = "Priority"
        priorityColumn.Width = 40
        priorityColumn.ReadOnly = True

        priorityColumn.HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' Header text stays left-aligned while the priority numbers themselves are right-aligned.
        priorityColumn.CellTemplate.Style.Alignment = DataGridViewContentAlignment.MiddleRight

        dgvWaitingListCriteria.Columns.Add(priorityColumn)

        ' EFFECTIVE DATE column
        Dim effectiveDateColumn As New WIC.Windows.Common.DataGridViewCalendarColumn
        effectiveDateColumn.Name = "EffectiveDate"
        effectiveDateColumn.DataPropertyName = "EffectiveDate"
        effectiveDateColumn.HeaderText = "Effective Date"
        effectiveDateColumn.Width = 90
        dgvWaitingListCriteria.Columns.Add(effectiveDateColumn)

        ' EXPIRATION DATE column
        Dim expirationDateColumn As New WIC.Windows.Common.DataGridViewCalendarColumn
        expirationDateColumn.Name = "ExpirationDate"
        expirationDateColumn.DataPropertyName = "ExpirationDate"
        expirationDateColumn.HeaderText = "Expiration Date"
        expirationDateColumn.Width = 90
        dgvWaitingListCriteria.Columns.Add(expirationDateColumn)

        '' ACTIVE column
        Dim activeColumn As New DataGridViewCheckBoxColumn
        activeColumn.Name = "Active"
        activeColumn.DataPropertyName = "Active"
        activeColumn.HeaderText = "Active"
        activeColumn.Width = 40
        dgvWaitingListCriteria.Columns.Add(activeColumn)

        ' AgeCategoryID column
        Dim ageCategoryIdColumn As New DataGridViewTextBoxColumn
        ageCategoryIdColumn.Name = "AGECATEGORYID"
        ageCategoryIdColumn.DataPropertyName = "AGECATEGORYID"
        ageCategoryIdColumn.HeaderText = "AGECATEGORYID"
        ageCategoryIdColumn.Width = 40
        dgvWaitingListCriteria.Columns.Add(ageCategoryIdColumn)

        '' WICSTATUS column
        Dim WICStatusColumn As New DataGridViewTextBoxColumn
        WICStatusColumn.Name = "WICSTATUS"
        WICStatusColumn.DataPropertyName = "WICSTATUS"
        WICStatusColumn.HeaderText = "WICSTATUS"
        WICStatusColumn.Width = 40
        dgvWaitingListCriteria.Columns.Add(WICStatusColumn)

        '' WLEligibilityCriteriaID column
        Dim criteriaIdColumn As New DataGridViewTextBoxColumn
        criteriaIdColumn.Name = "WLEligibilityCriteriaID"
        criteriaIdColumn.DataPropertyName = "WLEligibilityCriteriaID"
        criteriaIdColumn.HeaderText = "WLEligibilityCriteriaID"
        criteriaIdColumn.Width = 40
        dgvWaitingListCriteria.Columns.Add(criteriaIdColumn)

        ' Hide the ID columns
        dgvWaitingListCriteria.Columns.Item("AGECATEGORYID").Visible = False
        dgvWaitingListCriteria.Columns.Item("WICSTATUS").Visible = False
        dgvWaitingListCriteria.Columns.Item("WLEligibilityCriteriaID").Visible = False

        ' Do not allow user to add or delete rows.
        dgvWaitingListCriteria.AllowUserToAddRows = False
        dgvWaitingListCriteria.AllowUserToDeleteRows = False


    End Sub

#End Region

#Region "Populate Data Grid Criteria"
    ''' <summary>
    ''' Must run after AssignValues, because it reads the profile ID, which is 0 in Add mode.
    ''' Assigning mData before the spinner changes matters: altering Maximum or Value raises
    ''' ValueChanged, which calls FilterDataGrid and needs mData. Example: MaxPriority 7 gives a
    ''' range of 1 to 7, and Add mode starts at 7, so only rows with Priority 7 or above are shown.
    ''' </summary>
    Private Sub PopulateDataGrid()
        Dim rowCount As Integer
        mPriorityWICStatusReferences = ServiceInstance.ParticipantServices.GetPriorityWICStatusReferences(mSelectedWaitingListEligibilityProfile.WLEligibilityProfileID)
        rowCount = mPriorityWICStatusReferences.Tables(0).Rows.Count

        mData = mPriorityWICStatusReferences.Tables(0)
        dgvWaitingListCriteria.DataSource = mData
        dgvWaitingListCriteria.Refresh()

        ' Requires table 1 to contain at least one row; otherwise Rows(0) throws and the exception
        ' is handled in Load.
        Dim MaxPriority As Integer = Convert.ToInt32(mPriorityWICStatusReferences.Tables(1).Rows(0)("MaxPriority"))

        nudLowestUnservedPriority.Maximum = MaxPriority
        nudLowestUnservedPriority.Minimum = 1


        If FormMode = Common.FormModeTypeEnum.Add Then
            nudLowestUnservedPriority.Value = MaxPriority
        Else
            nudLowestUnservedPriority.Value = mSelectedWaitingListEligibilityProfile.LowestUnServedPriority
        End If


    End Sub
#End Region

#Region "Filter Data Grid Criteria"
    ''' <summary>
    ''' Clone copies only the schema, and ImportRow copies each matching row, so mSelectedData rows
    ''' are separate from mData rows. Every call rebuilds the table from mData, so edits made to the
    ''' shown rows give way to mData's values whenever the priority changes. Example: priority 3
    ''' selects "Priority &gt;= 3".
    ''' </summary>
    Private Sub FilterDataGrid()
        Dim priority As Integer = Convert.ToInt32(nudLowestUnservedPriority.Value)
        ' Returns when ValueChanged fires before PopulateDataGrid has loaded the table.
        If mData Is Nothing Then
            Exit Sub
        Else
            mSelectedData = mData.Clone()
            Dim row As DataRow
            Dim rows() As DataRow = mData.Select("Priority >= " & priority.ToString())
            For Each row In rows
                mSelectedData.ImportRow(row)
            Next
        End If

        dgvWaitingListCriteria.DataSource = mSelectedData
        dgvWaitingListCriteria.Refresh()

    End Sub

#End Region

#Region "Update Criteria Dates Grid"
    ''' <summary>
    ''' Writes the header date into both tables, because filtered rows are copies and a later
    ''' refilter would otherwise bring back the old dates from mData. It returns without changes
    ''' until the filtered table exists and while the date control is blank.
    ''' </summary>
    Private Sub UpdateCriteriaEffectiveDates()
        If mSelectedData Is Nothing Then Exit Sub
        If uccEffectiveDate.Text.Trim().Length = 0 Then
            Exit Sub
        End If
        Dim effectiveDate As Date = uccEffectiveDate.Value
        For Each row As DataRow In mSelectedData.Rows
            row("EffectiveDate") = effectiveDate
        Next
        For Each row As DataRow In mData.Rows
            row("EffectiveDate") = effectiveDate
        Next
        dgvWaitingListCriteria.Refresh()
    End Sub
    ''' <summary>
    ''' Same as UpdateCriteriaEffectiveDates, but for the expiration date.
    ''' </summary>
    Private Sub UpdateCriteriaExpirationDates()
        If mSelectedData Is Nothing Then Exit Sub
        If uccExpirationDate.Text.Trim().Length = 0 Then
            Exit Sub
        End If
        Dim expirationDate As Date = uccExpirationDate.Value
        For Each row As DataRow In mSelectedData.Rows
            row("ExpirationDate") = expirationDate
        Next
        For Each row As DataRow In mData.Rows
            row("ExpirationDate") = expirationDate
        Next
        dgvWaitingListCriteria.Refresh()
    End Sub

#End Region
#Region "Save"
    ''' <summary>
    ''' Called only after Verify passes. The profile takes the control values, and only the filtered
    ''' rows in mSelectedData are sent with it, together with the current staff member's identity
    ''' name.
    ''' </summary>
    Private Sub SaveProfile()
        mSelectedWaitingListEligibilityProfile.EffectiveDate = CType(uccEffectiveDate.Value, Date)
        mSelectedWaitingListEligibilityProfile.ExpirationDate = CType(uccExpirationDate.Value, Date)
        mSelectedWaitingListEligibilityProfile.LowestUnServedPriority = CType(nudLowestUnservedPriority.Value, Integer)
        mSelectedWaitingListEligibilityProfile.VOCDocument = chkIncludeVOCDocument.Checked

        Dim ret As String = Instance.ParticipantServicesAgent.UpdateWLEligibilityProfile(mSelectedWaitingListEligibilityProfile, mSelectedData, ApplicationManager.CurrentStaffMember.Identity.Name)

    End Sub
#End Region

#Region "Event Methods"
    ''' <summary>
    ''' The order of calls matters: AssignValues creates the profile that PopulateDataGrid reads,
    ''' SetupGrid defines the columns before any binding, and FilterDataGrid then replaces the
    ''' grid's source with the filtered rows. The wait cursor is restored in Finally even if loading
    ''' fails.
    ''' </summary>
    Private Sub frmUpdateWaitingListProfile_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Cursor = Cursors.WaitCursor
        Try
            Me.Icon = mResourceManager.GetIcon(4127D)

            If FormMode = Common.FormModeTypeEnum.Add Then
                Me.Text = FormTitleAddMode
            Else
                Me.Text = FormTitleEditMode
            End If
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & WIC.Common.HelpIntegration.GetHelpPath()
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "403600")
            AssignValues()
            SetupGrid()
            PopulateDataGrid()
            FilterDataGrid()
        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Changing the lowest unserved priority refilters the criteria rows shown in the grid.
    ''' </summary>
    Private Sub nudLowestUnservedPriority_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nudLowestUnservedPriority.ValueChanged
        FilterDataGrid()
    End Sub

    ''' <summary>
    ''' If Verify throws, SaveProfile is skipped and DialogResult stays unset, so the dialog remains
    ''' open for correction.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Cursor = Cursors.WaitCursor
        Try
            Verify()
            SaveProfile()

            ' Set the dialog return value to OK
            Me.DialogResult = DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)

        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Drops the form's references to its helpers as the dialog closes.
    ''' </summary>
    Private Sub frmUpdateWaitingListProfile_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            mResourceManager = Nothing
            mBrokenRules = Nothing
            mFormMode = Nothing
        Catch ex As Exception
            HandleException(ex, Me.Text)

        End Try

    End Sub
#End Region


    ''' <summary>
    ''' Keeps every criteria row's effective date equal to the profile's effective date whenever the
    ''' header date changes.
    ''' </summary>
    Private Sub uccEffectiveDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uccEffectiveDate.ValueChanged
        UpdateCriteriaEffectiveDates()
    End Sub

    ''' <summary>
    ''' Keeps every criteria row's expiration date equal to the profile's expiration date whenever
    ''' the header date changes.
    ''' </summary>
    Private Sub uccExpirationDate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uccExpirationDate.ValueChanged
        UpdateCriteriaExpirationDates()
    End Sub
End Class
