' A wizard step that captures, edits or shows one returned compliance buy check and the violations
' charged against it. Load fills the combo boxes, builds the violation grid from active violation
' types and, in Edit or View mode, copies the check at position SequenceNo - 1 of
' ReturnedComplianceBuyInstance into the controls. Entering a benefit number runs
' ValidateCheckNumber, which rejects duplicates and numbers already returned or in use, and
' pre-fills fields from the service lookup. Save runs Verify, appends the checked grid rows as
' vendor violations, then replaces any check with the same serial number by one built from the
' controls. ProgramMode, ReturnedComplianceBuyInstance, SequenceNo, EditOperation and
' BenefitNumbers are read during Load and validation, so the host sets them before the control
' loads.
Imports WIC.Windows.Common.FormModeTypeEnum
Imports WIC.Vendor
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Security
Imports WIC.LocalCache
Imports WIC.Common
Imports WIC.Windows.Common
Imports WIC.ServiceAgents
Imports WIC.FoodInstruments
Imports WIC.Shared.Security
Imports WIC.Shared


''' <summary>
''' The shared compliance buy object is updated in place, so the host sees the new check and
''' violations after Save without any return value.
''' </summary>
Public Class ctlComplianceBuyCheckReturndDetail
    Inherits AppWizUserControlBase

#Region "Fields"
    ''' <summary>
    ''' Stamped as the ViolationSource of every vendor violation built from the grid.
    ''' </summary>
    Private Const Title As String = "Returned Compliance Buy Benefits"
    ''' <summary>
    ''' Stamped as the Category of every vendor violation built from the grid.
    ''' </summary>
    Private Const ViolationType As String = "State"
    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' Index of the sanction points column, which follows from the order in which SetupGrid adds
    ''' columns: include (0), description (1), sanction points (2).
    ''' </summary>
    Private Const GRID_COLUMN_SANCTIONPOINTS As Byte = 2
    ''' <summary>
    ''' Drives Load and LoadViolationTypes; it is a separate value from mWizardMode, which
    ''' AddComplianceBuyCheck and SetupGrid test.
    ''' </summary>
    Private mProgramMode As FormModeTypeEnum
    Private mReturnedComplianceBuy As WIC.Vendor.ReturnedComplianceBuy
    ''' <summary>
    ''' One-based: the check is read from ReturnedComplianceBuyChecks at index mSequence - 1, so 0
    ''' or a value past the list end throws when Edit or View loads.
    ''' </summary>
    Private mSequence As Short 'The sequence of this check in the returned compliance buy object
    ''' <summary>
    ''' In Edit and View this references the list element itself, so AddComplianceBuyCheck changes
    ''' the stored check directly; in Add, and in Edit with mEditOperation set, a new object is
    ''' created at save time.
    ''' </summary>
    Private ReturnedComplianceBuyCheck As WIC.Vendor.ReturnedComplianceBuyCheck
    ''' <summary>
    ''' When set, Verify raises no error for a blank benefit number, but it still skips every other
    ''' check.
    ''' </summary>
    Private mFinishedButtonClicked As Boolean = False
    ''' <summary>
    ''' Set to True only when every step of Save succeeds, and to False when any step throws.
    ''' </summary>
    Private mFormSaved As Boolean = False
    ''' <summary>
    ''' Serial numbers of the other checks in the wizard; VerifySerialNo(False) scans it whenever
    ''' the typed number differs from mInitialBenefitNo, so it has to be set by then.
    ''' </summary>
    Private mBenefitNumbers As System.Collections.ArrayList
    ''' <summary>
    ''' True in Edit mode means a new check is being added rather than the saved one at mSequence
    ''' being changed, so no saved values or violations are loaded.
    ''' </summary>
    Private mEditOperation As Boolean
    ''' <summary>
    ''' Trimmed violation type codes found on the saved check, rebuilt on each LoadViolationTypes
    ''' call; stays Nothing in Add mode.
    ''' </summary>
    Private mOriginalViolationTypeCodes As List(Of String)
    ''' <summary>
    ''' Subset of mOriginalViolationTypeCodes whose saved violation has at least one followup
    ''' relationship; CellBeginEdit refuses to uncheck these.
    ''' </summary>
    Private mHasFollowupActivityOriginalViolationTypeCodes As List(Of String)
    ''' <summary>
    ''' Comma-separated code|violationId pairs of the saved violations, e.g. two violations A1 (id
    ''' 17) and B2 (id 23) give "A1|17,B2|23"; copied onto the check when saved.
    ''' </summary>
    Private mOriginalViolationTypeCodeActivityPairs As String
    ''' <summary>
    ''' Serial of the check loaded in Edit mode; retyping this same number skips the uniqueness and
    ''' already-returned checks.
    ''' </summary>
    Private mInitialBenefitNo As String = String.Empty
    ''' <summary>
    ''' Chooses which message VerifySerialNo(True) raises: the in-use message when True, the
    ''' not-unique message when False.
    ''' </summary>
    Private mIsInUse As Boolean = False
    ''' <summary>
    ''' Read once in Load from the staff member's permissions; gates editing of the sanction points
    ''' column.
    ''' </summary>
    Private mCanEditSanctionPoints As Boolean = False
    ''' <summary>
    ''' Outside investigators and internal investigators are kept apart so the radio buttons can
    ''' swap the cboInvestigator data source without reloading.
    ''' </summary>
    Private mOutsideInvestigators As DictionaryListItems
    Private mInternalInvestigators As DataSet
    ''' <summary>
    ''' Toggled in ValidateCheckNumber's error handler to suppress one repeated report after a Retry
    ''' result on the parent form.
    ''' </summary>
    Private mReportBadCheckNumber As Boolean = True
#End Region

#Region "Properties"

    ''' <summary>
    ''' Must be set before Load; Add, Edit and View each take a different path there and in
    ''' LoadViolationTypes.
    ''' </summary>
    Public Property ProgramMode() As FormModeTypeEnum
        Get
            Return mProgramMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mProgramMode = Value
        End Set
    End Property

    ''' <summary>
    ''' The compliance buy whose check list and violation list this control reads from and appends
    ''' to.
    ''' </summary>
    Public Property ReturnedComplianceBuyInstance() As WIC.Vendor.ReturnedComplianceBuy
        Get
            Return mReturnedComplianceBuy
        End Get
        Set(ByVal Value As WIC.Vendor.ReturnedComplianceBuy)
            mReturnedComplianceBuy = Value
        End Set
    End Property

    ''' <summary>
    ''' One-based position of this check in ReturnedComplianceBuyChecks.
    ''' </summary>
    Public Property SequenceNo() As Short
        Get
            Return mSequence
        End Get
        Set(ByVal Value As Short)
            mSequence = Value
        End Set
    End Property

    ''' <summary>
    ''' Write-only; the host sets it so Verify tolerates a blank benefit number when the wizard is
    ''' being finished.
    ''' </summary>
    Public WriteOnly Property FinishedButtonClicked() As Boolean
        Set(ByVal Value As Boolean)
            mFinishedButtonClicked = Value
        End Set
    End Property
    ''' <summary>
    ''' Lets the host know whether the last Save completed.
    ''' </summary>
    Public Property FormSaved() As Boolean
        Get
            Return mFormSaved
        End Get
        Set(ByVal Value As Boolean)
            mFormSaved = Value
        End Set
    End Property
    ''' <summary>
    ''' Read by LoadViolationTypes, Load and AddComplianceBuyCheck to tell a new check in Edit mode
    ''' from a change to the saved one.
    ''' </summary>
    Public Property EditOperation() As Boolean
        Get
            Return mEditOperation
        End Get
        Set(ByVal Value As Boolean)
            mEditOperation = Value
        End Set
    End Property
    ''' <summary>
    ''' The host supplies the other benefit numbers in the wizard for duplicate detection.
    ''' </summary>
    Public Property BenefitNumbers() As System.Collections.ArrayList
        Get
            Return mBenefitNumbers
        End Get
        Set(ByVal Value As System.Collections.ArrayList)
            mBenefitNumbers = Value
        End Set
    End Property
    ''' <summary>
    ''' Reflects the live Enabled state of the status combo, which EnableDisableControlsforEntryMode
    ''' changes.
    ''' </summary>
    Public ReadOnly Property StatusComboEnabled() As Boolean
        Get
            Return Me.cboStatus.Enabled
        End Get
    End Property
#End Region
#Region " Methods "
    ''' <summary>
    ''' Hands the whole control to the base class so every child becomes read-only.
    ''' </summary>
    Protected Overrides Sub MakeAllControlsReadonly()
        MyBase.MakeControlReadOnly(Me)
    End Sub
    ''' <summary>
    ''' Reads violation types from local reference data and keeps only those with Active = "Y". In
    ''' View, or in Edit when not adding a new check, it marks the types found on the saved check,
    ''' copies their saved sanction points into both the current and original points, and records
    ''' the original codes, followup flags and code|id pairs. In Add mode the default points become
    ''' the original points. The result is sorted by SortValue and bound to the grid by SetupGrid;
    ''' UserMadeChanges calls it again to get a fresh baseline.
    ''' </summary>
    Private Function LoadViolationTypes() As ViolationTypes
        Dim referenceData As New LocalReferenceData
        Dim filters As New Filters
        Dim activeViolations As New ViolationTypes
        Dim originalViolationTypeCodes As New List(Of String)

        Try
            referenceData.GetData( _
                LocalReferenceData.TableEnum.ComplianceBuyViolationTypes, _
                Mapping.ViolationTypeMapping.GetMappings(), _
                activeViolations, _
                Nothing, _
                False)

            ' Inactive violation types never reach the grid, even if a saved check refers to one.
            filters.Add(New Filter("Active", OperatorType.Equal, "Y"), ComparerType.And_)

            ' Search returns a new filtered collection, which replaces the unfiltered one.
            activeViolations = CType(activeViolations.Search(filters), ViolationTypes)
            ' Edit with mEditOperation set is excluded because that path adds a new check with
            ' nothing saved yet.
            If (mProgramMode = FormModeTypeEnum.View Or mProgramMode = FormModeTypeEnum.Edit) _
                    And mEditOperation = False Then
                'Need to get the violations data from previously saved check.
                If Not mReturnedComplianceBuy.ReturnedComplianceBuyChecks(mSequence - 1).ReturnedCompCheckViolations Is Nothing Then
                    ' Keeps a reference to the stored check, so later edits in
                    ' AddComplianceBuyCheck change it in place.
                    Me.ReturnedComplianceBuyCheck = mReturnedComplianceBuy.ReturnedComplianceBuyChecks(mSequence - 1)
                    If Me.ReturnedComplianceBuyCheck.ReturnedCompCheckViolations.Count > 0 Then
                        ' Recreated on every call, so a second call from UserMadeChanges rebuilds
                        ' these lists from the saved check rather than adding to them.
                        Me.mOriginalViolationTypeCodes = New List(Of String)
                        Me.mHasFollowupActivityOriginalViolationTypeCodes = New List(Of String)
                        Me.mOriginalViolationTypeCodeActivityPairs = String.Empty
                        Dim checkViolationsIndex As Short
                        Dim relationships As FollowupRelationships
                        Dim violationId As Integer
                        Dim violationTranslator As Translator
                        For checkViolationsIndex = 0 To (Me.ReturnedComplianceBuyCheck.ReturnedCompCheckViolations.Count - 1)
                            Me.mOriginalViolationTypeCodes.Add(Me.ReturnedComplianceBuyCheck.ReturnedCompCheckViolations(checkViolationsIndex).ViolationTypeCode.Trim)
                            ' Only the first pair is written without a leading comma, which keeps
                            ' the list free of an empty first entry.
                            If (checkViolationsIndex = 0) Then
                                Me.mOriginalViolationTypeCodeActivityPairs &= _
                                    Me.ReturnedComplianceBuyCheck.ReturnedCompCheckViolations(checkViolationsIndex).ViolationTypeCode.Trim & "|" & _
                                        Me.ReturnedComplianceBuyCheck.ReturnedCompCheckViolations(checkViolationsIndex).ViolationId
                            Else
                                Me.mOriginalViolationTypeCodeActivityPairs &= _
                                    "," & _
                                    Me.ReturnedComplianceBuyCheck.ReturnedCompCheckViolations(checkViolationsIndex).ViolationTypeCode.Trim & "|" & _
                                        Me.ReturnedComplianceBuyCheck.ReturnedCompCheckViolations(checkViolationsIndex).ViolationId
                            End If

                            violationId = Me.ReturnedComplianceBuyCheck.ReturnedCompCheckViolations(checkViolationsIndex).ViolationId
                            relationships = New FollowupRelationships
                            violationTranslator = New Translator
                            ' One service round trip per saved violation; any returned
                            ' relationship marks the violation as having followup activity.
                            violationTranslator.fromXML(ServiceAgents.ServiceInstance.VendorServices().GetFollowupRelationships(violationId), relationships)
                            If (relationships.Count > 0) Then
                                Me.mHasFollowupActivityOriginalViolationTypeCodes.Add( _
                                    Me.ReturnedComplianceBuyCheck.ReturnedCompCheckViolations(checkViolationsIndex).ViolationTypeCode.Trim)
                            End If

                            ' Copying the saved points into both fields lets CellEndEdit restore
                            ' the saved value, not the default, when the user unchecks and the row
                            ' reverts.
                            For Each violationTypeItem As ViolationType In activeViolations
                                If violationTypeItem.ViolationTypeId = Me.ReturnedComplianceBuyCheck.ReturnedCompCheckViolations(checkViolationsIndex).ViolationTypeCode Then
                                    violationTypeItem.SanctionPoints = Me.ReturnedComplianceBuyCheck.ReturnedCompCheckViolations(checkViolationsIndex).SanctionPoints
                                    violationTypeItem.OriginalSanctionPoints = Me.ReturnedComplianceBuyCheck.ReturnedCompCheckViolations(checkViolationsIndex).SanctionPoints
                                End If
                            Next
                        Next
                        'set violation checked 
                        For Each violationTypeItem As ViolationType In activeViolations
                            ' Types whose id is in the saved list are checked and every other type
                            ' is unchecked, so the checkbox column mirrors the saved check.
                            If Me.mOriginalViolationTypeCodes.Contains(violationTypeItem.ViolationTypeId) Then
                                violationTypeItem.ViolationChecked = True
                            Else
                                violationTypeItem.ViolationChecked = False
                            End If
                        Next
                    End If
                End If
            End If
            ' In Add mode the default points become the value CellEndEdit restores when a row is
            ' unchecked, e.g. default 5, typed 8, unchecked gives 5 again.
            If mProgramMode = FormModeTypeEnum.Add Then
                For Each violationTypeItem As ViolationType In activeViolations
                    violationTypeItem.OriginalSanctionPoints = violationTypeItem.SanctionPoints
                Next
            End If
            ' Sorting
            activeViolations.Sort("SortValue", SortDirection.Ascending)
            ' The return value is captured before Finally runs, so clearing the local
            ' activeViolations there does not affect what the caller receives.
            Return activeViolations

        Catch ex As Exception
            ' Errors propagate to the caller; Load and UserMadeChanges are the two callers shown.
            Throw ex
        Finally
            referenceData = Nothing
            filters = Nothing
            activeViolations = Nothing

        End Try

    End Function

    ''' <summary>
    ''' Binds the food disposition, status and delivery system combos and loads both investigator
    ''' lists for InvestigatorSelection_CheckedChanged. Must run before SetValues, whose
    ''' SelectedValue assignments only match items that are already bound.
    ''' </summary>
    Private Sub PopulateComboBoxes()
        Me.mOutsideInvestigators = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.ComplianceBuyOutsideInvestigator, True, False)
        ' A missing dictionary list is replaced by an empty one so the Count test and later
        ' binding do not fail.
        If IsNothing(mOutsideInvestigators) Then
            mOutsideInvestigators = New DictionaryListItems()
        End If
        If mOutsideInvestigators.Count > 0 Then
            mOutsideInvestigators.Sort("Description", SortDirection.Ascending)
        End If
        ' Held as a DataSet; only its first table is bound, when the internal radio button is
        ' checked.
        mInternalInvestigators = ServiceAgents.ServiceInstance.VendorServices().GetComplianceBuyInvestigator()

        Dim foodDispositionTypes As DictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.CompBuyFoodDisposition, True, False)
        ' An empty list leaves the combo unbound, so SetValues and the lookup cannot select
        ' anything in it.
        If foodDispositionTypes.Count > 0 Then
            foodDispositionTypes.Sort("Description", SortDirection.Ascending)
            With Me.cboFoodDisposition

                .DataSource = foodDispositionTypes
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' No item is preselected; SetValues or the benefit number lookup fills it in.
                .SelectedIndex = -1

            End With
        End If

        ' Compliance Buy Check statuses.
        Dim returnedComplianceBuyCheckStatuses As DictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.RetnComplianceBuyCheckStatus, False, False)
        ' Status codes are stored in ReturnedStatusCode and must be chosen before Verify passes.
        If returnedComplianceBuyCheckStatuses.Count > 0 Then
            returnedComplianceBuyCheckStatuses.Sort("Description", SortDirection.Ascending)
            With Me.cboStatus
                .DataSource = returnedComplianceBuyCheckStatuses
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                .SelectedIndex = -1
            End With
        End If
        'Setting up delivery system type combo box
        Dim kvpc As New KeyValuePairCollection
        ' Fixed code/description pairs; the key is what is stored in DeliverySystemType.
        kvpc.Add(New KeyValuePair("C", "Check"))
        kvpc.Add(New KeyValuePair("V", "Voucher"))
        kvpc.Add(New KeyValuePair("E", "EBT"))
        ' The user never picks this combo directly, because both enable helpers disable it; it is
        ' set from the saved check or the lookup.
        With Me.cboDeliverySystemType
            .DataSource = kvpc
            .ValueMember = "Key"
            .DisplayMember = "Value"
            .SelectedIndex = -1
        End With
    End Sub
    ''' <summary>
    ''' Builds one vendor violation per checked grid row, taking the type and points from the row
    ''' and the dates and benefit number from the form, and appends them to the compliance buy's
    ''' Violations. Nothing here removes violations appended by an earlier call.
    ''' </summary>
    Private Sub AddViolations()
        Dim newViolations As New Violations
        Dim oRow As DataGridViewRow
        Dim newViolation As Violation

        For Each oRow In Me.dgvViolations.Rows
            ' Unchecked rows contribute nothing, so a check with no boxes ticked adds no
            ' violations.
            If CBool(oRow.Cells("ColViolationChecked").Value) Then
                newViolation = New Violation

                With newViolation
                    .ViolationSource = Title
                    .VendorId = mVendorInfo.Vendor.VendorId
                    .ViolationTypeCode = CStr(oRow.Cells("ColViolationTypeId").Value)
                    .Category = ViolationType
                    .SanctionPoints = CInt(oRow.Cells("ColSanctionPoints").Value)
                    ' The current staff member is read through IPrincipal to get the login name
                    ' recorded on the violation.
                    .UserId = CType(ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name
                    ' The used date becomes the identified date and the bank date the occurred
                    ' date; Verify has already rejected empty values that CDate could not convert.
                    .IdentifiedDate = CDate(uccUsedDate.Value)
                    .OccurredDate = CDate(uccBankDate.Value)
                    .SerialNumber = umeCheckNumber.Text.Trim
                End With

                newViolations.Add(newViolation)
            End If
        Next

        ' An empty batch is never added to the shared list.
        If newViolations.Count > 0 Then
            mReturnedComplianceBuy.Violations.AddRange(newViolations)
        End If
        newViolations = Nothing

    End Sub
    ''' <summary>
    ''' Performs the same row-by-row construction as AddViolations and appends the results to the
    ''' compliance buy's Violations in the same way.
    ''' </summary>
    Private Sub LoadViolations()
        Dim newViolations As New Violations
        Dim oRow As DataGridViewRow
        Dim newViolation As Violation

        For Each oRow In Me.dgvViolations.Rows
            If CBool(oRow.Cells("ColViolationChecked").Value) Then
                newViolation = New Violation
                With newViolation
                    .ViolationSource = Title
                    .VendorId = mVendorInfo.Vendor.VendorId
                    .ViolationTypeCode = CStr(oRow.Cells("ColViolationTypeId").Value)
                    .Category = ViolationType
                    .SanctionPoints = CInt(oRow.Cells("ColSanctionPoints").Value)
                    .UserId = CType(ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name
                    .IdentifiedDate = CDate(uccUsedDate.Value)
                    .OccurredDate = CDate(uccBankDate.Value)
                    .SerialNumber = umeCheckNumber.Text.Trim
                End With

                newViolations.Add(newViolation)
            End If
        Next

        If newViolations.Count > 0 Then
            mReturnedComplianceBuy.Violations.AddRange(newViolations)
        End If
        newViolations = Nothing
    End Sub
    ''' <summary>
    ''' Copies the form into a check, rebuilds its violation list from the grid, then removes every
    ''' check with the same serial number from the compliance buy and appends this one. When editing
    ''' in place the stored object itself is removed and re-added, so it moves to the end: editing B
    ''' in [A, B, C] gives [A, C, B].
    ''' </summary>
    Private Sub AddComplianceBuyCheck()
        Try

            ' Otherwise the existing object loaded in Load is updated, so its ReturnedId and other
            ' fields not set below are kept.
            If Me.mWizardMode = FormModeTypeEnum.Add Or _
                (Me.mWizardMode = FormModeTypeEnum.Edit And Me.mEditOperation) Then
                Me.ReturnedComplianceBuyCheck = New WIC.Vendor.ReturnedComplianceBuyCheck()

            End If

            With Me.ReturnedComplianceBuyCheck
                .VendorId = mVendorInfo.Vendor.VendorId
                ' The numeric value is stored as the food instrument id and the text form as
                ' SerialNo, which the replacement loop below matches on.
                .FoodInstrumentId = CInt(Me.umeCheckNumber.Value)
                .SequenceCode = mSequence
                .ProgramCode = "0" ' Wic
                .SerialNo = CStr(Me.umeCheckNumber.Value)
                .DeliverySystemType = CStr(Me.cboDeliverySystemType.SelectedValue)
                .ReturnedStatusCode = CStr(Me.cboStatus.SelectedValue)
                .UsedDate = CDate(uccUsedDate.Value)
                .BankDate = CDate(uccBankDate.Value)
                .RedeemedAmount = CDec(Me.uneRedeemedAmount.Value)
                .ShelfAmount = CDec(Me.uneShelfAmount.Value)
                .PurchaseAmount = CDec(Me.unePurchaseAmount.Value)
                .ScannerAmount = CDec(Me.uneScannerAmount.Value)
                ' Food disposition is left untouched when nothing is selected, so an edited check
                ' keeps its previous value.
                If Me.cboFoodDisposition.SelectedIndex > -1 Then
                    .FoodDisposition = CInt(cboFoodDisposition.SelectedValue)
                End If
                ' Outside checks store the dictionary ExternalID as OutsideEntity with
                ' InvestigatorId 0; internal checks store the ComplianceBuyInvestigatorID and an
                ' empty OutsideEntity.
                If Me.rbOutsideSystem.Checked Then
                    .OutsideEntity = CStr(Me.cboInvestigator.SelectedValue)
                    .FromOutsideOfSystem = "Y"
                    .InvestigatorId = 0
                Else
                    .FromOutsideOfSystem = "N"
                    .OutsideEntity = String.Empty
                    .InvestigatorId = CInt(Me.cboInvestigator.SelectedValue)
                End If
                ' Pairs exist only when LoadViolationTypes found saved violations, so a new check
                ' leaves the property as it was.
                If Not Me.mOriginalViolationTypeCodeActivityPairs = String.Empty Then
                    .OriginalViolationTypeCodeActivityPairs = Me.mOriginalViolationTypeCodeActivityPairs
                End If
            End With
            ' Replaces the check's violation list from the current grid state.
            AddCheckViolations(ReturnedComplianceBuyCheck)

            Dim i As Int32
            If mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count > 0 Then
                ' Walking backwards lets RemoveAt run without skipping the element that slides
                ' into the removed slot.
                For i = mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Count - 1 To 0 Step -1
                    If mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Item(i).SerialNo = ReturnedComplianceBuyCheck.SerialNo Then
                        mReturnedComplianceBuy.ReturnedComplianceBuyChecks.RemoveAt(i)
                    End If
                Next
            End If
            mReturnedComplianceBuy.ReturnedComplianceBuyChecks.Add(ReturnedComplianceBuyCheck)

        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Gathers every missing or invalid entry into one Rules list and, from the Finally block,
    ''' throws a single FormVerificationException when any was found. Save calls it before touching
    ''' the compliance buy, so the date conversions there only see filled values.
    ''' </summary>
    Public Overrides Sub Verify()
        Dim errors As New Rules

        Try

            errors.Clear()
            ' A blank benefit number ends validation at once; because Exit Sub runs the Finally
            ' block, the error added here is still thrown, unless the finish button was clicked.
            If Me.umeCheckNumber.Text.Trim = String.Empty Then
                If Not Me.mFinishedButtonClicked Then
                    errors.Add _
                    (Rule.LevelTypeEnum.Error_, _
                                        ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GeneraReqBenefitNumber).Replace("{Control Label}", "Benefit Number"), _
                                        "", _
                                        CStr(Me.umeCheckNumber.Tag))


                End If
                Exit Sub
            End If
            ' Status is required; with SelectedIndex -1 SelectedValue is Nothing.
            If Me.cboStatus.SelectedValue Is Nothing Then
                errors.Add _
                (Rule.LevelTypeEnum.Error_, _
                                    ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GeneraReqBenefitStatus).Replace("{Control Label}", "Benefit Status"), _
                                    "", _
                                    CStr(Me.cboStatus.Tag))

            End If
            ' One of the two radio buttons must be chosen before the investigator itself is
            ' checked; the message text reuses the status wording with the group label swapped in.
            If Me.rbOutsideSystem.Checked = False AndAlso Me.rbInternal.Checked = False Then
                errors.Add _
                    (Rule.LevelTypeEnum.Error_, _
                    ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GeneraReqBenefitStatus).Replace("{Control Label}", Me.grpInvestigator.Text), _
                    "", _
                    CStr(Me.grpInvestigator.Tag))
            Else
                If Me.cboInvestigator.SelectedValue Is Nothing Then
                    errors.Add _
                        (Rule.LevelTypeEnum.Error_, _
                        ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GeneraReqBenefitStatus).Replace("{Control Label}", Me.grpInvestigator.Text), _
                        "", _
                        CStr(Me.cboInvestigator.Tag))
                End If
            End If
            ' An empty date comes back as DBNull; a filled date is compared with Today.Date, so
            ' today passes and tomorrow fails.
            If Me.uccUsedDate.Value Is DBNull.Value Then
                errors.Add _
                (Rule.LevelTypeEnum.Error_, _
                           ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GeneraReqBenefitDate).Replace("{Control Label}", Me.lblUsedDate.Text), _
                           "", _
                           CStr(Me.uccUsedDate.Tag))
            Else
                If CDate(Me.uccUsedDate.Value) > Today.Date Then
                    errors.Add _
                        (Rule.LevelTypeEnum.Error_, _
                        ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.Em125DateBasedValidation), _
                        "", _
                        "UsedDate1")
                End If
            End If
            If Me.uccBankDate.Value Is DBNull.Value Then
                errors.Add _
                (Rule.LevelTypeEnum.Error_, _
                                    ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.GeneraReqBenefitDate).Replace("{Control Label}", Me.lblBankDate.Text), _
                                    "", _
                                    CStr(Me.uccBankDate.Tag))
            Else
                If CDate(Me.uccBankDate.Value) > Today.Date Then
                    errors.Add _
                        (Rule.LevelTypeEnum.Error_, _
                        ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.Em125DateBasedValidation), _
                        "", _
                        CStr(Me.uccBankDate.Tag))
                End If
            End If

        Catch ex As Exception
            ' Any unexpected failure is turned into an error rule so the caller still gets a
            ' FormVerificationException.
            errors.Add(Rule.LevelTypeEnum.Error_, ex.Message, "", "")
        Finally
            If errors.Count > 0 Then
                Throw New FormVerificationException(errors)
            End If
        End Try
    End Sub
    ''' <summary>
    ''' With IsDBcheck True it always throws, choosing the in-use or the not-unique message by
    ''' mIsInUse. With False it throws the not-unique message only when the typed number differs
    ''' from mInitialBenefitNo and appears in mBenefitNumbers. Callers rely on the throw to stop
    ''' further work.
    ''' </summary>
    Private Sub VerifySerialNo(ByVal IsDBcheck As Boolean)
        Dim errors As New Rules
        Try
            errors.Clear()
            If IsDBcheck Then
                If mIsInUse = False Then
                    errors.Add _
                    (Rule.LevelTypeEnum.Error_, _
                    ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.General_GeneralNotUnique).Replace("{control}", "Benefit Number"), _
                    "", _
                    "CheckNumber1")

                Else
                    errors.Add _
                    (Rule.LevelTypeEnum.Error_, _
                    "The benefit number matches a compliance buy food instrument that has been used.", _
                    "", _
                    "CheckNumber1")

                End If
                ' Exit Sub still runs Finally, which throws the rule just added.
                Exit Sub
            Else
                ' Retyping the number the check was loaded with is not a duplicate of itself.
                If Me.mInitialBenefitNo <> Me.umeCheckNumber.Text.Trim Then
                    If mBenefitNumbers.Count > 0 Then
                        Dim tempSerialNo As String
                        For Each tempSerialNo In mBenefitNumbers
                            If tempSerialNo = Me.umeCheckNumber.Text.Trim Then
                                errors.Add _
                                (Rule.LevelTypeEnum.Error_, _
                                         ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.General_GeneralNotUnique).Replace("{control}", "Benefit Number"), _
                                         "", _
                                         "CheckNumber1")
                                ' One match is enough; the rest of the list is not scanned.
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If

        Catch ex As Exception
            errors.Add(Rule.LevelTypeEnum.Error_, ex.Message, "", "")
        Finally
            If errors.Count > 0 Then
                Throw New FormVerificationException(errors)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Only code 1 does any work; other values leave the final amount unchanged. Each difference
    ''' stays 0 unless its amount is positive, and the larger difference by magnitude wins, with
    ''' ties going to the purchase difference. Example: redeemed 20, purchase 18, scanner 25 gives 2
    ''' and -5, so the final amount is -5 shown with the parenthesised mask.
    ''' </summary>
    Private Sub CalculateFinalAmount(ByVal colNumber As Int32)
        Dim compBuyPurchaseAmount As Double
        Dim compBuyScannerAmount As Double

        Try
            Select Case colNumber
                Case 1
                    If Val(Me.unePurchaseAmount.Value) > 0 Then
                        compBuyPurchaseAmount = ((Val(Me.uneRedeemedAmount.Value)) - (Val(Me.unePurchaseAmount.Value)))
                    End If

                    If Val(Me.uneScannerAmount.Value) > 0 Then
                        compBuyScannerAmount = ((Val(Me.uneRedeemedAmount.Value)) - (Val(Me.uneScannerAmount.Value)))
                    End If

                    If Math.Abs(compBuyScannerAmount) > Math.Abs(compBuyPurchaseAmount) Then
                        Me.uneFinalAmount.MaskInput = GetMask(compBuyScannerAmount)
                        Me.uneFinalAmount.Value = compBuyScannerAmount
                    Else
                        Me.uneFinalAmount.MaskInput = GetMask(compBuyPurchaseAmount)
                        Me.uneFinalAmount.Value = compBuyPurchaseAmount
                    End If

            End Select


        Catch ex As Exception
            Throw ex
        End Try

    End Sub
    ''' <summary>
    ''' Always starts a new violation collection, so violations unchecked in the grid disappear from
    ''' the check.
    ''' </summary>
    Private Sub AddCheckViolations(ByRef complianceBuyCheck As WIC.Vendor.ReturnedComplianceBuyCheck)
        Dim oRow As DataGridViewRow
        Dim checkViolation As WIC.Vendor.ReturnedCompCheckViolation

        complianceBuyCheck.ReturnedCompCheckViolations = New WIC.Vendor.ReturnedCompCheckViolations()
        For Each oRow In Me.dgvViolations.Rows
            If CBool(oRow.Cells("ColViolationChecked").Value) Then
                checkViolation = New WIC.Vendor.ReturnedCompCheckViolation
                With checkViolation
                    .VendorId = mVendorInfo.Vendor.VendorId
                    .ViolationTypeCode = CStr(oRow.Cells("ColViolationTypeId").Value)
                    .SanctionPoints = CShort(oRow.Cells("ColSanctionPoints").Value)

                    ' A ReturnedId of 0 means the check has no stored id yet, so the violation is
                    ' left without one.
                    If complianceBuyCheck.ReturnedId <> 0 Then
                        checkViolation.ReturnedId = complianceBuyCheck.ReturnedId
                    End If
                End With

                complianceBuyCheck.ReturnedCompCheckViolations.Add(checkViolation)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Copies the stored check into the controls for Edit and View. Requires PopulateComboBoxes to
    ''' have bound the combos first.
    ''' </summary>
    Private Sub SetValues()
        Try

            With Me.ReturnedComplianceBuyCheck
                Me.umeCheckNumber.Value = .SerialNo
                Me.cboStatus.SelectedValue = .ReturnedStatusCode
                Me.cboDeliverySystemType.SelectedValue = .DeliverySystemType
                Me.uccUsedDate.Value = .UsedDate
                Me.uccBankDate.Value = .BankDate
                Me.uneRedeemedAmount.Value = .RedeemedAmount
                Me.uneShelfAmount.Value = .ShelfAmount
                Me.unePurchaseAmount.Value = .PurchaseAmount
                Me.uneScannerAmount.Value = .ScannerAmount
                Me.cboFoodDisposition.SelectedValue = CStr(.FoodDisposition)
                ' The radio button is set before the investigator value because its CheckedChanged
                ' handler rebinds cboInvestigator and resets the selection to -1.
                If .FromOutsideOfSystem = "Y" Then
                    Me.rbOutsideSystem.Checked = True
                    Me.cboInvestigator.SelectedValue = .OutsideEntity
                Else
                    Me.rbInternal.Checked = True
                    Me.cboInvestigator.SelectedValue = .InvestigatorId

                End If
            End With
        Catch ex As Exception
            Throw ex
        Finally
        End Try

    End Sub
    ''' <summary>
    ''' Negative amounts get a parenthesised mask so they display as accounting negatives.
    ''' </summary>
    Private Function GetMask(ByVal amount As Double) As String
        Try
            If (amount < 0) Then
                Return "($nnn,nnn,nnn.nn)"
            Else
                Return "$nnn,nnn,nnn.nn"
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function
    ''' <summary>
    ''' View never reports changes; Add reports one as soon as a benefit number is typed. Otherwise
    ''' it compares each control with the stored check and returns True at the first difference,
    ''' then compares the grid with a freshly rebuilt baseline from LoadViolationTypes.
    ''' </summary>
    Public Function UserMadeChanges() As Boolean
        Select Case mProgramMode
            Case FormModeTypeEnum.View
                Return False
            Case FormModeTypeEnum.Add
                If Not Me.umeCheckNumber.Value.ToString.Trim = String.Empty Then
                    Return True
                Else
                    Return False
                End If
            Case Else
                ' With no loaded check there is nothing to compare against.
                If ReturnedComplianceBuyCheck Is Nothing Then
                    Return False
                End If
                With ReturnedComplianceBuyCheck

                    'Check Number
                    If Me.umeCheckNumber.Value.ToString <> .SerialNo Then
                        Return True
                    End If
                    'Check Status
                    If Me.cboStatus.SelectedValue.ToString() <> .ReturnedStatusCode Then
                        Return True
                    End If
                    'Check Delivery System Type
                    If Me.cboDeliverySystemType.SelectedValue.ToString() <> .DeliverySystemType Then
                        Return True
                    End If
                    'Check Used Date
                    If Me.uccUsedDate.Value <> .UsedDate Then
                        Return True
                    End If
                    'Check Bank Date
                    If Me.uccBankDate.Value <> .BankDate Then
                        Return True
                    End If
                    'Check Redeemed Amount
                    If Me.uneRedeemedAmount.Value <> .RedeemedAmount Then
                        Return True
                    End If
                    'Check Shelf Amount
                    If Me.uneShelfAmount.Value <> .ShelfAmount Then
                        Return True
                    End If
                    'Check Purchased Amount
                    If Me.unePurchaseAmount.Value <> .PurchaseAmount Then
                        Return True
                    End If
                    'Check Scanner Amount
                    If Me.uneScannerAmount.Value <> .ScannerAmount Then
                        Return True
                    End If
                    'Check Food Disposition
                    If Not Me.cboFoodDisposition.SelectedValue Is Nothing Then
                        If Me.cboFoodDisposition.SelectedValue.ToString() <> .FoodDisposition.ToString() Then
                            Return True
                        End If
                    ' No selection counts as a change only when the stored disposition is not 0.
                    ElseIf .FoodDisposition <> 0 Then
                        Return True
                    End If
                    'Check Investigator
                    If Me.rbOutsideSystem.Checked Then
                        If .FromOutsideOfSystem <> "Y" Then
                            Return True
                        Else
                            If Me.cboInvestigator.SelectedValue.ToString() <> .OutsideEntity Then
                                Return True
                            End If
                        End If
                    Else
                        If .FromOutsideOfSystem = "Y" Then
                            Return True
                        Else
                            If Me.cboInvestigator.SelectedValue <> .InvestigatorId Then
                                Return True
                            End If
                        End If
                    End If

                    'Check Violations Changed
                    Dim currentViolationTypes As ViolationTypes = Me.LoadViolationTypes
                    ' Commits any cell still in edit so the grid values compared below include it.
                    Me.dgvViolations.EndEdit()
                    For Each violationTypeItem As ViolationType In currentViolationTypes
                        For Each row As DataGridViewRow In Me.dgvViolations.Rows
                            ' Rows are matched to types by description, and the inner loop stops
                            ' at the first matching row.
                            If row.Cells("ColDescription").Value = violationTypeItem.Description Then
                                If row.Cells("colViolationChecked").Value <> violationTypeItem.ViolationChecked _
                                    OrElse row.Cells("colSanctionPoints").Value <> violationTypeItem.SanctionPoints Then
                                    Return True
                                Else
                                    Exit For
                                End If
                            End If
                        Next
                    Next

                    Return False
                End With

        End Select
    End Function
    ''' <summary>
    ''' Verify runs first so nothing is appended to the compliance buy when input is invalid;
    ''' violations are appended before the check, so a failure in AddComplianceBuyCheck leaves them
    ''' already added. Any exception is reported through the parent form and mFormSaved stays False.
    ''' </summary>
    Public Sub Save()
        Dim messageResources As New ResourceManager

        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            AddViolations()
            AddComplianceBuyCheck()
            mFormSaved = True
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
            mFormSaved = False
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' An invalid amount is replaced by 0 and focus may leave, so the user is never trapped in the
    ''' field; the ValueChanged handlers then recalculate.
    ''' </summary>
    Private Sub uneControls_ValidationError(ByVal sender As Object, ByVal e As Infragistics.Win.UltraWinEditors.ValidationErrorEventArgs) Handles uneShelfAmount.ValidationError, unePurchaseAmount.ValidationError, uneScannerAmount.ValidationError, uneRedeemedAmount.ValidationError, uneFinalAmount.ValidationError
        e.RetainFocus = False
        sender.Value = 0
    End Sub
#End Region

#Region "Events"

    ''' <summary>
    ''' Any change to the redeemed, purchase or scanner amount recalculates the final amount.
    ''' </summary>
    Private Sub uneRedeemedAmount1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneRedeemedAmount.ValueChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            CalculateFinalAmount(1)

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub unePurchaseAmount1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles unePurchaseAmount.ValueChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            CalculateFinalAmount(1)

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub uneScannerAmount1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uneScannerAmount.ValueChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            CalculateFinalAmount(1)

        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Enter validates the number immediately; any exception here is discarded.
    ''' </summary>
    Private Sub umeCheckNumber_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles umeCheckNumber.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ValidateCheckNumber()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub umeCheckNumber1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCheckNumber.Leave

    End Sub


#End Region
    ''' <summary>
    ''' Builds five columns in a fixed order, and the numeric indices 0 and 2 used elsewhere depend
    ''' on it. The two hidden columns carry the original points and the type id that AddViolations
    ''' and AddCheckViolations read. Binds LoadViolationTypes and then sets per-cell read-only state
    ''' by wizard mode.
    ''' </summary>
    Private Sub SetupGrid()

        dgvViolations.AutoGenerateColumns = False
        dgvViolations.RowHeadersVisible = False
        dgvViolations.ColumnHeadersVisible = True
        dgvViolations.AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.None
        dgvViolations.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.DisplayedCells
        Dim violationChecked As New DataGridViewCheckBoxColumn
        With violationChecked
            .DataPropertyName = "ViolationChecked"
            .HeaderText = "Include"
            .Name = "ColViolationChecked"
            .ValueType = GetType(Boolean)
            .Width = 50
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        dgvViolations.Columns.Add(violationChecked)

        Dim description As New DataGridViewTextBoxColumn
        With description
            .DataPropertyName = "DESCRIPTION"
            .HeaderText = "Description"
            .Name = "ColDescription"
            .Width = 345
            .ReadOnly = True

        End With
        dgvViolations.Columns.Add(description)

        Dim sanctionPoints As New DataGridViewTextBoxColumn
        With sanctionPoints
            .DataPropertyName = "SANCTIONPOINTS"
            .HeaderText = "Sanction Points"
            .ValueType = GetType(Integer)
            .Name = "ColSanctionPoints"
            .MaxInputLength = 3
            .ReadOnly = True
            .SortMode = DataGridViewColumnSortMode.NotSortable
            .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Width = 90
        End With
        dgvViolations.Columns.Add(sanctionPoints)
        ' Hidden copy of the points that CellEndEdit writes back when a row is unchecked.
        Dim originalSanctionPoints As New DataGridViewTextBoxColumn
        With originalSanctionPoints
            .DataPropertyName = "ORIGINALSANCTIONPOINTS"
            .HeaderText = ""
            .ValueType = GetType(Integer)
            .Name = "ColOriginalSanctionPoints"
            ' A width below the minimum is the minimum, as Windows Forms takes it (Mono refuses it).
            .Width = .MinimumWidth
            .ReadOnly = True
            .Visible = False
        End With
        dgvViolations.Columns.Add(originalSanctionPoints)

        ' Hidden key read when grid rows become violations and when followup locks are checked.
        Dim violationTypeId As New DataGridViewTextBoxColumn
        With violationTypeId
            .DataPropertyName = "VIOLATIONTYPEID"
            .HeaderText = "VIOLATIONTYPEID"
            .Name = "ColViolationTypeId"
            .Width = .MinimumWidth
            .Visible = False

        End With
        dgvViolations.Columns.Add(violationTypeId)

        Me.dgvViolations.DataSource = LoadViolationTypes()
        Me.dgvViolations.ScrollBars = ScrollBars.Both
        ' In View both the checkbox and the points of every row are locked.
        If Me.mWizardMode = FormModeTypeEnum.View Then
            For Each onerow As DataGridViewRow In Me.dgvViolations.Rows
                onerow.Cells(0).ReadOnly = True
                onerow.Cells(2).ReadOnly = True

            Next
        ElseIf Me.mWizardMode = FormModeTypeEnum.Edit Then
            For Each onerow As DataGridViewRow In Me.dgvViolations.Rows
                ' In Edit, points are editable only on rows that are already checked.
                If onerow.Cells(0).Value = "True" Then

                    onerow.Cells(2).ReadOnly = False
                Else
                    onerow.Cells(2).ReadOnly = True
                End If
            Next

        End If

    End Sub
    ''' <summary>
    ''' Add mode starts with everything disabled except the benefit number; ValidateCheckNumber
    ''' calls this with True once the lookup finds a check. Final amount and delivery type stay
    ''' disabled in both cases because they are computed or supplied by the lookup.
    ''' </summary>
    Private Sub EnableDisableControlsforEntryMode(ByVal Value As Boolean)
        For Each ctlChildControl As Control In Me.Controls
            ctlChildControl.Enabled = Value
        Next
        Me.umeCheckNumber.Enabled = True
        Me.uneFinalAmount.Enabled = False
        Me.cboDeliverySystemType.Enabled = False

    End Sub
    ''' <summary>
    ''' Keeps the computed final amount and the looked-up delivery type out of the user's hands in
    ''' Edit and View.
    ''' </summary>
    Private Sub EnableDisableControlsforEditMode(ByVal Value As Boolean)

        Me.uneFinalAmount.Enabled = False
        Me.cboDeliverySystemType.Enabled = False

    End Sub

#Region "Grid Events"
    ''' <summary>
    ''' Column 0: unchecking a violation that was saved with followup activity is cancelled with a
    ''' message. Column 2: editing points is cancelled unless the staff member holds the sanction
    ''' points permission.
    ''' </summary>
    Private Sub dgvViolations_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles dgvViolations.CellBeginEdit
        Select Case e.ColumnIndex
            Case 0
                Me.dgvViolations.Rows.Item(e.RowIndex).ErrorText = String.Empty
                With Me.dgvViolations.Rows.Item(e.RowIndex)
                    If Me.dgvViolations.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "True" Then
                        If Not mOriginalViolationTypeCodes Is Nothing AndAlso _
                                (Not Me.mHasFollowupActivityOriginalViolationTypeCodes Is Nothing) Then
                            If Me.mOriginalViolationTypeCodes.Contains(CStr(.Cells("ColViolationTypeId").Value)) Then
                                ' Only violations that originally existed could have 
                                ' UI controls disabled based on 'includes followup 
                                ' activity'
                                If Not Me.mHasFollowupActivityOriginalViolationTypeCodes Is Nothing AndAlso _
                                        Me.mHasFollowupActivityOriginalViolationTypeCodes.Contains(CStr(.Cells("ColViolationTypeId").Value)) Then
                                    e.Cancel = True
                                    MsgBox("This violation has followup activities. It can not be modified!", MsgBoxStyle.Exclamation, Me.ParentForm.Text)
                                    Return
                                End If
                            End If
                        End If
                    End If
                End With
            Case 2
                If Not Me.mCanEditSanctionPoints Then
                    e.Cancel = True
                    MsgBox( _
                        String.Format(ResourceManager.PermissionStrings(ResourceManager.PermissionErrorMessagesTypeEnum.GeneralPermissionRequiredToModify), "edit", "Sanction Points"), _
                        MsgBoxStyle.Exclamation, _
                        Me.ParentForm.Text _
                        )
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Normalises the checkbox to a real Boolean. Checking unlocks the points cell; unchecking
    ''' locks it and restores the original points, so a discarded violation keeps no typed value.
    ''' </summary>
    Private Sub dgvViolations_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvViolations.CellEndEdit
        Me.dgvViolations.Rows.Item(e.RowIndex).ErrorText = String.Empty
        If e.ColumnIndex = 0 Then
            If Me.dgvViolations.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = "True" Then
                Me.dgvViolations.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = True
                Me.dgvViolations.Rows(e.RowIndex).Cells("ColSanctionPoints").ReadOnly = False
            Else
                Me.dgvViolations.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = False
                Me.dgvViolations.Rows(e.RowIndex).Cells("ColSanctionPoints").ReadOnly = True
                Me.dgvViolations.Rows(e.RowIndex).Cells("ColSanctionPoints").Value = Me.dgvViolations.Rows(e.RowIndex).Cells("ColOriginalSanctionPoints").Value
            End If

        End If

    End Sub
    ''' <summary>
    ''' After every binding the points cell is editable only on checked rows, matching what
    ''' CellEndEdit enforces afterwards.
    ''' </summary>
    Private Sub dgvViolations_DataBindingComplete(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewBindingCompleteEventArgs) Handles dgvViolations.DataBindingComplete
        Try
            For Each onerow As DataGridViewRow In Me.dgvViolations.Rows

                If onerow.Cells(0).Value = "True" Then
                    onerow.Cells(2).ReadOnly = False
                Else
                    onerow.Cells(2).ReadOnly = True
                End If
            Next
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        End Try

    End Sub
    ''' <summary>
    ''' Non-numeric points show a message; data errors in other columns are silently ignored.
    ''' </summary>
    Private Sub dgvViolations_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvViolations.DataError
        If Me.dgvViolations.CurrentCell.ColumnIndex = GRID_COLUMN_SANCTIONPOINTS Then
            MsgBox("Please enter numeric value for sanction Points")
        End If
    End Sub

#End Region
    ''' <summary>
    ''' Order matters: the permission is read before the grid can be edited, combos are bound before
    ''' SetValues selects values, and the grid is built before the mode-specific setup. Edit loads
    ''' the stored check unless a new one is being added; View always loads it and makes the grid
    ''' read-only.
    ''' </summary>
    Private Sub ctlComplianceBuyCheckReturndDetail_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        Try
            mCanEditSanctionPoints = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.RetnCBCheckEditSanctPoints)
            PopulateComboBoxes()
            SetupGrid()
            If mProgramMode = FormModeTypeEnum.Add Then
                EnableDisableControlsforEntryMode(False)

            End If

            If mProgramMode = FormModeTypeEnum.Edit Then
                If Me.mEditOperation = False Then
                    'Need to get the violations data from previously saved check.
                    Me.ReturnedComplianceBuyCheck = mReturnedComplianceBuy.ReturnedComplianceBuyChecks(mSequence - 1)
                    Me.mInitialBenefitNo = Me.ReturnedComplianceBuyCheck.SerialNo
                End If
                EnableDisableControlsforEditMode(True)
                If Me.mEditOperation = False Then
                    Me.SetValues()
                End If
            End If
            If mProgramMode = FormModeTypeEnum.View Then
                Me.ReturnedComplianceBuyCheck = mReturnedComplianceBuy.ReturnedComplianceBuyChecks(mSequence - 1)
                EnableDisableControlsforEditMode(False)
                Me.SetValues()
                Me.grpViolation.Enabled = True
                Me.dgvViolations.ReadOnly = True
            End If
            ' Controls without a Tag get their name, two levels deep, so Verify can always pass a
            ' tag that identifies the control in error.
            For Each ctl As Control In Me.Controls
                If IsNothing(ctl.Tag) Then
                    ctl.Tag = ctl.Name
                End If
                If ctl.HasChildren Then
                    For Each childCtl As Control In ctl.Controls
                        If IsNothing(childCtl.Tag) Then
                            childCtl.Tag = childCtl.Name
                        End If
                    Next
                End If
            Next
        Catch ex As Exception
            CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)
        Finally
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Fires for both radio buttons when the choice switches; Select Case True binds the list for
    ''' whichever is now checked and clears the selection.
    ''' </summary>
    Private Sub InvestigatorSelection_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbOutsideSystem.CheckedChanged, rbInternal.CheckedChanged
        Select Case True
            Case Me.rbOutsideSystem.Checked
                With Me.cboInvestigator
                    .DataSource = Me.mOutsideInvestigators
                    .ValueMember = "ExternalID"
                    .DisplayMember = "Description"
                    .SelectedIndex = -1
                End With
            Case Me.rbInternal.Checked
                With Me.cboInvestigator
                    .DataSource = Me.mInternalInvestigators.Tables(0)
                    .ValueMember = "ComplianceBuyInvestigatorID"
                    .DisplayMember = "Name"

                    .SelectedIndex = -1
                End With
        End Select
    End Sub

    ''' <summary>
    ''' The grid reuses its editing control, so the handler is removed first to avoid stacking it,
    ''' then added only for the sanction points column.
    ''' </summary>
    Private Sub dgvViolations_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvViolations.EditingControlShowing
        'First Remove any existing handler
        RemoveHandler e.Control.KeyPress, AddressOf TextBox_KeyPress
        If dgvViolations.CurrentCell.ColumnIndex = GRID_COLUMN_SANCTIONPOINTS Then
            'Add handler to the editing control
            AddHandler e.Control.KeyPress, AddressOf TextBox_KeyPress
        End If

    End Sub
    ''' <summary>
    ''' Rejecting non-numeric keys keeps most bad input out before DataError has to catch it.
    ''' </summary>
    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        'Validate those input keys entered by the user
        e.Handled = Not WIC.Common.Utilities.IsNumericCharacter(AscW(e.KeyChar))
    End Sub

    ''' <summary>
    ''' Deferring SelectAll until focus handling finishes stops the mouse click from replacing the
    ''' selection.
    ''' </summary>
    Private Sub umeCheckNumber1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCheckNumber.Enter
        Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(AddressOf SelectAllText))
    End Sub

    Private Sub SelectAllText()
        Me.umeCheckNumber.SelectAll()
    End Sub
    ''' <summary>
    ''' Runs the same lookup as the Enter key whenever the field passes validation.
    ''' </summary>
    Private Sub umeCheckNumber1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeCheckNumber.Validated
        ValidateCheckNumber()
    End Sub
    ''' <summary>
    ''' Skipped when the parent form is being cancelled. Otherwise it checks the typed number for
    ''' duplicates in the wizard, pads it to 8 digits, rejects it if the food instrument service
    ''' reports it in use or it is already a returned check, and finally looks it up as a compliance
    ''' buy check to pre-fill status, delivery type, disposition, redeemed amount and bank date.
    ''' VerifySerialNo(True) always throws, so code after each such call runs only when it is not
    ''' called.
    ''' </summary>
    Public Sub ValidateCheckNumber()
        If Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.Cancel Then
            Exit Sub
        End If
        Dim xmlTranslator As New Translator
        Dim CCbuyCheckType As String = ""
        Dim foundCheck As New WIC.Vendor.ReturnedComplianceBuyCheck
        Dim existingChecks As New WIC.Vendor.ReturnedComplianceBuyChecks

        Try

            If Not Me.umeCheckNumber.Text.Trim = String.Empty Then
                ' Check serial number against Food Instruments table.

                VerifySerialNo(False)

                Dim tempSerial As Integer
                ' Left-padding to 8 characters, e.g. "1234" becomes "00001234"; the numeric calls
                ' below use the same value.
                Me.umeCheckNumber.Value = Me.umeCheckNumber.Text.Trim().PadLeft(8, "0"c)

                ' Padding of the serial return by the service call will be perfomed by the 
                ' VendorServices component as this component has knowledge of the
                ' structure and rules required.
                Dim tempCBFI As String = String.Empty
                Dim strfoodInstrumentInUseIndicator As String = String.Empty
                Dim strComplianceBuyIndicator As String = String.Empty
                tempSerial = CInt(Val(Me.umeCheckNumber.Text.Trim))
                tempCBFI = ServiceAgents.ServiceInstance.VendorServices.GetComplainceBuyFI(tempSerial)
                ' The reply is split at its first comma: the part before is the compliance buy
                ' indicator and the part after the in-use indicator, which rejects the number when
                ' it is "Y".
                If tempCBFI <> "" Then
                    strfoodInstrumentInUseIndicator = tempCBFI.Substring(tempCBFI.IndexOf(",") + 1)
                    strComplianceBuyIndicator = tempCBFI.Substring(0, tempCBFI.IndexOf(","))
                    If strfoodInstrumentInUseIndicator.ToUpper = "Y" Then
                        mIsInUse = True
                        VerifySerialNo(True)
                    End If
                End If


                Dim returnedComplianceBuyChecksXML As String
                returnedComplianceBuyChecksXML = ServiceAgents.ServiceInstance.VendorServices.GetReturnedComplianceBuyChecksBySerialNo(CInt(Me.umeCheckNumber.Text))
                If returnedComplianceBuyChecksXML <> "" Then
                    xmlTranslator.fromXML(returnedComplianceBuyChecksXML, existingChecks)
                End If
                ' An existing returned check with this serial is an error, except in Edit when the
                ' number is still the one the check was loaded with; either way the lookup stops
                ' here.
                If Not existingChecks Is Nothing AndAlso existingChecks.Count > 0 Then
                    If Me.mInitialBenefitNo <> String.Empty Then
                        If Me.mInitialBenefitNo <> Me.umeCheckNumber.Text.Trim Then
                            mIsInUse = True
                            VerifySerialNo(True)
                        End If
                    Else
                        mIsInUse = True
                        VerifySerialNo(True)
                    End If

                    mIsInUse = False
                    Exit Sub
                End If
                mIsInUse = False

                ' Check serial number against Food Instruments table.

                CCbuyCheckType = ServiceAgents.ServiceInstance.VendorServices.CheckReturnBuyComplianceBuySerialNo(Me.umeCheckNumber.Text)

                If CCbuyCheckType <> "" Then
                    xmlTranslator.fromXML(CCbuyCheckType, foundCheck)
                End If

                ' A found check must have a positive food instrument id; anything else raises the
                ' not-unique message, since mIsInUse was just reset to False.
                If Not foundCheck Is Nothing AndAlso foundCheck.FoodInstrumentId > 0 Then
                    '
                    ' Populate data entry fields.
                    '
                    Me.cboStatus.SelectedValue = foundCheck.ReturnedStatusCode
                    Me.cboDeliverySystemType.SelectedValue = foundCheck.DeliverySystemType
                    Me.cboFoodDisposition.SelectedValue = foundCheck.FoodDisposition
                    Me.uneRedeemedAmount.Value = foundCheck.RedeemedAmount
                    Me.uccBankDate.Value = foundCheck.BankDate

                    ' Only a successful lookup unlocks the entry fields in Add mode.
                    EnableDisableControlsforEntryMode(True)
                Else
                    VerifySerialNo(True)
                End If

            End If

        Catch ex As Exception
            ' When the parent form's result is Retry, this failure is reported and reporting is
            ' switched off, so the next failure is silent and switches it back on.
            If Me.mReportBadCheckNumber Then
                If Me.ParentForm.DialogResult = System.Windows.Forms.DialogResult.Retry Then
                    Me.mReportBadCheckNumber = False
                End If
                CType(Me.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, Me.ParentForm.Text)

            Else
                Me.mReportBadCheckNumber = True

            End If
        End Try
    End Sub


End Class
