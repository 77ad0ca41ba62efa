' Loads and binds the demographics tab's lookup lists (owners, wholesalers, peer groups, staff,
' agencies, clinics, other WIC programs, APL types) and reapplies the current vendor's saved
' choices to them. Initialize sets the mode from the user's permissions, then calls
' OnSetControlValues, which copies mVendorInfo as a baseline before filling the page. The load
' routines mostly follow one pattern: fetch from a vendor or security service or from local
' reference data, optionally add a blank entry, sort, then bind with a fresh BindingContext.
' SetListboxSelectedIndices records the multi-select lists' selected indices so that
' IsListboxChanged can later compare them against the current selection.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Windows
Imports WIC.LocalCache
Imports WIC.Shared.Security
Imports WIC.Utilities
Imports WIC.Utilities.Mapping
Imports WIC.Utilities.Validations
Imports WIC.Vendor
Imports WIC.Vendor.Mapping
Imports WIC.Windows.Vendor
Imports WIC.Security

Partial Public Class ctlDemographics
    Inherits WIC.Windows.Vendor.ctlTabBase

#Region "Controls"

#End Region

#Region "Properties"

    ''' <summary>
    ''' Hidden from designer serialization, so the designer never writes a VendorInfo value into the
    ''' form's generated code; it is assigned at run time before Initialize or OnSetControlValues
    ''' reads it.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property VendorInfo() As WIC.Vendor.VendorInfo
        Get
            Return mVendorInfo
        End Get

        Set(ByVal value As WIC.Vendor.VendorInfo)
            mVendorInfo = value
        End Set
    End Property

    ''' <summary>
    ''' A plain stored value; nothing in this file applies it to utcDemographics or reads it back
    ''' from the control.
    ''' </summary>
    Public Property SelectedTabPage() As Integer
        Get
            Return mSelectedTabPage
        End Get
        Set(ByVal value As Integer)
            mSelectedTabPage = value
        End Set
    End Property

    ''' <summary>
    ''' Read live from the tab control each time, so it always reflects the tab currently showing
    ''' rather than SelectedTabPage.
    ''' </summary>
    Public ReadOnly Property SelectedTabText() As String
        Get
            Return utcDemographics.SelectedTab.Text
        End Get
    End Property

#End Region

#Region "Private Constants"

    ''' <summary>
    ''' Only stored here; the save and tab-switch logic that reads it lives elsewhere in the class.
    ''' </summary>
    Public Property CancelSaveOnMoveToAnotherTab() As Boolean
        Get
            Return mCancelSaveOnMoveToAnotherTab
        End Get
        Set(ByVal Value As Boolean)
            mCancelSaveOnMoveToAnotherTab = Value
        End Set
    End Property

#End Region

#Region "Base Class Overrides"

    ''' <summary>
    ''' Order matters: the primary-agency rule is cached and the mode is set from permissions before
    ''' OnSetControlValues fills the controls, so loading sees the final mode.
    ''' </summary>
    Public Overloads Sub Initialize()
        Try

            mIsPrimaryAgencyEnabled = WIC.LocalCache.BusinessRules.GetPrimaryAgency()

            CtlStoreInfo.WizardMode = WIC.Windows.Common.FormModeTypeEnum.Edit
            CtlStoreInfo.lblAnnualWICPercent.Visible = True
            SetModeByPermissionLevel()
            OnSetControlValues()

        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    Public Sub SelectDemographicsTab1()
        utcDemographics.SelectedTab = utpPage1.Tab
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Compares position by position, so two selections with the same indices in a different order
    ''' would count as changed. SelectedIndices come back in ascending order, so snapshots from
    ''' AddRange line up. If counts match and every entry matches, the function falls off the end
    ''' and returns False, the Boolean default.
    ''' </summary>
    Private Function IsListboxChanged(ByVal oldCollection As ArrayList, ByVal newCollection As ListBox.SelectedIndexCollection) As Boolean
        If oldCollection.Count <> newCollection.Count Then
            Return True
        End If

        For index As Integer = 0 To oldCollection.Count - 1
            If oldCollection.Item(index) <> newCollection.Item(index) Then
                Return True
            End If
        Next
    End Function

    ''' <summary>
    ''' Rebuilds the baseline snapshots used by IsListboxChanged: each list is reloaded, which
    ''' reapplies the vendor's saved selections, and the resulting indices are then copied.
    ''' Exceptions from LoadSharedLocalClinics are not caught here and reach the caller.
    ''' </summary>
    Private Sub SetListboxSelectedIndices()
        colSelectedWicPrograms.Clear()
        colSelectedVendorAgencies.Clear()
        colSelectedVendorClinics.Clear()

        LoadOtherWicPrograms()
        colSelectedWicPrograms.AddRange(lstOtherWICPrograms.SelectedIndices)

        LoadVendorAgencies()
        colSelectedVendorAgencies.AddRange(lstSharedAgencies.SelectedIndices)

        LoadSharedLocalClinics()
        colSelectedVendorClinics.AddRange(lstSharedLocalClinics.SelectedIndices)
    End Sub

    ''' <summary>
    ''' The handler is detached so that binding and forcing index 0 do not raise
    ''' cboOwner_SelectedIndexChanged during the load. With no owners the combo is not rebound and
    ''' only the edit button is disabled.
    ''' </summary>
    Private Sub LoadOwners()
        Try
            RemoveHandler cboOwner.SelectedIndexChanged, AddressOf cboOwner_SelectedIndexChanged
            If mVendorInfo.Owners.Count > 0 Then
                With cboOwner
                    .BindingContext = New BindingContext
                    .DataSource = mVendorInfo.Owners
                    .DisplayMember = "OwnerName"
                    .ValueMember = "OwnerId"
                End With
                cboOwner.SelectedIndex = 0
                btnEditOwner.Enabled = True
            Else
                btnEditOwner.Enabled = False
            End If
            AddHandler cboOwner.SelectedIndexChanged, AddressOf cboOwner_SelectedIndexChanged
        Catch ex As Exception
            HandleException(ex)
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Fills the same cboOwner as LoadOwners, but from the vendor service's corporate parents and
    ''' with different display and value members, so whichever loader ran last decides what the
    ''' combo shows.
    ''' </summary>
    Private Sub LoadCorporateOwner()
        Dim corporateOwners As New WIC.Vendor.CorporateParents()

        Try
            RemoveHandler cboOwner.SelectedIndexChanged, AddressOf cboOwner_SelectedIndexChanged
            Dim xml As String = WIC.ServiceAgents.ServiceInstance.VendorServices.GetCorporateParentsForVendor(mVendorInfo.Vendor.VendorId)
            ' The service returns XML, which is deserialized into a CorporateParents collection;
            ' the Nothing check covers a failed translation.
            corporateOwners = DirectCast(WIC.Common.ObjectTranslator.fromXML(xml, GetType(WIC.Vendor.CorporateParents)), WIC.Vendor.CorporateParents)

            If Not corporateOwners Is Nothing AndAlso corporateOwners.Count > 0 Then
                With cboOwner
                    .BindingContext = New BindingContext
                    .DataSource = corporateOwners
                    .DisplayMember = "Name"
                    .ValueMember = "CorporateParentId"
                    .SelectedIndex = 0
                End With
                btnEditOwner.Enabled = True
            Else
                btnEditOwner.Enabled = False
            End If
        Catch ex As Exception
            HandleException(ex)
        Finally
            ' Re-attaching in Finally restores the handler even when the service call or
            ' translation throws.
            AddHandler cboOwner.SelectedIndexChanged, AddressOf cboOwner_SelectedIndexChanged
            corporateOwners = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Wholesaler type 1 is requested, as the inline comment notes. A blank entry with id 0 is
    ''' added, so the combo can represent no wholesaler, and SelectedIndex -1 leaves nothing chosen
    ''' until the vendor's value is applied elsewhere.
    ''' </summary>
    Private Sub LoadGroceryWholesaler(Optional ByVal RetrieveFromService As Boolean = False)

        Dim mResponse As String
        Dim mTranslator As Translator
        Dim mWholesalers As New WIC.Vendor.Wholesalers
        Dim mWholesalerDetail As New WIC.Vendor.Wholesaler
        mTranslator = New Translator

        Try
            mResponse = WIC.ServiceAgents.ServiceInstance.VendorServices.GetWholesalers(1) 'Grocery

            mTranslator.fromXML(mResponse, mWholesalers)
            ' The field holds the same collection object, so the blank entry added below and the
            ' sort also appear in mGroceryWholesalers. Clearing the local in Finally does not
            ' affect the field.
            mGroceryWholesalers = mWholesalers
            mWholesalerDetail.WholesalerId = 0
            mWholesalerDetail.Name = ""
            mWholesalers.Add(mWholesalerDetail)

            ' Always true here, because the blank entry has already been added.
            If mWholesalers.Count > 0 Then
                mWholesalers.Sort("Name", SortDirection.Ascending)
                With cboGroceryWholesaler
                    .BindingContext = New BindingContext
                    .DataSource = mWholesalers
                    .DisplayMember = "Name"
                    .ValueMember = "WholesalerId"
                End With
                cboGroceryWholesaler.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex)
        Finally
            mWholesalers = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Same pattern as the grocery loader with type 2, except that the field is assigned after the
    ''' blank entry is added; since it is the same object, the visible result is the same.
    ''' </summary>
    Private Sub LoadPharmacyWholesaler(Optional ByVal RetrieveFromService As Boolean = False)
        Dim mResponse As String
        Dim mTranslator As Translator
        Dim mWholesalers As New WIC.Vendor.Wholesalers
        mTranslator = New Translator
        Dim mWholesalerDetail As New WIC.Vendor.Wholesaler

        Try
            mResponse = WIC.ServiceAgents.ServiceInstance.VendorServices.GetWholesalers(2) 'Pharmacy

            mTranslator.fromXML(mResponse, mWholesalers)

            mWholesalerDetail.WholesalerId = 0
            mWholesalerDetail.Name = ""
            mWholesalers.Add(mWholesalerDetail)
            mPharmacyWholesalers = mWholesalers
            If mWholesalers.Count > 0 Then
                mWholesalers.Sort("Name", SortDirection.Ascending)
                With cboPharmacyWholesaler
                    .BindingContext = New BindingContext
                    .DataSource = mWholesalers
                    .DisplayMember = "Name"
                    .ValueMember = "WholesalerId"
                End With
                cboPharmacyWholesaler.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex)
        Finally
            mWholesalers = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Unlike the grocery and pharmacy loaders, the blank entry is inserted only when the service
    ''' returned at least one wholesaler, so an empty response leaves the combo unbound.
    ''' </summary>
    Private Sub LoadFormulaWholesaler(Optional ByVal RetrieveFromService As Boolean = False)

        Dim mResponse As String
        Dim mTranslator As Translator
        Dim mWholesalers As New WIC.Vendor.Wholesalers
        Dim mWholesalerDetail As New WIC.Vendor.Wholesaler
        mTranslator = New Translator

        Try
            mResponse = WIC.ServiceAgents.ServiceInstance.VendorServices.GetWholesalers(3) 'Formula

            mTranslator.fromXML(mResponse, mWholesalers)

            ' Assigned before the blank entry is inserted, but because it is the same collection,
            ' mFormulaWholesalers still ends up with the blank entry and the sorted order.
            mFormulaWholesalers = mWholesalers
            If mWholesalers.Count > 0 Then
                mWholesalerDetail.WholesalerId = 0
                mWholesalerDetail.Name = ""

                mWholesalers.Insert(0, mWholesalerDetail)
                mWholesalers.Sort("Name", SortDirection.Ascending)
                With cboFormulaWholesaler
                    .BindingContext = New BindingContext
                    .DataSource = mWholesalers
                    .DisplayMember = "Name"
                    .ValueMember = "WholesalerId"
                End With
                cboFormulaWholesaler.SelectedIndex = -1

            End If
        Catch ex As Exception
            HandleException(ex)
        Finally
            mWholesalers = Nothing
        End Try

    End Sub


    ''' <summary>
    ''' Follows the formula loader's pattern for type 4: the blank entry is added only when
    ''' wholesalers exist, and the shared field sees the insert and the sort.
    ''' </summary>
    Private Sub LoadMilkWholesaler(Optional ByVal RetrieveFromService As Boolean = False)
        Dim mResponse As String
        Dim mTranslator As Translator
        Dim mWholesalers As New WIC.Vendor.Wholesalers
        Dim mWholesalerDetail As New WIC.Vendor.Wholesaler

        mTranslator = New Translator
        Try
            mResponse = WIC.ServiceAgents.ServiceInstance.VendorServices.GetWholesalers(4) 'Milk

            mTranslator.fromXML(mResponse, mWholesalers)

            mMilkWholesalers = mWholesalers
            If mWholesalers.Count > 0 Then
                mWholesalerDetail.WholesalerId = 0
                mWholesalerDetail.Name = ""

                mWholesalers.Insert(0, mWholesalerDetail)
                mWholesalers.Sort("Name", SortDirection.Ascending)
                With cboMilkWholesaler
                    .BindingContext = New BindingContext
                    .DataSource = mWholesalers
                    .DisplayMember = "Name"
                    .ValueMember = "WholesalerId"
                End With
                cboMilkWholesaler.SelectedIndex = -1
            End If
        Catch ex As Exception
            HandleException(ex)
        Finally
            mWholesalers = Nothing
        End Try

    End Sub

    ''' <summary>
    ''' Peer groups come from local reference data through PeerGroupMapping rather than from a
    ''' service. A blank code-0 entry is added only when the table has rows, and no exception is
    ''' handled beyond HandleException.
    ''' </summary>
    Private Sub LoadPeerGroup()
        Dim mPeerGroups As New PeerGroups
        Dim mTranslator As New Translator
        Dim mPeerGroupDetail As New WIC.Vendor.PeerGroup
        Try


            Dim mLocalReferenceData As New LocalReferenceData
            mLocalReferenceData.GetData(LocalReferenceData.TableEnum.PeerGroupTable, PeerGroupMapping.GetMappings(), _
                    mPeerGroups)

            mLocalReferenceData = Nothing
            If mPeerGroups.Count > 0 Then
                mPeerGroupDetail.PeerGroupCode = 0
                mPeerGroupDetail.Description = ""

                mPeerGroups.Insert(0, mPeerGroupDetail)
                mPeerGroups.Sort("Description", SortDirection.Ascending)
                With cboPeerGroup
                    .BindingContext = New BindingContext
                    .DataSource = mPeerGroups
                    .DisplayMember = "Description"
                    .ValueMember = "PeerGroupCode"
                    .SelectedIndex = -1
                End With

            End If
        Catch ex As Exception
            HandleException(ex)
        End Try

    End Sub

    ''' <summary>
    ''' A new, empty UserProfile is added before the IsActive filter, so it reaches the combo only
    ''' if its default IsActive value passes the filter. The Count check is always true after the
    ''' Add.
    ''' </summary>
    Private Sub LoadStaffMembers()

        Dim mTranslator As New Translator
        Dim mUserProfiles As New WIC.Security.UserProfiles
        Dim mDefaultUserProfile As WIC.Security.UserProfile

        Dim mResponse As String
        Dim mFilters As Filters

        Try
            mResponse = WIC.ServiceAgents.ServiceInstance.SecurityServices.GetUserProfiles()
            mTranslator.fromXML(mResponse, mUserProfiles)
            mDefaultUserProfile = New WIC.Security.UserProfile

            mUserProfiles.Add(mDefaultUserProfile)
            If mUserProfiles.Count > 0 Then
                mFilters = New Filters
                mFilters.Add(New Filter("IsActive", OperatorType.Equal, True))
                ' Search returns a new collection, which replaces the full list, so only the
                ' filtered profiles are bound.
                mUserProfiles = CType(mUserProfiles.Search(mFilters), WIC.Security.UserProfiles)

                mUserProfiles.Sort("StaffMember", 0)
                With cboStaffMembersAssigned
                    .BindingContext = New BindingContext
                    .DataSource = mUserProfiles
                    .DisplayMember = "StaffMember"
                    .ValueMember = "UserId"
                End With
                cboStaffMembersAssigned.SelectedIndex = -1

            End If
            ' Runs whether or not the combo was bound. It selects the vendor's assigned staff
            ' member by UserId, overriding the -1 set above.
            cboStaffMembersAssigned.SelectedValue = mVendorInfo.Vendor.UserId

        Catch ex As Exception
            HandleException(ex)
        Finally
            mUserProfiles = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' The primary-agency combo and the shared-agency list are bound to the same filtered
    ''' collection. Each gets its own BindingContext so that they have separate currency managers;
    ''' otherwise selecting in one control would move the position in the other.
    ''' </summary>
    Private Sub LoadAgency()
        Dim agencies, activeAgencies As New WIC.Utilities.Agencies
        Dim detail As New WIC.Utilities.Agency
        Dim translator As New Translator()

        Try
            Dim localReference As New LocalReferenceData()
            localReference.GetData(LocalReferenceData.TableEnum.AgencyTable, AgencyMapping.GetMappings(), agencies)

            Dim filters As New Filters
            filters.Add(New Filter("IsHiddenAgency", OperatorType.Equal, False))
            ' Hidden agencies are dropped here by filtering the loaded collection, whereas
            ' LoadSharedLocalClinics filters agencies at the reference-data query with
            ' "HIDDENAGENCY" = "N".
            activeAgencies = CType(agencies.Search(filters), Agencies)
            filters = Nothing

            With cboPrimaryAgency
                .BindingContext = New BindingContext()
                .DisplayMember = "Name"
                .ValueMember = "AgencyId"
                .DataSource = activeAgencies
                .SelectedIndex = -1
            End With

            ' Detached while binding and applying the vendor's agencies, so that programmatic
            ' selection does not run lstSharedAgencies_SelectedIndexChanged; it is re-attached
            ' only on the success path.
            RemoveHandler lstSharedAgencies.SelectedIndexChanged, AddressOf lstSharedAgencies_SelectedIndexChanged
            With lstSharedAgencies
                .BindingContext = New BindingContext
                .DisplayMember = "Name"
                .ValueMember = "AgencyId"
                .DataSource = activeAgencies
                .SelectedIndex = -1
            End With
            localReference = Nothing
            agencies = Nothing
            LoadVendorAgencies()
            AddHandler lstSharedAgencies.SelectedIndexChanged, AddressOf lstSharedAgencies_SelectedIndexChanged

        Catch ex As Exception
            HandleException(ex)
        Finally
            agencies = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Applies saved agencies to already bound controls by value. The primary agency goes to
    ''' cboPrimaryAgency, and its resulting SelectedValue is kept as a string in
    ''' mLoadedPrimaryAgency. Every other agency is selected in lstSharedAgencies. Ids missing from
    ''' the bound, non-hidden list select nothing.
    ''' </summary>
    Private Sub LoadVendorAgencies()
        Dim vendorAgencies As New WIC.Vendor.VendorAgencies()
        Dim agencies As New WIC.Utilities.Agencies()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator()

        Try
            If mVendorInfo.VendorAgencies.Count > 0 Then
                Dim vendorAgency As WIC.Vendor.VendorAgency
                For Each vendorAgency In mVendorInfo.VendorAgencies
                    If vendorAgency.IsPrimaryAgency Then
                        cboPrimaryAgency.SelectedValue = vendorAgency.AgencyId
                        mLoadedPrimaryAgency = CStr(cboPrimaryAgency.SelectedValue)
                    Else
                        lstSharedAgencies.SelectedValue() = vendorAgency.AgencyId
                    End If
                Next
            End If
        Catch ex As Exception
            HandleException(ex)
        Finally
            vendorAgencies = Nothing
            agencies = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Service sites are narrowed to those whose AgencyId matches any non-hidden agency, by OR-ing
    ''' one equality filter per agency. The vendor's clinics are then selected by position.
    ''' Exceptions are rethrown to the caller rather than passed to HandleException.
    ''' </summary>
    Private Sub LoadSharedLocalClinics()
        Dim serviceSites As New WIC.Utilities.ServiceSites()
        Dim vendorClinicAssociations As New WIC.Vendor.VendorClinicAssociations()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator()

        Try
            Dim localReference As New LocalReferenceData()
            localReference.GetData(LocalReferenceData.TableEnum.ServiceSiteTable, ServiceSiteMapping.GetMappings(), serviceSites)

            Dim agencyFilters As New Filters()
            Dim agencyIdFilters As New Filters()

            Dim agencies As New WIC.Utilities.Agencies()

            agencyFilters.Add(New Filter("HIDDENAGENCY", OperatorType.Equal, "N"))
            localReference.GetData(LocalReferenceData.TableEnum.AgencyTable, AgencyMapping.GetMappings(), agencies, agencyFilters)

            agencyFilters = Nothing

            Dim agency As WIC.Utilities.Agency
            For Each agency In agencies
                agencyIdFilters.Add(New Filter("AgencyId", OperatorType.Equal, agency.AgencyId), ComparerType.LogicalOr)
            Next

            serviceSites = CType(serviceSites.Search(agencyIdFilters), WIC.Utilities.ServiceSites)

            If serviceSites.Count > 0 Then
                serviceSites.Sort("Name", SortDirection.Ascending)
                With lstSharedLocalClinics
                    .BindingContext = New BindingContext()
                    .DataSource = serviceSites
                    .DisplayMember = "Name"
                    .ValueMember = "ServiceSiteId"
                    .SelectedIndex = -1
                End With
            End If
            Dim vendorClinic As WIC.Vendor.VendorClinicAssociation
            Dim index As Integer
            For Each vendorClinic In mVendorInfo.VendorClinics

                ' The position in serviceSites equals the position in the list box, because the
                ' list is bound to this same sorted collection. A clinic is selected only when
                ' both AgencyId and ServiceSiteId match. SetSelected adds to the selection, so
                ' several clinics can be selected together.
                For index = 0 To serviceSites.Count - 1

                    If vendorClinic.AgencyId = serviceSites.Item(index).AgencyId And _
                        vendorClinic.ServiceSiteId = serviceSites.Item(index).ServiceSiteId Then
                        lstSharedLocalClinics.SetSelected(index, True)
                    End If
                Next

            Next
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Binds the available programs by OtherProgramId and then selects each program the vendor
    ''' already serves by assigning SelectedValue, one program at a time.
    ''' </summary>
    Public Sub LoadOtherWicPrograms()
        Dim otherWicProgramList As New WIC.Vendor.OtherWicPrograms()
        Dim otherWicProgramListServedItems As New WIC.Vendor.OtherWicProgramsServedListItems()
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator()

        Try
            Dim strResponse As String = WIC.ServiceAgents.ServiceInstance.VendorServices.GetAvailableWicPrograms(True)

            translator.fromXML(strResponse, otherWicProgramList)

            If otherWicProgramList.Count > 0 Then
                otherWicProgramList.Sort("Name", SortDirection.Ascending)
                With lstOtherWICPrograms
                    .BindingContext = New BindingContext()
                    .DataSource = otherWicProgramList
                    .DisplayMember = "Name"
                    .ValueMember = "OtherProgramId"
                    .SelectedIndex = -1
                End With
            End If

            Dim otherWicProgram As WIC.Vendor.OtherWicProgramsServedListItem
            For Each otherWicProgram In mVendorInfo.OtherWicProgramsServedListItems
                lstOtherWICPrograms.SelectedValue = otherWicProgram.OtherProgramId
            Next
        Catch ex As Exception
            HandleException(ex)
        Finally
            otherWicProgramList = Nothing
        End Try
    End Sub


    ''' <summary>
    ''' APL types come from the local dictionary and default to the first item after sorting. There
    ''' is no Try here, so an empty list, where index 0 is out of range, throws to the caller.
    ''' </summary>
    Private Sub LoadAplType()

        ' Gets the list from the dictionary
        Dim AplType As WIC.LocalCache.DictionaryListItems = WIC.LocalCache.Dictionary.GetList(WIC.LocalCache.Dictionary.DictionaryCategoryEnum.AplType)

        AplType.Sort("Description", SortDirection.Ascending)
        With cbAPLType
            .BindingContext = New System.Windows.Forms.BindingContext()
            .DataSource = AplType
            .ValueMember = "ExternalID"
            .DisplayMember = "Description"
            .SelectedIndex = 0
        End With

    End Sub

#End Region

#Region " Public Methods"


    ''' <summary>
    ''' The copy is taken before any control is loaded, giving a snapshot of the vendor as it was
    ''' when the page was filled. Because it is outside the Try, a Nothing mVendorInfo fails at the
    ''' Copy call. Page loading is skipped when the vendor record itself is Nothing.
    ''' </summary>
    Public Sub OnSetControlValues()

        mOldVendorInfo = CType(mVendorInfo.Copy(), WIC.Vendor.VendorInfo)
        Try

            If Not mVendorInfo.Vendor Is Nothing Then
                SetDemographicsPage1()
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Sub


#End Region

#Region "Security"

    ''' <summary>
    ''' Checks from the highest access level down, so a user with Update gets Write even if they
    ''' also hold Edit or Read. A user with none of the three leaves Mode unchanged.
    ''' </summary>
    Private Sub SetModeByPermissionLevel()
        If (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Update, FeatureTypeEnum.VendorDemographics) = True) Then
            Mode = WIC.Windows.Common.FormModeTypeEnum.Write
        ElseIf (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.VendorDemographics) = True) Then
            Mode = WIC.Windows.Common.FormModeTypeEnum.Edit
        ElseIf (ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Read, FeatureTypeEnum.VendorDemographics) = True) Then
            Mode = WIC.Windows.Common.FormModeTypeEnum.ReadOnly
        End If
    End Sub
#End Region

End Class
