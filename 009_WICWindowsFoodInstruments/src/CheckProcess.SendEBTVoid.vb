Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Participant
Imports WIC.ServiceAgents
Imports WIC.Shared
Imports WIC.Shared.Security
Imports Wic.LocalCache

Partial Public Class CheckProcess

#Region " Class Member Declarations "


#End Region


#Region " Methods "

''' <summary>
''' deletes the pending void entries for the household, it says send to ebt, but for void sets it only sends 
''' items with quantity > 0.
''' </summary>
Public Function SendEBTVoid(ByVal clinicID As String, ByVal householdID As String, ByVal dsCurrentScriptItems As dsQUALATIAScriptItem, ByVal dsFutureScriptItems As dsQUALATIAScriptItem, ByVal StateWicId As String, Optional ByVal HouseholdChangeId As String = "", Optional ByVal SupressMessageBoxes As Boolean = False, Optional ByVal VoidCurrentFI As Boolean = False, Optional ByVal TransactionType As Integer = 3, Optional ByVal IsServiceSiteRedemption As Boolean = False) As EBTIssuanceReturnCode


    ' Returns ASSIGNED when every issuance in both sets is accepted. A communication failure
    ' logs a pending void and returns UNSPECIFIED_ERROR_CONDITION. Any other processor return
    ' code returns BENEFIT_ISSUANCE_FAILED without logging a pending void.
    Dim piConvertGoodToXML As DataSetTranslator
    Dim psConvertGoodResponse As String = String.Empty
    Dim psSetHouseholdBenefitsResponse As String
    Dim pdsQUALATIABenefitMessageResponse As dsEBTBenefitMessage
    Dim pdtScriptItems As DataTable
    Dim pdsScriptItems As dsQUALATIAScriptItem
    Dim pdvBenefitsView As DataView
    Dim pobjEBTBenefitMessage As EBTBenefitMessage
    Dim piShowWarningMessageResponse As DialogResult
    Dim psTransactionDate As String
    Dim psValidationDate As String
    Dim piCnt As Short
    Dim piItemCnt As Integer
    Dim pobjScriptItemsXML As Object
    Dim psOrderBy As String
    Dim psIssuanceNumber As String
    Dim pdblPackedDecimal As Double
    Dim piAssignTransactionNumber As EBTIssuanceReturnCode
    Dim piRowCount As Integer
    Dim psResponse As String
    Dim psUserID As String
    Dim pintSendEBTBenefitMessageFailure As Boolean
    Dim pbSQLDeadlockFailure As Boolean
    Dim plstFoodInstruments As ArrayList
    Dim psXMLReader As System.IO.StringReader

    '-- Purpose: Fix visual studio generated pragma warnings.
    piConvertGoodToXML = New DataSetTranslator

    psIssuanceNumber = String.Empty

    '-- Purpose: To dynamically create the results of the EBT benefit
    '-- transaction.  In circumstances where a client can not be serviced,
    '-- the dataset is never initialize and checking state becomes difficult.
    '-- EBT benefit messages are created from many locations, including sets
    '-- with no items or sets that have no method of redemption.  The constructor
    '-- will initialize the benefit message container.
    pdsQUALATIABenefitMessageResponse = New dsEBTBenefitMessage

    '-- Purpose: The current security version of the header business object
    '-- has a large number of error situations that can not be accounted for
    '-- prior to processing.  The error resulting from a security violation
    '-- when using this function will be centrally managed.
    psResponse = String.Empty
    pobjEBTBenefitMessage = Nothing

    '-- Purpose: users deny the request to retry the ebt transaction when
    '-- communication errors are encountered.  Return back to the calling
    '-- application and reset the ready for void flag.  With the rub out
    '-- script items deleting the void transactions, some mechanism for
    '-- resetting this flag is needed.
    pintSendEBTBenefitMessageFailure = False

    'A new view object to avoid voiding multiple times.
    pdvBenefitsView = dsCurrentScriptItems.ScriptItems.DefaultView
    ' Keeps one row per distinct issuance number, so each issuance is sent once. For example,
    ' current rows with issuance numbers 0, 5, 5 and 7 give three passes: 0, 5 and 7.
    pdtScriptItems = pdvBenefitsView.ToTable(True, "IssuanceNumber")
    pdsScriptItems = New dsQUALATIAScriptItem

    psOrderBy = String.Empty       'empty order by so we return the entire data table.

    'Needed to store the Food Instruments being updated on a particular transaction
    plstFoodInstruments = New ArrayList

    pbSQLDeadlockFailure = False

    Try
        ' get todays date to pass to QUALATIA
        psTransactionDate = Format(Today.Year, "0000") & Format(Today.Month, "00") & Format(Today.Day, "00")
        ' get the validation date to pass to QUALATIA
        psValidationDate = Format(Today.Year, "0000") & Format(Today.Month, "00") & Format(Today.Day, "00")


        ' The void calls use this application staff identity, while the item detail rows use
        ' the thread principal's name.
        psUserID = ApplicationManager.CurrentStaffMember.Identity.Name

        'delete existing entries in tblEBTPendingFoodInstrumentItemDetail table
        'before sending current set contents to VISION
        'Only void the Pending Instruments For Current Scripts
        If dsCurrentScriptItems.ScriptItems.Rows.Count > 0 Or dsFutureScriptItems.ScriptItems.Rows.Count > 0 Then
            ' Runs only when at least one set has rows. The deletion happens before anything
            ' is sent, so a failure later in this call leaves no earlier pending void entries
            ' for the household.
            ServiceAgents.ServiceInstance.ParticipantServices().DeleteEbtPendingFoodInstrumentItemDetails(householdID, EBTPendingFITransactionTypes.VOID)
            ServiceAgents.ServiceInstance.ParticipantServices().DeleteEbtPendingHouseholds(householdID, EBTPendingHouseHoldTransactionTransTypes.VOID)
        End If

        ''call SetEBTBenefits to send Void Sets
        'Set the default(dataview) to pdvBenefitsView here as it is used in the handling of future script items
        pdvBenefitsView = dsCurrentScriptItems.ScriptItems.DefaultView

        pdtScriptItems = pdvBenefitsView.ToTable(True, "IssuanceNumber")

        pdsScriptItems = New dsQUALATIAScriptItem
        piCnt = 0

        ' The index advances only on an accepted return code. A retry re-runs the same index,
        ' and every failure path leaves through Exit While.
        While piCnt < pdtScriptItems.Rows.Count


            '-- Purpose: EBT benefit messages are sent to QUALATIA as client
            '-- units.  All Future sets are processed at the same time as
            '-- future sets only have 1 client unit.
            psOrderBy = pdtScriptItems.Rows(piCnt).Item("IssuanceNumber")


            '-- Purpose: When creating a new set and populating it with
            '-- food instruments, a row is initially created with a
            '-- default issuance number of zero.
            '-- Purpose: the SetHouseholdBenefits SP will
            '-- not accept an issuance number of zero; the stored procedure
            '-- will not create an unknown issuance number.  For sets that
            '-- have not been redeemed yet, do not pass to the SP.
            'whenever void all items going to Void then process then issuance number will always "0"
            '"IsServiceSiteRedemption" added here for ver 1.4.54, pending transaction
            If (pdtScriptItems.Rows(piCnt).Item("IssuanceNumber") = 0 Or IsServiceSiteRedemption = True) Then
                ' Issuance zero, or any issuance for a service-site redemption, is never sent
                ' to the processor. A synthesized message with code "0000" lets the items
                ' still be recorded and the instruments voided below.
                pobjEBTBenefitMessage = New EBTBenefitMessage(New dsEBTBenefitMessage, System.Environment.MachineName)
                '"0000" is success , treat the False EBT benefitmessage the same as Successful message
                pobjEBTBenefitMessage.RETURN_CODE = "0000"
            Else
                'and issuance number <> 0 then call SetEBTBenefits to send Void Sets
                pdvBenefitsView.RowFilter = "IssuanceNumber = '" & psOrderBy & "'"
                ' pdsScriptItems is reused across passes, so the previous issuance's rows must
                ' be cleared or they would be sent again.
                pdsScriptItems.ScriptItems.Rows.Clear()
                For Each pdrView As DataRowView In pdvBenefitsView
                    ' Rows.Add fills columns by position, so Category, Sub_Cat and Quantity
                    ' must stay the first three columns of ScriptItems.
                    pdsScriptItems.ScriptItems.Rows.Add(pdrView.Item("Category"), pdrView.Item("Sub_Cat"), pdrView.Item("Quantity"))
                Next

                psIssuanceNumber = psOrderBy
                piRowCount = pdsScriptItems.ScriptItems.Rows.Count
                pobjScriptItemsXML = pdsScriptItems

                piConvertGoodToXML.WriteXMLResponse(pobjScriptItemsXML, psConvertGoodResponse)
                ' Current sets use transaction code "03" and future sets use "02". The clinic
                ' ID is formatted to three digits followed by two spaces, so "7" becomes "007
                ' ". A clinicID that is not numeric makes CInt throw.
                psSetHouseholdBenefitsResponse = ServiceAgents.ServiceInstance.ParticipantServices().SaveEBTBenefitMessage("03", householdID, psTransactionDate, psValidationDate, psIssuanceNumber, mUsrClinicID, piRowCount, psConvertGoodResponse, System.Environment.MachineName, mUsrAgencyID, Format(CInt(clinicID), "000  "))
                ' The response is checked before it is parsed as XML.
                piConvertGoodToXML.CheckForException(psSetHouseholdBenefitsResponse)

                psXMLReader = New System.IO.StringReader(psSetHouseholdBenefitsResponse)

                pdsQUALATIABenefitMessageResponse = New dsEBTBenefitMessage
                pdsQUALATIABenefitMessageResponse.ReadXml(psXMLReader)

                pobjEBTBenefitMessage = New EBTBenefitMessage(pdsQUALATIABenefitMessageResponse, System.Environment.MachineName)
                ' A response with no HouseholdItems rows gets a blank return code, which is
                ' then handled as a communication error.
                If pdsQUALATIABenefitMessageResponse.HouseholdItems.Rows.Count > 0 Then
                    pobjEBTBenefitMessage.RETURN_CODE = pdsQUALATIABenefitMessageResponse.HouseholdItems.Rows(0).Item("RETURN_CODE")
                Else
                    pobjEBTBenefitMessage.RETURN_CODE = ""
                End If
            End If

            ' Reset on every pass so that a retry flag set on an earlier pass does not skip
            ' the item handling on this one.
            pbSQLDeadlockFailure = False

            If pobjEBTBenefitMessage.RETURN_CODE = "0000" Then
                piCnt += 1
            ElseIf Trim(pobjEBTBenefitMessage.RETURN_CODE) = "" Or Trim(pobjEBTBenefitMessage.RETURN_CODE) = "DT99" Then
                If SupressMessageBoxes Then
                    pintSendEBTBenefitMessageFailure = True
                    piAssignTransactionNumber = EBTIssuanceReturnCode.UNSPECIFIED_ERROR_CONDITION
                    Exit While
                End If

                piShowWarningMessageResponse = MsgBox("A Communication Error has occurred. Would you like to retry?", MsgBoxStyle.RetryCancel, "Send To EBT")

                ' Retry keeps the index and sets the flag that skips item recording, so the
                ' same issuance is sent again on the next pass. This repeats for as long as
                ' the user chooses Retry.
                If piShowWarningMessageResponse = DialogResult.Retry Then
                    ' resend benefit message
                    piCnt = piCnt 'resend the request for current ebt message

                    'added for ver 1.4.54 regression issue fix point #1; Infinite loop.
                    pbSQLDeadlockFailure = True
                Else
                    pintSendEBTBenefitMessageFailure = True
                    piAssignTransactionNumber = EBTIssuanceReturnCode.UNSPECIFIED_ERROR_CONDITION
                    Exit While
                End If
            Else
                Dim psQUALATIAErrorMessage As String
                Dim piQUALATIATranslator As DataSetTranslator
                ' For any other return code, the message text is looked up with "2010" and the
                ' code. It is then translated into mQualatiaErrorCode.
                psQUALATIAErrorMessage = ServiceAgents.ServiceInstance.FoodInstrumentServices().GetQualatiaErrorMessage("2010", Trim(pobjEBTBenefitMessage.RETURN_CODE))
                piQUALATIATranslator = New DataSetTranslator
                piQUALATIATranslator.CheckForException(psQUALATIAErrorMessage)
                Dim pQUALATIAErrorTranslator As DRALENIA.BPDS.DataAccess.Translator
                pQUALATIAErrorTranslator = New DRALENIA.BPDS.DataAccess.Translator
                pQUALATIAErrorTranslator.fromXML(psQUALATIAErrorMessage, mQualatiaErrorCode)
                pintSendEBTBenefitMessageFailure = True
                ' This result skips the pending-void logging below.
                piAssignTransactionNumber = EBTIssuanceReturnCode.BENEFIT_ISSUANCE_FAILED
                Exit While
            End If

            If Not pbSQLDeadlockFailure Then
                plstFoodInstruments.Clear()
                ' For an issuance, only items with a positive quantity are recorded. When the
                ' issuance is zero or this is a service-site redemption, every item of that
                ' issuance is recorded.
                For piItemCnt = 0 To dsCurrentScriptItems.ScriptItems.Rows.Count - 1
                    If dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).RowState = DataRowState.Deleted Then Continue For
                    '"IsServiceSiteRedemption" added here for ver 1.4.54, pending transaction
                    If dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("IssuanceNumber") = psOrderBy AndAlso (dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("Quantity") > 0 Or psOrderBy = 0 Or IsServiceSiteRedemption = True) Then

                        'Mod 5606  Change to add the distinct FI's to the list of FI's to be updated from the transaction
                        If Not plstFoodInstruments.Contains(dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("FoodInstrumentId").ToString()) Then
                            plstFoodInstruments.Add(dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("FoodInstrumentId").ToString())
                        End If

                        ' Quantity is converted from packed-decimal form using picture
                        ' "999v99". Category 19 is then scaled by 100, so a converted 1.5 is
                        ' stored as 150.
                        pdblPackedDecimal = ConvertPackedDecimalToDouble(dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("Quantity"), "999v99")
                        If dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("Category") = "19" Then
                            pdblPackedDecimal = pdblPackedDecimal * 100
                        End If
                        ' Current items use the TransactionType argument (default 3), a set ID
                        ' of "0" and an issuance of 0. HouseholdChangeId goes through Val, so
                        ' text that is not numeric becomes 0.
                        pobjEBTBenefitMessage.AddFoodInstrumentItemDetailRow(0,
                                                                        dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("Category"),
                                                                        dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("Sub_Cat"),
                                                                        dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("DistributionItemId"),
                                                                        CStr(pdblPackedDecimal),
                                                                        TransactionType,
                                                                        Threading.Thread.CurrentPrincipal.Identity.Name,
                                                                        Threading.Thread.CurrentPrincipal.Identity.Name,
                                                                        Val(HouseholdChangeId),
                                                                        "0",
                                                                        dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("FoodInstrumentId"),
                                                                        0,
                                                                         householdID)
                    End If
                Next

                ' The message also carries the rows from the processor response, or an empty
                ' dataset for a synthesized success.
                pobjScriptItemsXML = pobjEBTBenefitMessage.DataSet

                piConvertGoodToXML.WriteXMLResponse(pobjScriptItemsXML, psResponse)

                'Only send valid issuance numbers to the GUI
                psSetHouseholdBenefitsResponse = CStr(ServiceAgents.ServiceInstance.ParticipantServices().SaveFoodInstrumentItemDetails(psResponse, pintSendEBTBenefitMessageFailure))

                '-- Purpose: Remove the void script item rows from the script data view after
                '-- sending the ebt benefit issuance transaction to QUALATIA.  All new food instruments
                '-- for future transactions remain.
                pdvBenefitsView.RowFilter = "IssuanceNumber = '" & psOrderBy & "'"
                For Each pdrView As DataRowView In pdvBenefitsView
                    ' The view is the caller's DefaultView, so these deletions mark the rows
                    ' deleted in the caller's dataset.
                    pdrView.Delete()
                Next

                If pintSendEBTBenefitMessageFailure = False Then

                    'Once items are generated in the transaction, call to the FoodInstrumentServices to put the FI in 
                    '"voided" status if requested
                    If VoidCurrentFI Then
                        ' Current instruments are voided only when VoidCurrentFI is set,
                        ' whereas future instruments are always voided. The call uses the
                        ' staff identity captured before the loop.
                        For piFoodInstrumentCnt As Integer = 0 To plstFoodInstruments.Count - 1
                            'Must use a non-call sp to void the food instruments to avoid yet another communication error.
                            psSetHouseholdBenefitsResponse = ServiceAgents.ServiceInstance.FoodInstrumentServices().VoidFoodInstrumentEbt(CStr(plstFoodInstruments.Item(piFoodInstrumentCnt).ToString()), Date.Now, "A", psUserID)
                        Next
                    End If
                End If
            End If
        End While
        ' Future sets are processed only when every current issuance succeeded and a future
        ' dataset was supplied.
        If Not pintSendEBTBenefitMessageFailure AndAlso Not dsFutureScriptItems Is Nothing Then

            pdvBenefitsView = dsFutureScriptItems.ScriptItems.DefaultView
            pdtScriptItems = pdvBenefitsView.ToTable(True, "IssuanceNumber")
            pdsScriptItems = New dsQUALATIAScriptItem
            piCnt = 0
            While piCnt < pdtScriptItems.Rows.Count


                '-- Purpose: EBT benefit messages are sent to QUALATIA as client
                '-- units.  All Future sets are processed at the same time as
                '-- future sets only have 1 client unit.
                psOrderBy = pdtScriptItems.Rows(piCnt).Item("IssuanceNumber")

                '-- Purpose: When creating a new set and populating it with
                '-- food instruments, a row is initially created with a
                '-- default issuance number of zero.
                '-- Purpose: the SetHouseholdBenefits SP will
                '-- not accept an issuance number of zero; the stored procedure
                '-- will not create an unknown issuance number.  For sets that
                '-- have not been redeemed yet, do not pass to the SP.
                'whenever void all items going to Void then process then issuance number will always "0"
                If pdtScriptItems.Rows(piCnt).Item("IssuanceNumber") = 0 Then
                    pobjEBTBenefitMessage = New EBTBenefitMessage(New dsEBTBenefitMessage, System.Environment.MachineName)
                    '"0000" is success , treat the False EBT benefitmessage the same as Successful message
                    pobjEBTBenefitMessage.RETURN_CODE = "0000"
                Else
                    'and issuance number <> 0 then call SetEBTBenefits to send Void Sets
                    pdvBenefitsView.RowFilter = "IssuanceNumber = '" & psOrderBy & "'"
                    pdsScriptItems.ScriptItems.Rows.Clear()
                    For Each pdrView As DataRowView In pdvBenefitsView
                        pdsScriptItems.ScriptItems.Rows.Add(pdrView.Item("Category"), pdrView.Item("Sub_Cat"), pdrView.Item("Quantity"))
                    Next

                    psIssuanceNumber = psOrderBy
                    piRowCount = pdsScriptItems.ScriptItems.Rows.Count
                    pobjScriptItemsXML = pdsScriptItems

                    piConvertGoodToXML.WriteXMLResponse(pobjScriptItemsXML, psConvertGoodResponse)
                    psSetHouseholdBenefitsResponse = ServiceAgents.ServiceInstance.ParticipantServices().SaveEBTBenefitMessage("02", householdID, psTransactionDate, psValidationDate, psIssuanceNumber, mUsrClinicID, piRowCount, psConvertGoodResponse, System.Environment.MachineName, mUsrAgencyID, Format(CInt(clinicID), "000  "))
                    piConvertGoodToXML.CheckForException(psSetHouseholdBenefitsResponse)

                    psXMLReader = New System.IO.StringReader(psSetHouseholdBenefitsResponse)

                    pdsQUALATIABenefitMessageResponse = New dsEBTBenefitMessage
                    pdsQUALATIABenefitMessageResponse.ReadXml(psXMLReader)

                    pobjEBTBenefitMessage = New EBTBenefitMessage(pdsQUALATIABenefitMessageResponse, System.Environment.MachineName)
                    If pdsQUALATIABenefitMessageResponse.HouseholdItems.Rows.Count > 0 Then
                        pobjEBTBenefitMessage.RETURN_CODE = pdsQUALATIABenefitMessageResponse.HouseholdItems.Rows(0).Item("RETURN_CODE")
                    Else
                        pobjEBTBenefitMessage.RETURN_CODE = ""
                    End If
                End If

                pbSQLDeadlockFailure = False

                ' For future sets, DT54 is also accepted, because a repeated send for the same
                ' household, transaction type and processing date is rejected with that code.
                If pobjEBTBenefitMessage.RETURN_CODE = "0000" OrElse
                    pobjEBTBenefitMessage.RETURN_CODE = "DT54" Then 'true-"Duplicate Household ID & Transaction Type for Processing Date"
                    '"Duplicate Household ID & Transaction Type for Processing Date", 
                    'If the SetEBTBenefits Call is made again the Vision will reject it with this message
                    piCnt += 1
                ElseIf Trim(pobjEBTBenefitMessage.RETURN_CODE) = "" Or Trim(pobjEBTBenefitMessage.RETURN_CODE) = "DT99" Then
                    If SupressMessageBoxes Then
                        pintSendEBTBenefitMessageFailure = True
                        piAssignTransactionNumber = EBTIssuanceReturnCode.UNSPECIFIED_ERROR_CONDITION
                        Exit While
                    End If

                    piShowWarningMessageResponse = MsgBox("A Communication Error has occurred. Would you like to retry?", MsgBoxStyle.RetryCancel, "Send To EBT")

                    If piShowWarningMessageResponse = DialogResult.Retry Then
                        ' resend benefit message
                        piCnt = piCnt 'resend the request for current ebt message

                        'added for ver 1.4.54 regression issue fix point #1; Infinite loop.
                        pbSQLDeadlockFailure = True
                    Else
                        pintSendEBTBenefitMessageFailure = True
                        piAssignTransactionNumber = EBTIssuanceReturnCode.UNSPECIFIED_ERROR_CONDITION
                        Exit While
                    End If
                Else
                    Dim psQUALATIAErrorMessage As String
                    Dim piQUALATIATranslator As DataSetTranslator
                    psQUALATIAErrorMessage = ServiceAgents.ServiceInstance.FoodInstrumentServices().GetQualatiaErrorMessage("2010", Trim(pobjEBTBenefitMessage.RETURN_CODE))
                    piQUALATIATranslator = New DataSetTranslator
                    piQUALATIATranslator.CheckForException(psQUALATIAErrorMessage)
                    Dim pQUALATIAErrorTranslator As DRALENIA.BPDS.DataAccess.Translator
                    pQUALATIAErrorTranslator = New DRALENIA.BPDS.DataAccess.Translator
                    pQUALATIAErrorTranslator.fromXML(psQUALATIAErrorMessage, mQualatiaErrorCode)
                    pintSendEBTBenefitMessageFailure = True
                    piAssignTransactionNumber = EBTIssuanceReturnCode.BENEFIT_ISSUANCE_FAILED
                    Exit While
                End If

                If Not pbSQLDeadlockFailure Then
                    plstFoodInstruments.Clear()
                    For piItemCnt = 0 To dsFutureScriptItems.ScriptItems.Rows.Count - 1
                        'Quantity is a 'Count' quantity.
                        If dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("IssuanceNumber") = psOrderBy AndAlso (dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("Quantity") > 0 Or psOrderBy = 0) Then

                            'Mod 5606  Change to add the distinct FI's to the list of FI's to be updated from the transaction
                            If Not plstFoodInstruments.Contains(dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("FoodInstrumentId").ToString()) Then
                                plstFoodInstruments.Add(dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("FoodInstrumentId").ToString())
                            End If


                            pdblPackedDecimal = ConvertPackedDecimalToDouble(dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("Quantity"), "999v99")
                            If dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("Category") = "19" Then
                                pdblPackedDecimal = pdblPackedDecimal * 100
                            End If
                            ' Future items use the VOID transaction type, the raw
                            ' HouseholdChangeId and the row's own FoodInstrumentSetId.
                            pobjEBTBenefitMessage.AddFoodInstrumentItemDetailRow(0,
                                                                                dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("Category"),
                                                                                dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("Sub_Cat"),
                                                                                dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("DistributionItemId"),
                                                                                CStr(pdblPackedDecimal),
                                                                                EBTTransactionTransTypes.VOID,
                                                                                Threading.Thread.CurrentPrincipal.Identity.Name,
                                                                                Threading.Thread.CurrentPrincipal.Identity.Name,
                                                                                HouseholdChangeId,
                                                                                dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("FoodInstrumentSetId"),
                                                                                dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("FoodInstrumentId"),
                                                                                0,
                                                                                householdID)
                        End If
                    Next

                    pobjScriptItemsXML = pobjEBTBenefitMessage.DataSet

                    piConvertGoodToXML.WriteXMLResponse(pobjScriptItemsXML, psResponse)

                    'Only send valid issuance numbers to the GUI
                    psSetHouseholdBenefitsResponse = CStr(ServiceAgents.ServiceInstance.ParticipantServices().SaveFoodInstrumentItemDetails(psResponse, pintSendEBTBenefitMessageFailure))

                    '-- Purpose: Remove the void script item rows from the script data view after
                    '-- sending the ebt benefit issuance transaction to QUALATIA.  All new food instruments
                    '-- for future transactions remain.
                    For Each pdrView As DataRowView In pdvBenefitsView
                        ' Only rows of the issuance just sent are deleted, so rows of later
                        ' issuances are still in the view for their own passes.
                        If pdrView.Item("IssuanceNumber") = psOrderBy Then
                            pdrView.Delete()
                        End If
                    Next

                    'Once items are generated in the transaction, call to the FoodInstrumentServices to put the FI in 
                    '"voided" status
                    If pintSendEBTBenefitMessageFailure = False Then
                        ' Runs after SaveFoodInstrumentItemDetails, so the item details are
                        ' stored before the instruments change status.
                        For piFoodInstrumentCnt As Integer = 0 To plstFoodInstruments.Count - 1
                            'Must use a non-call sp to void the food instruments to avoid yet another communication error.
                            psSetHouseholdBenefitsResponse = ServiceAgents.ServiceInstance.FoodInstrumentServices().VoidFoodInstrumentEbt(CStr(plstFoodInstruments.Item(piFoodInstrumentCnt).ToString()), Date.Now, "A", psUserID)
                        Next
                    End If
                End If
            End While
        End If

        ' piAssignTransactionNumber is set on every path that sets the failure flag, so
        ' exactly one of these cases applies.
        If pintSendEBTBenefitMessageFailure Then

            Select Case piAssignTransactionNumber
                Case EBTIssuanceReturnCode.UNSPECIFIED_ERROR_CONDITION

                    'Added to never send Issuance Number information
                    'When the Void fails
                    For piItemCnt = 0 To dsCurrentScriptItems.ScriptItems.Rows.Count - 1
                        If dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).RowState = DataRowState.Deleted Then Continue For
                        pdblPackedDecimal = ConvertPackedDecimalToDouble(dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("Quantity"), "999v99")

                        If dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("Category") = "19" Then
                            pdblPackedDecimal = pdblPackedDecimal * 100
                        End If

                        pobjEBTBenefitMessage.AddFoodInstrumentItemDetailRow(0,
                                                                            dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("Category"),
                                                                            dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("Sub_Cat"),
                                                                            dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("DistributionItemId"),
                                                                            CStr(pdblPackedDecimal),
                                                                            EBTTransactionTransTypes.VOID,
                                                                            Threading.Thread.CurrentPrincipal.Identity.Name,
                                                                            Threading.Thread.CurrentPrincipal.Identity.Name,
                                                                           HouseholdChangeId,
                                                                           "0",
                                                                           dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("FoodInstrumentId"),
                                                                           dsCurrentScriptItems.ScriptItems.Rows(piItemCnt).Item("IssuanceNumber"),
                                                                           householdID)
                    Next

                    For piItemCnt = 0 To dsFutureScriptItems.ScriptItems.Rows.Count - 1
                        pdblPackedDecimal = ConvertPackedDecimalToDouble(dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("Quantity"), "999v99")
                        If dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("Category") = "19" Then
                            pdblPackedDecimal = pdblPackedDecimal * 100
                        End If
                        pobjEBTBenefitMessage.AddFoodInstrumentItemDetailRow(0,
                                                                            dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("Category"),
                                                                            dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("Sub_Cat"),
                                                                            dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("DistributionItemId"),
                                                                            CStr(pdblPackedDecimal),
                                                                            EBTTransactionTransTypes.VOID,
                                                                            Threading.Thread.CurrentPrincipal.Identity.Name,
                                                                            Threading.Thread.CurrentPrincipal.Identity.Name,
                                                                            HouseholdChangeId,
                                                                            dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("FoodInstrumentSetId"),
                                                                            dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("FoodInstrumentId"),
                                                                            dsFutureScriptItems.ScriptItems.Rows(piItemCnt).Item("IssuanceNumber"),
                                                                            householdID)
                    Next


                    pobjScriptItemsXML = pobjEBTBenefitMessage.DataSet
                    piConvertGoodToXML.WriteXMLResponse(pobjScriptItemsXML, psResponse)

                    ' The failure flag passed here is True, unlike the calls inside the loops.
                    psSetHouseholdBenefitsResponse = CStr(ServiceAgents.ServiceInstance.ParticipantServices().SaveFoodInstrumentItemDetails(psResponse, pintSendEBTBenefitMessageFailure))

                    ' Logging the household as a pending VOID is done only for communication
                    ' failures, and only after the item details are saved.
                    ServiceAgents.ServiceInstance.FoodInstrumentServices().EbtVoidLogAsEbtPending(EBTPendingHouseHoldTransactionTransTypes.VOID, householdID, StateWicId, HouseholdChangeId)
                    Return EBTIssuanceReturnCode.UNSPECIFIED_ERROR_CONDITION

                Case EBTIssuanceReturnCode.BENEFIT_ISSUANCE_FAILED
                    Return EBTIssuanceReturnCode.BENEFIT_ISSUANCE_FAILED
            End Select
        Else

            Dim member As WIC.Participant.Member = WIC.ServiceAgents.Instance.ParticipantServicesAgent.GetMember(StateWicId)
            ' The refresh is skipped when the member is not found or has no certification
            ' start date.
            If member IsNot Nothing AndAlso member.CertStartDate > Date.MinValue Then

                'Retrieve the next available use date on the hh
                Dim foodSets As WIC.FoodInstruments.FoodInstrumentSetListItems = Nothing
                ' Outstanding sets are read from the certification start. The first set's last
                ' use date becomes the member's last use date, or Date.MinValue when there is
                ' none.
                foodSets = WIC.ServiceAgents.Instance.FoodInstrumentServiceAgent.GetOutstandingSets(StateWicId, member.CertStartDate, False)
                If foodSets.Count > 0 Then
                    member.LastDateToUseOnWicChecks = foodSets(0).LastUseDate
                Else
                    member.LastDateToUseOnWicChecks = Date.MinValue
                End If

                'Could be done in the participant business object, but there is no access to the food instrument svc call.
                WIC.ServiceAgents.Instance.ParticipantServicesAgent.SaveMember(member)

            End If
            ' Reached only when no failure flag was set in either loop.
            Return EBTIssuanceReturnCode.ASSIGNED
        End If
    Catch ex As Exception
        ' Rethrowing keeps the stack trace. An exception after the pending entries are deleted
        ' reaches the caller without a pending void being logged.
        Throw
    End Try

End Function '  SendEBTVoid

#End Region

End Class
