' Saves a whole participant record (household, member, certification, postpartum, infants, child,
' pregnancy, woman and other program contacts) and then reloads it from the database so the caller
' gets the stored state. The work runs in several transaction segments on DBHelper: change
' detection and household/member saves, then the detail saves, then a risk factor read, then the
' follow-up business rules. Each commit is final, so a later failure rolls back only the open
' segment. One stored-procedure SqlCommand is reused throughout, and each call picks its action
' through @pCode. The flags isHousehold and inHouseholdLevelRiskFactorUpdate, set early, decide
' which later risk factor checks and household-wide saves run.
Imports WIC.Common
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Security
Imports WIC.Participant.Mapping
Imports WIC.Common.Utilities
Imports WIC.LocalCache
Imports System.Data.SqlClient
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Breastfeeding
Imports WIC.FoodInstruments

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Methods"
#Region "Save"
    ''' <summary>
    ''' Returns a freshly loaded Participant, not the instance passed in, so callers must use the
    ''' return value. Exceptions are rethrown after rolling back the open transaction, and the
    ''' connection is always closed in Finally.
    ''' </summary>
    Public Function SaveParticipant(ByVal participant As WIC.Participant.Participant) As WIC.Participant.Participant
        Dim cmd As SqlClient.SqlCommand
        Dim foodsManager As WIC.FoodInstruments.FoodInstrumentsManager
        Dim requiredRisks As RiskFactorReferences
        Dim strikes As RiskFactorReferences
        Dim newcertification As WIC.Participant.Certification
        Dim postpartum As WIC.Participant.Postpartum
        Dim postpartumInfant As WIC.Participant.PostPartumInfant
        Dim postpartumInfantBfStopReason As WIC.Participant.PostpartumInfantBfStopReason
        Dim child As WIC.Participant.Child
        Dim ChildBfStopReason As WIC.Participant.ChildBfStopReason
        Dim pregancy As WIC.Participant.Pregnancy
        Dim bossp As OtherProgramContact
        Dim saveChildBFStopReasons As Boolean = True
        Dim inHouseholdLevelRiskFactorUpdate As Boolean
        Dim isHousehold As Boolean
        Dim oHousehold As WIC.Participant.Household
        Dim houseAddressChangeSequence As Boolean
        Dim householdHistory As WIC.Participant.HouseholdHistory
        Dim DOBAfter As Date
        Dim newCEDATE As DateTime
        Dim oMembersOfHousehold As Members
        Dim oMember As Member
        Dim filters As Filters
        Dim EndDate As Date
        Dim todayYearAndMonth As Date
        Dim minusSixMonths As Short

        foodsManager = New WIC.FoodInstruments.FoodInstrumentsManager
        Try
            isHousehold = False
            inHouseholdLevelRiskFactorUpdate = False
            ' First transaction segment. It covers the risk-factor-driven pseudo certifications,
            ' the household and history saves, and the member saves up to the first CommitTrans.
            DBHelper.BeginTrans()
            If participant.Household IsNot Nothing Then
                oHousehold = New Household
                ' Loads the stored household so its SmokingEnvironmentCode can be compared with
                ' the incoming one. The incoming Household object only reports change flags for
                ' IsHomeless and IsMigrant, not the old smoking value.
                oHousehold = GetHousehold(participant.Household.HouseholdId)

                ' The Then branch is empty on purpose. The Else runs when IsHomeless or IsMigrant
                ' changed, or when the smoking code crossed the "1" boundary in either direction.
                ' Stored "2" with new "1" counts, and so does stored "1" with new "" or "3".
                ' Stored "2" with new "3" does not.
                If participant.Household.PropertyHasChanged("IsHomeless") = False AndAlso participant.Household.PropertyHasChanged("IsMigrant") = False AndAlso ((oHousehold.SmokingEnvironmentCode <> "1") And participant.Household.SmokingEnvironmentCode = "1" Or (oHousehold.SmokingEnvironmentCode = "1" And participant.Household.SmokingEnvironmentCode <> "1")) = False Then

                Else
                    If participant.Certification IsNot Nothing Then

                        ' Three alternatives joined by OrElse, each gated by whether that risk
                        ' factor can be system assigned. A pseudo certification is created at most
                        ' once here, even if several of them hold.
                        If RiskFactorCanBeSystemAssigned(RiskFactorCode801, participant) AndAlso participant.Household.PropertyHasChanged("IsHomeless") = True OrElse _
                           RiskFactorCanBeSystemAssigned(RiskFactorCode802, participant) AndAlso participant.Household.PropertyHasChanged("IsMigrant") = True OrElse _
                           RiskFactorCanBeSystemAssigned(RiskFactorCode904, participant) AndAlso ((oHousehold.SmokingEnvironmentCode <> "1") And participant.Household.SmokingEnvironmentCode = "1" Or (oHousehold.SmokingEnvironmentCode = "1" And participant.Household.SmokingEnvironmentCode <> "1")) Then
                            CreatePsuedoCertification(CStr(participant.Certification.CertificationId), _
                            participant.Certification.WicStatusCode, participant.StateWicId, _
                            participant.Member.DateOfBirth, participant.Member.AgencyId, _
                            participant.Member.ClinicId, False, _
                            participant.Member.InvokedByCGS, False, -1)
                        End If
                    End If
                    ' Both flags are set whenever this Else branch runs, even without a
                    ' certification or an assignable risk factor. That suppresses the child,
                    ' pregnancy and postpartum smoking checks below and forces
                    ' SaveAllRiskFactorsforHousehold near the end.
                    isHousehold = True
                    inHouseholdLevelRiskFactorUpdate = True
                End If
            End If

            ' Child-level smoking check, used only when the household branch did not already fire.
            ' It compares against the stored child row loaded by StateWicId, using the same
            ' crossing-"1" test as the household.
            If (participant.Child IsNot Nothing) And (isHousehold = False) Then
                child = New Child

                child = GetChild(participant.Member.StateWicId)
                If RiskFactorCanBeSystemAssigned(RiskFactorCode904, participant) And (child.HouseholdSmokingCode <> "1" And participant.Child.HouseholdSmokingCode = "1" Or (child.HouseholdSmokingCode = "1" And participant.Child.HouseholdSmokingCode <> "1")) Then
                    If participant.Certification IsNot Nothing Then
                        CreatePsuedoCertification(CStr(participant.Certification.CertificationId), _
                        participant.Certification.WicStatusCode, participant.StateWicId, _
                        participant.Member.DateOfBirth, participant.Member.AgencyId, _
                        participant.Member.ClinicId, _
                        False, _
                        participant.Member.InvokedByCGS, False, -1)
                        ' Unlike the household branch, the flags are set here only when a
                        ' certification existed and a pseudo certification was actually requested.
                        isHousehold = True
                        inHouseholdLevelRiskFactorUpdate = True
                    End If
                End If
            End If

            If (participant.Pregnancy IsNot Nothing) And (isHousehold = False) Then
                pregancy = New Pregnancy
                ' A pregnancy with no id yet is not reloaded, so the comparison runs against a
                ' freshly constructed Pregnancy rather than a stored row.
                If (participant.Pregnancy.PregnancyId > 0) Then
                    pregancy = GetPregnancy(participant.Pregnancy.PregnancyId)
                End If

                ' GetPregnancy may come back empty, and this guard skips the smoking comparison in
                ' that case.
                If pregancy IsNot Nothing Then
                    If RiskFactorCanBeSystemAssigned(RiskFactorCode904, participant) And (pregancy.HouseholdSmokingCode <> "1" And participant.Pregnancy.HouseholdSmokingCode = "1" Or (pregancy.HouseholdSmokingCode = "1" And participant.Pregnancy.HouseholdSmokingCode <> "1")) Then
                        If participant.Certification IsNot Nothing Then
                            CreatePsuedoCertification(CStr(participant.Certification.CertificationId), participant.Certification.WicStatusCode, participant.StateWicId, participant.Member.DateOfBirth, participant.Member.AgencyId, participant.Member.ClinicId, False, participant.Member.InvokedByCGS, False, -1)

                            isHousehold = True

                            inHouseholdLevelRiskFactorUpdate = True
                        End If
                    End If
                End If
            End If


            ' Postpartum variant of the same smoking-code crossing test. Like the child and
            ' pregnancy checks, it runs only if no earlier branch set isHousehold.
            If (participant.Postpartum IsNot Nothing) And (isHousehold = False) Then
                postpartum = New Postpartum
                postpartum = GetPostpartum(participant.Postpartum.PostpartumId)
                ' GetPostpartum may return Nothing for an unknown id, so the
                ' stored-versus-incoming comparison is skipped then.
                If postpartum IsNot Nothing Then
                    If RiskFactorCanBeSystemAssigned(RiskFactorCode904, participant) And (postpartum.HouseholdSmokingCode <> "1" And participant.Postpartum.HouseholdSmokingCode = "1" Or (postpartum.HouseholdSmokingCode = "1" And participant.Postpartum.HouseholdSmokingCode <> "1")) Then
                        If participant.Certification IsNot Nothing Then

                            CreatePsuedoCertification(CStr(participant.Certification.CertificationId), _
                            participant.Certification.WicStatusCode, participant.StateWicId, _
                            participant.Member.DateOfBirth, participant.Member.AgencyId, _
                            participant.Member.ClinicId, _
                            False, _
                            participant.Member.InvokedByCGS, False, -1)


                            isHousehold = True

                            inHouseholdLevelRiskFactorUpdate = True

                        End If
                    End If
                End If
            End If
            ' Foster-parent change check, keyed on the member's HasFosterParents change flag. It
            ' runs even if isHousehold is already True. It sets isHousehold but not
            ' inHouseholdLevelRiskFactorUpdate, so on its own it does not trigger the
            ' household-wide risk factor save.
            If (participant.Child IsNot Nothing) AndAlso (RiskFactorCanBeSystemAssigned(RiskFactorCode903, participant) And participant.Member.PropertyHasChanged("HasFosterParents")) Then
                If participant.Certification IsNot Nothing Then
                    CreatePsuedoCertification(CStr(participant.Certification.CertificationId), _
                    participant.Certification.WicStatusCode, participant.StateWicId, _
                    participant.Member.DateOfBirth, participant.Member.AgencyId, _
                    participant.Member.ClinicId, _
                    False, _
                    participant.Member.InvokedByCGS, False, -1)
                    isHousehold = True

                End If
            End If

            If participant.Household IsNot Nothing Then

                ' In VB a String that is Nothing compares equal to "" with =, so unset name parts
                ' count as empty too. With all three parts blank, the relationship is cleared so
                ' no orphan relationship is stored without a name.
                If participant.Household.AltRep1LastName = "" And _
                   participant.Household.AltRep1FirstName = "" And _
                   participant.Household.AltRep1MiddleInitial = "" Then
                    participant.Household.AltRep1Relationship = ""
                End If
                If participant.Household.AltRep2LastName = "" And _
                   participant.Household.AltRep2FirstName = "" And _
                   participant.Household.AltRep2MiddleInitial = "" Then
                    participant.Household.AltRep2Relationship = ""
                End If

                'Save histroy from change address
                houseAddressChangeSequence = False
                ' Each address and mailing field is compared with the value recorded when the
                ' object was loaded. Any single difference is enough to write one history row for
                ' the whole address block.
                If participant.Household.Address <> OriginalValue(participant.Household, "Address") Then
                    houseAddressChangeSequence = True
                End If
                If participant.Household.State <> OriginalValue(participant.Household, "State") Then
                    houseAddressChangeSequence = True
                End If
                If participant.Household.Zip <> OriginalValue(participant.Household, "Zip") Then
                    houseAddressChangeSequence = True
                End If
                If participant.Household.CountyCode <> OriginalValue(participant.Household, "CountyCode") Then
                    houseAddressChangeSequence = True
                End If
                If participant.Household.LegalMunicipalityCode <> OriginalValue(participant.Household, "LegalMunicipalityCode") Then
                    houseAddressChangeSequence = True
                End If
                If participant.Household.LocalMunicipalityCode <> OriginalValue(participant.Household, "LocalMunicipalityCode") Then
                    houseAddressChangeSequence = True
                End If

                If participant.Household.MailAddress <> OriginalValue(participant.Household, "MailAddress") Then
                    houseAddressChangeSequence = True
                End If
                If participant.Household.MailCity <> OriginalValue(participant.Household, "MailCity") Then
                    houseAddressChangeSequence = True
                End If
                If participant.Household.MailState <> OriginalValue(participant.Household, "MailState") Then
                    houseAddressChangeSequence = True
                End If
                If participant.Household.MailZip <> OriginalValue(participant.Household, "MailZip") Then
                    houseAddressChangeSequence = True
                End If
                If houseAddressChangeSequence Then
                    householdHistory = New HouseholdHistory
                    ' The history row records the original, pre-edit values, so the table keeps
                    ' what the address was before this save.
                    householdHistory.HouseholdId = OriginalValue(participant.Household, "HouseholdId")
                    householdHistory.Address = OriginalValue(participant.Household, "Address")
                    householdHistory.State = OriginalValue(participant.Household, "State")
                    householdHistory.Zip = OriginalValue(participant.Household, "Zip")
                    householdHistory.CountyCode = OriginalValue(participant.Household, "CountyCode")
                    householdHistory.LegalMunicipalityCode = OriginalValue(participant.Household, "LegalMunicipalityCode")
                    householdHistory.LocalMunicipalityCode = OriginalValue(participant.Household, "LocalMunicipalityCode")
                    householdHistory.MailAddress = OriginalValue(participant.Household, "MailAddress")
                    householdHistory.MailCity = OriginalValue(participant.Household, "MailCity")
                    householdHistory.MailState = OriginalValue(participant.Household, "MailState")
                    householdHistory.MailZip = OriginalValue(participant.Household, "MailZip")

                    ' Missing originals become 0 for the code fields and "" for the text fields
                    ' before SaveHouseholdHistory, so the history row never carries Nothing in
                    ' these columns.
                    If householdHistory.CountyCode Is Nothing Then
                        householdHistory.CountyCode = 0
                    End If
                    If householdHistory.LegalMunicipalityCode Is Nothing Then
                        householdHistory.LegalMunicipalityCode = 0
                    End If
                    If householdHistory.LocalMunicipalityCode Is Nothing Then
                        householdHistory.LocalMunicipalityCode = 0
                    End If
                    If householdHistory.MailCity Is Nothing Then
                        householdHistory.MailCity = ""
                    End If
                    If householdHistory.MailState Is Nothing Then
                        householdHistory.MailState = ""
                    End If
                    If householdHistory.MailZip Is Nothing Then
                        householdHistory.MailZip = ""
                    End If

                    If householdHistory.State Is Nothing Then
                        householdHistory.State = ""
                    End If

                    If householdHistory.Zip Is Nothing Then
                        householdHistory.Zip = ""
                    End If

                    householdHistory.ChangeType = "Address"
                    SaveHouseholdHistory(householdHistory)
                End If

                'Save histroy from change representative
                If IsHouseholdRepresentativeSectionUpdated(participant) = True Then
                    ' Representative changes get their own history handling, separate from the
                    ' address history row above.
                    UpdateHouseholdHistoryRepresentativeSection(participant)
                End If

                ' Saves the household itself after both history checks have read the original
                ' values.
                SaveHousehold(participant.Household)
            End If

            If participant.Member IsNot Nothing Then

                ' A birth date change for an infant or child recomputes the categorical
                ' ineligibility date as five years after birth. A birth on the 10th of a month
                ' gives the 10th of that month five years later.
                If participant.Member.PropertyHasChanged("DateOfBirth") AndAlso (participant.Member.WicStatusCode = Enums.WicStatusCode.Infant Or participant.Member.WicStatusCode = Enums.WicStatusCode.Child) Then
                    participant.Member.CategoricalIneligibilityDate = participant.Member.DateOfBirth.AddYears(5)

                    ' When the business rule allows certifying to the end of month, the date moves
                    ' to that month's last day. Five years after the 10th of February lands on the
                    ' 28th or, in a leap year, the 29th.
                    If BusinessRules.CanCertifyTillEOM Then
                        DOBAfter = participant.Member.CategoricalIneligibilityDate
                        participant.Member.CategoricalIneligibilityDate = New Date(DOBAfter.Year, DOBAfter.Month, Date.DaysInMonth(DOBAfter.Year, DOBAfter.Month))
                    End If


                End If

                ' An infant-to-child status change replaces the participant's certification with a
                ' new pseudo certification built for the new status. Later saves on this path work
                ' on that new object.
                If OriginalValue(participant.Member, "WicStatusCode") = Enums.WicStatusCode.Infant And participant.Member.WicStatusCode = Enums.WicStatusCode.Child AndAlso participant.Certification IsNot Nothing Then

                    newcertification = CreatePsuedoCertification(CStr(participant.Certification.CertificationId), _
                    participant.Member.WicStatusCode, participant.StateWicId, _
                    participant.Member.DateOfBirth, participant.Member.AgencyId, _
                    participant.Member.ClinicId, True, _
                    participant.Member.InvokedByCGS, True, -1)

                    participant.Certification = newcertification

                End If

                If OriginalValue(participant.Member, "WicStatusCode") = Enums.WicStatusCode.BreastFeeding And participant.Member.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding AndAlso participant.Certification IsNot Nothing Then
                    ' A pending certification (no end date, positive PendingCertificationId) is
                    ' persisted before the pseudo certification replaces it in
                    ' participant.Certification, so the pending row is not lost.
                    If participant.Certification.EndDate = Nothing And participant.Member.PendingCertificationId > 0 Then
                        DBHelper.Save(participant.Certification)
                    End If
                    newcertification = CreatePsuedoCertification(CStr(participant.Certification.CertificationId), _
                    participant.Member.WicStatusCode, participant.StateWicId, _
                    participant.Member.DateOfBirth, participant.Member.AgencyId, _
                    participant.Member.ClinicId, True, _
                    participant.Member.InvokedByCGS, True, -1)

                    participant.Certification = newcertification
                    ' For breastfeeding to non-breastfeeding, both the categorical ineligibility
                    ' date and the cert due date take the new certification's end date. The member
                    ' is saved at once so the later termination check sees consistent data.
                    participant.Member.CategoricalIneligibilityDate = newcertification.EndDate
                    participant.Member.CertDueDate = newcertification.EndDate

                    DBHelper.Save(participant.Member)

                    'Code added to terminate the infant when valid BF cert changed to NBF
                    If participant.Postpartum IsNot Nothing Then

                        If participant.Certification.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding AndAlso participant.Postpartum.ActualDeliveryDate <> Nothing Then

                            ' Both dates are pinned to day 1 of their month, so only month and
                            ' year affect MonthDiff. A result of 6 leaves the certification
                            ' running, and 7 or more terminates it today with reason code "0".
                            todayYearAndMonth = New Date(Year(Date.Today), Month(Date.Today), 1)
                            EndDate = New Date(Year(participant.Postpartum.ActualDeliveryDate), Month(participant.Postpartum.ActualDeliveryDate), 1)

                            minusSixMonths = CShort(MonthDiff(EndDate, todayYearAndMonth))

                            If minusSixMonths > 6 Then
                                participant.Certification.TerminationDate = Date.Today
                                participant.Member.IsTerminated = True
                                participant.Certification.TerminationReasonCode = "0"
                                participant.Member.TerminatedDate = Date.Today
                                participant.Member.HasValidCertification = False

                                ' Certification and member are saved together, so the termination
                                ' date, IsTerminated and HasValidCertification stay in step.
                                DBHelper.Save(participant.Certification)
                                DBHelper.Save(participant.Member)
                            End If
                        End If
                    End If

                End If

                ' Non-breastfeeding to breastfeeding mirrors the branch above. It saves any
                ' pending certification first, swaps in a pseudo certification and copies its end
                ' date to the categorical ineligibility date. Unlike that branch, it leaves
                ' CertDueDate unchanged and has no termination check.
                If OriginalValue(participant.Member, "WicStatusCode") = Enums.WicStatusCode.NonBreastFeeding And participant.Member.WicStatusCode = Enums.WicStatusCode.BreastFeeding AndAlso participant.Certification IsNot Nothing Then
                    If participant.Certification.EndDate = Nothing And participant.Member.PendingCertificationId > 0 Then
                        DBHelper.Save(participant.Certification)
                    End If
                    newcertification = CreatePsuedoCertification(CStr(participant.Certification.CertificationId), _
                    participant.Member.WicStatusCode, participant.StateWicId, _
                    participant.Member.DateOfBirth, participant.Member.AgencyId, _
                    participant.Member.ClinicId, True, _
                    participant.Member.InvokedByCGS, True, -1)

                    participant.Certification = newcertification
                    participant.Member.CategoricalIneligibilityDate = newcertification.EndDate
                    DBHelper.Save(participant.Member)
                End If

                If participant.FixedLocationListItem IsNot Nothing Then
                    ' A list item is saved when it has an id or a non-empty description. The
                    ' member then takes the item's FixedLocationId as it stands after the save.
                    If participant.FixedLocationListItem.FixedLocationId <> 0 OrElse (participant.FixedLocationListItem.Description <> "") Then
                        SaveFixedLocationListItem(participant.FixedLocationListItem)
                        participant.Member.FixedLocationId = participant.FixedLocationListItem.FixedLocationId
                    End If
                End If

                ' SaveMember runs only for new members or ones with changed properties, which
                ' keeps untouched members from being rewritten.
                If participant.Member.IsNew Or participant.Member.PropertyValuesHaveChanged Then
                    SaveMember(participant.Member)
                End If

                ' When the household is not homeless and this member has no fixed location, every
                ' other member of the same household (matched by HouseholdId, excluding this
                ' StateWicId) who has one gets it reset to 0.
                If (participant.Household IsNot Nothing) AndAlso ((participant.Household.IsHomeless = False) And (participant.Member.FixedLocationId = 0)) Then
                    oMembersOfHousehold = New Members
                    filters = New Filters
                    filters.Add(New Filter("HouseholdId", OperatorType.Equal, participant.Household.HouseholdId), ComparerType.And)
                    filters.Add(New Filter("StateWicId", OperatorType.NotEqual, participant.Member.StateWicId), ComparerType.And)
                    DBHelper.Search(Mapping.MemberMapping.GetMappings(), oMembersOfHousehold, filters)
                    For Each oMember In oMembersOfHousehold
                        If oMember.FixedLocationId > 0 Then
                            'This part of the code is to prevent program entering into the validation part
                            oMember.VerifyEnabled = False
                            oMember.FixedLocationId = 0
                            DBHelper.Save(oMember)
                        End If
                    Next
                End If
            End If

            ' Ends the first segment. Everything above is durable even if a later step throws,
            ' because the Catch blocks roll back only the transaction opened afterwards.
            DBHelper.CommitTrans()
            DBHelper.BeginTrans()

            'Save the new Household SP
            '-------------------------
            cmd = Nothing

            ' This one command object is reused for every later stored-procedure call in the
            ' method, with parameters cleared and @pCode changed each time.
            cmd = New SqlClient.SqlCommand("dbo.uspSaveParticipant")
            cmd.CommandType = CommandType.StoredProcedure
            cmd.Parameters.Add("@pCode", SqlDbType.Int).Value = 1

            ' The transaction is attached only when one is open. It is reassigned before later
            ' calls because each CommitTrans/BeginTrans pair produces a new transaction object.
            If DBHelper.inTransaction Then
                cmd.Transaction = DBHelper.Transaction
            End If
            DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)

            ' The smoking code comes from the incoming household when present, otherwise from the
            ' stored household of the member's HouseholdId. An empty result leaves the detail
            ' records' own codes untouched below.
            Dim smokingHousehold As Household
            smokingHousehold = New Household
            Dim householdSmokingCode As String
            householdSmokingCode = String.Empty
            If participant.Household IsNot Nothing Then
                householdSmokingCode = participant.Household.SmokingEnvironmentCode
            Else
                smokingHousehold = GetHousehold(participant.Member.HouseholdId)
                householdSmokingCode = smokingHousehold.SmokingEnvironmentCode
            End If

            '---------------------------------------------------------------------
            'Saving Postpartum
            '-----------------
            If participant.Postpartum IsNot Nothing Then
                If householdSmokingCode <> String.Empty Then
                    participant.Postpartum.HouseholdSmokingCode = householdSmokingCode
                End If
                SavePostpartum(participant.Postpartum)
                '---------------------------------------------------------------------

                If participant.PostPartumInfants IsNot Nothing Then
                    For Each postpartumInfant In participant.PostPartumInfants
                        If postpartumInfant.PostPartumId = 0 Then
                            postpartumInfant.PostPartumId = participant.Postpartum.PostpartumId
                        End If
                        DBHelper.Save(postpartumInfant)
                        '-------------------------------------------------------------------------------------
                        'Delete RF 906 for Infants that stopped breastfeeding
                        '----------------------------------------------------
                        If postpartumInfant.StateWicId.Trim.Length > 0 Then
                            child = New Child
                            child.StateWicId = postpartumInfant.StateWicId
                            DBHelper.Load(child)
                            If child.IsNew = False Then
                                If (child.MotherStateWicId.Trim.Length > 0) Then
                                    saveChildBFStopReasons = False
                                    cmd.Parameters.Clear()
                                    cmd.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = postpartumInfant.StateWicId
                                    cmd.Parameters.Add("@pCode", SqlDbType.Int).Value = 3

                                    DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)

                                    If participant.PostpartumInfantBfStopReasons IsNot Nothing AndAlso participant.PostPartumInfants.Count > 0 Then
                                        For Each postpartumInfantBfStopReason In participant.PostpartumInfantBfStopReasons
                                            ' Stop reasons are matched to this infant by
                                            ' InfantNumber. Each match is stored as a
                                            ' ChildBfStopReason under the infant's own StateWicId.
                                            If postpartumInfant.InfantNumber = postpartumInfantBfStopReason.InfantNumber Then
                                                ChildBfStopReason = New ChildBfStopReason
                                                ChildBfStopReason.StateWicId = postpartumInfant.StateWicId
                                                ChildBfStopReason.StoppedBreastfeedingReasonCode = postpartumInfantBfStopReason.StoppedBreastfeedingReasonCode
                                                DBHelper.Save(ChildBfStopReason)
                                            End If
                                        Next postpartumInfantBfStopReason
                                    End If
                                End If
                            End If
                        End If
                    Next postpartumInfant
                End If

                If participant.PostpartumInfantBfStopReasons IsNot Nothing Then
                    ' The collection is replaced with whatever SavePostPartumInfantBFStopReasons
                    ' returns, so the participant holds the saved versions.
                    participant.PostpartumInfantBfStopReasons = SavePostPartumInfantBFStopReasons(participant.Postpartum.PostpartumId, participant.PostpartumInfantBfStopReasons, -1)
                End If
            End If

            '-----------------------------------------------------------------------

            If participant.Certification IsNot Nothing Then

                If participant.Postpartum IsNot Nothing Then
                    ' Any certification whose status is not "P" is linked to the saved postpartum
                    ' before SaveCertification.
                    If participant.Certification.WicStatusCode <> "P" Then
                        participant.Certification.PostpartumId = participant.Postpartum.PostpartumId
                    End If
                End If
                SaveCertification(participant.Certification)
            End If

            If participant.Member.WicStatusCode = Enums.WicStatusCode.Pregnant Then
                If participant.Certification IsNot Nothing Then
                    If participant.Certification.EndDate <> Nothing Then

                        If participant.Pregnancy IsNot Nothing Then
                            DetermineCertEndDate(participant, newCEDATE)
                        Else
                            participant.Pregnancy = GetPregnancy(participant.Certification.PregnancyId)
                            DetermineCertEndDate(participant, newCEDATE)
                        End If

                        participant.Member.CategoricalIneligibilityDate = GetCategoricalIneligibilityDateByWicStatus(participant)
                        If newCEDATE <> Nothing Then
                            participant.Certification.EndDate = newCEDATE
                            participant.Member.CertDueDate = newCEDATE
                        End If

                        ' Member and certification are both saved again because their dates were
                        ' just recomputed after the first SaveCertification.
                        SaveMember(participant.Member)
                        SaveCertification(participant.Certification)

                    End If
                End If
            End If
            'if there are no FLI entries and no cert end date.. ie the PC is a new participant, set the PendingCertId
            If (participant.Certification IsNot Nothing) Then
                ' A certification with no end date, no ineligible reason and no pending id on the
                ' member becomes the member's pending certification. One with an end date is
                ' linked as the member's current certification when the ids differ.
                If participant.Certification.EndDate = Nothing Then
                    If (participant.Member.PendingCertificationId = 0 AndAlso participant.Certification.IneligibleReasonCode.Length = 0) Then 'this is a new pc being added
                        participant.Member.PendingCertificationId = participant.Certification.CertificationId
                        SaveMember(participant.Member)
                    End If
                ElseIf participant.Member.CertificationId <> participant.Certification.CertificationId Then
                    participant.Member.CertificationId = participant.Certification.CertificationId
                    SaveMember(participant.Member)
                End If
            End If


            If participant.MemberOtherInfo IsNot Nothing Then
                SaveMemberOtherInfo(participant.MemberOtherInfo)
            End If

            ' Skipped when the infant loop above already wrote stop reasons for a linked child.
            ' Otherwise the returned collection replaces the participant's own.
            If saveChildBFStopReasons AndAlso ((participant.ChildBfStoppedReasons IsNot Nothing) And (participant.Child IsNot Nothing)) Then
                participant.ChildBfStoppedReasons = Me.SaveChildBFStopReasons(participant.Child.StateWicId, participant.ChildBfStoppedReasons)
            End If

            If participant.Child IsNot Nothing Then
                If householdSmokingCode <> String.Empty Then
                    participant.Child.HouseholdSmokingCode = householdSmokingCode
                End If
                SaveChild(participant.Child)
            End If

            If participant.Pregnancy IsNot Nothing Then
                If householdSmokingCode <> String.Empty Then
                    participant.Pregnancy.HouseholdSmokingCode = householdSmokingCode
                End If
                ' The pregnancy is saved first so a certification with PregnancyId 0 can be linked
                ' to the pregnancy's id and saved again.
                SavePregnancy(participant.Pregnancy)

                If participant.Certification IsNot Nothing Then
                    If participant.Certification.PregnancyId = 0 Then
                        participant.Certification.PregnancyId = participant.Pregnancy.PregnancyId
                        SaveCertification(participant.Certification)
                    End If
                End If
            End If

            If participant.Woman IsNot Nothing Then
                SaveWoman(participant.Woman)
            End If

            If participant.OtherProgramContacts IsNot Nothing Then
                ' @pCode 4 with the member's StateWicId runs before the contacts are saved. Each
                ' contact passes through CopyObjectAsNew, and then the whole collection is saved
                ' in one call.
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@pStateWicId", SqlDbType.VarChar, 8).Value = participant.Member.StateWicId
                cmd.Parameters.Add("@pCode", SqlDbType.Int).Value = 4
                If DBHelper.inTransaction Then
                    cmd.Transaction = DBHelper.Transaction
                End If
                DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)

                For Each bossp In participant.OtherProgramContacts
                    CopyObjectAsNew(bossp)
                Next

                DBHelper.Save(participant.OtherProgramContacts)
            End If


            ' Ends the detail-save segment. The next short segment only reads risk factor data.
            DBHelper.CommitTrans()

            DBHelper.BeginTrans()

            'Send previous CertRiskFactors time
            If participant.Certification IsNot Nothing Then
                ' Required risk factors depend on the member's status and birth date. When
                ' references exist, the certification's stored risk factors are reloaded into the
                ' participant and intersected with them. Otherwise strikes is an empty collection,
                ' and it stays Nothing without a certification.
                requiredRisks = GetRiskFactorReferences(participant.Member.WicStatusCode, "", "", participant.Member.DateOfBirth)
                If requiredRisks IsNot Nothing Then
                    participant.CertificationRiskFactors = GetCertificationRiskFactors(participant.Certification.CertificationId)
                    strikes = requiredRisks.GetIntersection(participant.CertificationRiskFactors, False, True)
                Else
                    strikes = New RiskFactorReferences
                End If
            End If

            DBHelper.CommitTrans()
            DBHelper.BeginTrans()

            ' Runs in a new segment after the detail records have already been committed with the
            ' household smoking code applied.
            SaveHouseholdSmokingCode(CStr(participant.Member.HouseholdId), CStr(participant.StateWicId))

            'Show VOC Resdency Proof AbleTo Check
            '-------------------------------------------------
            If WIC.LocalCache.BusinessRules.IsCopyResidencyProofEnabled AndAlso Not IsDBNull(WIC.LocalCache.BusinessRules.DaysAllowed2CopyResidencyProof) AndAlso WIC.LocalCache.BusinessRules.DaysAllowed2CopyResidencyProof <> 0 Then
                SaveResidencyProofforHousehold(participant.Member.HouseholdId)
            End If

            ' Household-wide risk factors are saved only when the first section detected a
            ' household, child, pregnancy or postpartum smoking, homeless or migrant change that
            ' set this flag.
            If inHouseholdLevelRiskFactorUpdate Then
                SaveAllRiskFactorsforHousehold(participant.Member.HouseholdId)
            End If

            If participant.Certification IsNot Nothing Then
                ' IsNumeric guards the CInt conversion, so a non-numeric reason code simply fails
                ' the test. Only reason 3 with an ineligible date of today triggers
                ' SetHouseHoldOverIncome.
                If IsNumeric(participant.Certification.IneligibleReasonCode) AndAlso CInt(participant.Certification.IneligibleReasonCode) = 3 And participant.Certification.IneligibleDate = Date.Today Then
                    SetHouseHoldOverIncome(participant.Member.StateWicId, participant.Member.HouseholdId, participant.Member.IsTerminated, participant.Member.TerminatedDate, participant.Certification.TerminationReasonCode)
                End If
            End If

            'End of the Save Segment.
            'Start certifications business logic and oRiskfactor mapping
            '-----------------------------------------------------------
            If participant.Member.WicStatusCode = Enums.WicStatusCode.Pregnant Then
                If participant.Certification IsNot Nothing Then

                    'Get Required Risks from Readonly list
                    mRiskFactorReferences = GetRiskFactorReferences(participant.Certification.WicStatusCode, String.Empty, String.Empty, participant.Member.DateOfBirth)
                    ' Pregnancy risk factors are checked only with a VOC document and a known LMP
                    ' start date. A missing risk factor list becomes an empty one so
                    ' CheckForPregnancyAtYoungAge can add to it, and the list is saved only when
                    ' it ends up non-empty.
                    If participant.Certification.HasVocDocument AndAlso participant.Pregnancy IsNot Nothing AndAlso participant.Pregnancy.LmpStartDate <> Nothing Then
                        participant.CertificationRiskFactors = GetCertificationRiskFactors(participant.Certification.CertificationId)
                        If participant.CertificationRiskFactors Is Nothing Then
                            participant.CertificationRiskFactors = New RiskFactors
                        End If

                        'Check to see if the mother is pregnant at young age(<16), add the RFC to the list if it was not there already
                        CheckForPregnancyAtYoungAge(participant)
                        If participant.CertificationRiskFactors.Count > 0 Then
                            DBHelper.Save(participant.CertificationRiskFactors)
                        End If
                    End If
                End If
            End If

            ' sets the income screen date when no certs exist
            If participant.Certification IsNot Nothing AndAlso (participant.Certification.StartDate = Date.Today Or participant.Certification.EndDate = Nothing) Then
                participant.IncomeContacts = GetIncomeContacts(participant.Member.StateWicId)
                If participant.IncomeContacts IsNot Nothing AndAlso participant.IncomeContacts.Count > 0 Then
                    Dim ic As IncomeContact
                    ic = participant.IncomeContacts.GetMostRecentIncomeContact()
                    ' Without an end date, CertStartDate is set only if screened today and not
                    ' already set. With an end date, a contact screened today is always given
                    ' today's start date. The contact is saved in either case.
                    If participant.Certification.EndDate = Nothing Then
                        If ic.ScreenDate = Date.Today AndAlso ic.CertStartDate = Nothing Then
                            ic.CertStartDate = Date.Today
                        End If
                    Else
                        If ic.ScreenDate = Date.Today Then
                            ic.CertStartDate = Date.Today
                        End If
                    End If
                    DBHelper.Save(ic)
                End If
            End If

            'Get the Priority Code
            If participant.Certification IsNot Nothing AndAlso participant.Certification.IsValid AndAlso participant.Certification.AssignedPriorityCode.Trim.Length = 0 Then
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@pCertificationId", SqlDbType.Decimal).Value = participant.Certification.CertificationId
                cmd.Parameters.Add("@pCode", SqlDbType.Int).Value = 2
                If DBHelper.inTransaction Then
                    cmd.Transaction = DBHelper.Transaction
                End If
                DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
            End If


            'Commiting it for updateing the RF
            DBHelper.CommitTrans()

            ' These run after the last commit, so they are outside the method's transaction
            ' segments. Delete comes first so the recreated record reflects the data just saved.
            DeleteMidCertificationAssessmentRecord(participant)
            RecreateMidCertificationAssessmentRecord(participant)

            'Retrive the Participant for changed data to reflect to the client
            participant = GetParticipant(participant.StateWicId)

            Dim communicator As QueuedCommunicationOfParticipants = New QueuedCommunicationOfParticipants
            ' The change is sent only when the communicator's business rule switch is on. It uses
            ' the reloaded participant.
            If communicator.IsCommunicationTurnedOnBasedOnBusinessRule Then
                communicator.CommunicateChange(participant)
            End If

            Return participant

        Catch ex As BusinessObjectException
            ' Rollback affects only the segment open at the time of failure. Segments committed
            ' earlier stay in the database.
            DBHelper.RollbackTrans()
            Throw ex
        Catch ex As SqlException
            DBHelper.RollbackTrans()
            Throw ex
        Catch ex As Exception
            DBHelper.RollbackTrans()
            Throw
        Finally
            ' Runs on success too, after the Return value is computed, so the connection is closed
            ' on every path.
            DBUtil.Close(DBHelper)
        End Try
    End Function

#End Region 'Save
#End Region

End Class
