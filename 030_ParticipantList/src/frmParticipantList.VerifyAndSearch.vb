' Validates the participant search criteria, turns a typed EBT card number into a household ID,
' and loads matching participants into the grid for the selected search scope. It can also refresh
' a single grid row. The validation methods share mBrokenRules and throw FormVerificationException
' as soon as it holds any rule. Search runs the validators for the selected scope first, so a
' failure stops it before the grid is cleared and ParticipantSearch is called. ValidatePAN stores
' the household it finds in mEBTHouseholdID, and ParticipantSearch reads that value when searching
' by PAN.
Imports System.IO
Imports System.Xml
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports Infragistics.Win.UltraWinMaskedEdit
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.LocalCache
Imports WIC.Participant
Imports WIC.ServiceAgents

Partial Public Class frmParticipantList
	Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Custom Functions "

    ''' <summary>
    ''' Enables or disables the PAN text box. When it is disabled, the text in the mask is set to blank.
    ''' </summary>
    Private Sub ChangePANenabled(ByVal enabled As Boolean)
        Try
            ' Acts only when a service site is set and it can issue EBT cards; in every other case
            ' the call changes nothing.
            If mServiceSite IsNot Nothing AndAlso mServiceSite.CanIssueEbt Then
                umePAN.Enabled = enabled
                If enabled = True Then
                    umePAN.Focus()
                    ' Selecting 16 characters highlights the whole card field, so the next
                    ' keystrokes replace the previous number.
                    umePAN.Select(0, 16)
                Else
                    ' Blanking matters because ValidatePAN looks up any non-empty card text
                    ' whether or not the PAN option is checked.
                    umePAN.Text = ""
                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

	''' <summary>
	''' Validates the screen for user page and process control error. 
	''' </summary>
    Private Sub Verify()

        Try

            ' Verify starts from an empty rule list and clears the halos. ValidateDateOfBirth and
            ' ValidateSSN add rules without clearing, so they depend on this reset or the one in
            ' Search.
            mBrokenRules.Clear()
            ClearHalo()

            ' Only the first missing ID is reported, because of the ElseIf. Focus moves to the
            ' field that triggered the rule.
            If radStateWicID.Checked And umeStateWicID.Text.Trim.Length = 0 Then

                mBrokenRules.Add(Rule.LevelTypeEnum.Process, _
                                 mResourceManager.GetString(10001D), _
                                 String.Empty, "StateWicId")

                umeStateWicID.Focus()

            ElseIf radHouseholdID.Checked And umeHouseholdID.Text.Trim.Length = 0 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Process, _
                                 mResourceManager.GetString(10002D), _
                                 String.Empty, "HouseholdId")

                umeHouseholdID.Focus()
            End If

            ' A demographic search needs at least one criterion. The three branches below differ
            ' only in whether a selected agency counts as that criterion.
            If radDemographics.Checked Then
                ' With the agency box disabled, the agency cannot be a criterion, so only the
                ' name, birth date, SSN and authorized representative fields are checked.
                If cboAgency.Enabled = False Then
                    'if agency combobox is disabled because the user only has one agency assigned to him or her 
                    'don't check the agency combobox
                    If txtLastName.Text.Trim.Length = 0 And
                    txtFirstName.Text.Trim.Length = 0 And
                    txtMiddleInitial.Text.Trim.Length = 0 And
                    uccDateOfBirth.Value Is DBNull.Value And
                    umeSocialSecurityNumber.GetText(MaskMode.Raw).Trim.Length = 0 And
                    txtAuthRepLastName.Text.Trim.Length = 0 And
                    txtAuthRepFirstName.Text.Trim.Length = 0 And
                    txtAuthRepMiddleInitial.Text.Trim.Length = 0 Then

                        mBrokenRules.Add(Rule.LevelTypeEnum.Process, _
                                        mResourceManager.GetString(10003D), _
                                        String.Empty, "LastName")

                        txtLastName.Focus()

                    End If
                Else
                    ' The box is enabled but nothing is selected, so the same field set as the
                    ' disabled case decides whether the rule is raised.
                    If cboAgency.SelectedItem Is Nothing Then
                        'when agency combobox enabled because either this is a statewide user, or a WicAdmin or Director
                        If txtLastName.Text.Trim.Length = 0 And
                        txtFirstName.Text.Trim.Length = 0 And
                        txtMiddleInitial.Text.Trim.Length = 0 And
                        uccDateOfBirth.Value Is DBNull.Value And
                        umeSocialSecurityNumber.GetText(MaskMode.Raw).Trim.Length = 0 And
                        txtAuthRepLastName.Text.Trim.Length = 0 And
                        txtAuthRepFirstName.Text.Trim.Length = 0 And
                        txtAuthRepMiddleInitial.Text.Trim.Length = 0 Then

                            mBrokenRules.Add(Rule.LevelTypeEnum.Process, _
                                            mResourceManager.GetString(10003D), _
                                            String.Empty, "LastName")

                            txtLastName.Focus()

                        End If
                    Else
                        ' Here an agency is selected. The rule fires only if the agency's value is
                        ' also an empty string and every other field is blank, so a non-empty
                        ' agency value alone satisfies the requirement.
                        If txtLastName.Text.Trim.Length = 0 And
                        txtFirstName.Text.Trim.Length = 0 And
                        txtMiddleInitial.Text.Trim.Length = 0 And
                        uccDateOfBirth.Value Is DBNull.Value And
                        umeSocialSecurityNumber.GetText(MaskMode.Raw).Trim.Length = 0 And
                        (CStr(cboAgency.SelectedValue)).Length = 0 And
                        txtAuthRepLastName.Text.Trim.Length = 0 And
                        txtAuthRepFirstName.Text.Trim.Length = 0 And
                        txtAuthRepMiddleInitial.Text.Trim.Length = 0 Then

                            mBrokenRules.Add(Rule.LevelTypeEnum.Process, _
                                            mResourceManager.GetString(10003D), _
                                            String.Empty, "LastName")

                            txtLastName.Focus()
                        End If
                    End If
                End If
            End If

        Catch ex As Exception
            ' An unexpected error is reported as a rule with no control name, so the user sees its
            ' message instead of a crash.
            mBrokenRules.Add(Rule.LevelTypeEnum.Process, ex.Message, _
                                        String.Empty, String.Empty)
        End Try

        ' Throwing here ends Search before any grid or service work happens.
        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If

    End Sub

    ''' <summary>
    ''' Validates that the date of birth not future date when searching by demographics.
    ''' </summary>
    Private Sub ValidateDateOfBirth()

        Try
            ' A DBNull value means no date was entered. Only a date later than today is rejected,
            ' so today's date passes.
            If radDemographics.Checked AndAlso Me.uccDateOfBirth.Value IsNot DBNull.Value Then
                ' bugfix 14290 - not allow a future DOB
                If CDate(Me.uccDateOfBirth.Value) > System.DateTime.Today Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Process, _
                                     mResourceManager.GetString(10005D), _
                                     String.Empty, "DateOfBirth")

                    uccDateOfBirth.Focus()
                End If
            End If
        Catch ex As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Process, ex.Message, _
                                               String.Empty, String.Empty)
        End Try

        ' The list is not cleared in this method, so any rule still present on entry would also
        ' cause this throw.
        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If

    End Sub

    ''' <summary>
    ''' Removes dashes from the SSN and rejects only partial entries. For example, "123-45" becomes
    ''' "12345" (length 5) and is flagged. An empty value passes, and so does any value of 9 or more
    ''' characters.
    ''' </summary>
    Private Sub ValidateSSN()
        Dim ssn As String
        Try
            If radDemographics.Checked AndAlso Me.umeSocialSecurityNumber.Value IsNot DBNull.Value Then
                ssn = Me.umeSocialSecurityNumber.Value.ToString.Trim.Replace("-", "")

                If ssn.Length > 0 And ssn.Length < 9 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Process, _
                                    "A complete entry is required for Social Security Number", _
                                    String.Empty, "SSN")
                    Me.umeSocialSecurityNumber.Focus()
                End If
            End If

        Catch ex As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Process, ex.Message, String.Empty, String.Empty)
        Finally
            ' The check sits in Finally, so a rule added by the Catch block is also thrown as a
            ' verification failure.
            If mBrokenRules.Count > 0 Then
                Throw New FormVerificationException(mBrokenRules)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Pads the typed card number to 16 characters, prefixes the agency BIN, checks the number,
    ''' then asks the participant service for the card's household. It leaves mEBTHouseholdID and
    ''' the card status ready for ParticipantSearch.
    ''' </summary>
    Private Sub ValidatePAN()
        Dim pan As String
        Dim credit_instutute_id As String
        Dim num_to_add As Integer
        Dim clipped_idx As Integer
        Dim ebthhrecord As dsEBTHouseholdIDRecord
        Dim ebtHH As EBTHouseholdIDRecord
        Dim xmlstring As String
        Dim reader As StringReader
        Dim objXlator As DataSetTranslator
        Dim CardStatusDesc As String
        Dim Reason As String
        Dim DisplayPAN As String

        Try
            ' Clears rules and halos itself because Search can call it without running Verify
            ' first.
            mBrokenRules.Clear()
            ClearHalo()


            ' A PAN search with an empty field raises a rule. Exit Try skips the lookup and goes
            ' straight to the throw at the end.
            If rbPAN.Checked = True Then
                If umePAN.Text.Trim.Length = 0 Then
                    mBrokenRules.Add(New Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Process, _
                            mResourceManager.GetString(10032D).Replace("{Control Label}", Me.rbPAN.Text), String.Empty, CType(umePAN.Tag, String)))
                    Exit Try
                End If
            End If

            If umePAN.Text.Trim <> "" Then
                pan = Me.umePAN.Text

                If pan.Trim.Length > 0 Then
                    ' When a BIN exists, the typed digits are zero-padded to fill the space left
                    ' after the BIN.
                    credit_instutute_id = WIC.LocalCache.BusinessRules.GetEBTAgencyBIN()
                    If credit_instutute_id.Length > 0 Then
                        ' For example, a 6-character BIN gives num_to_add 10, so "12345" becomes
                        ' "0000012345" and the result is the BIN followed by those 10 characters,
                        ' 16 in all.
                        num_to_add = 16 - credit_instutute_id.Length
                        pan = pan.PadLeft(num_to_add, CChar(CStr(0)))
                        If (credit_instutute_id.Length + pan.Length = 16) Then
                            pan = credit_instutute_id & pan
                        ElseIf (credit_instutute_id.Length + pan.Length > 16) Then
                            ' When the typed number is longer than the space, the BIN is cut from
                            ' its end. With a 6-character BIN and 12 typed digits the total is 18,
                            ' so clipped_idx is 6 - 2 = 4 and only the first 4 BIN characters are
                            ' kept.
                            clipped_idx = credit_instutute_id.Length - ((credit_instutute_id.Length + pan.Length) - 16)
                            credit_instutute_id = credit_instutute_id.Substring(0, clipped_idx)
                            pan = credit_instutute_id & pan
                        ElseIf (credit_instutute_id.Length + pan.Length < 16) Then
                            pan = pan.PadLeft(16, CChar(CStr(0)))
                        End If
                    Else
                        ' With no BIN configured, the number is simply left-padded with zeros to
                        ' 16 characters.
                        pan = pan.PadLeft(16, CChar(CStr(0)))
                    End If
                End If

                ' Writing the normalized number back lets the user see it, and the next block
                ' reads it from the field.
                umePAN.Text = pan
            End If


            If umePAN.Text.Trim.Length > 0 Then
                pan = Me.umePAN.Text.Trim

                ' The service is called only for a number that passes Utilities.IsValidCardNumber;
                ' otherwise the field is cleared and a rule is raised.
                If Utilities.IsValidCardNumber(pan) Then
                    ebtHH = New EBTHouseholdIDRecord(New dsEBTHouseholdIDRecord, Environment.MachineName)
                    objXlator = New DataSetTranslator
                    ' The service returns XML, which is read into a typed dataset. The reader
                    ' prohibits DTDs and has no resolver, so no external resources are fetched
                    ' while parsing.
                    xmlstring = WIC.ServiceAgents.ServiceInstance.ParticipantServices().LoadEBTHouseholdID(pan, Environment.MachineName, mCurrentClinicId, mCurrentAgencyId)
                    reader = New StringReader(xmlstring)
                    ebthhrecord = New dsEBTHouseholdIDRecord()
                    ebthhrecord.ReadXml(XmlReader.Create(reader, New XmlReaderSettings With {.DtdProcessing = DtdProcessing.Prohibit, .XmlResolver = Nothing}))
                    ebtHH = New EBTHouseholdIDRecord(ebthhrecord, System.Environment.MachineName)

                    If reader IsNot Nothing Then
                        reader.Dispose()
                    End If

                    ' Kept in a field so ParticipantSearch can use it as the household criterion
                    ' when the PAN option is checked.
                    mEBTHouseholdID = ebtHH.HOUSEHOLD_ID

                    ' An empty household produces one of two messages, depending on whether the
                    ' returned XML contains the text "DT". In both cases the field is cleared and
                    ' reselected.
                    If mEBTHouseholdID = "" AndAlso xmlstring.Contains("DT") Then
                        'no household found, but JP Morgan said the card is a valid card
                        mBrokenRules.Add(New Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Process, _
                            "PAN not assigned to a Household.", String.Empty, CType(umePAN.Tag, String)))
                        umePAN.Text = String.Empty
                        umePAN.Select(0, 16)
                    ElseIf mEBTHouseholdID = "" AndAlso Not xmlstring.Contains("DT") Then
                        'web servide call to EBT succeeded, but results were not as expected.  tell user to call helpdesk
                        mBrokenRules.Add(New Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Process, _
                            "Could not connect to JP Morgan.  Please contact your network administrator.", String.Empty, CType(umePAN.Tag, String)))
                        umePAN.Text = String.Empty
                        umePAN.Select(0, 16)
                    ElseIf ebtHH.CARD_STATUS_CODE <> "01" Then
                        'They typed in a valid card number, but it is not valid
                        Reason = ""

                        ' Any card status other than "01" is reported. The number is shown in four
                        ' groups, for example "1234 5678 9012 3456".
                        DisplayPAN = Mid(pan, 1, 4) & " " & Mid(pan, 5, 4) & " " & Mid(pan, 9, 4) & " " & Mid(pan, 13, 4)

                        ' Uses the status description from the local dictionary when one exists,
                        ' and falls back to a generic "not usable" message otherwise.
                        CardStatusDesc = WIC.LocalCache.Dictionary.GetListItemDescription(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.EBTCardStatus, ebtHH.CARD_STATUS_CODE, False)

                        If CardStatusDesc.Trim.Length > 0 Then
                            Reason = "Card number " & DisplayPAN & " is listed as " & CardStatusDesc.Trim & " in the EBT system."
                            mBrokenRules.Add(New Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Process, _
                                Reason, String.Empty, CType(umePAN.Tag, String)))
                        Else
                            Reason = "Card number " & DisplayPAN & " is listed as not usable in the EBT system."
                            mBrokenRules.Add(New Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Process, _
                                Reason, String.Empty, CType(umePAN.Tag, String)))
                        End If

                    End If
                Else
                    mBrokenRules.Add(New Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Process, _
                        "PAN entered is not valid.", String.Empty, CType(umePAN.Tag, String)))
                    umePAN.Text = String.Empty
                    umePAN.Select(0, 16)
                End If
            End If

        Catch wse As Net.WebException
            ' Web exceptions are rethrown to the caller instead of becoming a rule, so network
            ' failures reach the caller's own handling.
            Throw
        Catch ex As Exception
            mBrokenRules.Add(Rule.LevelTypeEnum.Process, ex.Message, _
                                           String.Empty, String.Empty)
        End Try


        If mBrokenRules.Count > 0 Then
            Throw New FormVerificationException(mBrokenRules)
        End If
    End Sub

	''' <summary>
	''' Searches the database for participants that match the criteria entered on the screen.
	''' </summary>
    Private Sub Search()

        ' Hides the high-risk panel and resets the rules and halos before any validation runs.
        pnlHighRisk.Visible = False
        mBrokenRules.Clear()
        ClearHalo()

        If umeHouseholdID.Text.Trim <> "" Then
            ' IDs are zero-padded to 8 characters, so "123" becomes "00000123" before validation
            ' and searching.
            umeHouseholdID.Text = umeHouseholdID.Text.PadLeft(8, "0"c)

        End If

        If umeStateWicID.Text.Trim <> "" Then
            umeStateWicID.Text = umeStateWicID.Text.PadLeft(8, "0"c)

        End If

        ' Criteria checks and the birth-date check run only for the statewide, local and agency
        ' scopes.
        If radStatewide.Checked Or radLocal.Checked Or radAgency.Checked Then
            Verify()
            ValidateDateOfBirth()
        End If

        If rbPAN.Checked Then
            ' Must run before ParticipantSearch because it sets mEBTHouseholdID, which the search
            ' uses as the household ID.
            ValidatePAN()
        End If

        If radOnSite.Checked Or radAppointmentsForToday.Checked Then
            ValidateDateOfBirth()
        End If

        ' Runs for every scope, but it only acts when demographics is checked.
        ValidateSSN()
        ' The grid is cleared only after every validator has passed, so a failed validation leaves
        ' the previous results visible.
        HideShowDetailsPanel()
        ClearParticipantListDatagrid()
        SetColumnVisibility()
        ParticipantSearch()

    End Sub

#End Region

	''' <summary>
	''' Execute the search criteria against the database and load the result set in the Participant List datagrid.
	''' </summary>
	''' <remarks>Any changes made to this procedure may require the Participant Details also being changed</remarks>
    Private Sub ParticipantSearch()

        Dim AgencyId As String
		Dim lastName As String
		Dim authRepLastName As String
		Dim authRepFirstName As String
		Dim authRepMI As String
		Dim firstName As String
		Dim middleInitial As String
		Dim stateWicID As String
		Dim birthDate As String
		Dim SSN As String
		Dim Phone As String
		Dim onsiteClinic As String
		Dim householdID As String

        Dim ApptDate As String
        Dim longRows As Long
		Dim ptcpntCollection As New ParticipantListItems


        ' The agency criterion is taken only from an enabled combo box with a selection; otherwise
        ' it is an empty string.
        If cboAgency.Enabled = True Then
            If cboAgency.SelectedItem IsNot Nothing Then
                AgencyId = CType(cboAgency.SelectedValue, String)
            Else
                AgencyId = ""
            End If
        Else : AgencyId = ""
        End If

        If Me.uccDateOfBirth.Value IsNot DBNull.Value Then
            birthDate = CType(uccDateOfBirth.Value, Date).ToShortDateString
        Else : birthDate = ""
        End If


        ' In PAN mode the household comes from the card lookup, not from the household ID box.
        If rbPAN.Checked Then
            householdID = mEBTHouseholdID
        Else
            householdID = umeHouseholdID.Text.Trim
        End If

        ' Phone is always passed as an empty string to every search call.
        Phone = ""

        stateWicID = umeStateWicID.Text.Trim
        lastName = txtLastName.Text.Trim
        firstName = txtFirstName.Text.Trim
        middleInitial = Me.txtMiddleInitial.Text.Trim
        SSN = umeSocialSecurityNumber.GetText(MaskMode.Raw)
        ' Today's date is the appointment date for the daily-appointments search and for the
        ' follow-up lookup in PAN mode.
        ApptDate = System.DateTime.Today.ToShortDateString
        authRepLastName = txtAuthRepLastName.Text.Trim
        authRepFirstName = txtAuthRepFirstName.Text.Trim
        authRepMI = txtAuthRepMiddleInitial.Text.Trim


        ' Reset so a scope that assigns nothing does not leave the previous results in place.
        mParticipantListItems = Nothing

        'Hides the Print Kept Appointments list button.
        btnSaveKept.Visible = False

        If radStatewide.Checked Then
            mParticipantListItems = Instance.ParticipantServicesAgent().SearchStatewide(AgencyId, stateWicID, householdID, lastName, firstName, middleInitial, birthDate, SSN, Phone, authRepLastName, authRepFirstName, authRepMI)
        ElseIf radLocal.Checked Then
            ' In outreach screening mode the local search passes an empty clinic, so the search
            ' spans the current agency.
            If Utilities.ApplicationMode = ApplicationModeType.OutreachScreening Then
                mParticipantListItems = Instance.ParticipantServicesAgent().SearchClinic(mCurrentAgencyId, String.Empty, stateWicID, householdID, lastName, firstName, middleInitial, birthDate, SSN, Phone, authRepLastName, authRepFirstName, authRepMI)
            Else
                mParticipantListItems = Instance.ParticipantServicesAgent().SearchClinic(mCurrentAgencyId, mCurrentClinicId, stateWicID, householdID, lastName, firstName, middleInitial, birthDate, SSN, Phone, authRepLastName, authRepFirstName, authRepMI)
            End If
        ElseIf radAgency.Checked Then
            Dim ListToUse As String = AgencyId

            ' An agency search with no selected agency falls back to the user's current agency.
            If ListToUse = "" Then
                ListToUse = mCurrentAgencyId
            End If

            mParticipantListItems = Instance.ParticipantServicesAgent().SearchClinic(ListToUse, String.Empty, stateWicID, householdID, lastName, firstName, middleInitial, birthDate, SSN, Phone, authRepLastName, authRepFirstName, authRepMI)
        ElseIf radOnSite.Checked Then
            ' On-site results go to a separate collection and are filtered below before they
            ' replace the list.
            ptcpntCollection = Instance.ParticipantServicesAgent().SearchOnSite(mCurrentAgencyId, mCurrentClinicId, stateWicID, householdID, lastName, firstName, middleInitial, birthDate, SSN, Phone, authRepLastName, authRepFirstName, authRepMI)
        ElseIf radAppointmentsForToday.Checked Then
            mParticipantListItems = Instance.ParticipantServicesAgent().SearchDailyAppointments(mCurrentAgencyId, mCurrentClinicId, stateWicID, householdID, lastName, firstName, middleInitial, birthDate, SSN, ApptDate, Phone, authRepLastName, authRepFirstName, authRepMI)
        ElseIf radExternalData.Checked Then
            mParticipantListItems = Instance.ParticipantServicesAgent().SearchExternalSystem(stateWicID, SSN, lastName, firstName, birthDate, String.Empty)
        End If

        If radOnSite.Checked Then
            ' The filter key joins agency and clinic with a dash; for example agency "12" and
            ' clinic "3" give "12-3".
            onsiteClinic = mCurrentAgencyId & "-" & mCurrentClinicId

            Dim onsiteFilters As New Filters()

            If mParticipantListItems Is Nothing Then
                mParticipantListItems = New ParticipantListItems()
            End If
            If onsiteClinic.Length > 0 Then
                onsiteFilters.Add(New Filter("OnsiteClnId", OperatorType.Equal, onsiteClinic), ComparerType.And_)
            End If

            ' Only rows whose OnsiteClnId equals that key become the displayed list.
            mParticipantListItems = CType(ptcpntCollection.Search(onsiteFilters), WIC.Participant.ParticipantListItems)
        End If

        ' Check the total row count
        longRows = BusinessRules.GetMaxSearchRowsAllowed()

        ' The row cap is skipped for external data searches.
        If radExternalData.Checked = False Then
            If Not mParticipantListItems Is Nothing Then
                If mParticipantListItems.Count > longRows Then

                    Try
                        ' Shows the limit formatted with thousands separators, so 1500 appears as
                        ' "1,500". The message is raised as an exception and handled immediately,
                        ' so trimming still continues afterwards.
                        ResourceManager.ThrowStandardMessage(10649D,
                                             New String(1) {Format(longRows, "#,0."), Format(longRows, "#,0.")})

                    Catch ex As Exception
                        HandleException(ex, InitialWindowTitle)
                    End Try

                    ' Delete the extra rows
                    Dim longToRemove As Long

                    ' For example, a limit of 500 with 620 results removes 120 rows starting at
                    ' index 500, keeping the first 500.
                    longToRemove = mParticipantListItems.Count - longRows

                    mParticipantListItems.RemoveRange(CInt(longRows), CInt(longToRemove))

                End If
            End If
        End If

        If mParticipantListItems.Count > 0 Then
            Dim partListItem As ParticipantListItem

            If radAppointmentsForToday.Checked Then
                Dim partMember As New Member

                ' The raw appointment time is kept in AppointmentTimeString, then AppointmentTime
                ' is replaced with its converted form.
                For Each partListItem In mParticipantListItems
                    partListItem.AppointmentTimeString = partListItem.AppointmentTime
                    partListItem.AppointmentTime = Utilities.ConvertStringToTime(partListItem.AppointmentTime)

                    ' Each row makes its own GetMember call to fill in the member's agency and
                    ' clinic, so the cost grows with the number of results.
                    partMember = Instance.ParticipantServicesAgent().GetMember(partListItem.StateWicId)

                    partListItem.AgencyId = partMember.AgencyId
                    partListItem.ClinicId = partMember.ClinicId
                Next
                partMember = Nothing
            End If

            If radOnSite.Checked Then
                ' On-site rows are sorted descending by the property bound to the
                ' colONPREMISESDTTM column.
                mParticipantListItems.Sort(dgParticipantList.Columns("colONPREMISESDTTM").DataPropertyName, SortDirection.Descending)
            End If

            dgParticipantList.DataSource = mParticipantListItems

            ' The appointment details are set up after binding, and the first row is then
            ' selected.
            SetAppointmentDetailArray()

            SelectGridRow(0)

            PreviousSearchValues(False)

            If radAppointmentsForToday.Checked Then
                mParticipantListItem = mParticipantListItems(0)
                ' The first row's agency and clinic both equal to "88" selects a separate
                ' menu-state routine; every other case uses the normal enable call.
                If mParticipantListItem.AgencyId = "88" And mParticipantListItem.ClinicId = "88" Then
                    EnableDisableMenuItemsStatusForClinic88()
                Else
                    EnableDisableMenuItemsStatus(True)
                End If
            Else
                EnableDisableMenuItemsStatus(True)
            End If

            miInitialContact.Enabled = True
            tbbInitialContact.Enabled = True

            Me.Text = GetFormTitle()

            If rbPAN.Checked = True Then
                If mServiceSite IsNot Nothing AndAlso mServiceSite.CanIssueEbt Then
                    ShowToggleParticipantOnsiteDialog()

                    ' After the on-site dialog, the same criteria are searched among today's
                    ' appointments, and the appointments view opens if any are found.
                    Dim todaysAppointments As ParticipantListItems = Instance.ParticipantServicesAgent().SearchDailyAppointments(mCurrentAgencyId, mCurrentClinicId, stateWicID, householdID, lastName, firstName, middleInitial, birthDate, SSN, ApptDate, Phone, authRepLastName, authRepFirstName, authRepMI)

                    If Not todaysAppointments Is Nothing And todaysAppointments.Count > 0 Then
                        ShowViewAppointmentsforDate()
                    End If
                End If
            End If
        Else
            ' No rows: the user is warned and, in PAN mode, the PAN controls are reset.
            MsgBox(mResourceManager.GetString(10013D), MsgBoxStyle.Exclamation, InitialWindowTitle)

            mPreviousParticipantListItems = Nothing

            If rbPAN.Checked Then
                ChangePANStatus(True)
            End If

            ' The previous list is restored only if something has set it again since it was set to
            ' Nothing above.
            If Not mPreviousParticipantListItems Is Nothing Then
                PreviousSearchValues(True)
                mParticipantListItems = mPreviousParticipantListItems
            End If
        End If

        ' Colorize runs whether or not the search found rows.
        Colorize()

    End Sub

#Region "Refresh Participant Item"

    ''' <summary>
    ''' Refreshes the participant list item currently selected in the data grid.
    ''' </summary>
    Private Sub RefreshParticipantItem()

        ' Nothing to refresh without a list, an empty list or a selected row.
        If mParticipantListItems Is Nothing Then
            Exit Sub
        ElseIf mParticipantListItems.Count = 0 Then
            Exit Sub
        End If

        If CurrentRowIndex() < 0 Then
            Exit Sub
        End If

        Dim apptDate As String = String.Empty
        Dim apptTime As String = String.Empty
        Dim apptType As String = String.Empty
        Dim apptId As Integer = 0
        Dim searchResults As ParticipantListItems
        Dim isKept As Boolean = False

        mParticipantListItem = mParticipantListItems.Item(CurrentRowIndex())

        ' The appointment fields are captured first because the replacement record comes from a
        ' statewide lookup that does not carry the current row's appointment.
        apptDate = mParticipantListItem.ApptDate.ToString()
        apptTime = mParticipantListItem.AppointmentTime.ToString()
        apptType = mParticipantListItem.ApptType.ToString()
        apptId = CInt(mParticipantListItem.ApptId.ToString())

        isKept = mParticipantListItem.IsAppointmentKept

        ' The row is reloaded by its state WIC ID alone; every other criterion is passed as an
        ' empty string.
        searchResults = Instance.ParticipantServicesAgent().SearchStatewide(String.Empty, mParticipantListItem.StateWicId, String.Empty, String.Empty, _
                                                                            String.Empty, String.Empty, String.Empty, _
                                                                            String.Empty, String.Empty, String.Empty, _
                                                                            String.Empty, String.Empty)

        ' Only the first match is used. With no match, the grid row keeps its old data.
        If searchResults.Count > 0 Then
            mParticipantListItem = searchResults(0)

            ' In the daily-appointments view, the captured appointment values are copied back so
            ' the refreshed row still shows its appointment.
            If radAppointmentsForToday.Checked Then
                mParticipantListItem.ApptDate = CDate(apptDate)
                mParticipantListItem.AppointmentTime = apptTime
                mParticipantListItem.ApptType = apptType
                mParticipantListItem.IsAppointmentKept = isKept
                mParticipantListItem.ApptId = apptId
            End If

            ' The reloaded record replaces the entry at the same index in the bound list.
            mParticipantListItems(CurrentRowIndex()) = mParticipantListItem
        End If

    End Sub

#End Region

End Class
