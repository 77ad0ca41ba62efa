' Administers referral programs for one clinic at a time. The clinic combo lists the authorized
' service sites of the current staff member's agency, and picking one fetches that site's programs
' from the participant service into a tree view. Load runs BindClinics and then BindTreeControl,
' and the add, edit and delete handlers rerun Load after a successful change so both the combo and
' the tree are rebuilt. Tree selections arrive through Program_Selected and ProgramNode_Selected,
' which switch Edit and Delete on or off and keep the chosen item in mReferralItem for the edit
' and delete handlers. mReferralItems is shared state: BindTreeControl fills it and trims
' duplicates, and Program_Selected searches it to match the selected node.
Imports WIC.Shared.Security
Imports WIC.Security
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant
Imports WIC.Windows.Common
Imports System.Windows.Forms
Imports WIC.Windows.Participant
Imports WIC.LocalCache
Imports WIC.Utilities

Public Class frmPrograms
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Private Instance Variables "
    ''' <summary>
    ''' The item that Edit and Delete act on, set by Program_Selected. BindTreeControl and
    ''' Program_Selected also use this field as their For Each variable, so it is overwritten
    ''' whenever they loop.
    ''' </summary>
    Private mReferralItem As New WIC.Participant.ReferralItem
    ''' <summary>
    ''' Programs returned for the selected clinic. After binding it holds the de-duplicated list,
    ''' not the collection the tree was given.
    ''' </summary>
    Private mReferralItems As New WIC.Participant.ReferralItems
    Private mResourceManager As New ResourceManager

    ' Modes
    Private mUserHasViewPermission As Boolean
    ''' <summary>
    ''' Set on each load from the staff member's permissions. The button handlers check permissions
    ''' again on every click instead of reading these flags.
    ''' </summary>
    Private mUserHasAddPermission As Boolean
    Private mUserHasFullPermission As Boolean

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region "Private Methods "
    Private Sub BindClinics()
        ' Detaching the handler keeps the DataSource and SelectedIndex changes below from calling
        ' BindTreeControl. Load calls BindTreeControl itself once the combo is filled.
        RemoveHandler cboClinic.SelectedIndexChanged, AddressOf Me.cboClinic_SelectedIndexChanged

        Dim appManager As New ApplicationManager
        Dim authManager As New AuthenticationManager
        Dim allAgencyClinics As Locations
        Dim resultClinics As Locations

        Dim agencyFilters As Filters
        ' Get the list of service sites for the clinic drop down list.
        Dim vendorServiceSites As New WIC.Utilities.ServiceSites
        ' Service sites come from the local reference cache rather than from a service call.
        With New LocalReferenceData
            .GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, Mapping.ServiceSiteMapping.GetMappings, _
                     vendorServiceSites, Nothing, False)
        End With

        agencyFilters = New Filters
        ' Only clinics whose AgencyId equals the current staff member's agency are kept from the
        ' locations the user is authenticated for.
        agencyFilters.Add(New Filter("AgencyId", OperatorType.Equal, ApplicationManager.CurrentStaffMember.Location.AgencyId), ComparerType.[And])


        allAgencyClinics = appManager.GetClinicLocations(authManager.Locations, "")
        resultClinics = New Locations

        resultClinics = allAgencyClinics.Search(agencyFilters)

        With cboClinic
            ' A fresh BindingContext gives the combo its own position in the list, so it does not
            ' share a current item with other controls bound to the same data.
            .BindingContext = New BindingContext

            .DisplayMember = "Name"
            .ValueMember = "ServiceSiteId"


            .DataSource = vendorServiceSites.GetAuthorizedServiceSites(resultClinics)
            ' Clearing and then choosing index 0 leaves the first authorized site selected.
            ' BindTreeControl reads that site's ServiceSiteId through SelectedValue.
            .SelectedIndex = -1
            .SelectedIndex = 0
        End With

        ' Reattached after binding, so only later user changes of clinic rebuild the tree.
        AddHandler cboClinic.SelectedIndexChanged, AddressOf Me.cboClinic_SelectedIndexChanged

    End Sub

    Private Sub BindTreeControl()

        Dim xml As String
        Dim xmlTranslator As New Translator
        Dim clinicReferralItems As ReferralItems
        Dim currentItem As ReferralItem

        If mReferralItems.Count > 0 Then
            mReferralItems.Clear()
        End If

        ' Programs are fetched for the staff member's agency and the selected service site, then
        ' deserialized into the cleared mReferralItems.
        xml = WIC.ServiceAgents.ServiceInstance.ParticipantServices.GetReferralPrograms(ApplicationManager.CurrentStaffMember.Location.AgencyId, cboClinic.SelectedValue)
        xmlTranslator.fromXML(xml, mReferralItems)

        ' When no programs come back, the tree is emptied and given the empty collection before
        ' Initialize runs.
        If mReferralItems.Count > 0 Then

            'Create the new collection for the clinic view
            clinicReferralItems = New ReferralItems

            For Each currentItem In mReferralItems

                'Screen out items that are not suppose to display in the current view
                If Not (currentItem.ServiceSiteId <> "01" And currentItem.ProgramLevel = "C") Then

                    'Add item to the clinic program view 
                    clinicReferralItems.Add(currentItem)

                End If

            Next

            CtlReferralProgramsView.ShowOrganizations = True

            ' Clear any data in the tree if necessary
            If Not (CtlReferralProgramsView.ReferralItems Is Nothing) AndAlso CtlReferralProgramsView.ReferralItems.Count > 0 Then
                CtlReferralProgramsView.tvReferrals.Nodes.Clear()
            End If

            ' The tree receives the collection before duplicates are removed.
            CtlReferralProgramsView.ReferralItems = mReferralItems

            Dim holdStatId As Integer = 0
            Dim holdAgyId As Integer = 0
            Dim holdCliId As Integer = 0

            ' Remove duplicate programs from programs collection
            Dim tmpReferralItems As New ReferralItems
            ' Each of the three passes compares an id only with the previous item's id, so only
            ' runs of equal neighbours collapse, and zero ids are skipped. For example,
            ' StateProgramIds 5, 5, 0, 7 add the first 5 and the 7. An item with non-zero ids at
            ' more than one level is added once in each such pass.
            For Each mReferralItem In mReferralItems
                If mReferralItem.StateProgramId <> holdStatId And mReferralItem.StateProgramId <> 0 Then
                    tmpReferralItems.Add(mReferralItem)
                End If
                holdStatId = mReferralItem.StateProgramId
            Next
            For Each mReferralItem In mReferralItems
                If mReferralItem.AgencyProgramId <> holdAgyId And mReferralItem.AgencyProgramId <> 0 Then
                    tmpReferralItems.Add(mReferralItem)
                End If
                holdAgyId = mReferralItem.AgencyProgramId
            Next
            For Each mReferralItem In mReferralItems
                If mReferralItem.ClinicProgramId <> holdCliId And mReferralItem.ClinicProgramId <> 0 Then
                    tmpReferralItems.Add(mReferralItem)
                End If
                holdCliId = mReferralItem.ClinicProgramId
            Next
            ' From here on, mReferralItems is the trimmed list that Program_Selected searches.
            mReferralItems = tmpReferralItems

        Else
            CtlReferralProgramsView.tvReferrals.Nodes.Clear()
            CtlReferralProgramsView.ReferralItems = mReferralItems
        End If

        ' The tree is built after its items are set. Edit and Delete stay off until a node is
        ' selected.
        CtlReferralProgramsView.Initialize()

        btnEdit.Enabled = False
        btnDelete.Enabled = False


    End Sub

    Private Sub Verify()
    End Sub

#End Region

#Region "Form Methods"

    ''' <summary>
    ''' Also rerun after a successful add, edit or delete, which resets the clinic combo to its
    ''' first site and rebuilds the tree.
    ''' </summary>
    Private Sub frmPrograms_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        mUserHasViewPermission = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.Programs)
        mUserHasAddPermission = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.Programs)
        mUserHasFullPermission = ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.Programs)

        Me.HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory() & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WicSystemAdmin, HelpIntegration.MainExecutableModeEnum.SystemAdministrationEXE)

        Try

            Me.Icon = mResourceManager.GetIcon(4141D)

            ' The order matters: BindTreeControl reads the site that BindClinics has just
            ' selected.
            BindClinics()

            BindTreeControl()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

#End Region

#Region "Event Methods"

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        Try
            ' The Create permission is checked on every click, not taken from the flags set at
            ' load.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Create, FeatureTypeEnum.Programs) Then

                Me.Cursor = Cursors.Default
                Using referralProgramForm As New frmProgram

                    ' The dialog gets its own copy of this form's icon. If there is no icon,
                    ' Nothing is passed.
                    referralProgramForm.Icon = Me.Icon?.Clone()
                    ' The dialog is given the tree's full program list together with Add mode.
                    referralProgramForm.ReferralItems = CtlReferralProgramsView.ReferralItems
                    referralProgramForm.FormMode = FormModeTypeEnum.Add

                    ' Only an OK result reloads the form. Cancelling leaves the tree and the
                    ' current selection as they were.
                    If referralProgramForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        frmPrograms_Load(sender, e)
                    End If
                End Using
            Else
                ' Resource string 5109 is filled with the action and object names to build the
                ' message shown when permission is denied.
                MsgBox(ResourceManager.GetString(5109D, _
                       "add", _
                       "Program"), _
                       MsgBoxStyle.Exclamation, _
                       Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        Try

            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.Programs) Then
                Me.Cursor = Cursors.WaitCursor
                Using referralProgramForm As New frmProgram

                    referralProgramForm.Icon = Me.Icon?.Clone()
                    referralProgramForm.ReferralItems = CtlReferralProgramsView.ReferralItems
                    ' The current selection is passed both as the item to edit and as the original
                    ' values. Edit is enabled only after Program_Selected has matched an item.
                    referralProgramForm.ReferralItem = mReferralItem
                    referralProgramForm.OriginalReferralItem = mReferralItem
                    referralProgramForm.FormMode = FormModeTypeEnum.Modify

                    If referralProgramForm.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        frmPrograms_Load(sender, e)
                    End If
                End Using

            Else
                MsgBox(ResourceManager.GetString(5109D, _
                       "edit", _
                       "Program"), _
                       MsgBoxStyle.Exclamation, _
                       Me.Text)
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    ' Turn the buttons on and off based upon the selected node
    Public Sub Program_Selected(ByVal referralItem As ReferralItem) Handles CtlReferralProgramsView.Program_Selected
        Try

            ' With nothing bound, no selection can be edited or deleted.
            If mReferralItems Is Nothing OrElse mReferralItems.Count = 0 Then
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                Return
            End If

            ' The node labelled "Programs" is the tree root and is never editable.
            If CtlReferralProgramsView.tvReferrals.SelectedNode.Text = "Programs" Then
                btnEdit.Enabled = False
                btnDelete.Enabled = False
                Exit Sub
            End If

            Me.mReferralItem = referralItem


            ' With organizations shown, a program node comes as Nothing and is looked up below; an
            ' organization node leaves Edit and Delete off.
            If (mReferralItem Is Nothing) Then
                btnAdd.Enabled = True
                btnEdit.Enabled = True
                btnDelete.Enabled = True

            Else
                btnAdd.Enabled = True
                btnEdit.Enabled = False
                btnDelete.Enabled = False

            End If

            Dim foundReferral As Boolean = False
            ' If a match is found, the loop leaves mReferralItem on the matching item, and that is
            ' the item Edit and Delete use.
            For Each mReferralItem In mReferralItems

                ' A node matches when its text equals ProgramName and the id for the item's level
                ' agrees. For example, a level "A" item with AgencyProgramId 12 matches a node
                ' named the same with AgencyProgramId 12, whatever the node's state or clinic id.
                If mReferralItem.ProgramName = CtlReferralProgramsView.tvReferrals.SelectedNode.Text And _
                ((mReferralItem.ProgramLevel = "S" And mReferralItem.StateProgramId = CtlReferralProgramsView.tvReferrals.SelectedNode.StateProgramId) Or _
                (mReferralItem.ProgramLevel = "A" And mReferralItem.AgencyProgramId = CtlReferralProgramsView.tvReferrals.SelectedNode.AgencyProgramId) Or _
                (mReferralItem.ProgramLevel = "C" And mReferralItem.ClinicProgramId = CtlReferralProgramsView.tvReferrals.SelectedNode.ClinicProgramId)) Then
                    foundReferral = True
                    Exit For
                End If
            Next

            ' Without this reset, mReferralItem would still hold the last item the loop visited.
            If Not foundReferral Then
                'this was a program level clicked in the treeview but it was not added
                'to the referraltype collection....do not allow access
                mReferralItem = Nothing
                btnAdd.Enabled = True
                btnEdit.Enabled = False
                btnDelete.Enabled = False
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ' Turn the buttons on and off based upon the selected node
    Public Sub ProgramNode_Selected() Handles CtlReferralProgramsView.ProgramNode_Selected
        ' Selecting a node of this kind never leaves Edit or Delete enabled.
        btnEdit.Enabled = False
        btnDelete.Enabled = False
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try
            ' Deleting is guarded by the Update permission level.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.Programs) Then

                Dim xml As String = String.Empty
                Dim xmlTranslator As New Translator
                Dim bolCanDelete As Object = True
                Dim intStateProgramId As String = ""
                Dim intAgencyProgramId As String = ""
                Dim programLevel As String = ""
                Dim sXmlReturn As String = ""
                Dim programInUse As Boolean

                ' Nothing happens unless a program was matched by Program_Selected.
                If Not mReferralItem Is Nothing Then
                    'confirm to delete
                    If MsgBox(mResourceManager.GetString(10467D). _
                            Replace("{Control Label}", mReferralItem.ProgramName),
                            MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2,
                            Me.Text) _
                     = MsgBoxResult.Yes Then

                        ' A program id is sent as the state id together with its level. Otherwise
                        ' the organization id is sent as the agency id with an empty level. For
                        ' example, ProgramId 0 with OrganizationId 9 sends "0", "9" and "". If
                        ' both ids are 0, all three values stay empty strings.
                        If mReferralItem.ProgramId <> 0 Then
                            intStateProgramId = mReferralItem.ProgramId
                            intAgencyProgramId = 0
                            programLevel = mReferralItem.ProgramLevel
                        ElseIf mReferralItem.OrganizationId <> 0 Then
                            intStateProgramId = 0
                            intAgencyProgramId = mReferralItem.OrganizationId
                            programLevel = ""
                        End If

                        ' The service reports whether the program is still in use before anything
                        ' is deleted.
                        sXmlReturn = WIC.ServiceAgents.ServiceInstance.ParticipantServices.IsProgramInUse(intStateProgramId, intAgencyProgramId, programLevel)

                        xmlTranslator.fromXML(sXmlReturn, bolCanDelete)

                        ' A True result means the program is in use, which blocks deletion.
                        programInUse = CBool(bolCanDelete)
                        If programInUse Then

                            MsgBox(mResourceManager.GetString(10468D). _
                            Replace("{Control Label}", mReferralItem.ProgramName), _
                            MsgBoxStyle.OkOnly, _
                            Me.Text)

                            ' Leaving here still runs the Finally block, so the cursor is reset.
                            Exit Sub
                        Else
                            ' The selected item is serialized as a business object and sent for
                            ' deletion. The form is then reloaded, which clears the selection.
                            xmlTranslator.toXML(CType(mReferralItem, DRALENIA.BPDS.BusinessObject), xml)
                            Me.Cursor = Cursors.WaitCursor
                            WIC.ServiceAgents.ServiceInstance.ParticipantServices.DeleteProgram(xml)
                            frmPrograms_Load(sender, e)
                        End If


                    End If
                End If
            Else
                MsgBox(ResourceManager.GetString(5109D, _
                       "delete", _
                       "Program"), _
                       MsgBoxStyle.Exclamation, _
                       Me.Text)
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub



    ''' <summary>
    ''' Fires only for user changes, because BindClinics detaches this handler while it rebinds the
    ''' combo.
    ''' </summary>
    Private Sub cboClinic_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboClinic.SelectedIndexChanged
        BindTreeControl()
    End Sub

#End Region

End Class
