Option Strict On
Option Explicit On 

Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common.BrokenRules
Imports WIC.Common.Utilities
Imports System.Net
Imports WIC.Security
Imports WIC.Common
Imports System.Text
Imports WIC.Windows.Common.GuiUtils
Imports WIC.Participant
Imports WIC.Participant.FormValidations
Imports WIC.LocalCache
Imports WIC.Windows.Common
Imports DRALENIA.BPDS
Imports WIC.Common.Enums
Imports WIC.FoodInstruments


Partial Public Class frmInfantsBornFromThisPregnancy
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Participant whose infants are shown. After an add or edit it is replaced by the dialog's
    ''' Participant, and it is replaced again by the value SaveRiskFactors returns for the mother.
    ''' </summary>
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' Infant a Delete acts on. Only dgInfants_SelectionChanged assigns it, so Delete uses
    ''' whichever row was last selected. Until then it is a new, empty instance.
    ''' </summary>
    Private mPostPartumInfant As New WIC.Participant.PostPartumInfant
    Private mUser As WIC.Security.User
    ''' <summary>
    ''' Supplies the form icon and the confirmation and rule messages. The Closing handler sets it
    ''' to Nothing.
    ''' </summary>
    Private mResourceManager As New ResourceManager
    ''' <summary>
    ''' Sort state handed to SortDataGrid together with mSortColumn on each sortable header click.
    ''' </summary>
    Private mSortDirection As SortDirection
    Private mSortColumn As String
    Private mUtils As WIC.Common.Utilities
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' The caller sets these mode flags before showing the form. Load and SelectionChanged read
    ''' them, and Verify passes them on to the infant dialog.
    ''' </summary>
    Private mIsViewOnly As Boolean
    Private mIsStateOfficeViewOnlyMode As Boolean = False
    Private mIsInCGSMode As Boolean = False
    ''' <summary>
    ''' Only passed to the dialog for Add and Edit. Age calculation in PopulateInfantsBornGrid uses
    ''' the participant's Postpartum.ActualDeliveryDate instead.
    ''' </summary>
    Private mActualDeliveryDate As Date
    ''' <summary>
    ''' Used as the window title and as the caption for exceptions raised from button clicks.
    ''' </summary>
    Private Const FormCaption As String = "Infants Born from This Pregnancy "
    Private Const ErrorMessage As String = "delete infant "
    ''' <summary>
    ''' Column mapping names. The grid is bound to a PostPartumInfants collection, so each name must
    ''' match a property of PostPartumInfant or the column stays empty.
    ''' </summary>
    Private Const StatusPostpartumVisitCodeColumnName As String = "StatusPostPartumVisitDescription"
    Private Const GenderCodeColumnName As String = "GenderDescription"
    Private Const ParticipantColumnName As String = "Participant"
    Private Const LengthInchesColumnName As String = "FormattedHeight"
    Private Const WeightPoundsColumnName As String = "FormattedWeight"
    Private Const HasEverBeenBreastfedColumnName As String = "EverBreastfedDescription"
    Private Const IsCurrentlybreastfedColumnName As String = "IsCurrentlybreastfed"
    Private Const AmountBreastfeedingCodeColumnName As String = "AmountBreastfeedingDescription"
    Private Const BreastfeedingEndDateColumnName As String = "BreastfeedingEndDate"
    Private Const AgeIntroducedToFormulaCodeColumnName As String = "DescriptiveAge"
    Private Const OnWicColumnName As String = "IsOnWic"
    Private Const StateWicIdColumnName As String = "StateWicId"
    ''' <summary>
    ''' Compared with each infant's AmountBreastfeedingCode in HasOtherSiblingsBreastfeeding to
    ''' decide whether enhanced breastfeeding foods stay in the mother's prescriptions.
    ''' </summary>
    Private Const ExclusivelyBreastfeedingCode As String = "1"
    Private Const InfantInFosterCareColumnName As String = "IsInfantInFosterCare"

    ''' <summary>
    ''' Column widths in pixels, applied in the same order as the columns are added in
    ''' SetDataGridTableStyles.
    ''' </summary>
    Private Const StatusPostpartumVisitCodeColumnWidth As Integer = 120
    Private Const GenderCodeColumnWidth As Integer = 60
    Private Const LengthInchesColumnWidth As Integer = 100
    Private Const WeightPoundsColumnWidth As Integer = 100
    Private Const HasEverBeenBreastfedColumnWidth As Integer = 120
    Private Const IsCurrentlybreastfedColumnWidth As Integer = 120
    Private Const AmountBreastfeedingCodeColumnWidth As Integer = 180
    Private Const BreastfeedingEndDateColumnWidth As Integer = 150
    Private Const AgeIntroducedToFormulaCodeColumnWidth As Integer = 170
    Private Const OnWicColumnWidth As Integer = 80
    Private Const StateWicIdColumnWidth As Integer = 80
    Private Const InfantInFosterCareColumnWidth As Integer = 150

    ''' <summary>
    ''' Header texts shown for the mapped columns.
    ''' </summary>
    Private Const StatusatBirthHeadingDisplayName As String = "Status at Birth"
    Private Const GenderDisplayName As String = "Gender"
    Private Const InfantonWicDisplayName As String = "Infant on WIC"
    Private Const StateWicIdDisplayName As String = "State WIC ID"
    Private Const HeightInchesDisplayName As String = "Height"
    Private Const WeightDisplayName As String = "Weight"
    Private Const EverBreastfedDisplayName As String = "Ever Breastfed"
    Private Const BreastfeedingNowDisplayName As String = "Breastfeeding Now"
    Private Const AmountofBreastfeedingDisplayName As String = "Breastfeeding Amount"
    Private Const DateBreastfeedingEndedDisplayName As String = "Date Breastfeeding Ended"
    Private Const AgeAtIntroductionofFormulaDisplayName As String = "Age at Introduction of Formula"
    Private Const InfantInFosterCareDisplayName As String = "Infant in Foster Care"
    ''' <summary>
    ''' Set on each MouseDown when the press lands on a column border. MouseUp then skips sorting,
    ''' so a column resize does not also sort the grid.
    ''' </summary>
    Private IsGridResize As Boolean = False

    ''' <summary>
    ''' Must be set before the form loads, because Load and PopulateInfantsBornGrid read its
    ''' Certification and PostPartumInfants.
    ''' </summary>
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    Public Property User() As WIC.Security.User
        Get
            Return mUser
        End Get
        Set(ByVal Value As WIC.Security.User)
            mUser = Value
        End Set
    End Property

    Public Property IsViewOnly() As Boolean
        Get
            Return mIsViewOnly
        End Get
        Set(ByVal Value As Boolean)
            mIsViewOnly = Value
        End Set
    End Property

    Public Property IsStateOfficeViewOnlyMode() As Boolean
        Get
            Return mIsStateOfficeViewOnlyMode
        End Get
        Set(ByVal Value As Boolean)
            mIsStateOfficeViewOnlyMode = Value
        End Set
    End Property

    Public Property IsInCGSMode() As Boolean
        Get
            Return mIsInCGSMode
        End Get
        Set(ByVal Value As Boolean)
            mIsInCGSMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Passed to frmAddInfantInfo when adding or editing.
    ''' </summary>
    Public Property ActualDeliveryDate() As Date
        Get
            Return mActualDeliveryDate
        End Get
        Set(ByVal Value As Date)
            mActualDeliveryDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds the single table style the grid uses. The style only applies when its MappingName
    ''' matches the list name the grid resolves for the bound collection; otherwise the grid shows
    ''' default columns for every public property. Columns appear in the order they are added here.
    ''' </summary>
    Private Sub SetDataGridTableStyles()

        Dim newTableStyle As New DataGridTableStyle

        ClearGrid()
        newTableStyle.RowHeadersVisible = True
        newTableStyle.MappingName = "PostpartumInfants"
        newTableStyle.RowHeadersVisible = False
        AddCheckboxColumnToTableStyle(newTableStyle, OnWicColumnName, InfantonWicDisplayName, OnWicColumnWidth, True)
        AddColumnToTableStyle(newTableStyle, StateWicIdColumnName, StateWicIdDisplayName, StateWicIdColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(newTableStyle, HasEverBeenBreastfedColumnName, EverBreastfedDisplayName, HasEverBeenBreastfedColumnWidth, CStr(True), HorizontalAlignment.Left, False)
        AddCheckboxColumnToTableStyle(newTableStyle, IsCurrentlybreastfedColumnName, BreastfeedingNowDisplayName, IsCurrentlybreastfedColumnWidth, True)
        AddColumnToTableStyle(newTableStyle, AmountBreastfeedingCodeColumnName, AmountofBreastfeedingDisplayName, AmountBreastfeedingCodeColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(newTableStyle, BreastfeedingEndDateColumnName, DateBreastfeedingEndedDisplayName, BreastfeedingEndDateColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(newTableStyle, StatusPostpartumVisitCodeColumnName, StatusatBirthHeadingDisplayName, StatusPostpartumVisitCodeColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(newTableStyle, GenderCodeColumnName, GenderDisplayName, GenderCodeColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(newTableStyle, LengthInchesColumnName, HeightInchesDisplayName, LengthInchesColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(newTableStyle, WeightPoundsColumnName, WeightDisplayName, WeightPoundsColumnWidth, "", HorizontalAlignment.Left, False)
        AddColumnToTableStyle(newTableStyle, AgeIntroducedToFormulaCodeColumnName, AgeAtIntroductionofFormulaDisplayName, AgeIntroducedToFormulaCodeColumnWidth, "", HorizontalAlignment.Left, False)
        AddCheckboxColumnToTableStyle(newTableStyle, InfantInFosterCareColumnName, InfantInFosterCareDisplayName, InfantInFosterCareColumnWidth, True)
        ' The grid holds this same style object, so setting AllowSorting after adding it still
        ' takes effect. AllowNavigation False hides child-relation links.
        dgInfants.TableStyles.Add(newTableStyle)
        dgInfants.AllowNavigation = False
        newTableStyle.AllowSorting = True
        ' Only drops the local reference. The grid keeps the style in its TableStyles collection.
        newTableStyle = Nothing

    End Sub

    ''' <summary>
    ''' Unbinds the grid so the next binding starts from an empty grid.
    ''' </summary>
    Private Sub ClearGrid()
        dgInfants.DataSource = Nothing
        dgInfants.Refresh()
    End Sub

    ''' <summary>
    ''' Collects only the infants whose PostPartumId equals the current Postpartum's id, fills their
    ''' display-only description fields from the local dictionary cache, and binds that filtered
    ''' collection to the grid. Rows therefore follow the order of mParticipant.PostPartumInfants,
    ''' minus infants from other pregnancies.
    ''' </summary>
    Private Sub PopulateInfantsBornGrid()

        Dim infants As New WIC.Participant.PostPartumInfants
        Dim infant As WIC.Participant.PostPartumInfant
        Dim ageInYears As Integer
        Dim descriptiveAge As String

        For Each infant In mParticipant.PostPartumInfants
            If infant.PostPartumId = mParticipant.Postpartum.PostpartumId Then
                descriptiveAge = String.Empty
                infant.StatusPostPartumVisitDescription = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.PostpartumVisitStatus, infant.StatusPostPartumVisitCode, False)
                infant.GenderDescription = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Gender, infant.GenderCode, False)
                infant.AmountBreastfeedingDescription = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.BfCondition, infant.AmountBreastfeedingCode, False)

                ' Date.MinValue means no supplemental-feeding start is recorded, so DescriptiveAge
                ' is left empty for that infant.
                If infant.SupplementalFeedBeganDate <> Date.MinValue Then
                    ' An infant with no StateWicId has no member record of its own, so its age is
                    ' measured from the mother's actual delivery date. Otherwise the member is
                    ' fetched through the service agent to use its date of birth, which is one
                    ' service call per enrolled infant on every refresh.
                    If infant.StateWicId = String.Empty Then
                        ' DateDiff by year counts calendar-year boundaries crossed, not full
                        ' years. A delivery in late December and a start in early January give 1
                        ' and choose the Child wording, while a start eleven months later in the
                        ' same year gives 0 and chooses Infant.
                        ageInYears = CInt(DateDiff(DateInterval.Year, mParticipant.Postpartum.ActualDeliveryDate, infant.SupplementalFeedBeganDate))
                        If ageInYears >= 1 Then
                            descriptiveAge = WIC.Common.Utilities.DescriptiveValueOfAge(mParticipant.Postpartum.ActualDeliveryDate, WIC.Common.Enums.WicStatusCode.Child, infant.SupplementalFeedBeganDate, False, False, False)
                        Else
                            descriptiveAge = WIC.Common.Utilities.DescriptiveValueOfAge(mParticipant.Postpartum.ActualDeliveryDate, WIC.Common.Enums.WicStatusCode.Infant, infant.SupplementalFeedBeganDate, False, False, False)
                        End If
                    Else
                        ' This is the same age choice as above, measured from the enrolled
                        ' infant's own date of birth.
                        Dim infantMember As New Member
                        Dim infantDOB As Date
                        infantMember = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetMember(infant.StateWicId)
                        infantDOB = infantMember.DateOfBirth
                        ageInYears = CInt(DateDiff(DateInterval.Year, infantDOB, infant.SupplementalFeedBeganDate))
                        infantMember = Nothing
                        If ageInYears >= 1 Then
                            descriptiveAge = WIC.Common.Utilities.DescriptiveValueOfAge(infantDOB, WIC.Common.Enums.WicStatusCode.Child, infant.SupplementalFeedBeganDate, False, False, False)
                        Else
                            descriptiveAge = WIC.Common.Utilities.DescriptiveValueOfAge(infantDOB, WIC.Common.Enums.WicStatusCode.Infant, infant.SupplementalFeedBeganDate, False, False, False)
                        End If
                    End If
                End If
                infant.DescriptiveAge = descriptiveAge
                descriptiveAge = String.Empty
                infants.Add(infant)
            End If

        Next

        ' A new BindingContext gives the grid its own currency manager, so each rebind starts at
        ' the first row instead of reusing a position from the form's shared context.
        dgInfants.BindingContext = New BindingContext
        dgInfants.DataSource = infants
        dgInfants.Refresh()
        infants = Nothing

        ' Tests the participant's full infant list, not the filtered grid list, before disabling
        ' Edit.
        If mParticipant.PostPartumInfants.Count = 0 Then
            btnEdit.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs one button operation. Failures become Halo rules in mBrokenRules, and if any rule
    ''' exists at the end the whole set is thrown as a FormVerificationException. An empty rule set
    ''' means success. Any operation name other than the four cases does nothing.
    ''' </summary>
    Private Sub Verify(ByVal operation As String)

        Dim inf As PostpartumInfantBfStopReason
        Dim cBr As ChildBfStopReason

        mBrokenRules.Clear()
        ClearHalo()

        Try

            Select Case operation

                Case "Delete"
                    ' check if the user has rights to delete the infant
                    If Not WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.WRITE, WIC.Security.FeatureTypeEnum.InfantsBornfromThisPregnancy) Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halo, "You do not have sufficient permission to delete an infant born from this pregnancy. Please contact your supervisor.", "", "")
                        ' Leaves the Select without asking for confirmation, so the permission
                        ' rule is the only one thrown.
                        Exit Select
                    End If
                    ' Choosing Cancel leaves everything untouched and raises no rule.
                    If MsgBox(mResourceManager.GetString(5050D), MsgBoxStyle.OkCancel, Me.Text) = MsgBoxResult.Ok Then
                        ' An infant that is on WIC cannot be deleted here. A rule is raised and no
                        ' records change.
                        If (mPostPartumInfant.IsOnWIc()) Then
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halo, mResourceManager.GetString(10088D), "", "")
                        Else
                            ' Dependent records go first: postpartum stop reasons matching both
                            ' this PostPartumId and InfantNumber, then child stop reasons matching
                            ' the infant's StateWicId. The infant itself is deleted after them.
                            Dim filters As DRALENIA.BPDS.DataAccess.Filters
                            Dim or1 As PostpartumInfantBfStopReasons
                            Dim or2 As ChildBfStopReasons
                            filters = New DRALENIA.BPDS.DataAccess.Filters
                            or1 = New PostpartumInfantBfStopReasons
                            filters.Add(New Filter("PostPartumId", OperatorType.Equal, mPostPartumInfant.PostPartumId), ComparerType.[And])
                            filters.Add(New Filter("InfantNumber", OperatorType.Equal, mPostPartumInfant.InfantNumber), ComparerType.[And])
                            ' Either stop-reason collection may be Nothing on the participant. In
                            ' that case its deletion step is skipped.
                            If Not mParticipant.PostpartumInfantBfStopReasons Is Nothing Then
                                or1 = CType(mParticipant.PostpartumInfantBfStopReasons.Search(filters), PostpartumInfantBfStopReasons)
                                For Each inf In or1
                                    WIC.ServiceAgents.Instance.ParticipantServicesAgent().DeletePostpartumInfantBfStopReason(inf)
                                Next
                            End If
                            filters = Nothing
                            or1 = Nothing
                            filters = New DRALENIA.BPDS.DataAccess.Filters
                            or2 = New ChildBfStopReasons
                            filters.Add(New Filter(StateWicIdColumnName, OperatorType.Equal, mPostPartumInfant.StateWicId), ComparerType.[And])
                            If Not mParticipant.ChildBfStoppedReasons Is Nothing Then
                                or2 = CType(mParticipant.ChildBfStoppedReasons.Search(filters), ChildBfStopReasons)
                                For Each cBr In or2
                                    WIC.ServiceAgents.Instance.ParticipantServicesAgent().DeleteChildBfStopReason(cBr)
                                Next
                            End If
                            filters = Nothing
                            or2 = Nothing

                            WIC.ServiceAgents.Instance.ParticipantServicesAgent().DeletePostpartumInfant(mPostPartumInfant)
                            ' Removal from the in-memory list must come before ModifyPrescription,
                            ' because HasOtherSiblingsBreastfeeding scans this list. Otherwise the
                            ' deleted infant's exclusive-breastfeeding code would keep the
                            ' enhanced foods in the prescriptions.
                            mParticipant.PostPartumInfants.Remove(mPostPartumInfant)
                            ModifyPrescription()
                            ' Risk factors are re-saved after the prescription change so they
                            ' reflect the reduced set of infants.
                            SaveRiskFactorsForMomAndInfant()
                            ClearGrid()
                            PopulateInfantsBornGrid()
                            ' Once the participant has no infants left, there is nothing to
                            ' select, so both row buttons stay disabled.
                            If mParticipant.PostPartumInfants.Count = 0 Then
                                btnDelete.Enabled = False
                                btnEdit.Enabled = False
                            End If
                            ' added after grid became grey
                            dgInfants.Refresh()
                        End If
                    End If

                ' When the dialog returns OK, it carries the participant with any new infant, and
                ' that object replaces mParticipant before risk factors are saved. The grid is
                ' rebuilt whether the dialog was confirmed or cancelled.
                Case "Add"

                    If Not WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.WRITE, WIC.Security.FeatureTypeEnum.InfantsBornfromThisPregnancy) Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halo, "You do not have sufficient permission to add an infant born from this pregnancy. Please contact your supervisor.", "", "")
                    Else
                        Dim frmInfantInfo As New frmAddInfantInfo
                        frmInfantInfo.Participant = mParticipant
                        If Not mParticipant.PostPartumInfants Is Nothing Then
                            frmInfantInfo.LinkedInfants = mParticipant.PostPartumInfants
                        End If

                        frmInfantInfo.IsViewOnly = Me.IsViewOnly
                        frmInfantInfo.IsInCGSMode = IsInCGSMode
                        frmInfantInfo.ActualDeliveryDate = ActualDeliveryDate
                        If frmInfantInfo.ShowDialog = DialogResult.OK Then
                            mParticipant = Nothing
                            mParticipant = frmInfantInfo.Participant
                            SaveRiskFactorsForMomAndInfant()
                        End If
                        ClearGrid()
                        PopulateInfantsBornGrid()
                        ' added after grid became grey
                        dgInfants.Refresh()
                    End If

                ' SelectedInfantId receives the grid's current row index, not an infant id. The
                ' dialog gets the full infant list, whose order matches the grid only while the
                ' grid is unsorted and holds every infant.
                Case "Edit"
                    ' check if the user has rights to edit the infant
                    If Not WIC.[Shared].Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.WRITE, WIC.Security.FeatureTypeEnum.InfantsBornfromThisPregnancy) Then
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halo, "You do not have sufficient permission to edit an infant born from this pregnancy. Please contact your supervisor.", "", "")
                    Else
                        Dim frmInfantInfo1 As New frmAddInfantInfo
                        With frmInfantInfo1
                            .Participant = mParticipant
                            .LinkedInfants = mParticipant.PostPartumInfants
                            .IsViewOnly = IsViewOnly
                            .IsStateOfficeViewOnlyMode = mIsStateOfficeViewOnlyMode
                            .SelectedInfantId = Me.dgInfants.CurrentCell.RowNumber
                            .IsInCGSMode = IsInCGSMode
                            .ActualDeliveryDate = ActualDeliveryDate
                        End With
                        If frmInfantInfo1.ShowDialog = DialogResult.OK Then
                            mParticipant = Nothing
                            mParticipant = frmInfantInfo1.Participant
                            SaveRiskFactorsForMomAndInfant()
                        End If
                        ' Rebinding resets the selection, so Edit and Delete stay disabled until
                        ' SelectionChanged enables them again.
                        btnDelete.Enabled = False
                        btnEdit.Enabled = False
                        ClearGrid()
                        PopulateInfantsBornGrid()
                        ' added after grid became grey
                        dgInfants.Refresh()
                    End If
                ' A read-only route: no permission check is made, no delivery date is passed, and
                ' the dialog result is ignored. Load only makes this button usable in the CAPPS,
                ' state-office and view-only arrangements.
                Case "Details"
                    Dim frmInfantInfo2 As New frmAddInfantInfo()
                    With frmInfantInfo2
                        .Participant = mParticipant
                        .LinkedInfants = mParticipant.PostPartumInfants
                        .IsViewOnly = IsViewOnly
                        .IsStateOfficeViewOnlyMode = mIsStateOfficeViewOnlyMode
                        .SelectedInfantId = Me.dgInfants.CurrentCell.RowNumber
                        .IsInCGSMode = IsInCGSMode
                    End With
                    frmInfantInfo2.ShowDialog()


            End Select

        Catch ex As WebException
            ' A WebException propagates unchanged instead of becoming a Halo rule, so the click
            ' handler reports the network failure itself.
            Throw

        Catch ex As Exception
            ' Any other failure, including one from a service call partway through a delete,
            ' becomes a single Halo rule carrying the exception message.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Halo, ex.Message, "", "")
        End Try

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If

    End Sub

    ''' <summary>
    ''' Runs only after a delete. It only touches prescriptions dated today or later, and each of
    ''' them is saved back through the food instrument service even when no item was removed.
    ''' </summary>
    Private Sub ModifyPrescription()

        Dim i As Integer
        Dim foodPrescriptionCount As Integer
        Dim foodItem As WIC.FoodInstruments.FoodItem
        Dim fi As Integer

        ' When no infant is exclusively breastfed, remove the enhanced
        ' breastfeeding foods from the mother's current and future prescriptions.

        If Not mParticipant.PostPartumInfants Is Nothing AndAlso _
                    Not mParticipant.FoodPrescriptions Is Nothing AndAlso _
                    mParticipant.FoodPrescriptions.Count > 0 AndAlso _
                    HasOtherSiblingsBreastfeeding() = False Then

            foodPrescriptionCount = mParticipant.FoodPrescriptions.Count - 1

            ' The outer loop walks prescriptions from last to first.
            For i = foodPrescriptionCount To 0 Step -1

                ' Only find food prescription with effective date is >= todays date
                If mParticipant.FoodPrescriptions(i).PrescriptionDate >= Date.Today Then

                    ' Update mothers prescription
                    For fi = mParticipant.FoodPrescriptions(i).FoodPrescriptionItems.Count - 1 To 0 Step -1
                        ' The inner loop walks items backwards so RemoveAt does not shift indexes
                        ' still to be visited. With items A, B, C where B and C qualify, index 2
                        ' is removed, then index 1, and A at index 0 is still checked.
                        foodItem = LoadFoodItem(mParticipant.FoodPrescriptions(i).FoodPrescriptionItems(fi).FoodItemId)
                        If foodItem.IsEnhancedBreastfeedingOnly() Then
                            ' Remove Enhanced Breastfeeding foods from the mothers food package
                            mParticipant.FoodPrescriptions(i).FoodPrescriptionItems.RemoveAt(fi)
                        End If

                    Next
                    WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().SaveFoodPrescription(mParticipant.FoodPrescriptions(i))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Sets InvokedByCGS on the mother's member first. It then saves the mother's risk factors only
    ''' when she has a valid certification and the service reports a change. Next it does the same
    ''' for each infant that is on WIC, loading that infant's participant by StateWicId.
    ''' </summary>
    Private Sub SaveRiskFactorsForMomAndInfant()
        Dim infant As WIC.Participant.PostPartumInfant
        Dim infantParticipant As WIC.Participant.Participant

        mParticipant.Member.InvokedByCGS = IsInCGSMode
        If Not mParticipant.Certification Is Nothing AndAlso _
        mParticipant.Certification.IsValid Then
            ' If has previously existing risk factor save for switch between Y to N or N to Y case
            If WIC.ServiceAgents.Instance.ParticipantServicesAgent().HasChangeInRiskfactors(mParticipant.Member.StateWicId) = True Then
                ' The returned participant replaces mParticipant, so later code works with the
                ' saved state.
                mParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(mParticipant)
            End If
        End If

        ' Save the risk factors of each infant who is on the WIC program
        If mParticipant.PostPartumInfants.Count > 0 Then
            For Each infant In mParticipant.PostPartumInfants
                If (infant.IsOnWIc = True) Then
                    infantParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetParticipant(infant.StateWicId)
                    If Not infantParticipant Is Nothing AndAlso _
                        Not infantParticipant.Certification Is Nothing AndAlso _
                        infantParticipant.Certification.IsValid Then
                        ' If has previously existing risk factor save for switch between Y to N or N to Y case
                        If WIC.ServiceAgents.Instance.ParticipantServicesAgent().HasChangeInRiskfactors(infantParticipant.StateWicId) = True Then
                            infantParticipant = WIC.ServiceAgents.Instance.ParticipantServicesAgent().SaveRiskFactors(infantParticipant)
                        End If
                    End If
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Loads the whole FoodItem table from the local reference cache on every call, then searches
    ''' it by id. It returns the first match, or Nothing when no item has that id.
    ''' </summary>
    Private Function LoadFoodItem(ByVal foodItemId As Integer) As WIC.FoodInstruments.FoodItem
        Dim foodItem As WIC.FoodInstruments.FoodItem
        Try
            Dim lrd As New WIC.LocalCache.LocalReferenceData
            Dim originalFoodItems As New FoodItems
            Dim filteredFoodItems As New FoodItems
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters

            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FoodItemId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, foodItemId), DRALENIA.BPDS.DataAccess.ComparerType.[And])

            lrd.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.FoodItem, WIC.FoodInstruments.Mapping.FoodItemMapping.GetMappings, originalFoodItems, Nothing, False)

            ' Filter Food items for given criteria
            filteredFoodItems = CType(originalFoodItems.Search(filters), FoodItems)

            If filteredFoodItems.Count > 0 Then
                foodItem = filteredFoodItems(0)
            Else
                foodItem = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try
        Return foodItem
    End Function

    ''' <summary>
    ''' Scans every infant of the participant, not only those of the current pregnancy. It returns
    ''' True at the first one whose amount code is ExclusivelyBreastfeedingCode, and False when
    ''' there are none or the list is Nothing.
    ''' </summary>
    Private Function HasOtherSiblingsBreastfeeding() As Boolean
        Dim infantItem As WIC.Participant.PostPartumInfant
        If Not mParticipant.PostPartumInfants Is Nothing Then
            For Each infantItem In mParticipant.PostPartumInfants
                If infantItem.AmountBreastfeedingCode = ExclusivelyBreastfeedingCode Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    ''' <summary>
    ''' Sets the icon, caption and help, chooses button visibility and enabled state, then builds
    ''' and fills the grid. Any failure is reported through HandleException and the form still
    ''' opens.
    ''' </summary>
    Private Sub frmInfantsBornFromThisPregnancy_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Icon = mResourceManager.GetIcon(4017D)

            'Set the caption of the form
            Me.Text = FormCaption
            ' Set Help file
            If WIC.Common.Utilities.ApplicationMode = ApplicationModeType.WINDOWS Then
                ' The help file path is the application base directory joined to the help path for
                ' the current mode. In an unlisted mode HelpNamespace is left as it was.
                Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICMain, WIC.Common.HelpIntegration.MainExecutableModeEnum.WINDOWS)
            ElseIf WIC.Common.Utilities.ApplicationMode = ApplicationModeType.STATE_OFFICE_APPLICATION Then
                Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICMain, WIC.Common.HelpIntegration.MainExecutableModeEnum.STATE_OFFICE_APPLICATION)
            ElseIf WIC.Common.Utilities.ApplicationMode = ApplicationModeType.CAPPS Then
                Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.WICMain, WIC.Common.HelpIntegration.MainExecutableModeEnum.CAPPS)
            End If

            If IsInCGSMode Then
                Me.HelpProvider1.SetHelpKeyword(Me, "7007")
            Else
                Me.HelpProvider1.SetHelpKeyword(Me, "7006")
            End If

            'Agency Applications has add, edit, delete buttons disabled in view only mode
            If WIC.Common.Utilities.ApplicationMode = ApplicationModeType.WINDOWS And Not IsViewOnly Then
                btnDetails.Enabled = False
                btnDetails.Visible = False
                ' With no certification, the buttons keep their designer state.
                If Not mParticipant.Certification Is Nothing Then
                    ' Enable / disable for active certification based on CGS mode and certification dates
                    If IsInCGSMode Or _
                    ((mParticipant.Certification.EffectiveDate) <> Date.MinValue And _
                    (mParticipant.Certification.EndDate) <> Date.MinValue) Then

                        ' With an active, unterminated certification, Add is usable. Edit and
                        ' Delete are shown but stay disabled until a row is selected.
                        If mParticipant.Certification.TerminationDate = Date.MinValue Then
                            btnAdd.Enabled = True
                            btnAdd.Visible = True
                            btnEdit.Enabled = False
                            btnEdit.Visible = True
                            btnDelete.Enabled = False
                            btnDelete.Visible = True
                        End If
                    ElseIf ((mParticipant.Certification.EffectiveDate) = Date.MinValue And _
                    (mParticipant.Certification.EndDate) = Date.MinValue And _
                    (mParticipant.Certification.TerminationDate) <> Date.MinValue) Then
                        btnAdd.Enabled = False
                        btnAdd.Visible = True
                        btnEdit.Enabled = False
                        btnEdit.Visible = True
                        btnDelete.Enabled = False
                        btnDelete.Visible = True
                    End If
                End If
            ElseIf WIC.Common.Utilities.ApplicationMode = ApplicationModeType.CAPPS Or WIC.Common.Utilities.ApplicationMode = ApplicationModeType.STATE_OFFICE_APPLICATION Then
                btnAdd.Visible = False
                btnEdit.Visible = False
                btnDelete.Visible = False
                btnDetails.Enabled = True
                btnDetails.Visible = True
            Else
                btnAdd.Enabled = False
                btnAdd.Visible = True
                btnEdit.Enabled = False
                btnEdit.Visible = True
                btnDelete.Enabled = False
                btnDelete.Visible = True
                btnDetails.Enabled = True
                btnDetails.Visible = True
            End If
            ' The style is added before binding so the first bind already uses the custom columns.
            SetDataGridTableStyles()
            PopulateInfantsBornGrid()
            ' added after grid became grey
            dgInfants.Refresh()
            ' Applied last, so state-office view-only mode overrides every earlier button choice
            ' and leaves only Details usable.
            If mIsStateOfficeViewOnlyMode Then
                btnAdd.Enabled = False
                btnAdd.Visible = True
                btnEdit.Enabled = False
                btnEdit.Visible = True
                btnDelete.Enabled = False
                btnDelete.Visible = True
                btnDetails.Enabled = True
                btnDetails.Visible = True
            End If

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Any exception from Verify, including the FormVerificationException of collected rules and a
    ''' rethrown WebException, is shown through HandleException with the form caption.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify("Add")
        Catch ex As Exception
            HandleException(ex, FormCaption)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify("Edit")
        Catch ex As Exception
            HandleException(ex, FormCaption)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnDetails_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDetails.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify("Details")
        Catch ex As Exception
            HandleException(ex, FormCaption)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Me.Cursor = Cursors.WaitCursor
        ' Here the cursor is restored in Finally. The other handlers restore it after the Try,
        ' which has the same effect because their Catch handles every exception.
        Try
            Verify("Delete")
        Catch ex As Exception
            HandleException(ex, FormCaption)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only drops the resource manager reference. Closing is never cancelled here.
    ''' </summary>
    Private Sub frmInfantsBornFromThisPregnancy_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mResourceManager = Nothing
    End Sub

    ''' <summary>
    ''' A mouse-up on a column header sorts by that column, unless the column is the On WIC, Ever
    ''' Breastfed or Breastfeeding Now column. The header text is looked up through the first table
    ''' style, the one SetDataGridTableStyles added.
    ''' </summary>
    Private Sub dgInfants_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgInfants.MouseUp
        ' IsGridResize is recomputed on every MouseDown, so it is never reset here.
        If IsGridResize Then
            Return
        End If
        Me.Cursor = Cursors.WaitCursor
        Dim hti As System.Windows.Forms.DataGrid.HitTestInfo
        Dim pt As New Point(e.X, e.Y)
        hti = CType(sender, System.Windows.Forms.DataGrid).HitTest(pt)
        Try
            If hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnHeader Then
                ' Special handling for breastfeeding columns
                If Not (dgInfants.TableStyles(dgInfants.TableStyles(0).MappingName).GridColumnStyles(hti.Column).MappingName = OnWicColumnName Or _
                        dgInfants.TableStyles(dgInfants.TableStyles(0).MappingName).GridColumnStyles(hti.Column).MappingName = HasEverBeenBreastfedColumnName Or _
                        dgInfants.TableStyles(dgInfants.TableStyles(0).MappingName).GridColumnStyles(hti.Column).MappingName = IsCurrentlybreastfedColumnName) Then
                    SortDataGrid(dgInfants, dgInfants.TableStyles(dgInfants.TableStyles(0).MappingName).GridColumnStyles(hti.Column).MappingName, mSortColumn, mSortDirection)
                End If
                ' Sorting or clicking a header changes which row is current, so the row buttons
                ' are disabled until a new selection enables them.
                btnDelete.Enabled = False
                btnEdit.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            pt = Nothing
            hti = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub dgInfants_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgInfants.MouseDown
        Try
            ' Added To avoid a header sort before a grid column width is changed.
            Dim hti As System.Windows.Forms.DataGrid.HitTestInfo
            hti = dgInfants.HitTest(e.X, e.Y)
            ' A press on a column border marks the coming MouseUp as the end of a resize. If the
            ' hit test fails, the flag is cleared and sorting proceeds normally.
            IsGridResize = (hti.Type = System.Windows.Forms.DataGrid.HitTestType.ColumnResize)
        Catch ex As Exception
            IsGridResize = False
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same mode and certification conditions as Load. With an active, unterminated
    ''' certification it records the selected infant and enables Delete, and it enables Edit when
    ''' rows are visible. With a termination-only certification it records the infant but keeps both
    ''' buttons disabled.
    ''' </summary>
    Private Sub dgInfants_SelectionChanged() Handles dgInfants.SelectionChanged
        If WIC.Common.Utilities.ApplicationMode = ApplicationModeType.WINDOWS And Not IsViewOnly Then
            If Not mParticipant.Certification Is Nothing Then
                If IsInCGSMode Or _
                ((mParticipant.Certification.EffectiveDate) <> Date.MinValue And _
                (mParticipant.Certification.EndDate) <> Date.MinValue) Then

                    If mParticipant.Certification.TerminationDate = Date.MinValue Then
                        ' The infant is taken from the participant's full list by the grid's row
                        ' index, so it matches the clicked row only while grid order and list
                        ' order agree.
                        mPostPartumInfant = CType(mParticipant.PostPartumInfants.Item(dgInfants.CurrentCell.RowNumber), WIC.Participant.PostPartumInfant)
                        If Not IsViewOnly Then
                            btnDelete.Enabled = True
                        End If
                        If dgInfants.VisibleRowCount > 0 Then
                            btnEdit.Enabled = True
                        End If
                    End If
                ElseIf ((mParticipant.Certification.EffectiveDate) = Date.MinValue And _
                (mParticipant.Certification.EndDate) = Date.MinValue And _
                (mParticipant.Certification.TerminationDate) <> Date.MinValue) Then
                    mPostPartumInfant = CType(mParticipant.PostPartumInfants.Item(dgInfants.CurrentCell.RowNumber), WIC.Participant.PostPartumInfant)
                    If Not IsViewOnly Then
                        btnDelete.Enabled = False
                    End If
                    If dgInfants.VisibleRowCount > 0 Then
                        btnEdit.Enabled = False
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Repaints the grid after each scroll.
    ''' </summary>
    Private Sub dgInfants_Scroll(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgInfants.Scroll
        dgInfants.Refresh()
    End Sub

End Class
