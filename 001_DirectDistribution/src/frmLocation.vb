' Lets the user assign this workstation, identified by its machine name, to an inventory location,
' and saves that assignment through the inventory service. The constructor runs OnInit, which
' reads the staff member's permission and then loads both the machine's current assignment and the
' full location list. GetLocationName replaces clinic-backed location names with the service-site
' name from the local reference cache, and it records the matching ILocation as it goes. Users
' with permission choose a location from a combo box; all other users only see the assigned
' location in a label. On OK, input is validated, the machine record is saved if it is new or
' changed, and the dialog returns OK.
Imports WIC.ServiceAgents
Imports WIC.Inventory
Imports WIC.Shared
Imports WIC.Security
Imports WIC.Common

Public Class frmLocation

    Private mEducationMaterialLocations As New InventoryLocations
    Private mEducationMaterialLocation As New InventoryLocation
    Private mEducationMaterialLocationName As String
    Private mEducationMaterialLocationMachines As New InventoryLocationMachines
    Private mEducationMaterialLocationMachine As New InventoryLocationMachine
    ''' <summary>
    ''' Holds an InventoryLocationId, not a LocationId; it is 0 until a machine record is loaded or
    ''' the user confirms a choice.
    ''' </summary>
    Private mSelectedEducationMaterialLocation As Integer

    ''' <summary>
    ''' Stays True until GetInventoryLocations finds an existing machine record, which tells
    ''' btnOK_Click to update that record instead of creating one.
    ''' </summary>
    Private mAddMode As Boolean = True
    Private mClinicID As String
    Private mClinicName As String
    Private mHasPermission As Boolean = False
    Private mMachineName As String = String.Empty
    Private mSelectedLocation As ILocation
    ''' <summary>
    ''' The LocationId of the workstation's assigned inventory location, used to resolve its
    ''' ILocation when the user lacks permission.
    ''' </summary>
    Private mLocationId As Integer

    Private Const FormTitle As String = "Inventory Location"

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        OnInit()

    End Sub

    ''' <summary>
    ''' Exposes the InventoryLocationId chosen on OK, or the one loaded for the workstation.
    ''' </summary>
    Public Property SelectedInventoryLocation() As Integer
        Get
            Return (Me.mSelectedEducationMaterialLocation)
        End Get
        Set(ByVal Value As Integer)
            Me.mSelectedEducationMaterialLocation = Value
        End Set
    End Property

    Public Property SelectedInventoryLocationName() As String
        Get
            Return (Me.mEducationMaterialLocationName)
        End Get
        Set(ByVal Value As String)
            Me.mEducationMaterialLocationName = Value
        End Set
    End Property

    Public Property ClinicID() As String
        Get
            Return (Me.mClinicID)
        End Get
        Set(ByVal Value As String)
            Me.mClinicID = Value
        End Set
    End Property

    Public Property ClinicName() As String
        Get
            Return (Me.mClinicName)
        End Get
        Set(ByVal Value As String)
            Me.mClinicName = Value
        End Set
    End Property

    Public Property InventoryLocation() As InventoryLocation
        Get
            Return (Me.mEducationMaterialLocation)
        End Get
        Set(ByVal Value As InventoryLocation)
            Me.mEducationMaterialLocation = Value
        End Set
    End Property

    ''' <summary>
    ''' Is Nothing until a location lookup finds exactly one matching list item.
    ''' </summary>
    Public ReadOnly Property SelectedLocation() As ILocation
        Get
            Return (Me.mSelectedLocation)
        End Get
    End Property

    ''' <summary>
    ''' Never returns False: it returns True, or it throws FormVerificationException with the
    ''' collected rules. With permission it requires a combo selection; without permission it
    ''' requires the label, which is filled only when the workstation already has an assigned
    ''' location.
    ''' </summary>
    Private Function IsValidInput() As Boolean
        Dim vRules As New DRALENIA.BPDS.Rules
        Dim vResourceManager As New ResourceManager

        If mHasPermission Then
            If cboInventoryLocation.SelectedIndex = -1 Then
                vRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, vResourceManager.GetString(10041D).Replace("{Control Label}", lblInventoryLocation.Text), String.Empty, CStr(cboInventoryLocation.Tag)))
            End If
        Else
            If lblLocation.Text = String.Empty Then
                vRules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, vResourceManager.GetString(10041D).Replace("{Control Label}", lblInventoryLocation.Text), String.Empty, CStr(lblInventoryLocation.Tag)))
            End If
        End If

        If vRules.Count = 0 Then
            Return (True)
        Else
            Throw New DRALENIA.BPDS.FormVerificationException(vRules)
        End If
    End Function

    ''' <summary>
    ''' The order matters: the machine record is read first so that vLocationId is known when the
    ''' location list is scanned for the current assignment.
    ''' </summary>
    Private Sub GetInventoryLocations()
        Dim vLocationId As Integer
        Dim vLocationName As String
        Dim vSelectedLocationName As String
        Dim vMachineLocationId As String
        Dim vResults As String
        Dim vTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim vInventoryLocation As InventoryLocation

        vSelectedLocationName = String.Empty
        vLocationId = 0
        vLocationName = String.Empty
        vMachineLocationId = String.Empty

        vResults = WIC.ServiceAgents.ServiceInstance.InventoryServices().GetInventoryLocationMachines(mMachineName)
        vTranslator.fromXML(vResults, mEducationMaterialLocationMachines)

        ' Only the first machine record is used, and it is kept in the field so that saving later
        ' updates it rather than adding a duplicate.
        If mEducationMaterialLocationMachines.Count > 0 Then
            mEducationMaterialLocationMachine = mEducationMaterialLocationMachines(0)
            vSelectedLocationName = mEducationMaterialLocationMachines(0).Name
            vLocationId = mEducationMaterialLocationMachines(0).InventoryLocationId
            Me.mSelectedEducationMaterialLocation = vLocationId
            mAddMode = False
        End If

        vResults = WIC.ServiceAgents.ServiceInstance.InventoryServices().GetInventoryLocations()
        vTranslator.fromXML(vResults, mEducationMaterialLocations)
        vTranslator = Nothing

        If mEducationMaterialLocations.Count > 0 Then
            For Each vInventoryLocation In mEducationMaterialLocations
                ' Clinic-backed locations show the service-site name; if the lookup does not find
                ' exactly one list item, the name becomes an empty string.
                If vInventoryLocation.LocationIsClinic Then
                    vInventoryLocation.Name = GetLocationName(vInventoryLocation.LocationId)
                End If
                ' When no machine record was found, vSelectedLocationName stays empty and
                ' vLocationId stays 0, so no location is treated as the current one.
                If vSelectedLocationName <> String.Empty AndAlso vInventoryLocation.InventoryLocationId = vLocationId Then
                    'Check for inventory Location
                    If vInventoryLocation.LocationIsClinic Then
                        'if Is a Clinic
                        vLocationName = GetLocationName(vInventoryLocation.LocationId)
                    Else
                        vLocationName = vInventoryLocation.Name
                    End If
                    mEducationMaterialLocationName = vLocationName
                    mLocationId = vInventoryLocation.LocationId
                End If
            Next

            If mHasPermission Then
                mEducationMaterialLocations.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                With cboInventoryLocation
                    .DataSource = mEducationMaterialLocations
                    .ValueMember = "InventoryLocationId"
                    .DisplayMember = "Name"
                    ' A value of -1 matches no item, so the combo box shows no selection and
                    ' validation fails until the user picks one.
                    .SelectedValue = IIf(vLocationId > 0, vLocationId, -1)
                End With
            Else
                ' A user without permission has no way to choose a location, so a workstation
                ' without an assignment can only be reported as an error.
                If vLocationId <= 0 Then
                    RaiseBusinessException(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, "No inventory location has been set for this workstation. Please contact your supervisor.", "", "")
                Else
                    lblLocation.Text = vLocationName
                    mSelectedEducationMaterialLocation = vLocationId
                    ' The loop's lookups reset mSelectedLocation for every clinic they resolve, so
                    ' this call points it back at the workstation's own location.
                    vLocationName = GetLocationName(mLocationId)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Works in two steps against the local cache. First it finds the LocationListItem with this
    ''' LocationId, then the ServiceSite that matches that item's ClinicId and AgencyId. For
    ''' example, LocationId 12 with a single item of ClinicId 3 and AgencyId 1 returns the name of
    ''' service site 3 in agency 1. If the first step finds zero items or more than one, it returns
    ''' an empty string and leaves mSelectedLocation unchanged.
    ''' </summary>
    Private Function GetLocationName(ByVal locationId As Integer) As String
        Dim vFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim vLocationListItems As LocationListItems
        Dim vLocalReferenceData As New WIC.LocalCache.LocalReferenceData()

        vLocationListItems = New LocationListItems()
        Dim vServiceSites As New WIC.Utilities.ServiceSites

        Try
            vFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("LocationId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, locationId), DRALENIA.BPDS.DataAccess.ComparerType.And)
            vLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.LocationListItem, WIC.Security.Mapping.LocationListItemMapping.GetMappings, vLocationListItems, vFilters, False)

            Dim vClinicName As String = String.Empty

            If vLocationListItems.Count = 1 Then
                vFilters.Clear()
                vFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ServiceSiteId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, vLocationListItems(0).ClinicId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                vFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, vLocationListItems(0).AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                vLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSite, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, vServiceSites, vFilters, False)
                mSelectedLocation = New WIC.Security.Location()
                mSelectedLocation.AgencyId = vLocationListItems(0).AgencyId
                mSelectedLocation.ClinicId = vLocationListItems(0).ClinicId
                mSelectedLocation.LocationId = vLocationListItems(0).LocationId
                ' A matching list item with no service site still sets mSelectedLocation but
                ' returns an empty name.
                If vServiceSites.Count > 0 Then
                    vClinicName = vServiceSites(0).Name
                End If
            End If
            Return (vClinicName)
        Catch ex As Exception
            Throw ex
        Finally
            vFilters = Nothing
            vLocationListItems = Nothing
            vServiceSites = Nothing
            vLocalReferenceData = Nothing

        End Try

    End Function

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim vFilters As New DRALENIA.BPDS.DataAccess.Filters
        Dim vLocationListItems As LocationListItems
        Dim vLocalReferenceData As New WIC.LocalCache.LocalReferenceData()

        vLocationListItems = New LocationListItems()

        Try
            If IsValidInput() Then

                If mHasPermission Then
                    ' Clinic locations carry the service-site name given to them during loading,
                    ' so mClinicName receives the clinic's name.
                    Me.SelectedInventoryLocation = CType(cboInventoryLocation.SelectedValue, Integer)
                    Me.mClinicName = CType(cboInventoryLocation.SelectedItem, InventoryLocation).Name

                    vFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("LocationId", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, CType(cboInventoryLocation.SelectedItem, InventoryLocation).LocationId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    vLocalReferenceData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.LocationListItem, WIC.Security.Mapping.LocationListItemMapping.GetMappings, vLocationListItems, vFilters, False)
                    ' ClinicID and SelectedLocation are replaced only on an exact single match;
                    ' otherwise they keep whatever earlier lookups left in them.
                    If vLocationListItems.Count = 1 Then
                        mClinicID = vLocationListItems(0).ClinicId
                        mSelectedLocation = New WIC.Security.Location()
                        mSelectedLocation.AgencyId = vLocationListItems(0).AgencyId
                        mSelectedLocation.ClinicId = vLocationListItems(0).ClinicId
                        mSelectedLocation.LocationId = vLocationListItems(0).LocationId
                    End If
                End If

                Dim vResults As String
                Dim vTranslator As New DRALENIA.BPDS.DataAccess.Translator

                vResults = String.Empty

                ' With no loaded record a fresh one is created; otherwise the loaded record is
                ' changed in place, so only a real change marks it as changed.
                If mAddMode Then mEducationMaterialLocationMachine = New InventoryLocationMachine

                If mHasPermission Then
                    mEducationMaterialLocationMachine.InventoryLocationId = CType(cboInventoryLocation.SelectedValue, Integer)
                Else
                    ' Without permission the assignment cannot change, so the id loaded by
                    ' GetInventoryLocations is written back.
                    mEducationMaterialLocationMachine.InventoryLocationId = mSelectedEducationMaterialLocation
                End If
                mEducationMaterialLocationMachine.Name = mMachineName

                ' Skips the service call when nothing differs, and keeps the object the service
                ' returns so that later saves work with the stored record.
                If mEducationMaterialLocationMachine.IsNew = True Or mEducationMaterialLocationMachine.PropertyValuesHaveChanged = True Then
                    mEducationMaterialLocationMachine = Instance.InventoryServicesAgent().SaveInventoryLocationMachine(mEducationMaterialLocationMachine)
                End If
                Me.DialogResult = Windows.Forms.DialogResult.OK
            End If
        Catch ex As Exception
            ' Validation failures from IsValidInput also land here, so the dialog stays open and
            ' DialogResult is left unset.
            Me.HandleException(ex, Me.Text)
        Finally
            vFilters = Nothing
            vLocalReferenceData = Nothing
            vLocationListItems = Nothing
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    ''' <summary>
    ''' mHasPermission and mMachineName must be set before GetInventoryLocations runs, because it
    ''' branches on both. Because this runs from the constructor, service and cache errors reach
    ''' whoever creates the form.
    ''' </summary>
    Protected Sub OnInit()
        mHasPermission = WIC.Shared.Security.ApplicationManager.CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.Edit, WIC.Security.FeatureTypeEnum.Inventory_ModifyInventoryLocation)

        If mHasPermission Then
            cboInventoryLocation.Visible = True
            lblLocation.Visible = False
        Else
            cboInventoryLocation.Visible = False
            lblLocation.Visible = True
        End If

        mMachineName = System.Environment.MachineName
        GetInventoryLocations()

    End Sub

    Private Sub frmInventoryLocation_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Me.Text = FormTitle
            'Set the help keyword to the Topic ID in the help file
            Me.HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\directd.chm"
            Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            ' The keyword is a topic ID in the compiled help file located relative to the
            ' application's base directory.
            Me.HelpProvider1.SetHelpKeyword(Me, "801300")
            Dim vResourceManager As New ResourceManager
            Me.Icon = vResourceManager.GetIcon(4196D)
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    ''' <summary>
    ''' This also fires while the combo box is bound during loading, so for users with permission it
    ''' overwrites the name that the loading loop set.
    ''' </summary>
    Private Sub cboInventoryLocation_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboInventoryLocation.SelectedValueChanged
        mEducationMaterialLocationName = cboInventoryLocation.Text
    End Sub

End Class
