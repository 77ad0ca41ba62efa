' Lets the user define an inventory location as either a clinic, chosen by agency and then clinic
' from locally cached reference data, or a free-text named location. On load, the agencies are
' bound first and then SetControlValues sets up the controls for the form mode; each later agency
' selection reloads the clinic list. On OK, Verify collects rule breaches and throws them
' together, and then mInventoryLocation is filled in. For a clinic, its LocationId comes from the
' cached location list through GetLocation, and the object is sent to the inventory service only
' when it is new or changed. The caller is expected to set FormMode, and for Edit the
' InventoryLocation, before showing the form, and InventoryLocations before a clinic is saved.
Imports DRALENIA.BPDS.Windows.Forms
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Utilities
Imports WIC.Common
Imports WIC.Common.Constants
Imports WIC.Windows.Common
Imports WIC.Security
Imports WIC.Utilities
Imports WIC.Utilities.Mapping

Namespace WIC.Windows.Inventory

    '''<summary>
    ''' Provides a dialog window for adding or editing an inventory location
    '''</summary>
    Partial Public Class frmInventoryLocation

        Public Sub New()
            MyBase.New()
            InitializeComponent()
        End Sub

#Region " Class Members "


        ''' <summary>
        ''' Caption given to the window by the Load handler.
        ''' </summary>
        Private Const Title As String = "Location"
        Private Const ProductStatusCode As String = "A"
        Private Const PendingOrderCode As String = "01"
        Private Const NewOrderItemCode As String = "1"
        ''' <summary>
        ''' Chooses whether OK builds a new location or updates mInventoryLocation, and which
        ''' controls SetControlValues enables.
        ''' </summary>
        Private mFormMode As FormModeTypeEnum
        ''' <summary>
        ''' In Edit mode this must be set before the form loads, because SetControlValues reads it;
        ''' in Add mode OK replaces it with a new object, and after a successful save it holds the
        ''' values returned by the service.
        ''' </summary>
        Private mInventoryLocation As WIC.Inventory.InventoryLocation
        ''' <summary>
        ''' Locations already on the list, which Verify scans to reject a clinic that was already
        ''' added; it is iterated directly, so it must be assigned before OK is pressed with the
        ''' clinic option checked.
        ''' </summary>
        Private mInventoryLocations As WIC.Inventory.InventoryLocations

#End Region

#Region " Class Properties "
        Public Property FormMode() As FormModeTypeEnum
            Get
                Return mFormMode
            End Get

            Set(ByVal Value As FormModeTypeEnum)
                mFormMode = Value
            End Set
        End Property

        Public Property InventoryLocation() As WIC.Inventory.InventoryLocation
            Get
                Return mInventoryLocation
            End Get
            Set(ByVal Value As WIC.Inventory.InventoryLocation)
                mInventoryLocation = Value
            End Set
        End Property

        Public Property InventoryLocations() As WIC.Inventory.InventoryLocations
            Get
                Return mInventoryLocations
            End Get
            Set(ByVal Value As WIC.Inventory.InventoryLocations)
                mInventoryLocations = Value
            End Set
        End Property

#End Region

#Region " Private/Shared "


        ''' <summary>
        ''' Binds cboClinics to the service sites of the selected agency, narrowed to sites that
        ''' have an entry in the cached location list. For example, if the agency's location entries
        ''' carry clinic ids 7 and 9, the site list is filtered by ServiceSiteId 7 Or 9, so only
        ''' those two sites appear, sorted by Name. If the agency has no location entries, the site
        ''' table is never loaded and the combo is left unbound.
        ''' </summary>
        Private Sub LoadClinics()
            Dim clinicHolder As New ServiceSites
            Dim localReference As New LocalCache.LocalReferenceData
            Dim listHolders As New Security.LocationListItems
            Dim locationListFilters As New Filters


            Try
                localReference.GetData(LocalCache.LocalReferenceData.TableEnum.LocationList, Security.Mapping.LocationListItemMapping.GetMappings(), listHolders)
                locationListFilters.Add(New Filter("AgencyId", OperatorType.EqualTo, cboAgencies.SelectedValue), ComparerType.And)
                listHolders = CType(listHolders.Search(locationListFilters), Security.LocationListItems)

                If listHolders.Count > 0 Then
                    localReference.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSites, ServiceSiteMapping.GetMappings, clinicHolder)
                    clinicHolder = CType(clinicHolder.Search(locationListFilters), ServiceSites)
                    ' The same Filters collection is reused for the Or-chain of site ids, so the
                    ' agency condition is removed first.
                    locationListFilters.Clear()
                    'set the filters for the clinics that have already been added to the locationListBin
                    For Each listItem As Security.LocationListItem In listHolders
                        locationListFilters.Add(New Filter("ServiceSiteId", OperatorType.EqualTo, listItem.ClinicId), ComparerType.Or)
                    Next
                    'search the clinicHolder with the filters created from the listHolder
                    clinicHolder = CType(clinicHolder.Search(locationListFilters), ServiceSites)
                End If

                clinicHolder.Sort("Name")
                ' Unbinding first means an agency without clinics leaves the combo empty instead
                ' of still showing the previous agency's clinics.
                cboClinics.DataSource = Nothing
                If clinicHolder.Count > 0 Then
                    With cboClinics
                        .DataSource = clinicHolder
                        .ValueMember = "ServiceSiteId"
                        .DisplayMember = "Name"
                        ' No clinic is preselected, so the user must pick one; otherwise the empty
                        ' text is caught by Verify.
                        .SelectedIndex = -1
                    End With
                End If
            Catch ex As Exception
                Throw ex

            Finally
                locationListFilters = Nothing
                listHolders = Nothing
                localReference = Nothing
                clinicHolder = Nothing
            End Try

        End Sub


        ''' <summary>
        ''' Binds cboAgencies to the cached agencies whose HIDDENAGENCY flag is "N". The
        ''' SelectedIndexChanged handler is detached while the DataSource and SelectedIndex are set,
        ''' so binding does not trigger LoadClinics, and it is reattached in Finally even if loading
        ''' fails.
        ''' </summary>
        Private Sub LoadAgencies()
            Try
                Dim agencyHolder As New Agencies
                Dim localReference As New LocalCache.LocalReferenceData
                Dim filters As Filters

                RemoveHandler cboAgencies.SelectedIndexChanged, AddressOf cboAgencies_SelectedIndexChanged
                filters = New Filters

                filters.Add(New Filter("HIDDENAGENCY", OperatorType.EqualTo, "N"), ComparerType.And)
                localReference.GetData(LocalCache.LocalReferenceData.TableEnum.Agencies, AgencyMapping.GetMappings, agencyHolder, filters)
                cboAgencies.DataSource = Nothing
                If agencyHolder.Count > 0 Then
                    With cboAgencies
                        .DataSource = agencyHolder
                        .ValueMember = "AgencyId"
                        .DisplayMember = "Name"
                        .SelectedIndex = -1
                    End With
                End If
            Catch ex As Exception
                Throw ex
            Finally
                AddHandler cboAgencies.SelectedIndexChanged, AddressOf cboAgencies_SelectedIndexChanged
            End Try

        End Sub

        ''' <summary>
        ''' Returns the first cached location-list entry that matches every supplied criterion,
        ''' where 0 or an empty string means "don't filter on this". For example, GetLocation(0,
        ''' "A1", "C5") searches with AgencyId = A1 And ClinicId = C5. When nothing matches, a new
        ''' empty LocationListItem is returned rather than Nothing.
        ''' </summary>
        Private Function GetLocation(ByVal locationId As Integer, ByVal agencyId As String, ByVal clinicId As String) As Security.LocationListItem
            Dim location As Security.LocationListItem
            Dim filters As Filters
            Dim locationList As Security.LocationListItems
            Dim localReference As New LocalCache.LocalReferenceData

            filters = New Filters
            locationList = New Security.LocationListItems

            Try
                localReference.GetData(LocalCache.LocalReferenceData.TableEnum.LocationList, Security.Mapping.LocationListItemMapping.GetMappings(), locationList)
                If locationId > 0 Then
                    filters.Add(New Filter("LocationId", OperatorType.EqualTo, CType(locationId, Integer)), ComparerType.And)
                End If
                ' In VB, Nothing compares equal to String.Empty, so a Nothing agency or clinic id
                ' from an empty combo also skips its filter.
                If agencyId <> String.Empty Then
                    filters.Add(New Filter("AgencyId", OperatorType.EqualTo, CType(agencyId, String)), ComparerType.And)
                End If
                If clinicId <> String.Empty Then
                    filters.Add(New Filter("ClinicId", OperatorType.EqualTo, CType(clinicId, String)), ComparerType.And)
                End If
                locationList = CType(locationList.Search(filters), Security.LocationListItems)

                location = New Security.LocationListItem
                If locationList.Count > 0 Then
                    location = locationList.Item(0)
                End If
                Return location
            Catch ex As Exception
                Throw ex
            Finally
                filters = Nothing
                locationList = Nothing
                localReference = Nothing
            End Try

        End Function

        ''' <summary>
        ''' Sets up the controls for the form mode with both change handlers detached. Setting
        ''' Checked and SelectedValue in code therefore neither runs the checkbox handler's resets
        ''' nor triggers an extra LoadClinics; both handlers are reattached in Finally.
        ''' </summary>
        Private Sub SetControlValues()
            Dim location As Security.LocationListItem

            Try
                RemoveHandler chkClinicLocation.CheckedChanged, AddressOf chkClinicLocation_CheckedChanged
                RemoveHandler cboAgencies.SelectedIndexChanged, AddressOf cboAgencies_SelectedIndexChanged
                Select Case mFormMode
                    ' New locations default to the clinic option, so the free-text name starts
                    ' disabled.
                    Case FormModeTypeEnum.Add
                        Me.chkClinicLocation.Checked = True
                        lblLocation.Enabled = False
                        txtLocation.Enabled = False
                    Case FormModeTypeEnum.Edit
                        'disable the clinic location checkbox as they 
                        'shouldn't be able to change this from edit mode
                        chkClinicLocation.Enabled = False
                        With mInventoryLocation
                            Me.chkClinicLocation.Checked = .LocationIsClinic
                            ' Looks up the edited location's list entry by id alone, to recover
                            ' its agency and clinic.
                            location = GetLocation(.LocationId, "", "")

                            If .LocationIsClinic Then
                                ' The agency must be selected before LoadClinics runs, because
                                ' LoadClinics filters on cboAgencies.SelectedValue, and the clinic
                                ' can only be selected once its combo is bound. Both ids are
                                ' trimmed before being matched against the combos' value members.
                                Me.cboAgencies.SelectedValue = location.AgencyId.Trim
                                LoadClinics()
                                Me.cboClinics.SelectedValue = location.ClinicId.Trim
                                lblLocation.Enabled = False
                                txtLocation.Enabled = False
                            Else
                                Me.txtLocation.Text = .Name
                                lblClinic.Enabled = False
                                cboClinics.Enabled = False
                            End If
                        End With
                        ' In Edit mode the agency cannot be changed in either branch; only the
                        ' clinic or the name stays editable.
                        lblAgency.Enabled = False
                        cboAgencies.Enabled = False
                End Select
            Catch ex As Exception
                Throw ex
            Finally
                AddHandler cboAgencies.SelectedIndexChanged, AddressOf cboAgencies_SelectedIndexChanged
                AddHandler chkClinicLocation.CheckedChanged, AddressOf chkClinicLocation_CheckedChanged

            End Try

        End Sub

        ''' <summary>
        ''' Collects every breach into Rules instead of stopping at the first one, and turns any
        ''' unexpected exception into a breach too. Finally throws a single
        ''' FormVerificationException whenever any rule exists, which sends btnOK_Click straight to
        ''' its Catch before anything is changed or saved.
        ''' </summary>
        Private Sub Verify()
            Dim rules As New Rules
            Dim resourceMgr As New ResourceManager
            Dim location As Security.LocationListItem
            Try
                Me.ClearHalo()

                If chkClinicLocation.Checked Then
                    If cboAgencies.Text.Equals(String.Empty) Then
                        rules.Add(Rule.LevelTypeEnum.Breach, _
                                  resourceMgr.GetString(10122D).Replace("{Control Label}", Me.lblAgency.Text), _
                                  "", CType(cboAgencies.Tag, String))
                    End If
                    If cboClinics.Text.Equals(String.Empty) Then
                        rules.Add(Rule.LevelTypeEnum.Breach, _
                                  resourceMgr.GetString(10122D).Replace("{Control Label}", Me.lblClinic.Text), _
                                  "", CType(cboClinics.Tag, String))
                    End If
                    ' The duplicate check runs only once both agency and clinic are present, since
                    ' GetLocation needs both to resolve the location.
                    If rules.Count <= 0 Then
                        Dim clinicAlreadyExist As Boolean = True

                        location = GetLocation(0, CType(cboAgencies.SelectedValue, String), CType(cboClinics.SelectedValue, String))


                        ' When editing, a resolved id equal to the location's own id is the record
                        ' itself, not a duplicate. For example, editing location 12 and keeping
                        ' its clinic resolves to 12, so the loop is skipped. Picking a clinic that
                        ' resolves to 15 is flagged if InventoryLocations already has clinic
                        ' location 15.
                        If mFormMode = FormModeTypeEnum.Edit AndAlso mInventoryLocation.LocationId = location.LocationId Then
                            clinicAlreadyExist = False
                        End If
                        'loop through the list of locations and see if this clinic has already been added
                        If clinicAlreadyExist Then
                            For Each existingLocation As WIC.Inventory.InventoryLocation In mInventoryLocations
                                If existingLocation.LocationIsClinic AndAlso _
                                    existingLocation.LocationId = location.LocationId Then
                                    rules.Add(Rule.LevelTypeEnum.Breach, _
                                              resourceMgr.GetString(10525D).Replace("{control label}", Me.lblLocation.Text), _
                                              "", CType(cboClinics.Tag, String))
                                    Exit For
                                End If
                            Next
                        End If
                    End If

                Else
                    If txtLocation.Text.Equals(String.Empty) Then
                        rules.Add(Rule.LevelTypeEnum.Breach, _
                                  resourceMgr.GetString(10032D).Replace("{Control Label}", Me.lblLocation.Text), _
                                  "", CType(txtLocation.Tag, String))
                    End If
                End If
            Catch ex As Exception
                rules.Add(Rule.LevelTypeEnum.Breach, ex.Message, "", "")
            Finally
                resourceMgr = Nothing
                If rules.Count > 0 Then
                    Throw New FormVerificationException(rules)
                End If
            End Try

        End Sub

#End Region

#Region "Event Handlers"
        ''' <summary>
        ''' LoadAgencies must run before SetControlValues, because Edit mode selects an agency by
        ''' value, which needs the bound list. Any failure is reported through HandleException, and
        ''' the cursor is restored in Finally.
        ''' </summary>
        Private Sub frmInventoryLocation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Me.Cursor = Cursors.WaitCursor
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & _
               HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WICWindowsInventoryDLL, _
               HelpIntegration.MainExecutableModeEnum.SingleHelp)

            Dim resourceMgr As New ResourceManager
            Dim translate As New DRALENIA.BPDS.DataAccess.Translator

            Try
                Me.Icon = resourceMgr.GetIcon(4146D)
                Me.Text = Title
                LoadAgencies()
                SetControlValues()
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                translate = Nothing
                resourceMgr = Nothing
                Me.Cursor = Cursors.Default
            End Try

        End Sub

        ''' <summary>
        ''' Verify throws on any breach, so the Catch shows the rules and the dialog stays open with
        ''' nothing saved.
        ''' </summary>
        Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
            Me.Cursor = Cursors.WaitCursor
            Dim translate As New DRALENIA.BPDS.DataAccess.Translator
            Dim originalLocationId As Integer
            Dim originalName As String = Nothing
            Dim originalIsClinic As Boolean
            Dim restoreOnFailure As Boolean = False

            Try
                Verify()

                If mFormMode = FormModeTypeEnum.Add Then
                    mInventoryLocation = New WIC.Inventory.InventoryLocation
                ElseIf mFormMode = FormModeTypeEnum.Edit Then
                    ' Edit-mode values are kept so that a failed lookup or save can put the
                    ' caller's object back as it was. In Add mode, a failed save leaves the new
                    ' object in mInventoryLocation.
                    originalLocationId = mInventoryLocation.LocationId
                    originalName = mInventoryLocation.Name
                    originalIsClinic = mInventoryLocation.LocationIsClinic
                    restoreOnFailure = True
                End If
                ' A clinic location is stored by its location-list id with an empty name; a
                ' free-text location is stored by its trimmed name with id 0.
                If chkClinicLocation.Checked Then
                    mInventoryLocation.LocationId = GetLocation(0, CType(cboAgencies.SelectedValue, String), CType(cboClinics.SelectedValue, String)).LocationId
                    mInventoryLocation.Name = String.Empty
                Else
                    mInventoryLocation.Name = txtLocation.Text.Trim
                    mInventoryLocation.LocationId = 0
                End If
                mInventoryLocation.LocationIsClinic = chkClinicLocation.Checked
                ' The service is called only for a new object or changed properties, so OK on an
                ' unchanged edit still closes with DialogResult.OK and sends nothing. The object
                ' goes out as XML, and the service's XML reply is read back through a fresh
                ' Translator.
                If mInventoryLocation.IsNew() Or mInventoryLocation.PropertyValuesHaveChanged() Then
                    Dim inventoryXml As String = ""

                    translate.toXML(mInventoryLocation, inventoryXml)

                    translate = New DRALENIA.BPDS.DataAccess.Translator
                    ' The parentheses make VB pass mInventoryLocation by value, so fromXML can
                    ' only fill the existing object, never rebind the field.
                    translate.fromXML(ServiceAgents.ServiceInstance.InventoryServices.SaveInventoryLocation(inventoryXml), (mInventoryLocation))
                End If

                ' Set only after verification and any save have succeeded.
                Me.DialogResult = DialogResult.OK
            Catch ex As Exception
                If restoreOnFailure Then
                    mInventoryLocation.LocationId = originalLocationId
                    mInventoryLocation.Name = originalName
                    mInventoryLocation.LocationIsClinic = originalIsClinic
                End If
                HandleException(ex, Me.Text)
            Finally
                translate = Nothing
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        ''' <summary>
        ''' Disposes the form without setting DialogResult.OK, so callers that check for OK treat
        ''' the dialog as cancelled.
        ''' </summary>
        Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
            Me.Cursor = Cursors.WaitCursor
            Try
                Me.Dispose()
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End Sub

        Private Sub cboAgencies_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgencies.SelectedIndexChanged
            Me.Cursor = Cursors.WaitCursor
            Try
                ' The -1 guard skips LoadClinics when the selection is cleared, for example by
                ' chkClinicLocation_CheckedChanged.
                If Me.cboAgencies.SelectedIndex > -1 Then
                    LoadClinics()
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try

        End Sub

        ''' <summary>
        ''' Switches the enabled controls between the clinic option and the free-text option.
        ''' Checking it clears the typed name. Unchecking it gives each combo its own new
        ''' BindingContext, clears its selection and disables it, so no stale agency or clinic is
        ''' carried into Verify or OK.
        ''' </summary>
        Private Sub chkClinicLocation_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkClinicLocation.CheckedChanged
            Try
                If Me.chkClinicLocation.Checked = True Then
                    Me.txtLocation.Text = ""
                    Me.lblLocation.Enabled = False
                    Me.lblAgency.Enabled = True
                    Me.lblClinic.Enabled = True
                    Me.txtLocation.Enabled = False
                    Me.cboAgencies.Enabled = True
                    Me.cboClinics.Enabled = True
                Else
                    Me.lblLocation.Enabled = True
                    Me.lblAgency.Enabled = False
                    Me.lblClinic.Enabled = False
                    Me.txtLocation.Enabled = True
                    With Me.cboAgencies
                        .BindingContext = New BindingContext
                        .SelectedIndex = -1
                        .Enabled = False
                    End With
                    With Me.cboClinics
                        .BindingContext = New BindingContext
                        .SelectedIndex = -1
                        .Enabled = False
                    End With
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
        End Sub

        Private Sub txtLocation_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtLocation.KeyPress
            Try
                ' Setting Handled to True drops any typed character whose code IsNameValid
                ' rejects, so it never reaches the text box.
                e.Handled = Not WIC.Common.Utilities.IsNameValid(Asc(e.KeyChar))
            Catch ex As Exception
                HandleException(ex, Me.Text)
            End Try
        End Sub
#End Region

    End Class
End Namespace
