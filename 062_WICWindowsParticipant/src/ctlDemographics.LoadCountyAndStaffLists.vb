' Fills the demographics control's lookup lists and sets field states from the current
' participant. The lists are residence county and city, ID proof, reason not present, fixed
' nighttime location, assigned clinic and clinic staff. County, service-site and municipality data
' come from the local reference cache: the full table is read, then filtered and sorted by name.
' Staff members and fixed locations come from service agents instead. Several loaders keep the key
' they last loaded (state, county, agency plus clinic) in class fields and return early when it is
' unchanged. The county and clinic selection-changed handlers are detached while their combos are
' rebound.
Imports WIC.Common
Imports WIC.Participant
Imports Infragistics.Win.UltraWinMaskedEdit
Imports Infragistics.Win

Partial Public Class ctlDemographics
    Inherits ctlParticipantControlBase

#Region " Class level Declarations "

#End Region

#Region "Methods"
    ''' <summary>
    ''' Filters counties by the residenceState argument when one is given, otherwise by the text in
    ''' umeResidenceState. When both are empty, no StateCode filter is added at all. Unlike most
    ''' loaders here, errors are rethrown to the caller rather than reported to the parent form.
    ''' </summary>
    Private Sub LoadResidenceCounty(Optional ByVal residenceState As String = "")
        Dim hivList As New Utilities.Counties
        Try
            ' Detached so that rebinding and resetting the selection do not raise the county
            ' change handler; the Finally block reattaches it even when loading fails.
            RemoveHandler cboResidenceCounty.SelectedIndexChanged, AddressOf cboResidenceCounty_SelectedIndexChanged

            Dim localRefData As New WIC.LocalCache.LocalReferenceData
            Dim advSearchCounties As New WIC.Utilities.Counties
            ' Fills advSearchCounties with the whole cached county table, mapped through
            ' CountyMapping, before any filtering.
            localRefData.GetData(LocalCache.LocalReferenceData.TableEnum.CountyList, Utilities.Mapping.CountyMapping.GetMappings, advSearchCounties, Nothing, False)
            Dim advFilters As New DRALENIA.BPDS.DataAccess.Filters

            ' OnStateCodeChange calls this without an argument, so in that path the state always
            ' comes from the text box.
            If residenceState = String.Empty Then
                If umeResidenceState.Text <> String.Empty Then
                    advFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateCode", DRALENIA.BPDS.DataAccess.OperatorType.[Equals], umeResidenceState.Text), DRALENIA.BPDS.DataAccess.ComparerType.And)
                End If

            Else
                advFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateCode", DRALENIA.BPDS.DataAccess.OperatorType.[Equals], residenceState), DRALENIA.BPDS.DataAccess.ComparerType.And)
            End If

            hivList = advSearchCounties.Search(advFilters)
            hivList.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            localRefData = Nothing
            advFilters = Nothing

            With cboResidenceCounty
                ' A fresh BindingContext gives the combo its own currency manager, so its position
                ' is not tied to other controls bound to the same list.
                .BindingContext = New BindingContext
                .DataSource = hivList
                .ValueMember = "CountyCode"
                .DisplayMember = "Name"
                ' Leaves no county selected; callers such as OnStateCodeChange set the selection
                ' afterwards.
                .SelectedIndex = -1
            End With
        Catch ex As Exception
            Throw ex
        Finally
            AddHandler cboResidenceCounty.SelectedIndexChanged, AddressOf cboResidenceCounty_SelectedIndexChanged
            hivList = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Treats the entered state as in-state only if it matches the ExternalID of an entry in the
    ''' State dictionary. A match enables and reloads the county list and restores mResidenceCounty;
    ''' no match calls DisableCountyCity. Errors propagate to the caller.
    ''' </summary>
    Private Sub OnStateCodeChange()
        Dim sc As WIC.LocalCache.DictionaryListItems
        Dim inState As Boolean
        Try
            sc = WIC.LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.State, False, False)

            ' Linear scan that stops at the first matching ExternalID; the text must equal the ID
            ' exactly.
            For i As Integer = 0 To sc.Count - 1
                If sc.Item(i).ExternalID = umeResidenceState.Text Then
                    inState = True
                    Exit For
                End If
            Next

            If inState Then
                EnableCounty(True, False)
                LoadResidenceCounty()
                ' LoadResidenceCounty has already reattached the handler by this point, so setting
                ' the value here can raise cboResidenceCounty_SelectedIndexChanged.
                cboResidenceCounty.SelectedValue = mResidenceCounty
            Else
                DisableCountyCity()
            End If
        Catch ex As Exception
            Throw ex
        Finally
            sc = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Rules are applied in order, and a later one overrides an earlier one. Breastfeeding,
    ''' non-breastfeeding and pregnant statuses force "F" and lock the combo. The certification and
    ''' mid-certification checks can then only keep or remove enabling, and the office modes disable
    ''' it last. Example: status Pregnant, no certification, no mid-certification assessment, clinic
    ''' mode gives value "F" with the combo disabled.
    ''' </summary>
    Private Sub SetGender()

        Dim genderLocked As Boolean = False
        Try
            ucboGender.Enabled = True

            'Spec 4.7.1 and 4.7.2 indicate the gender should default/be set to female for specific WIC statuses.
            If cboWICStatus.SelectedIndex > -1 Then
                'If WICStatus is Breastfeeding, Nonbreastfeeding or Pregnant, set gender to female.
                If CStr(cboWICStatus.SelectedValue) = Enums.WicStatusCode.BreastFeeding Or _
                  CStr(cboWICStatus.SelectedValue) = Enums.WicStatusCode.Pregnant Or _
                  CStr(cboWICStatus.SelectedValue) = Enums.WicStatusCode.NonBreastFeeding Then

                    ucboGender.Value = "F"
                    ucboGender.Enabled = False
                    genderLocked = True
                Else
                    ucboGender.Enabled = True
                End If
            End If

            ' A pending certification takes precedence; the mid-certification assessment is only
            ' consulted when there is no pending certification.
            If Not mParticipant.Certification Is Nothing AndAlso mParticipant.Certification.IsPending Then
                ucboGender.Enabled = False
            ElseIf Not mParticipant.MidCertificationAssessment Is Nothing Then
                ' A valid assessment re-enables gender unless the WIC status locked it; an invalid
                ' one disables it.
                If mParticipant.MidCertificationAssessment.IsValid Then
                    ucboGender.Enabled = Not genderLocked
                Else
                    ucboGender.Enabled = False
                End If
            Else
                ucboGender.Enabled = Not genderLocked
            End If

            ' Applied last, so in state office or central administrative site mode gender is
            ' always read-only whatever the earlier rules decided.
            If ApplicationMode = ApplicationMode.amStateOffice Or ApplicationMode = ApplicationMode.amCentralAdministrativeSite Then
                ucboGender.Enabled = False
            End If
        Catch ex As Exception
            ' Errors are reported through the parent form's HandleException instead of
            ' propagating, which requires ParentForm to be of that form type.
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    Private Sub CheckHomeless()
        Try
            ' Does nothing when the checkbox is disabled, leaving the dependent fields as they
            ' are.
            If Me.chkHomeless.Enabled = True Then 'checks if the control is enabled after the setting of work rule
                If Me.chkHomeless.Checked Then
                    Me.uccDateVerify.Enabled = True
                    ' Stamps today's date, formatted as MM/dd/yyyy text, as the verification date
                    ' each time homeless is checked.
                    Me.uccDateVerify.Value = Format(DateTime.Now, "MM/dd/yyyy")

                    Me.cboFixedNighttimeLocation.Enabled = True

                    'Spec 4.2.1 says that when homeless is checked, uncheck and disable Proof of Residency.
                    With ucboResidencyProof
                        .BindingContext = New BindingContext
                        .Value = Nothing
                        .Enabled = False
                    End With
                Else
                    Me.uccDateVerify.Enabled = False
                    ' DBNull rather than Nothing clears the date value when homeless is unchecked.
                    Me.uccDateVerify.Value = DBNull.Value
                    Me.cboFixedNighttimeLocation.Text = ""
                    Me.cboFixedNighttimeLocation.Enabled = False
                    'Spec 4.2.2 indicates that enabling the homeless checkbox enables the Proof of Residency.
                    ucboResidencyProof.Enabled = True
                End If
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Infants and children get the IdentificationProofcode list; every other status gets
    ''' IdentificationProofOthercode. The list is sorted by SortValue and may be adjusted for
    ''' pending proof. After rebinding, the previous selection is restored if it is still visible.
    ''' </summary>
    Private Sub LoadIdProof()
        Dim ListItems As New LocalCache.DictionaryListItems
        Try
            If cboWICStatus.SelectedValue = Enums.WicStatusCode.Infant Or cboWICStatus.SelectedValue = Enums.WicStatusCode.Child Then
                ListItems = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.IdentificationProofcode, False, False)
            Else
                ListItems = LocalCache.Dictionary.GetList(LocalCache.Dictionary.DictionaryCategoryEnum.IdentificationProofOthercode, False, False)
            End If

            If ListItems.Count > 0 Then
                ListItems.Sort("SortValue", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                ' Pending ID proof is offered only when the certification limit with pending proof
                ' is positive and the business rule allows it. Otherwise the pending entry is
                ' removed from the list.
                If LocalCache.BusinessRules.GetCertLimitWithPendingIdProof() <= 0 OrElse Not LocalCache.BusinessRules.GetClnAllowPendingProofId() Then
                    'remove item Pending
                    For i As Integer = 0 To ListItems.Count - 1
                        ' Removes only the first "ZZ" entry; the Exit For also ends the loop
                        ' before the shifted indexes matter.
                        If ListItems.Item(i).ExternalID = "ZZ" Then
                            ListItems.RemoveAt(i)
                            Exit For
                        End If
                    Next
                    'Removed "Not Supplied" from ID Proof dropdown for CGS, see ccn 740
                    If Not mParticipant.Member.InvokedByCGS Then
                        ' The blank "X" entry is added only in this branch, at the top, so it
                        ' appears only when pending proof is not allowed and the member was not
                        ' invoked by CGS.
                        Dim ld As New LocalCache.DictionaryListItem
                        ld.Description = ""
                        ld.ExternalID = "X"
                        ListItems.Insert(0, ld)
                    End If
                End If

                With ucboIDProof
                    ' The current value is captured before rebinding, because assigning a new
                    ' DataSource and clearing SelectedRow loses it.
                    Dim currentSelectedValue As String = ""
                    If Not .Value Is Nothing Then
                        currentSelectedValue = .Value.ToString
                    End If

                    .BindingContext = New BindingContext
                    .DataSource = ListItems
                    .ValueMember = ExtIDCol
                    .DisplayMember = DescCol
                    .SelectedRow = Nothing
                    .HideInactiveRows()

                    ' Reselects the first visible row whose ExtIDCol matches the old value.
                    ' Example: if "ZZ" was selected and pending proof is now disallowed, that row
                    ' was removed, so nothing is selected.
                    If currentSelectedValue <> "" Then
                        Dim gridRowEnum As UltraWinGrid.RowEnumerator = .Rows.GetEnumerator
                        Dim tmpValue As String
                        Dim tmpRow As UltraWinGrid.UltraGridRow
                        While gridRowEnum.MoveNext
                            tmpRow = gridRowEnum.Current
                            tmpValue = tmpRow.Cells(ExtIDCol).Value.ToString
                            If tmpValue = currentSelectedValue AndAlso Not tmpRow.Hidden Then
                                .SelectedRow = tmpRow
                                Exit While
                            End If
                        End While
                    End If
                End With
            End If
        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            ListItems = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Loads the reason-not-present combo only when a participant is set. It passes the
    ''' certification's ReasonNotPresentCode as the value to select, or Nothing when there is no
    ''' certification.
    ''' </summary>
    Private Sub LoadReason()
        Dim reasonCode As Object = Nothing
        If Not mParticipant Is Nothing Then
            Try
                If Not mParticipant.Certification Is Nothing Then
                    'load the reason not present.
                    reasonCode = mParticipant.Certification.ReasonNotPresentCode
                End If

                ucboReasonNotPresent.Load(LocalCache.Dictionary.DictionaryCategoryEnum.GeneralReasonNotPresentcode, False, True, reasonCode)

            Catch ex As Exception
                CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
            Finally
                If Not reasonCode Is Nothing Then
                    reasonCode = Nothing
                End If
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reloads only when the state text differs from mResidenceState. The field is updated before
    ''' loading, so a failed load is not retried for the same state. Unlike LoadResidenceCounty, it
    ''' always filters by the text box, even when empty, and it reports errors to the parent form
    ''' instead of rethrowing.
    ''' </summary>
    Private Sub LoadCounty()
        If mResidenceState <> umeResidenceState.Text Then
            mResidenceState = umeResidenceState.Text

            Dim advSearchCounties As New WIC.Utilities.Counties
            Try
                RemoveHandler cboResidenceCounty.SelectedIndexChanged, AddressOf cboResidenceCounty_SelectedIndexChanged

                Dim localRefData As New WIC.LocalCache.LocalReferenceData
                Dim counties As New WIC.Utilities.Counties

                localRefData.GetData(LocalCache.LocalReferenceData.TableEnum.CountyList, Utilities.Mapping.CountyMapping.GetMappings, counties, Nothing, False)

                Dim advFilters As New DRALENIA.BPDS.DataAccess.Filters
                advFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateCode", DRALENIA.BPDS.DataAccess.OperatorType.[Equals], umeResidenceState.Text), DRALENIA.BPDS.DataAccess.ComparerType.And)

                advSearchCounties = counties.Search(advFilters)

                localRefData = Nothing
                advFilters = Nothing

                ' With no counties for the state, the county and city lists are unbound and
                ' county, city and ZIP are all disabled.
                If advSearchCounties.Count > 0 Then
                    advSearchCounties.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                    With cboResidenceCounty
                        .BindingContext = New BindingContext
                        .DataSource = advSearchCounties
                        .DisplayMember = "Name"
                        .ValueMember = "CountyCode"
                        .SelectedIndex = -1
                    End With

                    EnableCounty(True, False)
                Else
                    cboResidenceCounty.DataSource = Nothing
                    cboResidenceCity.DataSource = Nothing
                    EnableCounty(False, True)
                    EnableCity(False, True)
                    EnableZIP(False, True)
                End If


            Catch ex As Exception
                CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
            Finally
                AddHandler cboResidenceCounty.SelectedIndexChanged, AddressOf cboResidenceCounty_SelectedIndexChanged
                advSearchCounties = Nothing
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Loads the fixed-location list only on first use; later calls reuse the cached list.
    ''' </summary>
    Private Sub LoadFixedLocationListItems()
        LoadFixedLocationListItems(False)
    End Sub

    ''' <summary>
    ''' With reload set to True, the list is refetched from the participant service and the combo is
    ''' rebound. Otherwise nothing happens once mFixedLocationListItems exists.
    ''' </summary>
    Public Sub LoadFixedLocationListItems(ByVal reload As Boolean)
        If reload OrElse mFixedLocationListItems Is Nothing Then
            ' Assigned before the service call, so if the call throws, the field holds an empty
            ' collection and later non-reload calls skip loading.
            mFixedLocationListItems = New FixedLocationListItems
            Try
                mFixedLocationListItems = ServiceAgents.Instance.ParticipantServicesAgent.GetFixedLocationListItems

                ' An empty result leaves the combo's existing binding untouched.
                If mFixedLocationListItems.Count > 0 Then
                    mFixedLocationListItems.Sort(DescCol, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    With cboFixedNighttimeLocation
                        .BindingContext = New BindingContext
                        .DataSource = mFixedLocationListItems
                        .DisplayMember = DescCol
                        .ValueMember = "FixedLocationId"
                        .SelectedIndex = -1
                    End With
                End If
            Catch ex As Exception
                CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Loads the service sites for the member's AgencyId into the clinic combo. It then looks up
    ''' the member's ClinicId in that list to set mServiceSite and mAreaCode.
    ''' </summary>
    Private Sub LoadServiceSite()
        Dim advSearchServiceSites As New WIC.Utilities.ServiceSites
        Dim advServiceSite As New WIC.Utilities.ServiceSite

        Try
            RemoveHandler cboClinicAssigned.SelectedIndexChanged, AddressOf cboClinicAssigned_SelectedIndexChanged

            Dim localRefData As New WIC.LocalCache.LocalReferenceData
            Dim serviceSites As New WIC.Utilities.ServiceSites
            localRefData.GetData(LocalCache.LocalReferenceData.TableEnum.ServiceSiteList, Utilities.Mapping.ServiceSiteMapping.GetMappings, serviceSites, Nothing, False)

            Dim advFilters As New DRALENIA.BPDS.DataAccess.Filters
            advFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.[Equals], mParticipant.Member.AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.And)

            advSearchServiceSites = serviceSites.Search(advFilters)
            advSearchServiceSites.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

            localRefData = Nothing
            advFilters = Nothing

            If advSearchServiceSites.Count > 0 Then
                advSearchServiceSites.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                With cboClinicAssigned
                    ' The data source is cleared before Items.Clear, since WinForms does not allow
                    ' editing Items while a DataSource is set.
                    .DataSource = Nothing
                    .BindingContext = Nothing
                    .Items.Clear()
                    .BindingContext = New BindingContext
                    .DataSource = advSearchServiceSites
                    .DisplayMember = "Name"
                    .ValueMember = "ServiceSiteId"
                    .SelectedIndex = -1
                    .Refresh()
                End With

                'Fill the area code from the selected Service Site.
                Dim advSearchServiceSite As WIC.Utilities.ServiceSites
                advFilters = New DRALENIA.BPDS.DataAccess.Filters
                advFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("ServiceSiteId", DRALENIA.BPDS.DataAccess.OperatorType.[Equals], mParticipant.Member.ClinicId), DRALENIA.BPDS.DataAccess.ComparerType.And)
                advSearchServiceSite = advSearchServiceSites.Search(advFilters)
                ' If the member's clinic is not among the agency's sites, mServiceSite and
                ' mAreaCode keep their previous values.
                If advSearchServiceSite.Count > 0 Then
                    mServiceSite = advSearchServiceSite.Item(0)
                    mAreaCode = advSearchServiceSite.Item(0).Areacode
                End If
            End If

            AddHandler cboClinicAssigned.SelectedIndexChanged, AddressOf cboClinicAssigned_SelectedIndexChanged

        Catch ex As Exception
            CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
        Finally
            advSearchServiceSites = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Skips the service call when the agency and clinic match the last successful load. The cached
    ''' IDs are updated only after a load completes, so a failed call is retried next time.
    ''' </summary>
    Private Sub LoadStaffMember(ByVal clinicId As String)
        If Not mParticipant.Member.AgencyId & clinicId = mCurrentAgencyId & mCurrentClinicId Then
            Dim staffMembers As New WIC.Utilities.StaffMembers
            Try
                staffMembers = ServiceAgents.Instance.SystemServicesAgent().GetClinicStaffMembers(mParticipant.Member.AgencyId, clinicId)
                staffMembers.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                ' An empty staff list disables cboResource but leaves its previous data source
                ' bound.
                If staffMembers.Count > 0 Then
                    With cboResource
                        .BindingContext = New BindingContext
                        .DataSource = staffMembers
                        .DisplayMember = "Name"
                        .ValueMember = "UserProfileId"
                        .SelectedIndex = -1
                    End With
                Else
                    cboResource.Enabled = False
                End If
                mCurrentAgencyId = mParticipant.Member.AgencyId
                mCurrentClinicId = clinicId
            Catch ex As Exception
                CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
            Finally
                staffMembers = Nothing
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Reloads cities only when the selected county differs from mCurrentResidenceCounty. With no
    ''' county selected, no search runs and the empty collection disables the city combo.
    ''' </summary>
    Private Sub LoadLocalMunicipality()
        If mCurrentResidenceCounty <> cboResidenceCounty.SelectedValue Then
            Dim localMunicipalities As New WIC.Utilities.LocalMunicipalities
            Dim advSearchLocalMunicipalities As New WIC.Utilities.LocalMunicipalities
            Dim localRefData As New WIC.LocalCache.LocalReferenceData
            Dim advFilters As New DRALENIA.BPDS.DataAccess.Filters

            Try
                ' The full municipality table is read into advSearchLocalMunicipalities and then
                ' narrowed by CountyCode into localMunicipalities.
                localRefData.GetData(LocalCache.LocalReferenceData.TableEnum.LocalMunicipalityList, Utilities.Mapping.LocalMunicipalityMapping.GetMappings, advSearchLocalMunicipalities, Nothing, False)

                If CStr(cboResidenceCounty.SelectedValue) IsNot Nothing Then
                    advFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("CountyCode", DRALENIA.BPDS.DataAccess.OperatorType.[Equals], CStr(cboResidenceCounty.SelectedValue)), DRALENIA.BPDS.DataAccess.ComparerType.And)
                    localMunicipalities = advSearchLocalMunicipalities.Search(advFilters)
                End If

                localRefData = Nothing
                advFilters = Nothing

                If localMunicipalities.Count > 0 Then
                    localMunicipalities.Sort("Name", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                    With cboResidenceCity
                        .BindingContext = New BindingContext
                        .DataSource = localMunicipalities
                        .DisplayMember = "Name"
                        .ValueMember = "LocalMunicipalityId"
                        .SelectedIndex = -1
                    End With

                    EnableCity(True, False)
                Else
                    EnableCity(False, True)
                End If

                ' Recorded only after a successful load; an exception leaves the old county, so
                ' the next call tries again.
                mCurrentResidenceCounty = CStr(cboResidenceCounty.SelectedValue)

            Catch ex As Exception
                CType(ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, ParentForm.Text)
            Finally
                localMunicipalities = Nothing
            End Try
        End If
    End Sub

#End Region

#Region " W I N   F O R M S   D E S I G N E R "

#End Region

End Class
