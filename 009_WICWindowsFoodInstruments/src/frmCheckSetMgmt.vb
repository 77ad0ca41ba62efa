' Runs a dialog for issuing an additional set of WIC benefits to one participant, or for replacing
' sets the participant still holds. The constructor decides which of the two options applies,
' explains why a new set is refused, and fills a grid with one row per distinct first/last use
' date pair among the outstanding sets. OK runs Verify, then SaveData, which calls CheckProcess to
' add or replace sets and may save a note. If issuances were produced, OK then prints address
' labels, captures a signature and prints direct-ship orders. The agency and clinic IDs used by
' CheckProcess are filled in the Load handler.
Imports WIC.Common.FoodPackage
Imports DRALENIA.BPDS.Windows.Forms.Form
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports Infragistics.Win.UltraWinSchedule
Imports WIC.ServiceAgents
Imports WIC.Participant
Imports WIC.FoodInstruments
Imports WIC.Common
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.LocalCache
Imports WIC.Utilities
Imports WIC.Utilities.Mapping


Partial Public Class frmCheckSetMgmt

	'#Region "Class Constants"
	Dim mStateWicId As String
	Private Const QTR As Decimal = 0.25D
	Private Const HALF As Decimal = 0.5D
	Private Const THREEQTR As Decimal = 0.75D
	Private mCertEndDate As Date
    Private mIsValidCert As Boolean
	Dim mFirstUseDate As Date
	Dim mLastUseDate As Date
	Private mHouseholdId As String
	Private mResourceManager As New ResourceManager
	''' <summary>
	''' Compared against Asc(e.KeyChar) in the KeyPress handler; Visual Basic converts this string
	''' to a number for that comparison, so a carriage return (code 13) counts as Enter.
	''' </summary>
	Private Const EnterKey As String = "13"
	''' <summary>
	''' These descriptions, together with the category constants below, are searched for in the
	''' local reference dictionary by GetNoteTypeSubjectValues to find the type and subject codes of
	''' the replacement note.
	''' </summary>
	Private Const GeneralNotesType As String = "General Note"
	Private Const GeneralNotesText As String = "Benefits Replaced"
	Private Const NotesSubjectCategory As String = "NOTESUBJECT"
	Private Const NotesTypeCategory As String = "NOTETYPE"

	' Message Constants
	Private Const NoPermissionToAdd As String = "add Food Prescription."
	Private Const NoPermissionToEdit As String = "edit Food Prescription."

	''' <summary>
	''' Gates the checkbox toggle in dgChecks_Click, which clears it after every click on a
	''' non-empty grid.
	''' </summary>
	Private mAfterCurrentCellChanged As Boolean
	''' <summary>
	''' One entry per distinct first/last use date pair. It is the grid's data source, so row index
	''' i in the grid is read as item i of this list by SelectedFoodInstrumentSets and the mouse
	''' handlers.
	''' </summary>
	Private mUniqueSets As New FoodInstrumentSetListItems
	'#End Region

	'#Region "Class Variables"
	Private mParticipant As WIC.Participant.Participant
	''' <summary>
	''' Result of AddSets or ReplaceSets. Empty or Nothing means nothing was issued, which skips the
	''' note, the labels, the signature and the printing.
	''' </summary>
	Private mFoodInstrumentIssuanceList As FoodInstrumentIssuanceList
	Private mProrateErrorOccured As Boolean = False
	Private mReplaceOnly As Boolean = False
	''' <summary>
	''' Note type code, defaulting to 1. It is overwritten only when exactly one reference entry
	''' matches the general note type.
	''' </summary>
	Private mGeneralNoteTypeVal As Int16 = 1
	''' <summary>
	''' Stays Nothing unless exactly one subject entry matches; SaveNote then leaves the note's
	''' subject and system-note flag unset.
	''' </summary>
	Private mGeneralNoteSubjectVal As String = Nothing
	''' <summary>
	''' Set by DetermineBenefitsPeriod in the constructor. Its PrintedFDTU, FDTU and LDTU feed the
	''' add-set labels and AddSets in SaveData.
	''' </summary>
	Private fiSetInfo As FISetInfo
    ''' <summary>
    ''' Cleared when the constructor finds no certification end date, or when neither add nor
    ''' replace is possible; exposed through LoadFormOK.
    ''' </summary>
    Private mLoadFormOK As Boolean = True

	'#End Region
	Private mAgencyID As String
    Private mClinicID As String


    ''' <summary>
    ''' Builds the whole initial state: certification data, add-set eligibility, replace-set
    ''' eligibility, default radio choice and the grid of outstanding sets. Any refusal is shown as
    ''' a message box and recorded in mLoadFormOK; the form is still constructed.
    ''' </summary>
    Public Sub New(ByVal participant As WIC.Participant.Participant)
		' This call is required by the Windows Form Designer.
		InitializeComponent()
		' Add any initialization after the InitializeComponent() call.
		mParticipant = participant

		Dim mResource As New ResourceManager
		Dim outstandingSetList As New FoodInstrumentSetListItems
		Dim issuedOK As Boolean
		Dim filters As Filters
		Dim addSetBenefitsAlreadyIssued As Boolean
		Dim prescriptionChanged As Boolean
        Dim clinicProcess As CheckProcess
		Dim isValidBenefitsPeriod As Boolean
		Dim issuanceList As MemberIssuanceList
		Dim memberissuance As MemberIssuance
        Dim invalidBenefitReason As CheckProcess.InvalidBenefitReason

		Me.Icon = mResource.GetIcon(4137D)
		addSetBenefitsAlreadyIssued = False
		Me.HouseholdId = mParticipant.Member.HouseholdId
		Me.StateWicId = mParticipant.Member.StateWicId
		If Not mParticipant.Certification Is Nothing Then
            Me.IsValidCert = mParticipant.Certification.IsValid
			Me.CertEndDate = mParticipant.Certification.EndDate
            ' A certification whose AddSetId is above zero already has an additional set, so the
            ' eligibility check through CheckProcess below is skipped entirely.
            If Instance.ParticipantServicesAgent.GetCertification(mParticipant.Certification.CertificationId).AddSetId > 0 Then
				addSetBenefitsAlreadyIssued = True
			End If
		End If
		'Populate the form
		If Me.CertEndDate = #12:00:00 AM# Then
			MsgBox("A set of benefits can not be added or replaced for this participant.", MsgBoxStyle.Critical, Me.Text)
			mLoadFormOK = False
		End If
		'Disable the Generate Address Label until the Mailing Benefits is checked
		chkGenMailingLabel.Enabled = False
		prescriptionChanged = False
		clinicProcess = Nothing
		isValidBenefitsPeriod = False
        invalidBenefitReason = Nothing
		issuedOK = False
		' Eligibility uses only the first member returned for the household and state WIC ID.
		' DetermineBenefitsPeriod fills fiSetInfo from the certification start date, and
		' IsValidBenefitsPeriod then reports why regular issuance is not possible.
		If Not addSetBenefitsAlreadyIssued Then
			clinicProcess = New CheckProcess(Me.mClinicID, Me.mAgencyID)
			issuanceList = clinicProcess.GetOnsiteMemberInfo(Me.HouseholdId, Me.StateWicId)
			If issuanceList.Count > 0 Then
                memberissuance = issuanceList.Item(0)
                clinicProcess.LoadParticipantIssuanceInfo(memberissuance)
				fiSetInfo = clinicProcess.DetermineBenefitsPeriod(memberissuance, memberissuance.CertStartDate, True)
                invalidBenefitReason = clinicProcess.IsValidBenefitsPeriod(memberissuance, False)
                ' Only the "all benefits already issued" reason can make an additional set
                ' possible. The formula reason marks a prescription problem, and every other
                ' result, including no reason at all, is treated as benefits still available
                ' through regular issuance.
                Select Case invalidBenefitReason
                    Case CheckProcess.InvalidBenefitReason.ibrAllBenefitsAlreadyIssued
                        ' Even when all benefits are issued, a terminated member or an expected
                        ' FDTU after the certification end date leaves issuedOK False. For
                        ' example, a PrintedFDTU of 06/15 against a certification ending 06/01
                        ' blocks the add.
                        If (mParticipant.Member.IsTerminated) OrElse (fiSetInfo.PrintedFDTU > CertEndDate) Then
                            Exit Select
                        End If
                        issuedOK = True
                    Case CheckProcess.InvalidBenefitReason.ibrInfantGettingMoreThanMaxFormula
                        prescriptionChanged = True
                    Case Else
                        isValidBenefitsPeriod = True
                End Select
            End If
            clinicProcess = Nothing
        End If
		'Issued OK means that all benefits have been issued. The participant is eligible for set of checks.

        'MIR 3661 when checks are still available, change the label info
        Dim invalidReasonText As String
        invalidReasonText = ""
        ' When an additional set is allowed, its dates are shown and LDTU is loaded into the date
        ' control that SaveData later passes to AddSets. Otherwise the date and package-size
        ' controls are hidden and a reason label replaces them.
        If issuedOK Then
            radAddSet.Enabled = True
            lblFDTU.Text = fiSetInfo.PrintedFDTU.ToString("MM/dd/yyyy")
            lblFDTU.ForeColor = SystemColors.Highlight
            uccLDTU.Value = fiSetInfo.LDTU
        Else
            radAddSet.Enabled = False
            lblFDTU.Text = ""
            lblFDTU.ForeColor = SystemColors.Highlight
            uccLDTU.Value = DBNull.Value
            lblFirstDateToUseText.Visible = False
            lblFDTU.Visible = False
            lblLastDateToUse.Visible = False
            uccLDTU.Visible = False
            grpPackageSize.Visible = False

            lblStillHaveBenefits.Visible = True

            'def 4080, message with reason
            If mParticipant.Member.IsTerminated Then
                lblStillHaveBenefits.ForeColor = Color.Red
                invalidReasonText &= "the certification has been terminated."

            ElseIf prescriptionChanged Then
                lblStillHaveBenefits.ForeColor = Color.Blue
                invalidReasonText &= "she is breastfeeding an infant older than 6 months who is receiving more than the maximum amount of formula."

            ElseIf isValidBenefitsPeriod Then
                lblStillHaveBenefits.ForeColor = Color.Blue
                invalidReasonText &= "valid benefits are still available for the participant through Issue Benefits."

            ElseIf addSetBenefitsAlreadyIssued Then
                lblStillHaveBenefits.ForeColor = Color.Red
                invalidReasonText &= "an additional set has already been issued to this participant."

            ElseIf fiSetInfo.PrintedFDTU > CertEndDate Then
                lblStillHaveBenefits.ForeColor = Color.Red
                invalidReasonText &= "the Expected FDTU of the additional set is past the Certification End Date."

            Else
                lblStillHaveBenefits.ForeColor = Color.Red
                invalidReasonText &= "of an unknown reason."

            End If
            lblStillHaveBenefits.Text = "An additional set of benefits cannot be issued to this participant because " & invalidReasonText
        End If

        ' Only sets still outstanding as of today are candidates for replacement.
        outstandingSetList = Instance.FoodInstrumentServiceAgent.GetOutstandingSets(Me.mStateWicId, Date.Today, True)

        filters = New Filters
        ' Sets whose DeliverySystemType is "E" are removed, so they never count toward enabling
        ' Replace and never appear in the grid.
        filters.Add(New Filter("DeliverySystemType", OperatorType.NotEqual, "E"), ComparerType.And)
        outstandingSetList = CType(outstandingSetList.Search(filters), FoodInstrumentSetListItems)

		If outstandingSetList.Count > 0 Then
			'We decided not to check for pending terminations at this time. It is better to leave it to BPDS, who is holding the data.
			radReplaceSet.Enabled = True
		Else
			radReplaceSet.Enabled = False
		End If

		' Replace is preferred as the default whenever both options are available. With neither
		' available, the form reports the reason and is marked as not loaded.
		If radReplaceSet.Enabled Then
			radReplaceSet.Checked = True
			radAddSet.Checked = False
		ElseIf radAddSet.Enabled Then
			radReplaceSet.Checked = False
			radAddSet.Checked = True
		Else
			MsgBox("A set of benefits cannot be added or replaced for this participant. Currently there are no outstanding benefits to replace and " & invalidReasonText, MsgBoxStyle.Critical, Me.Text)
            mLoadFormOK = False
        End If

		AddColumnsToGrid()

		'refine the list to show only one record for each available FDTU
		'sort the list
		outstandingSetList.Sort("FirstUseDate", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

		Dim fdtu As Date
		Dim ldtu As Date
		Dim mUniqueSet As FoodInstrumentSetListItem
		For Each mUniqueSet In outstandingSetList
			' fdtu and ldtu start at the default Date, so the first item is always kept. Later
			' items are kept only when either date differs from the last kept item. For example,
			' three sets dated 03/01–03/31 followed by one dated 04/01–04/30 produce two rows. The
			' FDTU and LDTU strings bound to the grid columns are formatted here.
			If mUniqueSet.FirstUseDate <> fdtu OrElse mUniqueSet.LastUseDate <> ldtu Then
				mUniqueSet.FDTU = mUniqueSet.FirstUseDate.ToString("MM/dd/yyyy")
				mUniqueSet.LDTU = mUniqueSet.LastUseDate.ToString("MM/dd/yyyy")
				mUniqueSets.Add(mUniqueSet)
				fdtu = mUniqueSet.FirstUseDate
				ldtu = mUniqueSet.LastUseDate
			End If
		Next
		'gives the participant's outstanding benefit a proper format of participation month/year
		Dim participationValue As String
		Dim setItem As FoodInstrumentSetListItem
		If Not mUniqueSets Is Nothing Then
			For Each setItem In mUniqueSets
				participationValue = setItem.ParticipationDate
				If participationValue <> "" Then
					' ParticipationDate arrives as year followed by month. "202403" becomes "03" &
					' "/" & "2024" = "03/2024". A one-digit month such as "20243" gives "3/2024",
					' and the length check below pads it to "03/2024".
					participationValue = participationValue.Substring(4, participationValue.Length - 4) _
						& "/" _
						& participationValue.Substring(0, 4)
					If participationValue.Length < 7 Then
						participationValue = "0" & participationValue
					End If
				End If
				setItem.ParticipationDate = participationValue
			Next
			' A fresh BindingContext gives the grid its own binding manager for mUniqueSets,
			' separate from the form's.
			dgChecks.BindingContext = New System.Windows.Forms.BindingContext
			dgChecks.DataSource = mUniqueSets
		End If
		'By default the radFull when it is selected package size '1' should be default and '12' months should be default displayed
		radFull.Checked = True
		'Added to disable the last date to use when Replace Set is Selected
		uccLDTU.Enabled = False

		'Add Edit Food Prescription Button switch
		Me.ToggleAddEditFoodPrescription()

		' The prescription button stays enabled only when an additional set is allowed and the
		' certification end date is already before today; ToggleAddEditFoodPrescription has just
		' set its caption.
		If (issuedOK = True And Me.CertEndDate < Today) Then
			btnAddEditFoodPrescription.Enabled = True
		Else
			btnAddEditFoodPrescription.Enabled = False
		End If
	End Sub

    '#Region "Properties and Variables"
    Public Property Participant() As WIC.Participant.Participant
        Get
            Participant = mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property
    Public Property HouseholdId() As String
        Get
            HouseholdId = mHouseholdId
        End Get
        Set(ByVal Value As String)
            mHouseholdId = Value
        End Set
    End Property
    Public Property StateWicId() As String
        Get
            StateWicId = mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property
    Public Property CertEndDate() As Date
        Get
            CertEndDate = mCertEndDate
        End Get
        Set(ByVal Value As Date)
            mCertEndDate = Value
        End Set
    End Property
    Public Property IsValidCert() As Boolean
        Get
            IsValidCert = mIsValidCert
        End Get
        Set(ByVal Value As Boolean)
            mIsValidCert = Value
        End Set
    End Property
    Public Property LoadFormOK() As Boolean
        Get
            LoadFormOK = mLoadFormOK
        End Get
        Set(ByVal Value As Boolean)
            mLoadFormOK = Value
        End Set
    End Property

    ''' <summary>
    ''' Builds sets that carry only the IDs of the checked rows. It reads the checkbox in column 0
    ''' of grid row i and pairs it with mUniqueSets item i, so it assumes the grid rows are in list
    ''' order. SaveData passes the result to the service agent to load the full sets.
    ''' </summary>
    Public ReadOnly Property SelectedFoodInstrumentSets() As FoodInstrumentSets
        Get
            Dim arrayList As New FoodInstrumentSets
            Dim selectedUniqueSet As FoodInstrumentSet
            Dim index As Integer = 0
            For index = 0 To mUniqueSets.Count - 1
                If CBool(dgChecks(index, 0)) Then
                    selectedUniqueSet = New FoodInstrumentSet
                    selectedUniqueSet.FoodInstrumentSetID = Me.mUniqueSets.Item(index).FoodInstrumentSetId
                    arrayList.Add(selectedUniqueSet)
                End If
            Next
            Return arrayList
        End Get
    End Property
    Public Property LastUseDate() As Date
        Get
            ' Returns only the date part, dropping any time of day stored in the field.
            LastUseDate = mLastUseDate.Date
        End Get
        Set(ByVal Value As Date)
            mLastUseDate = Value
        End Set
    End Property
    Public WriteOnly Property ReplaceOnly() As Boolean
        Set(ByVal Value As Boolean)
            mReplaceOnly = Value
        End Set
    End Property
    Public WriteOnly Property HelpProvider() As String
        Set(ByVal Value As String)
            Me.HelpProvider1.SetHelpKeyword(Me, Value)
        End Set
    End Property
    Public WriteOnly Property HelpNameSpace() As String
        Set(ByVal Value As String)
            ' The value is a path relative to the application's base directory, for example a help
            ' file one folder up.
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & Value
        End Set
    End Property

    '#End Region

    Private Sub dgChecks_MouseUp(ByVal sender As Object, _
  ByVal e As System.Windows.Forms.MouseEventArgs) Handles dgChecks.MouseUp
        ' Static, so the value persists across calls for this handler. The first qualifying click
        ' only clears the flag; every later click in column 0 flips IsSelected on the clicked row.
        Static sFlag As Boolean = True
        Me.Cursor = Cursors.WaitCursor
        Dim dataGridCell As System.Windows.Forms.DataGridCell = Me.dgChecks.CurrentCell
        Dim rowidx As Integer
        If dataGridCell.ColumnNumber = 0 And dgChecks.CurrentCell.RowNumber >= 0 Then
            rowidx = dgChecks.CurrentCell.RowNumber

            ' Clearing and rebinding the data source makes the grid redraw from mUniqueSets after
            ' IsSelected changes; the row is then reselected so the highlight stays on the clicked
            ' row.
            dgChecks.DataSource = Nothing

            If Not sFlag Then
                mUniqueSets(rowidx).IsSelected = Not mUniqueSets(rowidx).IsSelected
            Else
                sFlag = False
            End If

            dgChecks.DataSource = mUniqueSets
            dgChecks.Select(rowidx)

        End If
        Me.Cursor = Cursors.Default
    End Sub
    Private Sub frmCheckSetMgmt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Agency and clinic IDs come from the logged-in staff member's location and are used by
        ' every CheckProcess created in SaveData and btnOK_Click.
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"
        mAgencyID = ApplicationManager.CurrentStaffMember.Location.AgencyId
        mClinicID = ApplicationManager.CurrentStaffMember.Location.ClinicId
	End Sub
	''' <summary>
	''' Adding a set uses the computed dates and the chosen package size. The grid is disabled
	''' because no existing set is picked.
	''' </summary>
	Private Sub rdoAdd_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radAddSet.CheckedChanged
		'Checks the package size and the last use date
		If radAddSet.Checked Then
			dgChecks.Enabled = False
			uccLDTU.Enabled = False
			radFull.Enabled = True
            rad34.Enabled = True
            rad12.Enabled = True
			rad14.Enabled = True
		End If
	End Sub
    ''' <summary>
    ''' Replacing works from sets selected in the grid, so package-size choices are disabled. The
    ''' last use date stays disabled under both options.
    ''' </summary>
    Private Sub rdoReplace_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radReplaceSet.CheckedChanged
        'Checks the package size and the last use date
        If radReplaceSet.Checked Then
            uccLDTU.Enabled = False
            radFull.Enabled = False
            rad34.Enabled = False
            rad12.Enabled = False
            rad14.Enabled = False
            dgChecks.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' btnOK_Click prints address labels only when both boxes are checked. Disabling the label box
    ''' therefore stops new label requests, but it does not clear its check.
    ''' </summary>
    Private Sub chkMailingChecks_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMailingChecks.CheckedChanged
		'Disable or Enable the Generate Address Label checkbox based upon the value of the Mailing Benefits.
		'Enabled Generate Address Label only when Mailing Benefits is checked.
		If chkMailingChecks.Checked Then
			chkGenMailingLabel.Enabled = True
		Else
			chkGenMailingLabel.Enabled = False
		End If
	End Sub

	Private Sub btnAddFoodPrescription_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEditFoodPrescription.Click

		Dim frm As WIC.Windows.FoodInstruments.frmFoodPrescription2

		Me.Cursor = Cursors.WaitCursor

		Try
			' The mode is read from the caption set by ToggleAddEditFoodPrescription, so the two
			' caption strings must match exactly, including the ampersand.
			If btnAddEditFoodPrescription.Text = "&Add Food Prescription" Then

				'must have permissions

                If Not (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.FoodPrescription) Or _
                   ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWrite, FeatureTypeEnum.FoodPrescription)) Then

                    ' Both add and edit require Write or ReadWrite permission on food
                    ' prescriptions. Resource string 5001 carries a #MSG# placeholder that is
                    ' filled with the action being refused.
                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", NoPermissionToAdd), MsgBoxStyle.Exclamation, Me.Text)

                Else

                    Dim newPrescription As New FoodPrescription

                    'Initialize new PX w/default values
                    newPrescription.PrescriptionDate = Today

                    ' A new prescription dated today is edited in the prescription dialog. On OK,
                    ' the participant's prescriptions are reloaded, and then the participant
                    ' object is replaced with the one the dialog holds.
                    frm = New frmFoodPrescription2(False, mParticipant, newPrescription, True, False, False)
                    If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                        If Not frm.FoodPrescription Is Nothing Then
                            Participant.FoodPrescriptions = Instance.FoodInstrumentServiceAgent.GetFoodPrescriptions( _
                                Participant.StateWicId, Today, Participant.Member.DateOfBirth)
                            Participant = frm.Participant
                        End If
                    End If
                    'Close and dispose of Modal Form Object
                    frm.Dispose()
                End If
			Else

                'must have permissions

                If Not (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Write, FeatureTypeEnum.FoodPrescription) Or _
                   ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.ReadWrite, FeatureTypeEnum.FoodPrescription)) Then

                    MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", NoPermissionToEdit), MsgBoxStyle.Exclamation, Me.Text)

                Else

                    Dim prescription As New FoodPrescription
                    For Each prescription In Me.Participant.FoodPrescriptions
                        If prescription.PrescriptionDate = Date.Today Then
                            Exit For
                        End If
                    Next

                    'Open the Food Prescription form to edit the Food Prescription
                    If Not prescription Is Nothing Then
                        ' Edits the prescription found by the loop above. The Edit caption is only
                        ' set when a prescription dated today exists, so the loop normally stops
                        ' on it.
                        frm = New frmFoodPrescription2(False, mParticipant, prescription, False, False, False)
                        If frm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                            Participant.FoodPrescriptions = Instance.FoodInstrumentServiceAgent.GetFoodPrescriptions(Participant.StateWicId, _
                                Today, Participant.Member.DateOfBirth)
                        End If
                        'Close and dispose of Modal Form Object
                        frm.Dispose()
                    Else
                        MsgBox("Food Prescription with an Effective Date of today could not be found.", MsgBoxStyle.Critical, Me.Text)
                    End If
                End If

			End If

			'Add Edit Food Prescription Button switch
			Me.ToggleAddEditFoodPrescription()

		Catch ex As Exception
			Me.HandleException(ex, Me.Text)
		Finally
			Me.Cursor = Cursors.Default
		End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Verify throws FormVerificationException when Replace is chosen with no rows checked.
            ' The Catch below handles it, so SaveData and everything after it are skipped and the
            ' form stays open.
            Verify()
            SaveData()

            ' Labels, signature capture and printing run only when SaveData produced issuances. If
            ' it produced none, the form stays open without a result.
            If Not mFoodInstrumentIssuanceList Is Nothing AndAlso mFoodInstrumentIssuanceList.Count > 0 Then

                Dim clinicProcess As New CheckProcess(mClinicID, mAgencyID)

                If chkMailingChecks.Checked And chkGenMailingLabel.Checked Then
                    clinicProcess.GenerateAddressLabels(Me.HouseholdId, False)
                End If
                'Prompt to capture signature for the food instrument issuances
                'and save it to the database
                Dim frm_Signature As New frmCaptureSignature
                frm_Signature.FoodInstrumentIssuanceList = mFoodInstrumentIssuanceList
                frm_Signature.StateWicId = mStateWicId

                Dim dlgResult As DialogResult

                ' The signature dialog's result does not change what follows: printing and closing
                ' with OK happen either way.
                dlgResult = frm_Signature.ShowDialog()
                frm_Signature.Dispose()

                If dlgResult = System.Windows.Forms.DialogResult.OK Then

                Else

                End If

                ' Direct-ship orders and receipts are printed for the same issuances before the
                ' dialog result is set to OK, which closes the modal form.
                clinicProcess.PrintDirectShipOrdersAndReceipts(mFoodInstrumentIssuanceList)
                DialogResult = System.Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
            ' An error whose message mentions a missing file is still reported, but the form then
            ' closes with OK because the sets were already saved by that point.
            If ex.Message.Contains("file could not be found") Then
                DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Finally
            Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dgChecks_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dgChecks.Click
        Try
            ' The checkbox in column 0 is flipped only when mAfterCurrentCellChanged is set and
            ' the hit test lands on a data cell in that column within the bound row count. The
            ' flag is cleared afterwards either way, so each toggle needs it to be set again.
            If dgChecks.VisibleRowCount > 0 Then
                dgChecks.Select(dgChecks.CurrentCell.RowNumber)
                Dim columnNum As Integer = 0
                Dim loc As Point = dgChecks.PointToClient(Control.MousePosition)
                Dim hti As System.Windows.Forms.DataGrid.HitTestInfo = dgChecks.HitTest(loc)
                Dim bmg As BindingManagerBase = Me.BindingContext(dgChecks.DataSource, dgChecks.DataMember)
                If mAfterCurrentCellChanged Then
                    If hti.Row < bmg.Count Then
                        If hti.Type = System.Windows.Forms.DataGrid.HitTestType.Cell Then
                            If hti.Column = columnNum Then
                                dgChecks(hti.Row, columnNum) = Not CBool(dgChecks(hti.Row, columnNum))
                            End If
                        End If
                    End If
                End If
                mAfterCurrentCellChanged = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub


    Private Sub frmCheckSetMgmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress
        ' Pressing Enter anywhere on the form runs the same path as clicking OK, including
        ' verification and saving.
        If Asc(e.KeyChar) = EnterKey Then
            btnOK_Click(sender, e)

        End If
    End Sub
    ''' <summary>
    ''' Sets the caption to Add by default and to Edit as soon as any of the participant's
    ''' prescriptions is dated today. btnAddFoodPrescription_Click relies on these exact captions to
    ''' choose between adding and editing.
    ''' </summary>
    Private Sub ToggleAddEditFoodPrescription()
        btnAddEditFoodPrescription.Text = "&Add Food Prescription"

        Dim pres As FoodPrescription
        For Each pres In Me.Participant.FoodPrescriptions
            If pres.PrescriptionDate = Today Then
                btnAddEditFoodPrescription.Text = "&Edit Food Prescription"
                Exit Sub
            End If
        Next
    End Sub
    Private Sub AddColumnsToGrid()
        Dim TableStyle As DataGridTableStyle = New DataGridTableStyle
        TableStyle.RowHeadersVisible = True
        ' DataGrid applies a table style to a list source only when MappingName equals the list's
        ' type name, so this must stay in step with the type of mUniqueSets.
        TableStyle.MappingName = "FoodInstrumentSetListItems"
        TableStyle.ReadOnly = False
        TableStyle.RowHeadersVisible = False
        ' Then, add the columns to the style you created

        WIC.Windows.Common.GuiUtils.AddCheckboxColumnToTableStyle(TableStyle, "IsSelected", "Select", 75, False)

        ' AddColumnToTableStyle is a custom function.
        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(TableStyle, "FDTU", "Actual First Date to Use", 100, "", HorizontalAlignment.Left, False)

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(TableStyle, "LDTU", "Last Date To Use", 100, "", HorizontalAlignment.Left, False)

        WIC.Windows.Common.GuiUtils.AddColumnToTableStyle(TableStyle, "ParticipationDate", "Participation Month/Year", 150, "", HorizontalAlignment.Left, False)

        ' Columns are added in this order, which makes the IsSelected checkbox column 0.
        ' SelectedFoodInstrumentSets and both grid mouse handlers read that column.
        TableStyle.AllowSorting = True
        dgChecks.TableStyles.Add(TableStyle)
        dgChecks.AllowNavigation = False
    End Sub
    ''' <summary>
    ''' Package size codes: full is "0", three-quarters "1", half "2", quarter "3". With no size
    ''' chosen the code stays empty. The code is only used by AddSets.
    ''' </summary>
    Private Sub SaveData()
        Dim pkSizeCde As String = ""
        'Get the right package size 
        If rad12.Checked = True Then
            pkSizeCde = "2"
        ElseIf radFull.Checked Then
            pkSizeCde = "0"
        ElseIf rad34.Checked Then
            pkSizeCde = "1"
        ElseIf rad14.Checked Then
            pkSizeCde = "3"
        End If

        'If adding new sets, the first usedate and the last use date are calculated with the first useage calculation algorithms
        'displayed on the form. The user will not be allowed to change these dates manually.
        'If replacing sets the old sets will be hared deleted and the new ones will be written in their place. The old ones will not
        'have first and last use date because they have not been used. The new sets will have the dates the user selected as their first 
        'and last use dates. If replacing these dates will not be processed by the prorate algorithm except just writing the first and 
        'the last us date into the database.
        'If replacing, the user will slect a food instrument set from the list of sets.
        Dim clinicProcess As New CheckProcess(mClinicID, mAgencyID)
        ' The issuance type is looked up from the participant's own agency and clinic, which may
        ' differ from the staff member's location used to create the CheckProcess.
        clinicProcess.IssuanceType = clinicProcess.GetIssuanceTypeFromServiceSite(mParticipant.Member.AgencyId, mParticipant.Member.ClinicId)
        ' Each branch also requires its radio to be enabled, so a default check on a disabled
        ' option issues nothing and leaves mFoodInstrumentIssuanceList unchanged.
        If radAddSet.Enabled AndAlso radAddSet.Checked Then
            clinicProcess.Mailed = chkMailingChecks.Checked
            mFoodInstrumentIssuanceList = clinicProcess.AddSets(mParticipant, fiSetInfo.PrintedFDTU, fiSetInfo.FDTU, CDate(uccLDTU.Value), pkSizeCde)
        ElseIf radReplaceSet.Enabled AndAlso radReplaceSet.Checked Then
            Dim fiSets As New FoodInstrumentSets
            ' The grid holds only set IDs, so the full sets are loaded before ReplaceSets, which
            ' is given the Replace reprint reason.
            fiSets = Instance.FoodInstrumentServiceAgent.GetFoodInstrumentSets(Me.SelectedFoodInstrumentSets)
            clinicProcess.Mailed = chkMailingChecks.Checked
            clinicProcess.BenefitsReprintReason = BenefitsRePrintReasonEnum.Replace
            mFoodInstrumentIssuanceList = clinicProcess.ReplaceSets(Participant, fiSets)
            ' When mailing is checked, every set in every returned issuance is marked mailed with
            ' "Y". The mark is set on the in-memory objects that are later passed to signature
            ' capture and printing.
            If chkMailingChecks.Checked Then
                For Each fii As FoodInstrumentIssuance In mFoodInstrumentIssuanceList
                    For Each fis As FoodInstrumentSet In fii.FoodInstrumentSets
                        fis.Mailed = "Y"
                    Next
                Next
            End If
        End If

        ' A note is written only after something was issued.
        If Not ((mFoodInstrumentIssuanceList Is Nothing) OrElse (mFoodInstrumentIssuanceList.Count <= 0)) Then
            SaveNote()
        End If
    End Sub
    'Saves note text entered in note.text
    Private Sub SaveNote()
        'Gets the necessary values
        GetNoteTypeSubjectValues()

        'Saves it to health notes table
        If tbNote.Text.Trim.Length > 0 Then
            Dim note As New HealthNote
            note.StateWicId = Me.mStateWicId

            'MIR 3304; Don't wrap text; BPDS will do this.
            note.Text = tbNote.Text.Replace(Chr(13) & Chr(10), "" & Chr(10))

            ' The type code falls back to 1 when the reference lookup did not find exactly one
            ' match. The subject and system-note flag are assigned only when a subject was found.
            note.TypeCode = CStr(mGeneralNoteTypeVal)
            If Not mGeneralNoteSubjectVal Is Nothing Then
                note.NoteSubjectID = mGeneralNoteSubjectVal
                note.IsSystemNote = False
            End If
            note.ApplicationAreaCode = "9"
            note.UpdateRecordCode = "N"
            note.CreateUserId = System.Threading.Thread.CurrentPrincipal.Identity.Name
            note.CreateDate = Now
            '10661 Note visibility to other clinics
            note.IsProtected = False

            Instance.ParticipantServicesAgent.SaveHealthNote(note)
        End If


    End Sub

    'Gets the subject and type values we need for saving a note
    Private Sub GetNoteTypeSubjectValues()

        Dim refData As New LocalReferenceData
        Dim items As New ReferenceDictionaryItems
        Dim rdiNoteType As New ReferenceDictionaryItems
        Dim rdiNoteSubject As New ReferenceDictionaryItems
        Dim filters As New Filters

        Try
            ' Both lookups search one load of the local reference dictionary. Any exception is
            ' reported and swallowed, leaving the previous type and subject values in place.
            refData.GetData(LocalReferenceData.TableEnum.ReferenceDictionary, ReferenceDictionaryItemMapping.GetMappings(), items, Nothing, False)

            filters.Add(New Filter("CATEGORY", OperatorType.Equal, NotesTypeCategory), ComparerType.And)
            filters.Add(New Filter("DESCRIPTION", OperatorType.Equal, GeneralNotesType), ComparerType.And)
            rdiNoteType = items.Search(filters)
            If rdiNoteType.Count > 0 Then
                ' A lookup that finds zero or several matching entries is ignored, so only an
                ' unambiguous match replaces the default.
                If rdiNoteType.Count = 1 Then
                    mGeneralNoteTypeVal = CShort(rdiNoteType.Item(0).ExternalId)
                End If
            End If

            'Calculate the subject column
            filters = Nothing
            filters = New Filters
            filters.Add(New Filter("CATEGORY", OperatorType.Equal, NotesSubjectCategory), ComparerType.And)
            filters.Add(New Filter("DESCRIPTION", OperatorType.Equal, GeneralNotesText), ComparerType.And)
            rdiNoteSubject = items.Search(filters)
            If rdiNoteSubject.Count > 0 Then
                If rdiNoteSubject.Count = 1 Then
                    mGeneralNoteSubjectVal = rdiNoteSubject.Item(0).ExternalId()
                End If
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            refData = Nothing
            items = Nothing
            rdiNoteType = Nothing
            rdiNoteSubject = Nothing
            filters = Nothing
        End Try


    End Sub

    'Verifies if field if filled and data is correct
    Private Sub Verify()
        Dim rules As New Rules

        'Make sure that a selection is made from the list of available checks
        If Me.radReplaceSet.Checked Then
            ' The check applies only when Replace is selected. It collects an error rule and
            ' throws at the end, before SaveData can run.
            If Me.SelectedFoodInstrumentSets.Count = 0 Then
                rules.Add(New Rule(Rule.LevelTypeEnum.Error, _
                  "At least one set of benefits must be selected.", _
                  "", Me.dgChecks.Tag))
            End If

        End If

        If rules.Count > 0 Then
            Throw New FormVerificationException(rules)

        End If

    End Sub

End Class
