' Collects one blood measurement for the participant set through the properties and saves it:
' hemoglobin, hematocrit, lead and EP values, or a delayed flag, or a reason the blood was not
' collected. On load, Initialize clears the controls and binds the reason list, OnFormLoad sets
' the title, the date and whether the delayed box is visible, and EnableDisableFields decides
' which inputs can be used. Every text, focus, check box, date and reason change runs
' EnableDisableFields again, so entered values, the delayed flag and a reason exclude one another.
' OK runs Verify, which throws FormVerificationException on any broken rule, and then
' OnOkButtonClick, which copies the controls into mBloodwork, may require a health note, saves the
' record, adds it to the participant's list and updates certification history; risk factors and a
' staff task may then be recorded. Participant must be set before the form loads, because nearly
' every method reads it.
Imports WIC.LocalCache
Imports WIC.ServiceAgents
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Common.Enums
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Windows
Imports WIC.Windows
Imports WIC.Windows.Common

Public Class frmAddBloodwork

#Region "Declarations"

    ''' <summary>
    ''' Record built from the controls and then replaced by the instance the save returns.
    ''' GetControlValues creates it when the caller left it Nothing. EnableDisableFields also reads
    ''' its ResultDate and CertStartDate for the edit-mode and certification checks.
    ''' </summary>
    Protected mBloodwork As WIC.Participant.Bloodwork
    ''' <summary>
    ''' Filled by GetControlsForEdit. It starts as an empty instance, so the Nothing check in
    ''' EnableDisableFields passes even if GetControlsForEdit has never run.
    ''' </summary>
    Protected mBloodworkForEdit As New WIC.Participant.Bloodwork
    ''' <summary>
    ''' Set to Nothing in the Closing handler, so no message or icon lookup can run after the form
    ''' starts closing.
    ''' </summary>
    Private mResourceManager As New WIC.Common.ResourceManager
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' In this form the flag is read only when deciding whether to copy the certification start
    ''' date onto the record.
    ''' </summary>
    Private mIsViewOnly As Boolean
    ''' <summary>
    ''' When true, the reason list and the delayed box can stay enabled for a record whose
    ''' CertStartDate equals the current certification's start date.
    ''' </summary>
    Private mIsCertificationInProcess As Boolean

    ''' <summary>
    ''' EnableDisableFields checks whether Me.Text contains "Edit", so a derived form whose title
    ''' contains that word turns on the edit-only rules for the delayed box.
    ''' </summary>
    Private Const FormTitle As String = "Add Blood Measurement"

    ''' <summary>
    ''' Verify treats these bounds as inclusive: hemoglobin 6 to 23.9, hematocrit 18 to 71.9. Its
    ''' lead and EP checks use the literals 1 and 999, which equal the lead and EP constants here.
    ''' </summary>
    Private Const MinimumLeadValue As Integer = 1
    Private Const MaximumLeadValue As Integer = 999
    Private Const MinimumEPValue As Integer = 1
    Private Const MaximumEPValue As Integer = 999
    Private Const MinimumHemoglobinValue As Decimal = 6
    Private Const MaximumHemoglobinValue As Decimal = 23.9
    Private Const MinimumHematocritValue As Decimal = 18
    Private Const MaximumHematocritValue As Decimal = 71.9
    Private Const EnterKey = "13"
#End Region

#Region "Properties"
    ''' <summary>
    ''' Participant entity for this object
    ''' </summary>
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
        End Set
    End Property

    ''' <summary>
    ''' Bloodwork entity for this object
    ''' </summary>
    Public Property Bloodwork() As WIC.Participant.Bloodwork
        Get
            Return mBloodwork
        End Get
        Set(ByVal Value As WIC.Participant.Bloodwork)
            mBloodwork = Value
        End Set
    End Property

    ''' <summary>
    ''' If true, controls will not be enabled.
    ''' </summary>
    Public Property IsViewOnly() As Boolean
        Get
            Return mIsViewOnly
        End Get
        Set(ByVal Value As Boolean)
            mIsViewOnly = Value
        End Set
    End Property

    Public Property CertificationInProcess() As Boolean
        Get
            Return mIsCertificationInProcess
        End Get
        Set(ByVal value As Boolean)
            mIsCertificationInProcess = value
        End Set
    End Property
#End Region

#Region "Methods"
    ''' <summary>
    ''' The Load handler calls this after Initialize, so an override sees cleared controls. The date
    ''' is set to Today after Initialize emptied it, so the form opens dated today. The delayed box
    ''' is shown only when the business rule allows delayed bloodwork.
    ''' </summary>
    Protected Overridable Sub OnFormLoad()
        Me.Text = FormTitle
        'Added check to allow delayed bloodwork based on business rule for breastfeeding. 17117
        ' If Breastfeeding is Single Affiliate, then apply business rule for breastfeeding.
        chkDelayedBloodwork.Visible = LocalCache.BusinessRules.GetAllowDelayBloodwork()
        chkDelayedBloodwork.Enabled = True
        'Since default to today's date
        uccMeasurementDate.Value = Today
    End Sub

    ''' <summary>
    ''' Runs only after Verify has passed. It sets DialogResult to OK only after a successful save
    ''' and to Cancel in every other outcome, and btnOK_Click reads that result afterward.
    ''' </summary>
    Protected Overridable Sub OnOkButtonClick()
        Dim okToSave As Boolean
        Dim okToCreateNote As Boolean
        'This section executes when the user saves a record.
        ClearHalo()
        'Set flags
        okToSave = True
        okToCreateNote = True

        ' When hemoglobin or hematocrit has text and the participant is under 6 months old on the
        ' measurement date, the user must confirm. Answering No ends the dialog with Cancel and
        ' nothing is saved.
        If (umeHemoglobin.Text.Trim.Length > 0) OrElse (umeHematocrit.Text.Trim.Length > 0) Then
            If WIC.Common.Utilities.GetAgeInMonths(mParticipant.Member.DateOfBirth, uccMeasurementDate.Value) < 6 Then
                If MessageBox.Show(mResourceManager.GetString(10696D), Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
                    okToSave = False
                End If
            End If
        End If
        'Get the control values
        Call GetControlValues()

        If okToSave Then
            '= True then create note and save record.
            If LocalCache.BusinessRules.RequiresBWNote Then
                If mBloodwork.IsDelayed OrElse mBloodwork.DoesBWExcpReasonReqNote Then
                    Dim frm As New WIC.Windows.Common.frmCreateHealthNote
                    With frm
                        .StateWicId = mBloodwork.StateWicId
                        .CurrentApplicationAreaCode = "3"
                        .NoteType = "1"
                        If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                            okToCreateNote = False
                        End If
                        ' A form shown with ShowDialog is not disposed when it closes, so it is
                        ' released here.
                        .Dispose()
                    End With
                End If
            End If
            If okToCreateNote Then
                ' The returned record replaces mBloodwork, so the participant's list receives the
                ' saved instance.
                mBloodwork = ServiceAgents.Instance.ParticipantServicesAgent.SaveBloodwork(mBloodwork)
                Participant.BloodworkItems.Add(mBloodwork)
                ' After this descending sort by ResultDate, index 0 is the latest measurement,
                ' which GetRecentBloodwork and the date rule depend on for the next entry.
                Participant.BloodworkItems.Sort("ResultDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending) ' Refresh the data list 
                Dim historyManager As New CertHistoryManager
                historyManager.UpdateCertHistory(mParticipant, CertStepType.BloodWork, WIC.Participant.CertificationStepTypeEnum.BloodWork, True)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Else
                Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            End If
        Else
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        End If
    End Sub

    ''' <summary>
    ''' Collects every rule broken by the inputs and throws FormVerificationException if there are
    ''' any. True is passed to ValidateMeasurementDate so date errors come back as a list instead of
    ''' being thrown, and they are merged with the field errors. When the record is not delayed,
    ''' hemoglobin and hematocrit count as entered only with more than one character, so a single
    ''' character such as a lone decimal point counts as empty. Lead and EP count as entered with
    ''' any text.
    ''' </summary>
    Protected Sub Verify()
        Dim lobjErrors As New Rules
        ClearHalo()

        lobjErrors.AddRange(ValidateMeasurementDate(True))
        If Not chkDelayedBloodwork.Checked Then
            ' Something must be given: a hemoglobin or hematocrit value, a lead or EP value, or a
            ' reason other than the blank first entry.
            If umeHemoglobin.Text.Trim.Length <= 1 And umeHematocrit.Text.Trim.Length <= 1 And umeLead.Text.Trim.Length = 0 And umeEP.Text.Trim.Length = 0 And cboNotCollectedReason.SelectedIndex = 0 And Not chkDelayedBloodwork.Checked Then
                lobjErrors.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(10116D).Replace("{Control Label}", "Measurement Date"), "", umeHemoglobin.Tag.ToString)
            End If
            If umeHemoglobin.Text.Trim.Length > 1 Then
                ' Val reads the leading number in the text. For example, "12.5" passes, while
                ' "24.0" fails because it is above 23.9.
                If Not (Val(umeHemoglobin.Text) >= MinimumHemoglobinValue And Val(umeHemoglobin.Text) <= MaximumHemoglobinValue) Then
                    lobjErrors.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(10117D), "", umeHemoglobin.Tag.ToString)
                End If
            End If
            If umeHematocrit.Text.Trim.Length > 1 Then
                If Not (Val(umeHematocrit.Text) >= MinimumHematocritValue And Val(umeHematocrit.Text) <= MaximumHematocritValue) Then
                    lobjErrors.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(10118D), "", umeHematocrit.Tag.ToString)
                End If
            End If
            If umeLead.Text.Trim.Length > 0 Then
                If Not (Val(umeLead.Text.Trim) >= 1 And Val(umeLead.Text.Trim) <= 999) Then
                    lobjErrors.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(10119D), "", umeLead.Tag.ToString)
                End If
            End If
            If umeEP.Text.Trim.Length > 0 Then
                If Not (Val(umeEP.Text.Trim) >= 1 And Val(umeEP.Text.Trim) <= 999) Then
                    lobjErrors.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(10120D), "", umeEP.Tag.ToString)
                End If
            End If
            ' Choosing a not-collected reason for a participant under 6 months old on the
            ' measurement date is a rule violation.
            If Not cboNotCollectedReason.SelectedIndex = 0 And WIC.Common.Utilities.GetAgeInMonths(mParticipant.Member.DateOfBirth, uccMeasurementDate.Value) < 6 Then
                lobjErrors.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(10695D), "", cboNotCollectedReason.Tag.ToString)
            End If
        Else
            ' For a delayed record, no value ranges are checked, since EnableDisableFields clears
            ' those fields. The only rule is the age limit, and it applies only while the delayed
            ' box is visible.
            If Me.chkDelayedBloodwork.Visible And WIC.Common.Utilities.GetAgeInMonths(mParticipant.Member.DateOfBirth, uccMeasurementDate.Value) < 6 Then
                lobjErrors.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(10694D), "", chkDelayedBloodwork.Tag.ToString)
            End If
        End If

        If lobjErrors.Count > 0 Then
            'Throw Validation Exception
            Throw New FormVerificationException(lobjErrors)
        End If
    End Sub

    ''' <summary>
    ''' Calculates age (WicId, DateOfBirth, then lblAgeValue.Text or other variable(s) as needed)
    ''' </summary>
    Protected Sub CalculateAge()
        '"Set the Participant's  age for the 'x-months-old' Label." 
        If mParticipant.Member.WicStatusCode = WicStatusCode.Pregnant Then
            ' A pregnant participant is described from the LMP start date when a pregnancy with a
            ' non-default date exists; otherwise the date of birth is used. Each case is measured
            ' up to the measurement date.
            If Not mParticipant.Pregnancy Is Nothing AndAlso CDate(mParticipant.Pregnancy.LmpStartDate) <> Nothing Then
                lblAgeValue.Text = WIC.Common.Utilities.DescriptiveValueOfAge(mParticipant.Pregnancy.LmpStartDate, mParticipant.Member.WicStatusCode, uccMeasurementDate.Value, True, False, False)
            Else
                lblAgeValue.Text = WIC.Common.Utilities.DescriptiveValueOfAge(mParticipant.Member.DateOfBirth, mParticipant.Member.WicStatusCode, uccMeasurementDate.Value, False, False, False)
            End If
        ElseIf mParticipant.Member.WicStatusCode = WicStatusCode.Child Then
            ' The text from GetAge is split on commas, and the first two parts are used as years
            ' and months. For example, "2,5" becomes "2 Year(s) and 5 Months ". Text with no comma
            ' leaves no second part to read.
            Dim sbAge As New System.Text.StringBuilder
            Dim wk_age As String = GetAge(mParticipant.Member.DateOfBirth, uccMeasurementDate.Value)
            Dim arrAge As String() = Split(wk_age, ",")
            With sbAge
                .Append(arrAge(0))
                .Append(" Year(s) and ")
                .Append(arrAge(1))
                .Append(" Months ")
            End With
            lblAgeValue.Text = sbAge.ToString
        Else
            ' Any other status is described from the date of birth as of the measurement date.
            lblAgeValue.Text = WIC.Common.Utilities.DescriptiveValueOfAge(mParticipant.Member.DateOfBirth, mParticipant.Member.WicStatusCode, uccMeasurementDate.Value, False, False, False)
        End If
    End Sub

    ''' <summary>
    ''' Assumes Participant.bloodworktems already loaded
    ''' </summary>
    Private Function GetRecentBloodwork() As WIC.Participant.Bloodwork
        ' Sorts the participant's bloodwork descending by ResultDate and returns the first item,
        ' which is the latest measurement. Returns Nothing when the participant has no bloodwork.
        Dim lobjBloodworks As WIC.Participant.BloodworkItems = mParticipant.BloodworkItems
        If mParticipant.BloodworkItems.Count > 0 Then
            lobjBloodworks.Sort("ResultDate", DRALENIA.BPDS.DataAccess.SortDirection.Descending) ' Refresh the data list 
            Return mParticipant.BloodworkItems(0)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Clear out the value of the controls
    ''' </summary>
    Private Sub Initialize()
        ' Runs first during load. It binds the reason list before clearing the value fields, and
        ' it empties the date so that OnFormLoad can set it.
        lblAgeValue.ForeColor = System.Drawing.SystemColors.Highlight
        LoadReasonBloodworkNotCollected()
        uccMeasurementDate.Enabled = True
        uccMeasurementDate.Value = String.Empty
        lblAgeValue.Text = String.Empty
        umeHemoglobin.Text = String.Empty
        umeHematocrit.Text = String.Empty
        umeLead.Text = String.Empty
        umeEP.Text = String.Empty
    End Sub

    ''' <summary>
    ''' Populates the drop down list of reasons for bloodwork no collected for a child.
    ''' </summary>
    Private Sub LoadReasonBloodworkNotCollected()

        ' A blank first item with an empty ExternalID is added, so SelectedIndex 0 means "no
        ' reason". Every check on the form treats index 0 that way.
        Dim ltmpBWExcpRsnItem As New LocalCache.DictionaryListItem
        Dim litems As New LocalCache.DictionaryListItems

        ltmpBWExcpRsnItem.ExternalID = ""
        ltmpBWExcpRsnItem.Description = ""
        litems.Add(ltmpBWExcpRsnItem)

        For Each litem As Object In LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.ReasBloodwrkNotCllcked, False, False)
            litems.Add(litem)
        Next

        ' A new BindingContext gives the combo its own position tracking for this list, separate
        ' from other controls on the form.
        cboNotCollectedReason.BindingContext = New BindingContext
        With cboNotCollectedReason
            .DataSource = litems
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With

        cboNotCollectedReason.SelectedIndex = 0 'set to blank
        litems = Nothing

    End Sub

    ''' <summary>
    ''' Get the values from the controls
    ''' </summary>
    Protected Sub GetControlValues()

        ' When the caller supplied a record through the Bloodwork property, its fields are
        ' overwritten in place instead of a new record being created.
        If mBloodwork Is Nothing Then
            mBloodwork = New WIC.Participant.Bloodwork
        End If
        ''______________________________________________________Begin GetControlValues
        mBloodwork.StateWicId = mParticipant.StateWicId

        ' A DBNull date stores the default Date value.
        If uccMeasurementDate.Value Is DBNull.Value Then
            mBloodwork.ResultDate = Nothing
        Else
            mBloodwork.ResultDate = CDate(uccMeasurementDate.Value)
        End If
        ' The length acts as the condition, because any non-zero Integer converts to True. Dots
        ' are removed first, so text holding only "." stores 0.0. Otherwise the value is formatted
        ' to one decimal place with two leading digits, for example "9.5" becomes "09.5", before
        ' it is assigned.
        If umeHemoglobin.Text.Trim.Replace(".", String.Empty).Length Then
            mBloodwork.Hemoglobin = Format(CDec(umeHemoglobin.Text.Trim), "00.0")
        Else
            mBloodwork.Hemoglobin = 0.0
        End If
        If umeHematocrit.Text.Trim.Replace(".", String.Empty).Length Then
            mBloodwork.Hematocrit = Format(CDec(umeHematocrit.Text.Trim), "00.0")
        Else
            mBloodwork.Hematocrit = 0.0
        End If
        ' Empty lead or EP text stores 0. Any other text is converted with CInt.
        If umeLead.Text.Trim.Length Then
            mBloodwork.Lead = CInt(umeLead.Text.Trim)
        Else
            mBloodwork.Lead = 0
        End If
        If umeEP.Text.Trim.Length Then
            mBloodwork.Ep = CInt(umeEP.Text.Trim)
        Else
            mBloodwork.Ep = 0
        End If

        If chkDelayedBloodwork.Checked Then
            mBloodwork.IsDelayed = True
        Else
            mBloodwork.IsDelayed = False
        End If

        If Not Participant.Member Is Nothing Then
            mBloodwork.WicStatusCode = Participant.Member.WicStatusCode
        End If

        ' A reason code is stored only when the combo is enabled and a non-blank entry is
        ' selected. Otherwise it is cleared, because EnableDisableFields disables the combo
        ' whenever values or the delayed flag are used.
        If cboNotCollectedReason.Enabled Then
            If Not cboNotCollectedReason.SelectedIndex = 0 Then
                mBloodwork.ExceptionReasonCode = CStr(cboNotCollectedReason.SelectedValue)
            Else
                mBloodwork.ExceptionReasonCode = String.Empty
            End If
        Else
            mBloodwork.ExceptionReasonCode = String.Empty
        End If
        ' The certification start date is copied only when a certification exists, the form is not
        ' view-only and no mid-certification assessment is in process. Otherwise the record keeps
        ' whatever CertStartDate it already had.
        If Not Participant.Certification Is Nothing AndAlso Not IsViewOnly AndAlso Not Participant.IsMidCertificationAssessmentInProcess Then
            mBloodwork.CertStartDate = Participant.Certification.StartDate
        End If
        '______________________________________________________End GetControlValues
    End Sub

    ''' <summary>
    ''' Maps the controls field for field in the same way as GetControlValues, but always into a new
    ''' instance, so nothing from an earlier record carries over. EnableDisableFields compares this
    ''' record's CertStartDate with the current certification.
    ''' </summary>
    Protected Sub GetControlsForEdit()

        mBloodworkForEdit = New WIC.Participant.Bloodwork
        mBloodworkForEdit.StateWicId = mParticipant.StateWicId

        If uccMeasurementDate.Value Is DBNull.Value Then
            mBloodworkForEdit.ResultDate = Nothing
        Else
            mBloodworkForEdit.ResultDate = CDate(uccMeasurementDate.Value)
        End If
        If umeHemoglobin.Text.Trim.Replace(".", String.Empty).Length Then
            mBloodworkForEdit.Hemoglobin = Format(CDec(umeHemoglobin.Text.Trim), "00.0")
        Else
            mBloodworkForEdit.Hemoglobin = 0.0
        End If
        If umeHematocrit.Text.Trim.Replace(".", String.Empty).Length Then
            mBloodworkForEdit.Hematocrit = Format(CDec(umeHematocrit.Text.Trim), "00.0")
        Else
            mBloodworkForEdit.Hematocrit = 0.0
        End If
        If umeLead.Text.Trim.Length Then
            mBloodworkForEdit.Lead = CInt(umeLead.Text.Trim)
        Else
            mBloodworkForEdit.Lead = 0
        End If
        If umeEP.Text.Trim.Length Then
            mBloodworkForEdit.Ep = CInt(umeEP.Text.Trim)
        Else
            mBloodworkForEdit.Ep = 0
        End If

        If chkDelayedBloodwork.Checked Then
            mBloodworkForEdit.IsDelayed = True
        Else
            mBloodworkForEdit.IsDelayed = False
        End If

        If Not Participant.Member Is Nothing Then
            mBloodworkForEdit.WicStatusCode = Participant.Member.WicStatusCode
        End If

        If cboNotCollectedReason.Enabled Then
            If Not cboNotCollectedReason.SelectedIndex = 0 Then
                mBloodworkForEdit.ExceptionReasonCode = CStr(cboNotCollectedReason.SelectedValue)
            Else
                mBloodworkForEdit.ExceptionReasonCode = String.Empty
            End If
        Else
            mBloodworkForEdit.ExceptionReasonCode = String.Empty
        End If
        If Not Participant.Certification Is Nothing AndAlso Not IsViewOnly AndAlso Not Participant.IsMidCertificationAssessmentInProcess Then
            mBloodworkForEdit.CertStartDate = Participant.Certification.StartDate
        End If
    End Sub

    ''' <summary>
    ''' Disables the delayed bloodwork check box and the Reason Combobox once any bloodwork value has been entered.
    ''' </summary>
    Private Sub EnableDisableFields()
        ' Puts the form in one of four states: values entered, delayed, a reason chosen, or
        ' nothing yet. Setting Checked, SelectedIndex or Text here raises events that call this
        ' method again, so each branch leaves the controls in a state the next pass keeps. Errors
        ' are handled here, and the cursor is restored in Finally.
        Me.Cursor = Cursors.WaitCursor
        Try
            ' Dots are removed before testing, so a field holding only a decimal point does not
            ' count as a value. Any real value unchecks and disables the delayed box and resets
            ' the reason to blank and disabled.
            If umeHemoglobin.Text.Trim.Replace(".", "") <> "" OrElse
                umeHematocrit.Text.Trim.Replace(".", "") <> "" OrElse
                umeEP.Text.Trim.Replace(".", "") <> "" OrElse
                umeLead.Text.Trim.Replace(".", "") <> "" Then
                If Me.chkDelayedBloodwork.Visible Then
                    Me.chkDelayedBloodwork.Checked = False
                    Me.chkDelayedBloodwork.Enabled = False
                End If
                cboNotCollectedReason.Enabled = False
                cboNotCollectedReason.SelectedIndex = 0
                cboNotCollectedReason.Enabled = False
            ElseIf Me.chkDelayedBloodwork.Checked = True Then
                Me.umeHematocrit.Text = ""
                umeHematocrit.Enabled = False
                Me.umeHemoglobin.Text = ""
                umeHemoglobin.Enabled = False
                Me.umeLead.Text = ""
                umeLead.Enabled = False
                Me.umeEP.Text = ""
                umeEP.Enabled = False
                'CR-1223
                cboNotCollectedReason.Enabled = False
                cboNotCollectedReason.SelectedIndex = 0
                cboNotCollectedReason.Enabled = False
                'End CR
            Else
                ' A reason is chosen: values and the delayed flag are cleared and disabled. The
                ' reason itself stays changeable when the measurement date is today or later, or
                ' when a certification is in process and the record belongs to the current
                ' certification.
                If cboNotCollectedReason.SelectedIndex > 0 Then
                    Me.umeHematocrit.Text = ""
                    umeHematocrit.Enabled = False
                    Me.umeHemoglobin.Text = ""
                    umeHemoglobin.Enabled = False
                    Me.umeLead.Text = ""
                    umeLead.Enabled = False
                    Me.umeEP.Text = ""
                    umeEP.Enabled = False
                    If Me.chkDelayedBloodwork.Visible Then
                        Me.chkDelayedBloodwork.Checked = False
                        Me.chkDelayedBloodwork.Enabled = False
                    End If
                    If IsDate(uccMeasurementDate.Value) AndAlso Date.Parse(uccMeasurementDate.Value) >= Today Then
                        cboNotCollectedReason.Enabled = True
                    ElseIf CertificationInProcess AndAlso mBloodwork.CertStartDate = Participant.Certification.StartDate Then
                        cboNotCollectedReason.Enabled = True
                    Else
                        cboNotCollectedReason.Enabled = False
                    End If
                Else
                    ' Nothing is entered yet: all value fields and the delayed box are enabled.
                    ' The reason list is enabled for a date of today or later, or for a record of
                    ' the current certification being processed. For example, a date of yesterday
                    ' with no certification match leaves the reason list disabled.
                    umeHematocrit.Enabled = True
                    umeHemoglobin.Enabled = True
                    umeLead.Enabled = True
                    umeEP.Enabled = True
                    If Me.chkDelayedBloodwork.Visible Then
                        Me.chkDelayedBloodwork.Enabled = True
                    End If
                    If IsDate(uccMeasurementDate.Value) AndAlso Date.Parse(uccMeasurementDate.Value) >= Today Then
                        cboNotCollectedReason.Enabled = True
                    Else
                        cboNotCollectedReason.Enabled = False
                    End If
                    If CertificationInProcess AndAlso Not mBloodworkForEdit Is Nothing AndAlso mBloodworkForEdit.CertStartDate = Participant.Certification.StartDate Then
                        cboNotCollectedReason.Enabled = True
                    End If
                End If
            End If
            ' Only in edit mode, that is when the title contains "Edit". The date is rebuilt from
            ' its short form to drop the time of day. The delayed box is disabled when the
            ' existing record was not measured today, unless that record belongs to the
            ' certification in process.
            If Me.chkDelayedBloodwork.Visible AndAlso Me.chkDelayedBloodwork.Enabled AndAlso _
               Me.Text.Contains("Edit") Then
                If Not mBloodwork Is Nothing Then
                    If CDate(mBloodwork.ResultDate.ToShortDateString) <> Date.Today Then
                        Me.chkDelayedBloodwork.Enabled = False
                    End If
                End If
                If Not mBloodwork Is Nothing AndAlso CertificationInProcess AndAlso mBloodwork.CertStartDate = Participant.Certification.StartDate Then
                    chkDelayedBloodwork.Enabled = True
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Validates the bloodwork's measurement date.
    ''' </summary>
    ''' <param name="IsInvokedOnOkClick">Used to display the verification exception box that lists the different rules violated.</param>
    ''' <returns>A collection of rules violated.</returns>
    ''' <remarks>If the bloodwork's measurement date is valid, the age at measurement is recalculated.
    '''  Verify Constraints:
    '''    Measurement Date
    '''         a) A User must enter a MEASUREMENT DATE.
    '''         b) A User cannot enter a MEASUREMENT DATE in the future.
    '''         c) A User cannot enter a date more than 90 days before today's date.
    '''         d) A User cannot enter a MEASUREMENT DATE before the date of birth.
    '''         e) A User cannot enter a MEASUREMENT DATE on or before the date of the most recent blood measurement.
    '''  </remarks>
    Private Function ValidateMeasurementDate(Optional ByVal IsInvokedOnOkClick As Boolean = False) As Rules
        ' Runs only while the date control is enabled; otherwise an empty list is returned. The
        ' first three checks are exclusive alternatives, but the date-of-birth check and the
        ' latest-measurement check run independently, so one call can report several rules. When
        ' not called from OK, the thrown FormVerificationException is caught by this method's own
        ' Catch and passed to HandleException, and the age label update is skipped.
        Dim lobjErrors As New Rules
        Try
            ClearHalo()
            If uccMeasurementDate.Enabled = True Then
                If uccMeasurementDate.Value Is System.DBNull.Value Then
                    lobjErrors.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(10032D).Replace("{Control Label}", "Measurement Date"), "", uccMeasurementDate.Tag.ToString)
                    uccMeasurementDate.Focus()
                ElseIf uccMeasurementDate.Value > Today Then
                    lobjErrors.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(10106D).Replace("{Control Label}", "Measurement Date"), "", uccMeasurementDate.Tag.ToString)
                    uccMeasurementDate.Focus()
                ElseIf DateDiff(DateInterval.Day, CDate(uccMeasurementDate.Value), Today) > 90 Then
                    lobjErrors.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(10112D), uccMeasurementDate.Tag.ToString, "")
                    uccMeasurementDate.Focus()
                End If

                If uccMeasurementDate.Value IsNot System.DBNull.Value Then
                    If uccMeasurementDate.Value < mParticipant.Member.DateOfBirth Then
                        lobjErrors.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(10532D), uccMeasurementDate.Tag.ToString, "")
                        uccMeasurementDate.Focus()
                    End If
                End If
                ' The date must be later than the latest stored ResultDate. A date equal to that
                ' ResultDate is rejected as well.
                If Not GetRecentBloodwork() Is Nothing Then
                    Dim recentBloodwork As WIC.Participant.Bloodwork = GetRecentBloodwork()
                    If uccMeasurementDate.Value IsNot System.DBNull.Value AndAlso _
                    uccMeasurementDate.Value <= recentBloodwork.ResultDate Then
                        lobjErrors.Add(Rule.LevelTypeEnum.Information, mResourceManager.GetString(10113D), uccMeasurementDate.Tag.ToString, "")
                        uccMeasurementDate.Focus()
                    End If
                End If
                If Not IsInvokedOnOkClick AndAlso
                    lobjErrors.Count > 0 Then
                    Throw New FormVerificationException(lobjErrors)
                End If
                ' The age label is recalculated only for a date that broke no rule, and it is
                ' cleared otherwise.
                If lobjErrors.Count = 0 Then CalculateAge() Else lblAgeValue.Text = ""
            End If
        Catch ex As System.Exception
            'Log the error.
            HandleException(ex, Me.Text)
        End Try
        Return lobjErrors
    End Function

#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' The help file is chosen by application mode, and no help file is set for any other mode.
    ''' Controls are cleared, then defaults are applied, then enabled states are computed, in that
    ''' order.
    ''' </summary>
    Private Sub frmAddBloodMeasurement_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        If WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Clinic Then
            'Set this.HelpProvider1.HelpNamespace to the full path & name of your help
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.ClinicHelp, WIC.Common.HelpIntegration.MainExecutableModeEnum.Clinic)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Nutrition Then
            'Set this.HelpProvider1.HelpNamespace to the full path & name of your help
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.ClinicHelp, WIC.Common.HelpIntegration.MainExecutableModeEnum.Nutrition)
        ElseIf WIC.Common.Utilities.ApplicationMode = WIC.Common.Utilities.ApplicationModeType.Food Then
            'Set this.HelpProvider1.HelpNamespace to the full path & name of your help
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.ClinicHelp, WIC.Common.HelpIntegration.MainExecutableModeEnum.Food)
        End If

        Try
            Me.Icon = mResourceManager.GetIcon(4003D)
            Call Initialize() 'Clear control values
            OnFormLoad()
            EnableDisableFields()
        Catch ex As System.Exception
            'Log the error.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub umeHemoglobin_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHemoglobin.LostFocus
        Try
            EnableDisableFields()
        Catch ex As System.Exception
            'Log the error.
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub umeHematocrit_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHematocrit.LostFocus
        Try
            EnableDisableFields()
        Catch ex As System.Exception
            'Log the error.
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub umeLead_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeLead.LostFocus
        Try
            EnableDisableFields()
            ' Trims the lead text after the field states have been recomputed. The change raises
            ' TextChanged, which recomputes them again.
            umeLead.Text = umeLead.Text.Trim
        Catch ex As System.Exception
            'Log the error.
            HandleException(ex, Me.Text)
        End Try
    End Sub
    Private Sub umeEP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeEP.LostFocus
        Try
            EnableDisableFields()
        Catch ex As System.Exception
            'Log the error.
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Checking or unchecking the delayed box switches the form between the delayed and not-delayed
    ''' states.
    ''' </summary>
    Private Sub chkDelayedBloodwork_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDelayedBloodwork.CheckedChanged
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' The hemoglobin GotFocus handler is removed while OK is processed, so hemoglobin regaining
    ''' focus during the dialogs shown here does not start another date validation. It is added back
    ''' in Finally, even after an error.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        RemoveHandler umeHemoglobin.GotFocus, AddressOf umeHemoglobin_GotFocus
        Try
            ' A failed Verify throws, which skips the save; the exception reaches the Catch below.
            Verify()  'Verify inputs
            OnOkButtonClick()

            ' Risk factors are checked only after a save that was not cancelled, and only when the
            ' business rule allows it and the participant has a certification.
            If Me.DialogResult <> System.Windows.Forms.DialogResult.Cancel AndAlso LocalCache.BusinessRules.IsAssignRiskFactorsAllowed AndAlso Participant.Certification IsNot Nothing Then
                ' Skipped when the member was invoked by CGS. The saved participant replaces the
                ' current one, and the user is warned when the certification ends up with no risk
                ' factors.
                If Not mParticipant.Member.InvokedByCGS Then
                    WIC.Common.Logger.Write("Add Risk Factors - frmBloodwork - SaveParticipant")
                    If ServiceAgents.Instance.ParticipantServicesAgent.HasChangeInRiskfactors(Me.Participant.Member.StateWicId) Then
                        Me.Participant = ServiceAgents.Instance.ParticipantServicesAgent.SaveRiskFactors(Me.Participant)

                        If mParticipant.CertificationRiskFactors.Count = 0 Then
                            MsgBox("No risk factors assigned to the current certification.", MsgBoxStyle.Exclamation, "Certification Risk Factors")
                        End If
                    End If
                End If

                ' One blood staff task is recorded when the certification history has no history
                ' type set.
                If mParticipant.CertHistoryControl.CertHistoryType Is Nothing Then
                    ServiceAgents.Instance.SystemServicesAgent.RecordStaffTask(WIC.Utilities.StaffTask.Blood, 1)
                End If
            End If
        Catch ex As System.Exception
            'Log the error.
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            AddHandler umeHemoglobin.GotFocus, AddressOf umeHemoglobin_GotFocus
        End Try
    End Sub
    ''' <summary>
    ''' Releases the resource manager when the form closes.
    ''' </summary>
    Private Sub frmAddBloodwork_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        mResourceManager = Nothing
    End Sub

    ''' <summary>
    ''' Clicking a value field selects its whole content, so typing replaces the old value.
    ''' </summary>
    Private Sub umeEP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeEP.Click
        umeEP.SelectAll()
    End Sub

    Private Sub umeHemoglobin_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHemoglobin.Click
        umeHemoglobin.SelectAll()
    End Sub

    Private Sub umeHematocrit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHematocrit.Click
        umeHematocrit.SelectAll()
    End Sub

    Private Sub umeLead_click(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeLead.Click
        umeLead.SelectAll()
    End Sub

    Private Sub uccMeasurementDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccMeasurementDate.KeyDown
        'Ignore the up/down arrow keys while no measurement date is set.
        If uccMeasurementDate.Value Is System.DBNull.Value And
            (e.KeyData = Keys.Up Or
            e.KeyData = Keys.Down) Then
            e.Handled = True
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' On leaving the field, a non-empty value is reformatted to one decimal place with two leading
    ''' digits, for example "9.5" becomes "09.5". Enabled states are then recomputed.
    ''' </summary>
    Private Sub umeHematocrit_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeHematocrit.Validating
        If umeHematocrit.Text.Replace(".", "").Trim.Length > 0 Then
            Dim hematocritText As String = umeHematocrit.Text
            umeHematocrit.Text = Format(CDec(hematocritText), "00.0")
        End If
        EnableDisableFields()
    End Sub

    Private Sub umeHemoglobin_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles umeHemoglobin.Validating
        If umeHemoglobin.Text.Replace(".", "").Trim.Length > 0 Then
            Dim hemoglobinText As String = umeHemoglobin.Text
            umeHemoglobin.Text = Format(CDec(hemoglobinText), "00.0")
        End If
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Entering any value field validates the measurement date first, in the mode that reports
    ''' errors at once. The age label is also refreshed when the date is valid.
    ''' </summary>
    Private Sub umeHemoglobin_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHemoglobin.GotFocus
        ValidateMeasurementDate()
    End Sub

    Private Sub umeHematocrit_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHematocrit.GotFocus
        ValidateMeasurementDate()
    End Sub

    Private Sub umeLead_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeLead.GotFocus
        ValidateMeasurementDate()
    End Sub

    Private Sub umeEP_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeEP.GotFocus
        ValidateMeasurementDate()
    End Sub

    ''' <summary>
    ''' Recomputes enabled states on every keystroke, so entering a value immediately locks out the
    ''' delayed flag and the reason.
    ''' </summary>
    Private Sub umeHemoglobin_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHemoglobin.TextChanged
        EnableDisableFields()
    End Sub

    Private Sub umeHematocrit_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeHematocrit.TextChanged
        EnableDisableFields()
    End Sub

    Private Sub umeLead_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeLead.TextChanged
        EnableDisableFields()
    End Sub

    Private Sub umeEP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles umeEP.TextChanged
        EnableDisableFields()
    End Sub

    ''' <summary>
    ''' Closes with Cancel and saves nothing.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Selecting a non-blank reason clears and locks the value fields; going back to the blank
    ''' entry unlocks them.
    ''' </summary>
    Private Sub cboNotCollectedReason_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles cboNotCollectedReason.SelectedIndexChanged
        EnableDisableFields()
    End Sub

    Private Sub uccMeasurementDate_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uccMeasurementDate.TextChanged
        ' Changing the date to a past day resets the reason to blank. EnableDisableFields then
        ' leaves the list enabled only under the certification exception.
        If IsDate(uccMeasurementDate.Value) AndAlso CDate(uccMeasurementDate.Value) < Today Then
            cboNotCollectedReason.SelectedIndex = 0
        End If
        EnableDisableFields()
    End Sub

#End Region

End Class
