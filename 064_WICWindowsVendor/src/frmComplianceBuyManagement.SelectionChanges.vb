' Responds to selection changes on the compliance buy form. Picking a participant finds that
' member's current food instrument set and, if it qualifies, reloads the linked compliance buy and
' up to three checks' items into the grids. Picking an agency rebinds the clinic list, and picking
' a package refills the three check grids from the package table. The grids' delete column removes
' rows, and the issuance radio buttons recompute the last date to use. The participant handler
' sets the agency, package and frequency controls, so their handlers run from inside it; that is
' why it detaches the package handler while setting the package and sets the agency before the
' clinic. All handlers share the AllThreadsFinished or isUpdatingData guards and the form's
' mPackages, mItems and mServiceSites data.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.FoodInstruments
Imports WIC.Common
Imports WIC.LocalCache
Imports WIC.Security
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Windows.Common

Partial Public Class frmComplianceBuyManagement
    Inherits DRALENIA.BPDS.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing until background loading has finished, and also exits when a returned
    ''' compliance buy is being loaded or data is being updated, so selection changes made by code
    ''' don't rebuild the grids.
    ''' </summary>
    Private Sub cboParticipant_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboParticipant.SelectedValueChanged
        If AllThreadsFinished Then
            If IsLoading AndAlso mReturnedComplianceBuyFIId > 0 Then
                Exit Sub
            End If
            If isUpdatingData Then
                Exit Sub
            End If
            Try
                Me.Cursor = Cursors.WaitCursor
                ' With the EBT compliance buy rule off, only the state WIC ID label is updated;
                ' the Finally block still restores the cursor after this Exit Sub.
                If Not WIC.LocalCache.BusinessRules.ComplianceBuyEBT() Then
                    lblStateWICID.Text = CStr(cboParticipant.SelectedValue)
                    Exit Sub
                End If
                ' A selected value of zero or less clears the label and the whole form.
                If cboParticipant.SelectedValue > 0 Then
                    lblStateWICID.Text = CStr(cboParticipant.SelectedValue)
                    dgvCheck1.Rows.Clear()
                    dgvCheck2.Rows.Clear()
                    dgvCheck3.Rows.Clear()
                    lblBenefitNumber1.Text = ""
                    lblBenefitNumber2.Text = ""
                    lblBenefitNumber3.Text = ""
                    Dim foodInstrumentSets As FoodInstrumentSets = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFoodInstrumentSetsForMember(CStr(cboParticipant.SelectedValue))
                    If foodInstrumentSets IsNot Nothing AndAlso foodInstrumentSets.Count > 0 Then
                        Dim activeSetId As Integer = 0
                        Dim isVoided As Boolean = False
                        Dim hasReturnedChecks As Boolean = False
                        Dim activeSet As New FoodInstrumentSet()
                        Dim continueSearch As Boolean = False
                        ' Sets are walked in ascending ID order, so the earliest set that
                        ' qualifies is the one chosen.
                        foodInstrumentSets.Sort("FoodInstrumentSetID", SortDirection.Ascending)
                        For Each foodInstrumentSet As FoodInstrumentSet In foodInstrumentSets
                            ' An expired set is still examined when continueSearch was left true,
                            ' which happens after a set whose scanned instruments all had returned
                            ' checks.
                            If foodInstrumentSet.LastUseDate >= DateTime.Today OrElse continueSearch Then
                                Dim setInstruments As WIC.FoodInstruments.FoodInstruments = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFoodInstrumentsByFoodInstrumentSetID(CStr(foodInstrumentSet.FoodInstrumentSetID))
                                For Each foodInstrument As FoodInstrument In setInstruments
                                    Dim returnedChecks As New WIC.Vendor.ReturnedComplianceBuyChecks()
                                    Dim checksTranslator As New Translator()
                                    ' Returned checks are looked up per serial number; an empty
                                    ' reply leaves the collection empty, which counts as no
                                    ' returned checks.
                                    Dim returnedChecksXml As String = WIC.ServiceAgents.ServiceInstance.VendorServices().GetReturnedComplianceBuyChecksBySerialNo(CInt(foodInstrument.SerialNo))
                                    If returnedChecksXml <> "" Then
                                        checksTranslator.fromXML(returnedChecksXml, CType(returnedChecks, DRALENIA.BPDS.BusinessObjectCollection))
                                    End If
                                    ' A voided instrument disqualifies its whole set: the inner
                                    ' scan stops here and the set id is reset after the loop.
                                    If foodInstrument.VoidedDate > DateTime.MinValue Then
                                        isVoided = True
                                        continueSearch = False
                                        Exit For
                                    End If
                                    ' The first set seen with a returned check is remembered, but
                                    ' hasReturnedChecks keeps it from being displayed unless a
                                    ' later instrument has none.
                                    If returnedChecks IsNot Nothing AndAlso returnedChecks.Count > 0 Then
                                        hasReturnedChecks = True
                                        isVoided = False
                                        If activeSetId = 0 Then
                                            activeSetId = foodInstrument.FoodinstrumentSetId
                                            activeSet = foodInstrumentSet
                                        End If
                                    Else
                                        ' The first instrument without returned checks selects its
                                        ' set and ends the scan, replacing any set that was
                                        ' remembered only for having returned checks.
                                        If activeSetId = 0 OrElse hasReturnedChecks Then
                                            activeSetId = foodInstrument.FoodinstrumentSetId
                                            activeSet = foodInstrumentSet
                                        End If
                                        isVoided = False
                                        hasReturnedChecks = False
                                        continueSearch = False
                                        Exit For
                                    End If
                                Next
                                ' Example: if set 10's first instrument has a returned check and
                                ' its second has none, set 10 becomes active and the outer loop
                                ' stops; if every instrument of set 10 has returned checks,
                                ' continueSearch makes set 11 be examined even if it has expired.
                                If isVoided Then
                                    activeSetId = 0
                                Else
                                    If Not hasReturnedChecks Then
                                        Exit For
                                    End If
                                    continueSearch = True
                                End If
                            End If
                        Next
                        ' A set is loaded only when it was chosen through an instrument without
                        ' returned checks; every other outcome clears the form.
                        If activeSetId > 0 AndAlso Not hasReturnedChecks Then
                            btnVoid.Enabled = True
                            btnVoid.Visible = True
                            Dim activeInstruments As WIC.FoodInstruments.FoodInstruments = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFoodInstrumentsByFoodInstrumentSetID(CStr(activeSetId))
                            ' Sorting by serial number decides which instrument fills check 1, 2
                            ' and 3; items of a fourth or later instrument are fetched but go into
                            ' no grid.
                            activeInstruments.Sort("SerialNo", SortDirection.Ascending)
                            Dim checkIndex As Integer = 0
                            For Each instrument As FoodInstrument In activeInstruments
                                ' Only the first instrument is used to find the compliance buy
                                ' linked to the set.
                                If checkIndex = 0 Then
                                    Dim buyTranslator As New Translator()
                                    Dim complianceBuyFI As New ComplianceBuyFI()
                                    Dim complianceBuyFIXml As String = WIC.ServiceAgents.ServiceInstance.VendorServices().GetComplianceBuyFI(instrument.FoodinstrumentId)
                                    buyTranslator.fromXML(complianceBuyFIXml, CType(complianceBuyFI, DRALENIA.BPDS.BusinessObject))
                                    Dim buy As New WIC.Vendor.ComplianceBuy()
                                    ' With no linked compliance buy the header controls are left
                                    ' unchanged, but the grids are still filled below.
                                    If complianceBuyFI IsNot Nothing AndAlso complianceBuyFI.ComplianceBuyId <> 0 Then
                                        Dim complianceBuyXml As String = WIC.ServiceAgents.ServiceInstance.VendorServices().GetComplianceBuy(complianceBuyFI.ComplianceBuyId)
                                        buyTranslator.ReadXMLResponse(complianceBuyXml, CObj(buy), "", "")
                                        mComplianceBuy = buy
                                        cboInvestigator.SelectedValue = buy.InvestigatorID
                                        ' The agency is set before the clinic because the agency
                                        ' handler rebinds the clinic list and clears its
                                        ' selection.
                                        cboAgency.SelectedValue = buy.AgencyId
                                        cboClinic.SelectedValue = buy.ServiceSiteId
                                        ' The package handler is detached so that setting the
                                        ' package doesn't refill the grids from the package
                                        ' definition and overwrite the issued items added below.
                                        RemoveHandler cboPackage.SelectedIndexChanged, AddressOf cboPackage_SelectedIndexChanged
                                        cboPackage.SelectedValue = buy.FoodPackageID
                                        AddHandler cboPackage.SelectedIndexChanged, AddressOf cboPackage_SelectedIndexChanged
                                        ' T maps to three months, B to two and any other non-empty
                                        ' code to one, while an empty code leaves the buttons as
                                        ' they are; checking a button runs IssuanceMonthChanged,
                                        ' because isUpdatingData is false here.
                                        If buy.IssuanceFrequency <> "" Then
                                            If buy.IssuanceFrequency = "T" Then
                                                rb3Month.Checked = True
                                            ElseIf buy.IssuanceFrequency = "B" Then
                                                rb2Month.Checked = True
                                            Else
                                                rb1Month.Checked = True
                                            End If
                                        End If
                                        uccFDTU.Value = activeSet.FirstUseDate
                                    End If
                                End If
                                ' Each item becomes one grid row of quantity and distribution item
                                ' ID in the grid matching the instrument's position.
                                Dim foodInstrumentItems As FoodInstrumentItems = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent().GetFoodInstrumentItemsWithLinkedItems(instrument.FoodinstrumentId, True)
                                For Each item As FoodInstrumentItem In foodInstrumentItems
                                    If checkIndex = 0 Then
                                        dgvCheck1.Rows.Add(New Object() {item.ItemQuantity, item.DistributionItemId.ToString()})
                                        ' The benefit number label is set only when the instrument
                                        ' has at least one item.
                                        lblBenefitNumber1.Text = instrument.SerialNo
                                    ElseIf checkIndex = 1 Then
                                        dgvCheck2.Rows.Add(New Object() {item.ItemQuantity, item.DistributionItemId.ToString()})
                                        lblBenefitNumber2.Text = instrument.SerialNo
                                    ElseIf checkIndex = 2 Then
                                        dgvCheck3.Rows.Add(New Object() {item.ItemQuantity, item.DistributionItemId.ToString()})
                                        lblBenefitNumber3.Text = instrument.SerialNo
                                    End If
                                Next
                                checkIndex += 1
                            Next
                            DisableComplianceBuyManagement()
                        Else
                            ClearComplianceBuyManagement()
                        End If
                    Else
                        ClearComplianceBuyManagement()
                    End If
                Else
                    lblStateWICID.Text = ""
                    ClearComplianceBuyManagement()
                End If
            Catch ex As Exception
                HandleException(ex, Me.Text)
            Finally
                Me.Cursor = Cursors.Default
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Filters the service sites to the selected agency, sorts them by ID and binds them to the
    ''' clinic box; with no agency selected, the clinic list keeps its previous data source.
    ''' </summary>
    Private Sub cboAgency_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAgency.SelectedValueChanged
        If Not AllThreadsFinished Then
            Exit Sub
        End If
        Dim agencySites As ServiceSites
        Dim siteFilters As New Filters()
        agencySites = New ServiceSites()
        If cboAgency.SelectedIndex >= 0 Then
            siteFilters.Add(New Filter("AgencyId", OperatorType.Equal, cboAgency.SelectedValue), ComparerType.[And])
            agencySites = CType(mServiceSites.Search(siteFilters), ServiceSites)
            agencySites.Sort("ServiceSiteId", SortDirection.Ascending)
            cboClinic.DataSource = agencySites
        End If
        ' The clinic selection is cleared in every case, so any code that sets both must set the
        ' clinic after the agency.
        cboClinic.SelectedIndex = -1
    End Sub

    ''' <summary>
    ''' Rebuilds the three check grids from the selected package's rows in table 1 of mPackages: the
    ''' Instrument column (1 to 3) picks the grid and Quantity fills the first cell; rows with any
    ''' other Instrument value are skipped.
    ''' </summary>
    Private Sub cboPackage_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboPackage.SelectedIndexChanged
        If Not AllThreadsFinished Then
            Exit Sub
        End If
        If cboPackage.SelectedIndex >= 0 Then
            Dim hasInvalidItem As Boolean = False
            ' The chosen package ID is kept in mPackageID as soon as a package is selected, before
            ' the grids are rebuilt.
            mPackageID = CInt(cboPackage.SelectedValue)
            Dim check1Count As Integer = 0
            Dim check2Count As Integer = 0
            Dim check3Count As Integer = 0

            ' The first pass counts, per check, only the package items still present in mItems;
            ' for example, a package with eight valid items on instrument 1 gives check1Count 8.
            For Each packageRow As DataRow In mPackages.Tables(1).Select("PackageID = " & cboPackage.SelectedValue)
                If mItems.Select("DistributionItemID = '" & packageRow("DistributionItemID") & "'").Count() > 0 Then
                    Select Case CInt(packageRow("Instrument"))
                        Case 1
                            check1Count += 1
                        Case 2
                            check2Count += 1
                        Case 3
                            check3Count += 1
                    End Select
                End If
            Next

            ' A check with seven or more items stops accepting user-added rows, and its row-added
            ' and row-removed handlers are detached so that clearing and refilling the grid
            ' doesn't fire them; they are reattached after the refill. Grids with fewer items keep
            ' their handlers and their current AllowUserToAddRows setting.
            If check1Count >= 7 Then
                RemoveHandler dgvCheck1.UserAddedRow, AddressOf DataGridView_UserAddedRow
                RemoveHandler dgvCheck1.RowsRemoved, AddressOf DataGridView_RowsRemoved
                dgvCheck1.AllowUserToAddRows = False
            End If
            If check2Count >= 7 Then
                RemoveHandler dgvCheck2.UserAddedRow, AddressOf DataGridView_UserAddedRow
                RemoveHandler dgvCheck2.RowsRemoved, AddressOf DataGridView_RowsRemoved
                dgvCheck2.AllowUserToAddRows = False
            End If
            If check3Count >= 7 Then
                RemoveHandler dgvCheck3.UserAddedRow, AddressOf DataGridView_UserAddedRow
                RemoveHandler dgvCheck3.RowsRemoved, AddressOf DataGridView_RowsRemoved
                dgvCheck3.AllowUserToAddRows = False
            End If

            dgvCheck1.Rows.Clear()
            dgvCheck2.Rows.Clear()
            dgvCheck3.Rows.Clear()

            ' The second pass fills the grids; an item no longer present in mItems is not shown
            ' and marks the package as invalid.
            For Each itemRow As DataRow In mPackages.Tables(1).Select("PackageID = " & cboPackage.SelectedValue)
                If mItems.Select("DistributionItemID = '" & itemRow("DistributionItemID") & "'").Count() > 0 Then
                    Select Case CInt(itemRow("Instrument"))
                        Case 1
                            dgvCheck1.Rows.Add(itemRow("Quantity"), CStr(itemRow("DistributionItemID")))
                        Case 2
                            dgvCheck2.Rows.Add(itemRow("Quantity"), CStr(itemRow("DistributionItemID")))
                        Case 3
                            dgvCheck3.Rows.Add(itemRow("Quantity"), CStr(itemRow("DistributionItemID")))
                    End Select
                Else
                    hasInvalidItem = True
                End If
            Next

            If check1Count >= 7 Then
                AddHandler dgvCheck1.UserAddedRow, AddressOf DataGridView_UserAddedRow
                AddHandler dgvCheck1.RowsRemoved, AddressOf DataGridView_RowsRemoved
            End If
            If check2Count >= 7 Then
                AddHandler dgvCheck2.UserAddedRow, AddressOf DataGridView_UserAddedRow
                AddHandler dgvCheck2.RowsRemoved, AddressOf DataGridView_RowsRemoved
            End If
            If check3Count >= 7 Then
                AddHandler dgvCheck3.UserAddedRow, AddressOf DataGridView_UserAddedRow
                AddHandler dgvCheck3.RowsRemoved, AddressOf DataGridView_RowsRemoved
            End If

            ' The warning is raised only after the grids are filled, so the valid items stay on
            ' screen.
            If hasInvalidItem Then
                HandleException(New Exception("At least one Food Item defined in the package is no longer valid and will not be displayed. " & vbCrLf & vbCrLf & "Please Update or Delete the selected package to resolve this issue"), Me.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' All three grids share this handler, and it tests the delete column index of grid 1, so each
    ''' grid's delete column must sit at that same index. Clicks on the new-row placeholder or the
    ''' header row are ignored, and a row is removed only after a Yes answer; sender is used
    ''' late-bound as the clicked grid.
    ''' </summary>
    Private Sub DataGridView_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCheck1.CellContentClick, dgvCheck2.CellContentClick, dgvCheck3.CellContentClick
        If e.ColumnIndex = colCheck1Delete.Index Then
            If e.RowIndex = sender.NewRowIndex Then
                Exit Sub
            End If
            If e.RowIndex = -1 Then
                Exit Sub
            End If
            If Me.AskQuestion(WIC.Common.ResourceManager.GetString(10617, New String() {"delete", "item"}), Me.Text) = DialogResult.Yes Then
                sender.Rows.RemoveAt(e.RowIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs for each radio button whose state changes, and the result is taken from the first
    ''' checked button that Select Case finds.
    ''' </summary>
    Private Sub IssuanceMonthChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb3Month.CheckedChanged, rb1Month.CheckedChanged, rb2Month.CheckedChanged
        If isUpdatingData Then
            Exit Sub
        End If
        ' Nothing is computed unless the first date to use reads as a date.
        If WIC.Common.Utilities.IsDate(CStr(uccFDTU.Value)) Then
            ' Under the first-day-of-month rule, the last date is the end of the month before the
            ' month reached by adding the chosen months.
            If WIC.LocalCache.BusinessRules.GetBenefitsStartOnFirstDayOfMonth() Then
                Dim lastDate As DateTime
                Dim months As Integer = 0
                Select Case True
                    Case rb1Month.Checked
                        months = 1
                    Case rb2Month.Checked
                        months = 2
                    Case rb3Month.Checked
                        months = 3
                End Select
                lastDate = CDate(uccFDTU.Value.AddMonths(months))
                ' Example: first date 03/15 with one month gives 04/15; its previous day, 04/14,
                ' is not the 1st, so the loop walks back to 04/01. For first date 03/02, the
                ' previous day of 04/02 is 04/01 and is taken directly. Both cases reach the same
                ' 1st.
                If DatePart(DateInterval.Day, CDate(uccFDTU.Value.AddMonths(months).AddDays(-1))) = 1 Then
                    lastDate = CDate(uccFDTU.Value).AddMonths(months).AddDays(-1)
                Else
                    Do While DatePart(DateInterval.Day, lastDate) <> 1
                        lastDate = lastDate.AddDays(-1)
                    Loop
                End If
                ' Stepping back one day from that 1st gives the last day of the prior month, 03/31
                ' in both examples.
                lastDate = lastDate.AddDays(-1)
                ' This moves the date forward by one day in a leap year or two otherwise, and only
                ' when the first date is in February and the computed date is not the last day of
                ' its month.
                If Month(CDate(uccFDTU.Value)) = 2 AndAlso lastDate.Day <> DateTime.DaysInMonth(lastDate.Year, lastDate.Month) Then
                    If DateTime.IsLeapYear(Year(CDate(uccFDTU.Value))) Then
                        lastDate = lastDate.AddDays(1)
                    Else
                        lastDate = lastDate.AddDays(2)
                    End If
                End If
                ' In this format the slash is the current culture's date separator.
                lblLDTU.Text = lastDate.ToString("MM/dd/yyyy")
            Else
                ' Without the rule, the last date is the first date plus the chosen months minus
                ' one day: 01/15 with one month gives 02/14, and 01/31 with one month is clamped
                ' by AddMonths to 02/29 in a leap year, giving 02/28.
                Select Case True
                    Case rb1Month.Checked
                        lblLDTU.Text = CDate(uccFDTU.Value).AddMonths(1).AddDays(-1).ToString("MM/dd/yyyy")
                    Case rb2Month.Checked
                        lblLDTU.Text = CDate(uccFDTU.Value).AddMonths(2).AddDays(-1).ToString("MM/dd/yyyy")
                    Case rb3Month.Checked
                        lblLDTU.Text = CDate(uccFDTU.Value).AddMonths(3).AddDays(-1).ToString("MM/dd/yyyy")
                End Select
            End If
        End If
    End Sub

End Class
