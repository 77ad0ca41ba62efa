' Runs one batch of actions for the on-site participants the user ticks in a grid: crediting a
' group education class with discussed topics, issuing benefits, printing household address
' labels, printing pending termination notices with matching health notes, and setting the on-site
' flag. Load fetches and filters the on-site list into mOnSiteListItems and binds it to the grid,
' and throughout, grid row i is treated as item i of that collection. Ticking a row ticks every
' member of its household, and SelectRow then enables or resets the contact controls. OK and Apply
' call Verify, which throws on any broken rule, so ProcessData never runs on bad input.
Imports WIC.Windows.FoodInstruments
Imports dralenia.BPDS
Imports wic.Participant
Imports wic.Common
Imports wic.LocalCache
Imports WIC.Shared
Imports WIC.Reporting
Imports WIC.Windows.Reporting
Imports WIC.Windows.Common
Imports WIC.Windows.Participant
Imports System.Text
Imports WIC.Shared.Security

''' <summary>
''' AgencyId, ClinicId and ServiceSite are read during Load, so the caller has to set them before
''' the form is shown.
''' </summary>
Public Class frmOnSiteGroup

#Region "Form Level Private Variables and Objects"
    ''' <summary>
    ''' Bound to the grid as its data source; the grid's Include column and the mouse handler both
    ''' write the Include flag of these items. Verify and IncludeOnSiteListItems read grid row i and
    ''' pair it with element i, so the grid must stay unsorted and in the same order as this
    ''' collection.
    ''' </summary>
    Private mOnSiteListItems As New OnSiteListItems
    ''' <summary>
    ''' Each method that needs resource strings creates this and sets it back to Nothing when done,
    ''' so no value lasts between calls.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager
    Private mAgencyId As String
    Private mClinicId As String
    ''' <summary>
    ''' Verify clears this on entry and fills it. A non-zero count at the end makes Verify throw it
    ''' inside a FormVerificationException.
    ''' </summary>
    Private mBrokenRules As New Rules
    ''' <summary>
    ''' Can be Nothing. Load then leaves benefit issuance disabled and unchecked.
    ''' </summary>
    Private mServiceSite As WIC.Utilities.ServiceSite
    Private Const ContactMethod As String = "2"
    ''' <summary>
    ''' Used both as the label text in the empty-position message and as the control key of the
    ''' out-of-range rule.
    ''' </summary>
    Private Const StartingLabelPosition As String = "Starting Label Position"
    Private Const SecondaryContact As String = "2"
    Private Const EducationContactType As String = "2"

    Private Const EBTStatusMsgNormal As String = "Awaiting Command"
    ''' <summary>
    ''' During per-member processing, the loop appends "i of n" to this text, e.g. "Processing
    ''' OnSite Group Member 2 of 5".
    ''' </summary>
    Private Const EBTStatusMsgProcessing As String = "Processing OnSite Group Member "

#End Region

#Region "Class Properties"

    ''' <summary>
    ''' Load reads CanIssueEbt here to decide whether benefits can be issued and whether the mailing
    ''' option is shown.
    ''' </summary>
    Public Property ServiceSite() As WIC.Utilities.ServiceSite
        Get
            Return mServiceSite
        End Get
        Set(ByVal value As WIC.Utilities.ServiceSite)
            mServiceSite = value
        End Set
    End Property

    ''' <summary>
    ''' Joined with ClinicId as AgencyId &amp; "-" &amp; ClinicId; for example, "12" and "3" give
    ''' "12-3", the id used to fetch the on-site list and passed when the on-site flag is toggled.
    ''' </summary>
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property

    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal value As String)
            mClinicId = value
        End Set
    End Property

#End Region

#Region "Private Methods"


    ''' <summary>
    ''' Builds the grid's only table style. Column 0 must stay the Include check box, because
    ''' Verify, IncludeOnSiteListItems and the mouse handler all read or end edits on column 0 as
    ''' the include flag.
    ''' </summary>
    Private Sub AddHouseholdMembers()
        Dim tableStyle As New DataGridTableStyle
        Try
            ' Turn off the row header column
            tableStyle.RowHeadersVisible = False

            ' The grid applies a style only when its mapping name matches the name of the bound
            ' list, so this string has to match the list type bound in Load.
            tableStyle.MappingName = "OnSiteListItems"

            GuiUtils.AddCheckboxColumnToTableStyle(tableStyle, "Include", "Include", 100, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "StateWicID", "State WIC ID", 100, "", HorizontalAlignment.Left, False)
            GuiUtils.AddColumnToTableStyle(tableStyle, "MemberName", "Member Name", 450, "", HorizontalAlignment.Left, False)
            ' A width of 0 keeps the household id in the style without showing it.
            GuiUtils.AddColumnToTableStyle(tableStyle, "HouseholdID", "Household ID", 0, "", HorizontalAlignment.Left, False)


            dgMembersOnsite.TableStyles.Add(tableStyle)
            dgMembersOnsite.AllowNavigation = False

            'Release the objects
            tableStyle = Nothing

        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Unbinds the grid and drops every table style, so the next AddHouseholdMembers call leaves
    ''' exactly one style in place.
    ''' </summary>
    Private Sub ClearDataGrid()
        Try
            dgMembersOnsite.DataSource = Nothing
            dgMembersOnsite.TableStyles.Clear()
        Catch ex As Exception
            Throw ex
        End Try
    End Sub


    ''' <summary>
    ''' Fetches the work-on-site topics from the participant service agent, sorts them by
    ''' description and binds them, using TopicCode as the value. ProcessData later casts each
    ''' selected item to EducationTopic, so the list must stay bound to this collection.
    ''' </summary>
    Private Sub LoadEducationTopics()
        Dim edTopics As New EducationTopics
        Dim lcache As New LocalReferenceData
        Dim filters As New DataAccess.Filters
        Try
            edTopics = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetWorkOnSiteEducationTopics()

            edTopics.Sort("Description", DataAccess.SortDirection.Ascending)

            With lstTopicDiscussed
                .DataSource = edTopics
                .ValueMember = "TopicCode"
                .DisplayMember = "Description"
            End With

            ' Binding auto-selects the first item. Clearing that selection makes the user pick a
            ' topic, because otherwise Verify's "selection required" rule would pass without a
            ' real choice.
            If lstTopicDiscussed.Items.Count > 0 Then
                lstTopicDiscussed.SetSelected(0, False)
            End If

        Catch ex As Exception
            Throw ex
        Finally
            edTopics = Nothing
            lcache = Nothing
            filters = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Fills the group contact type combo from the dictionary category. The SelectedIndexChanged
    ''' handler is detached while DataSource and SelectedValue are set, so binding does not reload
    ''' the topic list several times; it is attached again at the end.
    ''' </summary>
    Private Sub LoadType()
        RemoveHandler cboType.SelectedIndexChanged, AddressOf cboType_SelectedIndexChanged
        Dim typeListItemsObj As New DictionaryListItems


        typeListItemsObj = Dictionary.GetList(Dictionary.DictionaryCategoryEnum.MiscellaneousContactType, False, False)
        With cboType
            .DataSource = typeListItemsObj
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
        End With
        ' Preselects the entry whose ExternalID is "2". The combo is then disabled by SelectRow,
        ' so the user cannot change this choice.
        cboType.SelectedValue = "2"

        typeListItemsObj = Nothing
        AddHandler cboType.SelectedIndexChanged, AddressOf cboType_SelectedIndexChanged
    End Sub

    ''' <summary>
    ''' Keeps the contact controls in step with two inputs: the credit class box, and whether at
    ''' least one row has Include set. When both hold, the type and topic lists are loaded and
    ''' enabled. Otherwise every contact control is unbound, unchecked and disabled.
    ''' </summary>
    Private Sub SelectRow()
        Dim i As Integer
        Dim selectedFlag As Boolean
        Try
            For i = 0 To mOnSiteListItems.Count - 1
                If mOnSiteListItems(i).Include Then
                    selectedFlag = True
                    Exit For
                End If
            Next
            If chkCreditGrpEduClass.Checked And selectedFlag Then
                ' SelectedIndex is -1 only before the first load or after the reset branch unbinds
                ' the combo. Because of this, the lists are loaded once and are not reloaded on
                ' every grid click.
                If cboType.SelectedIndex = -1 Then
                    LoadType()
                    cboType.Enabled = False
                    grpTopicResponse.Enabled = True
                    rdoNoShow.Enabled = False
                    lstTopicDiscussed.Enabled = True
                    ' Checking Topics runs rdoTopics_CheckedChanged, which also enables the topic
                    ' list.
                    rdoTopics.Checked = True
                    LoadEducationTopics()
                End If
            Else
                cboType.Enabled = False
                ' Unbinding returns SelectedIndex to -1, which lets the next qualifying SelectRow
                ' call load the lists again.
                cboType.DataSource = Nothing
                lstTopicDiscussed.DataSource = Nothing
                lstTopicDiscussed.Enabled = False
                rdoTopics.Checked = False
                rdoClientRefused.Checked = False
                rdoNoShow.Checked = False
                grpTopicResponse.Enabled = False
                rdoNoShow.Enabled = False
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Collects every broken rule for the current screen state into mBrokenRules and throws them
    ''' all together from Finally. Any unexpected exception is turned into one more rule, so callers
    ''' only ever see FormVerificationException. btnOK_Click and btnApply_Click depend on this throw
    ''' to skip ProcessData.
    ''' </summary>
    Private Sub Verify()
        Dim memberSelected As Boolean
        Dim i As Integer
        Dim strLabelType As String
        Dim maxLabelsPerSheet As Integer
        Try
            Dim lableSettings As WIC.Common.AddressLabelSettings
            Dim labelPositionSettings As WIC.Common.AddressLabelSettings
            mBrokenRules.Clear()

            ClearHalo()

            memberSelected = False

            ' Reads the Include cell (column 0) of each grid row and stops at the first ticked
            ' one. Row i is taken to be item i of mOnSiteListItems.
            For i = 0 To mOnSiteListItems.Count - 1
                memberSelected = CBool(dgMembersOnsite.Item(i, 0))
                If memberSelected Then Exit For
            Next
            strLabelType = ""


            mResourceManager = New WIC.Common.ResourceManager
            If Not memberSelected Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Broken, mResourceManager.GetString(10006), "", "MembersOnsite")
            End If

            ' At least one of the three actions must be chosen. Ticking only the mailing box does
            ' not count as an action.
            If Not chkCreditGrpEduClass.Checked And Not chkIssueChecks.Checked And Not PendingTerminationCheckBox.Checked Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Broken, mResourceManager.GetString(10190), "", "CreditGrpEduClass")
            End If

            'check to make sure a group contact type entered
            If chkCreditGrpEduClass.Checked And cboType.Text = String.Empty Then
                ' The resource text has a "{Control Label}" placeholder, which is filled with the
                ' name of the missing field; the same pattern is used for the other required-field
                ' rules below.
                mBrokenRules.Add(Rule.LevelTypeEnum.Broken, mResourceManager.GetString(10032).Replace("{Control Label}", "the Group Contact Type"), "", CStr(cboType.Tag))
            End If

            ' A topic is required only while the list is enabled. The No Show and Client Refused
            ' radios disable it, so those responses pass without a topic.
            If chkCreditGrpEduClass.Checked And lstTopicDiscussed.Enabled = True And lstTopicDiscussed.SelectedIndex = -1 Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Broken, "A selection is required in the Topic Discussed.", "", CType(lstTopicDiscussed.Tag, String))
            End If

            ' A notice type is required once pending termination notices are chosen.
            ' EnableDisableMailingControls clears both radios whenever notices are turned off.
            If PendingTerminationCheckBox.Checked And (Not radLetter.Checked And Not radPostcard.Checked) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Broken, mResourceManager.GetString(10032).Replace("{Control Label}", grpNoticeType.Text), "", CStr(grpNoticeType.Tag))
            End If

            'results in mailing logic
            If chkMailingChecks.Checked AndAlso CtlAddressLabels.chkGenerateLabelsFirst.Checked Then
                ' An empty printer name adds a rule even when the printer combo has a selection.
                If CtlAddressLabels.SelectedPrinter = "" Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Broken, mResourceManager.GetString(10032).Replace("{Control Label}", "Address Label Printer"), "", CStr(CtlAddressLabels.cboLabelPrinters.Tag))
                End If
                If CtlAddressLabels.cboLabelType.SelectedIndex = -1 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Broken, mResourceManager.GetString(10032).Replace("{Control Label}", "Label Type"), "", CStr(CtlAddressLabels.cboLabelType.Tag))
                End If

            End If

            ' The sheet maximum is looked up when labels go with notifications or mailing and a
            ' printer is chosen.
            If (PendingTerminationCheckBox.Checked Or chkMailingChecks.Checked) And (CtlAddressLabels.chkGenerateLabelsFirst.Checked = True And CtlAddressLabels.cboLabelPrinters.SelectedIndex <> -1) Then

                strLabelType = CtlAddressLabels.LabelType
            End If

            ' Maps the label type string to the settings enum and asks for that sheet's capacity.
            ' If the string matches none of the three types, maxLabelsPerSheet stays 0.
            If strLabelType <> String.Empty Then
                lableSettings = New WIC.Common.AddressLabelSettings
                If strLabelType = "Avery4013" Then
                    maxLabelsPerSheet = lableSettings.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery4013)
                ElseIf strLabelType = "Avery5160" Then
                    maxLabelsPerSheet = lableSettings.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160)
                ElseIf strLabelType = "Avery5163" Then
                    maxLabelsPerSheet = lableSettings.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5163)
                End If
                lableSettings = Nothing
            End If
            ''
            ''  Validate Starting Label Position
            ''
            If CtlAddressLabels.txtStartingLabelPosition.Enabled = True And CtlAddressLabels.txtStartingLabelPosition.Text.Trim = String.Empty And (CtlAddressLabels.cboLabelPrinters.SelectedIndex <> -1) Then
                mBrokenRules.Add(Rule.LevelTypeEnum.Broken, mResourceManager.GetString(10032).Replace("{Control Label}", StartingLabelPosition), "", CStr(CtlAddressLabels.txtStartingLabelPosition.Tag))
            End If

            ' Range-checks the typed position only when the position box is enabled and a label
            ' printer is chosen.
            If CtlAddressLabels.txtStartingLabelPosition.Text <> "" And CtlAddressLabels.txtStartingLabelPosition.Enabled = True And CtlAddressLabels.cboLabelPrinters.SelectedIndex <> -1 Then

                labelPositionSettings = New WIC.Common.AddressLabelSettings

                ' The label type strings have the number after a text prefix, so IndexOf returns a
                ' position greater than 0 when the number is present. For the third label type
                ' neither branch matches, and the maximum from the earlier lookup is kept.
                If strLabelType.IndexOf("5160") > 0 Then
                    maxLabelsPerSheet = labelPositionSettings.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160)
                ElseIf strLabelType.IndexOf("5163") > 0 Then
                    maxLabelsPerSheet = labelPositionSettings.GetMaxLablesPerSheet(WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5163)
                End If
                labelPositionSettings = Nothing


                ' The position must lie between 1 and the sheet maximum. For example, if the
                ' lookup returns 30, then 0 and 31 both add the rule, and "xx" in message 10165
                ' becomes "30".
                If CtlAddressLabels.StartingLabelPosition > maxLabelsPerSheet Or CtlAddressLabels.StartingLabelPosition < 1 Then
                    mBrokenRules.Add(Rule.LevelTypeEnum.Broken, mResourceManager.GetString(10165).Replace("xx", maxLabelsPerSheet.ToString), "", StartingLabelPosition)
                End If
            End If

        Catch ex As Exception
            ' Folds the exception text into the rule list, so the Finally block reports it along
            ' with any rules already gathered.
            mBrokenRules.Add(Rule.LevelTypeEnum.Broken, ex.Message, "", "")
        Finally
            mResourceManager = Nothing
            If mBrokenRules.Count > 0 Then
                ' This throw happens in Finally, so it leaves Verify in both the normal path and
                ' the exception path.
                Throw New dralenia.BPDS.FormVerificationException(mBrokenRules)
            End If

        End Try
    End Sub

    ''' <summary>
    ''' Loads every station from the local reference cache into a ServiceSites collection, filters
    ''' it on ServiceSiteId and returns the first match's Name. An empty id returns "" without
    ''' searching. ProcessData calls this once per notice item, so the cache is read again on each
    ''' call.
    ''' </summary>
    Private Function GetServiceSiteName(ByVal id As String) As String
        Dim lcache As New LocalReferenceData
        Dim serviceSiteCollection As New WIC.Utilities.ServiceSites
        Try
            lcache.GetData(LocalReferenceData.TableEnum.Station, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), serviceSiteCollection, Nothing, False)
            If id <> String.Empty Then
                Dim filters As New DataAccess.Filters
                filters.Add(New DataAccess.Filter("ServiceSiteId", DataAccess.OperatorType.Equal, id), DataAccess.ComparerType.And)
                serviceSiteCollection = CType(serviceSiteCollection.Search(filters), WIC.Utilities.ServiceSites)
                filters = Nothing
                Return serviceSiteCollection(0).Name
            Else
                Return ""
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    ''' <summary>
    ''' Runs the chosen actions in a fixed order on a snapshot of the ticked rows: credit class,
    ''' benefits, address labels, pending termination notices, the on-site flag for non-benefit
    ''' actions, and finally the event log dialog. The credit and benefit text is collected into
    ''' cheqYrLog and chkLog for DisplayLog. A failure in any step is rethrown and ends the
    ''' remaining steps.
    ''' </summary>
    Private Sub ProcessData()
        Dim values As Object
        Dim log As New wic.Common.Log
        Dim cheqYrLog As String
        Dim chkLog As String
        Dim eventList As New OnSiteListItems
        cheqYrLog = ""
        chkLog = ""
        ' In VB the declared size is the upper bound, so this array has SelectedItems.Count + 1
        ' slots. With three topics chosen, slots 0 to 2 are filled and slot 3 stays 0.
        Dim selectedTopicCode(lstTopicDiscussed.SelectedItems.Count) As Integer
        Dim counter As Integer
        Dim OnSiteClinicId As String
        OnSiteClinicId = AgencyId & "-" & ClinicId
        Try
            mResourceManager = New ResourceManager
            ' Copies the ticked rows into new items that also carry the current Refused and NoShow
            ' radio state.
            eventList = Me.IncludeOnSiteListItems

            If chkCreditGrpEduClass.Checked Then

                ' A topic whose code is 0 leaves its slot at 0, but counter still advances, so
                ' every other code keeps its position in selection order.
                For Each values In lstTopicDiscussed.SelectedItems
                    If CType(values, EducationTopic).TopicCode <> 0 Then
                        selectedTopicCode(counter) = CType(values, EducationTopic).TopicCode
                    End If
                    counter = counter + 1
                Next
                ' The credit class call returns a Log, and its text is captured at once for the
                ' credit section of the event log.
                log = WIC.ServiceAgents.Instance.ParticipantServicesAgent.CreditGroupClass(eventList, selectedTopicCode)
                cheqYrLog = log.ToString
            End If

            If chkIssueChecks.Checked Then
                Dim cp As New CheckProcess(mClinicId, mAgencyId)
                ' Check for Clinic EBT
                cp.IssuanceType = cp.GetIssuanceTypeFromServiceSite(mAgencyId, mClinicId)
                ' The EBT_CVV path processes members one by one, shows progress in the status
                ' label, and may stop part way.
                If cp.IssuanceType = CheckProcess.IssuanceTypeEnum.EBT_CVV Then

                    lblStatus.Visible = True
                    lblStatusMsg.Visible = True
                    lblStatusMsg.Text = EBTStatusMsgNormal
                    'sort the event list by onPremises date/time
                    eventList.Sort("OnPremisesDateTime", DataAccess.SortDirection.Ascending)
                    Dim i As Integer = 1
                    ' Holds household ids already processed, so benefits are issued once per
                    ' household. For example, if members A and B of household H are both ticked,
                    ' only A triggers ProcessChecksForOnsiteMember, while B still gets the on-site
                    ' check below.
                    Dim alreadyChecked As New Generic.List(Of String)
                    For Each onSiteEvent As OnSiteListItem In eventList
                        lblStatusMsg.Text = EBTStatusMsgProcessing & i & " of " & eventList.Count
                        Dim log1 As New LogItem
                        If Not alreadyChecked.Contains(onSiteEvent.HouseholdId) Then
                            log1 = cp.ProcessChecksForOnsiteMember(onSiteEvent)
                            ' Results without event text are left out of the log.
                            If Not log1.EventText Is Nothing Then
                                log.Add(log1)
                            End If
                            alreadyChecked.Add(onSiteEvent.HouseholdId)
                        End If
                        'We only want to update on-site flag for the member that requested issue checks. 
                        'If checks being issued on behalf of a member AND household respectively.
                        If WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.HasChecksIssuedToday(onSiteEvent.StateWicId) Then
                            WIC.ServiceAgents.Instance.ParticipantServicesAgent.ToggleOnSite(onSiteEvent.StateWicId, New DateTime().ToString("MMddyyyyHHmmss"), OnSiteClinicId)
                        End If

                        ' Leaves the loop early when the InStr test between the uppercased event
                        ' text and "STOPPED!" returns a position. Otherwise the progress counter
                        ' moves on to the next member.
                        If Not log1.EventText Is Nothing AndAlso InStr(UCase("Stopped!"), UCase(log1.EventText), CompareMethod.Text) > 0 Then
                            Exit For
                        Else
                            i = i + 1
                        End If
                        log1 = Nothing
                    Next
                    alreadyChecked = Nothing
                    chkLog = log.ToString
                Else
                    ' Outside EBT_CVV, the whole list goes to one call, which returns the benefit
                    ' log directly.
                    log = cp.ProcessChecksForOnsiteMember(eventList)
                    chkLog = log.ToString
                    'We only want to update on-site flag for the member that requested issue checks. 
                    'If checks being issued on behalf of a member AND household respectively.
                    Dim item As OnSiteListItem
                    ' The on-site flag is set only for members who show checks issued today after
                    ' the batch.
                    For Each item In eventList
                        If WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.HasChecksIssuedToday(item.StateWicId) Then
                            WIC.ServiceAgents.Instance.ParticipantServicesAgent.ToggleOnSite(item.StateWicId, New DateTime().ToString("MMddyyyyHHmmss"), OnSiteClinicId)
                        End If
                    Next
                End If

            End If

            ' Tracks households already handled, so each household is printed once. It is cleared
            ' and reused for the notice step below.
            Dim mailingOnSiteList As New OnSiteListItems

            If CtlAddressLabels.chkGenerateLabelsFirst.Checked Then
                Dim rptMgr As New WIC.Windows.Reporting.ReportManager
                Dim printSetting As New WIC.Windows.Reporting.PrintSettings
                Dim engine As New WIC.Windows.Reporting.ReportEngine
                Dim reportParam As New WIC.Reporting.ReportParameter
                Dim lableType As WIC.Common.AddressLabelSettings.lteLabelTypeEnumType
                ' Maps the chosen label type to the report's enum. Verify has already required a
                ' selection when labels are generated.
                If CtlAddressLabels.cboLabelType.SelectedValue = "Avery4013" Then
                    lableType = WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery4013
                ElseIf CtlAddressLabels.cboLabelType.SelectedValue = "Avery5160" Then
                    lableType = WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5160
                ElseIf CtlAddressLabels.cboLabelType.SelectedValue = "Avery5163" Then
                    lableType = WIC.Common.AddressLabelSettings.lteLabelTypeEnumType.Avery5163
                End If
                Dim mailingList As New HouseholdAddressLabels
                Dim houseHoldAddressList As HouseholdAddressLabels
                Dim filters As DataAccess.Filters
                Dim lblAddress As HouseholdAddressLabel
                Dim startPosition As Integer
                For Each item As OnSiteListItem In eventList
                    houseHoldAddressList = New HouseholdAddressLabels
                    filters = New DataAccess.Filters()
                    filters.Add(New DataAccess.Filter("HouseholdId", DataAccess.OperatorType.Equal, item.HouseholdId), DataAccess.ComparerType.And)

                    ' Contains with a HouseholdId filter tests whether any item already added
                    ' belongs to the same household, so only the first ticked member of each
                    ' household gets a label job.
                    If Not CType(mailingOnSiteList, dralenia.BPDS.BusinessObjectCollection).Contains(filters) Then
                        mailingOnSiteList.Add(item)
                        ' Fetches the household's address labels. The blank labels below are then
                        ' inserted in front of them.
                        mailingList = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetAddressLabelsForHousehold(item.HouseholdId)
                        mailingOnSiteList.Add(item)
                        printSetting.PaperOrientation = WIC.Reporting.PaperOrientation.Landscape

                        ' Pads the sheet so printing starts at the chosen slot. For example,
                        ' position 3 gives startPosition 2, so two empty labels are inserted at
                        ' index 0 and the first real label prints in slot 3; position 1 gives no
                        ' padding. The padding is applied to each household's job.
                        If CtlAddressLabels.StartingLabelPosition > 0 Then
                            startPosition = CtlAddressLabels.StartingLabelPosition
                            If startPosition > 1 Then
                                startPosition = startPosition - 1
                            Else
                                startPosition = 0
                            End If

                            For i As Integer = 0 To startPosition - 1

                                lblAddress = New HouseholdAddressLabel
                                lblAddress.StateWicId = ""
                                lblAddress.Address = ""
                                lblAddress.City = ""
                                lblAddress.State = ""
                                lblAddress.Zip = ""
                                lblAddress.LastName = ""
                                lblAddress.MiddleInitial = ""
                                lblAddress.FirstName = ""
                                mailingList.Insert(0, lblAddress)
                            Next
                        End If

                        printSetting.PrinterName = CtlAddressLabels.SelectedPrinter.Trim
                        ' Builds a one-element parameter array that carries the report name.
                        Dim params As WIC.Reporting.ReportParameter() = CType(Array.CreateInstance(reportParam.GetType, 1), WIC.Reporting.ReportParameter())
                        params(0) = New WIC.Reporting.ReportParameter
                        params(0).Name = "parReportName"
                        params(0).Value = "Address Label for Benefits"


                        ' Prints one copy, landscape and simplex, to the printer configured for
                        ' the Label printer type.
                        WIC.Windows.Reporting.ReportManager.SendReportToPrinter(New WIC.Windows.FoodInstruments.HouseholdAddressLabelsReportDefinition(mailingList, params, lableType), WIC.Shared.Settings.PrinterType.Label, 1, WIC.Reporting.PaperOrientation.Landscape, WIC.Reporting.DuplexSetting.Simplex)


                    End If

                Next
            End If

            ' The message box blocks processing after labels and before notices, until the user
            ' closes it.
            If CtlAddressLabels.PauseAfterPrintingLabels Then
                mResourceManager = New ResourceManager
                MsgBox(mResourceManager.GetString(10518), MsgBoxStyle.OkOnly, Me.Text)
            End If

            Dim agencyclinicid As String = ApplicationManager.CurrentStaffMember.Location.ClinicId
            Dim clinicIds As String() = agencyclinicid.Split(","c)

            ' Cleared so notice deduplication starts fresh and is not affected by the label step.
            mailingOnSiteList.Clear()
            If PendingTerminationCheckBox.Checked Then

                Dim pendPmtNoticeList As New PendingTerminationNoticeListItems
                Dim pendPmtNoticeReportEngine As New ReportEngine
                Dim pendPmtNoticePrintSetting As New WIC.Windows.Reporting.PrintSettings
                Dim pendPmtNoticeParam As New WIC.Reporting.ReportParameter
                Dim noticeReportType As WIC.Windows.Common.NoticeTypeEnumType
                ' Verify guarantees that one of the two notice radios is checked when notices are
                ' chosen, so Postcard is the only other case.
                If radLetter.Checked Then
                    noticeReportType = WIC.Windows.Common.NoticeTypeEnumType.Letter
                Else : noticeReportType = WIC.Windows.Common.NoticeTypeEnumType.Postcard
                End If
                For Each item As OnSiteListItem In eventList
                    With item
                        Dim filters As New DataAccess.Filters()
                        filters.Add(New DataAccess.Filter("HouseholdId", DataAccess.OperatorType.Equal, item.HouseholdId), DataAccess.ComparerType.And)

                        ' As with labels, only the first ticked member of each household passes
                        ' this test.
                        If Not CType(mailingOnSiteList, dralenia.BPDS.BusinessObjectCollection).Contains(filters) Then
                            mailingOnSiteList.Add(item)
                            Dim Members As WIC.Participant.MemberListItems = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMemberListItems(.HouseholdId)
                            For Each Memberitem As WIC.Participant.MemberListItem In Members
                                ' The household's member list is scanned for the current item's
                                ' own record only, so one notice is produced for that member and
                                ' not for the rest of the household.
                                If Memberitem.StateWicId <> .StateWicId Then
                                    Continue For
                                End If
                                Dim tmpMem As WIC.Participant.Member
                                tmpMem = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMember(Memberitem.StateWicId)
                                ' A fresh list is made for each member, so every print below
                                ' covers one notice.
                                pendPmtNoticeList = New PendingTerminationNoticeListItems


                                Dim pendPmtListItem As PendingTerminationNoticeListItem
                                ' The notice is looked up by the member's current and pending
                                ' certification ids.
                                pendPmtListItem = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetPendingTerminationNotice(tmpMem.CertificationId, tmpMem.PendingCertificationId())

                                ' An empty StateWicId on the returned notice means no notice can
                                ' be built. The user is told, and the member is skipped without
                                ' stopping the batch.
                                If pendPmtListItem.StateWicId Is Nothing OrElse pendPmtListItem.StateWicId = "" Then

                                    MsgBox("There is insufficient information to generate the Official Notification for " & tmpMem.StateWicId & " " & tmpMem.LastName & ", " & tmpMem.FirstName & ".", MsgBoxStyle.Exclamation)
                                Else
                                    pendPmtNoticeList.Add(pendPmtListItem)
                                    If pendPmtNoticeList IsNot Nothing AndAlso pendPmtNoticeList.Count > 0 Then
                                        For Each pendPmtItem As PendingTerminationNoticeListItem In pendPmtNoticeList
                                            With pendPmtItem
                                                ' Keeps the text after the first "-" and trims it;
                                                ' for example, "12 - North" becomes "North". With no
                                                ' "-", IndexOf gives -1, the start becomes 0, and
                                                ' the whole name is kept.
                                                .AgencyName = .AgencyName.Substring(.AgencyName.IndexOf("-") + 1, Len(.AgencyName) - (.AgencyName.IndexOf("-") + 1)).Trim
                                                .AgencyTelephone = WIC.Common.Utilities.FormatTelePhone(pendPmtItem.AgencyTelephone)
                                                .ServiceSiteName = GetServiceSiteName(pendPmtItem.ServiceSiteId)
                                            End With
                                        Next
                                        ' make the report
                                        Dim printerName As String
                                        printerName = String.Empty

                                        Dim ebtPrinter As New WIC.Shared.Settings.PrinterSetting


                                        ' Notices go to the workstation's report printer. Without
                                        ' one, the exception ends ProcessData, and steps not yet
                                        ' run are skipped.
                                        ebtPrinter = WIC.Windows.Common.frmDefaultPrinters.GetReportPrinterName(WIC.Shared.Settings.PrinterType.Report)
                                        If ebtPrinter Is Nothing Then
                                            Throw New ApplicationException("No printer has been specified for this workstation.")
                                        End If

                                        printerName = ebtPrinter.PrinterName

                                        Dim tray As Integer = WIC.Windows.Common.frmDefaultPrinters.GetReportTrayKind(WIC.Shared.Settings.PrinterType.Report)


                                        ' Supplies the current user's id, which is stamped on each
                                        ' health note.
                                        Dim auth As New WIC.Shared.Security.AuthenticationManager

                                        'chunk for languages..
                                        Dim filter As New DataAccess.Filters()
                                        Dim pendPmtNoticeListItems1 As PendingTerminationNoticeListItems
                                        filter.Add(New DataAccess.Filter("WantsSpanishLetters", DataAccess.OperatorType.Equal, True), DataAccess.ComparerType.And)
                                        ' The Spanish-letter subset is printed first as its own
                                        ' merge with IsSpanish set. The remaining items are
                                        ' printed after it.
                                        pendPmtNoticeListItems1 = CType(pendPmtNoticeList.Search(filter), PendingTerminationNoticeListItems)
                                        If pendPmtNoticeListItems1.Count > 0 Then
                                            Dim mergeReport As New OfficalNotificationMergeReport(pendPmtNoticeListItems1)
                                            mergeReport.IsPostcard = radPostcard.Checked
                                            mergeReport.IsSpanish = True
                                            mergeReport.PrintLetter(printerName, tray, System.Windows.Forms.Application.StartupPath)

                                            For Each notItem As PendingTerminationNoticeListItem In pendPmtNoticeListItems1

                                                ' Each printed notice gets a health note. The
                                                ' termination date (MM/dd/yyyy) and the reason are
                                                ' appended after blank lines, and the note is then
                                                ' saved.
                                                Dim lnote As HealthNote = mergeReport.GetHealthNote(notItem.StateWicId, auth.CurrentUser.UserId)
                                                Dim sb As StringBuilder = New StringBuilder(lnote.Text)
                                                sb.Append(vbCrLf & vbCrLf).Append("Termination Date: ").Append(notItem.PendingTerminationDate.ToString("MM/dd/yyyy")).Append(vbCrLf & vbCrLf).Append("Termination Reason: ").Append(notItem.PendingTerminationReason)
                                                lnote.Text = sb.ToString()
                                                WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveHealthNote(lnote)
                                            Next

                                        End If

                                        filter = New DataAccess.Filters()
                                        filter.Add(New DataAccess.Filter("WantsSpanishLetters", DataAccess.OperatorType.Equal, False), DataAccess.ComparerType.And)
                                        ' pendPmtNoticeList is replaced by its non-Spanish subset,
                                        ' so each notice is printed in exactly one of the two
                                        ' languages.
                                        pendPmtNoticeList = CType(pendPmtNoticeList.Search(filter), PendingTerminationNoticeListItems)
                                        If pendPmtNoticeList.Count > 0 Then
                                            Dim mergeReport As New OfficalNotificationMergeReport(pendPmtNoticeList)
                                            mergeReport.IsPostcard = radPostcard.Checked
                                            mergeReport.IsSpanish = False
                                            mergeReport.PrintLetter(printerName, tray, System.Windows.Forms.Application.StartupPath)

                                            For Each notItem As PendingTerminationNoticeListItem In pendPmtNoticeList
                                                Dim lnote As HealthNote = mergeReport.GetHealthNote(notItem.StateWicId, auth.CurrentUser.UserId)
                                                Dim sb As StringBuilder = New StringBuilder(lnote.Text)
                                                sb.Append(vbCrLf & vbCrLf).Append("Termination Date: ").Append(notItem.PendingTerminationDate.ToString("MM/dd/yyyy")).Append(vbCrLf & vbCrLf).Append("Termination Reason: ").Append(notItem.PendingTerminationReason)
                                                lnote.Text = sb.ToString()
                                                WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveHealthNote(lnote)
                                            Next

                                        End If
                                    End If

                                End If
                            Next
                        End If
                    End With

                Next
            End If

            ' Sets the on-site flag for ticked members when benefits were not chosen but a credit
            ' class or notices were; the benefit path toggles its own members. This loop reads
            ' Include from mOnSiteListItems, not from the grid snapshot.
            For Each item As OnSiteListItem In mOnSiteListItems
                If item.Include AndAlso Not chkIssueChecks.Checked AndAlso (chkCreditGrpEduClass.Checked Or PendingTerminationCheckBox.Checked) Then
                    WIC.ServiceAgents.Instance.ParticipantServicesAgent.ToggleOnSite(item.StateWicId, New DateTime().ToString("MMddyyyyHHmmss"), OnSiteClinicId)
                End If

            Next
            lblStatusMsg.Text = "Done"
            ' Shown only after every step succeeds; an exception above skips the log.
            DisplayLog(cheqYrLog, chkLog)

        Catch ex As Exception
            Throw ex
        Finally
            log = Nothing
            values = Nothing
            eventList = Nothing
            mResourceManager = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Builds the log text with a header, and adds a section only for each log string that is not
    ''' empty. It shows the text in a modal frmViewLog, which is disposed in Finally even if showing
    ''' it fails.
    ''' </summary>
    Private Sub DisplayLog(ByVal groupCreditClassLog As String, ByVal issueChequeLog As String)
        Dim logString As New StringBuilder
        Dim logDisplay As New frmViewLog
        Try
            logString.Append("Work with On-Site Group Event Log")
            logString.Append(vbCrLf)
            logString.Append("----------------------------------------------------------")
            logString.Append(vbCrLf)
            logString.Append(vbCrLf)
            If groupCreditClassLog <> "" Then
                logString.Append("Credit Group Education Class")
                logString.Append(vbCrLf)
                logString.Append("-----------------------------------------------")
                logString.Append(vbCrLf)
                logString.Append(vbCrLf)
                logString.Append(groupCreditClassLog)
                logString.Append(vbCrLf)
            End If

            If issueChequeLog <> "" Then
                logString.Append("Issue Benefits")
                logString.Append(vbCrLf)
                logString.Append("--------------------")
                logString.Append(vbCrLf)
                logString.Append(vbCrLf)
                logString.Append(issueChequeLog)
            End If

            logDisplay.TextToDisplay = logString.ToString
            logDisplay.Text = "Event Log - Work with On-site Group"
            logDisplay.CallingModule = CallingModuleTypeEnum.Clinic
            ' Passes the SecondaryContact constant as the calling process; the viewer also
            ' receives the agency and clinic.
            logDisplay.CallingProcess = SecondaryContact
            logDisplay.AgencyId = mAgencyId
            logDisplay.ClinicId = mClinicId
            logDisplay.ShowDialog()
        Catch ex As Exception
            Throw ex
        Finally
            logString = Nothing
            logDisplay.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' The flag argument is not used; SelectRow reads the credit class check box itself.
    ''' </summary>
    Private Sub CreditGroupEnableControls(ByVal flag As Boolean)
        SelectRow()
    End Sub

    ''' <summary>
    ''' Turning benefits off disables and unchecks the mailing box, and the uncheck runs
    ''' EnableDisableMailingControls through its event. Turning benefits on only re-enables the box
    ''' and keeps its checked state.
    ''' </summary>
    Private Sub IssueChecksEnableControls(ByVal flag As Boolean)
        If flag = False Then
            chkMailingChecks.Enabled = flag
            chkMailingChecks.Checked = flag
        Else
            chkMailingChecks.Enabled = flag
        End If
    End Sub

    ''' <summary>
    ''' The notice type group depends only on pending termination, while label generation is
    ''' available when either notices or mailing is on. When both are off, every label control is
    ''' reset and disabled. Errors are reported here and not passed to the event handler.
    ''' </summary>
    Private Sub EnableDisableMailingControls()
        Me.Cursor = Cursors.WaitCursor
        Try
            If PendingTerminationCheckBox.Checked = True Or chkMailingChecks.Checked = True Then
                If PendingTerminationCheckBox.Checked = True Then
                    grpNoticeType.Enabled = True
                Else
                    grpNoticeType.Enabled = False
                    radLetter.Checked = False
                    radPostcard.Checked = False
                End If
                CtlAddressLabels.chkGenerateLabelsFirst.Enabled = True
            ElseIf PendingTerminationCheckBox.Checked = False AndAlso chkMailingChecks.Checked = False Then


                grpNoticeType.Enabled = False
                radLetter.Checked = False
                radPostcard.Checked = False
                CtlAddressLabels.chkGenerateLabelsFirst.Enabled = False
                CtlAddressLabels.chkGenerateLabelsFirst.Checked = False
                CtlAddressLabels.txtStartingLabelPosition.Enabled = False
                CtlAddressLabels.txtStartingLabelPosition.Text = String.Empty
                CtlAddressLabels.cboLabelType.Enabled = False
                CtlAddressLabels.cboLabelPrinters.Enabled = False
                CtlAddressLabels.chkPauseAfterGeneratingLabels.Checked = False
                CtlAddressLabels.chkPauseAfterGeneratingLabels.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Builds new items for the ticked grid rows by copying fields from the matching element of
    ''' mOnSiteListItems. Refused, NoShow and ModifyUserID are taken from the form and the current
    ''' user, not from the source item. When no row is ticked, it returns an empty list.
    ''' </summary>
    Private Function IncludeOnSiteListItems() As OnSiteListItems
        Dim onSiteListItem As OnSiteListItem
        Dim includeFlag As Boolean
        Dim count1 As Integer

        Dim eventList As New OnSiteListItems
        Try
            includeFlag = False
            For count1 = 0 To mOnSiteListItems.Count - 1
                includeFlag = CBool(dgMembersOnsite.Item(count1, 0))
                If includeFlag Then
                    onSiteListItem = New OnSiteListItem
                    With onSiteListItem
                        .StateWicId = mOnSiteListItems(count1).StateWicId
                        .HouseholdId = mOnSiteListItems(count1).HouseholdId
                        .HasValidCertification = mOnSiteListItems(count1).HasValidCertification
                        .CertStartDate = mOnSiteListItems(count1).CertStartDate
                        .CertificationDueDate = mOnSiteListItems(count1).CertificationDueDate
                        .CertStartDate = mOnSiteListItems(count1).CertStartDate
                        .IsMigrant = mOnSiteListItems(count1).IsMigrant
                        .HasDelayedBloodwork = mOnSiteListItems(count1).HasDelayedBloodwork
                        .LastDateToUseOnWicChecks = mOnSiteListItems(count1).LastDateToUseOnWicChecks
                        .WicStatusCode = mOnSiteListItems(count1).WicStatusCode
                        .OnPremisesDateTime = mOnSiteListItems(count1).OnPremisesDateTime
                        ' The two radios apply to the whole group, so every copied member gets the
                        ' same response.
                        .Refused = rdoClientRefused.Checked
                        .NoShow = rdoNoShow.Checked
                        .ModifyUserID = WIC.Common.Utilities.GetModifyUserID
                        .OnsiteClnId = mOnSiteListItems(count1).OnsiteClnId
                    End With
                    eventList.Add(onSiteListItem)
                End If
                onSiteListItem = Nothing
            Next
        Catch ex As Exception
            Throw ex
        End Try
        Return eventList
    End Function

#End Region

#Region "Form Event Handlers"

    ''' <summary>
    ''' Sets help, title and icon, then decides which actions the user may take from permissions and
    ''' the service site. It then fetches and filters the on-site list, indents household members,
    ''' resets the label controls and binds the grid. Any failure is reported, and the form stays
    ''' open.
    ''' </summary>
    Private Sub frmOnSiteGroup_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Clinic.chm"

        Try
            Me.Text = "Work With On-site Group"
            mResourceManager = New ResourceManager
            Me.Icon = mResourceManager.GetIcon(4003)

            Dim types As DictionaryListItems

            types = New DictionaryListItems

            ' Either ReadWrite or CreateDelete on the group credit class feature enables the
            ' credit option and checks it by default. Checking it runs SelectRow through the
            ' CheckedChanged event.
            If ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.ClinicOnSiteGroupCreditClass) _
                                Or ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.CreateDelete, WIC.Security.FeatureTypeEnum.ClinicOnSiteGroupCreditClass) Then
                chkCreditGrpEduClass.Enabled = True
                chkCreditGrpEduClass.Checked = True
            Else
                chkCreditGrpEduClass.Enabled = False
                chkCreditGrpEduClass.Checked = False
            End If

            ' Benefits are allowed only with a known service site, and then only with either
            ' migrant clinic ReadWrite at a non-EBT site or clinic eligibility ReadWrite at an EBT
            ' site. Any other case disables and unchecks the option.
            If (Not mServiceSite Is Nothing AndAlso _
                Not mServiceSite.CanIssueEbt AndAlso ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.MigrantClinic)) Or (Not mServiceSite Is Nothing AndAlso _
                                                     mServiceSite.CanIssueEbt AndAlso ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.ReadWrite, WIC.Security.FeatureTypeEnum.ClinicEligibility)) Then

                ' At an EBT site, the mailing option is hidden and disabled, so labels can only
                ' follow notices there.
                If Not mServiceSite Is Nothing AndAlso mServiceSite.CanIssueEbt Then
                    chkMailingChecks.Visible = False
                    chkMailingChecks.Enabled = False
                    chkIssueChecks.Enabled = True
                    chkIssueChecks.Checked = True
                    lblStatus.Visible = False
                    lblStatusMsg.Visible = False
                Else
                    chkIssueChecks.Enabled = True
                    chkIssueChecks.Checked = True
                    lblStatus.Visible = False
                    lblStatusMsg.Visible = False
                End If
            Else
                chkIssueChecks.Enabled = False
                chkIssueChecks.Checked = False
            End If

            Dim onSiteListObj As New OnSiteListItems
            Dim agencyclinicid As String = AgencyId & "-" & ClinicId


            ' The display mode sets the last GetOnSiteList argument (False for all members, True
            ' for cross-clinic). Any other mode leaves the list empty, and OK and Apply are
            ' disabled below.
            If BusinessRules.OnSiteGroupDisplayMode = BusinessRules.OnSiteDisplayModeEnum.AllPotentialGroupMembers Then
                onSiteListObj = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetOnSiteList(agencyclinicid, "", False)
            ElseIf BusinessRules.OnSiteGroupDisplayMode = BusinessRules.OnSiteDisplayModeEnum.CrossClinicPotentialGroupMembers Then
                onSiteListObj = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetOnSiteList(agencyclinicid, "", True)
            End If

            'Perform individualized logic for Group
            If mOnSiteListItems Is Nothing Then
                mOnSiteListItems = New OnSiteListItems
            End If
            For Each onSiteItem As OnSiteListItem In onSiteListObj
                Dim addToGroup As Boolean = True

                'Make sure potential member in the onsiteList is eligible to be included into the group.
                'Get the info about the group members and check their age and TerminationReasonCode.
                If onSiteItem.WicStatusCode = Enums.WicStatusCode.Child Then
                    If DateTime.Today >= onSiteItem.DateOfBirth.AddYears(5) Then
                        addToGroup = False
                    Else
                        'Check if participant was not terminated entirely in another clinic. 
                        Dim cert As Certification = Nothing
                        Dim part As New Participant
                        part = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetParticipant(onSiteItem.StateWicId)
                        If Not part Is Nothing Then
                            If Not part.Certifications Is Nothing AndAlso part.Certifications.Count > 0 Then
                                'sort to make sure the most recent certification is first on the list
                                part.Certifications.Sort("CertificationId", DataAccess.SortDirection.Descending)
                                cert = part.Certifications(0)

                                ' A non-blank termination code equal to "0" on that certification
                                ' keeps the child out of the group.
                                If cert.TerminationReasonCode.Trim.Length > 0 AndAlso cert.TerminationReasonCode = "0" Then
                                    addToGroup = False
                                End If
                            End If
                        End If
                    End If
                End If

                If addToGroup Then
                    mOnSiteListItems.Add(onSiteItem)
                End If
            Next

            ' Indents with two spaces each row whose household matches the row before it. For
            ' example, households H1, H1, H2 give an indented second row. Only neighbouring rows
            ' are compared, so the indenting depends on members of a household arriving together.
            Dim previous As String = ""
            For Each onSiteItem As OnSiteListItem In mOnSiteListItems
                If onSiteItem.HouseholdId = previous Then
                    onSiteItem.MemberName = "  " & onSiteItem.MemberName
                End If
                previous = onSiteItem.HouseholdId
            Next

            grpNoticeType.Enabled = False
            CtlAddressLabels.chkGenerateLabelsFirst.Enabled = False
            CtlAddressLabels.chkGenerateLabelsFirst.Checked = False
            CtlAddressLabels.txtStartingLabelPosition.Enabled = False
            CtlAddressLabels.txtStartingLabelPosition.Text = String.Empty
            CtlAddressLabels.cboLabelType.Enabled = False
            CtlAddressLabels.cboLabelPrinters.Enabled = False
            CtlAddressLabels.chkPauseAfterGeneratingLabels.Checked = False
            CtlAddressLabels.chkPauseAfterGeneratingLabels.Enabled = False
            CtlAddressLabels.IsStartingLabelPosition = False

            ' The old style is cleared before the new one is added, so the grid keeps a single
            ' style and column 0 stays the check box.
            ClearDataGrid()
            AddHouseholdMembers()
            If mOnSiteListItems.Count > 0 Then
                dgMembersOnsite.DataSource = mOnSiteListItems
                ' Runs SelectRow now that rows are bound; with no row ticked yet, the contact
                ' controls start reset.
                CreditGroupEnableControls(chkCreditGrpEduClass.Checked)
                btnApply.Enabled = True
                btnOK.Enabled = True
            Else
                btnApply.Enabled = False
                btnOK.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mResourceManager = Nothing
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' A broken rule throws out of Verify before the buttons are disabled or anything is processed,
    ''' and the rules are reported through HandleException. On success, Dispose closes the form.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()

            btnOK.Enabled = False
            btnCancel.Enabled = False
            btnApply.Enabled = False
            lblStatusMsg.Text = EBTStatusMsgProcessing
            ProcessData()
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
            btnOK.Enabled = True
            btnCancel.Enabled = True
            btnApply.Enabled = True
            lblStatusMsg.Text = EBTStatusMsgNormal
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Closing drops the form without processing. The list is released in Finally.
            Me.Dispose()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            mOnSiteListItems = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Works like OK but keeps the form open. Afterwards every Include flag is cleared and every
    ''' row unselected, so the next batch starts with nothing ticked. A verification failure skips
    ''' both processing and the reset.
    ''' </summary>
    Private Sub btnApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApply.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Verify()
            ProcessData()
            Dim count As Integer = 0
            Dim onSiteListItem As OnSiteListItem
            For Each onSiteListItem In mOnSiteListItems
                onSiteListItem.Include = False
                dgMembersOnsite.UnSelect(count)
                count = count + 1
            Next
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Reloads the topic list whenever the user picks another contact type. LoadType detaches this
    ''' handler while it binds the combo.
    ''' </summary>
    Private Sub cboType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboType.SelectedIndexChanged
        Try
            LoadEducationTopics()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Rechecks the contact controls against the new state of the credit box.
    ''' </summary>
    Private Sub chkCreditGrpEduClass_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCreditGrpEduClass.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            CreditGroupEnableControls(chkCreditGrpEduClass.Checked)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Enables or resets the mailing option to match the benefits box.
    ''' </summary>
    Private Sub chkIssueChecks_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkIssueChecks.CheckedChanged
        IssueChecksEnableControls(chkIssueChecks.Checked)
    End Sub

    ''' <summary>
    ''' Mailing and notices share one routine, so the label controls follow whichever of the two is
    ''' on.
    ''' </summary>
    Private Sub chkMailingChecks_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkMailingChecks.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            EnableDisableMailingControls()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub PendingTerminationCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PendingTerminationCheckBox.CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            EnableDisableMailingControls()
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub



    ''' <summary>
    ''' When neither mailing nor label generation is on, the label printer and type combos are
    ''' unbound and every label option is disabled and cleared.
    ''' </summary>
    Private Sub CtlAddressLabels_WaitingList_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CtlAddressLabels.WaitingList_CheckedChanged
        Me.Cursor = Cursors.WaitCursor
        Try
            If Not chkMailingChecks.Checked And Not CtlAddressLabels.chkGenerateLabelsFirst.Checked Then
                CtlAddressLabels.txtStartingLabelPosition.Enabled = False
                CtlAddressLabels.cboLabelPrinters.DataSource = Nothing
                CtlAddressLabels.cboLabelPrinters.Enabled = False
                CtlAddressLabels.cboLabelType.Enabled = False
                CtlAddressLabels.cboLabelType.DataSource = Nothing
                CtlAddressLabels.chkGenerateLabelsFirst.Checked = False
                CtlAddressLabels.chkPauseAfterGeneratingLabels.Checked = False
                CtlAddressLabels.chkPauseAfterGeneratingLabels.Enabled = False
            End If
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub


    ''' <summary>
    ''' Handles ticking through mouse-up instead of the grid's own edit. Only clicks on a cell
    ''' count, and only cells in column 0 toggle Include. SelectRow runs after any click on a cell,
    ''' so the contact controls follow the new selection.
    ''' </summary>
    Private Sub dgMembersOnsite_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles dgMembersOnsite.MouseUp
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim info As System.Windows.Forms.DataGrid.HitTestInfo
            Dim pnt As Point
            Dim flag As Boolean
            Dim selrow As Integer

            pnt = dgMembersOnsite.PointToClient(MousePosition)
            info = dgMembersOnsite.HitTest(pnt)

            If info.Type <> System.Windows.Forms.DataGrid.HitTestType.Cell Then
                Return
            End If
            If dgMembersOnsite.CurrentCell.ColumnNumber = 0 And dgMembersOnsite.CurrentCell.RowNumber >= 0 Then

                selrow = dgMembersOnsite.CurrentCell.RowNumber
                ' The check box's own edit of the click is dropped: this handler sets Include itself
                ' (Mono's grid would otherwise write its stale edit back over it).
                dgMembersOnsite.EndEdit(dgMembersOnsite.TableStyles(0).GridColumnStyles(0), selrow, True)
                ' The clicked row's new value is copied to every member of the same household. For
                ' example, ticking one member of a three-member household ticks all three, and
                ' unticking any of them unticks all three.
                If mOnSiteListItems.Count > 0 Then
                    If mOnSiteListItems(selrow).Include = True Then
                        mOnSiteListItems(selrow).Include = False
                        flag = False
                    Else
                        mOnSiteListItems(selrow).Include = True
                        flag = True
                    End If
                    For Each onSiteListItem As OnSiteListItem In mOnSiteListItems
                        If onSiteListItem.HouseholdId = mOnSiteListItems(selrow).HouseholdId Then
                            onSiteListItem.Include = flag
                        End If
                    Next
                End If
                ' Moves the highlight to the clicked row, so the user can see which row was
                ' toggled.
                dgMembersOnsite.Select(selrow)
            End If
            CreditGroupEnableControls(chkCreditGrpEduClass.Checked)
        Catch ex As Exception
            Me.HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Double-clicking a cell only moves focus to the credit class box; a double-click anywhere
    ''' else does nothing.
    ''' </summary>
    Private Sub dgMembersOnsite_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles dgMembersOnsite.DoubleClick
        Try
            Dim curRow As Integer = 0
            Dim pnt As Point = dgMembersOnsite.PointToClient(MousePosition)
            Dim info As System.Windows.Forms.DataGrid.HitTestInfo = dgMembersOnsite.HitTest(pnt)
            If info.Type <> System.Windows.Forms.DataGrid.HitTestType.Cell Then
                Return
            End If
            Dim bm As BindingManagerBase = Me.BindingContext(dgMembersOnsite.DataSource, dgMembersOnsite.DataMember)
            chkCreditGrpEduClass.Select()
        Catch ex As System.Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub rdoTopics_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoTopics.CheckedChanged
        Try
            ' Only checking the radio enables the list; unchecking it leaves the list as it is.
            If rdoTopics.Checked = True Then
                lstTopicDiscussed.Enabled = True
            End If
        Catch ex As System.Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub rdoNoShow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoNoShow.CheckedChanged
        Try
            ' Clearing and disabling the list makes Verify skip the topic rule, so a no-show is
            ' recorded without topics.
            If rdoNoShow.Checked = True Then
                lstTopicDiscussed.SelectedItems.Clear()
                lstTopicDiscussed.SelectedItems.Clear()
                lstTopicDiscussed.Enabled = False
            End If
        Catch ex As System.Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub rdoClientRefused_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rdoClientRefused.CheckedChanged
        Try
            ' As with No Show, a refusal clears and disables the topics, so the credit class is
            ' saved with no topic codes.
            If rdoClientRefused.Checked = True Then
                lstTopicDiscussed.SelectedItems.Clear()
                lstTopicDiscussed.SelectedItems.Clear()
                lstTopicDiscussed.Enabled = False
            End If
        Catch ex As System.Exception
            Me.HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

End Class
