' Dialog that builds and saves a text health note for one participant or, when copying an alert,
' for several household members. The caller sets the participant, note type, application area,
' household, cert start date, copy flag and passed text before the form loads. The Load handler
' lays out the controls and fills the text box according to the note type. For SOAP notes, private
' builders read the participant's measurements, bloodwork, risk factors, goals, education and
' referrals, and append them to the shared mNoteText buffer, while mTemplate keeps the bare
' headings. OK first verifies a note for every chosen ID, then saves a fresh note object per ID,
' so a failed verification saves nothing.
Imports System.windows.Forms
Imports DRALENIA.BPDS.DataAccess
Imports System.ComponentModel
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.Charting

''' <summary>
''' Windows Form for creating a text only note
''' </summary>
Public Class frmCreateHealthNote

    ''' <summary>
    ''' InitializeComponent must run before any control is touched. Assigning Nothing to a Date
    ''' gives Date.MinValue, which btnOK_Click treats as "no cert start date" and then leaves the
    ''' note's CertStartDate unset.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mCertStartDate = Nothing
    End Sub

#Region "Private Fields"
    ''' <summary>
    ''' During OK this object is reused for every verification pass, then replaced by a new instance
    ''' for each save; the Closing handler sets it to Nothing.
    ''' </summary>
    Private mHealthNote As New WIC.Participant.HealthNote
    ''' <summary>
    ''' The starting text the user has not edited yet. OK compares the text box against it to
    ''' require real input. For SOAP notes it holds only the headings; for breastfeeding notes it is
    ''' the full template shown to the user; otherwise it stays empty.
    ''' </summary>
    Private mTemplate As New System.Text.StringBuilder
    ''' <summary>
    ''' The prefilled SOAP text that the builders append to and CreateSoapNote copies into the text
    ''' box.
    ''' </summary>
    Private mNoteText As New System.Text.StringBuilder
    ''' <summary>
    ''' "0" selects SOAP, "1" General and "2" Breastfeeding in the Load handler; the same code is
    ''' copied onto every saved note.
    ''' </summary>
    Private mNoteType As String
    ''' <summary>
    ''' The participant the note is for; in copy mode it also decides which household row starts
    ''' checked.
    ''' </summary>
    Protected mStateWicId As String
    Private mResource As New WIC.Common.ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    Private mParticipant As WIC.Participant.Participant
    Private mCurrentApplicationAreaCode As String
    ''' <summary>
    ''' Created only by AddRiskFactors when the analysis rule is on; otherwise it stays Nothing and
    ''' CreateSoapNote skips the default assessments.
    ''' </summary>
    Private mDefaultRiskFactorAssessments As System.Text.StringBuilder
    ''' <summary>
    ''' Created only by AddRiskFactors when the plan rule is on; otherwise it stays Nothing and
    ''' CreateSoapNote skips the default plans.
    ''' </summary>
    Private mDefaultRiskFactorPlans As System.Text.StringBuilder
    ''' <summary>
    ''' Date.MinValue means not set; only later dates are copied onto the notes.
    ''' </summary>
    Private mCertStartDate As Date
    ''' <summary>
    ''' Filled by GetCurrentCertReferrals with referrals dated on or after the certification start.
    ''' </summary>
    Private mCurrentReferrals As WIC.Participant.ReferralContactListItems
    ''' <summary>
    ''' Household members listed in the participant grid when copying an alert.
    ''' </summary>
    Private mMembers As New WIC.Participant.Members
    Private mCopyAlertToNotice As Boolean = False
    Private mHouseholdID As String
    Private mNoteTextPassed As String
    ''' <summary>
    ''' Gestation length in days at or below which GetWHOAnthropStats counts age from a later,
    ''' corrected birth date.
    ''' </summary>
    Private Const PrematurityDaysLimit As Integer = 259
#End Region

#Region " Properties "
    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property HouseHoldID() As String
        Get
            Return mHouseholdID
        End Get
        Set(ByVal Value As String)
            mHouseholdID = Value
        End Set
    End Property

    Public Property NoteType() As String
        Get
            Return mNoteType
        End Get
        Set(ByVal Value As String)
            mNoteType = Value
        End Set
    End Property

    Public Property NoteTextPassed() As String
        Get
            Return mNoteTextPassed
        End Get
        Set(ByVal Value As String)
            mNoteTextPassed = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter reads mParticipant.Member.StateWicId, so it needs a participant with a Member and
    ''' it overwrites any StateWicId assigned earlier; set StateWicId after this if a different ID
    ''' is wanted.
    ''' </summary>
    Public Property Participant() As WIC.Participant.Participant
        Get
            Return mParticipant
        End Get
        Set(ByVal Value As WIC.Participant.Participant)
            mParticipant = Value
            mStateWicId = mParticipant.Member.StateWicId
        End Set
    End Property

    Public Property CurrentApplicationAreaCode() As String
        Get
            Return mCurrentApplicationAreaCode
        End Get
        Set(ByVal Value As String)
            mCurrentApplicationAreaCode = Value
        End Set
    End Property

    ''' <summary>
    ''' Leaving this unset keeps Date.MinValue, so saved notes carry no cert start date.
    ''' </summary>
    Public Property CertStartDate() As Date
        Get
            Return (mCertStartDate)
        End Get
        Set(ByVal Value As Date)
            mCertStartDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form loads, because it changes the layout, the title, whether the
    ''' household grid appears and how OK collects IDs.
    ''' </summary>
    Public Property CopyAlertToNotice() As Boolean
        Get
            Return mCopyAlertToNotice
        End Get
        Set(ByVal Value As Boolean)
            mCopyAlertToNotice = Value
        End Set
    End Property

#End Region

#Region " Event Handlers "
    Private Sub frmCreateHealthNote_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' The help file is looked up in a "help" folder beside the application's base
            ' directory.
            Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Clinic.chm"

            ' With subjects enabled, the subject combo takes the top strip, so the note group
            ' starts 40 pixels lower and is 40 shorter. Both layouts end at y = 444 (44 + 400 and
            ' 4 + 440).
            If BusinessRules.IncludeNotesSubject Then
                Me.lblSubject.Visible = True
                Me.cboSubject.Visible = True
                grpSoapNote.Location = New Point(8, 44)
                grpSoapNote.Size = New Size(592, 400)
                txtNoteText.Location = New Point(4, 16)
                txtNoteText.Size = New Size(584, 380)

                LoadNoteSujects()
            Else
                Me.lblSubject.Visible = False
                Me.cboSubject.Visible = False
                grpSoapNote.Location = New Point(8, 4)
                grpSoapNote.Size = New Size(592, 440)
                txtNoteText.Location = New Point(4, 16)
                txtNoteText.Size = New Size(584, 420)
            End If

            ' In copy mode the group and text box are shortened to end above the participants
            ' grid, keeping the location set above. For example, lblParticipants.Top = 300 gives a
            ' group height of 250 and a text box height of 230.
            If CopyAlertToNotice = True Then
                grpSoapNote.Size = New Size(592, lblParticipants.Top - 50)
                txtNoteText.Size = New Size(584, lblParticipants.Top - 70)
            Else
                lblParticipants.Visible = False
                dgParticipants.Visible = False
            End If

            ' These must be set before the Select Case below, which switches on
            ' mHealthNote.TypeCode rather than on mNoteType directly.
            mHealthNote.TypeCode = mNoteType
            mHealthNote.StateWicId = mStateWicId
            mHealthNote.ApplicationAreaCode = mCurrentApplicationAreaCode
            lblApplicationName.Text = Dictionary.GetListItemDescription(Dictionary.DictionaryCategoryEnum.Application_Area, mCurrentApplicationAreaCode, False)

            ' A fresh buffer, so the template built below is the only text OK will treat as
            ' unchanged.
            mTemplate = New System.Text.StringBuilder

            Me.txtNoteText.Focus()
            grpSoapNote.Text = "Note Text"
            Me.Icon = mResource.GetIcon(CType(IconKeys.HealthNote, Decimal))
            ' Any other type code leaves the title and text box as designed.
            Select Case mHealthNote.TypeCode
                Case "0"  'Soap Note
                    Me.Text = "Add SOAP Note"
                    HelpProvider1.SetHelpKeyword(Me, "13202")
                    CreateSoapNote()
                    If BusinessRules.IncludeNotesSubject Then
                        ' FindString returns the first item starting with "SOAP", or -1 if none
                        ' exists, which leaves no subject selected.
                        cboSubject.SelectedIndex = cboSubject.FindString("SOAP")
                        cboSubject.Enabled = False   'only option for notes in this state is soap
                    Else
                        cboSubject.Enabled = True
                    End If
                Case "1"  'General Note
                    If CopyAlertToNotice = False Then 'General Note
                        Me.Text = "Add General Note"
                        HelpProvider1.SetHelpKeyword(Me, "13203")
                    Else  'creating a notice from an alert
                        Me.Text = "Copy Alert to Note"
                        HelpProvider1.SetHelpKeyword(Me, "13203")
                        If BusinessRules.IncludeNotesSubject = False Then
                            cboSubject.Enabled = False  'option are already known
                        End If
                        ' mTemplate stays empty on this path, so OK rejects the note only if the
                        ' passed text has been cleared.
                        txtNoteText.Text = NoteTextPassed
                        ' Members must be loaded before AddSearchColumnsToDataGrid, which builds
                        ' its rows from mMembers.
                        mMembers = ServiceAgents.Instance.ParticipantServicesAgent.GetHouseholdMembers(mHouseholdID)
                        AddSearchColumnsToDataGrid()
                    End If
                Case "2"  'Breast Feed Note
                    Me.Text = "Add Breastfeeding Note"
                    HelpProvider1.SetHelpKeyword(Me, "13225")
                    CreateBrestFeedingNote()
            End Select
            ' Places the caret at character index 2 with nothing selected; for a SOAP note
            ' starting with "S:" that is just after the heading.
            txtNoteText.Select(2, 0)
        Catch ex As Exception
            ' Any error while building the text is handed to HandleException with the form title,
            ' and the form stays open.
            HandleException(ex, Text)
        End Try
    End Sub


    ''' <summary>
    ''' Works in two passes over the collected IDs. The first verifies a note for each ID and throws
    ''' on the first failure, so nothing is saved. The second saves a new note per ID. Only after
    ''' both passes does it set DialogResult OK and close.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        'don't allow any changes while processing
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            ' Clearing here keeps a previous failed click from leaving errors behind.
            mBrokenRules.Clear()
            Dim blnIncludeChecked As Boolean = False
            Dim stateWicIDs As New ArrayList

            ''''set array of wic participant ID's for notes to be added to or updated

            If CopyAlertToNotice = True Then

                Dim dvrow As DataGridViewRow
                For Each dvrow In dgParticipants.Rows
                    ' The grid is bound to untyped DataTable columns, which hold strings, so a
                    ' checked row holds the text "True"; DBNull rows are skipped.
                    If dvrow.Cells(0).Value IsNot DBNull.Value Then
                        If dvrow.Cells(0).Value = "True" Then
                            blnIncludeChecked = True
                            ' Each ID is added once even if it appears on several rows.
                            If stateWicIDs.Contains(dvrow.Cells(1).Value) = False Then
                                stateWicIDs.Add(dvrow.Cells(1).Value)
                            End If
                        End If
                    End If
                Next
            Else
                ' Outside copy mode the note is only for the form's own participant.
                stateWicIDs.Add(mStateWicId)
            End If

            ' Copy mode with no row checked leaves the ID list empty, so the verify loop is
            ' skipped and the Else branch below throws this error.
            If CopyAlertToNotice = True AndAlso blnIncludeChecked = False Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "A selection is required for the include column.", "", "Participants")
            End If

            ' Verification pass: the same note object is filled for each ID in turn and verified.
            If stateWicIDs.Count > 0 Then
                For i As Integer = 0 To stateWicIDs.Count - 1
                    Dim participantID As String = (stateWicIDs(i)).ToString
                    'set the participant id on the selected health note object so verification of rule will function correctly
                    mHealthNote.StateWicId = participantID

                    ' Line breaks are stored as a bare line feed, e.g. "a\r\nb" becomes "a\nb".
                    mHealthNote.Text = txtNoteText.Text.Replace(ControlChars.CrLf, ControlChars.Lf)
                    mHealthNote.TypeCode = mNoteType  'updated for each state wic id so the desire rules will run on verify
                    If BusinessRules.IncludeNotesSubject Then
                        ' With no subject chosen an empty subject ID is sent, leaving the
                        ' judgement to Verify.
                        If cboSubject.SelectedIndex = -1 Then
                            mHealthNote.NoteSubjectID = String.Empty
                        Else
                            mHealthNote.NoteSubjectID = CType(cboSubject.SelectedValue, String)
                        End If
                    End If
                    mHealthNote.ApplicationAreaCode = mCurrentApplicationAreaCode
                    mHealthNote.UpdateRecordCode = "N"
                    mHealthNote.CreateUserId = System.Threading.Thread.CurrentPrincipal.Identity.Name
                    mHealthNote.CreateDate = Now()
                    mHealthNote.IsProtected = CBool(chkProtected.CheckState)
                    If mCertStartDate > Date.MinValue Then mHealthNote.CertStartDate = mCertStartDate

                    ' Next, Verify runs on the filled note. If the text equals the untouched
                    ' template and Verify found nothing, a "control required" error is added. Only
                    ' the first of this form's own errors is copied into the note's rules, and any
                    ' rule present throws FormVerificationException, which ends the loop before
                    ' later IDs are checked.
                    ClearHalo()

                    'call the verify method
                    mHealthNote.Verify()
                    'force the user to enter some text
                    If txtNoteText.Text = mTemplate.ToString AndAlso mHealthNote.BrokenRules.Count = 0 Then
                        ' Reached only when the text box still equals mTemplate. For a general
                        ' note that means empty text; for a breastfeeding template, no edits. A
                        ' SOAP note whose builders added data already differs from mTemplate, so
                        ' this check does not fire for it.
                        mResource = New WIC.Common.ResourceManager
                        mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, mResource.GetString(CType(MessageKeys.ControlRequired, Decimal)).Replace("{Control Label}", "Note Text"), "", "NoteText")
                    End If
                    'toss our error in 
                    If mBrokenRules.Count > 0 Then mHealthNote.BrokenRules.Add(mBrokenRules(0))
                    'throw that exception
                    If mHealthNote.BrokenRules.Count > 0 Then Throw New DRALENIA.BPDS.FormVerificationException(mHealthNote.BrokenRules)
                Next
            Else
                'we didn't verify anything so check our error array
                If mBrokenRules.Count > 0 Then Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If

            ' Save pass, reached only when every ID passed verification.
            If stateWicIDs.Count > 0 Then
                For i As Integer = 0 To stateWicIDs.Count - 1
                    Dim participantID As String = (stateWicIDs(i)).ToString
                    ' Each save gets its own object instead of the one used for verification.
                    mHealthNote = New WIC.Participant.HealthNote  'reint the health note object so its a new one each loop
                    'set the participant id on the selected health note object so verification of rule will function correctly
                    mHealthNote.StateWicId = participantID
                    mHealthNote.Text = txtNoteText.Text.Replace(ControlChars.CrLf, ControlChars.Lf)
                    mHealthNote.TypeCode = mNoteType
                    If BusinessRules.IncludeNotesSubject Then
                        If cboSubject.SelectedIndex = -1 Then
                            mHealthNote.NoteSubjectID = String.Empty
                        Else
                            mHealthNote.NoteSubjectID = CType(cboSubject.SelectedValue, String)
                        End If
                    End If
                    mHealthNote.ApplicationAreaCode = mCurrentApplicationAreaCode
                    mHealthNote.UpdateRecordCode = "N"
                    mHealthNote.CreateUserId = System.Threading.Thread.CurrentPrincipal.Identity.Name
                    mHealthNote.CreateDate = Now()
                    mHealthNote.IsProtected = CBool(chkProtected.CheckState)
                    If mCertStartDate > Date.MinValue Then mHealthNote.CertStartDate = mCertStartDate

                    ClearHalo()

                    'soap notes need line breaks replaced so the text will display in single line for the note grid on the health contact
                    If mHealthNote.TypeCode = "0" Then mHealthNote.Text = mHealthNote.Text.Replace(ControlChars.Lf, "#XX#")

                    ' One save per ID. If a save fails partway, the earlier saves stay stored, the
                    ' exception goes to HandleException and the form stays open without
                    ' DialogResult OK.
                    ServiceAgents.Instance.ParticipantServicesAgent.SaveHealthNote(mHealthNote)
                Next
            End If
            'indicate OK button was selected
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            ' Verification failures land here too, so the user can correct the text and press OK
            ' again.
            HandleException(ex, Text)
        Finally
            ' Runs on success and failure alike, so the wait cursor set at the start never stays
            ' on.
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Disposes the form directly; nothing is saved and DialogResult is not set to OK here.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Drops the form's references when it closes, including after OK's Close call.
    ''' </summary>
    Private Sub frmCreateHealthNote_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        mResource = Nothing
        mBrokenRules = Nothing
        mHealthNote = Nothing
    End Sub

#End Region

#Region " Private Methods "

    Private Sub Verify()
    End Sub

    ''' <summary>
    ''' Builds two buffers side by side. mTemplate gets only the S/O/A/P headings and spacing.
    ''' mNoteText gets the same headings plus data appended by the Add builders, and becomes the
    ''' text box contents. The order matters: AddRiskFactors fills the default assessment and plan
    ''' buffers that the A and P sections read afterwards.
    ''' </summary>
    Private Sub CreateSoapNote()
        Dim businessRuleLookup As New BusinessRules
        Dim healthNotes As New WIC.Participant.HealthNotes
        Try
            ' The subjective heading is left out of both buffers when the business rule says so.
            If BusinessRules.GetNoSubjectiveInSOAP = False Then
                mTemplate.Append("S:")
                mTemplate.Append(ControlChars.CrLf)
                mTemplate.Append(ControlChars.CrLf)
                mNoteText.Append("S:")
                mNoteText.Append(ControlChars.CrLf)
                mNoteText.Append(ControlChars.CrLf)
            End If

            mTemplate.Append("O:")
            mTemplate.Append(ControlChars.CrLf)

            mNoteText.Append("O:")
            mNoteText.Append(ControlChars.CrLf)
            ' These builders append straight into mNoteText; their return values are not used
            ' here.
            AddAnthropContacts()
            AddBloodworkItems()
            mTemplate.Append(ControlChars.CrLf)
            mNoteText.Append(ControlChars.CrLf)

            ' Besides writing the risk factor list, this creates and fills
            ' mDefaultRiskFactorAssessments and mDefaultRiskFactorPlans when their rules are on.
            If AddRiskFactors() Then
                DRALENIA.BPDS.Logger.Write("Add Risk Factors - frmCreateHealthNote.CreateSoapNote - AddRiskFactors")
                mTemplate.Append(ControlChars.CrLf)
                mNoteText.Append(ControlChars.CrLf)
            End If
            ' Goal contacts come before education contacts, each followed by a blank line only
            ' when it wrote something.
            If BusinessRules.GetAddEducationToSOAP Then
                If AddGoalSettingContacts() Then
                    mNoteText.Append(ControlChars.CrLf)
                End If
                If AddEducationContacts() Then
                    mNoteText.Append(ControlChars.CrLf)
                End If
            End If
            mTemplate.Append("A:")
            mTemplate.Append(ControlChars.CrLf)

            mNoteText.Append("A:")
            mNoteText.Append(ControlChars.CrLf)
            ' Default assessments appear under A only when the rule is on and AddRiskFactors
            ' created the buffer, i.e. found a certification with risk factors.
            If businessRuleLookup.GetAddAnalysisToSOAP AndAlso mDefaultRiskFactorAssessments IsNot Nothing Then
                mNoteText.Append(mDefaultRiskFactorAssessments.ToString)
                mNoteText.Append(ControlChars.CrLf)
            End If
            mTemplate.Append(ControlChars.CrLf)

            ' The template gets "P:" with no line break after it, while the note text gets a blank
            ' line, the heading and a line break.
            mTemplate.Append("P:")
            mNoteText.Append(ControlChars.CrLf)
            mNoteText.Append("P:")
            mNoteText.Append(ControlChars.CrLf)

            If businessRuleLookup.GetAddPlanToSOAP AndAlso mDefaultRiskFactorPlans IsNot Nothing Then
                mNoteText.Append(mDefaultRiskFactorPlans.ToString)
                mNoteText.Append(ControlChars.CrLf)
            End If

            ' Referrals are appended under P only when the plan rule is on; AddReferrals writes
            ' nothing when there is no certification.
            If BusinessRules.GetAddPlanToSOAP Then
                mNoteText.Append(ControlChars.CrLf)
                If AddReferrals() Then
                    DRALENIA.BPDS.Logger.Write("Add Referrals - frmCreateHealthNote.CreateSoapNote - AddReferrals")
                    mTemplate.Append(ControlChars.CrLf)

                    mNoteText.Append(ControlChars.CrLf)
                End If
            End If


            ' Turns every line ending into CrLf so the text box shows line breaks, e.g.
            ' "a\r\nb\nc" becomes "a\r\nb\r\nc".
            txtNoteText.Text = Me.mNoteText.ToString.Replace(ControlChars.CrLf, ControlChars.Lf).Replace(ControlChars.Lf, ControlChars.CrLf)

        Catch ex As Exception
            Throw ex
        Finally
            businessRuleLookup = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Asks whether to use the template. On Yes, labelled prompts separated by blank lines go into
    ''' mTemplate and the text box, so OK requires the user to change them. On No, both stay empty
    ''' and OK requires some text.
    ''' </summary>
    Private Sub CreateBrestFeedingNote()
        Dim response As DialogResult
        response = MessageBox.Show("Do you want to use the Breastfeeding Note template?", Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1)
        If response = DialogResult.Yes Then
            mTemplate.Append("Mature Milk in: ")
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append("Frequency of feeds: ")
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append("# wet diapers: ")
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append("# of stools: ")
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append("Time on each breast: ")
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append("Baby's longest sleep period: ")
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append("Nipple problems: ")
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append("Return to school/work: ")
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append("Pumping: ")
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append("Concerns/Questions: ")
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append(ControlChars.CrLf)
            mTemplate.Append("Narrative: ")

            txtNoteText.Text = mTemplate.ToString
        End If
    End Sub

    ''' <summary>
    ''' Appends one line per anthropometric measurement, newest first, with date, length, weight and
    ''' height- and weight-for-age percentiles. WHO statistics are used for measurements on or after
    ''' the cutoff when the child is under 24 months; CDC statistics are used otherwise.
    ''' </summary>
    Private Function AddAnthropContacts() As Boolean
        Dim found As Boolean = False
        Dim anthropStats As CdcStatisticsCalculator.AnthropStatistics

        Dim whoAnthopStats As WhoStatisticsCalculator.AnthropStatistics

        ' A far-future default, so every measurement takes the CDC path when no matching database
        ' version row exists.
        Dim whoAnthropCutOff As DateTime = New DateTime(9999, 12, 31)

        Dim dsDatabaseVersion As New DataSet
        Dim dbVersion As String = "2.16.00"
        ' If the version table has a row, its CreateDttm becomes the WHO cutoff; the code assumes
        ' the returned set has at least one table.
        dsDatabaseVersion = ServiceAgents.Instance.SystemServicesAgent.GetDatabaseVersionTable(dbVersion)
        If dsDatabaseVersion.Tables(0).Rows.Count > 0 Then
            whoAnthropCutOff = CType(dsDatabaseVersion.Tables(0).Rows(0).Item("CreateDttm"), Date)
        End If


        If mParticipant.AnthropContacts Is Nothing = False AndAlso mParticipant.AnthropContacts.Count > 0 Then
            ' The newest-first sort lets the loop stop at the first measurement that is too old.
            mParticipant.AnthropContacts.Sort("MeasurementDate", SortDirection.Descending)
            For Each anthropContact As WIC.Participant.AnthropContact In mParticipant.AnthropContacts
                ' Without a certification every measurement is skipped and nothing is appended.
                If Me.Participant.Certification IsNot Nothing Then
                    ' Keeps measurements taken up to 60 days before the certification start; the
                    ' first older one ends the loop, since all later ones are older still.
                    If anthropContact.MeasurementDate < mParticipant.Certification.StartDate.AddDays(-60) Then
                        Exit For
                    End If
                    mNoteText.Append(anthropContact.MeasurementDate.ToString("MM/dd/yyyy"))
                    mNoteText.Append(" ")
                    ' A zero length prints "Unknown"; otherwise, e.g., 30 inches and 4 eighths
                    ' prints "30 4/8 inches ".
                    If anthropContact.LengthInches <> 0 Then
                        mNoteText.Append(anthropContact.LengthInches.ToString)
                        mNoteText.Append(" ")
                        mNoteText.Append(anthropContact.LengthEighths.ToString)
                        mNoteText.Append("/8 inches ")
                    Else
                        mNoteText.Append("Unknown")
                    End If

                    ' A zero weight prints "Unknown weight."; otherwise, e.g., "20 pounds 3
                    ' ounces.".
                    If anthropContact.WeightPounds <> 0 Then
                        mNoteText.Append(anthropContact.WeightPounds.ToString)
                        mNoteText.Append(" pounds ")
                        mNoteText.Append(anthropContact.WeightOunces.ToString)
                        mNoteText.Append(" ounces.")
                    Else
                        mNoteText.Append("Unknown")
                        mNoteText.Append(" weight.")
                    End If
                    mNoteText.Append(" Height for age percentile: ")

                    ' Age from the real birth date, used only to choose the calculator;
                    ' GetWHOAnthropStats computes its own corrected age.
                    Dim ageInMonths2 As Double = WIC.Common.Utilities.GetAgeInMonths(mParticipant.Member.DateOfBirth, anthropContact.MeasurementDate)

                    If anthropContact.MeasurementDate >= whoAnthropCutOff AndAlso ageInMonths2 < 24 Then
                        whoAnthopStats = GetWHOAnthropStats(anthropContact)
                        ' Percentiles of zero or less print "N/A"; others use two decimals, e.g.
                        ' 45.678 prints "45.68%".
                        If whoAnthopStats.HeightForAgePercent > 0 Then
                            mNoteText.Append(Format(whoAnthopStats.HeightForAgePercent, "#0.00") & "%")
                        Else
                            mNoteText.Append("N/A")
                        End If
                        mNoteText.Append(" Weight for age percentile: ")
                        If whoAnthopStats.WeightForAgePercent > 0 Then
                            mNoteText.Append(Format(whoAnthopStats.WeightForAgePercent, "#0.00") & "%")
                        Else
                            mNoteText.Append("N/A")
                        End If
                    Else
                        anthropStats = GetAnthropStats(anthropContact)
                        If anthropStats.HeightForAgePercent > 0 Then
                            mNoteText.Append(Format(anthropStats.HeightForAgePercent, "#0.00") & "%")
                        Else
                            mNoteText.Append("N/A")
                        End If
                        mNoteText.Append(" Weight for age percentile: ")
                        If anthropStats.WeightForAgePercent > 0 Then
                            mNoteText.Append(Format(anthropStats.WeightForAgePercent, "#0.00") & "%")
                        Else
                            mNoteText.Append("N/A")
                        End If
                    End If

                    mNoteText.Append(ControlChars.CrLf)
                    found = True
                End If
            Next
        End If

    End Function


    ''' <summary>
    ''' Appends one line per bloodwork result, newest first, e.g. "date HGB:x HCT: y Lead:z E.P.:w".
    ''' It stops at the first result more than 60 days before the certification start, and writes
    ''' nothing without a certification.
    ''' </summary>
    Private Function AddBloodworkItems() As Boolean
        Dim found As Boolean = False
        If mParticipant.Certification IsNot Nothing AndAlso mParticipant.BloodworkItems Is Nothing = False AndAlso mParticipant.BloodworkItems.Count > 0 Then
            mParticipant.BloodworkItems.Sort("ResultDate", SortDirection.Descending)
            For Each item As WIC.Participant.Bloodwork In mParticipant.BloodworkItems
                If item.ResultDate < mParticipant.Certification.StartDate.AddDays(-60) Then
                    Exit For
                End If
                mNoteText.Append(item.ResultDate.ToString("MM/dd/yyyy"))
                mNoteText.Append(" HGB:")
                mNoteText.Append(item.Hemoglobin.ToString)
                mNoteText.Append(" HCT: ")
                mNoteText.Append(item.Hematocrit.ToString)
                mNoteText.Append(" Lead:")
                mNoteText.Append(item.Lead.ToString)
                mNoteText.Append(" E.P.:")
                mNoteText.Append(item.Ep.ToString)
                mNoteText.Append(ControlChars.CrLf)
                found = True
            Next
        End If
    End Function

#Region "Add Referrals"
    ''' <summary>
    ''' Fetches the participant's referrals, keeps those from the current certification, and lists
    ''' them grouped by referral date, newest first. Each group has a heading and underline, then
    ''' its non-deleted programs sorted by name, with the organization name when OrganizationId &gt;
    ''' 0. It returns True whenever current referrals exist, even if every one is deleted.
    ''' </summary>
    Private Function AddReferrals() As Boolean

        Dim found As Boolean = False

        If mParticipant.Certification Is Nothing Then
            Return found
        End If

        ' Replaces the participant's referral list with a fresh copy from the service before
        ' filtering.
        mParticipant.ReferralContactListItems = ServiceAgents.Instance.ParticipantServicesAgent.GetReferralContacts(mParticipant.StateWicId)
        'save off  the referrals for the current cert
        GetCurrentCertReferrals()

        If mCurrentReferrals Is Nothing = False AndAlso mCurrentReferrals.Count > 0 Then
            found = True
            Dim orderedReferrals As New ReferralContactListItems
            Dim filters As New Filters
            orderedReferrals = mCurrentReferrals
            orderedReferrals.Sort("ReferralDate", SortDirection.Descending)
            Dim listNumber As Integer = -1

            Dim filteredReferrals As New ReferralContactListItems

            For Each item As ReferralContactListItem In orderedReferrals

                filters = New Filters
                filters.Add(New Filter("ReferralDate", OperatorType.Equal, item.ReferralDate), ComparerType.And_)
                ' filteredReferrals holds the group printed last. Because the list is sorted by
                ' date, items sharing that group's date come together and are skipped here, so
                ' each date is printed once.
                If filteredReferrals.Contains(filters) = False Then
                    filteredReferrals = CType(orderedReferrals.Search(filters), ReferralContactListItems)
                    filteredReferrals.Sort("ProgramName", SortDirection.Ascending)
                    mNoteText.Append("Referrals Provided on ")
                    mNoteText.Append(item.ReferralDate.ToString("MM/dd/yyyy"))
                    mNoteText.Append(ControlChars.CrLf)
                    mNoteText.Append("------------------------------------------------------")
                    mNoteText.Append(ControlChars.CrLf)
                    listNumber += 1
                    For Each filteredItem As ReferralContactListItem In filteredReferrals

                        If filteredItem.IsDeleted <> True Then
                            mNoteText.Append(filteredItem.ProgramName)
                            If filteredItem.OrganizationId > 0 Then
                                mNoteText.Append(" - ")
                                mNoteText.Append(filteredItem.OrganizationName)
                            End If
                            mNoteText.Append(ControlChars.CrLf)
                        End If
                    Next
                    mNoteText.Append(ControlChars.CrLf)
                End If

                filters = Nothing
            Next
        End If
        Return found
    End Function

    ''' <summary>
    ''' Keeps referrals dated on or after the certification start; the caller must have checked that
    ''' a certification exists. An empty or missing list leaves mCurrentReferrals as it was.
    ''' </summary>
    Private Sub GetCurrentCertReferrals()

        If mParticipant.ReferralContactListItems Is Nothing = False AndAlso mParticipant.ReferralContactListItems.Count > 0 Then
            Dim filters As New Filters
            filters.Add(New Filter("ReferralDate", OperatorType.GreaterThanOrEqual, mParticipant.Certification.StartDate), ComparerType.And_)
            mCurrentReferrals = CType(mParticipant.ReferralContactListItems.Search(filters), ReferralContactListItems)
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Loads the certification's risk factors and writes a heading with the certification start
    ''' date, then one line per factor belonging to this certification. It also collects each
    ''' factor's default assessment and plan text when those buffers exist. Returns True only if at
    ''' least one factor matched the certification, and False without a certification.
    ''' </summary>
    Private Function AddRiskFactors() As Boolean
        Dim returnVal As Boolean = False
        If mParticipant.Certification Is Nothing Then
            Return returnVal
        End If
        mParticipant.CertificationRiskFactors = ServiceAgents.Instance.ParticipantServicesAgent.GetCertificationRiskFactors(mParticipant.Certification.CertificationId)
        If mParticipant.CertificationRiskFactors Is Nothing = False AndAlso mParticipant.CertificationRiskFactors.Count > 0 Then
            mNoteText.Append("Risk Factors Assigned on ")
            mNoteText.Append(mParticipant.Certification.StartDate.ToString("MM/dd/yyyy"))
            mNoteText.Append(ControlChars.CrLf)
            mNoteText.Append("----------------------------------")
            mNoteText.Append(ControlChars.CrLf)
            If BusinessRules.GetAddAnalysisToSOAP Then
                mDefaultRiskFactorAssessments = New System.Text.StringBuilder
            End If
            If BusinessRules.GetAddPlanToSOAP Then
                mDefaultRiskFactorPlans = New System.Text.StringBuilder
            End If

            Dim filteredRiskFactorReferences As New RiskFactorReferences
            Dim filters As New Filters
            Dim allRiskFactorReferences As RiskFactorReferences = LoadRiskFactorReferences()
            ' One filter is reused; its value is swapped to each factor's code before searching.
            filters.Add(New Filter("RiskFactorCode", OperatorType.Equal, ""), ComparerType.And_)
            For Each xRiskFactor As RiskFactor In mParticipant.CertificationRiskFactors
                If xRiskFactor.CertificationId = mParticipant.Certification.CertificationId Then
                    returnVal = True
                    mNoteText.Append(xRiskFactor.RiskFactorCode)
                    mNoteText.Append(" ")
                    filters.Item(0).Value = xRiskFactor.RiskFactorCode
                    filteredRiskFactorReferences = CType(allRiskFactorReferences.Search(filters), RiskFactorReferences)
                    ' The description is printed only for exactly one match; the default texts
                    ' below use the first match whenever any exists.
                    If filteredRiskFactorReferences.Count = 1 Then
                        mNoteText.Append(filteredRiskFactorReferences.Item(0).Description)
                    End If
                    mNoteText.Append(ControlChars.CrLf)
                    If mDefaultRiskFactorAssessments IsNot Nothing AndAlso filteredRiskFactorReferences.Count > 0 AndAlso filteredRiskFactorReferences.Item(0).DefaultAssessment.Length > 0 Then
                        mDefaultRiskFactorAssessments.Append(filteredRiskFactorReferences.Item(0).DefaultAssessment)
                        mDefaultRiskFactorAssessments.Append(ControlChars.CrLf)
                    End If
                    If mDefaultRiskFactorPlans IsNot Nothing AndAlso filteredRiskFactorReferences.Count > 0 AndAlso filteredRiskFactorReferences.Item(0).DefaultPlan.Length > 0 Then
                        mDefaultRiskFactorPlans.Append(filteredRiskFactorReferences.Item(0).DefaultPlan)
                        mDefaultRiskFactorPlans.Append(ControlChars.CrLf)
                    End If
                End If
            Next
        End If

        Return returnVal
    End Function

    ''' <summary>
    ''' Reads risk factor reference rows from the local cache, filtered by the participant's WIC
    ''' status and age category (an empty ID when no category is found). It then intersects them
    ''' with the certification's risk factors, making a second service call for that list.
    ''' </summary>
    Private Function LoadRiskFactorReferences() As RiskFactorReferences
        'Get Risk Factor dictionary list items
        Dim ageCat As WIC.Common.AgeCategory = WIC.Participant.ParticipantUtils.GetAgeCategory(mParticipant.Member.WicStatusCode, mParticipant.Member.DateOfBirth)
        Dim ageCatID As String
        If ageCat Is Nothing = False Then
            ageCatID = ageCat.AgeCategoryId
        Else
            ageCatID = String.Empty
        End If
        Dim filters3 As New Filters
        filters3.Add(New Filter("WicStatus", OperatorType.Equal, mParticipant.Member.WicStatusCode), ComparerType.And_)
        filters3.Add(New Filter("AgeCategoryId", OperatorType.Equal, ageCatID), ComparerType.And_)
        Dim referenceData As New WIC.LocalCache.LocalReferenceData
        Dim tmp As New RiskFactorReferences
        Dim certRiskFactors As New RiskFactorReferences
        referenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.RiskFactor, WIC.Participant.Mapping.RiskFactorReferenceMapping.GetMappings, tmp, filters3, False)
        certRiskFactors = tmp.GetIntersection(WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetCertificationRiskFactors(mParticipant.Certification.CertificationId), False, True)
        Return certRiskFactors
    End Function

    ''' <summary>
    ''' Lists education contacts inside the latest certification's window, newest first. Each
    ''' contact gets an "Individual" heading for MethodCode 1, otherwise "Group", then the
    ''' descriptions of its topics that match the local topic table on code, method and type.
    ''' Returns True only if some description was printed, so headings alone leave it False.
    ''' </summary>
    Private Function AddEducationContacts() As Boolean
        Dim found As Boolean = False
        Dim referenceData As New WIC.LocalCache.LocalReferenceData
        Dim educationTopicsFromLocalReference As New WIC.Participant.EducationTopics
        Dim educationTopicFromLocalReference As New WIC.Participant.EducationTopic
        Dim topicFilter As New Filters
        If mParticipant.EducationContacts Is Nothing = False AndAlso mParticipant.EducationContacts.Count > 0 Then
            mParticipant.EducationContacts.Sort("ContactDate", SortDirection.Descending)

            If mParticipant.Certifications Is Nothing = False AndAlso mParticipant.Certifications.Count > 0 Then
                Dim cert As WIC.Participant.Certification = mParticipant.Certifications.LatestCert
                'get all the education topics from the local database
                referenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Topic, WIC.Participant.Mapping.EducationTopicMapping.GetMappings, educationTopicsFromLocalReference, Nothing, False)
                Dim addedDateNote As Boolean = False
                For ii As Integer = 0 To mParticipant.EducationContacts.Count - 1
                    Dim contact As WIC.Participant.EducationContact = mParticipant.EducationContacts(ii)
                    Dim addContact As Boolean = False


                    ' An EndDate of Date.MinValue means the certification is open-ended, so only
                    ' the start bound applies; otherwise both ends are inclusive.
                    If cert.EndDate <> Date.MinValue Then
                        If contact.ContactDate >= cert.StartDate AndAlso contact.ContactDate <= cert.EndDate Then
                            addContact = True
                        End If
                    ElseIf contact.ContactDate >= cert.StartDate Then
                        addContact = True
                    End If

                    If addContact = True Then
                        ' Puts a blank line between contact groups, but not before the first one.
                        If addedDateNote Then
                            mNoteText.Append(ControlChars.CrLf)
                        End If

                        If contact.MethodCode = 1 Then
                            mNoteText.Append("Individual topics discussed on ")
                        Else
                            mNoteText.Append("Group topics discussed on ")
                        End If
                        mNoteText.Append(contact.ContactDate.ToShortDateString)
                        mNoteText.Append(ControlChars.CrLf)
                        mNoteText.Append("---------------------------------------------------")
                        mNoteText.Append(ControlChars.CrLf)
                        For Each item As WIC.Participant.EducationContactItem In contact.EducationContactItems

                            Dim filteredEducationTopics As New WIC.Participant.EducationTopics
                            topicFilter = New Filters
                            ' The search narrows by topic code only; the loop below also requires
                            ' the method and type to match and prints the first such topic.
                            topicFilter.Add(New Filter("TOPICCODe", OperatorType.Equal, item.TopicCode), ComparerType.And_)
                            filteredEducationTopics = CType(educationTopicsFromLocalReference.Search(topicFilter), WIC.Participant.EducationTopics)
                            For Each educationTopicFromLocalReference In filteredEducationTopics
                                If educationTopicFromLocalReference.TopicCode = item.TopicCode AndAlso educationTopicFromLocalReference.MethodCode = item.MethodCode AndAlso educationTopicFromLocalReference.TypeCode = item.TypeCode Then
                                    mNoteText.Append(educationTopicFromLocalReference.Description)
                                    mNoteText.Append(ControlChars.CrLf)
                                    found = True
                                    Exit For
                                End If
                            Next
                        Next

                        addedDateNote = True
                    End If
                Next

            Else
                Return found
            End If
        End If

        Return found
    End Function


    ''' <summary>
    ''' Lists goal contacts inside the latest certification's window, newest first, under a single
    ''' heading written before the first one. Each entry shows the contact date, the goal
    ''' description from the infant, child or third goal dictionary by WIC status, and a result
    ''' line. Returns True if any goal was written.
    ''' </summary>
    Private Function AddGoalSettingContacts() As Boolean
        Dim found As Boolean = False

        If mParticipant.GoalContacts Is Nothing = False AndAlso mParticipant.GoalContacts.Count > 0 Then
            Dim addedGoalSettingContact As Boolean = False

            mParticipant.GoalContacts.Sort("ContactDate", SortDirection.Descending)

            If mParticipant.Certifications Is Nothing = False AndAlso mParticipant.Certifications.Count > 0 Then
                Dim myCert As WIC.Participant.Certification = mParticipant.Certifications.LatestCert

                For i As Integer = 0 To mParticipant.GoalContacts.Count - 1

                    Dim goalSettingContact As WIC.Participant.GoalContact
                    goalSettingContact = mParticipant.GoalContacts(i)

                    Dim addContact As Boolean = False

                    ' Same window rule as the education contacts: inclusive on both ends, or
                    ' open-ended when EndDate is Date.MinValue.
                    If myCert.EndDate <> Date.MinValue Then
                        If goalSettingContact.ContactDate >= CDate(myCert.StartDate) AndAlso goalSettingContact.ContactDate <= CDate(myCert.EndDate) Then
                            addContact = True
                        End If
                    ElseIf goalSettingContact.ContactDate >= CDate(myCert.StartDate) Then
                        addContact = True
                    End If

                    If addContact Then
                        If addedGoalSettingContact = False Then
                            mNoteText.Append("Goal Setting Contacts")

                            mNoteText.Append(ControlChars.CrLf)
                            mNoteText.Append("-------------------------------")
                            mNoteText.Append(ControlChars.CrLf)
                        Else
                            mNoteText.Append(ControlChars.CrLf)
                        End If

                        mNoteText.Append("Goal set on ")
                        mNoteText.Append(goalSettingContact.ContactDate.ToShortDateString)

                        mNoteText.Append(": ")

                        If goalSettingContact.WicStatus = WIC.Common.Enums.WicStatusCode.Infant Then
                            mNoteText.Append(WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Goal_Infant, goalSettingContact.GoalCode, False))
                        ElseIf goalSettingContact.WicStatus = WIC.Common.Enums.WicStatusCode.Child Then
                            mNoteText.Append(WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Goal_Child, goalSettingContact.GoalCode, False))
                        Else
                            mNoteText.Append(WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Goal_PreGnmt, goalSettingContact.GoalCode, False))
                        End If

                        mNoteText.Append(ControlChars.CrLf)
                        mNoteText.Append("Goal Result: ")
                        mNoteText.Append(WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.Goal_Result_Code, goalSettingContact.GoalResultCode, False))

                        mNoteText.Append(ControlChars.CrLf)

                        addedGoalSettingContact = True
                        found = True

                    End If
                Next
            Else
                Return found
            End If
        End If
        Return found
    End Function

#Region " Anthrop Stats Methods "

    ''' <summary>
    ''' Converts the measurement to metric for the CDC calculator, using age from the real birth
    ''' date. Eighths count 0.125 inch and ounces 0.0625 pound, e.g. 30 in 4/8 becomes 30.5 inches
    ''' and 20 lb 8 oz becomes 20.5 pounds. Gender "M" maps to Boy and any other code to Girl; the
    ''' recumbent flag picks the measurement style.
    ''' </summary>
    Private Function GetAnthropStats(ByVal contact As WIC.Participant.AnthropContact) As CdcStatisticsCalculator.AnthropStatistics

        Dim ageInMonths As Double = WIC.Common.Utilities.GetAgeInMonths(mParticipant.Member.DateOfBirth, contact.MeasurementDate)
        Dim gender As CdcStatisticsCalculator.GenderTypeEnum
        Dim statsCalculator As New CdcStatisticsCalculator
        Dim heightInCm As Double = CdcStatisticsCalculator.InchesToCm(contact.LengthInches + (contact.LengthEighths * 0.125), False)
        Dim weightInKg As Double = CdcStatisticsCalculator.LbsToKg(contact.WeightPounds + (contact.WeightOunces * 0.0625), False)
        Dim measurementStyle As CdcStatisticsCalculator.MeasurementStyleEnum

        If mParticipant.Member.GenderCode = "M" Then
            gender = CdcStatisticsCalculator.GenderTypeEnum.Boy
        Else
            gender = CdcStatisticsCalculator.GenderTypeEnum.Girl
        End If

        If contact.WasRecumbent Then
            measurementStyle = CdcStatisticsCalculator.MeasurementStyleEnum.Recumbent
        Else
            measurementStyle = CdcStatisticsCalculator.MeasurementStyleEnum.Standing
        End If

        Return statsCalculator.GetAnthropStatistics(ageInMonths, gender, heightInCm, weightInKg, measurementStyle)
    End Function

    ''' <summary>
    ''' Computes WHO percentiles from an age that may be corrected for short gestation. Gestation is
    ''' weeks × 7 plus days; at or below PrematurityDaysLimit the birth date is pushed forward by
    ''' 280 minus that total. For example, 34 weeks 3 days = 241 days shifts it by 39 days, while 38
    ''' weeks = 266 days gives no shift.
    ''' </summary>
    Private Function GetWHOAnthropStats(ByVal contact As WIC.Participant.AnthropContact) As WhoStatisticsCalculator.AnthropStatistics
        Dim daysGestation As Integer = 0
        If mParticipant.Child Is Nothing = False Then
            ' Days are added only when weeks are numeric, so days without weeks fall to the 1000
            ' branch.
            If IsNumeric(Me.mParticipant.Child.WeeksGestation) Then
                daysGestation = Me.Participant.Child.WeeksGestation * 7
                If IsNumeric(Me.mParticipant.Child.DaysGestation) Then
                    daysGestation += mParticipant.Child.DaysGestation
                End If
            Else
                'participants without weeks gestation are not adjusted for prematurity (see the adjustment below)
                daysGestation = 1000
            End If
        Else
            ' Without a child record, 1000 exceeds the limit, so no correction is applied.
            daysGestation = 1000
        End If

        'assign adjustment days if criteria is met for premature babies
        Dim adjustMaturity As Date

        adjustMaturity = mParticipant.Member.DateOfBirth
        If daysGestation <= PrematurityDaysLimit Then
            Dim adjustmentDaysGestation As Integer = 280 - daysGestation
            adjustMaturity = mParticipant.Member.DateOfBirth.AddDays(adjustmentDaysGestation)
        End If

        'calculate the age in months using the new maturity date
        'ageInMonths is the key to ensure we get the right statistics for our chart later
        Dim ageInMonths As Double = WIC.Common.Utilities.GetAgeInMonths(adjustMaturity, contact.MeasurementDate)

        Dim gender As WhoStatisticsCalculator.GenderTypeEnum
        Dim statsCalculator As New WhoStatisticsCalculator
        ' The same unit conversion as the CDC path, but through the WHO calculator's helpers.
        Dim heightInCm As Double = WhoStatisticsCalculator.InchesToCm(contact.LengthInches + (contact.LengthEighths * 0.125))
        Dim weightInKg As Double = WhoStatisticsCalculator.LbsToKg(contact.WeightPounds + (contact.WeightOunces * 0.0625))

        If mParticipant.Member.GenderCode = "M" Then
            gender = WhoStatisticsCalculator.GenderTypeEnum.Boy
        Else
            gender = WhoStatisticsCalculator.GenderTypeEnum.Girl
        End If

        Return statsCalculator.GetAnthropStatistics(ageInMonths, gender, heightInCm, weightInKg)
    End Function

#End Region

#Region " Load Note Subjects "

    ''' <summary>
    ''' Load the note subject list into the subject combo box
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub LoadNoteSujects()
        Dim myDictionaryListItems As New DictionaryListItems
        Try
            myDictionaryListItems = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.Note_Subject, True, False)
            ' A separate BindingContext gives the combo its own position in the list, independent
            ' of other controls on the form.
            cboSubject.BindingContext = New BindingContext
            With cboSubject
                .DataSource = myDictionaryListItems
                ' ExternalID becomes SelectedValue, which OK stores as the note's NoteSubjectID.
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
            End With
            ' No subject is preselected; unless the user picks one, OK sends an empty subject ID.
            cboSubject.SelectedIndex = -1

        Catch ex As Exception
            Throw ex
        Finally
            myDictionaryListItems = Nothing
        End Try
    End Sub

#End Region

#Region "Data Grid Objects"
    ''' <summary>
    ''' Add the columns to the data grid and sets the width, data property name, and header text.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub AddSearchColumnsToDataGrid()

        ' Column order matters: OK reads cell 0 as the include flag and cell 1 as the state WIC
        ' ID.
        Dim Include As New DataGridViewCheckBoxColumn
        Dim stateWicIdColumn As New DataGridViewTextBoxColumn
        With Include
            .DataPropertyName = "Include"
            .HeaderText = "Include"
            .Width = 50
        End With
        With stateWicIdColumn
            .DataPropertyName = "StateWicID"
            .HeaderText = "State WIC ID"
            .Width = 100
        End With

        Dim LastName As New DataGridViewTextBoxColumn
        With LastName
            .DataPropertyName = "LastName"
            .Width = 120
            .HeaderText = "Last Name"
        End With

        Dim FirstName As New DataGridViewTextBoxColumn
        With FirstName
            .DataPropertyName = "FirstName"
            .Width = 120
            .HeaderText = "First Name"
        End With

        dgParticipants.ColumnHeadersVisible = True
        dgParticipants.Columns.Add(Include)
        dgParticipants.Columns.Add(stateWicIdColumn)
        dgParticipants.Columns.Add(LastName)
        dgParticipants.Columns.Add(FirstName)
        ' Only the Include column stays editable.
        dgParticipants.Columns(1).ReadOnly = True
        dgParticipants.Columns(2).ReadOnly = True
        dgParticipants.Columns(3).ReadOnly = True

        ' Columns added by name alone are string columns, so the Include values become
        ' "True"/"False", which is what OK compares against.
        Dim table As New DataTable
        table.Columns.Add("Include")
        table.Columns.Add("StateWicID")
        table.Columns.Add("LastName")
        table.Columns.Add("FirstName")
        ' With no household members the grid is empty, and OK then reports that an include
        ' selection is required.
        If mMembers Is Nothing = False AndAlso mMembers.Count > 0 Then
            For Each member As WIC.Participant.Member In mMembers
                ' Only the form's own participant starts checked.
                If member.StateWicId = mStateWicId Then
                    table.Rows.Add(True, member.StateWicId, member.LastName, member.FirstName)
                Else
                    table.Rows.Add(False, member.StateWicId, member.LastName, member.FirstName)
                End If
            Next
        End If
        dgParticipants.AllowUserToAddRows = False
        ' Set before binding, so only the four defined columns appear, matched to the table by
        ' DataPropertyName.
        dgParticipants.AutoGenerateColumns = False
        dgParticipants.DataSource = table

    End Sub
#End Region

#End Region

End Class
