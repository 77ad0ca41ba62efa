' Runs the void of a compliance buy and fills this form's lookups: participants, investigators,
' agencies and clinics, distribution items and packages. The Populate methods may run while the
' loading screen waits; each adds one to mCompletedThreads when IsLoading is False, and
' PopulateLoadingScreen polls that counter against mThreads until the loads finish. Voiding
' reloads the compliance buy from the vendor service, and when it has a household it sends an EBT
' void before VoidComplianceBuy is called. Verify collects every data-entry problem into one rule
' list and throws them together as a single FormVerificationException.
Imports WIC.Participant
Imports WIC.FoodInstruments
Imports WIC.Common.Enums
Imports WIC.Common
Imports System.Threading
Imports WIC.Windows.FoodInstruments
Imports WIC.Security
Imports WIC.[Shared].Security

Partial Public Class frmComplianceBuyManagement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Handles"

    Private Sub btnVoid_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVoid.Click
        ' The wait cursor is restored in Finally, so it resets even when the void throws or
        ' permission is missing.
        Cursor = Cursors.WaitCursor
        Try
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.Vendors) Then
                If MsgBox(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.VoidCB), MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.Yes Then
                    Dim thisTranslator As New DRALENIA.BPDS.DataAccess.Translator
                    ' Refreshes mComplianceBuy from the service before voiding, so the household,
                    ' dates and StateWicId used below are the stored values and not whatever the
                    ' form last held.
                    thisTranslator.fromXML(WIC.ServiceAgents.ServiceInstance.VendorServices.GetComplianceBuy(mComplianceBuy.ComplianceBuyId), mComplianceBuy)
                    Dim sClinicId As String = ApplicationManager.CurrentStaffMember.Location.ClinicId
                    Dim sAgencyId As String = ApplicationManager.CurrentStaffMember.Location.AgencyId
                    ''----------------------------------------------------------------------------------------------
                    '''  Deactivate Check
                    '''-----------------------------------------------------------------------------------------------

                    If mComplianceBuy.HouseHoldID.Length > 0 Then
                        Dim oCheckProcess As New CheckProcess(sClinicId, sAgencyId)
                        Dim dsJPMscript As New WIC.Participant.dsQUALATIAScriptItem
                        Dim oIssuanceCode As WIC.Common.Utilities.EBTIssuanceReturnCode
                        Dim dtQUALATIAScript As DataTable = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetEBTComplianceBuyData(mComplianceBuy.StateWicId)

                        ' Rows are copied by ItemArray, so the service table's column order must
                        ' match the ScriptItems table column for column.
                        For Each drQUALATIAEntry As DataRow In dtQUALATIAScript.Rows
                            dsJPMscript.ScriptItems.Rows.Add(drQUALATIAEntry.ItemArray)
                        Next

                        ' The same script goes into a different argument slot depending on the
                        ' date. If FirstDateToUse is after today it is passed fourth and an empty
                        ' dataset third; otherwise it is passed third and the empty one fourth.
                        If mComplianceBuy.FirstDateToUse > Today Then
                            oIssuanceCode = oCheckProcess.SendEBTVoid("0", mComplianceBuy.HouseHoldID, _
                                                                New WIC.Participant.dsQUALATIAScriptItem, dsJPMscript, _
                                                                mComplianceBuy.StateWicId, "", False, False, 3, False)
                        Else
                            oIssuanceCode = oCheckProcess.SendEBTVoid("0", mComplianceBuy.HouseHoldID, _
                                                                dsJPMscript, New WIC.Participant.dsQUALATIAScriptItem, _
                                                                mComplianceBuy.StateWicId, "", False, False, 3, False)
                        End If

                        ' The local void runs only on NoError. A data error or any unknown code
                        ' throws, leaving the record unvoided. RequiresNoOtherAction skips the
                        ' local void without raising an error.
                        Select Case oIssuanceCode
                            Case WIC.Common.Utilities.EBTIssuanceReturnCode.NoError
                                Call VoidComplianceBuy()

                            Case WIC.Common.Utilities.EBTIssuanceReturnCode.QUALATIADataError
                                Throw New System.Exception("A data error was encountered with the following details: " & oCheckProcess.QualatiaErrorCode)

                            Case WIC.Common.Utilities.EBTIssuanceReturnCode.RequiresNoOtherAction
                                Exit Select

                            Case Else
                                'fail
                                Throw New System.Exception("Unexpected return code from EBT void process: " & oIssuanceCode.ToString)
                        End Select


                    Else
                        Call VoidComplianceBuy()
                    End If
                End If

                ' This runs whether or not the user confirmed. The selection is cleared first, so
                ' setting the same StateWicId again is a change of selection for the combo box.
                cboParticipant.SelectedIndex = -1
                cboParticipant.SelectedValue = mComplianceBuy.StateWicId
            Else
                MsgBox(ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.MissingPermission), MsgBoxStyle.Exclamation, Me.Text)
            End If

        Catch ex As System.Exception
            HandleException(ex, Me.Text)
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub DataGridView_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvCheck1.DataError, dgvCheck2.DataError, dgvCheck3.DataError
        ' Setting Cancel keeps the grid from raising its own error dialog; the error is reported
        ' through the form's handler instead.
        e.Cancel = True
        Me.HandleException(e.Exception, Me.Text)
    End Sub

    Private Sub DataGridView_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles dgvCheck1.EditingControlShowing, dgvCheck2.EditingControlShowing, dgvCheck3.EditingControlShowing
        ' Editing controls are reused between cells, so the handler is removed before any add.
        ' Without this, a control would gain another KeyPress subscription each time editing
        ' starts.
        RemoveHandler e.Control.KeyPress, AddressOf EditingControl_KeyPress
        ' The column index from colCheck1Quantity is applied to all three grids, so their quantity
        ' columns must sit at the same position.
        If sender.CurrentCell.ColumnIndex = colCheck1Quantity.Index AndAlso TypeOf e.Control Is TextBox Then
            AddHandler CType(e.Control, TextBox).KeyPress, AddressOf EditingControl_KeyPress
        ElseIf TypeOf e.Control Is ComboBox Then
            ' A combo editor is reused between cells, so a cell with no value would otherwise show
            ' the last selection; clearing the index shows it as empty.
            If sender.CurrentCell.Value Is Nothing Then
                CType(e.Control, ComboBox).SelectedIndex = -1
            End If
        End If
    End Sub

    Private Sub DataGridView_RowsRemoved(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowsRemovedEventArgs) Handles dgvCheck1.RowsRemoved, dgvCheck2.RowsRemoved, dgvCheck3.RowsRemoved
        ' Removing the blank new row itself does not change the limit.
        If e.RowIndex = sender.NewRowIndex Then Return
        ' With adding disabled there is no blank row, so RowCount counts item rows only. Deleting
        ' the seventh of seven leaves 6, which re-enables adding. The limit is seven items per
        ' benefit.
        If sender.RowCount >= 7 Then
            sender.AllowUserToAddRows = False
        Else
            sender.AllowUserToAddRows = True
        End If
    End Sub

    Private Sub DataGridView_UserAddedRow(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles dgvCheck1.UserAddedRow, dgvCheck2.UserAddedRow, dgvCheck3.UserAddedRow
        ' RowCount here includes the blank new row, so 8 means seven item rows. Adding the seventh
        ' item turns adding off.
        If sender.RowCount >= 8 Then
            sender.AllowUserToAddRows = False
        Else
            sender.AllowUserToAddRows = True
        End If
    End Sub

#End Region

#Region "Private Methods"

    ''' <summary>
    ''' Blocks the form until the background loads report in, then unlocks it and resets the load
    ''' counters for the next run.
    ''' </summary>
    Private Sub PopulateLoadingScreen()

        Dim index As Integer = 0
        For Each ctrl As Control In Controls
            If ctrl.Name <> pnlLoading.Name Then
                ctrl.Enabled = False
                ' Storing each control's name in Tag gives Verify a target for its rules, which
                ' pass cboParticipant.Tag and similar values. Only one level of child controls is
                ' tagged.
                ctrl.Tag = ctrl.Name
                If ctrl.HasChildren Then
                    For Each oCtrl As Control In ctrl.Controls
                        oCtrl.Tag = oCtrl.Name
                    Next
                End If
            End If
        Next

        ' Completion is reached when mCompletedThreads equals mThreads.Count - 1. With four
        ' entries in mThreads, the loop ends after three Populate calls have counted themselves.
        Do While mCompletedThreads <> mThreads.Count - 1

            ' index cycles 1, 2, 3, 0, so the label shows "Loading .", "..", "...", then "Loading
            ' " every 500 ms.
            If index >= 3 Then
                index = 0
            Else
                index += 1
            End If
            lblLoading.Text = "Loading " & StrDup(index, ".")
            Thread.Sleep(500)

        Loop

        For Each ctrl As Control In Controls
            If ctrl.Name <> pnlLoading.Name Then
                ctrl.Enabled = True
            End If
        Next

        ' Both counters and the thread list are cleared, so the next load starts counting from
        ' zero.
        mCompletedThreads = 0
        mReturnedComplianceBuyFIId = 0
        mThreads.Clear()

    End Sub


    Private Sub PopulateParticipants()

        ' The participant source depends on the ComplianceBuyEBT rule. In EBT mode the list gets a
        ' "Create New Participant" entry at index 0 with StateWicId 0.
        If WIC.LocalCache.BusinessRules.ComplianceBuyEBT = False Then
            mParticipantsDT = WIC.ServiceAgents.ServiceInstance.VendorServices.GetComplianceBuyParticipants
            cboParticipant.DataSource = mParticipantsDT
            cboParticipant.SelectedIndex = -1
            If Not IsLoading Then mCompletedThreads += 1
        Else
            mParticipantsDT = WIC.ServiceAgents.ServiceInstance.VendorServices.GetEBTComplianceBuyParticipants
            Dim row As DataRow = mParticipantsDT.NewRow
            row.Item("Name") = "Create New Participant"
            row.Item("StateWicId") = 0
            row.Item("InUse") = 0
            ' Verify treats index 0 as no participant in EBT mode, so this placeholder row must
            ' stay first.
            mParticipantsDT.Rows.InsertAt(row, 0)
            cboParticipant.DataSource = mParticipantsDT
            If Not IsLoading Then mCompletedThreads += 1
        End If

    End Sub

    ''' <summary>
    ''' Copies a compliance-buy participant into mParticipant.Member, creating the participant and
    ''' member if absent. It fills the gender and breastfeeding values needed for the participant's
    ''' WIC status.
    ''' </summary>
    Private Sub LoadParticipant(ByVal CBParticipant As WIC.Vendor.ComplianceBuyParticipant)
        If IsNothing(mParticipant) Then
            mParticipant = New WIC.Participant.Participant
        End If
        If IsNothing(mParticipant.Member) Then
            mParticipant.Member = New WIC.Participant.Member
        End If

        With CBParticipant
            With mParticipant.Member
                .StateWicId = CBParticipant.StateWicId
                .FirstName = CBParticipant.FirstName
                .LastName = CBParticipant.LastName
                .DateOfBirth = CBParticipant.DateOfBirth
                .WicStatusCode = CBParticipant.WicStatusCode

                If Not .WicStatusCode = WIC.Common.Enums.WicStatusCode.Infant And Not .WicStatusCode = WIC.Common.Enums.WicStatusCode.Child Then    ' if infant or child describes ANC - fake it
                    .GenderCode = "F"
                    If .WicStatusCode = WIC.Common.Enums.WicStatusCode.BreastFeeding Then    ' if BF fake AmountBreastfedCode it is  required
                        Dim infant As New WIC.Participant.PostPartumInfant
                        infant.AmountBreastfeedingCode = "1"
                        ' The infant is appended to any existing collection, so each call for a
                        ' breastfeeding participant adds another entry.
                        If mParticipant.PostPartumInfants Is Nothing Then mParticipant.PostPartumInfants = New WIC.Participant.PostPartumInfants
                        mParticipant.PostPartumInfants.Add(infant)
                    End If
                End If
            End With
            ' The participant-level StateWicId is kept equal to the member's.
            mParticipant.StateWicId = mParticipant.Member.StateWicId
        End With
    End Sub

    Private Sub PopulateInvestigators()
        mInvestigatorsDT = WIC.ServiceAgents.ServiceInstance.VendorServices.GetComplianceBuyInvestigators
        cboInvestigator.DataSource = mInvestigatorsDT
        cboInvestigator.SelectedIndex = -1
        If Not IsLoading Then mCompletedThreads += 1
    End Sub

    ''' <summary>
    ''' Looks up one service site by ID in local reference data. It returns the first match, or a
    ''' new empty ServiceSite when nothing matches or the lookup fails after the error is reported.
    ''' </summary>
    Private Function GetServiceSiteByClinicID(ByVal clinicId As String) As WIC.Utilities.ServiceSite

        Dim lrd As New WIC.LocalCache.LocalReferenceData
        Dim serviceSites As New WIC.Utilities.ServiceSites
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        Dim userApplicationMgr As New WIC.[Shared].Security.ApplicationManager
        Dim serviceSite As New WIC.Utilities.ServiceSite

        Try
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ServiceSiteId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, clinicId), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            lrd.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, serviceSites, filters, False)
            If serviceSites.Count > 0 Then serviceSite = serviceSites(0)
            lrd = Nothing
            serviceSites = Nothing

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

        Return serviceSite

    End Function

    Private Sub PopulateAgenciesClinics()
        Dim serviceSitesByAgency As WIC.Utilities.ServiceSites
        Dim filters As New DRALENIA.BPDS.DataAccess.Filters
        ' Only sites using the active delivery system are loaded: the check flag when EBT is off,
        ' the EBT flag when it is on.
        If WIC.LocalCache.BusinessRules.ComplianceBuyEBT = False Then
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FOODDELIVERYSYSTEMCHECK", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "Y"), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            mLocalRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, mServiceSites, filters, False)
        Else
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("FOODDELIVERYSYSTEMEBT", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "Y"), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            mLocalRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ServiceSites, WIC.Utilities.Mapping.ServiceSiteMapping.GetMappings, mServiceSites, filters, False)
        End If

        '***************************
        'populate clinics
        '***************************
        If mServiceSites.Count > 0 Then
            For Each serviceSites As WIC.Utilities.ServiceSite In mServiceSites
                ' Display names become "ID - Name", for example site 012 named Main shows as "012
                ' - Main". The change is made on the objects in mServiceSites.
                serviceSites.Name = serviceSites.ServiceSiteId & " - " & serviceSites.Name
            Next

            With cboClinic
                .ValueMember = "ServiceSiteId"
                .DisplayMember = "Name"
            End With
        End If

        cboClinic.SelectedIndex = -1
        ' One Filters object is reused throughout, so it is cleared after each query to keep
        ' conditions from carrying over.
        filters.Clear()

        '***************************
        'populate agencies
        '***************************

        Dim allAgencies As New WIC.Utilities.Agencies
        Dim agencies As New WIC.Utilities.Agencies
        filters.Add(New DRALENIA.BPDS.DataAccess.Filter("HiddenAgency", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "N"), DRALENIA.BPDS.DataAccess.ComparerType.And_)
        mLocalRefData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.Agencies, WIC.Utilities.Mapping.AgencyMapping.GetMappings, allAgencies, filters, False)
        allAgencies.Sort("AgencyId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
        filters.Clear()

        ' Only non-hidden agencies that own at least one loaded site are offered. An agency whose
        ' clinics were all filtered out above is dropped, so the clinic load must come first.
        If allAgencies.Count > 0 Then
            For i As Integer = 0 To allAgencies.Count - 1
                serviceSitesByAgency = New WIC.Utilities.ServiceSites
                filters.Add(New DRALENIA.BPDS.DataAccess.Filter("AgencyId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, allAgencies.Item(i).AgencyId), DRALENIA.BPDS.DataAccess.ComparerType.And_)
                ' Search works on the in-memory mServiceSites, not the local store, using the
                ' single AgencyId filter built for this agency.
                serviceSitesByAgency = CType(mServiceSites.Search(filters), WIC.Utilities.ServiceSites)
                serviceSitesByAgency.Sort("ServiceSiteId", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)
                If serviceSitesByAgency.Count > 0 Then
                    allAgencies.Item(i).Name = allAgencies.Item(i).AgencyId & " - " & allAgencies.Item(i).Name
                    agencies.Add(allAgencies.Item(i))
                End If
                filters.Clear()
            Next
        End If

        With cboAgency
            .ValueMember = "AgencyId"
            .DisplayMember = "Name"
            .DataSource = agencies
        End With

        cboAgency.SelectedIndex = -1
        filters.Clear()

        If Not IsLoading Then mCompletedThreads += 1
    End Sub

    Private Sub PopulateDistributionItems()

        ' The same active-items table feeds the item column of all three benefit grids, so each
        ' grid offers the same choices.
        mItems = WIC.ServiceAgents.ServiceInstance.FoodInstrumentServices.GetActiveFoodDistributionItems
        colCheck1Items.DataSource = mItems
        colCheck1Items.DisplayMember = "DESCRIPTION"
        colCheck1Items.ValueMember = "DISTRIBUTIONITEMID"

        colCheck2Items.DataSource = mItems
        colCheck2Items.DisplayMember = "DESCRIPTION"
        colCheck2Items.ValueMember = "DISTRIBUTIONITEMID"

        colCheck3Items.DataSource = mItems
        colCheck3Items.DisplayMember = "DESCRIPTION"
        colCheck3Items.ValueMember = "DISTRIBUTIONITEMID"

        If Not IsLoading Then mCompletedThreads += 1

    End Sub

    Public Sub PopulatePackages()
        mPackages = WIC.ServiceAgents.ServiceInstance.VendorServices.GetComplianceBuyPackages

        With cboPackage
            ' Only the first table of the returned dataset is bound.
            .DataSource = mPackages.Tables(0)
            .SelectedIndex = -1
        End With
        If Not IsLoading Then mCompletedThreads += 1
    End Sub

    ''' <summary>
    ''' Checks required selections, the first-date-to-use value and the grids, collecting every
    ''' problem first. Any problems, including an exception message, are thrown together; otherwise
    ''' the error halo is cleared.
    ''' </summary>
    Private Sub Verify()

        Dim localRules As New DRALENIA.BPDS.Rules()

        Try

            ' This is the index that means no participant chosen. It is -1 normally and 0 in EBT
            ' mode, where index 0 is the "Create New Participant" row added by
            ' PopulateParticipants.
            Dim EBTdisabled = -1
            If WIC.LocalCache.BusinessRules.ComplianceBuyEBT Then
                EBTdisabled = 0
            End If

            If cboParticipant.SelectedIndex = EBTdisabled Then
                localRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.DataEntry, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredDropDownField).Replace("{Control Label}", grpParticipant.Text), "", cboParticipant.Tag)
            End If

            If cboAgency.SelectedIndex = -1 Then
                localRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.DataEntry, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredDropDownField).Replace("{Control Label}", lblAgency.Text), "", cboAgency.Tag)
            End If

            If cboClinic.SelectedIndex = -1 Then
                localRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.DataEntry, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredDropDownField).Replace("{Control Label}", lblClinic.Text), "", cboClinic.Tag)
            End If

            If Not WIC.Common.Utilities.IsDate(uccFDTU.Value) Then
                localRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.DataEntry, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.InvalidDate).Replace("{Control Label}", lblFDTU.Text), "", uccFDTU.Tag)
            End If

            If cboInvestigator.SelectedIndex = -1 Then
                localRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.DataEntry, ResourceManager.EditStrings(ResourceManager.EditErrorMessagesTypeEnum.RequiredDropDownField).Replace("{Control Label}", grpInvestigator.Text), "", cboInvestigator.Tag)
            End If

            ' A count of 1 means the grid holds only the blank new row, so the first benefit has
            ' no items. The other grids are left to VerifyGrids.
            If dgvCheck1.RowCount = 1 Then
                localRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.DataEntry, grpBenefit1.Text & " must include at least one item.", "", dgvCheck1.Tag)
            End If

            VerifyGrids(localRules)

        Catch ex As Exception
            ' An unexpected error becomes one more rule, so the caller still receives a
            ' FormVerificationException.
            localRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.DataEntry, ex.Message, "", "")
        Finally
            If localRules.Count > 0 Then
                Throw New DRALENIA.BPDS.FormVerificationException(localRules)
            Else
                ClearHalo()
            End If
            localRules = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' A count of 0 or 1 gives the quantity column's own header; 2 or more gives "Quantities".
    ''' </summary>
    Private Function QtyHeader(ByVal Count As Integer) As String
        Select Case Count
            Case 0, 1
                Return colCheck1Quantity.HeaderText
            Case Else
                Return "Quantities"
        End Select
    End Function

    Private Function ItemHeader(ByVal Count As Integer) As String
        ' The plural is a plain "s" suffix, added only when the count is above 1.
        Return colCheck1Items.HeaderText & If(Count > 1, "s", "")
    End Function

    ''' <summary>
    ''' Maps a benefit grid to its group box caption and throws for any grid other than the three
    ''' benefit grids.
    ''' </summary>
    Private Function BenefitHeader(ByVal dgv As DataGridView) As String
        If dgv Is dgvCheck1 Then
            Return grpBenefit1.Text
        ElseIf dgv Is dgvCheck2 Then
            Return grpBenefit2.Text
        ElseIf dgv Is dgvCheck3 Then
            Return grpBenefit3.Text
        Else
            Throw New ArgumentException("Unable to determine header for data grid " & dgv.Name)
        End If
    End Function

#End Region

End Class
