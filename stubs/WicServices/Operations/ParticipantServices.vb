' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.ParticipantServices: operations of the participant service that the manager of the agent's offline branch
' (055 ParticipantManager, BreastfeedingHistory) holds under another name, the program-in-use check of 007's programs window, and the
' waiting-list eligibility profiles the reference utility lists (066 frmMaintainWaitingListProfiles); the
' household's EBT account as the server keeps it with the EBT processor (062 frmEBTHouseholdDemo, F7): loaded from and
' saved to the processor (stand-in: EbtProcessor) through 055's EBTHouseholdAccount messages and 052's
' QUALATIATransaction (and the cards' history and signatures, PIN and bad PIN count resets and the account's balance), the cardholder ids kept in HOUSEHOLD, the birth dates of the household's representatives as
' cardholders in EBTPROXYDATA (055 EBTProxy); an EBT issuance's benefit message (009 EBTIssuanceSender, F5), sent to the
' processor by 055's ParticipantManager and answered as the reply's data set XML, which the sender reads; the Enrollees by
' County/Municipality report (062 frmEnrolleesbyCounty) over 055 EnrolleesByCountyMunicipality and the BMI report (062
' frmStateOfficeReportList) over 055 WeightStatusBMIReport; the folder's certification history and a certification's
' details (062 ctlCertificationHistory, frmCertificationDetails) over 055 CertificationHistory; the household of an EBT card (030 search by card number) as the
' processor answers 055 EBTHouseholdIDRecord's card recipient inquiry, as the record's data set XML the list reads; the
' food instrument item details of an EBT benefit message (CheckProcess.SendEBTVoid, 062's food adjustment wizard), saved
' by 055 EBTBenefitMessage (to the pending table when the message failed); the household-change proxies (062
' frmHHGuidedScript: the representatives' birth dates kept for the old household) and a proxy's birth date (055 EBTProxy).

Namespace Global.WicServicesStandIn.Operations

    Public Class ParticipantServices
        Inherits WIC.Common.BusinessManagerBase

        ''' <summary>The households whose EBT issuance is pending (VendorList's start: those of compliance buys).</summary>
        Public Function GetEBTPendingHouseHolds(ByVal IsComplianceBuy As Boolean) As DataTable
            Return New WIC.Participant.ParticipantManager().GetPendingEBTHouseHolds(IsComplianceBuy)
        End Function

        ''' <summary>
        ''' 007 frmPrograms, before it deletes a program or an organization: whether a participant's referral names it
        ''' (REFERRALCONTACTITEM: a program by its id and level, an organization when no program is given).
        ''' </summary>
        Public Function IsProgramInUse(ByVal programId As Integer, ByVal organizationId As Integer, ByVal programLevel As String) As Boolean
            If programId = 0 Then Return New WIC.Participant.ParticipantManager().IsOrganizationInUse(organizationId)
            Dim filters As New DRALENIA.BPDS.DataAccess.Filters()
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("ProgramId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, programId), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            filters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateLocal", DRALENIA.BPDS.DataAccess.OperatorType.Equal, programLevel), DRALENIA.BPDS.DataAccess.ComparerType.And_)
            Dim items As New WIC.Participant.ReferralContactItems()
            DBHelper.Search(WIC.Participant.Mapping.ReferralContactItemMapping.GetMappings(), items, filters)
            Return items.Count > 0
        End Function

        ''' <summary>The household's members in a household change still open with the EBT processor, as the text the folder reads.</summary>
        Public Function GetEbtActiveHouseholdChangeStateWicIds(ByVal householdId As String) As String
            Return Answers.TranslatorXml(If(New WIC.Participant.ParticipantManager().GetEbtActiveHouseholdChangeStateWicIds(householdId), ""))
        End Function

        ''' <summary>The household's primary (and alternate) account as the EBT processor holds it (account inquiry, 3600).</summary>
        Public Function LoadEBTHouseholdAccount(ByVal householdID As String, ByVal computerName As String, ByVal includeAlternate As Boolean, ByVal usrClinicId As String, ByVal agencyId As String) As DataSet
            Dim account As New WIC.Participant.EBTHouseholdAccount(New WIC.Participant.dsEBTHouseholdAccount(), computerName)
            Dim info As Ralrivel.PrineTix.QUALATIAConnectionInfo = ConnectionInfo()
            For Each indicator As String In If(includeAlternate, {account.PrimaryIndicator, account.AlternateIndicator}, {account.PrimaryIndicator})
                Dim message As String = account.GetSerializedQUALATIAAccountQueryMessage(householdID, indicator, info, usrClinicId, agencyId)
                account.DeserializeQUALATIAAccountSetupResponse(New Ralrivel.PrineTix.QUALATIATransaction().SendOnlineTransaction(message, "3600", account.UserID, computerName, info.AcctInquirySOAPAction, info, householdID)).CheckForErrors()
            Next
            Return account.DataSet
        End Function

        ''' <summary>
        ''' Sends each account of the household's accounts that changed (a new account, a new card, changed demographics or
        ''' status) to the EBT processor (account set-up, 1000) and keeps the cardholders' ids in the household.
        ''' </summary>
        Public Function SaveEBTHouseholdAccount(ByVal dsXML As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean) As String
            Dim data As New WIC.Participant.dsEBTHouseholdAccount()
            data.ReadXml(New StringReader(dsXML))
            Dim account As New WIC.Participant.EBTHouseholdAccount(data, "")
            Dim info As Ralrivel.PrineTix.QUALATIAConnectionInfo = ConnectionInfo()
            For Each kind As WIC.Common.Utilities.EBTHouseholdAccountActionCode In {WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary, WIC.Common.Utilities.EBTHouseholdAccountActionCode.Alternate}
                If account.HasAccountChanges(kind) Then SendAccount(account, kind, info, clinicId, agencyId, isComplianceBuy, False)
            Next
            account.SavePrimaryAlternateCardholderIDs()
            Return String.Empty
        End Function

        ''' <summary>Resets the PIN of the household's primary card at the EBT processor (its account set-up as a PIN reset).</summary>
        Public Function EBTResetPin(ByVal dsXML As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean, ByVal isPinReset As Boolean) As String
            Dim data As New WIC.Participant.dsEBTHouseholdAccount()
            data.ReadXml(New StringReader(dsXML))
            SendAccount(New WIC.Participant.EBTHouseholdAccount(data, ""), WIC.Common.Utilities.EBTHouseholdAccountActionCode.Primary, ConnectionInfo(), clinicId, agencyId, isComplianceBuy, isPinReset)
            Return String.Empty
        End Function

        ''' <summary>Sends a cardholder's account to the EBT processor (account set-up, 1000).</summary>
        Private Shared Sub SendAccount(ByVal account As WIC.Participant.EBTHouseholdAccount, ByVal kind As WIC.Common.Utilities.EBTHouseholdAccountActionCode, ByVal info As Ralrivel.PrineTix.QUALATIAConnectionInfo, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean, ByVal isPinReset As Boolean)
            Dim message As String = account.GetSerializedQUALATIAAccountSetupMessage(kind, info, clinicId, agencyId, isComplianceBuy, isPinReset)
            account.DeserializeQUALATIAAccountSetupResponse(New Ralrivel.PrineTix.QUALATIATransaction().SendOnlineTransaction(message, "1000", account.UserID, account.GetComputerName(), info.AcctReqSOAPAction, info, account.GetHouseholdID())).CheckForErrors()
        End Sub

        ''' <summary>The cards the EBT processor gave the household's primary (and alternate) cardholder (card history, 3100).</summary>
        Public Function GetEBTCardHistory(ByVal UserID As String, ByVal ComputerName As String, ByVal HouseHoldID As String, ByVal GetAlternateCards As Boolean, ByVal clinicId As String, ByVal agencyId As String) As DataSet
            Dim history As New WIC.Participant.EBTCardHistory(New WIC.Participant.dsEBTCardHistory(), ComputerName)
            Dim info As Ralrivel.PrineTix.QUALATIAConnectionInfo = ConnectionInfo()
            For Each indicator As String In If(GetAlternateCards, {WIC.Participant.EBTCardHistory.PrimaryCode, WIC.Participant.EBTCardHistory.AlternateCode}, {WIC.Participant.EBTCardHistory.PrimaryCode})
                history.RowInfo = Nothing
                Do
                    Dim message As String = history.GetSerializedRequest(HouseHoldID, indicator, info, clinicId, agencyId, ComputerName)
                    history.DeserializeResponse(New Ralrivel.PrineTix.QUALATIATransaction().SendOnlineTransaction(message, "3100", UserID, ComputerName, info.CardHistSOAPAction, info, HouseHoldID)).CheckForErrors()
                Loop Until history.RowInfo.CONTINUATION_IND = "0"
            Next
            Return history.CardHistoryDataset
        End Function

        ''' <summary>The household's remaining EBT benefits as the processor holds them (account balance, 3200), page by page.</summary>
        Public Function LoadEBTAccountBalance(ByVal householdID As String, ByVal issuanceNumber As String, ByVal catSubcat As String, ByVal availQuantity As String, ByVal stateWicID As String, ByVal computerName As String, ByVal HouseholdChangeId As String, ByVal householdStateWicIdCollection As String, ByVal MinimalLoad As Boolean, ByVal clinicId As String, ByVal agencyId As String) As String
            Dim balance As New WIC.Participant.EBTAccountBalance(New WIC.Participant.dsEBTAccountBalance(), computerName)
            Dim info As Ralrivel.PrineTix.QUALATIAConnectionInfo = ConnectionInfo()
            Dim nextRow As String = ""
            Do
                Dim message As String = balance.GetSerializedQUALATIAAccountBalanceMessage(info, householdID, issuanceNumber, catSubcat, availQuantity, If(nextRow = "", "0", "1"), nextRow, "050", clinicId, agencyId, computerName)
                nextRow = balance.DeserializeQUALATIAAccountBalanceMessage(New Ralrivel.PrineTix.QUALATIATransaction().SendOnlineTransaction(message, "3200", balance.UserID, computerName, info.AcctBalSOAPAction, info, householdID))
            Loop Until nextRow = ""
            Dim xml As String = Nothing
            Call New WIC.Common.DataSetTranslator().WriteXMLResponse(balance.DataSet, xml, "", "")
            Return xml
        End Function

        ''' <summary>Resets the count of bad PINs entered with a card at the EBT processor (3500).</summary>
        Public Function EbtResetBadPinCount(ByVal panNumber As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String) As String
            Dim reset As New WIC.Participant.EBTResetBadPinCount(New WIC.Participant.dsResetBadPinCount(), computerName)
            Dim info As Ralrivel.PrineTix.QUALATIAConnectionInfo = ConnectionInfo()
            Dim message As String = reset.GetSerializedQUALATIAResetBadPinCountMessage(info.WICProgramID, panNumber, info, clinicId, agencyId)
            reset.DeserializeQUALATIAResetBadPinCountMessage(New Ralrivel.PrineTix.QUALATIATransaction().SendOnlineTransaction(message, "3500", reset.UserID, computerName, info.ResetPinSOAPAction, info)).CheckForErrors()
            Return String.Empty
        End Function

        ''' <summary>The birth dates kept for the household's representatives (EBTPROXYDATA).</summary>
        Public Function GetProxyData(ByVal householdID As String) As DataSet
            Dim data As New WIC.Participant.dsEBTProxy()
            Dim command As New SqlClient.SqlCommand("SELECT STATEWICID AS StateWicID, PROXYID AS ProxySeqNumber, DOB, HOUSEHOLDID AS HouseholdId FROM EBTPROXYDATA WHERE HOUSEHOLDID = @householdId", CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
            command.Parameters.AddWithValue("@householdId", householdID)
            Try
                Call New SqlClient.SqlDataAdapter(command).Fill(data.Tables("EBTProxyData"))
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return data
        End Function

        ''' <summary>The signature kept for a card on the day it was given (062 frmEBTViewSignature), as 055 EBTCardSignature reads it.</summary>
        Public Function GetEBTCardSignature(ByVal stateWicID As String, ByVal PAN As String, ByVal createDate As String) As String
            Return New WIC.Participant.EBTCardSignature().GetEBTCardSignature(stateWicID, PAN, createDate)
        End Function

        ''' <summary>The signature a cardholder gives for a card (062 frmEBTCaptureCardESignature), saved as 055 EBTCardSignature saves it; its id.</summary>
        Public Function SaveEBTCardSignature(ByVal agencyID As String, ByVal clinicID As String, ByVal stateWicID As String, ByVal firstName As String, ByVal lastName As String, ByVal proxyID As String, ByVal PAN As String, ByVal signature As String) As String
            Return New WIC.Participant.EBTCardSignature().SaveEBTCardSignature(agencyID, clinicID, stateWicID, firstName, lastName, proxyID, PAN, signature)
        End Function

        ''' <summary>The household and card status the EBT processor holds for a card (3000), as the data set XML the list reads.</summary>
        Public Function LoadEBTHouseholdID(ByVal panNumber As String, ByVal computerName As String, ByVal clinicId As String, ByVal agencyId As String) As String
            Dim record As New WIC.Participant.EBTHouseholdIDRecord(New WIC.Participant.dsEBTHouseholdIDRecord(), computerName)
            Dim info As Ralrivel.PrineTix.QUALATIAConnectionInfo = ConnectionInfo()
            Dim message As String = record.GetSerializedQUALATIAHouseholdIDQueryMessage(panNumber, info, clinicId, agencyId)
            Try
                record.DeserializeQUALATIAHouseholdIDResponse(New Ralrivel.PrineTix.QUALATIATransaction().SendOnlineTransaction(message, "3000", "BATCHUSR", computerName, info.CardRecipientSOAPAction, info))
            Catch ex As Exception When CType(record.DataSet, DataSet).Tables("EBTHouseholdIDRecord").Rows.Count > 0
                ' The processor's return code (DT..) goes back in the record, which the list reads.
            End Try
            Return record.DataSet.GetXml()
        End Function

        ''' <summary>The item details of an EBT benefit message (its data set XML), saved to the pending table when the message failed.</summary>
        Public Function SaveFoodInstrumentItemDetails(ByVal dsEBTBenefitMessageXML As String, ByVal blnPendingTableWrite As Boolean) As String
            Dim data As New WIC.Participant.dsEBTBenefitMessage()
            data.ReadXml(New StringReader(dsEBTBenefitMessageXML))
            Dim message As New WIC.Participant.EBTBenefitMessage(data, "")
            If blnPendingTableWrite Then message.SavePendingFoodInstrumentItemDetail() Else message.SaveFoodInstrumentItemDetail()
            Return String.Empty
        End Function

        ''' <summary>The birth dates kept for the representatives of a household a member leaves (household change).</summary>
        Public Function GetProxyDataHHChange(ByVal householdID As String) As DataSet
            Return GetProxyData(householdID)
        End Function

        ''' <summary>A representative's birth date kept for the member (EBTPROXYDATA), as 055 EBTProxy reads it.</summary>
        Public Function GetProxyDOB(ByVal stateWidId As String, ByVal sequenceNumber As String) As String
            Return New WIC.Participant.EBTProxy(New WIC.Participant.dsEBTProxy()).LoadProxyDOB(stateWidId, sequenceNumber)
        End Function

        Public Function SaveProxyDOB(ByVal stateWicID As String, ByVal proxySeqNumber As String, ByVal dateOfBirth As Date, ByVal householdId As String) As String
            Call New WIC.Participant.EBTProxy(New WIC.Participant.dsEBTProxy()).SaveProxyDOB(stateWicID, proxySeqNumber, dateOfBirth, householdId)
            Return String.Empty
        End Function

        ''' <summary>An infant's breastfeeding history rows (062 frmAddInfantInfo, F11), saved as the offline branch saves them (055 BreastfeedingHistory).</summary>
        Public Function SaveBfHistoryEntries(ByVal bfHistoryEntryXml As String) As String
            Dim data As New WIC.Participant.dsBFHistory()
            data.ReadXml(New StringReader(bfHistoryEntryXml))
            Call New WIC.Participant.BreastfeedingHistory(data).SaveBfHistoryEntries()
            Return String.Empty
        End Function

        Public Function SaveEBTBenefitMessage(ByVal actionCode As String, ByVal recipientNumber As String, ByVal startDate As String, ByVal expireDate As String, ByVal issuanceNumber As String, ByVal usrClinicId As String, ByVal numberOfRxItems As String, ByVal dsScriptItemsXML As String, ByVal computerName As String, ByVal agencyId As String, ByVal RecipClinicID As String) As String
            Return New WIC.Participant.ParticipantManager().SaveEBTBenefitMessage(actionCode, recipientNumber, startDate, expireDate, issuanceNumber, usrClinicId, numberOfRxItems, dsScriptItemsXML, computerName, agencyId, RecipClinicID).DataSet.GetXml()
        End Function

        Private Shared Function ConnectionInfo() As Ralrivel.PrineTix.QUALATIAConnectionInfo
            Dim info As New Ralrivel.PrineTix.QUALATIAConnectionInfo(New Ralrivel.PrineTix.dsQUALATIAConnectionInfo())
            info.LoadConnectionInfo()
            Return info
        End Function

        ''' <summary>Every waiting-list eligibility profile, read by the profile's mapping (the window reads them with the Translator).</summary>
        Public Function GetAllWaitingListProfiles() As WIC.Participant.WaitingListEligibilityProfiles
            Dim profiles As New WIC.Participant.WaitingListEligibilityProfiles()
            Try
                DBHelper.Search(WIC.Participant.Mapping.WaitingListEligibilityProfileMapping.GetMappings(), profiles)
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return profiles
        End Function

        Public Function LoadEnrolleesByCountyMunicipality(ByVal agencyId As String, ByVal clinicId As String, ByVal state As String, ByVal countys As String) As WIC.Participant.dsEnrolleesByCountyMunicipality
            Return New WIC.Participant.EnrolleesByCountyMunicipality(New WIC.Participant.dsEnrolleesByCountyMunicipality()).LoadEnrolleesByCountyMunicipality(agencyId, clinicId, state, countys)
        End Function

        Public Function LoadBMI(ByVal ReportingCYM As String) As WIC.Participant.dsWeightStatusBMIData
            Return New WIC.Participant.WeightStatusBMIReport(ReportingCYM).LoadBMI()
        End Function

        ''' <summary>The member's certification history, as the object (compressed) that the agent reads back into its typed data set.</summary>
        Public Function GetCertificationHistory(ByVal StateWicID As String) As String
            Return WIC.Common.ObjectTranslator.toXML(New WIC.Participant.CertificationHistory(New WIC.Participant.dsCertificationHistory()).GetCertificationHistory(StateWicID), True)
        End Function

        Public Function GetCertificationDetail(ByVal CertificationID As Integer) As WIC.Participant.dsCertificationHistory
            Return New WIC.Participant.CertificationHistory(New WIC.Participant.dsCertificationHistory()).GetCertificationDetail(CertificationID)
        End Function

    End Class

End Namespace
