Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports WIC.FoodInstruments
Imports WIC.Participant
Imports WIC.Shared.Security
Imports WIC.Debug
Imports System.IO

Public Class frmEBTFoodAdjWiz

    Private mParticipant As WIC.Participant.Participant
    Private mException As Exception = Nothing
    Private mAgeCategoryId As String
    Private mAgencyID As String
    Private mClinicID As String

    Public ReadOnly Property Exception() As Exception
        Get
            Return mException
        End Get
    End Property

    Public Sub New(ByVal p As WIC.Participant.Participant)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Show the form in the center of the screen
        StartPosition = FormStartPosition.CenterParent

        mParticipant = p
    End Sub


    Private Function GetCurrentIssuanceNumber(ByRef dataSet As dsEBTAccountBalance) As String
        Dim rowIndex As Integer = 0
        Dim dv As DataView = dataSet.CurrentRemainingBenefits.DefaultView
        Dim row As DataRowView
        Dim issuanceNumbers As List(Of String)
        Dim tempIssuanceNumbers As List(Of String)
        Dim issuanceNumber As String
        Dim prevCatSubcat As String
        Dim prevQuantity As String
        Dim currCatSubcat As String
        Dim currQuantity As String
        Dim res As String

        ' CurrentIssuance row 0 is read directly, so at least one row is required. The first
        ' item's category plus subcategory, with its InitialQuantity, seeds the filter.
        prevCatSubcat = dataSet.CurrentIssuance.Rows(0).Item("PK_Category") & dataSet.CurrentIssuance.Rows(0).Item("PK_Subcategory")
        prevQuantity = dataSet.CurrentIssuance.Rows(0).Item("InitialQuantity")
        ' Later items reuse this filter by swapping the previous values for the current ones
        ' through string Replace.
        dv.RowFilter = "CatSubcat = '" & prevCatSubcat & "' AND AvailQuantity <= '" & prevQuantity & "'"

        'Get list of issuance numbers that match the first item on the current issuance.
        issuanceNumbers = New List(Of String)
        ' Each later item is matched against the first item's candidate list, not against the
        ' previous narrowed one. A single match returns at once.
        tempIssuanceNumbers = New List(Of String)
        'Get issuance numbers for the same cat\subcat and qty <= current issuance
        For Each row In dv
            Dim fi As FoodInstrument
            Dim fis As FoodInstrumentSet

            fi = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentByID(row("FoodInstrumentId"))
            'Use issuance for food instrument that are in the household account
            If Not fi Is Nothing Then
                fis = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentSet(fi.SerialNo)
                If Not fis Is Nothing Then
                    'include only food on the same state id
                    If fis.StateWicId = mParticipant.StateWicId Then
                        issuanceNumbers.Add(row("IssuanceNumber"))
                    End If
                End If
            End If
        Next

        'Item left
        'Return the only issuance number found.
        If issuanceNumbers.Count = 1 Then
            Return issuanceNumbers(0)
        End If

        'Move to next item for current issuance
        For rowIndex = 1 To dataSet.CurrentIssuance.Rows.Count - 1
            currCatSubcat = dataSet.CurrentIssuance.Rows(rowIndex).Item("PK_Category") & dataSet.CurrentIssuance.Rows(rowIndex).Item("PK_Subcategory")
            currQuantity = dataSet.CurrentIssuance.Rows(rowIndex).Item("InitialQuantity")
            res = dv.RowFilter.Replace(prevCatSubcat, currCatSubcat)
            res = res.Replace(prevQuantity, currQuantity)
            dv.RowFilter = res
            For Each row In dv
                'Keep the issuance numbers that match the current issuance item
                If issuanceNumbers.Contains(CStr(row("IssuanceNumber"))) Then
                    tempIssuanceNumbers.Add(CStr(row("IssuanceNumber")))
                End If
            Next

            'Return the issuance number that was left
            If tempIssuanceNumbers.Count = 1 Then
                Return tempIssuanceNumbers(0)
            End If

            tempIssuanceNumbers.Clear()

            prevCatSubcat = currCatSubcat
            prevQuantity = currQuantity
        Next
        tempIssuanceNumbers.Clear()

        'issuace id = XXXXX and cat not in (zzz, yyy, xxx,...)
        res = "IssuanceNumber = 'XXXXX' AND CatSubcat NOT IN("
        For rowIndex = 0 To dataSet.CurrentIssuance.Rows.Count - 1
            res = res & "'" & dataSet.CurrentIssuance.Rows(rowIndex).Item("PK_Category") & dataSet.CurrentIssuance.Rows(rowIndex).Item("PK_Subcategory") & "',"
        Next
        ' Drops the trailing comma left by the loop above.
        res = res.Remove(res.Length - 1)
        res = res & ")"

        Dim tempIssuanceNbr As String
        'Loop thro each issuance to search for purchase after the first item
        For Each tempIssuanceNbr In issuanceNumbers
            dv.RowFilter = res.Replace("XXXXX", tempIssuanceNbr)

            'If issuance number has purchase of other items save it
            For Each row In dv
                tempIssuanceNumbers.Add(tempIssuanceNbr)
                Exit For
            Next
        Next

        'Remove issuances that have purchases of other items.
        For Each issuanceNumber In tempIssuanceNumbers
            issuanceNumbers.Remove(issuanceNumber)
        Next

        ' At this point the first remaining candidate is returned, in the order the
        ' remaining-benefit view produced them.
        Return issuanceNumbers(0)
    End Function

    Private Function GetCurrentIssuances(ByRef dataSet As dsEBTAccountBalance) As dsQUALATIAScriptItem

        Dim newDs As dsQUALATIAScriptItem = New dsQUALATIAScriptItem
        Dim row As DataRowView
        Dim curritemcatsubcat As String
        Dim currItemQty As Double
        Dim prevCatSubcat As String
        Dim availQty As Double

        ' XXXXX matches the placeholder in res, so the first Replace puts the first item's code in
        ' place. Each later item then replaces the previous code.
        prevCatSubcat = "XXXXX"

        Dim dv As Data.DataView = dataSet.CurrentRemainingBenefits.DefaultView

        'Get list of issuance numbers that match the first item on the current issuance.
        If dataSet.CurrentIssuance.Rows.Count > 0 Then
            Dim rowIndex As Integer = 0
            Dim res As String = "CatSubcat = XXXXX"

            'Loop thro current issuance to find items that was purchased
            For rowIndex = 0 To dataSet.CurrentIssuance.Rows.Count - 1
                'Bypass items already in QUALATIA
                If Not CBool(dataSet.CurrentIssuance.Rows(rowIndex).Item("DirectShip")) Then
                    curritemcatsubcat = dataSet.CurrentIssuance.Rows(rowIndex).Item("PK_Category") & dataSet.CurrentIssuance.Rows(rowIndex).Item("PK_Subcategory")
                    currItemQty = Convert.ToDouble(dataSet.CurrentIssuance.Rows(rowIndex).Item("InitialQuantity"))
                    'Conversion of cereal quantity
                    If dataSet.CurrentIssuance.Rows(rowIndex).Item("PK_Category") = "19" Then
                        ' Category "19" quantities are divided by 100 before comparing with
                        ' AvailQuantity. Example: 1800 becomes 18.
                        currItemQty /= 100
                    End If


                    If currItemQty <= 0 Then
                        Continue For
                    End If

                    res = res.Replace(prevCatSubcat, curritemcatsubcat)
                    dv.RowFilter = res
                    ' Rows with the largest AvailQuantity are used first, which keeps the number
                    ' of script rows small.
                    dv.Sort = "AvailQuantity DESC"

                    'See if any issuance is having sufficient quantity
                    prevCatSubcat = curritemcatsubcat

                    For Each row In dv
                        Dim fi As FoodInstrument
                        Dim scriptItem As dsQUALATIAScriptItem.ScriptItemsRow
                        Dim fis As FoodInstrumentSet

                        fi = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentByID(row("FoodInstrumentId"))
                        If Not fi Is Nothing Then
                            'Use issuance for food instrument that are in the household account
                            fis = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentSet(fi.SerialNo)
                            If Not fis Is Nothing Then
                                'use available issuance that is for current participant
                                If fis.StateWicId = mParticipant.StateWicId Then
                                    availQty = Convert.ToDouble(row("AvailQuantity"))
                                    ' When this row covers the rest of the need, the quantity
                                    ' recorded is what is left on the row after the need is taken.
                                    ' Otherwise the whole row is recorded and the need shrinks by
                                    ' it. Example: a need of 8 against rows of 5 and 4 records 5,
                                    ' then 1.
                                    If currItemQty < availQty Then
                                        availQty -= currItemQty
                                        currItemQty = 0
                                    Else
                                        currItemQty -= availQty
                                    End If

                                    'Add script item row record
                                    scriptItem = newDs.ScriptItems.NewScriptItemsRow()
                                    scriptItem.IssuanceNumber = row("IssuanceNumber")
                                    scriptItem.Category = dataSet.CurrentIssuance.Rows(rowIndex).Item("PK_Category")
                                    scriptItem.Sub_Cat = dataSet.CurrentIssuance.Rows(rowIndex).Item("PK_Subcategory")
                                    scriptItem.DistributionItemId = row("DistributionItemId")
                                    scriptItem.FoodInstrumentId = row("FoodInstrumentId")
                                    ' Current script items carry 0 as the set ID. Future items
                                    ' carry the foodset's own ID.
                                    scriptItem.FoodInstrumentSetId = 0
                                    scriptItem.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(availQty, "999v99")
                                    newDs.ScriptItems.AddScriptItemsRow(scriptItem)

                                    ' If the rows run out before the need reaches zero, the rest
                                    ' of the need is not recorded.
                                    If currItemQty = 0 Then
                                        Exit For
                                    End If
                                End If
                            End If
                        End If
                    Next
                End If
            Next
        End If
        Return newDs
    End Function

    Private Function GetFutureIssuances() As dsQUALATIAScriptItem
        Dim dicFoodsets As Dictionary(Of String, List(Of WIC.FoodInstruments.EBTFoodSet))
        Dim fiListItems As FoodInstrumentListItems
        Dim newDs As dsQUALATIAScriptItem

        'Get foodsets for participant
        dicFoodsets = LoadFoodsets()

        'Get participant's current foodinstrument 
        fiListItems = GetFoodInstruments()

        'Compare foodinsruments/foodsets backwoods
        newDs = GetRemoveDatasets(dicFoodsets, fiListItems)

        Return newDs
    End Function

    Private Function LoadFoodsets() As Dictionary(Of String, List(Of WIC.FoodInstruments.EBTFoodSet))
        Dim dunno As Dictionary(Of String, List(Of WIC.FoodInstruments.EBTFoodSet))
        Dim fs As WIC.FoodInstruments.EBTFoodSets
        Dim foodset As WIC.FoodInstruments.EBTFoodSet
        Dim listFoodsets As List(Of WIC.FoodInstruments.EBTFoodSet)

        dunno = New Dictionary(Of String, List(Of WIC.FoodInstruments.EBTFoodSet))
        fs = New WIC.FoodInstruments.EBTFoodSets


        fs = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEBTFoodSets(mParticipant.StateWicId, "", Today)

        For Each foodset In fs
            'Ignore foodsets that has been purchased
            If foodset.FIRSTUSEDATE <= Today Then
                Continue For
            End If

            If dunno.Keys.Contains(foodset.SERIALNO) Then
                'Add other foodsets of FI
                dunno(foodset.SERIALNO).Add(foodset)
            Else
                'New foodinstrument found, add it to the list
                listFoodsets = New List(Of WIC.FoodInstruments.EBTFoodSet)
                listFoodsets.Add(foodset)
                dunno.Add(foodset.SERIALNO, listFoodsets)
            End If
        Next

        Return dunno
    End Function

    Private Function GetFoodInstruments() As WIC.FoodInstruments.FoodInstrumentListItems

        Dim fiParticipantList As WIC.FoodInstruments.FoodInstrumentListItems

        fiParticipantList = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFisByLastUseDate(mParticipant.Household.HouseholdId, mParticipant.StateWicId, Today, "")

        'Filter to only get Script Item rows that have not been voided, are not stolen or lost and the first use date is today or after.
        Dim fis_filter As Filters = New Filters
        'Get current food instruments
        fis_filter.Add(New Filter("VoidedDate", OperatorType.EqualTo, Date.MinValue), ComparerType.And_)
        fis_filter.Add(New Filter("ReportedStolenDate", OperatorType.EqualTo, Date.MinValue), ComparerType.And_)
        fis_filter.Add(New Filter("ReportedLostDate", OperatorType.EqualTo, Date.MinValue), ComparerType.And_)
        ' Date.MinValue marks an unset date in these filters. All five conditions must hold
        ' together.
        fis_filter.Add(New Filter("FirstUseDate", OperatorType.GreaterThanEqualTo, Today), ComparerType.And_)
        fis_filter.Add(New Filter("PaidDate", OperatorType.EqualTo, Date.MinValue), ComparerType.And_)
        fiParticipantList = CType(fiParticipantList.Search(fis_filter), WIC.FoodInstruments.FoodInstrumentListItems)
        ' Future script rows are built in this last-use-date order.
        fiParticipantList.Sort("LastUseDate", SortDirection.Ascending)

        Return fiParticipantList
    End Function

    Private Function GetRemoveDatasets(ByRef dicFoodsets As Dictionary(Of String, List(Of WIC.FoodInstruments.EBTFoodSet)), ByRef fiListItems As WIC.FoodInstruments.FoodInstrumentListItems) As dsQUALATIAScriptItem
        Dim newDs As dsQUALATIAScriptItem
        Dim foodsets As List(Of WIC.FoodInstruments.EBTFoodSet)
        Dim foodset As WIC.FoodInstruments.EBTFoodSet
        Dim fiItem As WIC.FoodInstruments.FoodInstrumentListItem
        Dim scriptitem As dsQUALATIAScriptItem.ScriptItemsRow
        Dim issuanceNumber As String
        Dim Quantity As Double
        Dim x As Integer

        newDs = New dsQUALATIAScriptItem

        ' For an Integer, Nothing converts to 0, so this starts at the first item.
        For x = Nothing To fiListItems.Count - 1
            fiItem = fiListItems.Item(x)
            issuanceNumber = fiItem.SerialNumber

            'Good one
            If Not dicFoodsets.TryGetValue(issuanceNumber, foodsets) Then
                Continue For
            End If
            For Each foodset In foodsets
                'Add script item row record
                scriptitem = newDs.ScriptItems.NewScriptItemsRow()
                scriptitem.IssuanceNumber = foodset.EBTISSUANCENBR
                scriptitem.Category = foodset.FOODCATEGORYCD
                scriptitem.Sub_Cat = foodset.FOODSUBCATEGORYCD
                scriptitem.DistributionItemId = foodset.DISTRIBUTIONITEMID
                scriptitem.FoodInstrumentId = foodset.FOODINSTRUMENTID
                scriptitem.FoodInstrumentSetId = foodset.FOODINSTRUMENTSETID
                Quantity = Convert.ToDouble(foodset.ITEMQUANTITY)
                ' Same category "19" scaling as for current items. Example: 2400 becomes 24.
                If foodset.FOODCATEGORYCD = "19" Then
                    Quantity = Quantity / 100
                End If
                scriptitem.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(Quantity, "999v99")
                newDs.ScriptItems.AddScriptItemsRow(scriptitem)
            Next
        Next

        Return newDs
    End Function

    Private Sub frmEBTFoodAdjWiz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            Dim res As ResourceManager
            res = New ResourceManager
            Me.Icon = res.GetIcon(4128)

            With WIC.Shared.Security.ApplicationManager.CurrentStaffMember
                ' Agency and clinic come from the signed-in staff member's location, not the
                ' participant's. Both are sent on the balance, redemption and void calls.
                mAgencyID = .Location.AgencyId
                mClinicID = .Location.ClinicId
            End With

        Catch exp As Exception
            Throw exp
        End Try
    End Sub


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' The Finally block resets this cursor on every Exit Sub, Return and exception.
            Me.Cursor = Cursors.WaitCursor
            ' Select Case True runs the first branch whose radio button is checked. With none
            ' checked, no branch runs and the form stays open.
            Select Case True
                Case rbChangeFoodIssued.Checked
                    Dim dataSet As dsEBTAccountBalance
                    Dim osQUALATIAScriptItem As dsQUALATIAScriptItem
                    Dim fsQUALATIAScriptItem As dsQUALATIAScriptItem
                    Dim dvQUALATIAScriptItem As DataView = Nothing
                    Dim fs As WIC.FoodInstruments.EBTFoodSets
                    Dim listIssuanceNumbers As List(Of Integer)
                    Dim issuanceNumbers() As Integer
                    Dim foodset As WIC.FoodInstruments.EBTFoodSet
                    Dim foodCategoryForm As frmEBTFoodAdjWiz_FoodCategory

                    '----------------------------
                    'Change a food already issued
                    '----------------------------

                    'Get participant's remaining benefits
                    dataSet = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetRemainingEbtBenefits(mParticipant.Household.HouseholdId, mParticipant.Member.StateWicId, mClinicID, mAgencyID, True, "000000000000000")

                    'Get list of current active issuance
                    listIssuanceNumbers = New List(Of Integer)
                    fs = New WIC.FoodInstruments.EBTFoodSets
                    'Get current food foodsets on current issuances
                    fs = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEBTFoodSets(mParticipant.StateWicId, "", Nothing)

                    '30919: Need to include direct shipped items to the remaining issuance id
                    'Build list of issuance number that are still active.
                    For Each foodset In fs
                        'use foodsets that were not voided, belong in valid issuance and have not yet been added
                        If foodset.VoidedDate = Nothing AndAlso _
                            foodset.LASTUSEDATE >= Today AndAlso _
                            listIssuanceNumbers.Contains(foodset.EBTISSUANCENBR) = False Then
                            ' Each active, unvoided issuance number is added once, regardless of
                            ' how many foodsets share it.
                            listIssuanceNumbers.Add(foodset.EBTISSUANCENBR)
                        End If
                    Next
                    issuanceNumbers = listIssuanceNumbers.ToArray()

                    'Don't go any further if there are no benefits on the account
                    If issuanceNumbers.Length = 0 AndAlso dataSet.CurrentRemainingBenefits_DirectShip.Count = 0 Then
                        MessageBox.Show("There are no benefits to change on the household account.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Exit Sub
                    End If

                    'Start ebt wizard
                    foodCategoryForm = New frmEBTFoodAdjWiz_FoodCategory(mParticipant, dataSet, issuanceNumbers)
                    ' The child form's constructor errors are read from its Exception property and
                    ' rethrown here, before the form is shown.
                    If Not foodCategoryForm.Exception Is Nothing Then
                        foodCategoryForm.Dispose()
                        Throw foodCategoryForm.Exception
                    End If
                    foodCategoryForm.StartPosition = FormStartPosition.CenterParent
                    If foodCategoryForm.ShowDialog() = DialogResult.OK Then
                        Me.DialogResult = DialogResult.OK
                        foodCategoryForm.Dispose()
                    Else
                        If Not foodCategoryForm.Exception Is Nothing Then
                            foodCategoryForm.Dispose()
                            Throw foodCategoryForm.Exception
                        End If
                        foodCategoryForm.Dispose()
                        ' Leaving without Close keeps this wizard open after the child is
                        ' cancelled.
                        Exit Sub
                    End If

                    Me.Close()
                    Return

                Case rbAddFormulaToCurrentMonth.Checked
                    '-----------------------------
                    'Add more formula to the month
                    '-----------------------------
                    Dim toIBCT As frmEBTFoodAdjWiz_AddFormula

                    toIBCT = New frmEBTFoodAdjWiz_AddFormula(mParticipant)
                    If Not toIBCT.Exception Is Nothing Then
                        toIBCT.Dispose()
                        Throw toIBCT.Exception
                    End If
                    If toIBCT.ShowDialog() = DialogResult.OK Then
                        Me.DialogResult = DialogResult.OK
                        toIBCT.Dispose()
                    Else
                        If Not toIBCT.Exception Is Nothing Then
                            toIBCT.Dispose()
                            Throw toIBCT.Exception
                        End If
                        toIBCT.Dispose()
                        Exit Sub
                    End If
                    Me.Close()
                    Return

                Case rbVoidFutureBenefits.Checked
                    'Code copied from frmEBT_Void
                    'When using the Void Future Benefits option, the food script can be edited and a reason can be added once passed the ITS signature form.


                    Dim frmvoid As Windows.FoodInstruments.frmEBTIssuancetoVoid

                    'Start ebt wizard
                    frmvoid = New Windows.FoodInstruments.frmEBTIssuancetoVoid
                    If Not frmvoid.Exception Is Nothing Then
                        frmvoid.Dispose()
                        Throw frmvoid.Exception
                    End If

                    frmvoid.Mode = Windows.FoodInstruments.frmEBTIssuancetoVoid.ModeEnum.FoodAdjWiz
                    frmvoid.HouseholdId = mParticipant.Household.HouseholdId
                    frmvoid.StateWicID = mParticipant.StateWicId
                    frmvoid.ClinicID = mParticipant.Member.ClinicId
                    If frmvoid.ShowDialog() = DialogResult.OK Then
                        Me.DialogResult = DialogResult.OK
                        frmvoid.Dispose()
                    Else
                        If Not frmvoid.Exception Is Nothing Then
                            frmvoid.Dispose()
                            Throw frmvoid.Exception
                        End If
                        frmvoid.Dispose()
                        Exit Sub
                    End If

                    Me.Close()
                    Return

                Case rbVoidCurrentBenefits.Checked

                    'Confirmation message
                    If MessageBox.Show("Are you sure you want to void current and future benefits?", _
                        Me.Text, _
                        MessageBoxButtons.YesNo, _
                        MessageBoxIcon.Question) = DialogResult.Yes Then

                        Dim serviceRedemptions As WIC.FoodInstruments.ServiceSiteRedemptionItems

                        serviceRedemptions = New WIC.FoodInstruments.ServiceSiteRedemptionItems
                        Dim message As String = _
                            "Communication timeout prior to benefit void." & ControlChars.CrLf & ControlChars.CrLf & _
                            "No attempt to void current or future benefits was made." & ControlChars.CrLf & ControlChars.CrLf & _
                            "Would you like to try again?"
                        Dim userCancel As Boolean = False
                        Dim success As Boolean
                        Dim dst As DataSetTranslator
                        dst = New DataSetTranslator
                        Dim machineName As String
                        Dim xmlData As String
                        Dim fiSets As FoodInstrumentSets
                        Dim fiSet As FoodInstrumentSet
                        Dim fis As WIC.FoodInstruments.FoodInstruments
                        Dim i As Integer

                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

                        'Get all the foodinstrumentsets in the household.
                        fiSets = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentSetsForMember(mParticipant.StateWicId)
                        'remove any foodinstrumentsets are either already expired or have not started yet.
                        'Remove any foodinstrumentset that is not on a valid issuance.
                        If Not fiSets Is Nothing AndAlso fiSets.Count <> 0 Then
                            For Each fiSet In fiSets
                                'remove any food instruments that are either already expired or have not started yet.
                                If fiSet.LastUseDate < Today OrElse fiSet.FirstUseDate > Today Then
                                    fiSet.ReadyToDelete = True
                                Else
                                    fis = New WIC.FoodInstruments.FoodInstruments
                                    fis = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentsByFoodInstrumentSetID(CStr(fiSet.FoodInstrumentSetID))
                                    If Not fis Is Nothing AndAlso fis.Count > 0 Then
                                        ' Only the first food instrument of each set is checked. A
                                        ' Date compared with Nothing compares with Date.MinValue,
                                        ' so any set date counts as voided or paid.
                                        If fis(0).VoidedDate <> Nothing OrElse fis(0).PaidDate <> Nothing Then
                                            fiSet.ReadyToDelete = True
                                        End If

                                    End If
                                End If
                            Next
                            ' Removal runs backwards so that RemoveAt does not shift rows that
                            ' have not been visited yet.
                            For i = fiSets.Count - 1 To 0 Step -1
                                If fiSets(i).ReadyToDelete = True Then
                                    fiSets.RemoveAt(i)
                                End If
                            Next
                        End If
                        Do
                            ' success is reset on every pass, so the loop only ends on a reply
                            ' that passes CheckForException, a DT68 reply with sets left, or a
                            ' cancel.
                            success = True

                            ' The machine name is read again on every retry and sent with the
                            ' balance request.
                            machineName = System.Environment.MachineName
                            'Get the QUALATIA participant's remaining benefits.
                            xmlData = ServiceAgents.ServiceInstance.ParticipantServices.LoadEBTAccountBalance(mParticipant.Household.HouseholdId _
                            , "000000000000000" _
                            , "00000" _
                            , "00000" _
                            , mParticipant.Member.StateWicId _
                            , machineName _
                            , String.Empty _
                            , String.Empty _
                            , False _
                            , mClinicID _
                            , mAgencyID)

                            Try
                                'Check for any Redeemed FoodInstrument
                                dst.CheckForException(xmlData)
                                'If participant has redeemed benefits their account is invalid

                            Catch ex1 As System.Exception
                                success = False
                                ' Only a message ending in "Connection Timed Out." offers a retry.
                                ' Any other message except "DT68" is rethrown to the outer
                                ' handler.
                                If ex1.Message.EndsWith("Connection Timed Out.") = True Then
                                    'Display warning message.
                                    userCancel = MessageBox.Show(message, _
                                                Me.Text, _
                                                MessageBoxButtons.YesNo, _
                                                MessageBoxIcon.Question) = DialogResult.No
                                ElseIf ex1.Message.Contains("DT68") = True Then
                                    'If the specific message was returned that the EBT FoodInstruments are non-mathcing.
                                    '  Then we will assume that the host account no longer contains the other items to void benefits.
                                    If fiSets Is Nothing OrElse fiSets.Count = 0 Then
                                        'Display that there are not enough benefits to void.
                                        userCancel = True
                                        message = "There are not enough benefits remaining on the household account to" & ControlChars.CrLf & _
                                            "void current benefits.  Current benefits cannot be voided."
                                        MsgBox(message, MsgBoxStyle.Exclamation, Me.Text)
                                    Else
                                        'Recheck once more just to make sure that some user active within host stepped in.
                                        '  One example, within the host the user decided to reduce the refeed period,
                                        '  which removed all active issuance.
                                        success = True
                                    End If
                                Else
                                    userCancel = True
                                    Throw ex1
                                End If
                            End Try
                        Loop Until success Or userCancel

                        If userCancel = False Then
                            Dim dsEBTcurrentIssuance As dsQUALATIAScriptItem
                            Dim ebtBalance As dsEBTAccountBalance

                            'Read the xml string into the dataset.
                            ebtBalance = New dsEBTAccountBalance()
                            Dim sr As IO.StringReader = New IO.StringReader(xmlData)
                            ' The reply text from the last pass is what the checks below run on.
                            ebtBalance.ReadXml(sr)

                            message = "There are not enough benefits remaining on the household account to" & ControlChars.CrLf & _
                                            "void current benefits.  Current benefits cannot be voided."
                            'copied from VoidCurrentIssuance function
                            'check if QUALATIA and AS have no current benefits
                            If (ebtBalance.CurrentIssuance Is Nothing OrElse ebtBalance.CurrentIssuance.Rows.Count = 0) And _
                                    (fiSets Is Nothing OrElse fiSets.Count = 0) Then
                                'QUALATIA and AS have no current benefits
                                MsgBox(message, MsgBoxStyle.Exclamation, Me.Text)
                                userCancel = True
                            Else
                                'QUALATIA has no current issuance, but AS still has current fi sets
                                ' must be due to FIs have already been redeemed (ex from a food adj action and no signature)
                                'When this occurs, FIS have already been redeemed.
                                ' We must find the redemption data and void those
                                If (ebtBalance.CurrentIssuance Is Nothing OrElse ebtBalance.CurrentIssuance.Rows.Count = 0) AndAlso (fiSets.Count > 0) Then
                                    'Must have FI Set ID to get redemptions
                                    serviceRedemptions = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetServiceSiteRedemptionsByFoodInstrumentSetId(CStr(fiSets(0).FoodInstrumentSetID))
                                    If serviceRedemptions.Count > 0 Then
                                        For Each redemption As WIC.FoodInstruments.ServiceSiteRedemptionItem In serviceRedemptions
                                            ' The redeemed quantity is carried in
                                            ' FoodInstrumentItemRedeemedId.
                                            ' VoidServiceSiteRedemptions saves a return record
                                            ' only where this is above zero, and passes it on as
                                            ' that argument.
                                            redemption.FoodInstrumentItemRedeemedId = CInt(redemption.Quantity)
                                        Next
                                    End If
                                Else
                                    'QUALATIA has current benefits
                                    'Find redemptions for the items on the current script.
                                    dsEBTcurrentIssuance = GetCurrentIssuances(ebtBalance)
                                    If dsEBTcurrentIssuance.ScriptItems.Rows.Count > 0 Then
                                        'throws exception and will display "call help desk"
                                        serviceRedemptions = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetServiceSiteRedemptions(String.Empty, CInt(dsEBTcurrentIssuance.ScriptItems.Item(0).IssuanceNumber), "", "", "", Date.MinValue, Now)
                                        'convert redemptions
                                    End If
                                    If serviceRedemptions.Count > 0 Then
                                        For Each redemption As WIC.FoodInstruments.ServiceSiteRedemptionItem In serviceRedemptions
                                            redemption.FoodInstrumentItemRedeemedId = CInt(redemption.Quantity)
                                        Next
                                    End If

                                    Dim dblQUALATIAQty As Double
                                    'check if current issuance matches qualatia current issuance
                                    For Each ci As dsEBTAccountBalance.CurrentIssuanceRow In ebtBalance.CurrentIssuance
                                        dblQUALATIAQty = Convert.ToDouble(ci.Remaining)

                                        'QUALATIA current issuance will "persistently" have cereal quantity in ounces.
                                        If ci.PK_Category = "19" Then
                                            'convert the cereal ounces to the proper whole number.
                                            dblQUALATIAQty *= 100
                                        End If

                                        'check for any redemptions and subtract
                                        If serviceRedemptions.Count > 0 Then
                                            Dim redQty As Decimal = 0
                                            For Each redemption As WIC.FoodInstruments.ServiceSiteRedemptionItem In serviceRedemptions
                                                If redemption.FoodItemCategory = ci.PK_Category And _
                                                    redemption.FoodItemSubcategory = ci.PK_SubCategory And _
                                                    redemption.DistributionItemId = CInt(IIf(ci.DistributionItemId.Length = 0, "0", ci.DistributionItemId)) _
                                                    And redemption.Quantity > 0 Then

                                                    ' Only the first matching redemption with a positive
                                                    ' quantity is added for this row.
                                                    redQty = redemption.Quantity
                                                    Exit For
                                                End If
                                            Next
                                            dblQUALATIAQty += CDbl(redQty)
                                        End If
                                        'ignore the current check for direct shipped items?
                                        If dblQUALATIAQty < ci.InitialQuantity AndAlso ci.DirectShip = False Then
                                            ' found starts True, so the void is blocked unless the
                                            ' item-detail check below clears this row. With no
                                            ' script items it is cleared.
                                            Dim found As Boolean = True
                                            If dsEBTcurrentIssuance.ScriptItems.Rows.Count > 0 Then
                                                For j As Integer = 0 To dsEBTcurrentIssuance.ScriptItems.Rows.Count - 1
                                                    'get available qty from fi with item and item detail
                                                    'EQUALITY CHECK ONLY
                                                    'items won't always be shipped partially so min check insufficient
                                                    'Don't quit here in cases where an item with the same cat, subcat, 
                                                    '   DID is shipped more than once
                                                    Dim itemDetail As WIC.FoodInstruments.FoodInstrumentItemDetails
                                                    itemDetail = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentItemDetailsByDistributionItemId( _
                                                        CInt(dsEBTcurrentIssuance.ScriptItems.Rows(j).Item("FoodInstrumentId")), _
                                                        CInt(IIf(ci.DistributionItemId.Length = 0, "0", ci.DistributionItemId)))

                                                    'There should always be details if the other checks passed but..
                                                    If Not itemDetail Is Nothing AndAlso itemDetail.Count > 0 Then
                                                        Dim qty As Double = 0
                                                        Dim qtyRedeem As Double = 0
                                                        For Each detail As WIC.FoodInstruments.FoodInstrumentItemDetail In itemDetail
                                                            If CType(detail.TransactionTypeId, Double) = 3 Then
                                                                qty += Convert.ToDouble(detail.ItemQuantity)
                                                            End If
                                                            If CType(detail.TransactionTypeId, Double) = 2 Then
                                                                qtyRedeem += Convert.ToDouble(detail.ItemQuantity)
                                                            End If
                                                        Next
                                                        ' The first script item whose totals match clears
                                                        ' the row. If the type 3 total or the type 2
                                                        ' total equals InitialQuantity minus Remaining (both
                                                        ' rounded to 2 places), the row passes. If no script
                                                        ' item matches, found stays True and the void is blocked.
                                                        If Math.Round(qty, 2) <> Math.Round((ci.InitialQuantity - ci.Remaining), 2) AndAlso Math.Round(qtyRedeem, 2) <> Math.Round((ci.InitialQuantity - ci.Remaining), 2) Then
                                                            'check the next script item
                                                            Continue For
                                                        Else
                                                            'false error
                                                            found = False
                                                            Exit For
                                                            'continue to next CI row
                                                        End If
                                                    End If
                                                Next
                                            Else
                                                'No FIs, continue as before
                                                found = False
                                            End If
                                            If found = True Then
                                                'Redemptions have already been processed so we cannot void
                                                'do not void current or future benefits
                                                MsgBox(message, MsgBoxStyle.Exclamation, Me.Text)
                                                userCancel = True
                                                ' One blocked row stops the check of all remaining
                                                ' rows, and nothing is voided.
                                                Exit For
                                            End If
                                        End If
                                    Next
                                End If
                            End If
                            If Not userCancel Then
                                'Else, Void current & future benefits
                                'All checks passed, participant does not have redeemed benefits
                                '  then we can void the remaining issuance.
                                'NOTE: Despite an error try as many times as needed to void the issuance.

                                'Get FoodInstrumentSetId from QUALATIA so that we can void the foodinstrumentsets
                                Dim dsQUALATIACurrentIssFi As dsQUALATIAScriptItem
                                Dim dsQUALATIAFutureIssFi As dsQUALATIAScriptItem

                                ' This is rebuilt from the same balance used for the checks above.
                                ' Its issuance numbers also decide which sets count as not yet on
                                ' the host.
                                dsQUALATIACurrentIssFi = GetCurrentIssuances(ebtBalance)
                                dsQUALATIAFutureIssFi = GetFutureIssuances()

                                Dim cp As Windows.FoodInstruments.CheckProcess
                                cp = New Windows.FoodInstruments.CheckProcess(mClinicID, mAgencyID)
                                Dim hostVoided As Boolean = False

                                ' userCancel is the only exit. It becomes True on confirmed
                                ' success or when staff answer No to retrying. Both script
                                ' datasets are built once above, so every retry sends the same
                                ' items.
                                Do Until userCancel

                                    Dim voidCurrentNotQualatia As DataTable = New DataTable
                                    'Void current and future issuance that is still with state
                                    voidCurrentNotQualatia = GetCurrentFIItemsNotInQUALATIA(fiSets, dsQUALATIACurrentIssFi)

                                    Dim returnCode As WIC.Common.Utilities.EBTIssuanceReturnCode = WIC.Common.Utilities.EBTIssuanceReturnCode.Succeeded
                                    If Not hostVoided Then
                                        returnCode = cp.SendEBTVoid(mParticipant.Member.ClinicId, _
                                            mParticipant.Household.HouseholdId, _
                                            dsQUALATIACurrentIssFi, _
                                            dsQUALATIAFutureIssFi, _
                                            mParticipant.StateWicId, _
                                            "", True, True, 3, False)
                                    End If
                                    ' For a return code other than the two named failures, the
                                    ' message keeps only this first line before the retry
                                    ' question.
                                    message = "Void current and future benefits failed." & ControlChars.CrLf & ControlChars.CrLf
                                    Select Case returnCode
                                        Case WIC.Common.Utilities.EBTIssuanceReturnCode.CommunicationError
                                            message &= "Communication Timeout"
                                        Case WIC.Common.Utilities.EBTIssuanceReturnCode.DatabaseError
                                            message &= "DT-69 Database Communication Error"
                                        Case WIC.Common.Utilities.EBTIssuanceReturnCode.Succeeded
                                            'Void current fi sets that have not gone to the host.
                                            If voidCurrentNotQualatia.Rows.Count > 0 Then
                                                ' Sets that never reached the host are voided only
                                                ' after the host void succeeds.
                                                returnCode = cp.VoidCurrentFIItemsNotInQUALATIA(voidCurrentNotQualatia, mParticipant.Household.HouseholdId)
                                            End If
                                            'Void any service site redemptions
                                            If serviceRedemptions.Count > 0 AndAlso Not hostVoided Then
                                                ' Redemptions are voided and returned before the
                                                ' local-void result is checked. Any exception here
                                                ' goes to the outer handler.
                                                VoidServiceSiteRedemptions(serviceRedemptions)
                                            End If
                                            hostVoided = True

                                            ' returnCode may have been overwritten by the local
                                            ' void above. The success message and the exit from
                                            ' the loop depend on that second result. Otherwise the
                                            ' prompt below offers to retry the local void.
                                            If returnCode = WIC.Common.Utilities.EBTIssuanceReturnCode.Succeeded Then
                                                MsgBox("Current and future benefits were successfully voided." & ControlChars.NewLine & _
                                                "Direct shipped benefits with a paid date were not voided." & ControlChars.NewLine & _
                                                IIf(serviceRedemptions.Count > 0, "Site Redeemed Items were returned and voided.", ""), _
                                                MsgBoxStyle.Information, Me.Text)
                                                userCancel = True
                                            End If
                                    End Select
                                    If Not userCancel Then
                                        ' check for communication timeout, if not, give option to try again
                                        message &= ControlChars.CrLf & ControlChars.CrLf & _
                                            "Would you like to try again?"
                                        userCancel = MessageBox.Show(message, _
                                              Me.Text, _
                                              MessageBoxButtons.YesNo, _
                                              MessageBoxIcon.Question) = DialogResult.No
                                    End If
                                Loop
                            End If
                        End If
                        ' This is skipped when an exception leaves the void steps. The Finally
                        ' block still resets Me.Cursor.
                        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                    End If

                    ' This runs whether or not the void was confirmed, and after every way out of
                    ' the void steps, except an exception.
                    Me.Close()
            End Select

        Catch exp As Exception
            ' Exceptions from every branch, including those rethrown from child forms, end here.
            ' Close is not reached on that path.
            HandleException(exp, Me.Text)

        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub VoidServiceSiteRedemptions(ByVal ServiceSiteRedemptions As WIC.FoodInstruments.ServiceSiteRedemptionItems)
        Try
            Dim scriptItems As dsQUALATIAScriptItem = New dsQUALATIAScriptItem
            Dim scriptItem As dsQUALATIAScriptItem.ScriptItemsRow
            Dim qualatiaScriptItems As dsQUALATIAScriptItem = New dsQUALATIAScriptItem
            Dim checkProcess As Windows.FoodInstruments.CheckProcess = New Windows.FoodInstruments.CheckProcess(mClinicID, mAgencyID)

            For Each serviceSiteRedemptionItem As WIC.FoodInstruments.ServiceSiteRedemptionItem In ServiceSiteRedemptions
                scriptItem = scriptItems.ScriptItems.NewScriptItemsRow()
                scriptItem.Category = serviceSiteRedemptionItem.FoodItemCategory
                scriptItem.DistributionItemId = CStr(serviceSiteRedemptionItem.DistributionItemId)
                scriptItem.FoodInstrumentId = CStr(serviceSiteRedemptionItem.FoodInstrumentId)
                scriptItem.FoodInstrumentSetId = CStr(serviceSiteRedemptionItem.FoodInstrumentSetId)
                scriptItem.IssuanceNumber = CStr(serviceSiteRedemptionItem.IssuanceNumber)
                ' Every redemption quantity is scaled by 100 here, whatever its category. Example:
                ' 1.5 becomes "150".
                scriptItem.Quantity = CStr(serviceSiteRedemptionItem.Quantity * 100)
                scriptItem.Sub_Cat = serviceSiteRedemptionItem.FoodItemSubcategory
                scriptItems.ScriptItems.AddScriptItemsRow(scriptItem)
            Next
            ' The empty qualatiaScriptItems dataset fills the second script argument, so only the
            ' redemption items are sent.
            checkProcess.SendEBTVoid( _
                mParticipant.Member.ClinicId, _
                mParticipant.Household.HouseholdId, _
                scriptItems, _
                qualatiaScriptItems, _
                mParticipant.StateWicId, _
                "", _
                True, _
                True, _
                4, _
                True)
            For Each serviceSiteRedemptionItem As WIC.FoodInstruments.ServiceSiteRedemptionItem In ServiceSiteRedemptions
                ' Only items given a positive quantity in FoodInstrumentItemRedeemedId get a
                ' return record.
                If serviceSiteRedemptionItem.FoodInstrumentItemRedeemedId > 0 Then
                    With serviceSiteRedemptionItem
                        ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveServiceSiteRedemption( _
                            .IssuanceNumber, _
                            .FoodItemId, _
                            .DistributionItemId, _
                            mAgencyID, _
                            mClinicID, _
                            .FoodInstrumentItemRedeemedId, _
                            0, _
                            CType(WIC.Shared.Security.ApplicationManager.CurrentStaffMember, System.Security.Principal.IPrincipal).Identity.Name, _
                            .StateWicId, _
                            4, _
                            "Return of Item voided using the Food Adjustment Wizard, Void Current and Future Benefits feature.")
                    End With
                End If
            Next
        Catch exp As Exception
            Throw exp
        End Try
    End Sub

    Private Function GetCurrentFIItemsNotInQUALATIA(ByVal fiSets As FoodInstrumentSets, ByVal dsCurrentItems As dsQUALATIAScriptItem) As DataTable
        Try
            Dim dtFIItems As DataTable = New DataTable
            dtFIItems.Columns.Add("FoodInstrumentSetId", GetType(String))
            dtFIItems.Columns.Add("FoodInstrumentId", GetType(String))
            If fiSets Is Nothing Then
                Return dtFIItems
            End If
            Dim crossRef As EBTIssuanceCrossRef
            'If any current fi not in qualatia void first
            For Each fiSet As FoodInstrumentSet In fiSets
                'Get issuance number from cross reference table
                crossRef = New EBTIssuanceCrossRef
                crossRef = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEBTIssuanceCrossRef(fiSet.FoodInstrumentSetID)
                ' Sets with no cross-reference entry are skipped, so they are never voided here.
                If Not crossRef Is Nothing Then
                    'Filter qualatia sets on issuance number
                    Dim dvCurrItems As New DataView
                    dvCurrItems.Table = dsCurrentItems.ScriptItems
                    dvCurrItems.RowFilter = "IssuanceNumber=" & crossRef.EBTIssuanceNumber
                    'if there are no items with that issuance number add fi row value to dt
                    If dvCurrItems.Count = 0 Then
                        Dim lstFoodItems As WIC.FoodInstruments.FoodInstruments
                        lstFoodItems = New WIC.FoodInstruments.FoodInstruments
                        lstFoodItems = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetFoodInstrumentsByFoodInstrumentSetID(CStr(fiSet.FoodInstrumentSetID))
                        'If there are fi ids on the foodinstrument set then add to list
                        If Not lstFoodItems Is Nothing AndAlso lstFoodItems.Count > 0 Then
                            Dim drNew As DataRow
                            'Add any foodinstrument that is not on the qualatia script to dtFIItems
                            For Each fi As WIC.FoodInstruments.FoodInstrument In lstFoodItems
                                drNew = dtFIItems.NewRow()
                                drNew("FoodInstrumentSetId") = fiSet.FoodInstrumentSetID
                                drNew("FoodInstrumentId") = fi.FoodinstrumentId
                                dtFIItems.Rows.Add(drNew)
                            Next
                        End If
                    End If
                    'Dispose dataview object when you're done
                    dvCurrItems.Dispose()
                End If
            Next
            Return dtFIItems
        Catch exp As Exception
            ' Any failure is passed on to the caller.
            Throw
        End Try
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Try
            ' Setting DialogResult on a modal form also closes it. Close covers a form shown
            ' without ShowDialog.
            DialogResult = DialogResult.Cancel
            Me.Close()

        Catch exp As Exception
            HandleException(exp, Me.Text)
        End Try
    End Sub
End Class
