Imports System.IO
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.Shared
Imports WIC.Vendor
Imports WIC.Participant
Imports WIC.FoodInstruments
Imports WIC.Shared.Security
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common.Utilities

Public Class EbtIssuanceItemInfo

    Public ds As New dsQUALATIAScriptItem
    Public NumberOfItems As Integer = 0

    Private mAllFoodDistributionItems As FooddistributionItems

    Public Sub New(ByVal AllFoodDistributionItems As FooddistributionItems)
        mAllFoodDistributionItems = AllFoodDistributionItems
    End Sub

    ''' <summary>
    ''' This builds one script row per FI item with a positive quantity left after redeemed items
    ''' are offset. NumberOfItems counts every item in the set.
    ''' </summary>
    Public Sub LoadFromFISet(ByVal fiSet As FoodInstrumentSet, ByVal issuanceNumber As Integer, ByRef RedeemedItems As ServiceSiteItems)
        NumberOfItems = 0
        For Each fi As FoodInstrument In fiSet.FoodInstruments
            NumberOfItems += fi.FoodInstrumentItems.Count

            For Each fiItem As FoodInstrumentItem In fi.FoodInstrumentItems
                Dim categoryID As String = "99"
                Dim subCategoryID As String = "999"
                mAllFoodDistributionItems.GetCatSubcat(fiItem.DistributionItemId, categoryID, subCategoryID)

                Dim scriptItemsRow As dsQUALATIAScriptItem.ScriptItemsRow = ds.ScriptItems.NewScriptItemsRow()
                scriptItemsRow.IssuanceNumber = issuanceNumber.ToString()
                scriptItemsRow.Category = categoryID
                scriptItemsRow.Sub_Cat = subCategoryID

                Dim qty As Decimal = fiItem.ItemQuantity

                For Each RedeemedItem As ServiceSiteItem In RedeemedItems.List
                    ' Only a redeemed item with IssuanceNumber 0 can match. Once stamped, it
                    ' offsets just this one item and is not matched by later sets.
                    If RedeemedItem.DistributionItemId = fiItem.DistributionItemId _
                        AndAlso RedeemedItem.StatewicID = fiSet.StateWicId _
                        AndAlso RedeemedItem.FDTU = fiSet.FirstUseDate _
                        AndAlso RedeemedItem.IssuanceNumber = 0 Then
                        'This item is redeemed in this issuance - update the RedeemedItem and recalculate the qty
                        RedeemedItem.IssuanceNumber = issuanceNumber
                        ' The redeemed amount is subtracted, so 4 issued with 1 redeemed sends 3.
                        ' If the redeemed amount is equal or larger, qty is 0 or less and the row
                        ' is dropped below.
                        qty = fiItem.ItemQuantity - RedeemedItem.ItemQuantity
                        Exit For
                    End If
                Next

                ' Category "19" quantities are divided by 100 before packing, so 1250 is sent as
                ' 12.5.
                If categoryID = "19" Then
                    qty = qty / 100
                End If

                ' Rows with a quantity of zero or less are never added. NumberOfItems above still
                ' counts them.
                If qty > 0 Then
                    ' The "999v99" picture holds three integer digits and two implied decimals, so
                    ' 12.5 is packed as 012.50.
                    scriptItemsRow.Quantity = WIC.Common.Utilities.ConvertDoubleToPackedDecimal(Convert.ToDouble(qty), "999v99")
                    ds.ScriptItems.AddScriptItemsRow(scriptItemsRow)
                End If
            Next
        Next
    End Sub

    Public Function GetXmlFromScriptItemsDataset() As String
        'get ScriptItems as xml
        Dim t As New WIC.Common.DataSetTranslator
        Dim scriptItemsXml As Object = Me.ds
        Dim sitemXML As String = String.Empty
        t.WriteXMLResponse(scriptItemsXml, sitemXML)

        Return sitemXML
    End Function

    ''' <summary>
    ''' This is True only when at least one row survived the positive-quantity filter.
    ''' </summary>
    Public ReadOnly Property HasEbtItems() As Boolean
        Get
            'do we have any items to send? If no don't do it
            If Me.ds.ScriptItems.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
End Class

Public Class EBTIssuanceSender

    Private mUsrAgencyID As String
    Private mUsrClinicID As String

    Const TitleText As String = "Send EBT Issuance"
    Const CommErrText As String = "A Communication Error has occured. Would you like to resend issuance?"

    Private mAllFoodDistributionItems As New FooddistributionItems
    ''' <summary>
    ''' This collects issuance numbers that were sent, accepted as DT04 or parked. Cross-reference
    ''' cleanup looks up incomplete records by these numbers.
    ''' </summary>
    Private mlstSuccessOrPendingIssuanceNumbers As New System.Collections.Generic.List(Of String)
    Private mIssuanceModeString As String
    ''' <summary>
    ''' This collects one benefit message row per recorded set. It is the source for both the
    ''' cross-reference update and VoidSuccessfulIssuances.
    ''' </summary>
    Private mdsEBTIssuance As New dsEBTIssuance

    Public Sub New(ByVal clinicId As String, ByVal agencyId As String)
        mUsrAgencyID = agencyId
        mUsrClinicID = clinicId
        LoadAllFoodDistributionItems()
    End Sub

    ''' <summary>
    ''' Each set is sent before anything is saved. The result is Success, EbtPending when the user
    ''' parks after a communication error, or EbtAbort on rejection or save failure.
    ''' </summary>
    Public Function SendEBTIssuance(ByVal FIIssuanceList As FoodInstrumentIssuanceList, _
                                    ByVal IssuanceMode As EBTBenefitMessageMode, _
                                    ByVal RedeemedItems As ServiceSiteItems) As EBTIssuanceReturnCode

        ' An empty list lets the matching loop, the Count check and SaveRedeemedItems run without
        ' a Nothing check.
        If RedeemedItems Is Nothing Then
            RedeemedItems = New ServiceSiteItems
        End If

        ' The mode is kept as its numeric value in text form for the pending log call.
        mIssuanceModeString = Convert.ToInt32(IssuanceMode).ToString()

        For Each issuance As FoodInstrumentIssuance In FIIssuanceList
            For Each fiSet As FoodInstrumentSet In issuance.FoodInstrumentSets

                'get an issuance number for this iSet
                Dim issuanceNumber As Integer = GetIssuanceNumber()

                'get members first and last use dates  ---  
                '   FOR ENTIRE ISSUANCE - they are the same for all fil sets in this issuance
                Dim MI As MemberInfo = LoadMemberInfo(fiSet)

                'redeemedItems not added to FISet
                'get list ready in ebt format
                Dim scriptItems As New EbtIssuanceItemInfo(mAllFoodDistributionItems)
                ' This stamps each matched redeemed item with this issuance number.
                ' SaveRedeemedItems later saves only stamped items, so this call must come before
                ' the save.
                scriptItems.LoadFromFISet(fiSet, issuanceNumber, RedeemedItems)

                'set script items xml string for ebtBenMsg later
                Dim sScriptItems As String = ""
                sScriptItems = scriptItems.GetXmlFromScriptItemsDataset

                Dim bRetryEBTSend As Boolean = False

                Do

                    'make sure we do not execute known bad eBT transaction
                    '   This is executed to insure this fiSet was correctly formated and has the appropirate script items added
                    '   and to make sure we are not going to fail the issuance.  If we send it prematurely, and we send a negative 
                    '   response, we have screwed it up and we can not undo the whole issuance
                    ' bug 6708
                    Dim EbtReturnCode As String = "0000"
                    ' A set with no positive-quantity items is never sent, yet it falls through as
                    ' "0000" and is still recorded, tracked and later voided.
                    If scriptItems.HasEbtItems Then
                        EbtReturnCode = GetEBTBenMsgBySending(sScriptItems, issuanceNumber, fiSet, MI, scriptItems.NumberOfItems)
                    End If

                    Select Case EbtReturnCode
                        ' DT04 is recorded and tracked exactly like "0000". Its benefit message is
                        ' left for pending reconciliation rather than being retried here.
                        Case "0000", "DT04"


                            'return code "DT04" is connection to qualatia failure - so it will be paused for the pending reconciliation
                            'in order for an DT04 to check for successful return of emted issuances

                            'this is not made into  the list of issuances that notified qualatia - pending
                            'also, the sqlServer stored proc that saves the EBTBenMsg from this successful call, handles
                            'adding the Pending EBTBenMsg that renpresents the emt ben msg for qualatia

                            'record the EBTBenMsg / dsEBTBenefitMessage step
                            AddToSuccessfulIssuanceList(MI, fiSet, issuanceNumber, scriptItems.NumberOfItems, sScriptItems)

                            'keep track of the successful or pending iss numbers for current fi issuancwes - for cleanup method called below
                            mlstSuccessOrPendingIssuanceNumbers.Add(issuanceNumber.ToString)
                            bRetryEBTSend = False

                        Case "", "DT99"

                            'return code "" is comm error (no reply or timeout)

                            'might as well treat it as a retry as this should be a failed EBT Tcl script
                            'important - do not call tcl script unless we know it is correctly formatted

                            'qualatia returned 'DT99' - unsuccessful file write on qualatia connectivity server - they can not send the file to qualatia
                            'OK choices - retry till it works or 'park' all pending EBTBenMsg for this iSet and set as issued.  -
                            'move on to next iSet - return false.  Something wring with QUALATIA - the stored proc will have a 
                            'timer that tries the message after a certain amount of time (12 hours)

                            'the second choice - is the current logic - and needs to be re-thought out regarding the quality of business results.
                            'currently, the fiSet is recorded as issued in the database - but not pushed to EBTBenMsg
                            'it is 'parked' in the Pending EBTBenMsg table, which is then subject to periodic attempted push to QUALATIA by 
                            'sql server agent job.  This choice may not be reliable as the EBT issuance state may be altered before it 
                            'eventually gets to QUALATIA.  Such rapid, issuance, void issuance activity is not seen as done by users.
                            'I recommend that users not be allowed to do so (the state already does not allow this.)
                            'bug 6708 - removing none option in favor of a parked fiSet set


                            Dim ResponseValue As MsgBoxResult = MsgBox(CommErrText, MsgBoxStyle.RetryCancel, TitleText)
                            If ResponseValue = MsgBoxResult.Retry Then
                                bRetryEBTSend = True
                                ' A retry resends the same XML and issuance number, because
                                ' scriptItems is not rebuilt inside the loop. There is no limit on
                                ' the number of retries.
                                Continue Do
                            End If

                            'record the EBTBenMsg / dsEBTBenefitMessage step
                            AddToSuccessfulIssuanceList(MI, fiSet, issuanceNumber, scriptItems.NumberOfItems, sScriptItems)

                            'keep track of the successful or pending iss numbers for current fi issuancwes - for cleanup method called below
                            mlstSuccessOrPendingIssuanceNumbers.Add(issuanceNumber.ToString)

                            ' Cancel parks the whole FIIssuanceList in the pending tables,
                            ' including sets not yet sent. The Return below means the remaining
                            ' sets are never sent.
                            WriteFIDataToPendingTablesAndCleanup(FIIssuanceList)

                            ' This is a warning only. The pending path returns before
                            ' SaveRedeemedItems, so the redeemed items stamped above are not
                            ' saved.
                            If RedeemedItems.List.Count > 0 Then
                                'do we have redeemed items in the pending issuance
                                'if we somehow save these, the pending ebt logic will be unable to offset
                                'the SPIRIT totals against site redeemed items in SPIRIT ebt issuance processing on the host
                                Dim strMsg As String = "Pending EBT issuances cannot contain Site Redeemed Items.  It is possible that EBT values may not match those in SPIRIT and the Site Redeemed Item transactions may not have been recorded."
                                MsgBox(strMsg, MsgBoxStyle.Exclamation, TitleText)
                            End If

                            Return EBTIssuanceReturnCode.EbtPending

                            '_______________________________________________________________________________ 

                            'qualatia processing bad.

                        Case Else
                            Dim errText As String = GetQualatiaErrorText(EbtReturnCode)
                            MsgBox(errText, MsgBoxStyle.Exclamation, TitleText)

                            'delete the successfully sent issuances - if any
                            'this is code ripped from actual cancel - to see what lies in there to do this
                            VoidSuccessfulIssuances()

                            'if the issuance of supplementals trashes the issuance for this member
                            'abort the issuance and tell the user why
                            'cancel this issuances and reverse previously written EBT issuances
                            Return EBTIssuanceReturnCode.EbtAbort

                    End Select

                Loop While bRetryEBTSend
            Next
        Next


        'save the in memory fi issuance to the FI local cache
        'this will write data, so store all the EBT benefit messages before this

        Dim savedFiIssList As FoodInstrumentIssuanceList = Nothing

        ' Saving happens only after every set has been sent or recorded. A failure here voids all
        ' the sends, because the issuance is not kept.
        Try
            savedFiIssList = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(FIIssuanceList, False)

        Catch ex As Exception
            HandleException(ex, "The system encountered an unexpected error while attempting to save FI data.")

            'delete the successfully sent issuances - if any
            'this is code ripped from actual cancel - to see what lies in there to do this
            VoidSuccessfulIssuances()
            Return EBTIssuanceReturnCode.EbtAbort

        End Try

        'insert the record in ebt_issuance_cross_ref linking SPIRIT issuance to ebt issuance
        'save the in memory ebt_benefit_message table to the local cache
        '   Note - this will write to the database!!!!!!
        ServiceAgents.Instance.FoodInstrumentServiceAgent.EBTIssuanceUpdateEBTIssuanceCrossRef(savedFiIssList, mdsEBTIssuance)

        'increment staff counters for food instruments
        'we wrote them to the local cache, so we need to incrment the local cache
        ServiceAgents.Instance.SystemServicesAgent().RecordStaffTask(StaffTask.EBTBenefitsIssued.ToString, _
                                                                    savedFiIssList.Count)

        CleanUpEBTIssuanceCrossRef(savedFiIssList)

        ' SaveRedeemedItems reports its own errors and does not rethrow, so Success is returned
        ' even if a redemption fails to save.
        SaveRedeemedItems(RedeemedItems)

        Return EBTIssuanceReturnCode.Success
    End Function

    Private Sub SaveRedeemedItems(ByVal RedeemedItems As ServiceSiteItems)
        Try
            For Each SSItem As ServiceSiteItem In RedeemedItems.List
                ' Only items stamped in LoadFromFISet are saved. Redeemed items that matched no
                ' issued item are skipped.
                If SSItem.IssuanceNumber <> 0 Then
                    ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveServiceSiteRedemption(Convert.ToInt64(SSItem.IssuanceNumber), Convert.ToInt64(SSItem.FoodItemID), _
                    Convert.ToInt64(SSItem.DistributionItemId), mUsrAgencyID, mUsrClinicID, Convert.ToDecimal(SSItem.ItemQuantity), 0.0, _
                    ApplicationManager.CurrentStaffMember.Identity.Name, _
                    SSItem.StatewicID, CShort("6"), "Service Site Redemption")
                End If

            Next
        Catch ex As Exception
            HandleException(ex, "The system encountered an unexpected error while attempting to save ServiceSiteRedemptionLog data.")
        End Try
    End Sub

    ''' <summary>
    ''' Any error raised while reporting is swallowed. Logging and the reference number are skipped
    ''' for ApplicationExceptionNoLogging, and the reference is shown only when it is above 0.
    ''' </summary>
    Private Sub HandleException(ByVal Ex As Exception, ByVal msg2 As String)
        Try
            Dim msgText As String = Ex.Message
            If Not TypeOf (Ex) Is WIC.Common.ApplicationExceptionNoLogging Then
                My.Application.Log.WriteException(Ex)
                Dim exceptionReferenceNumber As Integer = _
                    ServiceAgents.Instance.SystemServicesAgent.SaveExceptionLog(New WIC.Common.ExceptionLog(Ex))
                If exceptionReferenceNumber > 0 Then
                    msgText &= ControlChars.CrLf & ControlChars.CrLf & ControlChars.CrLf & msg2 & _
                        "  Please report the reference number to the Help Desk."
                    msgText &= ControlChars.CrLf & "Reference Number: " & exceptionReferenceNumber
                End If
            End If
            MsgBox(msgText, MsgBoxStyle.Exclamation, TitleText)
        Catch ex1 As Exception
            'don't want an exception handler to throw and exception
        End Try
    End Sub

    ''' <summary>
    ''' Start and expire dates are stored as eight-digit yyyyMMdd strings, the form sent in benefit
    ''' messages.
    ''' </summary>
    Private Class MemberInfo
        Public HouseholdID As String
        Public ClinicID As String
        Public sExpireDate As String
        Public sStartDate As String

        Public WriteOnly Property ExpireDate() As Date
            Set(ByVal value As Date)
                sExpireDate = ConvertDateToString(value)

            End Set
        End Property

        Public WriteOnly Property StartDate() As Date
            Set(ByVal value As Date)
                sStartDate = ConvertDateToString(value)

            End Set
        End Property

        Private Function ConvertDateToString(ByVal Dt As Date) As String
            Return Format(Dt, "yyyyMMdd")

        End Function

    End Class

    Private Function GetEBTBenMsgBySending(ByVal dsEbtItemsXML As String, _
                                           ByVal issuanceNumber As Integer, _
                                           ByVal fiset As FoodInstrumentSet, _
                                           ByVal MI As MemberInfo, _
                                           ByVal numberOfFoodItems As Integer) As String


        ' These local checks return "DT20" without calling the service. The caller then treats
        ' "DT20" as a rejection and voids earlier sends.
        If MI.HouseholdID.Trim.Length = 0 OrElse MI.ClinicID.Trim.Length = 0 Then
            Return "DT20"
        End If

        If issuanceNumber <= 0 Then Return "DT20"

        'use the same code bloc used by the FIIsuance wizard to push to qualatia
        Dim xml As String = ServiceAgents.ServiceInstance.ParticipantServices.SaveEBTBenefitMessage( _
            "01", _
            MI.HouseholdID, _
            MI.sStartDate, _
            MI.sExpireDate, _
            issuanceNumber.ToString, _
            mUsrClinicID, _
            numberOfFoodItems.ToString, _
            dsEbtItemsXML, _
            Environment.MachineName, _
            mUsrAgencyID, _
            MI.ClinicID)

        Dim ds As New dsEBTBenefitMessage
        Using sr As New StringReader(xml)
            ds.ReadXml(sr)
        End Using

        ' Only the first HouseholdItems row's RETURN_CODE is used. A reply with no rows yields "",
        ' which the caller handles as a communication error.
        If ds.HouseholdItems.Rows.Count > 0 Then
            Dim ReturnCode As String = ds.HouseholdItems.Rows(0)("RETURN_CODE").ToString
            Return ReturnCode
        End If

        Return ""


    End Function

    Private Sub AddToSuccessfulIssuanceList(ByVal MI As MemberInfo, _
                                            ByVal FiSet As FoodInstrumentSet, _
                                            ByVal issuanceNumber As Integer, _
                                            ByVal NumberOfFoodItems As Integer, _
                                            ByVal dsScriptItemsXML As String)

        mdsEBTIssuance.EBTBenefitMessage.AddEBTBenefitMessageRow( _
            "01", _
            MI.HouseholdID, _
            MI.sStartDate, _
            MI.sExpireDate, _
            issuanceNumber.ToString, _
            MI.ClinicID, _
            NumberOfFoodItems.ToString, _
            dsScriptItemsXML, _
            Environment.MachineName, _
            FiSet.StateWicId, _
            FiSet.FirstUseDate, _
            FiSet.LastUseDate)

    End Sub

    ''' <summary>
    ''' The numbers are joined with commas, for example "101,102". An empty list gives an empty
    ''' string.
    ''' </summary>
    Private Sub CleanUpEBTIssuanceCrossRef(ByVal finalIssuanceList As FoodInstrumentIssuanceList)
        'create a comma delimited list of issuance numbers from mlstSuccessOrPendingIssuanceNumbers for the following method call.
        Dim ebtIssuanceNumbers As String = String.Join(",", mlstSuccessOrPendingIssuanceNumbers.ToArray)
        CleanUpEBTIssuanceCrossRef(finalIssuanceList, ebtIssuanceNumbers)
    End Sub
    ''' <summary>
    ''' On the pending path, the FI data is saved with the flag set to True, logged as pending with
    ''' the mode string, linked to cross-references and then cleaned up.
    ''' </summary>
    Private Sub WriteFIDataToPendingTablesAndCleanup(ByVal FIIssuanceList As FoodInstrumentIssuanceList)
        'when EBTSubMode = Pending then need to write FI data to FI tables that have not already been written,
        'write FI data only to the pending tables.
        Dim savedIssuanceList As FoodInstrumentIssuanceList = ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveFoodInstrumentIssuances(FIIssuanceList, True)
        ServiceAgents.Instance.FoodInstrumentServiceAgent().EBTIssuanceLogAsEBTPending(mIssuanceModeString, savedIssuanceList, mdsEBTIssuance)
        'link the saved issuances to the ebt issuances
        ServiceAgents.Instance.FoodInstrumentServiceAgent().EBTIssuanceUpdateEBTIssuanceCrossRef(savedIssuanceList, mdsEBTIssuance)
        'delete the Cross Ref records to clean up and assist with future reconcilliation effort.
        CleanUpEBTIssuanceCrossRef(savedIssuanceList)
    End Sub

    Private Function GetQualatiaErrorText(ByVal ReturnCode As String) As String
        Dim errorText As String = ""
        Dim t As New DRALENIA.BPDS.DataAccess.Translator

        Dim QUALATIAErrorXML As String = ServiceAgents.ServiceInstance.FoodInstrumentServices.GetQualatiaErrorMessage("2000", Trim(ReturnCode))
        t.fromXML(QUALATIAErrorXML, errorText)

        Return errorText
    End Function


    Private Function GetIssuanceNumber() As Integer
        'get the next readily available issuance id - used to log the FI issuance
        Dim rng As New Random
        ' Random.Next(999999999) yields 0 to 999999998. The issuance number itself is assigned by
        ' the service from this seed and the machine name.
        Dim clientRandomNumberSeed As Integer = rng.Next(999999999)
        rng = Nothing

        Dim newIssuanceNumber As Integer = ServiceAgents.Instance.FoodInstrumentServiceAgent.EBTIssuanceGetNewIssuanceID(clientRandomNumberSeed, Environment.MachineName)

        Return newIssuanceNumber

    End Function

#Region "Issuance Number Cleanup Methods"


    Private Sub CleanUpEBTIssuanceCrossRef(ByVal issuanceList As FoodInstrumentIssuanceList, ByVal issuanceNumbers As String)
        'runs after actual FI issuance
        'this method will make sure that all fiSets succesfully stored have an appropriate ebt_issuance_cross_ref record

        Dim dto As EBTIssuanceCrossRefs = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetIncompleteEBTIssuanceCrossrefs(issuanceNumbers)

        ' There is no work when the list is Nothing or the service reports no incomplete
        ' cross-references.
        If issuanceList Is Nothing OrElse dto Is Nothing OrElse dto.Count <= 0 Then
            Return 'there is nothing to do 
        End If

        Dim allCrossRefs As EBTIssuanceCrossRefs = ServiceAgents.Instance.FoodInstrumentServiceAgent.GetEBTIssuanceCrossRefs(issuanceNumbers)

        Dim setIDs As New List(Of Integer)

        For Each issuance As FoodInstrumentIssuance In issuanceList
            For Each fiSet As FoodInstrumentSet In issuance.FoodInstrumentSets
                setIDs.Add(fiSet.FoodInstrumentSetID)
            Next
        Next

        Dim filters As New Filters

        ' With one incomplete cross-reference, it takes the first set that has no cross-reference
        ' yet. Sets are taken in list order, not sorted.
        If dto.Count = 1 Then

            For i As Integer = 0 To setIDs.Count - 1

                filters.Clear()
                filters.Add(New Filter("FoodInstrumentSetID", OperatorType.Equal, setIDs(i)), ComparerType.And)

                Dim ebtIsuCrossRefs As EBTIssuanceCrossRefs = CType(allCrossRefs.Search(filters), EBTIssuanceCrossRefs)
                If ebtIsuCrossRefs Is Nothing OrElse ebtIsuCrossRefs.Count = 0 Then
                    dto(0).FoodInstrumentSetId = setIDs(i)
                    Exit For
                End If
            Next

        Else
            ' With several incomplete cross-references, both lists are sorted ascending and paired
            ' in order, each set used at most once. Sets that already have a cross-reference are
            ' marked processed and skipped. For example, incomplete 501 and 502 with sets 10
            ' (linked), 11 and 12 give 501→11 and 502→12.
            Dim processedSetID As New List(Of Integer)

            dto.Sort("EBTIssuanceNumber", SortDirection.Ascending)
            setIDs.Sort()
            For Each ebtXref As EBTIssuanceCrossRef In dto
                For i As Integer = 0 To setIDs.Count - 1
                    If Not processedSetID.Contains(setIDs(i)) Then
                        filters.Clear()
                        filters.Add(New Filter("FoodInstrumentSetID", OperatorType.Equal, setIDs(i)), ComparerType.And)

                        Dim ebtIsuCrossRefs As EBTIssuanceCrossRefs = CType(allCrossRefs.Search(filters), EBTIssuanceCrossRefs)
                        If ebtIsuCrossRefs Is Nothing OrElse ebtIsuCrossRefs.Count = 0 Then
                            ebtXref.FoodInstrumentSetId = setIDs(i)
                            processedSetID.Add(setIDs(i))
                            Exit For
                        ElseIf Not ebtIsuCrossRefs Is Nothing AndAlso ebtIsuCrossRefs.Count > 0 Then
                            processedSetID.Add(setIDs(i))
                        End If
                    End If
                Next
            Next

        End If


        ' dto is saved even if some entries were given no set ID in the loops above.
        ServiceAgents.Instance.FoodInstrumentServiceAgent.SaveEBTIssuanceCrossrefs(dto)

    End Sub

#End Region

    Private Sub LoadAllFoodDistributionItems()
        Dim allDistributionItems As New FooddistributionItems
        Dim xml As String = ServiceAgents.ServiceInstance.FoodInstrumentServices.GetFoodDistributionItems
        Dim t As New DRALENIA.BPDS.DataAccess.Translator
        t.fromXML(xml, allDistributionItems)

        mAllFoodDistributionItems = allDistributionItems

    End Sub

    Private Function LoadMemberInfo(ByVal fiSet As FoodInstrumentSet) As MemberInfo
        Dim MI As New MemberInfo

        MI.StartDate = fiSet.FirstUseDate
        MI.ExpireDate = fiSet.LastUseDate

        If fiSet.IsComplianceBuy Then
            Dim partcb As New ComplianceBuyParticipant
            Dim sResult As String = ServiceAgents.ServiceInstance.VendorServices.GetComplianceBuyParticipantByStateWic(fiSet.StateWicId)
            Dim t As New DRALENIA.BPDS.DataAccess.Translator
            t.ReadXMLResponse(sResult, partcb)
            MI.HouseholdID = partcb.HouseHoldID
            ' For a compliance buy, the household comes from the compliance-buy participant and
            ' the clinic is the set's service site, not a member record.
            MI.ClinicID = fiSet.ServiceSiteId
        Else
            MI.HouseholdID = ServiceAgents.Instance.ParticipantServicesAgent().GetMember(fiSet.StateWicId).HouseholdId
            ' The clinic ID must parse as an integer. It is padded to three digits followed by two
            ' spaces, so 7 becomes "007  ".
            MI.ClinicID = Format(CInt(ServiceAgents.Instance.ParticipantServicesAgent().GetMember(fiSet.StateWicId).ClinicId), "000  ")
        End If

        Return MI

    End Function

    Private Sub VoidSuccessfulIssuances()

        ' Each recorded benefit message is replayed with "02" where the send used "01", using the
        ' values stored by AddToSuccessfulIssuanceList.
        For Each evsRow As dsEBTIssuance.EBTBenefitMessageRow In mdsEBTIssuance.EBTBenefitMessage.Rows
            Dim ebtTrans As New DataSetTranslator
            Dim xml As String = ServiceAgents.ServiceInstance.ParticipantServices.SaveEBTBenefitMessage( _
            "02", _
            evsRow.HouseholdID, _
            evsRow.StartDate, _
            evsRow.ExpireDate, _
            evsRow.IssuanceNumber, _
            mUsrClinicID, _
            evsRow.ScriptItemQty, _
            evsRow.ScriptItemXML, _
            Environment.MachineName, _
            mUsrAgencyID, _
            evsRow.ClinicID)

            ebtTrans.CheckForException(xml)

            'need double check on return
            Dim ds2 As dsEBTBenefitMessage
            Dim returnCode As String
            Using sr As New StringReader(xml)
                ds2 = New dsEBTBenefitMessage
                ds2.ReadXml(sr)
            End Using

            If ds2.HouseholdItems.Rows.Count > 0 Then
                returnCode = ds2.HouseholdItems.Rows(0)("RETURN_CODE").ToString
            Else
                returnCode = ""
            End If

            ' Any reply other than "0000", including an empty reply, throws and stops the
            ' remaining voids.
            If returnCode <> "0000" Then
                Throw New Exception("Fatal EBT Processing Error has occured!")
            End If
        Next

    End Sub

End Class
