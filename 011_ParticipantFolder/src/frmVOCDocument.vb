' Records an optional termination for the participant, then raises the VOC count, saves the
' participant, prints the VOC document and, when a business rule calls for it, saves a protected
' health note. Load fills the termination reason list and shows any existing termination with its
' controls disabled, and the checkbox toggles them. btnOK_Click runs Verify, which throws to stop
' before anything is saved. It then reloads the certification, saves, gathers risk factors, site
' and staff details into report parameters, and prints. The Participant property must be set
' before the form loads, because Load and OK both use its Member and Certification.
Imports WIC.Participant
Imports WIC.Windows.Common.HaloSafe
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

Public Class frmVOCDocument
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Private Members "

    ''' <summary>
    ''' Backs the Participant property. btnOK_Click replaces it with the object that SaveParticipant
    ''' returns, so from that point the rest of the handler reads the saved copy.
    ''' </summary>
    Private mParticipant As Participant
    ''' <summary>
    ''' Default note type code. GetSystemNoteTypeSujectValues overwrites it only when the dictionary
    ''' search finds exactly one match, and it is sent to HealthNote.TypeCode as a string.
    ''' </summary>
    Private mSysNoteTypeVal As Short = 1 'This value may change
    ''' <summary>
    ''' Stays Nothing unless exactly one subject item matches. While it is Nothing the health note
    ''' is saved with no subject and IsSystemNote is not set.
    ''' </summary>
    Private mSysNoteSubjectVal As String = Nothing 'This value may change


    Private Const FormTitle As String = "Produce VOC Document"
    ''' <summary>
    ''' Compared after CDbl with the Asc of the pressed character, so the KeyPress handler reacts to
    ''' character code 13, which the Enter key produces.
    ''' </summary>
    Private Const EnterKey As String = "13"
    ''' <summary>
    ''' The type and subject lookups each pair a category constant with a description constant, and
    ''' both must match a dictionary row exactly.
    ''' </summary>
    Private Const SysGenNotesType As String = "System Note"
    Private Const SysGenNotesText As String = "VOC Document Produced"
    Private Const NotesSubjectCategory As String = "NOTESUBJECT"
    Private Const NotesTypeCategory As String = "NOTETYPE"
#End Region

#Region " Public Properties "


    ''' <summary>Gets or sets the participant.</summary>
    ''' <value>The participant.</value>
    Public Property Participant() As Participant
        Get
            Return Me.mParticipant
        End Get
        Set(ByVal Value As Participant)
            Me.mParticipant = Value
        End Set
    End Property

#End Region

#Region " Private functions "

    ''' <summary>
    ''' Gathers every rule violation into one list and, in Finally, throws a single
    ''' FormVerificationException if any exist. It returns normally only when the list is empty.
    ''' btnOK_Click relies on that exception to stop before the save.
    ''' </summary>
    Private Sub Verify()

        Dim ruleList As DRALENIA.BPDS.Rules
        Dim resManager As New ResourceManager

        ruleList = New DRALENIA.BPDS.Rules
        Try
            ruleList.Clear()

            Me.ClearHalo()

            ' The date range check applies only to a date the user can edit while the box is
            ' checked; both ends are inclusive (today through the certification end date).
            If Me.chkTerminate.Checked AndAlso Me.uccTerminationDate.Enabled AndAlso _
               Me.uccTerminationDate.Value IsNot DBNull.Value Then
                'the termination date has been recorded. It must not be before today
                'and must not be after the certification end date
                If Me.uccTerminationDate.Value < Date.Today Or _
                   Me.uccTerminationDate.Value > Me.Participant.Certification.EndDate Then

                    ' Example: with today as the 10th and a certification end on the 20th, a date
                    ' of the 9th or the 21st fails, while the 10th and the 20th pass.
                    ruleList.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, resManager.GetString(10170), "", "TerminationDate")

                End If

            End If

            ' The required-value checks run whenever the box is checked, even while the date
            ' control is disabled. The range check above is skipped in that state.
            If Me.chkTerminate.Checked Then

                If Me.uccTerminationDate.Value Is DBNull.Value Then

                    ruleList.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                        resManager.GetString(10032).Replace("{Control Label}", "Termination Date"), _
                        "", "TerminationDate")

                End If

                ' Index -1 means no reason was chosen. LoadTerminationReason leaves the list at -1
                ' on load.
                If Me.cboTerminationReason.SelectedIndex = -1 Then
                    ruleList.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                        resManager.GetString(10139).Replace("{control label}", _
                        "Termination Reason") & ".", _
                        "", "TerminationReason")
                End If

            End If

        Catch ex As Exception
            ' Any exception raised during the checks becomes an error rule with no field name, so
            ' it reaches the caller through the same verification exception.
            ruleList.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, ex.Message, "", "")
        Finally

            ' Placing the check in Finally means it runs whether or not a check threw, so the
            ' caught exception's message is still reported.
            If ruleList.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(ruleList)
            End If

            resManager = Nothing
            ruleList = Nothing
        End Try

    End Sub

    ''' <summary>Returns the current risk factor references.</summary>
    ''' <returns>A list of current risk factor references </returns>
    Private Function LoadRiskFactorReferences() As RiskFactorReferences

        ' Selects reference rows for the member's WIC status that are in effect today. The status
        ' filter is ANDed with one nested group holding the effective and expiration conditions,
        ' including an Or for a null expiration date.
        Dim referenceFilters As Filters = New Filters
        Dim rfFilters As Filters = New Filters

        referenceFilters.Add(New Filter("WicStatus", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
            Me.Participant.Member.WicStatusCode), ComparerType.And)

        rfFilters = New Filters
        rfFilters.Add(New Filter("EffectiveDate", OperatorType.LessThanOrEqualTo, Date.Today), _
                     ComparerType.And)
        rfFilters.Add(New Filter("ExpirationDate", OperatorType.GreaterThanOrEqualTo, _
            Date.Today), ComparerType.And)
        rfFilters.Add(New Filter("ExpirationDate", _
                      OperatorType.IsNull, Nothing), _
                      ComparerType.Or)

        referenceFilters.Add(rfFilters, ComparerType.And)

        ' Reads from the local reference cache. Each call returns a new collection, which lets
        ' btnOK_Click call this twice and intersect the two results independently.
        Dim localData As New WIC.LocalCache.LocalReferenceData
        Dim rfReferences As New RiskFactorReferences

        localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.RiskFactorReferenceTable, _
                            WIC.Participant.Mapping.RiskFactorReferenceMapping.GetMappings(), _
                            rfReferences, referenceFilters, False)

        Return rfReferences


    End Function

    ''' <summary>
    ''' Binds the termination reasons, sorted by Description, to the combo. Because ValueMember is
    ''' ExternalID, SelectedValue is the code that OK saves to TerminationReasonCode and that Load
    ''' matches against.
    ''' </summary>
    Private Sub LoadTerminationReason()
        Dim terminationReasonList As WIC.LocalCache.DictionaryListItems

        Try
            terminationReasonList = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.TerminationReason, False, False)
            terminationReasonList.Sort("Description", SortDirection.Ascending)

            With Me.cboTerminationReason
                ' A new BindingContext gives the combo its own currency manager, so its selection
                ' is not tied to any other control bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = terminationReasonList
                .ValueMember = "ExternalID"
                .DisplayMember = "Description"
                ' Leaves no reason preselected, so the user must pick one when terminating.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            terminationReasonList = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Loads the whole ReferenceDictionaryItem table from the local cache with no filter, then runs
    ''' two in-memory searches: one for the note type and one for the note subject.
    ''' </summary>
    Private Sub GetSystemNoteTypeSujectValues()
        'Will retrieve system note type and subject values from the dictionary tables
        '1. Use search method in dictionary item and perform two searches as there is no 
        '   stored procedure that returns two search values for the ReferenceDictionaryItem table data.

        Dim searchFilters As Filters
        Dim localData As New WIC.LocalCache.LocalReferenceData
        Dim noteSubjectList, noteTypeList As WIC.Utilities.ReferenceDictionaryItems
        Dim refDictionaryList As New WIC.Utilities.ReferenceDictionaryItems

        noteTypeList = New WIC.Utilities.ReferenceDictionaryItems
        noteSubjectList = New WIC.Utilities.ReferenceDictionaryItems
        searchFilters = New Filters

        Try
            'do two searches for the note type and the note subject
            'Note Type search first
            localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ReferenceDictionaryItemTable, _
                            WIC.Utilities.Mapping.ReferenceDictionaryItemMapping.GetMappings(), _
                            refDictionaryList, Nothing, False)

            searchFilters.Add(New Filter("CATEGORY", OperatorType.EqualTo, NotesTypeCategory), ComparerType.And)
            searchFilters.Add(New Filter("DESCRIPTION", OperatorType.EqualTo, SysGenNotesType), ComparerType.And)
            noteTypeList = refDictionaryList.Search(searchFilters)
            searchFilters = Nothing

            'Note Subject Search second
            searchFilters = New Filters
            searchFilters.Add(New Filter("CATEGORY", OperatorType.EqualTo, NotesSubjectCategory), ComparerType.And)
            searchFilters.Add(New Filter("DESCRIPTION", OperatorType.EqualTo, SysGenNotesText), ComparerType.And)
            noteSubjectList = refDictionaryList.Search(searchFilters)

            ' Both conditions together mean exactly one match. With zero matches or duplicate rows
            ' the field keeps its previous value; for example, two matching "System Note" rows
            ' leave the type at 1.
            If noteTypeList.Count > 0 AndAlso noteTypeList.Count = 1 Then
                ' CShort throws if ExternalId is not numeric. This method runs after printing, so
                ' such an error reaches btnOK_Click's handler after the save and print have
                ' already happened.
                Me.mSysNoteTypeVal = CShort(noteTypeList(0).ExternalId)
            End If
            If noteSubjectList.Count > 0 AndAlso noteSubjectList.Count = 1 Then
                Me.mSysNoteSubjectVal = noteSubjectList(0).ExternalId
            End If

        Catch ex As Exception
            Throw ex
        Finally
            localData = Nothing
            refDictionaryList = Nothing
            noteTypeList = Nothing
            noteSubjectList = Nothing
            searchFilters = Nothing
        End Try

    End Sub
#End Region

#Region " Private Events "
    Private Sub frmVOCDocument_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Cursor = Cursors.WaitCursor
        ' Looks for the help file in a help folder beside the application's base directory, one
        ' level up from it.
        HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory() & "..\help\" & "Clinic.chm"
        Dim resManager As New ResourceManager

        Try
            'set form icon and text 
            Me.Icon = resManager.GetIcon(4037)
            Me.Text = FormTitle

            Dim vocCert As New Certification
            vocCert = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(Me.Participant.Certification.CertificationId)

            'Load termination reason dropdown
            LoadTerminationReason()

            ' Pre-fills the controls only for a member who is already terminated, copying the
            ' stored date and reason code.
            If Me.Participant.Member.IsTerminated Then
                ' Setting Checked raises CheckedChanged, which enables the date and reason
                ' controls. The two lines after this If disable them again.
                Me.chkTerminate.Checked = Me.Participant.Member.IsTerminated
                Me.uccTerminationDate.Value = Me.Participant.Certification.TerminationDate
                Me.cboTerminationReason.SelectedValue = Me.Participant.Certification.TerminationReasonCode
            End If

            ' Runs last, so both controls are disabled after load. For an already terminated
            ' member the box is checked but the controls stay locked until the user unchecks and
            ' re-checks it.
            Me.uccTerminationDate.Enabled = False
            Me.cboTerminationReason.Enabled = False

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            resManager = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Keeps the enabled state of both controls in step with the checkbox. Values left in the
    ''' controls after unchecking are ignored, because OK applies them only when the box is checked.
    ''' </summary>
    Private Sub chkTerminate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTerminate.CheckedChanged
        Me.Cursor = Cursors.WaitCursor

        Try
            Me.cboTerminationReason.Enabled = Me.chkTerminate.Checked
            Me.uccTerminationDate.Enabled = Me.chkTerminate.Checked
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' When no date is set, suppresses the Up and Down arrows. KeyData must equal the bare key, so
    ''' an arrow pressed with a modifier such as Shift is not suppressed.
    ''' </summary>
    Private Sub uccTerminationDate_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles uccTerminationDate.KeyDown
        Me.Cursor = Cursors.WaitCursor

        Try

            If Me.uccTerminationDate.Value Is DBNull.Value And _
                (e.KeyData = Keys.Up Or e.KeyData = Keys.Down) Then

                e.Handled = True
            End If

        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The order matters. Verify runs first, then the certification is reloaded, the participant is
    ''' saved, the report is printed and the optional note is written. A failure at any step shows
    ''' an error and leaves the form open, and earlier steps such as the save are not undone.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Me.Cursor = Cursors.WaitCursor

        'Get user logged into PC for health note message.
        Dim un As New WIC.Shared.Security.AuthenticationManager
        Dim vocCount As Integer
        Dim listOfInstruments As WIC.FoodInstruments.FoodInstrumentPrintListItems
        Dim theCert As Certification
        Dim settings As WIC.Windows.Reporting.PrintSettings
        Dim engine As WIC.Windows.Reporting.ReportEngine
        Dim reportParam As New WIC.Reporting.ReportParameter
        settings = New WIC.Windows.Reporting.PrintSettings
        Dim reportParams() As WIC.Reporting.ReportParameter
        Dim stateName As New System.Text.StringBuilder
        Dim rfReferences As RiskFactorReferences
        Dim userName As New System.Text.StringBuilder
        Dim profile As New WIC.Security.UserProfile
        engine = New WIC.Windows.Reporting.ReportEngine
        listOfInstruments = New WIC.FoodInstruments.FoodInstrumentPrintListItems
        theCert = New Certification

        Try
            Me.Verify()
            ' Get the CURRENT Certification for the Participant so that we update
            ' the current VOC count - this is necessary so that we don't wipeout data if one User
            ' brings up the VOC document but postpones printing and then another User goes in to 
            ' add a change in certification.
            theCert = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetCertification(Me.Participant.Certification.CertificationId)
            ' Takes the count from a freshly fetched certification rather than the loaded copy.
            ' Example: if the form loaded with 2 and another user has since printed, making it 3,
            ' this save stores 4.
            vocCount = theCert.VOCCount

            If Me.chkTerminate.Checked Then
                Me.Participant.Member.IsTerminated = True
                ' Verify has already ensured the date is not DBNull when the box is checked, so
                ' CDate receives a value.
                Me.Participant.Certification.TerminationDate = CDate(Me.uccTerminationDate.Value)
                Me.Participant.Member.TerminatedDate = CDate(Me.uccTerminationDate.Value)
                Me.Participant.Certification.TerminationReasonCode = CStr(Me.cboTerminationReason.SelectedValue)

            End If

            ' The count is incremented on every successful OK, whether or not the member is being
            ' terminated.
            Me.Participant.Certification.VOCCount = vocCount + 1
            Me.Participant.Member.HasVocDocument = True

            Logger.Write("Add Risk Factors - frmVocDocument.click - SaveParticipant")
            ' From here on, Participant refers to the object returned by the save.
            Participant = WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveParticipant(Me.Participant)

            ' rework - risk factors are now at participant level and are handled by new procedure
            'so we should add the risk factors here rather than in the printout!

            listOfInstruments = _
                WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentPrints(Me.Participant.StateWicId, _
                Now.Date)


            ' The first reference set is narrowed with GetIntersection against the participant's
            ' CertificationRiskFactors.
            rfReferences = LoadRiskFactorReferences()
            rfReferences = rfReferences.GetIntersection(Participant.CertificationRiskFactors, False, True)

            Dim rfReferencesNew As RiskFactorReferences = LoadRiskFactorReferences()

            Dim RiskFactorSources As RiskFactors = Nothing

            ' Uses the last CertRiskFactorListItem's certification as the source of risk factors.
            ' When the list is Nothing or empty, RiskFactorSources stays Nothing and is passed
            ' that way to GetIntersection.
            If Participant.CertRiskFactorListItems IsNot Nothing Then
                If Participant.CertRiskFactorListItems.Count > 0 Then

                    Dim riskFactorItem As CertRiskFactorListItem = _
                        Participant.CertRiskFactorListItems(Participant.CertRiskFactorListItems.Count - 1)

                    RiskFactorSources = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetCertificationRiskFactors(riskFactorItem.CertificationId)

                End If
            End If

            rfReferencesNew = rfReferencesNew.GetIntersection(RiskFactorSources, True, True)

            ' Merges the two sets. If the first is empty the second replaces it outright;
            ' otherwise a new reference is appended only when no existing one matches on all five
            ' compared fields.
            If rfReferencesNew IsNot Nothing Then
                If rfReferences Is Nothing OrElse rfReferences.Count = 0 Then
                    rfReferences = rfReferencesNew
                Else
                    Dim result As Boolean

                    For Each RFnew As RiskFactorReference In rfReferencesNew
                        ' True means no existing reference has matched this one yet.
                        result = True

                        For Each RFOld As RiskFactorReference In rfReferences
                            If RFnew.RiskFactorCode = RFOld.RiskFactorCode AndAlso _
                                RFnew.WicStatusCode = RFOld.WicStatusCode AndAlso _
                                RFnew.AgeCategoryCode = RFOld.AgeCategoryCode AndAlso _
                                RFnew.AmountBreastfeeding = RFOld.AmountBreastfeeding AndAlso _
                                RFnew.AmountBreastfeeding2 = RFOld.AmountBreastfeeding2 Then
                                result = False
                                Exit For
                            End If
                        Next

                        If result Then
                            rfReferences.Add(RFnew)
                        End If
                    Next
                End If
            End If

            ' Overwrites each Description with the risk factor code, so the report receives codes
            ' in that field.
            For Each rf As RiskFactorReference In rfReferences
                rf.Description = rf.RiskFactorCode
            Next

            Dim bloodworkItem As Bloodwork
            For Each bloodworkItem In Participant.BloodworkItems
                ' Fills each bloodwork item's exception reason description from the
                ' BloodlevelExcReason dictionary before printing.
                bloodworkItem.ExceptionReasonDescription = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.BloodlevelExcReason, bloodworkItem.ExceptionReasonCode, False)
            Next


            Dim localData As New WIC.LocalCache.LocalReferenceData

            Dim siteServices As New WIC.Utilities.ServiceSites

            ' Loads the full service sites table, then filters it in memory by the member's agency
            ' and clinic.
            localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSitesTable, _
                            WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), siteServices, Nothing, False)

            Dim siteFilters As New Filters
            siteFilters.Add(New Filter("AGENCYID", OperatorType.EqualTo, Participant.Member.AgencyId), ComparerType.And)
            siteFilters.Add(New Filter("SERVICESITEID", OperatorType.EqualTo, Participant.Member.ClinicId), ComparerType.And)

            Dim siteItems As WIC.Utilities.ServiceSites = CType(siteServices.Search(siteFilters), WIC.Utilities.ServiceSites)
            Dim siteItem As WIC.Utilities.ServiceSite

            ' Uses the site only when exactly one matches. Otherwise a new ServiceSite is used,
            ' and the agency, address and phone parameters come from that object.
            If siteItems.Count = 1 Then
                siteItem = siteItems(0)
            Else
                siteItem = New WIC.Utilities.ServiceSite
            End If

            stateName.Append(WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetStateProfile.Name)
            stateName.Append(" ")
            stateName.Append("WIC Program")

            profile = WIC.ServiceAgents.Instance.SystemServicesAgent.GetUserProfile(un.CurrentUser.UserId)

            ' Builds a name such as "Ann B. Lee", or "Ann Lee" when the middle initial is empty.
            ' In VB, the <> comparison treats Nothing the same as String.Empty.
            userName.Append(profile.FirstName)

            If profile.MiddleInitial <> String.Empty Then
                userName.Append(" ")
                userName.Append(profile.MiddleInitial)
                userName.Append(".")
            End If

            userName.Append(" ")
            userName.Append(profile.LastName)

            profile = Nothing


            'Add datasource
            reportParams = CType(System.Array.CreateInstance(reportParam.GetType(), 16), WIC.Reporting.ReportParameter())


            reportParams(0) = New WIC.Reporting.ReportParameter
            reportParams(0).Name = "parStateWicProgram"
            reportParams(0).Value = WIC.LocalCache.BusinessRules.GetReportHeading()

            reportParams(1) = New WIC.Reporting.ReportParameter
            reportParams(1).Name = "parSystemName"
            reportParams(1).Value = System.Environment.MachineName

            reportParams(2) = New WIC.Reporting.ReportParameter
            reportParams(2).Name = "parFirstName"
            reportParams(2).Value = Participant.Member.FirstName

            reportParams(3) = New WIC.Reporting.ReportParameter
            reportParams(3).Name = "parLastName"
            reportParams(3).Value = Participant.Member.LastName

            reportParams(4) = New WIC.Reporting.ReportParameter
            reportParams(4).Name = "parMiddleInitial"
            reportParams(4).Value = Participant.Member.MiddleInitial

            reportParams(5) = New WIC.Reporting.ReportParameter
            reportParams(5).Name = "parStaff"
            reportParams(5).Value = userName.ToString

            reportParams(6) = New WIC.Reporting.ReportParameter
            reportParams(6).Name = "parAgencyName"
            reportParams(6).Value = siteItem.Name

            reportParams(7) = New WIC.Reporting.ReportParameter
            reportParams(7).Name = "parStateWicId"
            reportParams(7).Value = Participant.StateWicId

            reportParams(8) = New WIC.Reporting.ReportParameter
            reportParams(8).Name = "parDOB"
            reportParams(8).Value = Format$(Participant.Member.DateOfBirth, "MM/dd/yyyy")

            reportParams(9) = New WIC.Reporting.ReportParameter
            reportParams(9).Name = "parHouseholdId"
            reportParams(9).Value = Participant.Member.HouseholdId

            reportParams(10) = New WIC.Reporting.ReportParameter
            reportParams(10).Name = "parAddress"
            reportParams(10).Value = siteItem.Address

            reportParams(11) = New WIC.Reporting.ReportParameter
            reportParams(11).Name = "parCity"
            reportParams(11).Value = siteItem.City

            reportParams(12) = New WIC.Reporting.ReportParameter
            reportParams(12).Name = "parState"
            reportParams(12).Value = siteItem.StateCode.ToUpper

            reportParams(13) = New WIC.Reporting.ReportParameter
            reportParams(13).Name = "parZip"
            reportParams(13).Value = siteItem.ZipCode

            reportParams(14) = New WIC.Reporting.ReportParameter
            reportParams(14).Name = "parTelephone"
            reportParams(14).Value = siteItem.Telephone

            reportParams(15) = New WIC.Reporting.ReportParameter
            reportParams(15).Name = "parIncomeContactDate"
            ' Sends an empty string when there are no income contacts or when the most recent
            ' contact's screen date is Date.MinValue.
            If Me.Participant.IncomeContacts IsNot Nothing AndAlso Me.Participant.IncomeContacts.Count > 0 Then
                If Me.Participant.IncomeContacts.GetMostRecentIncomeContact.ScreenDate <> Date.MinValue Then
                    reportParams(15).Value = _
                        Format$(Me.Participant.IncomeContacts.GetMostRecentIncomeContact.ScreenDate, "MM/dd/yyyy")
                Else
                    reportParams(15).Value = ""
                End If
            Else
                reportParams(15).Value = ""
            End If

            ' Printing happens after the save. If it fails, the saved termination and incremented
            ' VOC count remain, and no health note is written.
            WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New VOCDocumentReportDefinition(Me.Participant, rfReferences, reportParams, listOfInstruments) _
                , WIC.Shared.Settings.PrinterType.LaserPrinter _
                , 1, WIC.Reporting.PaperOrientation.Portrait, WIC.Reporting.DuplexSetting.Simplex)
            'Create health note
            If WIC.LocalCache.BusinessRules.GetVOCTrackPrint() Then
                ' Looks up the note type and subject only when the business rule asks for the
                ' note, and does so after printing.
                Me.GetSystemNoteTypeSujectValues()
                Dim auditNote As New HealthNote

                auditNote.StateWicId = Me.Participant.StateWicId
                auditNote.TypeCode = CStr(Me.mSysNoteTypeVal)
                ' The subject and the system-note flag are set only when exactly one subject item
                ' was found.
                If mSysNoteSubjectVal IsNot Nothing Then
                    auditNote.NoteSubjectID = Me.mSysNoteSubjectVal
                    auditNote.IsSystemNote = True
                End If

                auditNote.ApplicationAreaCode = "17"
                auditNote.UpdateRecordCode = "N"
                auditNote.CreateUserId = un.CurrentUser.UserId
                auditNote.CreateDate = Now
                auditNote.IsProtected = True
                ' The note text is the staff name, a line feed, a fixed label, another line feed
                ' and the current date and time. String.Concat turns the StringBuilder into its
                ' text.
                auditNote.Text = String.Concat(userName, ControlChars.Lf, _
                        "Verification of Certification printed on:", _
                        ControlChars.Lf, Now.ToString())
                auditNote.Verify()
                WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveHealthNote(auditNote)
            End If

            ' Reached only when every earlier step succeeded, so a caller that sees OK can rely on
            ' the save and print having completed.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try


    End Sub

    ''' <summary>
    ''' Routes Enter to the same handler as the OK button, passing the KeyPressEventArgs as its
    ''' EventArgs.
    ''' </summary>
    Private Sub frmVOCDocument_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles MyBase.KeyPress
        If Asc(e.KeyChar) = CDbl(EnterKey) Then
            Me.btnOK_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Closes with Cancel without saving, printing or writing a note.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

End Class
