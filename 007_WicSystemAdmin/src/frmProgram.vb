#Region " 06/04/12 - TAR 18781 "
' 06/04/12
' TAR 18781 - Replacing the current call to update the program record to upon completion of edit, 
'               check to see if the program visibility has been modified and return error if it has and is in use
#End Region

#Region " 06/08/12 - TAR 18781 - Part II "
' 06/08/12
' TAR 18781 - Checked to see if program is in use by an organization added currently to the referral
' version control 2.28.17187.1619
#End Region

#Region "06/20/2012 - TAR 17655 "
' 06/20/12
'TAR 17655 - page 37 clicking the OK button all the Agencies are shown without being
'set visible in the Program Visibility
#End Region

#Region " 07/18/2012 - TAR 19391 "
' 07/18/12
' TAR 19391 - gets error that can't link to itself yet it was selected from the list
#End Region

#Region "09/12/12 - TAR 20702 change Add Program screen sizing to Edit Program size"
'TAR 20702: Version Control at 2.30.17187.2154
#End Region

#Region " 09/15/12 - TAR 20709 "
'TAR 20709 changed the Halo color
'Version Control at 2.30.17703.1306
#End Region

Public Class frmProgram

    ''' <summary>
    ''' Only builds the designer controls; no data is read until the Load event, so the public
    ''' properties can be set between construction and ShowDialog.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " Class Member Declarations "
    ''' <summary>
    ''' The program being added or edited; in Edit mode it must be set before Load, because
    ''' OnSetControlValues, LoadProgramOrganizations and the visibility handler read its
    ''' ProgramLevel, ProgramId and parent ids.
    ''' </summary>
    Private mReferralItem As WIC.Participant.ReferralItem
    ''' <summary>
    ''' The program as it was before editing; its ProgramLevel is compared with the checked radio
    ''' button to tell whether the visibility was changed, both in the visibility handler and in
    ''' OnGetControlValues.
    ''' </summary>
    Private mOriginalReferralItem As WIC.Participant.ReferralItem
    ''' <summary>
    ''' Add, Edit or View; decides the window title, whether stored selections are loaded, and
    ''' whether the in-use check runs on save.
    ''' </summary>
    Private mFormMode As WIC.Windows.Common.FormModeTypeEnum
    ''' <summary>
    ''' Clinics (service sites) shown in lstLocations for a clinic-level program; reset and refilled
    ''' by LoadClinics each time the Clinic button becomes checked.
    ''' </summary>
    Private mFullServiceSites As New WIC.Utilities.ServiceSites()
    ''' <summary>
    ''' All organizations from the web service, sorted by name; lstOrganizations indexes are used
    ''' directly as indexes into this collection, so the list must stay bound to it in the same
    ''' order.
    ''' </summary>
    Private mOrganizations As New WIC.Participant.Organizations()
    ''' <summary>
    ''' Supplied by the caller and searched on save to find the state program of a clinic program's
    ''' parent agency program.
    ''' </summary>
    Private mReferralItems As WIC.Participant.ReferralItems
    Private mNewReferralItems As New WIC.Participant.ReferralItems()
    Private mFullAgencies As New WIC.Utilities.Agencies()
    ''' <summary>
    ''' All program organizations returned by the service; after UpdateOrganizations runs it refers
    ''' to one of the three level collections below, and that collection is what SaveProgram
    ''' receives.
    ''' </summary>
    Private mProgramOrganizations As New WIC.Participant.ProgramOrganizations()
    Private mSelectedProgramOrganizations As New WIC.Participant.ProgramOrganizations()
    ''' <summary>
    ''' Subsets of mProgramOrganizations for this program at the state, agency and clinic levels,
    ''' filled by LoadProgramOrganizations and used to preselect organizations in Edit mode.
    ''' </summary>
    Private mStateProgramOrganizations As New WIC.Participant.ProgramOrganizations()
    Private mAgencyProgramOrganizations As New WIC.Participant.ProgramOrganizations()
    Private mClinicProgramOrganizations As New WIC.Participant.ProgramOrganizations()
    ''' <summary>
    ''' Locations already stored for the program, loaded in Edit mode only to preselect rows of
    ''' lstLocations.
    ''' </summary>
    Private mAgencyProgramLocations As New WIC.Participant.AgencyProgramLocations()
    Private mClinicProgramLocations As New WIC.Participant.ClinicProgramLocations()
    ''' <summary>
    ''' Locations picked by the user, built on save by UpdateAgencies and UpdateClinics and
    ''' serialized for SaveProgram.
    ''' </summary>
    Private mSelectedAgencyProgramLocations As New WIC.Participant.AgencyProgramLocations()
    Private mSelectedClinicProgramLocations As New WIC.Participant.ClinicProgramLocations()
    ''' <summary>
    ''' Error list shared by Verify, OnGetControlValues and the parent-program combo handler; each
    ''' clears it before adding its own rules.
    ''' </summary>
    Private mBrokenRules As New DRALENIA.BPDS.Rules()
    Private mResourceManager As New WIC.Common.ResourceManager()
    ''' <summary>
    ''' Set from the current staff member's Program permissions in the Load event; without Add
    ''' permission the editing controls are disabled and OK closes without saving.
    ''' </summary>
    Private mUserHasAddPermission, mUserHasFullPermission As Boolean

    'Constants
    Private Const AgencyVisibility As String = "A"
    ''' <summary>
    ''' ProgramLevel codes stored on referral items and program organizations; the same letters also
    ''' appear as literals in OnGetControlValues, UpdateOrganizations and the visibility handler, so
    ''' any change here must be matched there.
    ''' </summary>
    Private Const ClinicVisibility As String = "C"
    Private Const StateVisibility As String = "S"
    ''' <summary>
    ''' Window titles chosen from FormMode in the Load event; View mode keeps the designer's title.
    ''' </summary>
    Private Const AddProgramTitle As String = "Add Program"
    Private Const EditProgramTitle As String = "Edit Program"
#End Region

#Region " Class Property Procedures "
    Public Property ReferralItem() As WIC.Participant.ReferralItem
        Get
            Return mReferralItem
        End Get
        Set(ByVal Value As WIC.Participant.ReferralItem)
            mReferralItem = Value
        End Set
    End Property

    ''' <summary>
    ''' Searched in OnGetControlValues when a clinic program is linked to a parent agency program.
    ''' </summary>
    Public Property ReferralItems() As WIC.Participant.ReferralItems
        Get
            Return mReferralItems
        End Get
        Set(ByVal Value As WIC.Participant.ReferralItems)
            mReferralItems = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before the form is shown; Load reads it to choose the title, and each loader
    ''' branches on it.
    ''' </summary>
    Public Property FormMode() As WIC.Windows.Common.FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    ''' <summary>
    ''' Read whenever the checked level is compared with the original one, so in Edit mode it must
    ''' be set before Load.
    ''' </summary>
    Public Property OriginalReferralItem() As WIC.Participant.ReferralItem
        Get
            Return mOriginalReferralItem
        End Get
        Set(ByVal Value As WIC.Participant.ReferralItem)
            mOriginalReferralItem = Value
        End Set
    End Property
#End Region

#Region " Control Methods "
    ''' <summary>
    ''' Organizations are loaded first, then the level radio button is set; when this changes
    ''' Checked, CheckedChanged fires and ProgramVisibility_OnChange fills the parent combo and
    ''' location list for that level. A stored ProgramLevel other than S, A or C leaves the buttons
    ''' as they are in Edit mode.
    ''' </summary>
    Private Sub OnSetControlValues()
        LoadOrganizations()
        If FormMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
            radState.Checked = True
        ElseIf FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
            If mReferralItem.ProgramLevel = StateVisibility Then
                radState.Checked = True
                radAgency.Checked = False
                radClinic.Checked = False
            ElseIf mReferralItem.ProgramLevel = AgencyVisibility Then
                radState.Checked = False
                radAgency.Checked = True
                radClinic.Checked = False
            ElseIf mReferralItem.ProgramLevel = ClinicVisibility Then
                radState.Checked = False
                radAgency.Checked = False
                radClinic.Checked = True
            End If
        End If

        ' Without Add permission the user can look but cannot change the name, the level or the
        ' organizations; OK then just closes the form.
        If Not mUserHasAddPermission Then
            txtDescription.Enabled = False
            radState.Enabled = False
            radAgency.Enabled = False
            radClinic.Enabled = False
            btnOpenOrganizations.Enabled = False
        End If
    End Sub

    'mFullServiceSites 
    Private Sub LoadClinics()
        ' Builds the clinic list in three steps: all agency clinics from the local reference
        ' cache, then the clinic locations the signed-in user may access narrowed to the user's
        ' own agency, and finally the service sites allowed for those locations. On failure the
        ' error is shown and mFullServiceSites keeps its previous value, which the visibility
        ' handler has just reset to an empty collection.
        Try
            ' Uses the ServiceSites business object for the agency clinic reference data
            Dim localReferenceData As New WIC.LocalCache.LocalReferenceData()
            Dim serviceSites As New WIC.Utilities.ServiceSites()
            ' Fills serviceSites from the agency-clinic table of the local cache through the
            ' service site mappings, with no filter applied.
            localReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.AgencyClinic, _
                                           WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings(), _
                                           serviceSites, Nothing, False)

            Dim clinicLocations As New WIC.Security.Locations
            Dim search As New DRALENIA.BPDS.DataAccess.Filters()
            Dim applicationManager As New WIC.Shared.Security.ApplicationManager()
            Dim authManager As New WIC.Shared.Security.AuthenticationManager()
            Dim allClinicLocations As WIC.Security.Locations

            allClinicLocations = applicationManager.GetClinicLocations(authManager.Locations, "")

            ' Keeps only locations whose AgencyId equals the current staff member's agency, so a
            ' clinic program can only list clinics of the user's own agency.
            search.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", _
                                                       DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                                                       WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId), _
                                                       DRALENIA.BPDS.DataAccess.ComparerType.And)

            clinicLocations = CType(allClinicLocations.Search(search), WIC.Security.Locations)

            ' mFullServiceSites is replaced only once every step above has succeeded.
            mFullServiceSites = serviceSites.GetAuthorizedServiceSites(clinicLocations)
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    'mFullAgencies
    Private Sub LoadAgencies()
        ' Replaces mFullAgencies with the agencies from the local reference cache. The collection
        ' is recreated before the read, so after a failure it is empty and the visibility handler
        ' binds nothing.
        Dim search As New DRALENIA.BPDS.DataAccess.Filters()
        Try
            Dim localReferenceData As New WIC.LocalCache.LocalReferenceData()
            mFullAgencies = New WIC.Utilities.Agencies

            ' Only agencies whose HiddenAgency flag is N are read, so hidden agencies are never
            ' offered as locations.
            search.Add(New DRALENIA.BPDS.DataAccess.Filter("HiddenAgency", _
                                                       DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                                                       "N"), _
                       DRALENIA.BPDS.DataAccess.ComparerType.And)

            localReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Agency, _
                                       WIC.Utilities.Mapping.AgencyMapping.GetMappings(), _
                                       mFullAgencies, search, False)

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            search = Nothing
        End Try
    End Sub

    'mOrganizations
    Private Sub LoadOrganizations(Optional ByVal bReload As Boolean = False)
        ' Fetches every organization again, sorts them by name and rebinds lstOrganizations. With
        ' bReload the selected organization ids are remembered first and reselected afterwards by
        ' id. Without it, Edit mode preselects the organizations stored for the program at its
        ' current level.
        Dim strXML As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            ' bReload is honoured only outside View mode; in View mode the selection is never
            ' carried over.
            If bReload = True AndAlso Me.FormMode <> WIC.Windows.Common.FormModeTypeEnum.View Then
                bReload = True
            Else
                bReload = False
            End If

            ' Ids are kept rather than indexes because rebinding drops the list's selection and
            ' sorting may move rows. Example: with ids 4 and 9 selected, the rows holding ids 4
            ' and 9 are selected again after the reload, wherever they now stand.
            Dim intOrgIds As New List(Of Integer)

            If bReload = True AndAlso Not lstOrganizations.SelectedItems Is Nothing Then
                For Each objOrganization As Object In lstOrganizations.SelectedItems
                    If TypeOf objOrganization Is WIC.Participant.Organization Then
                        Dim oOrg As WIC.Participant.Organization = DirectCast(objOrganization, WIC.Participant.Organization)
                        If intOrgIds.Contains(oOrg.OrganizationId) = False Then
                            intOrgIds.Add(oOrg.OrganizationId)
                        End If
                    End If
                Next
            End If

            mOrganizations = New WIC.Participant.Organizations()
            'Call the Web Service, binding to all organizations that have ever been referred to.
            strXML = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetAllOrganizations(True)
            'Translate the Web Service XML data into Organizations business object.
            translator.fromXML(strXML, mOrganizations)
            ' The sort must happen before binding, because the preselection loops below use an
            ' organization's position in mOrganizations as its list index.
            mOrganizations.Sort("OrganizationName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            'Bind the Organizations data to the list box.
            If Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
                ' In Add mode the list is only bound; nothing is preselected for a new program.
                WIC.Common.Utilities.ClearListBox(lstOrganizations)
                WIC.Common.Utilities.BindListControl(CType(lstOrganizations, ListControl), mOrganizations, "OrganizationName", "OrganizationId")
                'Start TAR 19503
            ElseIf Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                'Load state, agency, or clinic program organizations, then bind the organizations.
                LoadProgramOrganizations("")
                ' Rebinding clears every selection, so all preselection has to come after this
                ' call.
                WIC.Common.Utilities.ClearListBox(lstOrganizations)
                WIC.Common.Utilities.BindListControl(CType(lstOrganizations, ListControl), mOrganizations, "OrganizationName", "OrganizationId")

                ' A reload keeps the user's own picks instead of reapplying the stored ones.
                If bReload = False Then
                    ' Only the collection for the program's stored level is used. A match is by
                    ' OrganizationId, and each hit selects the row at that organization's index in
                    ' mOrganizations.
                    If mReferralItem.ProgramLevel = StateVisibility Then
                        'TAR 18690/18691 select the organizations of the state program organizations
                        If Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit AndAlso mOrganizations.Count > 0 And mStateProgramOrganizations.Count > 0 Then
                            For Each programOrganization As WIC.Participant.Organization In mOrganizations
                                For Each organization As WIC.Participant.ProgramOrganization In mStateProgramOrganizations
                                    If organization.OrganizationId = programOrganization.OrganizationId Then
                                        lstOrganizations.SetSelected(mOrganizations.IndexOf(programOrganization), True)
                                    End If
                                Next
                            Next
                        End If
                    ElseIf mReferralItem.ProgramLevel = AgencyVisibility Then
                        ' Same matching as in the state case, but against the agency-level program
                        ' organizations.
                        If mOrganizations.Count > 0 And mAgencyProgramOrganizations.Count > 0 Then
                            For Each programOrganization As WIC.Participant.Organization In mOrganizations
                                For Each organization As WIC.Participant.ProgramOrganization In mAgencyProgramOrganizations
                                    If organization.OrganizationId = programOrganization.OrganizationId Then
                                        lstOrganizations.SetSelected(mOrganizations.IndexOf(programOrganization), True)
                                    End If
                                Next
                            Next
                        End If
                    ElseIf mReferralItem.ProgramLevel = ClinicVisibility Then
                        ' Same matching again, against the clinic-level program organizations.
                        If mOrganizations.Count > 0 And mClinicProgramOrganizations.Count > 0 Then
                            For Each programOrganization As WIC.Participant.Organization In mOrganizations
                                For Each organization As WIC.Participant.ProgramOrganization In mClinicProgramOrganizations
                                    If organization.OrganizationId = programOrganization.OrganizationId Then
                                        lstOrganizations.SetSelected(mOrganizations.IndexOf(programOrganization), True)
                                    End If
                                Next
                            Next
                        End If
                    End If
                End If
            End If

            ' Walks every list row and selects those whose organization id was remembered above;
            ' items that are not Organization objects are skipped.
            If bReload = True Then
                'Re-select the organizations
                For i As Integer = 0 To lstOrganizations.Items.Count - 1
                    If TypeOf lstOrganizations.Items(i) Is WIC.Participant.Organization Then
                        Dim oOrg As WIC.Participant.Organization = DirectCast(lstOrganizations.Items(i), WIC.Participant.Organization)
                        If intOrgIds.Contains(oOrg.OrganizationId) = True Then
                            lstOrganizations.SetSelected(i, True)
                        End If
                    End If
                Next i

                lstOrganizations.Refresh()
            End If
            'End TAR 19503
        Catch ex As System.Exception
            ' Failures, including a failed web service call, are shown to the user rather than
            ' thrown, so the Load event and the callers that reload the list carry on.
            HandleException(ex, Me.Text)
        Finally
            translator = Nothing
        End Try
    End Sub

    'State programs or agency program location list items
    Private Sub LoadPrograms()
        ' Fills cboPrograms with the possible parent programs for the checked level. A state
        ' program gets none, an agency program gets the state programs, and a clinic program gets
        ' the agency programs of the current staff member's agency. The combo is always left
        ' disabled here; chkLinkToParentProgram or the visibility handler enables it.
        Try
            If radState.Checked Then
                chkLinkToParentProgram.Enabled = False
                cboPrograms.Enabled = False
                ' A fresh BindingContext gives the combo its own binding position, so the next
                ' data source starts unselected instead of inheriting the form's shared position.
                cboPrograms.BindingContext = New BindingContext()
                cboPrograms.DataSource = Nothing
                cboPrograms.Refresh()
            ElseIf radAgency.Checked Then
                'Get state programs.
                chkLinkToParentProgram.Enabled = True
                cboPrograms.Enabled = False
                Dim statePrograms As New WIC.Participant.StatePrograms()
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator()
                Dim strXML As String = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetStatePrograms()
                translator.fromXML(strXML, statePrograms)
                ' When the service returns no state programs the combo is emptied rather than left
                ' showing another level's list.
                If statePrograms.Count > 0 Then
                    statePrograms.Sort("ProgramName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    cboPrograms.DataSource = Nothing
                    With cboPrograms
                        .BindingContext = New BindingContext()
                        .DataSource = statePrograms
                        .DisplayMember = "ProgramName"
                        .ValueMember = "ProgramId"
                        ' No parent is preselected. Setting -1 raises SelectedIndexChanged, which
                        ' does nothing here because the combo is disabled at this point.
                        .SelectedIndex = -1
                        .Refresh()
                    End With
                Else
                    cboPrograms.BindingContext = New BindingContext()
                    cboPrograms.DataSource = Nothing
                    cboPrograms.Refresh()
                End If
            ElseIf radClinic.Checked Then
                'Get agency programs.
                chkLinkToParentProgram.Enabled = True
                cboPrograms.Enabled = False
                Dim agencyProgramLocationListItems As New WIC.Participant.AgencyProgramLocationListItems
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator()
                ' Parents of a clinic program are limited to the agency programs at the signed-in
                ' user's own agency.
                Dim strXML As String = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetAgencyProgramLocationListItems(WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId)
                translator.fromXML(strXML, agencyProgramLocationListItems)
                If agencyProgramLocationListItems.Count > 0 Then
                    agencyProgramLocationListItems.Sort("ProgramName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    cboPrograms.DataSource = Nothing
                    With cboPrograms
                        .BindingContext = New BindingContext()
                        .DataSource = agencyProgramLocationListItems
                        .DisplayMember = "ProgramName"
                        .ValueMember = "ProgramId"
                        .SelectedIndex = -1
                        .Refresh()
                    End With
                Else
                    cboPrograms.BindingContext = New BindingContext()
                    cboPrograms.DataSource = Nothing
                    cboPrograms.Refresh()
                End If
            End If
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    'mProgramOrganizations, mStateProgramOrganizations, mAgencyProgramOrganizations, mClinicProgramOrganizations
    Private Sub LoadProgramOrganizations(ByVal ProgramLevel As String)
        ' Fetches program organizations for the given level (LoadOrganizations passes an empty
        ' string) and sorts them by name. They are then split by ProgramLevel and by the current
        ' program's ProgramId into the state, agency and clinic collections. When nothing comes
        ' back, the three collections keep their previous contents. Errors are rethrown to
        ' LoadOrganizations, which shows them.
        Dim filters As DRALENIA.BPDS.DataAccess.Filters 'TAR18690/18691
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Dim strXML As String

        Try
            'Call the Web Service.
            strXML = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetProgramOrganizations(ProgramLevel)
            'Translate the Web Service XML data into ProgramOrganizations business object.
            translator.fromXML(strXML, mProgramOrganizations)
            mProgramOrganizations.Sort("OrganizationName", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            'Begin TAR#18690/18691
            If mProgramOrganizations.Count > 0 Then
                'Load program organizations for a given level in anticipation of use on a possible screen.
                filters = New DRALENIA.BPDS.DataAccess.Filters()

                'Load the state program organizations.
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramLevel", _
                                                            DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                                                            StateVisibility), _
                            DRALENIA.BPDS.DataAccess.ComparerType.And)

                ' The two filters are joined with And, so only rows at the state level that belong
                ' to this program are kept; this needs mReferralItem to be set, which holds in
                ' Edit mode, the only mode that calls this method.
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramId", _
                                                        DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                                                        mReferralItem.ProgramId), _
                            DRALENIA.BPDS.DataAccess.ComparerType.And)

                If mProgramOrganizations.Count > 0 Then
                    mStateProgramOrganizations = CType(mProgramOrganizations.Search(filters), WIC.Participant.ProgramOrganizations)
                End If

                'Load the agency program organizations.
                filters = New DRALENIA.BPDS.DataAccess.Filters()
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramLevel", _
                                                        DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                                                        AgencyVisibility), _
                            DRALENIA.BPDS.DataAccess.ComparerType.And)

                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramId", _
                                                        DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                                                        mReferralItem.ProgramId), _
                            DRALENIA.BPDS.DataAccess.ComparerType.And)

                mAgencyProgramOrganizations = mProgramOrganizations
                If mProgramOrganizations.Count > 0 Then
                    mAgencyProgramOrganizations = CType(mProgramOrganizations.Search(filters), WIC.Participant.ProgramOrganizations)
                End If

                'Load the clinic program organizations.
                filters = New DRALENIA.BPDS.DataAccess.Filters()
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramLevel", _
                                                        DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                                                        ClinicVisibility), _
                            DRALENIA.BPDS.DataAccess.ComparerType.And)

                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramId", _
                                                        DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                                                        mReferralItem.ProgramId), _
                            DRALENIA.BPDS.DataAccess.ComparerType.And)

                mClinicProgramOrganizations = mProgramOrganizations
                If mProgramOrganizations.Count > 0 Then
                    mClinicProgramOrganizations = CType(mProgramOrganizations.Search(filters), WIC.Participant.ProgramOrganizations)
                End If
            End If
            'End TAR#18690/18691
        Catch ex As System.Exception
            Throw ex
        Finally
            filters = Nothing
            translator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Replaces mAgencyProgramLocations with the agencies already linked to the given program;
    ''' errors propagate to the visibility handler, which shows them.
    ''' </summary>
    Private Sub LoadAgencyProgramLocations(ByVal programId As String)
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim strXML As String
        Try
            mAgencyProgramLocations = New WIC.Participant.AgencyProgramLocations()

            'Call the Web Service.
            strXML = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetAgencyProgramLocations(programId)
            'Translate the Web Service XML data into AgencyProgramLocations business object.
            translator.fromXML(strXML, mAgencyProgramLocations)
        Catch ex As System.Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Replaces mClinicProgramLocations with the clinics already linked to the given program;
    ''' errors propagate to the visibility handler.
    ''' </summary>
    Private Sub LoadClinicProgramLocations(ByVal programId As String)
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim strXML As String
        Try
            mClinicProgramLocations = New WIC.Participant.ClinicProgramLocations()

            'Call the Web Service.
            strXML = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetClinicProgramLocations(programId)
            'Translate the Web Service XML data into ClinicProgramLocations business object.
            translator.fromXML(strXML, mClinicProgramLocations)
        Catch ex As System.Exception
            Throw ex
        Finally
            translator = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Turns the form into a save request. In Edit mode a changed visibility level first triggers
    ''' an in-use check: the change is refused with a FormVerificationException, or else the current
    ''' item is sent to EditProgram. A new ReferralItem is then built from the controls and the
    ''' selected locations and organizations are collected. All four payloads go to SaveProgram. Any
    ''' exception is rethrown so btnOK_Click shows it and leaves DialogResult unset.
    ''' </summary>
    Private Sub OnGetControlValues()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        Dim strXMLReferralItemIn As String = String.Empty
        Dim strXMLProgramLocationsIn As String = String.Empty
        Dim strXMLAgencyProgramLocationsIn As String = String.Empty
        Dim strXMLProgramOrganizationsIn As String = String.Empty
        Dim strXMLProgramOut As String = String.Empty
        Dim oReferralItem As New WIC.Participant.ReferralItem()
        Dim bModified As Boolean


        Try
            If Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                bModified = False
                ' Example: an original level of A with radClinic now checked gives bModified True,
                ' while original A with radAgency still checked leaves it False. An original level
                ' outside S, A and C never counts as modified.
                Select Case mOriginalReferralItem.ProgramLevel
                    Case "S"
                        If radState.Checked = False Then
                            bModified = True
                        End If
                    Case "A"
                        If radAgency.Checked = False Then
                            bModified = True
                        End If
                    Case "C"
                        If radClinic.Checked = False Then
                            bModified = True
                        End If
                End Select

                If bModified = True Then
                    'Only perform the check if the visibility was modified
                    Dim isUsedPrograms As Object = True
                    Dim strXMLReturnBool As String
                    Dim lngPgmID, lngOrgID As String
                    Dim strPgmLevel As String
                    lngPgmID = ""
                    lngOrgID = ""
                    strPgmLevel = ""
                    strXMLReturnBool = ""
                    Dim bIsUsedPgm As Boolean

                    If mReferralItem IsNot Nothing Then
                        ' A program id takes priority, and the check is then made by program and
                        ' level. Only when there is no program id is the check made by
                        ' organization, with program id 0 and an empty level.
                        If mReferralItem.ProgramId <> Nothing Then
                            lngPgmID = mReferralItem.ProgramId
                            lngOrgID = CStr(0)
                            strPgmLevel = mReferralItem.ProgramLevel
                        ElseIf mReferralItem.OrganizationId <> Nothing Then
                            lngPgmID = CStr(0)
                            lngOrgID = mReferralItem.OrganizationId
                            strPgmLevel = ""
                        End If

                        strXMLReturnBool = WIC.ServiceAgents.ServiceInstance.ParticipantServices().IsProgramInUse(CInt(lngPgmID), CInt(lngOrgID), strPgmLevel)

                        translator.fromXML(strXMLReturnBool, isUsedPrograms)
                        bIsUsedPgm = CType(isUsedPrograms, Boolean)

                        ' The error is tied to radState's Tag so it is reported against the
                        ' visibility controls, and throwing here stops the save before any service
                        ' write is made.
                        If bIsUsedPgm Then
                            mBrokenRules.Clear()
                            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                             "Visibility for this program cannot be changed because participants have already been referred to organizations within the program.", _
                                             "", CStr(radState.Tag))
                            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
                        Else
                            ' When the program is not in use, the edited item is sent to
                            ' EditProgram before the general save below.
                            translator.toXML(mReferralItem, strXMLReferralItemIn)
                            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                            WIC.ServiceAgents.ServiceInstance.ParticipantServices().EditProgram(strXMLReferralItemIn)
                        End If
                    End If
                Else
                    ' With no level change the new item takes over the existing ProgramId, so the
                    ' saved item carries this program's id.
                    oReferralItem.ProgramId = mReferralItem.ProgramId
                End If
            End If


            ' oReferralItem is built from scratch: only the name, the level, the parent ids taken
            ' from the controls and the id copied above are set on it.
            oReferralItem.ProgramName = txtDescription.Text
            If radState.Checked = True Then
                oReferralItem.ProgramLevel = StateVisibility
            ElseIf radAgency.Checked = True Then
                oReferralItem.ProgramLevel = AgencyVisibility
                ' A parent id is recorded only when the combo is enabled and a program in it is
                ' chosen.
                If cboPrograms.Enabled = True And cboPrograms.SelectedIndex > -1 Then
                    oReferralItem.StateProgramId = CInt(cboPrograms.SelectedValue)
                End If
                ' Adds each agency selected in lstLocations to mSelectedAgencyProgramLocations.
                UpdateAgencies()
            ElseIf radClinic.Checked = True Then
                oReferralItem.ProgramLevel = ClinicVisibility
                If cboPrograms.Enabled = True And cboPrograms.SelectedIndex > -1 Then
                    oReferralItem.AgencyProgramId = CInt(cboPrograms.SelectedValue)
                    'select the parent (agency) program to find the state
                    Dim search As New DRALENIA.BPDS.DataAccess.Filters()
                    ' A clinic program inherits the state program of its parent. The referral item
                    ' whose AgencyProgramId equals the chosen id and whose level is A is looked up
                    ' in ReferralItems, and the StateProgramId of the first match is copied.
                    search.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyProgramId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, oReferralItem.AgencyProgramId), _
                       DRALENIA.BPDS.DataAccess.ComparerType.And)
                    search.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramLevel", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "A"), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    Dim objreferralItem As WIC.Participant.ReferralItem = CType(ReferralItems.Search(search)(0), WIC.Participant.ReferralItem)
                    oReferralItem.StateProgramId = objreferralItem.StateProgramId
                End If
                'Check For Updates.
                UpdateClinics()
            End If

            ' Organizations are collected after the level-specific locations, so every collection
            ' is filled before serialization.
            UpdateOrganizations()
            ' Both location collections are sent whatever level is chosen; only the one for the
            ' checked level is filled by this call.
            translator.toXML(oReferralItem, strXMLReferralItemIn)
            translator.toXML(mSelectedClinicProgramLocations, strXMLProgramLocationsIn)
            translator.toXML(mSelectedAgencyProgramLocations, strXMLAgencyProgramLocationsIn)
            translator.toXML(mProgramOrganizations, strXMLProgramOrganizationsIn)

            'Call the Web Service to Save.
            strXMLProgramOut = WIC.ServiceAgents.ServiceInstance.ParticipantServices().SaveProgram(strXMLReferralItemIn, strXMLProgramLocationsIn, strXMLAgencyProgramLocationsIn, strXMLProgramOrganizationsIn)

        Catch ex As System.Exception
            ' A bare Throw keeps the original exception, including a FormVerificationException,
            ' for btnOK_Click to display.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Adds an AgencyProgramLocation for each agency selected in lstLocations and skips agencies
    ''' already present by AgencyId, so pressing OK again after a failed save does not add the same
    ''' agency twice. The list items are read as Agency objects, which is what the visibility
    ''' handler binds while radAgency is checked.
    ''' </summary>
    Private Sub UpdateAgencies()
        Dim oAgencyProgramLocation As WIC.Participant.AgencyProgramLocation
        Dim intRow As Integer
        Dim filters As DRALENIA.BPDS.DataAccess.Filters


        Try
            If lstLocations.SelectedIndices.Count > 0 Then
                For Each intRow In lstLocations.SelectedIndices
                    filters = New DRALENIA.BPDS.DataAccess.Filters
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", _
                                                                DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                                                                CType(lstLocations.Items(intRow), WIC.Utilities.Agency).AgencyId), _
                                DRALENIA.BPDS.DataAccess.ComparerType.And)

                    If Not mSelectedAgencyProgramLocations.Contains(filters) Then

                        oAgencyProgramLocation = New WIC.Participant.AgencyProgramLocation()
                        oAgencyProgramLocation.AgencyId = CType(lstLocations.Items(intRow), WIC.Utilities.Agency).AgencyId

                        mSelectedAgencyProgramLocations.Add(oAgencyProgramLocation)
                    End If
                Next
            End If

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the organization list for the checked level from the rows selected in
    ''' lstOrganizations. mProgramOrganizations is pointed at that level's collection and cleared,
    ''' so the state, agency or clinic collection itself is emptied and refilled, and it is the one
    ''' OnGetControlValues serializes. Each new entry gets only OrganizationId and the level letter.
    ''' </summary>
    Private Sub UpdateOrganizations()
        Dim oProgramOrganization As WIC.Participant.ProgramOrganization
        Dim intRow As Integer
        Dim filters As DRALENIA.BPDS.DataAccess.Filters

        Try
            If radState.Checked Then
                mProgramOrganizations = mStateProgramOrganizations
            ElseIf radAgency.Checked Then
                mProgramOrganizations = mAgencyProgramOrganizations
            ElseIf radClinic.Checked Then
                mProgramOrganizations = mClinicProgramOrganizations
            End If
            mProgramOrganizations.Clear()

            For Each intRow In lstOrganizations.SelectedIndices
                filters = New DRALENIA.BPDS.DataAccess.Filters

                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("OrganizationId", _
                                                            DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                                                            CType(lstOrganizations.Items(intRow), WIC.Participant.Organization).OrganizationId), _
                            DRALENIA.BPDS.DataAccess.ComparerType.And)

                ' Selected indices are unique, so this check only matters when the same
                ' organization id appears on more than one row.
                If Not mProgramOrganizations.Contains(filters) Then
                    oProgramOrganization = New WIC.Participant.ProgramOrganization()
                    oProgramOrganization.OrganizationId = CType(lstOrganizations.Items(intRow), WIC.Participant.Organization).OrganizationId

                    If radState.Checked Then
                        oProgramOrganization.ProgramLevel = "S"
                    ElseIf radAgency.Checked Then
                        oProgramOrganization.ProgramLevel = "A"
                    ElseIf radClinic.Checked Then
                        oProgramOrganization.ProgramLevel = "C"
                    End If

                    mProgramOrganizations.Add(oProgramOrganization)
                End If
            Next
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Works like UpdateAgencies, but for clinics: each selected service site becomes a
    ''' ClinicProgramLocation. Matching uses both ServiceSiteId and AgencyId, so the same site id
    ''' under a different agency is still added.
    ''' </summary>
    Private Sub UpdateClinics()
        Dim oClinicProgramLocation As WIC.Participant.ClinicProgramLocation
        Dim intRow As Integer
        Dim filters As DRALENIA.BPDS.DataAccess.Filters


        Try
            If lstLocations.SelectedIndices.Count > 0 Then
                For Each intRow In lstLocations.SelectedIndices
                    filters = New DRALENIA.BPDS.DataAccess.Filters
                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ServiceSiteId", _
                                                                DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                                                                 CType(lstLocations.Items(intRow), WIC.Utilities.ServiceSite).ServiceSiteId), _
                                DRALENIA.BPDS.DataAccess.ComparerType.And)

                    filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", _
                                                              DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, _
                                                              CType(lstLocations.Items(intRow), WIC.Utilities.ServiceSite).AgencyId), _
                                DRALENIA.BPDS.DataAccess.ComparerType.And)

                    If Not mSelectedClinicProgramLocations.Contains(filters) Then

                        oClinicProgramLocation = New WIC.Participant.ClinicProgramLocation()
                        oClinicProgramLocation.ServiceSiteId = CType(lstLocations.Items(intRow), WIC.Utilities.ServiceSite).ServiceSiteId
                        oClinicProgramLocation.AgencyId = CType(lstLocations.Items(intRow), WIC.Utilities.ServiceSite).AgencyId

                        mSelectedClinicProgramLocations.Add(oClinicProgramLocation)
                    End If
                Next
            End If

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

#Region " Methods "
    ''' <summary>
    ''' Collects every failed check before throwing once, so the user sees all problems together; it
    ''' only reads the controls and saves nothing. Example: an empty name plus an agency program
    ''' with no agency selected gives two rules in one FormVerificationException.
    ''' </summary>
    Private Sub Verify()
        'Clear all brokenRules
        mBrokenRules.Clear()

        ' Clear any old Halo's
        ClearHalo()

        'VERIFY ISSUE: Agency Clinic is a required field if the visibility  is set to Clinic.
        'Selection List issue.

        ' --------------------
        ' SCR# 17174 : the description Length changed from 30 to 50 characters
        ' -------------------
        If txtDescription.Text.Trim.Length = 0 Then

            ' The resource message's {Control Label} placeholder is replaced by the text box's
            ' Tag, and the same Tag identifies the control the error belongs to.
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                             mResourceManager.GetString(10032D).Replace("{Control Label}", CType(txtDescription.Tag, String)), _
                                "", CStr(txtDescription.Tag))

        End If

        ' A parent link needs a chosen parent; this uses the same message as the location check
        ' below, labelled with the combo's Tag.
        If chkLinkToParentProgram.Checked And cboPrograms.SelectedIndex = -1 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                             mResourceManager.GetString(10122D).Replace("{Control Label}", CType(cboPrograms.Tag, String)), _
                                "", CStr(cboPrograms.Tag))
        End If

        ' Agency and clinic programs need at least one location; a state program needs none, and
        ' its list is unbound.
        If (radAgency.Checked Or radClinic.Checked) AndAlso (lstLocations.SelectedIndices.Count = 0) Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                             mResourceManager.GetString(10122D).Replace("{Control Label}", CType(lstLocations.Tag, String)), _
                                "", CStr(lstLocations.Tag))
        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub
#End Region

#Region " Form Event Handlers "
    Private Sub frmProgram_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' Both permission flags start False and are only set to True here, once per load.
            If (WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Add, WIC.Security.FeatureTypeEnum.Program)) Then
                mUserHasAddPermission = True
            End If

            If (WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Full, WIC.Security.FeatureTypeEnum.Program)) Then
                mUserHasFullPermission = True
            End If

            'Configure Help system.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.SystemAdmin, WIC.Common.HelpIntegration.MainExecutableModeEnum.Normal)

            If Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
                Me.Text = AddProgramTitle
            ElseIf Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                Me.Text = EditProgramTitle
            End If
            OnSetControlValues()
            If Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                ' In Edit mode the stored program name is copied into the text box after the
                ' controls and level have been set.
                txtDescription.Text = mReferralItem.ProgramName
            End If

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Handles CheckedChanged for all three level buttons, so one switch of the checked button can
    ''' run it twice; each run acts on whichever button is checked at that moment. It reloads the
    ''' parent combo and the location list for the new level. In Edit mode it also reselects the
    ''' program's stored locations and parent.
    ''' </summary>
    Private Sub ProgramVisibility_OnChange(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles radState.CheckedChanged, radAgency.CheckedChanged, radClinic.CheckedChanged
        Try
            lstLocations.Enabled = True
            Dim bModified As Boolean

            If radAgency.Checked = True Then
                chkLinkToParentProgram.Enabled = True
                ' Switching to Agency always starts unlinked, which also disables the combo
                ' through the check box's handler; the stored parent is restored below only in
                ' Edit mode.
                chkLinkToParentProgram.Checked = False
                cboPrograms.Enabled = False
                'Load state programs.
                LoadPrograms()

                'Load the agency values from reference data.
                'Document the list and associate it as the data source.
                LoadAgencies()

                ' With no agencies returned, the list keeps whatever data source it had before.
                If mFullAgencies.Count > 0 Then
                    lstLocations.BindingContext = New BindingContext()
                    lstLocations.DataSource = mFullAgencies
                    lstLocations.ValueMember = "AgencyId"
                    lstLocations.DisplayMember = "Name"
                    lstLocations.SelectedIndex = -1
                End If

                If Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then

                    'Bind the agencies to the program.
                    If mReferralItem.ProgramId > 0 Then
                        ' Skipped for a program without an id, in which case
                        ' mAgencyProgramLocations keeps its previous contents.
                        LoadAgencyProgramLocations(mReferralItem.ProgramId)
                    End If

                    ' Each stored agency is selected in lstLocations in turn by setting
                    ' SelectedValue to its AgencyId.
                    If mAgencyProgramLocations.Count > 0 Then
                        'First get the current state. Then select a value.
                        For Each agencyProgramLocation As WIC.Participant.AgencyProgramLocation In mAgencyProgramLocations
                            lstLocations.SelectedValue = agencyProgramLocation.AgencyId
                        Next
                    End If

                    'Bind state
                    If mReferralItem.StateProgramId > 0 Then
                        ' bModified tells whether the level differs from the original. Example:
                        ' original A gives False and the stored state parent is shown; original C
                        ' gives True, and the combo is enabled but left empty for a new choice.
                        bModified = False
                        Select Case mOriginalReferralItem.ProgramLevel
                            Case "S"
                                If radState.Checked = False Then
                                    bModified = True
                                End If
                            Case "A"
                                If radAgency.Checked = False Then
                                    bModified = True
                                End If
                            Case "C"
                                If radClinic.Checked = False Then
                                    bModified = True
                                End If
                        End Select

                        ' Checking the box raises its CheckedChanged, which enables the combo as
                        ' well.
                        chkLinkToParentProgram.Checked = True

                        'Value was made available from business object.
                        If Not bModified Then
                            cboPrograms.SelectedValue = mReferralItem.StateProgramId
                        End If

                        cboPrograms.Enabled = True
                    End If
                Else
                    ' Outside Edit mode the user's own agency is preselected and the list scrolled
                    ' to show it about five rows from the top; in View mode the list is disabled.
                    With lstLocations
                        .Enabled = Not (Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.View)
                        .SelectedValue = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.Location.AgencyId
                        .TopIndex = .SelectedIndex - 5
                    End With
                End If
            ElseIf radState.Checked Then
                ' A state program has no parent and no locations, so the combo is cleared and the
                ' location list unbound.
                chkLinkToParentProgram.Enabled = False
                chkLinkToParentProgram.Checked = False
                cboPrograms.SelectedIndex = -1
                cboPrograms.Enabled = False
                lstLocations.DataSource = Nothing

            ElseIf radClinic.Checked Then
                ' Parent agency programs are loaded before the stored parent is restored, because
                ' setting SelectedValue needs the combo's list to be bound.
                LoadPrograms()
                chkLinkToParentProgram.Enabled = True
                chkLinkToParentProgram.Checked = False
                cboPrograms.Enabled = False
                'Bind the agency program to the program.
                If Not mReferralItem Is Nothing Then
                    If mReferralItem.AgencyProgramId > 0 Then
                        ' Same level-change test as in the agency branch; with an original level
                        ' of C, the stored agency program is preselected.
                        bModified = False
                        Select Case mOriginalReferralItem.ProgramLevel
                            Case "S"
                                If radState.Checked = False Then
                                    bModified = True
                                End If
                            Case "A"
                                If radAgency.Checked = False Then
                                    bModified = True
                                End If
                            Case "C"
                                If radClinic.Checked = False Then
                                    bModified = True
                                End If
                        End Select

                        chkLinkToParentProgram.Checked = True

                        'Value was made available from business object.
                        If Not bModified Then
                            cboPrograms.SelectedValue = mReferralItem.AgencyProgramId
                        End If

                        cboPrograms.Enabled = True
                    End If
                End If

                ' The list is unbound and emptied before LoadClinics, so a failed load leaves it
                ' blank instead of still showing agencies.
                lstLocations.DataSource = Nothing
                lstLocations.Items.Clear()
                mFullServiceSites = New WIC.Utilities.ServiceSites
                LoadClinics()
                If mFullServiceSites.Count > 0 Then
                    lstLocations.Refresh()
                    lstLocations.BindingContext = New BindingContext()
                    lstLocations.DataSource = mFullServiceSites
                    lstLocations.ValueMember = "ServiceSiteId"
                    lstLocations.DisplayMember = "Name"
                    lstLocations.SelectedIndex = -1
                    lstLocations.Refresh()
                End If

                ' Stored clinics are matched by ServiceSiteId and selected at the site's position
                ' in mFullServiceSites, which is the list's data source.
                If Me.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit Then
                    'Bind the clinics to the program.
                    LoadClinicProgramLocations(mReferralItem.ProgramId)

                    If mClinicProgramLocations.Count > 0 Then
                        For Each serviceSite As WIC.Utilities.ServiceSite In mFullServiceSites
                            For Each clinicProgramLocation As WIC.Participant.ClinicProgramLocation In mClinicProgramLocations
                                If serviceSite.ServiceSiteId = clinicProgramLocation.ServiceSiteId Then
                                    lstLocations.SetSelected(mFullServiceSites.IndexOf(serviceSite), True)
                                End If
                            Next
                        Next
                    End If
                End If

            End If
        Catch ex As System.Exception
            ' Errors are shown rather than thrown, because this runs inside control events.
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Without Add permission, OK closes the form without verifying or saving. Otherwise
    ''' DialogResult becomes OK only when Verify and OnGetControlValues both finish; any exception
    ''' is shown and the dialog stays open so the user can correct the input.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        If Not mUserHasAddPermission Then

            Me.Close()

            Exit Sub

        End If

        Try
            Me.Cursor = Cursors.WaitCursor

            Verify()
            OnGetControlValues()
            ' Setting DialogResult on a modal form closes it and returns OK to the caller.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Closes without saving anything entered on the form.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Opens the organization form in Add mode with a new Organization. On OK, every organization
    ''' is fetched again and the list rebound straight to the fresh collection, so earlier
    ''' selections are not restored.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Dim frmOrganization As New frmOrganization
        Dim organization As New WIC.Participant.Organization()
        Dim strXML As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        Try
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
            frmOrganization.Organization = organization
            frmOrganization.FormMode = WIC.Windows.Common.FormModeTypeEnum.Add
            If frmOrganization.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                mOrganizations = New WIC.Participant.Organizations()
                'Call the Web Service.
                strXML = WIC.ServiceAgents.ServiceInstance.ParticipantServices().GetAllOrganizations(True)
                'Translate the Web Service XML data into Organizations business object.
                translator.fromXML(strXML, mOrganizations)
                'Bind the Organizations data to the list box.

                If mOrganizations.Count > 0 Then

                    ' Only rebound when the refetch returned something; an empty result leaves the
                    ' old list in place.
                    lstOrganizations.Refresh()
                    lstOrganizations.BindingContext = New BindingContext()
                    lstOrganizations.DataSource = mOrganizations
                    lstOrganizations.Refresh()
                End If
            End If
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            translator = Nothing
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Removes the selected organization from the in-memory collection only; no service call is
    ''' made here. A new organization is removed with Delete and an existing one with RemoveAt, both
    ''' at the list's selected index, which lines up because the list is bound to mOrganizations.
    ''' </summary>
    Private Sub btnRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRemove.Click

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            If mOrganizations.Count > 0 Then
                Dim organization As WIC.Participant.Organization
                organization = mOrganizations.Item(lstOrganizations.SelectedIndex)
                If organization.IsNew Then
                    mOrganizations.Delete(mOrganizations.IndexOf(organization))
                Else
                    mOrganizations.RemoveAt(lstOrganizations.SelectedIndex)
                End If
            End If

            ' Rebinding shows the changed collection; when the last organization has been removed
            ' the list is simply unbound.
            If mOrganizations.Count > 0 Then
                lstOrganizations.DataSource = Nothing
                lstOrganizations.Items.Clear()
                lstOrganizations.ValueMember = "OrganizationId"
                lstOrganizations.DisplayMember = "OrganizationName"
                lstOrganizations.DataSource = mOrganizations
                lstOrganizations.Refresh()
            Else
                lstOrganizations.DataSource = Nothing
            End If

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The combo is usable only while the link box is checked, and Verify then requires a choice.
    ''' </summary>
    Private Sub chkLinkToParentProgram_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkLinkToParentProgram.CheckedChanged
        If chkLinkToParentProgram.Checked Then
            cboPrograms.Enabled = True
        Else
            cboPrograms.Enabled = False
        End If
    End Sub

    '' Begin TAR# 19391
    Private Sub cboPrograms_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPrograms.SelectedIndexChanged
        ' Rejects the program itself as its own parent as soon as it is picked: the error is shown
        ' and the selection cleared. Setting SelectedIndex to -1 raises this event again, but with
        ' index -1 the check fails, so it does not loop.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        mBrokenRules.Clear()
        ClearHalo()
        Try
            ' Runs only for a choice on an enabled combo; bindings made by LoadPrograms, and the
            ' restoring of a stored parent while the combo is still disabled, never reach this
            ' check.
            If cboPrograms.Enabled AndAlso cboPrograms.SelectedIndex <> -1 AndAlso ReferralItem IsNot Nothing AndAlso cboPrograms.SelectedValue = mReferralItem.ProgramId Then
                mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, _
                                 "A program cannot be linked to itself. Please select another program from the list.", _
                                 "", CStr(cboPrograms.Tag))
            End If

            If mBrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
            End If
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
            ' Clearing the selection after the message leaves no parent chosen, so Verify will ask
            ' for one if the link box stays checked.
            cboPrograms.SelectedIndex = -1
            'This sets it again in the danger that the programname matches an organization name
            cboPrograms.SelectedIndex = -1
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    '' End TAR# 19391

    Private Sub lstOrganizations_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstOrganizations.DoubleClick
        ' Editing needs exactly one selected organization, because the selected index picks it out
        ' of mOrganizations.
        If lstOrganizations.SelectedItems.Count <> 1 Then
            Exit Sub
        End If
        Dim frmOrganization As New frmOrganization
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Try
            ' The whole collection is passed along with the organization being edited.
            frmOrganization.Organization = mOrganizations(lstOrganizations.SelectedIndex)
            frmOrganization.Organizations = mOrganizations
            frmOrganization.FormMode = WIC.Windows.Common.FormModeTypeEnum.Edit
            If frmOrganization.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' Reloads with bReload so the user's selections survive the refetch.
                LoadOrganizations(True)
            End If
        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
#End Region

#Region "TAR:17655 - 06/20/2012"
    ''' <summary>
    ''' Opens the organization maintenance form only for users with View permission on
    ''' Organizations; others get the resource message with #MSG# replaced. On OK the organizations
    ''' are reloaded with the current selection kept.
    ''' </summary>
    Private Sub btnOpenOrganizations_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpenOrganizations.Click

        'Unless the user has view permission to Organization, they cannot see any organization data
        If Not WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.View, WIC.Security.FeatureTypeEnum.Organization) Then

            'Display error if user does not have View access
            MsgBox(mResourceManager.GetString(5001D).Replace("#MSG#", "view Organizations."), MsgBoxStyle.Exclamation, Me.Text)

        Else

            Dim frmAdminOrganizations As New frmOrganizations()

            If frmAdminOrganizations.ShowDialog() = System.Windows.Forms.DialogResult.OK Then

                LoadOrganizations(True)

            End If

        End If

    End Sub
#End Region
End Class
