' Assigns risk factors to a member's certification, and serves the participant tabs with reads and
' writes of health notes, member images, alerts, pregnancies, other household members and
' household history. AssignRiskFactors loads the member and picks the certification the risk
' factors land on: the pending one, the current one, a new dated copy of the current one, or a new
' pending one. It then deletes, drops or adds risk factor rows and recomputes the certification's
' high-risk flag and assigned priority. It runs in its own DBHelper transaction unless the caller
' passes one, and turns DBHelper verification off only around member saves. Each tab method makes
' one load, search, save or delete on the shared DBHelper, then closes the connection unless
' DBHelper is inside a transaction.
Imports System.Data.SqlClient
Imports WIC.Participant.Mapping
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.Utilities
Imports WIC.Common.DBUtil
Imports WIC.Common.Constants
Imports WIC.Common.Enums
Imports System.ServiceModel

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "Risk Assignment Functions"
    ''' <summary>
    ''' Assign risk factors to the member and return the member's Certification object if successful.
    ''' </summary>
    ''' <param name="stateWicId"></param>
    ''' <param name="riskFactorReferences">A collection of risk references.</param> 
    ''' <param name="transaction">IDbTransaction objects</param> 
    ''' <param name="wicStatusCode">clientWicStatusCode Object</param> 
    ''' <param name="agencyId">Agency Id of the clinic where the visit is checked in.</param> 
    ''' <param name="serviceSiteId">Clinic service site Id of the clinic where the visit is checked in.</param>
    ''' <param name="wicStatusChange">Flag for WIC Status Change</param>
    ''' <returns>The member's Certification object.</returns>
    ''' <remarks></remarks>
    Public Function AssignRiskFactors(ByVal stateWicId As String, ByVal riskFactorReferences As RiskFactorReferences, Optional ByVal transaction As System.Data.IDbTransaction = Nothing, Optional ByVal wicStatusCode As String = "", Optional ByVal agencyId As String = "", Optional ByVal serviceSiteId As String = "", Optional ByVal wicStatusChange As Boolean = False) As Certification

        Try

            Dim currentCertification As Certification
            Dim currentRiskFactors As New RiskFactors
            Dim highestPriorityCode As String
            Dim setMemberHighRiskFlagToFalse As Boolean = False     'To help decide whether to call a save on member

            Dim riskReference As New RiskFactorReference
            Dim newRiskFactor As RiskFactor
            Dim existingRiskFactor As RiskFactor

            Dim loadParticipant As New Participant
            Dim nextCertification As Certification
            Dim membertest As Member

            Dim currentCertStartDate As Date
            Dim newCertEndDate As Date
            Dim diffMonths As Short

            Dim complementRiskFactorsReference As RiskFactorReferences
            ' hasHighRiskFlag is built from the non-deleted input references, newly saved rows and
            ' the pregnancy pair check below, and finally becomes the certification's IsHighRisk.
            Dim hasHighRiskFlag As Boolean = False
            Dim pregnantRiskFactor101Exists As Boolean = False
            Dim pregnantRiskFactor371Exists As Boolean = False
            Dim cmd As System.Data.SqlClient.SqlCommand = Nothing

            ' The transaction argument is only tested for Nothing, and all work goes through
            ' DBHelper. With Nothing, this method owns the transaction and commits or rolls it
            ' back itself; otherwise the caller's transaction on DBHelper is used and left for the
            ' caller to finish.
            If transaction Is Nothing Then
                DBHelper.BeginTrans()
            End If

            ' Get the member object.
            membertest = New Member
            membertest.StateWicId = stateWicId
            ' Load fills the member by StateWicId; its PendingCertificationId and CertificationId
            ' decide which certification receives the risk factors below.
            DBHelper.Load(membertest)
            loadParticipant.Member = membertest

            ' A pending certification takes precedence: risk factors go straight onto it and no
            ' new certification row is made.
            If membertest.PendingCertificationId > 0 Then
                ' Apply risk factors to pending certification.
                currentCertification = GetCertification(membertest.PendingCertificationId)
            Else
                If membertest.CertificationId > 0 Then
                    ' Apply risk factors to current certification.
                    currentCertification = GetCertification(membertest.CertificationId)

                    ' If the current certification is not valid, nothing is changed here and the
                    ' risk factors are applied to it as loaded.
                    If currentCertification.IsValid Then
                        ' A new certification row is made unless the current one already took
                        ' effect today and no status change is flagged. For example, effective
                        ' yesterday gives a new row, while effective today without a status change
                        ' edits the current row in place.
                        If Not (currentCertification.EffectiveDate = Today) Or wicStatusChange Then
                            ' Current certification's effective date is not today...create new certification.
                            nextCertification = New Certification
                            nextCertification.StateWicId = stateWicId

                            ' The start date carries over so the certification period continues;
                            ' only EffectiveDate moves to today, and the old row is ended today
                            ' further down.
                            nextCertification.StartDate = currentCertification.StartDate
                            nextCertification.EffectiveDate = Today

                            nextCertification.IsPhysicallyPresent = currentCertification.IsPhysicallyPresent
                            nextCertification.PregnancyId = currentCertification.PregnancyId
                            nextCertification.PostpartumId = currentCertification.PostpartumId
                            nextCertification.HasVocDocument = currentCertification.HasVocDocument
                            nextCertification.AssignedPriorityCode = currentCertification.AssignedPriorityCode

                            ' An empty wicStatusCode argument keeps the member's stored status on
                            ' the new row.
                            If Not wicStatusCode = "" Then
                                nextCertification.WicStatusCode = wicStatusCode
                            Else
                                nextCertification.WicStatusCode = membertest.WicStatusCode
                            End If

                            If wicStatusChange Then

                                ' From here the new certification is worked on through
                                ' loadParticipant, which DetermineCertEndDate receives; it is read
                                ' back into nextCertification after the end-date rules.
                                loadParticipant.Certification = nextCertification

                                If nextCertification.PregnancyId > 0 Then
                                    loadParticipant.Pregnancy = Me.GetPregnancy(loadParticipant.Certification.PregnancyId)
                                End If

                                If nextCertification.PostpartumId > 0 Then
                                    loadParticipant.Postpartum = Me.GetPostpartum(loadParticipant.Certification.PostpartumId)
                                End If

                                If Not loadParticipant.Postpartum Is Nothing Then

                                    ' Both dates are moved to the first of their month so the day
                                    ' of the month plays no part; for example, a delivery on 20
                                    ' Jan and today on 3 Jul become 1 Jan and 1 Jul before
                                    ' MonthDiff.
                                    Dim todayLocal As New Date(Year(Date.Today), Month(Date.Today), 1)
                                    Dim postPartumDate As New Date(Year(loadParticipant.Postpartum.ActualDeliveryDate), Month(loadParticipant.Postpartum.ActualDeliveryDate), 1)

                                    diffMonths = MonthDiff(postPartumDate, todayLocal)

                                    ' AndAlso binds tighter than OrElse, so the six-month limit
                                    ' qualifies only the B-to-N change. An N-to-B change always
                                    ' goes to DetermineCertEndDate, and every other status pair
                                    ' keeps the old end date.
                                    If (currentCertification.WicStatusCode = "N" And nextCertification.WicStatusCode = "B") OrElse (currentCertification.WicStatusCode = "B" And nextCertification.WicStatusCode = "N") AndAlso diffMonths <= 6 Then
                                        Me.DetermineCertEndDate(loadParticipant, loadParticipant.Certification.EndDate)
                                    Else
                                        nextCertification.EndDate = currentCertification.EndDate
                                    End If

                                End If  ' Postpartum Object not empty

                                ' The lowest PriorityCode among the references becomes the new
                                ' certification's priority, replacing the one copied from the
                                ' current certification. The sort also reorders the caller's
                                ' collection.
                                If Not riskFactorReferences Is Nothing Then
                                    If riskFactorReferences.Count > 0 Then
                                        riskFactorReferences.Sort("PriorityCode", SortDirection.Ascending)
                                        nextCertification.AssignedPriorityCode = riskFactorReferences.Item(0).PriorityCode
                                    End If
                                End If

                                ' An I-to-C change keeps the old end date even if the postpartum
                                ' rules above set another. Without a postpartum record, this is
                                ' the only end date set in the status-change branch.
                                If currentCertification.WicStatusCode = "I" And nextCertification.WicStatusCode = "C" Then
                                    nextCertification.EndDate = currentCertification.EndDate
                                End If

                                ' Takes back the certification held by the participant, so
                                ' whatever end date was worked out on it is what gets saved.
                                nextCertification = loadParticipant.Certification

                            Else    'WIC Status has not changed...
                                nextCertification.EndDate = currentCertification.EndDate
                            End If

                            ' ResolveHighRisk starts at 1; it is moved to 2, or back to 1, further
                            ' down when the high-risk flag changes.
                            nextCertification.UpdateRecordCode = "N" 'New Record
                            nextCertification.ResolveHighRisk = "1"

                            ' An empty agencyId or serviceSiteId falls back to the member's own
                            ' agency and clinic.
                            If agencyId.Length > 0 Then
                                nextCertification.AgencyId = agencyId
                            Else
                                nextCertification.AgencyId = membertest.AgencyId
                            End If

                            If serviceSiteId.Length > 0 Then
                                nextCertification.ClinicId = serviceSiteId
                            Else
                                nextCertification.ClinicId = membertest.ClinicId
                            End If

                            ' The new row is saved first so its CertificationId exists before the
                            ' member is pointed at it.
                            DBHelper.Save(nextCertification)

                            ' End existing current certification and assign the new certification to the member.
                            currentCertification.EndDate = Today
                            DBHelper.Save(currentCertification)


                            ' The member now points at the new certification with no pending one.
                            ' CertStartDate keeps the original period start, and CertDueDate
                            ' follows the new end date.
                            membertest.CertificationId = nextCertification.CertificationId
                            membertest.PendingCertificationId = 0
                            membertest.CertStartDate = currentCertification.StartDate
                            membertest.CertDueDate = nextCertification.EndDate

                            ' Disable the Verification Object
                            DBHelper.VerificationIsEnabled = False
                            DBHelper.Save(membertest)

                            ' Enable the Verification Object
                            DBHelper.VerificationIsEnabled = True

                            ' Work continues on a copy of the saved new row, so the later
                            ' high-risk and priority changes are saved against the new
                            ' CertificationId, and that copy is what the method returns.
                            currentCertification = nextCertification.Copy()

                        Else
                            ' Same-day edit: only the WIC status is updated on the current row.
                            ' setMemberHighRiskFlagToFalse then lets the deletion loop act on the
                            ' current certification.
                            If Not wicStatusCode = "" Then
                                currentCertification.WicStatusCode = wicStatusCode
                                DBHelper.Save(currentCertification)
                            End If

                            setMemberHighRiskFlagToFalse = True
                        End If
                    End If
                Else
                    ' Create new pending certification.
                    Dim newCertification As New Certification

                    ' With no certification at all, a pending one starting today is created. Its
                    ' id in PendingCertificationId later routes deleted references to the stored
                    ' procedure rather than dropping them.
                    newCertification.StateWicId = stateWicId
                    newCertification.StartDate = Today

                    If agencyId.Length > 0 Then
                        newCertification.AgencyId = agencyId
                    Else
                        newCertification.AgencyId = membertest.AgencyId
                    End If

                    If serviceSiteId.Length > 0 Then
                        newCertification.ClinicId = serviceSiteId
                    Else
                        newCertification.ClinicId = membertest.ClinicId
                    End If

                    newCertification.WicStatusCode = membertest.WicStatusCode

                    newCertification.UpdateRecordCode = "N" 'New Record
                    newCertification.ResolveHighRisk = "1"

                    DBHelper.Save(newCertification)

                    membertest.CertificationId = 0
                    membertest.PendingCertificationId = newCertification.CertificationId
                    membertest.CertStartDate = Today

                    ' Disable the Verification Object
                    DBHelper.VerificationIsEnabled = False
                    DBHelper.Save(membertest)

                    ' Enable the Verification Object
                    DBHelper.VerificationIsEnabled = True

                    ' As in the dated-copy branch, a copy of the saved row carries the rest of the
                    ' work and is returned.
                    currentCertification = newCertification.Copy()
                End If
            End If

            ' Get the member's current risk factors.
            currentRiskFactors = GetCertificationRiskFactors(currentCertification.CertificationId)

            ' Clear out any deleted risk factors reference elements that exist
            ' in both riskFactorReferences and riskFactors collections.
            complementRiskFactorsReference = New RiskFactorReferences()
            cmd = Nothing

            ' Create command to execute in the the loop so that we are not
            ' creating a new SqlCommand in each iteration
            cmd = New SqlCommand("dbo.uspAssignRiskFactors")
            cmd.CommandType = CommandType.StoredProcedure
            ' The command joins DBHelper's transaction only when one is open, so its work commits
            ' or rolls back together with the certification saves.
            If DBHelper.inTransaction Then
                cmd.Transaction = DBHelper.Transaction
            End If

            ' riskFactorReferences must not be Nothing here, since Count is read without a check.
            ' The loop runs backwards so RemoveAt does not shift an element not yet visited.
            For i As Integer = riskFactorReferences.Count - 1 To 0 Step -1
                Dim strQuery As String = ""

                ' Deleted references are handled by certification. A pending certification, or a
                ' same-day edit of the current one, passes the code and certification id to
                ' dbo.uspAssignRiskFactors. Otherwise, with no pending id, the reference is only
                ' removed from the list.
                If riskFactorReferences(i).IsDeleted AndAlso membertest.PendingCertificationId > 0 Then

                    Dim deletedRiskFactor As New RiskFactor
                    deletedRiskFactor.CertificationId = membertest.PendingCertificationId
                    deletedRiskFactor.RiskFactorCode = riskFactorReferences(i).RiskFactorCode

                    cmd.Parameters.Clear()
                    ' The code goes in as VarChar(6) and the id as Decimal. Parameters are cleared
                    ' each pass because one command is reused for every reference.
                    cmd.Parameters.Add("@pRiskFactorId", SqlDbType.VarChar, 6).Value = deletedRiskFactor.RiskFactorCode
                    cmd.Parameters.Add("@pCertificationId", SqlDbType.Decimal).Value = deletedRiskFactor.CertificationId

                    DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)

                ElseIf riskFactorReferences(i).IsDeleted And setMemberHighRiskFlagToFalse Then

                    Dim deletedRiskFactor As New RiskFactor
                    deletedRiskFactor.CertificationId = membertest.CertificationId
                    deletedRiskFactor.RiskFactorCode = riskFactorReferences(i).RiskFactorCode

                    cmd.Parameters.Clear()
                    cmd.Parameters.Add("@pRiskFactorId", SqlDbType.VarChar, 6).Value = deletedRiskFactor.RiskFactorCode
                    cmd.Parameters.Add("@pCertificationId", SqlDbType.Decimal).Value = deletedRiskFactor.CertificationId

                    DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)

                ElseIf riskFactorReferences(i).IsDeleted And membertest.PendingCertificationId = 0 Then

                    riskFactorReferences.RemoveAt(i)

                End If
            Next

            ' GetComplement is given the certification's current risk factors; its result is the
            ' set of references added below, and it may still hold codes whose deleted references
            ' stayed in the list.
            complementRiskFactorsReference = riskFactorReferences.GetComplement(currentRiskFactors)

            For Each inputReference As RiskFactorReference In riskFactorReferences
                ' Deleted risk factors set the high risk flag to false,
                ' otherwise apply our stickey logic and leave the high risk flag alone
                If inputReference.IsDeleted Then

                    ' Loop through the complement reference collection and remove any matching risk factor
                    ' references. The outer loop operates on the input collection and not the complement
                    ' collection because we have already eliminated the deleted risk factors that had a 
                    ' matching risk factor code in the risk factor collection
                    For i As Integer = complementRiskFactorsReference.Count - 1 To 0 Step -1
                        ' Removing the code from the complement keeps a deleted risk factor from
                        ' being added again in the loop that follows.
                        If inputReference.RiskFactorCode = complementRiskFactorsReference(i).RiskFactorCode Then
                            complementRiskFactorsReference.RemoveAt(i)
                        End If
                    Next

                Else
                    ' Any non-deleted high-risk input reference sets the flag, even when the
                    ' certification already has that risk factor.
                    If Not hasHighRiskFlag And inputReference.IsHighRisk Then
                        hasHighRiskFlag = True
                    End If
                End If
            Next

            ' Add the risk factors that the certification does not have yet
            highestPriorityCode = currentCertification.AssignedPriorityCode

            ' Priority is lowered for every complement reference, including ones already on the
            ' certification, and a lower value means higher priority. For example, a certification
            ' priority of "4" and a reference with "2" leave highestPriorityCode at "2".
            For Each riskReference In complementRiskFactorsReference
                If riskReference.PriorityCode < highestPriorityCode Then
                    highestPriorityCode = riskReference.PriorityCode
                End If

                existingRiskFactor = New RiskFactor
                ' A row is written only when GetRiskFactor returns Nothing for this certification
                ' and code; existing rows are left untouched.
                existingRiskFactor = GetRiskFactor(currentCertification.CertificationId, riskReference.RiskFactorCode)

                If existingRiskFactor Is Nothing Then
                    newRiskFactor = New RiskFactor
                    newRiskFactor.CertificationId = currentCertification.CertificationId
                    newRiskFactor.RiskFactorCode = riskReference.RiskFactorCode
                    newRiskFactor.AgeCategoryId = riskReference.AgeCategoryCode
                    newRiskFactor.WicStatusCode = riskReference.WicStatusCode
                    newRiskFactor.IsHighRisk = riskReference.IsHighRisk
                    newRiskFactor.AmountBreastfeeding = riskReference.AmountBreastfeeding
                    newRiskFactor.AmountBreastfeeding2 = riskReference.AmountBreastfeeding2

                    ' Only S and N are kept as given; any other method, including an empty one, is
                    ' stored as C.
                    Select Case riskReference.AssignmentMethod
                        Case "S"
                            newRiskFactor.AssignmentMethod = "S"
                        Case "N"
                            newRiskFactor.AssignmentMethod = "N"
                        Case Else
                            newRiskFactor.AssignmentMethod = "C"
                    End Select

                    If Not hasHighRiskFlag And newRiskFactor.IsHighRisk Then
                        hasHighRiskFlag = True
                    End If

                    DBHelper.Save(newRiskFactor)
                    newRiskFactor = Nothing
                End If
            Next

            '' Check if risk factors 371 and 101 exists for a pregnant member
            If Not hasHighRiskFlag AndAlso currentCertification.WicStatusCode = WIC.Common.Enums.WicStatusCode.Pregnant Then
                ' For a pregnant member not already high risk, codes 101 and 371 together mark the
                ' certification high risk. They only need to appear among the complement
                ' references, and the scan stops once both are seen.
                For Each riskReference In complementRiskFactorsReference
                    If riskReference.RiskFactorCode = RiskFactorCode101 Then
                        pregnantRiskFactor101Exists = True
                    ElseIf riskReference.RiskFactorCode = RiskFactorCode371 Then
                        pregnantRiskFactor371Exists = True
                    End If
                    If pregnantRiskFactor101Exists And pregnantRiskFactor371Exists Then
                        hasHighRiskFlag = True
                        Exit For
                    End If
                Next
            End If

            Dim originalHasHighRiskFlag As Boolean

            originalHasHighRiskFlag = False

            ' When the flag changes, ResolveHighRisk becomes 2 on a rise unless it is already 3,
            ' and returns to 1 on a fall. originalHasHighRiskFlag only marks the certification for
            ' the single save further down.
            If Not currentCertification.IsHighRisk = hasHighRiskFlag Then
                currentCertification.IsHighRisk = hasHighRiskFlag
                If hasHighRiskFlag And currentCertification.ResolveHighRisk <> "3" Then
                    currentCertification.ResolveHighRisk = "2"
                End If

                If Not hasHighRiskFlag And Not currentCertification.ResolveHighRisk = "1" Then
                    currentCertification.ResolveHighRisk = "1"
                End If

                originalHasHighRiskFlag = True
            End If

            ' The member's IsHighRisk is only ever raised in this method, never cleared, and it is
            ' saved with verification off like the other member saves.
            If hasHighRiskFlag Then
                If Not membertest.IsHighRisk Then
                    membertest.IsHighRisk = True

                    ' Disable the Verification Object
                    DBHelper.VerificationIsEnabled = False
                    DBHelper.Save(membertest)

                    ' Enable the Verification Object
                    DBHelper.VerificationIsEnabled = True
                End If

            End If

            ' The certification's priority only moves toward a lower value. For example, "3" with
            ' highestPriorityCode "1" becomes "1", while "1" with "3" stays "1".
            If currentCertification.AssignedPriorityCode > highestPriorityCode Then
                currentCertification.AssignedPriorityCode = highestPriorityCode
                originalHasHighRiskFlag = True
            End If

            ' One save covers both the high-risk and the priority change; with neither, the
            ' certification is not written again.
            If originalHasHighRiskFlag Then DBHelper.Save(currentCertification)

            If transaction Is Nothing Then
                DBHelper.CommitTrans()
            End If

            ' returned the newly created/updated Certification
            Return currentCertification
        Catch ex As Exception
            ' Rolls back only when this method began the transaction; a caller's transaction is
            ' left to the caller, and the exception is rethrown unchanged.
            If transaction Is Nothing Then
                DBHelper.RollbackTrans()
            End If
            Throw
        Finally
            ' Runs on every exit, so verification is on again even if a member save failed while
            ' it was off. DBHelper is closed even when the caller supplied the transaction.
            DBHelper.VerificationIsEnabled = True
            DBUtil.Close(DBHelper)
        End Try
    End Function

    ''' <summary>
    ''' Deletes each given risk factor by certification id and code inside one transaction of its
    ''' own. Any failure rolls back all the deletes and returns False without rethrowing, and an
    ''' empty collection commits nothing and returns True.
    ''' </summary>
    Public Function DeleteRiskFactors(ByVal RiskFactors As WIC.Participant.RiskFactors) As Boolean
        Dim strQuery As String
        Dim cmd As SqlCommand
        Dim objRiskFactor As RiskFactor
        DeleteRiskFactors = False
        Try
            ' Unlike AssignRiskFactors, this method always starts its own transaction and cannot
            ' join a caller's.
            DBHelper.BeginTrans()

            strQuery = "delete from RiskFactor Where CertificationID = @pCertificationId and RiskFactorID = @pRiskFactorId"
            cmd = New SqlCommand(strQuery)
            cmd.CommandType = CommandType.Text
            If DBHelper.inTransaction Then
                cmd.Transaction = DBHelper.Transaction
            End If

            For Each objRiskFactor In RiskFactors
                ' Parameters are cleared each pass because the one command is reused for every
                ' risk factor.
                cmd.Parameters.Clear()
                cmd.Parameters.Add("@pCertificationId", SqlDbType.Decimal).Value = objRiskFactor.CertificationId
                cmd.Parameters.Add("@pRiskFactorId", SqlDbType.VarChar).Value = objRiskFactor.RiskFactorCode
                DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)

            Next
            DBHelper.CommitTrans()
            DeleteRiskFactors = True
        Catch ex As System.Exception
            DBHelper.RollbackTrans()
            DeleteRiskFactors = False
        Finally
            ' Closes the connection whether the deletes succeeded or not, since this method always
            ' owns its transaction.
            If DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
#End Region

#Region "Used by Tabs"

    ''' <summary>
    ''' Finds a member's health notes, optionally narrowed by a comma-separated list of note types
    ''' matched with Like.
    ''' </summary>
    Public Function GetHealthNotes(ByVal stateWicId As String, ByVal noteTypes As String) As HealthNotes
        Dim foundHealthNotes As New HealthNotes
        Dim searchFilters As New Filters
        Dim noteTypeFilter As New Filters
        Dim splitNoteTypes() As String
        Dim i As Integer
        Dim splitLength As Integer
        Dim spliter As Char = ","

        splitNoteTypes = noteTypes.Split(spliter)
        splitLength = splitNoteTypes.Length

        Try

            searchFilters.Add(New Filter("StateWicId", OperatorType.Equals, stateWicId))
            ' The loop stops at Length - 2, so the last split element is never a filter. "A,B,"
            ' splits into A, B and an empty string and filters on A and B, while "A" alone gives
            ' no note-type filter and returns every note for the member.
            For i = 0 To splitNoteTypes.Length - 2
                If i = 0 Then
                    ' The first type is added with AND_ and each further one with OR_, forming one
                    ' group that is ANDed with the StateWicId filter only when it holds at least
                    ' one filter.
                    noteTypeFilter.Add(New Filter("NoteType", OperatorType.Like, splitNoteTypes(i)), ComparerType.AND_)
                    If splitLength = 1 Then
                        Exit For
                    End If
                Else
                    noteTypeFilter.Add(New Filter("NoteType", OperatorType.Like, splitNoteTypes(i)), ComparerType.OR_)
                End If
            Next
            If noteTypeFilter.Count > 0 Then
                searchFilters.Add(noteTypeFilter, ComparerType.AND_)
            End If
            'Search for HealthNotes
            DBHelper.Search(HealthnoteMapping.GetMappings, foundHealthNotes, searchFilters)

        Catch ex As Exception

            Throw

        Finally
            searchFilters = Nothing
            noteTypeFilter = Nothing
            ' The connection is closed only outside a transaction, so a caller's open transaction
            ' keeps its connection; the exception, if any, has already been rethrown unchanged.
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return foundHealthNotes

    End Function
#Region "MemberImage"
    ''' <summary>
    ''' Lists one member's image items, matched on StateWicId alone.
    ''' </summary>
    Public Function GetMemberImageItems(ByVal stateWicId As String) As MemberImageItems
        Dim MemberImageItems As New MemberImageItems
        Dim searchFilters As New DRALENIA.BPDS.DataAccess.Filters

        Try
            searchFilters.Add(New DRALENIA.BPDS.DataAccess.Filter("StateWicId", OperatorType.Equals, stateWicId))
            'Search for Managed Category
            DBHelper.Search(MemberImageItemMapping.GetMappings, MemberImageItems, searchFilters)

        Catch ex As Exception

            Throw

        Finally
            searchFilters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return MemberImageItems

    End Function
    Public Function GetMemberImage(ByVal stateWicId As String, ByVal addedDate As String) As MemberImage
        Dim MemberImage As New MemberImage

        Try
            MemberImage.StateWicId = stateWicId
            ' The date string is converted with CType, so a string that can't be read as a date
            ' throws before any database call. StateWicId and AddedDate together identify the
            ' image to Load.
            MemberImage.AddedDate = CType(addedDate, Date)
            'Load the MemberImage object...
            DBHelper.Load(MemberImage)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return MemberImage
    End Function
#End Region
#Region "Alert"
    ''' <summary>
    ''' Save an Alert object.
    ''' </summary>
    ''' <param name="alert">Alert Object</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveAlert(ByVal alert As Alert) As Alert

        Dim objAlert As WIC.Participant.Alert

        Try
            objAlert = New WIC.Participant.Alert

            ' AlertId is greater than zero -- existing Alert
            If alert.AlertId > 0 Then

                ' Set the AlertId: will retrieve the record
                objAlert.AlertId = alert.AlertId

                ' The stored alert is loaded, and only the fields below are copied onto it, so
                ' every other field keeps its database value.
                DBHelper.Load(objAlert)

                ' Transfer values from the passed in object
                objAlert.ActiveDate = alert.ActiveDate
                objAlert.HouseholdId = alert.HouseholdId
                objAlert.IsFarmerMarket = alert.IsFarmerMarket
                objAlert.IsHousehold = alert.IsHousehold
                objAlert.IsProtected = alert.IsProtected
                objAlert.MessageText = alert.MessageText
                objAlert.StateWicId = alert.StateWicId
                objAlert.UpdateRecordCode = alert.UpdateRecordCode

                ' Pass back the fully populated object from the database
                alert = objAlert
            End If

            ' A zero or negative AlertId skips the load, and the passed object is saved as it is.
            ' The object returned is the one saved, which for an existing alert is the reloaded
            ' copy.
            DBHelper.Save(alert)

        Catch ex As Exception

            Throw

        Finally
            objAlert = Nothing

            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return alert

    End Function

    ''' <summary>
    ''' Delete an alert object.
    ''' </summary>
    ''' <param name="alertId">Unique Id</param>
    ''' <remarks></remarks>
    Public Sub DeleteAlert(ByVal alertId As Integer)
        ' For an Integer, Nothing equals 0, so an id of 0 is rejected before any database call.
        If alertId = Nothing Then

            Throw New Exception("AlertId is required. Operation cancelled.")

        End If
        Try
            ' The rows-affected result is not read, so an id with no matching alert ends without
            ' an error.
            Me.DBHelper.ExecuteNonQuery("DELETE FROM ALERT WHERE ALERTID= " & alertId)
        Catch ex As System.Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
#End Region
    ''' <summary>
    ''' save or update MemberImage based on Member information 
    ''' </summary>
    ''' <param name="MemberImage"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function SaveMemberImage(ByVal MemberImage As MemberImage) As MemberImage


        Dim objMemberImage As WIC.Participant.MemberImage
        Try
            objMemberImage = New WIC.Participant.MemberImage

            ' When StateWicId is above zero, the stored image with this StateWicId and AddedDate
            ' is loaded, and only type, comments and contents come from the input, with ImageType
            ' always "1". Otherwise the input object is saved as given.
            If MemberImage.StateWicId > 0 Then
                objMemberImage.StateWicId = MemberImage.StateWicId
                objMemberImage.AddedDate = MemberImage.AddedDate
                DBHelper.Load(objMemberImage)
                objMemberImage.DocumentImageTypeCd = MemberImage.DocumentImageTypeCd
                objMemberImage.Comments = MemberImage.Comments
                objMemberImage.Contents = MemberImage.Contents
                objMemberImage.ImageType = "1"
                MemberImage = objMemberImage
            End If

            DBHelper.Save(MemberImage)

        Catch ex As Exception
            Throw
        Finally
            objMemberImage = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return MemberImage
    End Function

    ''' <summary>
    ''' delete an item
    ''' </summary>
    ''' <param name="StateWicId"></param>
    ''' <param name="AddedDate"></param>
    ''' <remarks></remarks>
    Public Sub DeleteMemberImage(ByVal StateWicId As String, ByVal AddedDate As Date)

        ' Only an empty StateWicId is rejected; the image is loaded by StateWicId and AddedDate
        ' before it is deleted.
        If StateWicId = "" Then
            Throw New Exception("StateWicId is required. Operation cancelled.")
        End If
        Try
            Dim objMemberImage As New MemberImage
            objMemberImage.StateWicId = StateWicId
            objMemberImage.AddedDate = AddedDate
            DBHelper.Load(objMemberImage)
            DBHelper.Delete(objMemberImage)
            objMemberImage = Nothing
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
    End Sub
#Region "HealthNotes"
    Public Function SaveHealthNote(ByVal healthNote As HealthNote) As HealthNote
        Dim thisHealthNote As New HealthNote
        Try
            ' Nothing as an Integer is 0, so a blank or whitespace-only StateWicId is rejected
            ' inside the Try and rethrown.
            If healthNote.StateWicId.Trim.Length = Nothing Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            End If

            ' NoteId and StateWicId key the Load, and the fields below are then copied from the
            ' input, so the saved object is the loaded one with the caller's values on top.
            thisHealthNote.NoteId = healthNote.NoteId
            thisHealthNote.StateWicId = healthNote.StateWicId

            'Load the HealthNote object...
            DBHelper.Load(thisHealthNote)

            thisHealthNote.Text = healthNote.Text
            thisHealthNote.TypeCode = healthNote.TypeCode
            thisHealthNote.IsProtected = healthNote.IsProtected
            thisHealthNote.ApplicationAreaCode = healthNote.ApplicationAreaCode
            'Copy to Next Cert
            thisHealthNote.CertStartDate = healthNote.CertStartDate
            thisHealthNote.UpdateRecordCode = healthNote.UpdateRecordCode
            thisHealthNote.CreateUserId = healthNote.CreateUserId
            thisHealthNote.CreateDate = healthNote.CreateDate

            thisHealthNote.NoteSubjectID = healthNote.NoteSubjectID
            thisHealthNote.IsSystemNote = healthNote.IsSystemNote

            ' The object saved and returned is the loaded one, not the caller's instance.
            healthNote = thisHealthNote
            DBHelper.Save(healthNote)
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try
        Return healthNote
    End Function
#End Region
#Region "Pregnancy"
    Public Function GetPregnancy(ByVal pregnancyId As Integer) As Pregnancy
        Dim objPregnancy As New Pregnancy
        Try
            ' Ids of zero or less are refused before any Load.
            If pregnancyId <= 0 Then
                Throw New Exception("pregnancyId should be more than Zero. Operation cancelled.")
            End If

            objPregnancy.PregnancyId = pregnancyId
            DBHelper.Load(objPregnancy)

            ' IsNew after Load means no stored pregnancy matched, so Nothing is returned rather
            ' than an empty object. AssignRiskFactors calls this only with a positive PregnancyId.
            If objPregnancy.IsNew Then

                Return Nothing

            Else
                Return objPregnancy
            End If
        Catch ex As Exception
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function
#End Region

    Public Function GetOtherHouseHoldMembers(ByVal stateWicId As String, ByVal householdId As String, ByVal incompleteCertificationOnly As Boolean) As HouseHoldMemberItems
        Dim searchFilters As New Filters
        Dim memberItems As New HouseHoldMemberItems

        Try
            ' The ids are checked one by one so the message names what is missing.
            If stateWicId = "" And householdId = "" Then
                Throw New Exception("StateWicId and HouseholdId not specified.Operation cancelled.")
            End If
            If stateWicId = "" Then
                Throw New Exception("StateWicId not specified.Operation calcelled.")
            End If
            If householdId = "" Then
                Throw New Exception("HouseholdId not specified.Operation calcelled.")
            End If


            ' Exclude stateWicId & householdId
            searchFilters.Add(New Filter("HouseholdId", OperatorType.Equals, householdId))
            ' The household is matched and the given member excluded, so only the other members
            ' come back.
            searchFilters.Add(New Filter("StateWicId", OperatorType.DoesNotEqual, stateWicId))

            'findOnlyIncompleteMembers
            If incompleteCertificationOnly = True Then
                ' With incompleteCertificationOnly, only members whose CertEffectiveDate is null
                ' are kept.
                searchFilters.Add(New Filter("CertEffectiveDate", OperatorType.IsNull))
            End If

            'Perform the Search
            DBHelper.Search(HouseHoldMemberItemMapping.GetMappings, memberItems, searchFilters)

        Catch ex As Exception
            Throw
        Finally
            searchFilters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return memberItems
    End Function

    ' US2444: Used to get HouseholdHistory
    Public Function GetHouseholdHistorys(ByVal householdId As String, ByVal changeType As String) As HouseholdHistorys
        Dim searchFilters As New Filters
        Dim historyItems As New HouseholdHistorys

        Try
            ' Only householdId is required; changeType is not checked and is matched exactly.
            If householdId = "" Then
                Throw New Exception("HouseholdId not specified.Operation cancelled.")
            End If

            searchFilters.Add(New Filter("HouseholdId", OperatorType.Equals, householdId))
            searchFilters.Add(New Filter("ChangeType", OperatorType.Equals, changeType))


            'Perform the Search
            DBHelper.Search(HouseholdHistoryMapping.GetMappings, historyItems, searchFilters)

        Catch ex As Exception
            Throw
        Finally
            searchFilters = Nothing
            If DBHelper.inTransaction = False AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return historyItems
    End Function
#End Region


End Class
