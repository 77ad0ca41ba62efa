' Runs the compliance buy management form's startup and its main buttons. On load it sets the icon
' and help, defaults to one month and formats the three check grids. It then fills the
' participant, investigator, agency/clinic, distribution item and package lists. When an existing
' compliance buy id is set, those loads run in order on the UI thread and the buy is loaded last;
' otherwise each load runs on its own thread, tracked in the shared mThreads list. The print
' button verifies input, builds a food instrument set and a compliance buy from the selected
' agency, clinic and participant, and either opens paper check printing or issues benefits through
' the EBT path. The participant, investigator and package buttons open modal maintenance dialogs
' and, after OK, reload the affected list.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security
Imports Wic.Participant
Imports Wic.FoodInstruments
Imports Wic.Common
Imports Wic.Reporting
Imports Wic.Windows.Reporting
Imports System.Threading
Imports DRALENIA.BPDS
Imports Wic.Windows.FoodInstruments
Imports Wic.Vendor
Imports DRALENIA.BPDS.DataAccess.Translator
Imports Wic.Windows.Common
Imports Wic.Windows.Participant
Imports Wic.LocalCache
Imports Wic.[Shared].Security
Imports Wic.Security

Partial Public Class frmComplianceBuyManagement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "Private Methods"

    Private Sub frmComplianceBuyManagement_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' Turning off cross-thread checks lets the Populate methods started on background
            ' threads below touch controls without WinForms raising InvalidOperationException.
            Control.CheckForIllegalCrossThreadCalls = False
            Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.ComplianceBuy)

            ' The help file path is the application base directory plus the WIC help path, so F1
            ' on this form opens topic id 22800 in that file.
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory & HelpIntegration.GetHelpPath(HelpIntegration.MainExecutableEnum.WIC, HelpIntegration.MainExecutableModeEnum.Help)
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "22800")

            ' Enable default month
            Me.uccFDTU.Value = Today
            ' One month is the default; the print handler maps rb1Month, rb2Month and rb3Month to
            ' 1, 2 and 3 months.
            Me.rb1Month.Checked = True

            ' The void button starts both disabled and hidden.
            btnVoid.Enabled = False
            btnVoid.Visible = False

            'update button name
            If BusinessRules.ComplianceBuyEBT Then
                ' In EBT mode this button sends benefits instead of printing checks; the ampersand
                ' makes S the Alt access key.
                btnPrint.Text = "&Send EBT"
            End If

            ' Set up distribution grids
            With colCheck1Quantity
                ' The quantity column is right-aligned and typed as Double so reporting gets
                ' numeric values; cells are formatted with QtyFormat, and null cells show as
                ' blank.
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ValueType = GetType(Double) 'Set type for reporting data
                .DefaultCellStyle.Format = QtyFormat
                .DefaultCellStyle.NullValue = String.Empty
            End With

            ' The same settings are applied to the second check grid; keep these three blocks in
            ' step.
            With colCheck2Quantity
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ValueType = GetType(Double) 'Set type for reporting data
                .DefaultCellStyle.Format = QtyFormat
                .DefaultCellStyle.NullValue = String.Empty
            End With

            ' The same settings are applied to the third check grid.
            With colCheck3Quantity
                .HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .ValueType = GetType(Double) 'Set type for reporting data
                .DefaultCellStyle.Format = QtyFormat
                .DefaultCellStyle.NullValue = String.Empty
            End With


            ' A positive id means a previously returned compliance buy is being reopened. The
            ' lists are filled synchronously so they are populated before
            ' LoadReturnedComplianceBuy runs, and IsLoading stays True for the whole sequence.
            If mReturnedComplianceBuyFIId > 0 Then
                'Do not try to populate the package info. It will be populated in the LoadReturnedComplianceBuy()

                'Compliance Buy is being loaded for adjusting.
                IsLoading = True
                PopulateParticipants()
                PopulateInvestigators()
                PopulateAgenciesClinics()
                PopulateDistributionItems()
                PopulatePackages() 'Only add the Selection choice to the Package list
                LoadReturnedComplianceBuy(mReturnedComplianceBuyFIId)
                IsLoading = False
            Else
                ' With no returned buy, a loading-screen thread and one thread per list are queued
                ' in mThreads and started. Load returns without waiting for them, so the lists
                ' fill after the form is shown.
                mThreads.Add(New Thread(AddressOf PopulateLoadingScreen))
                mThreads.Add(New Thread(AddressOf PopulateParticipants))
                mThreads.Add(New Thread(AddressOf PopulateInvestigators))
                mThreads.Add(New Thread(AddressOf PopulateAgenciesClinics))
                mThreads.Add(New Thread(AddressOf PopulateDistributionItems))
                mThreads.Add(New Thread(AddressOf PopulatePackages))

                For Each ThisThread As Thread In mThreads
                    ThisThread.Start()
                Next
            End If

        Catch ex As Exception
            ' On failure, each thread still alive is aborted, and any error from the abort is
            ' ignored, before the original exception is reported.
            For Each ThisThread As Thread In mThreads
                If (ThisThread.IsAlive) Then
                    Try
                        ThisThread.Abort()
                    Catch tae As Exception

                    End Try
                End If
            Next
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' DialogResult is set to Cancel before the form is disposed, so a caller using ShowDialog
        ' sees Cancel.
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Dispose()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            ' Grid painting stays suspended for the whole handler; the Finally block resumes it
            ' and restores the cursor even when Verify or a later step throws.
            SuspendGridPaint()
            ' Verify runs before anything is built, so an exception from it skips all construction
            ' and goes to HandleException.
            Verify()

            Dim selectedAgency As String
            Dim selectedClinic As String
            Dim selectedParticipant As String

            RemoveHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedValueChanged
            ' The agency, and below it the participant, is read while its change handler is
            ' detached, and the handler is reattached right after.
            selectedAgency = CStr(Me.cboAgency.SelectedValue)
            AddHandler cboAgency.SelectedIndexChanged, AddressOf cboAgency_SelectedValueChanged

            RemoveHandler cboParticipant.SelectedIndexChanged, AddressOf cboParticipant_SelectedValueChanged
            selectedParticipant = CStr(Me.cboParticipant.SelectedValue)
            AddHandler cboParticipant.SelectedIndexChanged, AddressOf cboParticipant_SelectedValueChanged

            selectedClinic = CStr(Me.cboClinic.SelectedValue)

            Dim selectedFoodInstrumentSet As New FoodInstrumentSet()

            ' The FoodInstrumentSet created above is replaced by the one built from the three
            ' selected values.
            selectedFoodInstrumentSet = ConstructFoodInstrumentSet(selectedAgency, selectedClinic, selectedParticipant)

            ' The compliance buy is built from the instrument set, and the two are passed together
            ' to either the printing form or the EBT process.
            Dim newComplianceBuy As ComplianceBuy = ConstructCompliancebuy(selectedFoodInstrumentSet)

            'Print Checks
            If Not BusinessRules.ComplianceBuyEBT Then
                'Paper checks are being printed
                Dim printComplianceBuyForm As New frmComplianceBuyPrinting
                printComplianceBuyForm.ComplianceBuy = newComplianceBuy
                printComplianceBuyForm.FoodInstrumentSet = selectedFoodInstrumentSet

                ' Select Case True takes the first checked month option; if none is checked,
                ' NumberOfMonths is not assigned here.
                Select Case True
                    Case Me.rb1Month.Checked
                        printComplianceBuyForm.NumberOfMonths = 1
                    Case Me.rb2Month.Checked
                        printComplianceBuyForm.NumberOfMonths = 2
                    Case Me.rb3Month.Checked
                        printComplianceBuyForm.NumberOfMonths = 3

                End Select

                ' The printing dialog is modal and is disposed once it closes.
                printComplianceBuyForm.ShowDialog()
                printComplianceBuyForm.Dispose()
            Else
                'EBT Only, print EBT cards, not checks

                Dim ebtCheckProcess As WIC.Windows.FoodInstruments.CheckProcess = New WIC.Windows.FoodInstruments.CheckProcess(selectedFoodInstrumentSet.ServiceSiteId, selectedFoodInstrumentSet.AgencyID)
                ' The EBT check process is created for the set's service site and agency, and its
                ' issuance type is looked up from the same two values.
                ebtCheckProcess.IssuanceType = ebtCheckProcess.GetIssuanceTypeFromServiceSite(selectedFoodInstrumentSet.AgencyID, selectedFoodInstrumentSet.ServiceSiteId)

                Dim selectedFoodInstrumentSets As New FoodInstrumentSets
                ' The participant table is filtered to the row whose StateWicID equals the label
                ' text; for example, label 123 gives the filter "StateWicID = 123". That row's
                ' WicStatus is copied onto the set, and if no row matches, Item(0) throws and the
                ' catch reports it.
                mParticipantsDT.DefaultView.RowFilter = "StateWicID = " & lblStateWICID.Text

                selectedFoodInstrumentSet.WicStatusCode = CType(mParticipantsDT.DefaultView.Item(0).Item("WicStatus"), String)
                selectedFoodInstrumentSets.Add(selectedFoodInstrumentSet)

                For Each currentFoodInstrument As FoodInstrument In selectedFoodInstrumentSet.FoodInstruments
                    ' Every instrument in the set is stamped with the delivery system code taken
                    ' from the check process.
                    currentFoodInstrument.DeliverySystemType = ebtCheckProcess.GetIssuanceTypeCode()
                Next

                Dim originalfoodInstrumentIssuance As New FoodInstrumentIssuance
                Dim issuanceList As New FoodInstrumentIssuanceList

                If selectedFoodInstrumentSets.Count > 0 Then
                    ' If no month option is checked, numberOfMonths stays at its default of 0 when
                    ' passed to PrintComplianceBuyChecks.
                    Dim numberOfMonths As Integer
                    'Call check Generation Function
                    Select Case True
                        Case Me.rb1Month.Checked
                            numberOfMonths = 1
                        Case Me.rb2Month.Checked
                            numberOfMonths = 2
                        Case Me.rb3Month.Checked
                            numberOfMonths = 3
                    End Select

                    ' The returned issuance list decides below whether the EBT issuance dialog is
                    ' shown.
                    issuanceList = ebtCheckProcess.PrintComplianceBuyChecks(
                        newComplianceBuy,
                        selectedFoodInstrumentSet,
                        numberOfMonths,
                        1) '1 check per month; for checks this number will be the quantity of checks

                End If


                ' sendEbtToSpirit becomes True only when the issuance dialog returns IssueEBT. Any
                ' other return code, or a Nothing or empty issuance list, leaves it False.
                Dim sendEbtToSpirit As Boolean = False
                If Not (issuanceList Is Nothing) AndAlso issuanceList.Count > 0 Then

                    Dim ebtIssuanceForm As New frmEBTIssuance
                    ebtIssuanceForm.IsComplianceBuy = True
                    ebtIssuanceForm.EBTIssuanceMode = WIC.Common.Utilities.EBTBenefitMessageMode.ComplianceBuy
                    ebtIssuanceForm.ComplianceBuy = newComplianceBuy
                    ebtIssuanceForm.OrginalFIIssuanceList = issuanceList
                    Dim returnCode As DialogResult = ebtIssuanceForm.ShowDialog()

                    Select Case ebtIssuanceForm.SendReturnCode
                        Case WIC.Common.Utilities.EBTIssuanceReturnCode.IssueEBT
                            sendEbtToSpirit = True
                        Case WIC.Common.Utilities.EBTIssuanceReturnCode.ReturnCode
                    End Select

                End If

                ' isUpdatingData is True while the participant table is reloaded and rebound to
                ' the combo box.
                isUpdatingData = True
                PopulateParticipants()
                cboParticipant.DataSource = mParticipantsDT
                cboParticipant.Refresh()
                isUpdatingData = False

                'Now Enable all the other controls for the next cycle.
                If sendEbtToSpirit Then
                    ' After a send, the same participant is selected again by StateWicID and the
                    ' management controls are disabled. Otherwise they are re-enabled for the next
                    ' compliance buy.
                    Me.cboParticipant.SelectedValue = lblStateWICID.Text
                    DisableComplianceBuyManagement()
                Else
                    EnableComplianceBuyManagement()
                End If

            End If 'End of EBT Side

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ResumeGridPaint()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    Private Sub btnParticipant_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnParticipant.Click
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

        Try
            If Not BusinessRules.ComplianceBuyEBT Then
                'Paper Checks mode
                If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.CaseManagement) Then
                    Dim subManagementForm As New frmComplianceBuySubManagement
                    subManagementForm.ManagementMode = frmComplianceBuySubManagement.SubManagementMode.Participants
                    If subManagementForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                        ' After OK, a loading-screen thread and a participant reload thread are
                        ' added to mThreads and the threads in that list are started.
                        mThreads.Add(New Thread(AddressOf PopulateLoadingScreen))
                        mThreads.Add(New Thread(AddressOf PopulateParticipants))

                        For Each ThisThread As Thread In mThreads
                            ThisThread.Start()
                        Next

                    End If

                    subManagementForm.Dispose()
                Else
                    ResourceManager.ThrowStandardMessage(5109, "add", "Compliance Buy Participants")
                End If

            Else
                'EBT Mode
                If cboParticipant.SelectedValue = 0 Then 'New EBApplication

                    Dim eba As New frmComplianceBuyNewEBA
                    If eba.ShowDialog() = DialogResult.OK Then
                        PopulateParticipants()
                        cboParticipant.SelectedValue = eba.StateWicID
                    End If


                Else 'Modify an EBT Account Member

                    'get participant info
                    Dim selectedParticipantInfo As DataRowView = CType(cboParticipant.SelectedItem, DataRowView)
                    ' The household id and StateWicID come from the DataRowView behind the
                    ' selected combo item.
                    Dim householdId As String = selectedParticipantInfo.Item("HouseholdID").ToString()
                    Dim stateWicId As String = selectedParticipantInfo.Item("StateWicID").ToString()

                    mHouseHold = WIC.ServiceAgents.Instance.ParticipantServicesAgent().GetHousehold(householdId)

                    Dim CB As WIC.Vendor.ComplianceBuyParticipant = New ComplianceBuyParticipant
                    ' The compliance buy participant record is fetched and filled from the
                    ' service's XML only when the household id converts to a positive number;
                    ' otherwise CB stays a new, unfilled object. A non-numeric id makes CDbl
                    ' throw, which the catch reports.
                    If CDbl(householdId) > 0 Then
                        Dim responseTranslator As New DRALENIA.BPDS.DataAccess.Translator
                        Dim responseXml As String = WIC.ServiceAgents.ServiceInstance.VendorServices().GetComplianceBuyParticipantByStateWic(stateWicId)
                        responseTranslator.ReadXMLResponse(responseXml, CB, "", "")
                    End If

                    LoadParticipant(CB)

                    'Case EBT Account
                    mParticipant.Household = mHouseHold
                    ' A new EBT household account is created on each click from an empty dataset
                    ' and the machine name, then filled through LoadEbtFromSpirit with the Add
                    ' action.
                    mEbtHouseholdAccount = New WIC.Participant.EBTHouseholdAccount(New WIC.Participant.dsEBTHouseholdAccount, Environment.MachineName)
                    LoadEbtFromSpirit(mParticipant, WIC.Common.Utilities.EBTHouseholdAccountActionCode.Add)

                    Dim ebtDemo As New frmEBTHouseholdDemo
                    With ebtDemo
                        .IsComplianceBuy = True
                        .Participant = mParticipant
                        .EBTHouseholdAccount = mEbtHouseholdAccount
                    End With
                    ' mEBTSetup records whether the demographics dialog was closed with OK.
                    mEBTSetup = (ebtDemo.ShowDialog = DialogResult.OK)
                    ebtDemo.Dispose()
                    ebtDemo.Close()

                End If
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Chooses the cardholder name to send and then passes it, with the household's phone, mailing
    ''' address and language code and the member's birth date and clinic, to the account's
    ''' LoadFromSpirit.
    ''' </summary>
    Public Sub LoadEbtFromSpirit(ByVal participant As WIC.Participant.Participant, ByVal actionCode As WIC.Common.Utilities.EBTHouseholdAccountActionCode)
        'Get Proxy information based on primary cardholder or authorized rep

        Dim ProxyNameFirst As String = String.Empty
        Dim ProxyNameMiddle As String = String.Empty
        Dim ProxyNameLast As String = String.Empty
        If actionCode = WIC.Common.Utilities.EBTHouseholdAccountActionCode.Add Then
            ' A cardholder id containing an underscore takes the proxy branch, whose first, middle
            ' and last names come from elements 1 to 3 of GetProxyName's result. Any other id uses
            ' the member's own name.
            If InStr(participant.Household.EbtPrimaryCardholderID, "_") > 0 Then
                'Use the proxy id when the proxy is the primary cardholder.
                Dim proxyName() As String = mEbtHouseholdAccount.GetProxyName(participant, WIC.Common.Utilities.EBTHouseholdAccountActionCode.Add)
                ProxyNameFirst = proxyName(1)
                ProxyNameMiddle = proxyName(2)
                ProxyNameLast = proxyName(3)
            Else
                ProxyNameFirst = participant.Member.FirstName
                ProxyNameMiddle = participant.Member.MiddleInitial
                ProxyNameLast = participant.Member.LastName
            End If
        Else 'Alternate cardholder
            ' Any action other than Add checks the alternate cardholder id instead and asks
            ' GetProxyName with the Change action.
            If InStr(participant.Household.EbtAlternateCardholderID, "_") > 0 Then
                'Use the proxy id when the proxy is the alternate cardholder.
                Dim proxyName() As String = mEbtHouseholdAccount.GetProxyName(participant, WIC.Common.Utilities.EBTHouseholdAccountActionCode.Change)
                ProxyNameFirst = proxyName(1)
                ProxyNameMiddle = proxyName(2)
                ProxyNameLast = proxyName(3)
            Else
                ProxyNameFirst = participant.Member.FirstName
                ProxyNameMiddle = participant.Member.MiddleInitial
                ProxyNameLast = participant.Member.LastName
            End If
        End If

        ' The second address line is passed as an empty string, and CChar reduces the language
        ' preference code to its first character.
        Me.mEbtHouseholdAccount.LoadFromSpirit(participant.Household.HouseholdId, actionCode, participant.Household.Telephone1, ProxyNameFirst, ProxyNameMiddle, ProxyNameLast, participant.Household.MailAddress, "", participant.Household.MailCity, participant.Household.MailState, participant.Household.MailZip, participant.Member.DateOfBirth, participant.Member.ClinicId, CChar(participant.Household.LanguagePreferenceCode))
    End Sub

    Private Sub btnInvestigator_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnInvestigator.Click
        Try
            ' Investigator maintenance follows the same pattern as participants: it needs Add
            ' access to CaseManagement, and after OK it queues a loading-screen thread and an
            ' investigator reload thread.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Add, FeatureTypeEnum.CaseManagement) Then
                Dim subManagementForm As New frmComplianceBuySubManagement
                subManagementForm.ManagementMode = frmComplianceBuySubManagement.SubManagementMode.Investigators
                If subManagementForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    mThreads.Add(New Thread(AddressOf PopulateLoadingScreen))
                    mThreads.Add(New Thread(AddressOf PopulateInvestigators))

                    For Each ThisThread As Thread In mThreads
                        ThisThread.Start()
                    Next


                End If

                subManagementForm.Dispose()
            Else
                ResourceManager.ThrowStandardMessage(5109, "add", "Compliance Buy Investigators")
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnPackage_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPackage.Click
        Try
            SuspendGridPaint()
            ' Editing packages needs Edit access to ComplianceBuyPackages; without it, standard
            ' message 5109 is raised.
            If ApplicationManager.CurrentStaffMember.HasPermission(AccessLevelTypeEnum.Edit, FeatureTypeEnum.ComplianceBuyPackages) Then
                'This is a modal form.. no thread is necessary
                ClearHalo()

                ' The grids are verified before the dialog opens. Any broken rule is thrown as a
                ' FormVerificationException, and the catch reports it, so the dialog never
                ' receives invalid quantities.
                Dim gridRules As New Rules()
                VerifyGrids(gridRules)

                If gridRules.Count > 0 Then
                    Throw (New FormVerificationException(gridRules))
                End If


                Dim subManagementForm As New frmComplianceBuyPackageManagement
                Dim dsPackage As New DataSet
                Dim tmpPackageId As Integer = -1
                ' A selected package is copied as the rows of package table 0 that match its
                ' PackageID. With nothing selected, a clone of table 0 gets one placeholder row
                ' with PackageID -1 and a blank name.
                If cboPackage.SelectedIndex >= 0 Then
                    tmpPackageId = CType(cboPackage.SelectedValue, Integer)
                    Dim dvTmpPackage As New DataView(mPackages.Tables(0), "PackageID = " & tmpPackageId, Nothing, DataViewRowState.CurrentRows)
                    dsPackage.Tables.Add(dvTmpPackage.ToTable)
                    dvTmpPackage.Dispose()
                Else
                    dsPackage.Tables.Add(mPackages.Tables(0).Clone)
                    With dsPackage.Tables(0)
                        .Rows.Add(dsPackage.Tables(0).NewRow)
                        .Rows(0)("PackageID") = tmpPackageId
                        .Rows(0)("Name") = ""
                    End With
                End If

                ' Table 1 receives one row per grid row that has a non-empty quantity. Instrument
                ' records which grid it came from: 1, 2 or 3. For example, a quantity of 2 in
                ' check grid 2 with no package selected gives PackageID -1, that row's item,
                ' Quantity 2 and Instrument 2.
                dsPackage.Tables.Add(mPackages.Tables(1).Clone)
                With dsPackage.Tables(1)
                    Dim nr As DataRow
                    Dim currentValue As Object
                    For i As Integer = 0 To dgvCheck1.Rows.Count - 1
                        currentValue = dgvCheck1.Rows(i).Cells(colCheck1Quantity.Index).Value
                        If Not currentValue Is Nothing AndAlso currentValue.ToString <> String.Empty Then
                            nr = .NewRow()
                            nr("PackageID") = tmpPackageId
                            nr("DistributionItemID") = dgvCheck1.Rows(i).Cells(colCheck1Items.Index).Value
                            nr("Quantity") = currentValue
                            nr("Instrument") = 1
                            .Rows.Add(nr)
                        End If
                    Next i
                    For i As Integer = 0 To dgvCheck2.Rows.Count - 1
                        currentValue = dgvCheck2.Rows(i).Cells(colCheck1Quantity.Index).Value
                        If Not currentValue Is Nothing AndAlso currentValue.ToString <> String.Empty Then
                            nr = .NewRow()
                            nr("PackageID") = tmpPackageId
                            nr("DistributionItemID") = dgvCheck2.Rows(i).Cells(colCheck1Items.Index).Value
                            nr("Quantity") = currentValue
                            nr("Instrument") = 2
                            .Rows.Add(nr)
                        End If
                    Next i
                    For i As Integer = 0 To dgvCheck3.Rows.Count - 1
                        currentValue = dgvCheck3.Rows(i).Cells(colCheck1Quantity.Index).Value
                        If Not currentValue Is Nothing AndAlso currentValue.ToString <> String.Empty Then
                            nr = .NewRow()
                            nr("PackageID") = tmpPackageId
                            nr("DistributionItemID") = dgvCheck3.Rows(i).Cells(colCheck1Items.Index).Value
                            nr("Quantity") = currentValue
                            nr("Instrument") = 3
                            .Rows.Add(nr)
                        End If
                    Next i

                End With
                ' A third table, PackageNames, passes the dialog the Name column of every row in
                ' the current package list's default view.
                Dim dvName As DataView = mPackages.Tables(0).DefaultView
                Dim dtName As DataTable = dvName.ToTable(False, "Name")
                dtName.TableName = "PackageNames"
                dsPackage.Tables.Add(dtName)
                subManagementForm.Packages = dsPackage

                ' After OK, the package data is reset, all three grids are emptied, and packages
                ' are reloaded on a background thread with a loading screen.
                If subManagementForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    'Clear grids and reload.
                    mPackages = New DataSet()
                    dgvCheck1.Rows.Clear()
                    dgvCheck2.Rows.Clear()
                    dgvCheck3.Rows.Clear()
                    mThreads.Add(New Thread(AddressOf PopulateLoadingScreen))
                    mThreads.Add(New Thread(AddressOf PopulatePackages))

                    For Each ThisThread As Thread In mThreads
                        ThisThread.Start()
                    Next
                End If
                ' The temporary name table and package dataset are disposed whether or not the
                ' dialog returned OK.
                dtName.Dispose()
                dsPackage.Dispose()

                subManagementForm.Dispose()
            Else
                ResourceManager.ThrowStandardMessage(5109, "edit", "Compliance Buy Packages")
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            ResumeGridPaint()
        End Try
    End Sub

#End Region

End Class
