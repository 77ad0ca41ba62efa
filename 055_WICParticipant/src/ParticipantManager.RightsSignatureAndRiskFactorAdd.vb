' Reads waiting-list eligibility data, finds and saves household rights e-signatures, replaces
' stored breastfeeding stop reasons, and recomputes a participant's system-assigned risk factors,
' all through the shared DBHelper. Each data method's Finally block closes DBHelper's connection
' only when no transaction is open, so a caller that started a transaction keeps the connection
' across several of these calls. AddRiskFactors loads reference rows into the shared
' mRiskFactorReferences field and loads the stored certification risk factors. It then strips
' system-assigned codes, runs the check set for the certification's WIC status, saves, and derives
' the priority and resolve flag. HasChangeInRiskFactors runs the same removal and checks without
' saving and reports whether the result differs from the stored list.
Imports System
Imports System.Data
Imports System.Text
Imports WIC.Common.Enums
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Participant.Mapping
Imports WIC.Participant.BusinessObjects
Imports WIC.LocalCache
Imports WIC.LocalCache.LocalReferenceData
Imports WIC.Security.BusinessObjects
Imports WIC.Security
Imports WIC.Common

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

    ''' <summary>
    ''' Searches for criteria rows whose status, priority and age category all equal the arguments,
    ''' since the filters are joined with And. It returns Nothing rather than an empty collection
    ''' when nothing matches, so callers must check for Nothing before using the result.
    ''' </summary>
    Private Function GetEligibilityCriterias(ByVal wicStatusCode As String, ByVal priority As Integer, ByVal ageCategoryCode As String) As WaitingListEligibilityCriterias

        Dim myFilters As New Filters()

        Try
            Dim myCriterias As New WaitingListEligibilityCriterias()
            myFilters.Add(New Filter("WicStatus", DRALENIA.BPDS.DataAccess.OperatorType.Equal, wicStatusCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
            myFilters.Add(New Filter("Priority", DRALENIA.BPDS.DataAccess.OperatorType.Equal, priority), DRALENIA.BPDS.DataAccess.ComparerType.And)
            myFilters.Add(New Filter("AgeCategoryID", DRALENIA.BPDS.DataAccess.OperatorType.Equal, ageCategoryCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(WaitingListEligibilityCriteriaMapping.GetMappings(), myCriterias, myFilters)

            If (myCriterias.Count > 0) Then
                Return myCriterias
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw

        Finally
            ' The connection is left open inside a transaction because closing it would break the
            ' later statements of that transaction; outside one, each call opens and closes its
            ' own use of it.
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

#Region "Max EligibilityProfile"
    ''' <summary>
    ''' Returns the first profile whose date range contains today, with both bounds inclusive: a
    ''' profile that expires today still matches. No sort is applied, so when several profiles
    ''' overlap today the one returned is simply the first in search order. Returns Nothing when
    ''' none match.
    ''' </summary>
    Private Function GetMaxEligibilityProfile() As WaitingListEligibilityProfile
        Dim myWaitingListEligibilityProfiles As New WaitingListEligibilityProfiles
        Try
            Dim myFilters As New Filters()
            myFilters.Add(New Filter("EffectiveDate", DRALENIA.BPDS.DataAccess.OperatorType.LessThanOrEqual, Today), DRALENIA.BPDS.DataAccess.ComparerType.And)
            myFilters.Add(New Filter("ExpirationDate", DRALENIA.BPDS.DataAccess.OperatorType.GreaterThanOrEqual, Today), DRALENIA.BPDS.DataAccess.ComparerType.And)
            DBHelper.Search(WaitingListEligibilityProfileMapping.GetMappings(), myWaitingListEligibilityProfiles, myFilters)
            If (myWaitingListEligibilityProfiles.Count > 0) Then
                Return myWaitingListEligibilityProfiles(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

    End Function
#End Region

#Region "RIGHTS SIGNATURE"


    ''' <summary>
    ''' Finds the newest rights e-signature linked to any member of the given member's household
    ''' through a contact row created today. When there is none, it returns a freshly constructed
    ''' Signature instead of Nothing, so callers always get an object back.
    ''' </summary>
    Public Function CheckForCurrentHouseholdRightsSignature(ByVal stateWicId As String) As Signature


        Try
            Dim myDataSet As DataSet
            Dim myDataView As DataView
            Dim signatures As New Signatures()
            Dim myQuery As New StringBuilder

            myQuery.Append("      select top 1 fie.*  " & vbNewLine)
            myQuery.Append("from HOUSEHOLD hh  " & vbNewLine)
            myQuery.Append("join MEMBER m on hh.HOUSEHOLDID = m.HOUSEHOLDID  " & vbNewLine)
            myQuery.Append("join CERTCONTACT fis on m.STATEWICID = fis.STATEWICID  " & vbNewLine)
            myQuery.Append("join RIGHTSESIGN fie on fis.rightsesignid = fie.rightsesignid  " & vbNewLine)
            ' The subquery maps the member ID to its household; single quotes are doubled so that
            ' an ID containing an apostrophe stays inside the string literal.
            myQuery.Append("where hh.HOUSEHOLDID = (select HOUSEHOLDID from MEMBER where STATEWICID = '" & Replace(stateWicId, "'", "''") & "') " & vbNewLine)
            ' Style 101 renders both dates as mm/dd/yyyy text, so the time of day is dropped and
            ' only contact rows from the current calendar day on the server qualify.
            myQuery.Append("and convert(varchar,fis.CREATEDTTM,101) = convert(varchar,GETDATE(),101)  " & vbNewLine)
            ' Together with top 1, the descending sort on rightsesignid keeps only the row with
            ' the highest signature ID among today's matches.
            myQuery.Append("order by fie.rightsesignid desc " & vbNewLine)

            myDataSet = DBHelper.ExecuteDataSet(myQuery.ToString)
            myDataView = New DataView(myDataSet.Tables(0))

            If myDataView.Count > 0 Then
                ' Because of top 1 the view holds at most one row, so the loop builds a single
                ' Signature, and signatures(0) is that row.
                For CurCount As Integer = 0 To myDataView.Count - 1
                    Dim curSignature As New Signature
                    ' Each column is cast directly, so a DBNull in any of these seven columns
                    ' makes its cast throw, and that exception propagates to the caller.
                    curSignature.SignatureId = CType(myDataView(CurCount)("rightsesignid"), Integer)
                    curSignature.SignedDateTime = CType(myDataView(CurCount)("SIGNEDDTTM"), Date)
                    curSignature.ESignature = CType(myDataView(CurCount)("CSIGNATURE"), String)
                    curSignature.CreateUserId = CType(myDataView(CurCount)("CREATEUSERID"), String)
                    curSignature.CreateDate = CType(myDataView(CurCount)("CREATEDTTM"), Date)
                    curSignature.ModifyUserId = CType(myDataView(CurCount)("MODIFYUSERID"), String)
                    curSignature.ModifyDate = CType(myDataView(CurCount)("MODIFYDTTM"), Date)

                    signatures.Add(curSignature)

                Next
                Return signatures(0)
            Else
                Dim emptyVar As New Signature
                Return emptyVar

            End If

        Catch ex As Exception
            Throw ex

        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Function

    ''' <summary>
    ''' Saves the signature first and only then loads the certification and copies
    ''' signature.SignatureId into it, so the certification takes whatever ID the signature holds
    ''' after its own save. Any failure is rethrown, so True is the only value ever returned;
    ''' callers learn of failure through the exception, not a False result.
    ''' </summary>
    Public Function SaveRightsSignature(ByVal CertificationId As Integer, ByVal signature As Signature) As Boolean
        Try
            DBHelper.Save(signature)

            ' Save New Value for Certification.SignatureId
            Dim myCert As New Certification
            myCert.CertificationId = CertificationId
            ' Only CertificationId is set before Load, so the certification is fetched by that key
            ' and its other stored values are preserved when it is saved again below.
            DBHelper.Load(myCert)

            myCert.SignatureId = signature.SignatureId

            DBHelper.Save(myCert)


        Catch ex As Exception
            Throw

        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return True
    End Function

#End Region

#Region "Save StopBreastfeeding Reasons"
    ''' <summary>
    ''' Replaces, rather than merges, the stored stop reasons for this postpartum record and infant
    ''' number. Every stored reason is deleted first, then each incoming one is saved as a new row.
    ''' An empty incoming collection therefore just clears the stored reasons. The incoming
    ''' collection itself is returned after its items are saved.
    ''' </summary>
    Private Function SavePostPartumInfantBFStopReasons(ByVal postpartumId As Integer, ByVal postpartumInfantBfStopReasons As PostpartumInfantBfStopReasons, Optional ByVal infantNumber As Integer = -1) As PostpartumInfantBfStopReasons
        Try
            Dim myPPInfantBFStopReasons As PostpartumInfantBfStopReasons
            Dim myPPInfantBFStopReason As PostpartumInfantBfStopReason

            myPPInfantBFStopReasons = GetPostpartumInfantBfStopReasons(postpartumId, infantNumber)

            For Each myPPInfantBFStopReason In myPPInfantBFStopReasons
                DBHelper.Delete(myPPInfantBFStopReason)
            Next
            For Each myPPInfantBFStopReason In postpartumInfantBfStopReasons
                ' The matching stored rows were just deleted, so each incoming reason goes through
                ' CopyObjectAsNew before Save instead of being saved as an existing row.
                CopyObjectAsNew(myPPInfantBFStopReason)
                ' A PostpartumId of 0 is treated as unset and filled from the parameter; a nonzero
                ' ID already on the item is kept as is.
                If myPPInfantBFStopReason.PostpartumId = 0 Then myPPInfantBFStopReason.PostpartumId = postpartumId
                DBHelper.Save(myPPInfantBFStopReason)
            Next
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return postpartumInfantBfStopReasons
    End Function

    ''' <summary>
    ''' Same delete-then-insert replacement as the postpartum version, keyed by the member's state
    ''' WIC ID. Unlike that version, no key is filled in here, so each incoming reason must already
    ''' carry its own identifying values.
    ''' </summary>
    Private Function SaveChildBFStopReasons(ByVal stateWicID As String, ByVal childBFStopReasons As ChildBfStopReasons) As ChildBfStopReasons
        Try
            Dim myChildBFStopReasons As ChildBfStopReasons
            Dim myChildBFStopReason, mychildBfStopReasondb As ChildBfStopReason

            myChildBFStopReasons = GetChildBfStopReasons(stateWicID)

            For Each mychildBfStopReasondb In myChildBFStopReasons
                DBHelper.Delete(mychildBfStopReasondb)
            Next
            For Each myChildBFStopReason In childBFStopReasons
                CopyObjectAsNew(myChildBFStopReason)
                DBHelper.Save(myChildBFStopReason)
            Next
        Catch ex As Exception
            Throw
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try

        Return childBFStopReasons
    End Function
#End Region

#Region "Risk Factor: Add"
    ''' <summary>
    ''' Calls RemoveRiskFactorOnlyIfItWasSystemAssigned for each listed code. Both AddRiskFactors
    ''' and HasChangeInRiskFactors call it before the status checks, so any code removed here is
    ''' present afterward only if a check adds it again.
    ''' </summary>
    Private Sub RemoveSystemAssignedRiskFactors(ByVal myParticipant As Participant)

        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode101, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode103, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode111, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode113, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode114, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode115, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode121, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode131, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode132, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode133, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode135, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode141, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode142, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode151, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode153, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode211, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode302, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode303, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode304, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode311, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode312, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode321, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode331, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode332, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode333, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode334, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode335, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode338, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode337, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode343, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode345, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode359, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode371, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode372, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode418, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode421, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned("502", myParticipant) ' New Pregnant Risk Factor 502
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode601, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode702, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode801, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode802, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode903, myParticipant)
        RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode904, myParticipant)



        ' The high-risk codes are removed only if the certification is pending or valid.
        If myParticipant.Certification.CertificationId = myParticipant.Member.PendingCertificationId _
            Or myParticipant.Certification.IsValid() Then
            ' These three codes go through the same removal only when the certification is the
            ' member's pending one or IsValid returns true; otherwise they stay as stored, even if
            ' system assigned.
            RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode201, myParticipant)
            RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode332Z, myParticipant)
            RemoveRiskFactorOnlyIfItWasSystemAssigned(RiskFactorCode135Z, myParticipant)

        End If

    End Sub

    Private Sub AddRiskFactors(ByVal participant As Participant)
        Try
            ' The shared field is filled here for the check methods to use and cleared after the
            ' final save. There is no Catch, so if any step throws, the clearing below is skipped
            ' and the field keeps this value.
            mRiskFactorReferences = GetRiskFactorReferences(participant.Certification.WicStatusCode, String.Empty, String.Empty, participant.Member.DateOfBirth)
            ' Reloads the stored list onto the participant, so the recalculation starts from the
            ' database rather than from whatever list the caller passed in.
            participant.CertificationRiskFactors = GetCertificationRiskFactors(participant.Certification.CertificationId)

            ' An empty collection stands in for missing anthropometric contacts so that the weight
            ' and height checks have something to read.
            If participant.AnthropContacts Is Nothing Then participant.AnthropContacts = New AnthropContacts()
            RemoveSystemAssignedRiskFactors(participant)
            ' Statuses other than the five handled here get no checks, but their system-assigned
            ' codes have still been removed above, and the reduced list is saved.
            If (participant.Certification.WicStatusCode = WicStatusCode.Pregnant) Then
                AddRiskFactorsForPregnant(participant)
            ElseIf (participant.Certification.WicStatusCode = WicStatusCode.Infant) Then
                AddRiskFactorsForInfant(participant)
            ElseIf (participant.Certification.WicStatusCode = WicStatusCode.BreastFeeding) Then
                AddRiskFactorForBreastfeeding(participant)
            ElseIf (participant.Certification.WicStatusCode = WicStatusCode.NonBreastFeeding) Then
                AddRiskFactorForNonBreastfeeding(participant)
            ElseIf (participant.Certification.WicStatusCode = WicStatusCode.Child) Then
                AddRiskFactorForChild(participant)
            End If
            ' Check for the transfer of certification to update the risk factor code to 334.
            CheckForTransferOfCertification(participant)

            ' The whole recalculated list is saved before the priority step, because that step
            ' reads the list back from the database.
            If participant.CertificationRiskFactors IsNot Nothing Then
                DBHelper.Save(participant.CertificationRiskFactors)
            End If

            ' Add logic for resolve.
            ' Add logic for lowest priority for first entry.
            If participant.Certification IsNot Nothing Then
                ' DefaultPriority (6) is used twice: as the starting lowest priority when no
                ' selected factor matches, and as the value put in for a blank assigned priority.
                Const DefaultPriority As Integer = 6
                Dim intLowestPriority As Integer = DefaultPriority
                Dim myRiskFactorReferences As New RiskFactorReferences
                Dim myLocalReferenceData As New LocalReferenceData
                '' Find the lowest priorty risk factor for the members program performance interval.
                Dim strAgeCategoryCode As String = WebReferenceData.AgeCategories.GetAgeCategoryID(participant.Member.WicStatusCode, participant.Member.DateOfBirth)
                Dim myFilters As Filters

                myFilters = New Filters
                myFilters.Add(New Filter("WicStatus", DRALENIA.BPDS.DataAccess.OperatorType.Equal, participant.Member.WicStatusCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
                myFilters.Add(New Filter("AgeCategoryId", DRALENIA.BPDS.DataAccess.OperatorType.Equal, strAgeCategoryCode), DRALENIA.BPDS.DataAccess.ComparerType.And)
                myLocalReferenceData.GetData(LocalReferenceData.TableEnum.RiskFactorReference, RiskFactorReferenceMapping.GetMappings(), myRiskFactorReferences, myFilters, False)

                ' Check if there are any selected risk factors included in the risk factor reference collection.
                Dim myRiskFactors As RiskFactorReferences = myRiskFactorReferences.GetIntersection(GetCertificationRiskFactors(participant.Certification.CertificationId), False, True)

                ' Sort by priority code. (The default sort is 'Ascending'.)
                myRiskFactors.Sort("PriorityCode", DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

                ' There is at least one selected risk factor.
                If myRiskFactors.Count > 0 Then
                    ' After the ascending sort, the first row has the smallest priority code. For
                    ' example, selected factors with priorities 3 and 1 give 1.
                    intLowestPriority = myRiskFactors(0).PriorityCode
                End If

                ' New Requirement: Should not change the priority, system assigned or user assigned. 8/17/06
                ' Since there is no current valid priority.
                If participant.Certification.AssignedPriorityCode = "" Then participant.Certification.AssignedPriorityCode = DefaultPriority
                ' A lower number wins: an assigned priority of 4 against a lowest of 1 becomes 1,
                ' while an assigned priority of 1 against a lowest of 3 stays 1. With no matching
                ' factor the lowest stays 6, so only a priority of 6 or more, including a blank
                ' that became 6, is set to 6.
                If intLowestPriority > 0 And CDbl(participant.Certification.AssignedPriorityCode) >= intLowestPriority Then
                    ' The priority will be set to this default whether it was user assigned or system assigned.
                    participant.Certification.AssignedPriorityCode = intLowestPriority
                End If

                ' Set resolve flag for cert record.
                Dim bHighRisk As Boolean = False
                ' A single high-risk factor is enough to mark the certification, so the loop stops
                ' at the first one. A missing list counts as low risk.
                If participant.CertificationRiskFactors IsNot Nothing Then
                    For Each curRiskFactor As RiskFactor In participant.CertificationRiskFactors
                        If curRiskFactor.IsHighRisk Then
                            bHighRisk = True
                            Exit For
                        End If
                    Next
                End If
                If bHighRisk Then
                    participant.Certification.ResolveHighRisk = "2" ' HIGH RISK
                Else
                    participant.Certification.ResolveHighRisk = "1" ' LOW RISK
                End If

                ' The certification is saved last, carrying both the adjusted priority and the
                ' resolve flag.
                DBHelper.Save(participant.Certification)
            End If

            mRiskFactorReferences = Nothing
        Finally
            If Not DBHelper.inTransaction Then
                If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                    DBHelper.DatabaseConnection.Close()
                End If
            End If
        End Try
    End Sub

    ' Test if risk factors has been changed since the last update.
    Public Function HasChangeInRiskFactors(ByVal statewicid As String) As Boolean
        ' Loads the participant and reruns the same removal and status checks as AddRiskFactors,
        ' but never saves. It returns True as soon as the recomputed list differs from the stored
        ' one. Unlike AddRiskFactors, participation.CertificationRiskFactors is not reloaded, so
        ' the checks start from the list GetParticipant filled in. A participant without a
        ' certification always yields False.
        Dim participation As Participant
        participation = GetParticipant(statewicid)
        If Not (participation.Certification Is Nothing) Then
            mRiskFactorReferences = GetRiskFactorReferences(participation.Certification.WicStatusCode, String.Empty, String.Empty, participation.Member.DateOfBirth)
            If participation.AnthropContacts Is Nothing Then participation.AnthropContacts = New AnthropContacts()

            ' get the list of risk factors from RiskFactors to be compared.
            Dim currentCertificationRiskFactors As RiskFactors = GetCertificationRiskFactors(participation.Certification.CertificationId)
            RemoveSystemAssignedRiskFactors(participation)
            If (participation.Certification.WicStatusCode = WicStatusCode.Pregnant) Then
                AddRiskFactorsForPregnant(participation)
            ElseIf (participation.Certification.WicStatusCode = WicStatusCode.Infant) Then
                AddRiskFactorsForInfant(participation)
            ElseIf (participation.Certification.WicStatusCode = WicStatusCode.BreastFeeding) Then
                AddRiskFactorForBreastfeeding(participation)
            ElseIf (participation.Certification.WicStatusCode = WicStatusCode.NonBreastFeeding) Then
                AddRiskFactorForNonBreastfeeding(participation)
            ElseIf (participation.Certification.WicStatusCode = WicStatusCode.Child) Then
                AddRiskFactorForChild(participation)
            End If
            ' Check for the transfer of certification to update the risk factor code to 334.
            CheckForTransferOfCertification(participation)
            Dim blnMatch As Boolean = False

            ' for a member added to a cb
            ' 0 (currentCertificationrisk factor) = member is cb or referral
            ' 4 (currentParticipation Rf) = cb - > cb, referral, pregmother, NBF dupmother,  breastfeeding dupmother
            ' if member role is not updated to Mother or pregmother then matching returns as true
            For intCodeCnt As Integer = 0 To currentCertificationRiskFactors.Count - 1
                blnMatch = False
                For intParticipationRF As Integer = 0 To participation.CertificationRiskFactors.Count - 1
                    If (currentCertificationRiskFactors(intCodeCnt).RiskFactorCode = participation.CertificationRiskFactors(intParticipationRF).RiskFactorCode) And _
                    (currentCertificationRiskFactors(intCodeCnt).IsHighRisk = participation.CertificationRiskFactors(intParticipationRF).IsHighRisk) Then
                        blnMatch = True
                        Exit For
                    End If
                Next
                If blnMatch = False Then
                    ' a change was found, don't look any further.
                    ' this change is not yet saved on the database.
                    Return True
                End If
            Next
            ' no change encountered yet. now compare vice versa
            ' this will check, if the current count is less than the previous count
            ' if the current count is greater than the previous count, this will be catched in the previous loop.
            If currentCertificationRiskFactors.Count <> participation.CertificationRiskFactors.Count Then

                ' a change was found, don't look any further.
                ' this change is not yet saved on the database.
                Return True
            End If


            Return False
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' When there is no pregnancy record, a blank one dated today and tied to the member is
    ''' attached in memory so that every check can read it; nothing here saves it. The checks then
    ''' run in sequence, each possibly adding a code to the participant's list.
    ''' </summary>
    Private Sub AddRiskFactorsForPregnant(ByVal participant As Participant)
        If participant.Pregnancy Is Nothing Then
            participant.Pregnancy = New Pregnancy()
            participant.Pregnancy.PregRecordedDate = Date.Today
            participant.Pregnancy.StateWicId = participant.Member.StateWicId
        End If

        CheckForUnderweight(participant)
        CheckForOverWeight(participant)
        CheckForLowMaternalWeightGain(participant)
        CheckForMaternalWeightLoss(participant)
        CheckForHighMaternalWeightGain(participant)
        CheckForRiskFactorAnemia(participant)
        CheckForLeadPoisoning(participant)
        CheckForPretermDelivery(participant)
        CheckForLowBirthWeightWoman(participant)
        CheckForFatalOrNeonatalLoss(participant)
        CheckForPregnancyAtYoungAge(participant)
        CheckForHighParity(participant)
        CheckForLackOfInadeqautePrenatalCare(participant)
        CheckForMultifetalGestation(participant)
        CheckForMaternalSmoking(participant)
        CheckForMaternalAlcohol(participant)
        CheckForPica(participant)
        CheckForPregnantMotherOfInfantAtNutritionalRisk(participant)
        CheckForHomeless(participant)
        CheckForMigrant(participant)
        CheckForSmoking(participant)
        CheckForClosestPregnancies(participant)
        CheckForDiabetesMellitus(participant)
        CheckForHypertension(participant)
        ' Add logic for new master Risk code list-8/08/06
        CheckForGestationalDiabetes(participant)
        'Bug 36403
        CheckForHistoryOfGestationalDiabetes(participant)
        CheckForHistoryOfPreeclampsia(participant)
        CheckForFosterCare(participant)
        CheckForBfWhilePregnant(participant)
    End Sub

    ''' <summary>
    ''' Adds 332 only when it may be system assigned. For pregnant members, the test is the
    ''' LiveBirthWithin18Months flag on the pregnancy record. For breastfeeding and
    ''' non-breastfeeding members, the same flag is read from the postpartum record. Other statuses
    ''' add nothing. The high-risk flag comes from the reference data through the code's integer
    ''' form; CInt turns "332" into 332.
    ''' </summary>
    Private Sub CheckForClosestPregnancies(ByVal participant As Participant)

        ' Bug# 36718: System will not be assigning the risk factor code "332 - Close Pregnancies", based on First LiveBirthDate  and FirstPregnancyDate

        'change as per bug 36852, Check if the member is a pregnant and CertStatus is 'First Pregnancy Date". If true assign HR
        If (RiskFactorCanBeSystemAssigned(RiskFactorCode332, participant)) Then
            If participant.Certification.WicStatusCode = WicStatusCode.Pregnant Then
                ' AndAlso skips the flag when there is no pregnancy record, so a missing record
                ' means no code rather than an exception.
                If (Not participant.Pregnancy Is Nothing) AndAlso participant.Pregnancy.LiveBirthWithin18Months Then
                    Dim highRisk As Boolean = IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode332), participant)
                    AddRiskFactor(RiskFactorCode332, highRisk, participant, "")
                End If
            End If

            'Check, if the member is a breastfeeding or a non-breastfeeding postpartum mother with a live birth within 18 months
            If (participant.Certification.WicStatusCode = WicStatusCode.BreastFeeding) Or _
                participant.Certification.WicStatusCode = WicStatusCode.NonBreastFeeding Then
                If (Not participant.Postpartum Is Nothing) AndAlso participant.Postpartum.LiveBirthWithin18Months Then
                    Dim highRisk As Boolean = IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode332), participant)
                    AddRiskFactor(RiskFactorCode332, highRisk, participant, "")
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Runs the same checks as the non-breastfeeding set, in a different order, plus the check for
    ''' mothers of infants at nutritional risk, which only this set includes.
    ''' </summary>
    Private Sub AddRiskFactorForBreastfeeding(ByVal participant As Participant)

        ' Add Codes.BreastFeeding codes. 
        CheckForBFMotherOfInfantAtNutritionalRisk(participant)
        CheckForUnderWeightPostpartum(participant)
        CheckForPostpartumOverWeight(participant)
        CheckHighgestWtGainPostpartum(participant)
        CheckForRiskFactorAnemia(participant)
        CheckForLeadPoisoning(participant)
        CheckForPretermDeliveryPostPartum(participant)
        CheckForLowBirthWtPostpartum(participant)
        CheckForFatalOrNeonatalLoss(participant)
        CheckForRecentMajorSurgery(participant)
        CheckForMaternalSmoking(participant)
        CheckForPica(participant)

        CheckForHomeless(participant)
        CheckForMigrant(participant)
        CheckForSmoking(participant)
        CheckForPregnancyAtYoungAge(participant)
        CheckForHistoryOfBirthLowForGestationalAge(participant)
        CheckForDiabetesMellitus(participant)
        CheckForHypertension(participant)
        CheckForHistoryOfGestationalDiabetes(participant)
        CheckForHistoryOfPreeclampsia(participant)
        CheckForMultifetalGestation(participant)
        CheckForFosterCare(participant)
        CheckForClosestPregnancies(participant)
    End Sub

    ''' <summary>
    ''' Covers the postpartum checks without the breastfeeding-only infant check; the
    ''' close-pregnancies check runs last in this set as well.
    ''' </summary>
    Private Sub AddRiskFactorForNonBreastfeeding(ByVal participant As Participant)

        ' Add Codes.NonBreastfeeding codes.
        CheckForUnderWeightPostpartum(participant)
        CheckForPostpartumOverWeight(participant)
        CheckHighgestWtGainPostpartum(participant)
        CheckForRiskFactorAnemia(participant)
        CheckForLeadPoisoning(participant)
        CheckForPretermDeliveryPostPartum(participant)
        CheckForLowBirthWtPostpartum(participant)
        CheckForFatalOrNeonatalLoss(participant)
        CheckForPregnancyAtYoungAge(participant)
        CheckForHistoryOfBirthLowForGestationalAge(participant)
        CheckForRecentMajorSurgery(participant)
        CheckForMaternalSmoking(participant)
        CheckForPica(participant)

        CheckForHomeless(participant)
        CheckForMigrant(participant)
        CheckForSmoking(participant)
        CheckForDiabetesMellitus(participant)
        CheckForHypertension(participant)
        CheckForHistoryOfGestationalDiabetes(participant)
        CheckForHistoryOfPreeclampsia(participant)
        CheckForMultifetalGestation(participant)
        CheckForFosterCare(participant)
        CheckForClosestPregnancies(participant)
    End Sub

    ''' <summary>
    ''' Sets the shared mAgeInMonths field first, as rounded months from birth to today, so that any
    ''' child check that reads it sees this child's age rather than a value from an earlier call.
    ''' </summary>
    Private Sub AddRiskFactorForChild(ByVal participant As Participant)


        mAgeInMonths = WIC.Common.Utilities.GetAgeInRoundedMonths(participant.Member.DateOfBirth, Date.Today)

        CheckWeightOfChild(participant)
        CheckForShortStatureChild(participant)
        CheckForChildPrematurity(participant)
        CheckForPica(participant)
        CheckForHomeless(participant)
        CheckForMigrant(participant)
        CheckForRiskFactorAnemia(participant)
        CheckForLeadPoisoning(participant)
        CheckForFosterCare(participant)
        CheckForSmoking(participant)
        CheckForLowBirthWeight(participant)
        ' added CH 555
        CheckSmallForGestationalAgeChild(participant)
        CheckForDiabetesMellitus(participant)
        CheckForHypertension(participant)
        CheckForOverWeightForLength(participant)

    End Sub
    ''' <summary>
    ''' Adds 151 when the child's weight in ounces is at or below the tenth-percentile weight for
    ''' the recorded weeks of gestation. The check is skipped when no child is available, when
    ''' mChildWeightInOunces is 0, or when 151 may not be system assigned.
    ''' </summary>
    Private Sub CheckSmallForGestationalAgeChild(ByVal participant As Participant)

        Dim bSGA As Boolean

        If ChildAvailable(participant) Then

            If Not mChildWeightInOunces = 0 Then

                If RiskFactorCanBeSystemAssigned(RiskFactorCode151, participant) Then
                    ' Val reads the leading number of WeeksGestation and yields 0 for text with no
                    ' leading digits, and CInt rounds it. For example, "38" looks up the row for
                    ' 38 weeks.
                    Dim myChildIntrauterineWeight As IntrauterineWeight = GetIntrauterineWeight(CInt(Val(participant.Child.WeeksGestation)))

                    If (Not myChildIntrauterineWeight Is Nothing) Then
                        ' Only an intrauterine weight row that is not IsNew is compared; a missing
                        ' row or one that IsNew leaves bSGA False, so no code is added.
                        If Not myChildIntrauterineWeight.IsNew Then
                            ' The bound is inclusive: for instance, 80 oz against a tenth
                            ' percentile of 88 is small for gestational age, and exactly 88 also
                            ' qualifies.
                            If mChildWeightInOunces <= myChildIntrauterineWeight.PercentileTen Then
                                bSGA = True
                            End If
                        End If
                    End If
                    If bSGA Then
                        Dim highRisk As Boolean = IsRiskFactorReferenceHighRisk(CInt(RiskFactorCode151), participant)
                        AddRiskFactor(RiskFactorCode151, highRisk, participant, "")
                    End If
                End If
            End If
        End If
    End Sub
#End Region

End Class
