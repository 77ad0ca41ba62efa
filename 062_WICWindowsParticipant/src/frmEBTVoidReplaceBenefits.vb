' A form that voids an EBT household's current and future benefits and can optionally request a
' reissue. On load it reads the staff member's agency and clinic. It then fills a member grid from
' the household, its proxies and their cardholder marks, looks up card numbers when a primary
' cardholder is stored, and loads the account balance XML into a typed dataset bound to the
' remaining and void grids. The user edits void quantities, and each edit is validated against the
' remaining grid row at the same index. Sending turns the void grid and the FutureVoid rows into
' script item datasets and passes them to CheckProcess.SendEBTVoid. mDataSet is shared state: the
' balance load sets it, and the send path reads it, so the form must load before sending.
Imports WIC.Participant
Imports WIC.[Shared].Security

Public Class frmEBTVoidReplaceBenefits
    ''' <summary>
    ''' Must be set through Participant before the form loads, because Load reads its Household and
    ''' Member straight away; after a successful send the form writes the reissue flag and the
    ''' proration code back into its GsChangeHouseholdId.
    ''' </summary>
    Private mParticipant As WIC.Participant.Participant
    ''' <summary>
    ''' Is not created here and must be supplied through EBTHouseholdAccount: AddDemographicInfo and
    ''' SetSPIRITCardholderID are called on it whenever the fallback cardholder branches run.
    ''' </summary>
    Private mEbtHouseholdAccount As EBTHouseholdAccount
    ''' <summary>
    ''' Holds the dataset from the most recent GetRemainingEbtBenefits call; it is replaced on every
    ''' reload (the reset button or a data error) and is read by both script-item builders.
    ''' </summary>
    Private mDataSet As dsEBTAccountBalance
    ''' <summary>
    ''' Holds the service's household members plus the participant's own member; the status search
    ''' that decides whether a proxy becomes the cardholder uses it.
    ''' </summary>
    Private mMembers As Members
    Private mProxyData As EBTProxy
    Private mAgencyID As String
    Private mClinicID As String

    ''' <summary>
    ''' These three labels go in the StateWicID cell of proxy rows; later code tells proxy rows
    ''' apart by comparing that cell with them, and GetRemainingEbtBenefits leaves these rows out
    ''' because the text is not numeric.
    ''' </summary>
    Private Const authorizedRepText As String = "Authorized Rep: "
    Private Const altRep1Text As String = "Alt Rep/Proxy 1"
    Private Const altRep2Text As String = "Alt Rep/Proxy 2"
    Private Const primaryLabelText As String = "Participant ID: "
    ''' <summary>
    ''' Shown in lblStatus according to the return code from SendEBTVoid.
    ''' </summary>
    Private Const EBTStatusMsgDTError As String = "Status : Known Error Received, Void/Replace Benefits Failed!"
    Private Const EBTStatusMsgCommError As String = "Status : Unknown Communication Error, Void/Replace Benefits Failed!"
    Private Const EBTStatusMsgSuccess As String = "Status : Replacement Benefits Received, Success!"

    Public Property Participant() As WIC.Participant.Participant
        Get
            Participant = mParticipant
        End Get
        Set(ByVal value As WIC.Participant.Participant)
            mParticipant = value
        End Set
    End Property

    Public Property EBTHouseholdAccount() As EBTHouseholdAccount
        Get
            Return mEbtHouseholdAccount
        End Get
        Set(ByVal value As EBTHouseholdAccount)
            mEbtHouseholdAccount = value
        End Set
    End Property

    ''' <summary>
    ''' Rebuilds the member grid with one row per member and at most one row per distinct proxy
    ''' name, marks the cardholders "P" or "A", and sets lblPrimaryCardholder. GetCardNumbers and
    ''' GetRemainingEbtBenefits both read this grid, so this method must run first.
    ''' </summary>
    Private Sub LoadHouseholdMembers()
        'Gather household members info

        mMembers = ServiceAgents.Instance.ParticipantServicesAgent.GetHouseholdMembers(mParticipant.Household.HouseholdId)
        ' Appends the participant's own member so that it gets a grid row and is included in the
        ' status search below.
        mMembers.Add(mParticipant.Member)

        Dim mbrStateWicID As String = String.Empty

        ' Clearing the label first means it stays empty when no row matches the stored primary
        ' cardholder.
        lblPrimaryCardholder.Text = ""
        lblHouseholdId.Text = mParticipant.Household.HouseholdId
        dgvHouseholdMembers.Rows.Clear()

        'With the PARTICIPANT, add each household member to dgvHouseHoldMembers
        Dim rowIndex As Integer
        For Each mbr As Member In mMembers
            rowIndex = Me.dgvHouseholdMembers.Rows.Add()
            dgvHouseholdMembers.Rows(rowIndex).Cells("StateWicID").Value = mbr.StateWicId
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrName").Value = WIC.Common.Utilities.BuildParticipantName(mbr.FirstName, mbr.MiddleInitial, mbr.LastName)
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrFirstName").Value = mbr.FirstName
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrLastName").Value = mbr.LastName
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrMiddleInitial").Value = mbr.MiddleInitial
            dgvHouseholdMembers.Rows(rowIndex).Cells("DOB").Value = mbr.DateOfBirth.ToShortDateString
            ' Every row gets the household's first telephone number, not a number of its own.
            dgvHouseholdMembers.Rows(rowIndex).Cells("PhoneNumber").Value = mParticipant.Household.Telephone1

            ' The primary match is tested first, so a member whose ID equals both stored IDs is
            ' marked "P" only.
            If mbr.StateWicId = mParticipant.Household.EbtPrimaryCardholderID Then
                lblPrimaryCardholder.Text = ("State WIC ID: " & mbr.StateWicID & ", " & dgvHouseholdMembers.Rows(rowIndex).Cells("MbrName").Value)
                dgvHouseholdMembers.Rows(rowIndex).Cells("Cardholder").Value = "P"
            ElseIf mbr.StateWicID = mParticipant.Household.EbtAlternateCardholderID Then
                dgvHouseholdMembers.Rows(rowIndex).Cells("Cardholder").Value = "A"
            End If

            ' The three proxy checks run once for each member. AddProxyToGrid adds a proxy row
            ' only the first time its name appears; on later passes it only tests the cardholder
            ' mark again, this time with the current member's ID as proxyToId. The values "1", "2"
            ' and "3" become the proxy sequence numbers.
            If mParticipant.Household.AuthRepFirstName.Trim.Length > 0 Then
                AddProxyToGrid(mParticipant.Household.AuthRepFirstName, mParticipant.Household.AuthRepLastName, _
                               mParticipant.Household.AuthRepMiddleInitial, mbr.StateWicID, "1")
            End If
            If mParticipant.Household.AltRep1FirstName.Trim.Length > 0 Then
                AddProxyToGrid(mParticipant.Household.AltRep1FirstName, mParticipant.Household.AltRep1LastName, _
                               mParticipant.Household.AltRep1MiddleInitial, mbr.StateWicID, "2")
            End If
            If mParticipant.Household.AltRep2FirstName.Trim.Length > 0 Then
                AddProxyToGrid(mParticipant.Household.AltRep2FirstName, mParticipant.Household.AltRep2LastName, _
                               mParticipant.Household.AltRep2MiddleInitial, mbr.StateWicID, "3")
            End If
        Next

        'If no cardholder add first Proxy found as the cardholder
        If mParticipant.Household.EbtPrimaryCardholderID.Trim.Length = 0 Then
            Dim statusFilters As New DRALENIA.BPDS.DataAccess.Filters()
            statusFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatusCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "P"), DRALENIA.BPDS.DataAccess.ComparerType.Or)
            statusFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatusCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "B"), DRALENIA.BPDS.DataAccess.ComparerType.Or)
            statusFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("WicStatusCode", DRALENIA.BPDS.DataAccess.OperatorType.Equal, "N"), DRALENIA.BPDS.DataAccess.ComparerType.Or)
            If mMembers.Search(statusFilters).Count = 0 Then
                For Each row As DataGridViewRow In Me.dgvHouseholdMembers.Rows
                    ' Alternate rep rows carry altRep1Text or altRep2Text at this point, so only
                    ' authorized-rep rows match.
                    If row.Cells("StateWicID").Value = authorizedRepText Then
                        lblPrimaryCardholder.Text = authorizedRepText & row.Cells("MbrName").Value
                        mEbtHouseholdAccount.AddDemographicInfo(mParticipant.Household.HouseholdId, WIC.Common.Utilities.EBTHouseholdAccountActionCode.ActionCodeN, _
                                                                mParticipant.Household.Telephone1, row.Cells("MbrFirstName").Value, _
                                                                row.Cells("MbrMiddleInitial").Value, row.Cells("MbrLastName").Value, _
                                                                mParticipant.Household.MailAddress, "", mParticipant.Household.MailCity, _
                                                                mParticipant.Household.MailState, mParticipant.Household.MailZip, _
                                                                row.Cells("DOB").Value, mParticipant.Member.ClinicId, mParticipant.Household.LanguagePreferenceCode)
                    End If
                Next
            End If
        End If

        ' The sort happens after the grid is fully built, so the row indexes returned by Rows.Add
        ' during building are in insertion order.
        dgvHouseholdMembers.Sort(dgvHouseholdMembers.Columns("StateWicId"), System.ComponentModel.ListSortDirection.Ascending)
    End Sub

    ''' <summary>
    ''' Adds a proxy row unless a row with the same built name already exists. It then marks that
    ''' row "P" or "A" when the stored cardholder ID equals proxyToId &amp; "_" &amp; proxySequence;
    ''' for example, member 1234 with sequence "2" gives "1234_2".
    ''' </summary>
    Private Sub AddProxyToGrid(ByVal firstName As String, ByVal lastName As String, ByVal middleInitial As String, _
                               ByVal proxyToId As String, ByVal proxySequence As String)
        Dim AuthorizedRepAdded As Boolean = False
        Dim proxyName As String = WIC.Common.Utilities.BuildParticipantName(firstName, middleInitial, lastName)

        ' Duplicates are found by the built display name alone, so when a proxy has the same name
        ' as an existing row, that earlier row is the one reused and marked.
        For Each row As DataGridViewRow In Me.dgvHouseholdMembers.Rows
            If row.Cells("MbrName").Value = proxyName Then
                AuthorizedRepAdded = True
            End If
        Next

        Dim rowIndex As Integer
        If Not AuthorizedRepAdded Then
            rowIndex = Me.dgvHouseholdMembers.Rows.Add()
            ' Every new proxy row starts with the authorized-rep label, and the label is replaced
            ' below for sequences "2" and "3".
            dgvHouseholdMembers.Rows(rowIndex).Cells("StateWicID").Value = authorizedRepText
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrName").Value = proxyName
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrFirstName").Value = firstName
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrLastName").Value = lastName
            dgvHouseholdMembers.Rows(rowIndex).Cells("MbrMiddleInitial").Value = middleInitial

            If proxySequence = "2" Then
                dgvHouseholdMembers.Rows(rowIndex).Cells("StateWicID").Value = altRep1Text
            ElseIf proxySequence = "3" Then
                dgvHouseholdMembers.Rows(rowIndex).Cells("StateWicID").Value = altRep2Text
            End If
            ' Proxy rows get the household phone, the sequence number and the member they act for,
            ' but no DOB or cardholder value here.
            dgvHouseholdMembers.Rows(rowIndex).Cells("PhoneNumber").Value = mParticipant.Household.Telephone1
            'Adding extra Proxy Columns for EBT Accounts
            dgvHouseholdMembers.Rows(rowIndex).Cells("ProxySeqNumber").Value = proxySequence
            dgvHouseholdMembers.Rows(rowIndex).Cells("ProxyTo").Value = proxyToId
        End If

        ' The row is found again by name because rowIndex is unset when no row was added. The scan
        ' stops at the first name match, which the steps above guarantee exists.
        rowIndex = 0
        For Each row As DataGridViewRow In Me.dgvHouseholdMembers.Rows
            If row.Cells("MbrName").Value = proxyName Then
                Exit For
            End If
            rowIndex += 1
        Next

        ' For example, a stored primary ID of "1234_1" marks the authorized-rep row when this is
        ' called for member 1234 with sequence "1". The label prefix is chosen from the row's
        ' StateWicID text.
        If mParticipant.Household.EbtPrimaryCardholderID = proxyToId & "_" & proxySequence Then
            dgvHouseholdMembers.Rows(rowIndex).Cells("Cardholder").Value = "P"
            If dgvHouseholdMembers.Rows(rowIndex).Cells("StateWicID").Value = altRep1Text Then
                lblPrimaryCardholder.Text = (altRep1Text & dgvHouseholdMembers.Rows(rowIndex).Cells("MbrName").Value)
            ElseIf dgvHouseholdMembers.Rows(rowIndex).Cells("StateWicID").Value = altRep2Text Then
                lblPrimaryCardholder.Text = altRep2Text & dgvHouseholdMembers.Rows(rowIndex).Cells("MbrName").Value
            Else
                lblPrimaryCardholder.Text = (authorizedRepText & dgvHouseholdMembers.Rows(rowIndex).Cells("MbrName").Value)
            End If

        ElseIf mParticipant.Household.EbtAlternateCardholderID = proxyToId & "_" & proxySequence Then
            ' The alternate mark changes only the grid; unlike the primary mark, it does not
            ' update any label.
            dgvHouseholdMembers.Rows(rowIndex).Cells("Cardholder").Value = "A"
        End If

    End Sub

    ''' <summary>
    ''' Builds a quoted, comma-separated list of member IDs, for example "'1001','1002'", and sends
    ''' it to LoadEBTAccountBalance. It parses the XML reply into a new dsEBTAccountBalance, stores
    ''' it in mDataSet, binds CurrentIssuance to the remaining grid and CurrentVoid to the void
    ''' grid, and locks the void rows that have food instrument items.
    ''' </summary>
    Private Sub GetRemainingEbtBenefits()
        Dim dView As DataView
        Dim filterTempString As String
        Dim rowIndex As Integer
        Dim ebtAccountBalanceString As String
        Dim oTranslator As New WIC.Common.DataSetTranslator
        Dim balanceReader As System.IO.StringReader

        ebtAccountBalanceString = ""
        filterTempString = ""

        For rowIndex = 0 To dgvHouseholdMembers.Rows.Count - 1
            ' Proxy rows hold label text in this cell, which fails IsNumeric, so only member IDs
            ' enter the list.
            If IsNumeric(Trim((dgvHouseholdMembers.Rows(rowIndex).Cells("StateWicId").Value))) Then
                If filterTempString.Trim = "" Then
                    filterTempString = "'" & Trim((dgvHouseholdMembers.Rows(rowIndex).Cells("StateWicId").Value)) & "'"
                Else
                    filterTempString &= ",'" & Trim((dgvHouseholdMembers.Rows(rowIndex).Cells("StateWicId").Value)) & "'"
                End If
            End If
        Next

        ' The request carries the household, the current member's StateWicId, the machine name,
        ' the household change EBT ID, the ID list, and the clinic and agency read at load time.
        ebtAccountBalanceString = ServiceAgents.ServiceInstance.ParticipantServices.LoadEBTAccountBalance( _
                                                                                    mParticipant.Household.HouseholdId, _
                                                                                    "000000000000000", _
                                                                                    "00000", _
                                                                                    "00000", _
                                                                                    mParticipant.Member.StateWicId, _
                                                                                    System.Environment.MachineName, _
                                                                                    mParticipant.GsChangeHouseholdId.HouseholdChangeEbtId, _
                                                                                     filterTempString, False, mClinicID, mAgencyID)

        balanceReader = New System.IO.StringReader(ebtAccountBalanceString)

        Dim balanceDataSet As dsEBTAccountBalance = New dsEBTAccountBalance()

        ' The reply string is read straight into the typed dataset, whose tables back both grids
        ' and both script-item builders.
        balanceDataSet.ReadXml(balanceReader)

        ' The dataset is stored before binding, so a later send works on the same data the grids
        ' show.
        mDataSet = balanceDataSet

        dgvRemainingBenefits.AutoGenerateColumns = False
        ' The sort is set on the DefaultView before binding, and the grid binds through that view,
        ' so grid row indexes follow category then subcategory order rather than table order.
        balanceDataSet.CurrentIssuance.DefaultView.Sort = "PK_Category, PK_SubCategory"
        dgvRemainingBenefits.DataSource = balanceDataSet.CurrentIssuance

        'If this is a cash value benefit, convert the issued amount
        'from pennies to dollars
        
        For rowIndex = 0 To dgvRemainingBenefits.Rows.Count - 1
            ' Only the first two characters of PK_Category are compared. The new value is written
            ' through the bound cell into the CurrentIssuance row, for example 1250 becomes 12.5;
            ' each reload parses fresh XML, so the value is never divided twice.
            If Mid(dgvRemainingBenefits.Rows(rowIndex).Cells("PK_Category").Value, 1, 2) = "19" Then
                dgvRemainingBenefits.Rows(rowIndex).Cells("Issued").Value = CStr(CDbl(dgvRemainingBenefits.Rows(rowIndex).Cells("Issued").Value) / 100)
            End If
        Next
        ' The three numeric columns are right-aligned to match the N2 text produced in
        ' CellFormatting.
        dgvRemainingBenefits.Columns("Issued").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvRemainingBenefits.Columns("Remaining").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        dgvRemainingBenefits.Columns("Returned").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        dgvVoidBenefits.AutoGenerateColumns = False
        ' The validator pairs void rows with remaining rows by index, so this sort keeps the two
        ' grids in step only when both tables hold the same category and subcategory rows.
        balanceDataSet.CurrentVoid.DefaultView.Sort = "PK_VoidCategory, PK_VoidSubCategory"
        dgvVoidBenefits.DataSource = balanceDataSet.CurrentVoid

        dgvVoidBenefits.Columns("Quantity").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        ' One view is reused, and its RowFilter is replaced for each void row.
        dView = balanceDataSet.FIID_Items.DefaultView
        'Set the cells in the Void table that have food instrument items to no entry.
       
        For rowIndex = 0 To dgvVoidBenefits.Rows.Count - 1
            ' For category "02" and subcategory "100" the filter reads FoodCategoryCd = '02'AND
            ' FoodSubCategoryCd = '100'.
            dView.RowFilter = "FoodCategoryCd = '" & dgvVoidBenefits.Rows(rowIndex).Cells("PK_VoidCategory").Value _
                & "'" & "AND FoodSubCategoryCd = '" & dgvVoidBenefits.Rows(rowIndex).Cells("PK_VoidSubcategory").Value & "'"
            ' A matching food instrument item sets Quantity to 0, greys the cell and makes it
            ' read-only. The validator skips read-only cells, and the current builder sends only
            ' quantities above 0, so these rows are never voided.
            If dView.Count > 0 Then
                dgvVoidBenefits.Rows(rowIndex).Cells("Quantity").Value = 0
                dgvVoidBenefits.Rows(rowIndex).Cells("Quantity").Style.BackColor = Color.Gainsboro
                dgvVoidBenefits.Rows(rowIndex).Cells("Quantity").ReadOnly = True
            End If
        Next rowIndex
    End Sub

    Private Sub ResetDefaultVoidBenefits()
        ' Resetting reloads everything from the service, which discards every edited quantity.
        GetRemainingEbtBenefits()
    End Sub

    ''' <summary>
    ''' Fills the caller's dataset. For each void row whose Quantity is above 0, it spreads that
    ''' quantity over the matching remaining rows, largest AvailQuantity first, and writes one
    ''' script item per source row. It uses the direct-ship table instead when no remaining rows
    ''' match or the row's EbtIssuanceNumber is "0".
    ''' </summary>
    Private Sub CreateCurrentBenefitsToRemoveDataSet(ByRef dsScriptItems As dsQUALATIAScriptItem)
        Dim rowIndex As Integer
        Dim rowScriptItems As dsQUALATIAScriptItem.ScriptItemsRow
        Dim catSubcat As String
        Dim foodSetId As String
        Dim issuedQuantity As Double
        Dim availQuantity As Double
        Dim dView As DataView
        Dim dViewDirectShip As DataView

        'Accept all changes so that the Original row values,
        'which are what we need, are not overwritten
        '(without this, the AvailQuantity would be the Remaining quantity
        'because disabling the user from entering a higher quantity into
        'the cell causes an edit to occur).
        mDataSet.CurrentRemainingBenefits.AcceptChanges()
        mDataSet.CurrentRemainingBenefits_DirectShip.AcceptChanges()

        dView = mDataSet.CurrentRemainingBenefits.DefaultView
        dViewDirectShip = mDataSet.CurrentRemainingBenefits_DirectShip.DefaultView

        For rowIndex = 0 To dgvVoidBenefits.Rows.Count - 1
            ' The Quantity cell converts implicitly to Double and is in the units the void grid
            ' shows.
            issuedQuantity = dgvVoidBenefits.Rows(rowIndex).Cells("Quantity").Value
            If issuedQuantity > 0 Then
                catSubcat = dgvVoidBenefits.Rows(rowIndex).Cells("PK_VoidCategory").Value
                foodSetId = dgvVoidBenefits.Rows(rowIndex).Cells("PK_VoidSubCategory").Value
                ' CatSubcat is the category followed by the subcategory, for example "02" & "100"
                ' = "02100". Mid(…,1,2) and Mid(…,3,3) split it back into "02" and "100".
                dView.RowFilter = "CatSubcat = '" & catSubcat & foodSetId & "'"
                ' The descending sort means the largest lots are used first, so fewer script items
                ' are needed.
                dView.Sort = "AvailQuantity DESC"
                Dim loadDirectShip As Boolean = False
                ' Or evaluates both sides, so the EbtIssuanceNumber cell is read even when the
                ' view is empty.
                If dView.Count = 0 Or dgvVoidBenefits.Rows(rowIndex).Cells("EbtIssuanceNumber").Value.ToString = "0" Then
                    loadDirectShip = True
                End If

                If loadDirectShip = False Then
                    ' Worked example: a void of 5 against lots of 4 and 3 writes 4 (5-4=1 left),
                    ' then min(1,3)=1 (1-3=-2 left), and the next pass exits because the amount is
                    ' no longer positive.
                    For Each dRow As DataRowView In dView
                        If issuedQuantity <= 0 Then
                            Exit For
                        End If
                        rowScriptItems = dsScriptItems.ScriptItems.NewScriptItemsRow
                        rowScriptItems.IssuanceNumber = dRow("IssuanceNumber")
                        rowScriptItems.Category = Mid(dRow("CatSubcat"), 1, 2)
                        rowScriptItems.Sub_Cat = Mid(dRow("CatSubcat"), 3, 3)
                        rowScriptItems.DistributionItemId = dRow("DistributionItemId")
                        rowScriptItems.FoodInstrumentId = dRow("FoodInstrumentId")
                        rowScriptItems.FoodInstrumentSetId = 0
                        availQuantity = Convert.ToDouble(dRow("AvailQuantity"))
                        If issuedQuantity > availQuantity Then
                            ' Each script item is capped at its own lot's AvailQuantity and passed
                            ' to ConvertDoubleToPackedDecimal with the "999v99" picture.
                            rowScriptItems.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(availQuantity, "999v99")
                        Else
                            rowScriptItems.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(issuedQuantity, "999v99")
                        End If
                        dsScriptItems.ScriptItems.AddScriptItemsRow(rowScriptItems)
                        ' The full lot is subtracted even when it was only partly used, so the
                        ' amount can go negative, which ends the loop on the next pass.
                        issuedQuantity = issuedQuantity - availQuantity
                    Next dRow
                Else
                    'Get the Issued value not remaining value
                    dViewDirectShip.RowFilter = "CatSubcat = '" & catSubcat & foodSetId & "'"
                    dViewDirectShip.Sort = "AvailQuantity DESC"
                    ' Every matching direct-ship row produces a script item. Rows reached after
                    ' the requested amount is used up are sent with quantity 0; for example, 5
                    ' against lots of 4, 4 and 4 gives 4, 1 and 0.
                    If dViewDirectShip.Count > 0 Then
                        For Each dRow As DataRowView In dViewDirectShip
                            Dim remainQuantity As Integer = 0
                            If issuedQuantity > 0 Then
                                availQuantity = Convert.ToDouble(dRow("AvailQuantity"))
                                If issuedQuantity > availQuantity Then
                                    ' CInt rounds to the nearest whole number with ties to even,
                                    ' so 2.5 becomes 2 and 3.5 becomes 4.
                                    remainQuantity = CInt(availQuantity)
                                Else
                                    remainQuantity = CInt(issuedQuantity)
                                End If
                                issuedQuantity = issuedQuantity - availQuantity
                            Else
                                remainQuantity = 0
                            End If

                            rowScriptItems = dsScriptItems.ScriptItems.NewScriptItemsRow
                            rowScriptItems.IssuanceNumber = dRow("IssuanceNumber")
                            rowScriptItems.Category = Mid(dRow("CatSubcat"), 1, 2)
                            rowScriptItems.Sub_Cat = Mid(dRow("CatSubcat"), 3, 3)
                            rowScriptItems.DistributionItemId = dRow("DistributionItemId")
                            rowScriptItems.FoodInstrumentId = dRow("FoodInstrumentId")
                            ' Current items always carry food instrument set 0, whereas future
                            ' items take FoodSetId from their row.
                            rowScriptItems.FoodInstrumentSetId = 0
                            rowScriptItems.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(remainQuantity, "999v99")
                            dsScriptItems.ScriptItems.AddScriptItemsRow(rowScriptItems)

                        Next dRow
                    End If
                End If
            End If
        Next rowIndex
    End Sub

    ''' <summary>
    ''' Copies every FutureVoid row into the caller's dataset without any user input, so every
    ''' future benefit in the balance reply is voided. A category of exactly "19" has its quantity
    ''' divided by 100, for example 1250 becomes 12.5.
    ''' </summary>
    Private Sub CreateFutureBenefitsToRemoveDataSet(ByRef dsScriptItems As dsQUALATIAScriptItem)
        Dim rowIndex As Integer
        Dim rowScriptItems As dsQUALATIAScriptItem.ScriptItemsRow

        For rowIndex = 0 To mDataSet.FutureVoid.Rows.Count - 1
            rowScriptItems = dsScriptItems.ScriptItems.NewScriptItemsRow
            rowScriptItems.IssuanceNumber = mDataSet.FutureVoid.Rows(rowIndex)("EbtIssuanceNbr")
            rowScriptItems.Category = mDataSet.FutureVoid.Rows(rowIndex)("PK_VoidCategory")
            rowScriptItems.Sub_Cat = mDataSet.FutureVoid.Rows(rowIndex)("PK_VoidSubCategory")

            ' This is an exact match on the whole category, whereas the remaining grid compares
            ' only the first two characters of PK_Category.
            If rowScriptItems.Category = "19" Then
                rowScriptItems.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(mDataSet.FutureVoid.Rows(rowIndex)("Quantity") / 100, "999v99")
            Else
                rowScriptItems.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(mDataSet.FutureVoid.Rows(rowIndex)("Quantity"), "999v99")
            End If
            rowScriptItems.DistributionItemId = mDataSet.FutureVoid.Rows(rowIndex)("VoidDistributionItemId")
            rowScriptItems.FoodInstrumentId = mDataSet.FutureVoid.Rows(rowIndex)("FoodInstrumentId")
            rowScriptItems.FoodInstrumentSetId = mDataSet.FutureVoid.Rows(rowIndex)("FoodSetId")
            dsScriptItems.ScriptItems.AddScriptItemsRow(rowScriptItems)
        Next rowIndex
    End Sub

    ''' <summary>
    ''' Fetches the household account XML and builds an EBTHouseholdAccount from it. It copies the
    ''' primary and alternate card numbers into the CardNumber cells of rows marked "P" and "A".
    ''' When a card exists but no row carries its mark, it picks a row and registers it through
    ''' mEbtHouseholdAccount.SetSPIRITCardholderID.
    ''' </summary>
    Private Sub GetCardNumbers()
        Dim alternateAvailable As Boolean = False
        Dim ebtHouseholdInfo As String
        Dim hhDataSet As dsEBTHouseholdAccount
        Dim householdAccount As EBTHouseholdAccount
        Dim alternateCardNumber As String
        Dim primaryCardNumber As String
        Dim foundPrimaryCardholder As Boolean
        Dim foundAlternateCardholder As Boolean

        ' The flag passed to the service is true only when an alternate cardholder ID is stored.
        If mParticipant.Household.EbtAlternateCardholderID.Trim.Length > 0 Then
            alternateAvailable = True
        End If

        ebtHouseholdInfo = ServiceAgents.ServiceInstance.ParticipantServices.LoadEBTHouseholdAccount(mParticipant.Household.HouseholdId.ToString(), System.Environment.MachineName, alternateAvailable, mClinicID, mAgencyID)

        Dim oTranslator As New WIC.Common.DataSetTranslator
        hhDataSet = New dsEBTHouseholdAccount()

        Try
            ' CheckForException may throw for an error reply. A message containing "DT1012" is
            ' treated as a new account: the empty dataset is kept and processing continues. Any
            ' other error is rethrown with its stack, and Load catches it and disables Send.
            oTranslator.CheckForException(ebtHouseholdInfo)

            Dim hhReader As New System.IO.StringReader(ebtHouseholdInfo)

            hhDataSet.ReadXml(hhReader)

            hhReader.Dispose()

        Catch ex As System.Exception
            If ex.Message.Contains("DT1012") Then
                'This is a new account.
            Else
                Throw
            End If
        End Try

        ' This local account object only supplies card numbers; the cardholder updates below go to
        ' mEbtHouseholdAccount.
        householdAccount = New EBTHouseholdAccount(hhDataSet, System.Environment.MachineName)

        primaryCardNumber = householdAccount.GetPrimaryCardNumber
        alternateCardNumber = householdAccount.GetAlternateCardNumber
        Dim membersRow As DataGridViewRow
        Dim authorizedRepRow As DataGridViewRow

        ' The alternate card is copied only inside this primary check, so an alternate number is
        ' not placed when there is no primary number.
        If primaryCardNumber.Trim.Length > 0 Then
            ' Load the card number into the RowID
            For Each membersRow In Me.dgvHouseholdMembers.Rows
                If membersRow.Cells("Cardholder").Value = "P" Then
                    membersRow.Cells("CardNumber").Value = primaryCardNumber
                    foundPrimaryCardholder = True
                End If
                If membersRow.Cells("Cardholder").Value = "A" Then
                    membersRow.Cells("CardNumber").Value = alternateCardNumber
                    foundAlternateCardholder = True
                End If
            Next
        End If

        'If the primary cardholder was not found among the Participant or Participant's proxies,
        'add the primary cardholder to the data set and SPIRIT DB
        If primaryCardNumber.Trim.Length > 0 AndAlso foundPrimaryCardholder = False Then
            For Each authorizedRepRow In Me.dgvHouseholdMembers.Rows
                If authorizedRepRow.Cells("MbrName").Value <> authorizedRepText Then
                    With authorizedRepRow
                        .Cells("Cardholder").Value = "P"
                        .Cells("CardNumber").Value = primaryCardNumber
                        foundPrimaryCardholder = True
                        If .Cells("StateWicID").Value = authorizedRepText Then
                            mEbtHouseholdAccount.SetSPIRITCardholderID(WIC.Common.Utilities.EBTHouseholdAccountActionCode.ActionCodeN, .Cells("ProxyTo").Value, .Cells("ProxySeqNumber").Value)
                        Else
                            mEbtHouseholdAccount.SetSPIRITCardholderID(WIC.Common.Utilities.EBTHouseholdAccountActionCode.ActionCodeN, .Cells("StateWicID").Value, "")
                        End If
                    End With
                    ' Exit For makes sure only one row receives the primary card.
                    Exit For
                End If
            Next
        End If

        'If the alternate cardholder was not found among the Participant or Participant's proxies,
        'add the alternate cardholder to the data set and SPIRIT DB
        If alternateCardNumber.Trim.Length > 0 AndAlso foundAlternateCardholder = False Then
            For Each authorizedRepRow In Me.dgvHouseholdMembers.Rows
                ' Takes the first row with the authorized-rep label, or failing that the last grid
                ' row, and registers it with action code A in the same proxy-or-member way as the
                ' primary branch.
                If authorizedRepRow.Cells("StateWicID").Value = authorizedRepText Or authorizedRepRow.Index = Me.dgvHouseholdMembers.RowCount - 1 Then
                    With authorizedRepRow
                        .Cells("Cardholder").Value = "A"
                        .Cells("CardNumber").Value = alternateCardNumber
                        If .Cells("StateWicID").Value = authorizedRepText Then
                            mEbtHouseholdAccount.SetSPIRITCardholderID(WIC.Common.Utilities.EBTHouseholdAccountActionCode.ActionCodeA, .Cells("ProxyTo").Value, .Cells("ProxySeqNumber").Value)
                        Else
                            mEbtHouseholdAccount.SetSPIRITCardholderID(WIC.Common.Utilities.EBTHouseholdAccountActionCode.ActionCodeA, .Cells("StateWicID").Value, "")
                        End If
                    End With
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Staff location is read first because every service call uses mClinicID and mAgencyID. Card
    ''' numbers are fetched only when a primary cardholder ID is stored, and only after the member
    ''' grid exists. Any exception disables Send, so nothing can be sent from a partly loaded form.
    ''' </summary>
    Private Sub frmEBTVoidReplaceBenefits_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Try
            mAgencyID = ApplicationManager.CurrentStaffMember.Location.AgencyId
            mClinicID = ApplicationManager.CurrentStaffMember.Location.ClinicId

            btnSendEbtData.Enabled = True

            LoadHouseholdMembers()
            If mParticipant.Household.EbtPrimaryCardholderID.Trim.Length > 0 Then
                GetCardNumbers()
            End If
            GetRemainingEbtBenefits()

            ' When no benefits are listed, the form shows a message and closes with OK.
            If dgvRemainingBenefits.Rows.Count = 0 Then
                MsgBox("There are no benefits eligible to be removed.", , Me.Text)
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
            ' The package-size group is set from the checkbox's starting state, the same way
            ' cbReissueBenefits_CheckedChanged sets it later.
            If cbReissueBenefits.Checked = False Then
                gbPackageSize.Enabled = False
            Else
                gbPackageSize.Enabled = True
            End If

        Catch ex As Exception
            btnSendEbtData.Enabled = False
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Cancel is the result the caller sees when the user backs out without sending.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the current items from the void grid and, only when FutureVoid has rows, the future
    ''' items; otherwise an empty dataset is sent. A benefit error shows the communication status
    ''' and leaves the form open. A data error shows QualatiaErrorCode and reloads the balances,
    ''' which discards edits. Success records the reissue choice and closes with OK. Any other
    ''' return code leaves "Communicating with EBT Provider" as the status.
    ''' </summary>
    Private Sub btnSendEbtData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendEbtData.Click
        Me.Cursor = Cursors.WaitCursor
        Dim issuanceReturnCode As WIC.Common.Utilities.EBTIssuanceReturnCode
        Dim dsQUALATIAScriptItems As New dsQUALATIAScriptItem()
        Dim dsQUALATIAScriptItemsFuture As New dsQUALATIAScriptItem()
        Dim ds As New dsEBTAccountBalance()
        Dim ebtCheckProcess As WIC.Windows.FoodInstruments.CheckProcess

        Try
            lblStatus.Text = "Communicating with EBT Provider"
            Me.btnSendEbtData.Enabled = False
            CreateCurrentBenefitsToRemoveDataSet(dsQUALATIAScriptItems)
            ' When FutureVoid is empty, the future dataset stays empty but is still passed to
            ' SendEBTVoid.
            If mDataSet.FutureVoid.Rows.Count > 0 Then
                CreateFutureBenefitsToRemoveDataSet(dsQUALATIAScriptItemsFuture)
            End If

            ebtCheckProcess = New WIC.Windows.FoodInstruments.CheckProcess(mClinicID, mAgencyID)
            issuanceReturnCode = ebtCheckProcess.SendEBTVoid(mParticipant.Member.ClinicId, mParticipant.Household.HouseholdId, dsQUALATIAScriptItems, dsQUALATIAScriptItemsFuture, mParticipant.StateWicId, mParticipant.GsChangeHouseholdId.HouseholdChangeEbtId, False, False, 3, False)

            Select Case issuanceReturnCode
                Case WIC.Common.Utilities.EBTIssuanceReturnCode.BenefitErrorReceived
                    lblStatus.Text = EBTStatusMsgCommError
                Case WIC.Common.Utilities.EBTIssuanceReturnCode.DtErrorReceived
                    lblStatus.Text = EBTStatusMsgDTError
                    MsgBox("A data error was encountered with the following details:" & vbCrLf & vbCrLf & ebtCheckProcess.QualatiaErrorCode, , Me.Text)
                    GetRemainingEbtBenefits()
                    ' Exit Sub inside the Try still runs Finally, so Send is enabled again after
                    ' the reload.
                    Exit Sub
                Case WIC.Common.Utilities.EBTIssuanceReturnCode.BenefitsReceived
                    lblStatus.Text = EBTStatusMsgSuccess
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK

                    ' The reissue flag and the proration code are both recorded on success, even
                    ' when reissue is unchecked. Select Case True picks the first checked option:
                    ' full gives "0", three quarters "1", half "2", and anything else "3".
                    mParticipant.GsChangeHouseholdId.ReissueFullBenefits = cbReissueBenefits.Checked
                    Select Case True
                        Case rbFull.Checked
                            mParticipant.GsChangeHouseholdId.FoodPackageProration = "0"
                        Case rbThreeQuarters.Checked
                            mParticipant.GsChangeHouseholdId.FoodPackageProration = "1"
                        Case rbHalf.Checked
                            mParticipant.GsChangeHouseholdId.FoodPackageProration = "2"
                        Case Else
                            mParticipant.GsChangeHouseholdId.FoodPackageProration = "3"
                    End Select


                    Me.Close()
                    Exit Sub
            End Select
        Catch ex As System.Exception
            ' On an exception the result is Cancel, but the form stays open so the user can try
            ' again.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            HandleException(ex, Me.Text)
            Exit Sub
        Finally
            ' Finally runs on every path, including the paths that close the form, and restores
            ' the button and the cursor.
            Me.btnSendEbtData.Enabled = True
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnReset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReset.Click
        Try
            ResetDefaultVoidBenefits()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Changes only the displayed text, not the bound value: 12.5 is shown as "12.50", and with a
    ''' current culture of en-US 1234.5 is shown as "1,234.50". Any parse failure is passed to
    ''' HandleException.
    ''' </summary>
    Private Sub dgvRemainingBenefits_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvRemainingBenefits.CellFormatting
        Try
            If e.ColumnIndex = dgvRemainingBenefits.Columns("Issued").Index _
            Or e.ColumnIndex = dgvRemainingBenefits.Columns("Remaining").Index _
            Or e.ColumnIndex = dgvRemainingBenefits.Columns("Returned").Index Then
                Dim doubleValue As Double = Double.Parse(e.Value.ToString())
                e.Value = doubleValue.ToString("N2")
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub dgvVoidBenefits_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles dgvVoidBenefits.CellFormatting
        Try
            ' The void Quantity column is displayed with two decimals, the same way as the
            ' remaining grid.
            If e.ColumnIndex = dgvVoidBenefits.Columns("Quantity").Index Then
                Dim doubleValue As Double = Double.Parse(e.Value.ToString)
                e.Value = doubleValue.ToString("N2")
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on CellValidating and checks only editable Quantity cells. A non-numeric entry, or one
    ''' above the limits, cancels validation, shows the reasons and restores the committed value.
    ''' Direct-ship rows (EbtIssuanceNumber 0) are checked against Issued and other rows against
    ''' Remaining, both taken from the remaining grid at the same row index. Every row is also
    ''' capped at InitialQuantity.
    ''' </summary>
    Private Sub dgvVoidBenefits_SelectionChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles dgvVoidBenefits.CellValidating
        Dim rowIndex As Integer
        Dim alertText As String
        Dim maxValue As Double

        rowIndex = e.RowIndex
        alertText = ""
        maxValue = 0
        Try
            If (rowIndex > -1) AndAlso ((e.ColumnIndex = dgvVoidBenefits.Columns("Quantity").Index) _
                AndAlso (dgvVoidBenefits.Rows(e.RowIndex).Cells(e.ColumnIndex).ReadOnly = False)) Then

                If IsNumeric(dgvVoidBenefits.Rows(rowIndex).Cells("Quantity").EditedFormattedValue) Then
                    ' EditedFormattedValue is used so that the check sees the text being edited
                    ' rather than the last committed value.
                    If Convert.ToDouble(dgvVoidBenefits.Rows(rowIndex).Cells("EbtIssuanceNumber").EditedFormattedValue) = 0 Then
                        'This is a Direct Ship item
                        If Convert.ToDouble(dgvVoidBenefits.Rows(rowIndex).Cells("Quantity").EditedFormattedValue) > Convert.ToDouble(dgvRemainingBenefits.Rows(rowIndex).Cells("Issued").Value) Then
                            alertText = "You are attempting to remove benefits in excess of the" & vbCrLf & _
                                        "issued direct shipped benefits for that distribution item."
                        End If
                    Else
                        If Convert.ToDouble(dgvVoidBenefits.Rows(rowIndex).Cells("Quantity").EditedFormattedValue) > Convert.ToDouble(dgvRemainingBenefits.Rows(rowIndex).Cells("Remaining").Value) Then
                            alertText = "You are attempting to remove benefits in excess of the" & vbCrLf & _
                                        "remaining benefits for that distribution item."
                        End If
                    End If

                    ' For example, an InitialQuantity of 2000 in category "19" gives a maximum of
                    ' 20, so entering 25 adds the maximum message.
                    maxValue = Convert.ToDouble(dgvRemainingBenefits.Rows(rowIndex).Cells("InitialQuantity").Value)

                    If dgvRemainingBenefits.Rows(rowIndex).Cells("PK_Category").Value = "19" Then
                        maxValue = maxValue / 100
                    End If


                    If Convert.ToDouble(dgvVoidBenefits.Rows(rowIndex).Cells("Quantity").EditedFormattedValue) > maxValue Then
                        If Not alertText = "" Then
                            ' When both checks fail, their messages are joined with a blank line
                            ' so the user sees everything in one box.
                            alertText = alertText & vbCrLf & vbCrLf
                        End If
                        alertText = alertText & "You are attempting to remove benefits in excess of the" & vbCrLf & _
                                            "maximum allowable benefits (" & maxValue & ")."
                    End If

                    If Not alertText = "" Then
                        ' Cancelling keeps the focus in the cell, and RefreshEdit puts the
                        ' committed value back in the editor, discarding the typed text.
                        e.Cancel = True
                        MsgBox(alertText, MsgBoxStyle.Information, Me.Text)
                        dgvVoidBenefits.RefreshEdit()
                    Else
                        ' A valid entry turns the cell white, replacing any earlier colour.
                        dgvVoidBenefits.Rows(rowIndex).Cells("Quantity").Style.BackColor = Color.White
                    End If
                Else
                    e.Cancel = True
                    MsgBox("Only numeric entries are allowed.", MsgBoxStyle.Information, Me.Text)
                    dgvVoidBenefits.RefreshEdit()
                End If
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub cbReissueBenefits_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbReissueBenefits.CheckedChanged
        ' Package size matters only for a reissue, so its group is enabled only while the reissue
        ' box is checked.
        If cbReissueBenefits.Checked = False Then
            gbPackageSize.Enabled = False
        Else
            gbPackageSize.Enabled = True
        End If
    End Sub

End Class
