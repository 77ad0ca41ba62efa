' Partial ParticipantManager members that move participant data to and from the database and
' compute certification end dates. SaveRow copies a DataRow's column values into stored-procedure
' parameters and then executes, fills or updates depending on the row state, with AttachParameters
' adding the parameters to the adapter's select command. The representative pair compares
' household representative fields with their original values and saves those original values as a
' "Representative" history entry. DetermineCertEndDate derives an end date for each WIC status,
' using GetFirstCertByStartDate for children, and passes each result through AdjustEndDate's
' business-rule shifts. The remaining functions load risk factor references and thresholds, alert
' counts, members, risk factors and infants, and most of them close the shared DBHelper connection
' in Finally unless a transaction is open.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.SecuredBusinessObject
Imports WIC.Common
Imports WIC.Participant.Mapping
Imports WIC.LocalCache
Imports System.Text

Partial Public Class ParticipantManager
	Inherits WIC.Common.BusinessManagerBase

   Protected Sub SaveRow(ByVal aDataAdapter As System.Data.SqlClient.SqlDataAdapter, ByVal aDataRow As System.Data.DataRow, ByVal spParams() As SqlClient.SqlParameter)
     Dim i As Integer
     'assign values from the database row to the parameters
     If aDataRow.RowState = DataRowState.Deleted Then
       ' A deleted row has no current version, so reading it without DataRowVersion.Original would
       ' throw; the original values identify the row being removed.
       For i = 0 To spParams.Length - 1
         spParams(i).Value = aDataRow(spParams(i).ParameterName.Substring(1), DataRowVersion.Original)
       Next
     Else
       For i = 0 To spParams.Length - 1
         spParams(i).Value = aDataRow(spParams(i).ParameterName.Substring(1))
       Next
     End If

     'attach the parameters
     AttachParameters(aDataAdapter.SelectCommand, spParams)

     ' The action depends on row state: a deleted row runs the select command directly, so that
     ' command must carry out the delete, and an unchanged row is refreshed by filling its own
     ' table with the command's results.
     If aDataRow.RowState = DataRowState.Deleted Then
       aDataAdapter.SelectCommand.ExecuteNonQuery()
     ElseIf aDataRow.RowState = DataRowState.Unchanged Then
       aDataAdapter.Fill(aDataRow.Table)
     Else
       'Save the data row
       Dim rows(0) As DataRow
       ' Update is given a one-element array so only this row is written, using whichever insert
       ' or update command the adapter holds for its state.
       rows(0) = aDataRow
       aDataAdapter.Update(rows)
     End If
   End Sub

   ''' <summary>
   ''' Adds the parameters to the command in array order; the caller fills in their values first, as
   ''' SaveRow does.
   ''' </summary>
   Protected Shared Sub AttachParameters(ByVal command As SqlClient.SqlCommand, ByVal commandParameters() As SqlClient.SqlParameter)

     'Add the parameters to the command object
     Dim objP As SqlClient.SqlParameter
     For Each objP In commandParameters
       If ((objP.Direction = ParameterDirection.InputOutput) And (objP.Value Is Nothing)) Then
         objP.Value = Nothing
       End If
       command.Parameters.Add(objP)
     Next

   End Sub
   ''' <summary>
   ''' Compares fifteen representative fields (seven for the authorized representative, four for
   ''' each alternate) with their original values and returns True if any differ. Every comparison
   ''' runs, with no early exit, and a participant without a household returns False.
   ''' </summary>
   Private Function IsHouseholdRepresentativeSectionUpdated(ByVal participant As Participant) As Boolean

     IsHouseholdRepresentativeSectionUpdated = False

     If participant.Household Is Nothing Then
       Return IsHouseholdRepresentativeSectionUpdated
     End If

     If participant.Household.AuthRepLastName <> OriginalValue(participant.Household, "AuthRepLastName") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AuthRepFirstName <> OriginalValue(participant.Household, "AuthRepFirstName") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AuthRepMiddleInitial <> OriginalValue(participant.Household, "AuthRepMiddleInitial") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AuthRepEducationLevel <> OriginalValue(participant.Household, "AuthRepEducationLevel") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AuthRepMaritalStatus <> OriginalValue(participant.Household, "AuthRepMaritalStatus") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AuthRepRegisterToVote <> OriginalValue(participant.Household, "AuthRepRegisterToVote") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AuthRepRelationship <> OriginalValue(participant.Household, "AuthRepRelationship") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AltRep1LastName <> OriginalValue(participant.Household, "AltRep1LastName") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AltRep1FirstName <> OriginalValue(participant.Household, "AltRep1FirstName") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AltRep1MiddleInitial <> OriginalValue(participant.Household, "AltRep1MiddleInitial") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AltRep1Relationship <> OriginalValue(participant.Household, "AltRep1Relationship") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AltRep2LastName <> OriginalValue(participant.Household, "AltRep2LastName") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AltRep2FirstName <> OriginalValue(participant.Household, "AltRep2FirstName") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AltRep2MiddleInitial <> OriginalValue(participant.Household, "AltRep2MiddleInitial") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If
     If participant.Household.AltRep2Relationship <> OriginalValue(participant.Household, "AltRep2Relationship") Then
       IsHouseholdRepresentativeSectionUpdated = True
     End If

   End Function
   ''' <summary>
   ''' Builds a history entry from the household's original, pre-edit values, not its current ones,
   ''' so the entry records what the representative section held before the change. It reads
   ''' OriginalValue on participant.Household, so the household must be present.
   ''' </summary>
   Private Sub UpdateHouseholdHistoryRepresentativeSection(ByVal participant As Participant)

     Dim householdHistoryEvent As New HouseholdHistory

     householdHistoryEvent.HouseholdId = OriginalValue(participant.Household, "HouseholdId")

     ' Each representative field that has no original value is stored as an empty string rather
     ' than Nothing.
     If OriginalValue(participant.Household, "AuthRepLastName") Is Nothing Then
       householdHistoryEvent.AuthRepLastName = ""
     Else
       householdHistoryEvent.AuthRepLastName = OriginalValue(participant.Household, "AuthRepLastName")
     End If

     If OriginalValue(participant.Household, "AuthRepFirstName") Is Nothing Then
       householdHistoryEvent.AuthRepFirstName = ""
     Else
       householdHistoryEvent.AuthRepFirstName = OriginalValue(participant.Household, "AuthRepFirstName")
     End If

     If OriginalValue(participant.Household, "AuthRepMiddleInitial") Is Nothing Then
       householdHistoryEvent.AuthRepMiddleInitial = ""
     Else
       householdHistoryEvent.AuthRepMiddleInitial = OriginalValue(participant.Household, "AuthRepMiddleInitial")
     End If

     If OriginalValue(participant.Household, "AuthRepEducationLevel") Is Nothing Then
       householdHistoryEvent.AuthRepEducationLevel = ""
     Else
       householdHistoryEvent.AuthRepEducationLevel = OriginalValue(participant.Household, "AuthRepEducationLevel")
     End If

     If OriginalValue(participant.Household, "AuthRepMaritalStatus") Is Nothing Then
       householdHistoryEvent.AuthRepMaritalStatus = ""
     Else
       householdHistoryEvent.AuthRepMaritalStatus = OriginalValue(participant.Household, "AuthRepMaritalStatus")
     End If

     If OriginalValue(participant.Household, "AuthRepRegisterToVote") Is Nothing Then
       householdHistoryEvent.AuthRepRegisterToVote = ""
     Else
       householdHistoryEvent.AuthRepRegisterToVote = OriginalValue(participant.Household, "AuthRepRegisterToVote")
     End If

     If OriginalValue(participant.Household, "AuthRepRelationship") Is Nothing Then
       householdHistoryEvent.AuthRepRelationship = ""
     Else
       householdHistoryEvent.AuthRepRelationship = OriginalValue(participant.Household, "AuthRepRelationship")
     End If

     If OriginalValue(participant.Household, "AltRep1LastName") Is Nothing Then
       householdHistoryEvent.AltRep1LastName = ""
     Else
       householdHistoryEvent.AltRep1LastName = OriginalValue(participant.Household, "AltRep1LastName")
     End If

     If OriginalValue(participant.Household, "AltRep1FirstName") Is Nothing Then
       householdHistoryEvent.AltRep1FirstName = ""
     Else
       householdHistoryEvent.AltRep1FirstName = OriginalValue(participant.Household, "AltRep1FirstName")
     End If

     If OriginalValue(participant.Household, "AltRep1MiddleInitial") Is Nothing Then
       householdHistoryEvent.AltRep1MiddleInitial = ""
     Else
       householdHistoryEvent.AltRep1MiddleInitial = OriginalValue(participant.Household, "AltRep1MiddleInitial")
     End If

     If OriginalValue(participant.Household, "AltRep1Relationship") Is Nothing Then
       householdHistoryEvent.AltRep1Relationship = ""
     Else
       householdHistoryEvent.AltRep1Relationship = OriginalValue(participant.Household, "AltRep1Relationship")
     End If

     If OriginalValue(participant.Household, "AltRep2LastName") Is Nothing Then
       householdHistoryEvent.AltRep2LastName = ""
     Else
       householdHistoryEvent.AltRep2LastName = OriginalValue(participant.Household, "AltRep2LastName")
     End If

     If OriginalValue(participant.Household, "AltRep2FirstName") Is Nothing Then
       householdHistoryEvent.AltRep2FirstName = ""
     Else
       householdHistoryEvent.AltRep2FirstName = OriginalValue(participant.Household, "AltRep2FirstName")
     End If

     If OriginalValue(participant.Household, "AltRep2MiddleInitial") Is Nothing Then
       householdHistoryEvent.AltRep2MiddleInitial = ""
     Else
       householdHistoryEvent.AltRep2MiddleInitial = OriginalValue(participant.Household, "AltRep2MiddleInitial")
     End If

     If OriginalValue(participant.Household, "AltRep2Relationship") Is Nothing Then
       householdHistoryEvent.AltRep2Relationship = ""
     Else
       householdHistoryEvent.AltRep2Relationship = OriginalValue(participant.Household, "AltRep2Relationship")
     End If

     ' The address and municipality fields are not assigned in this method, so any still Nothing
     ' get 0 or an empty string before saving; in this entry only the representative fields and
     ' HouseholdId come from the household.
     If householdHistoryEvent.CountyCode Is Nothing Then
       householdHistoryEvent.CountyCode = 0
     End If

     If householdHistoryEvent.LegalMunicipalityCode Is Nothing Then
       householdHistoryEvent.LegalMunicipalityCode = 0
     End If

     If householdHistoryEvent.LocalMunicipalityCode Is Nothing Then
       householdHistoryEvent.LocalMunicipalityCode = 0
     End If

     If householdHistoryEvent.MailCity Is Nothing Then
       householdHistoryEvent.MailCity = ""
     End If

     If householdHistoryEvent.MailState Is Nothing Then
       householdHistoryEvent.MailState = ""
     End If

     If householdHistoryEvent.MailZip Is Nothing Then
       householdHistoryEvent.MailZip = ""
     End If

     If householdHistoryEvent.State Is Nothing Then
       householdHistoryEvent.State = ""
     End If

     If householdHistoryEvent.Zip Is Nothing Then
       householdHistoryEvent.Zip = ""
     End If

     If householdHistoryEvent.Address Is Nothing Then
       householdHistoryEvent.Address = ""
     End If

     If householdHistoryEvent.MailAddress Is Nothing Then
       householdHistoryEvent.MailAddress = ""
     End If

     ' The change type labels this entry as a representative change for SaveHouseholdHistory.
     householdHistoryEvent.ChangeType = "Representative"
     SaveHouseholdHistory(householdHistoryEvent)

   End Sub
   ''' <summary>
   ''' Turns each row of the reference search, filtered by risk factor code and WIC status, into a
   ''' RiskFactorReference and adds it to the returned collection, which is empty when the search
   ''' finds nothing.
   ''' </summary>
   Private Function GetRiskFactorReferences(ByVal wicStatusCode As String, ByVal aRiskFactorCode As String) As RiskFactorReferences

     Dim filters As New Filters
     Dim riskFactorReferences As New RiskFactorReferences
     Try

       'get the risk factor list
       Dim table As DataView = WebReferenceData.RiskFactorReferences.SearchRiskFactors(aRiskFactorCode, _
                                                                              wicStatusCode, "", "")
       Dim i As Integer
       For i = 0 To table.Count - 1
         Dim riskFactorReference As New RiskFactorReference
         ' Columns read without a DBNull check, such as RISKFACTORID, WICSTATUS and DESCRIPTION,
         ' must be non-null in every row or the assignment fails.
         riskFactorReference.RiskFactorCode = table.Item(i).Item("RISKFACTORID")
         riskFactorReference.WicStatusCode = table.Item(i).Item("WICSTATUS")
         riskFactorReference.AgeCategoryCode = table.Item(i).Item("AGECATEGORYID")
         riskFactorReference.PriorityCode = table.Item(i).Item("PRIORITY")
         ' Only the exact value "Y" marks a factor as high risk; any other value gives False.
         riskFactorReference.IsHighRisk = (table.Item(i).Item("HIGHRISK") = "Y")
         ' Null threshold and food package ids become 0, null texts become empty strings, null
         ' dates become Date.MinValue and null breastfeeding amounts become "4".
         riskFactorReference.ThresholdId = IIf(table.Item(i).Item("THRESHOLDID") Is DBNull.Value, 0, table.Item(i).Item("THRESHOLDID"))
         riskFactorReference.Description = table.Item(i).Item("DESCRIPTION")
         riskFactorReference.AssignmentMethod = table.Item(i).Item("ASSIGNMENTMETHOD")
         riskFactorReference.DefaultFoodPackageId = IIf(table.Item(i).Item("FOODPACKAGEID") Is DBNull.Value, 0, table.Item(i).Item("FOODPACKAGEID"))
         riskFactorReference.DfpPriorityCode = table.Item(i).Item("DFPPRIORITY")
         riskFactorReference.DefaultAssessment = IIf(table.Item(i).Item("DEFAULTASSESSMENT") Is DBNull.Value, "", table.Item(i).Item("DEFAULTASSESSMENT"))
         riskFactorReference.DefaultPlan = IIf(table.Item(i).Item("DEFAULTPLAN") Is DBNull.Value, "", table.Item(i).Item("DEFAULTPLAN"))
         riskFactorReference.EffectiveDate = IIf(table.Item(i).Item("EFFECTIVEDATE") Is DBNull.Value, Date.MinValue, table.Item(i).Item("EFFECTIVEDATE"))
         riskFactorReference.ExpirationDate = IIf(table.Item(i).Item("EXPIRATIONDATE") Is DBNull.Value, Date.MinValue, table.Item(i).Item("EXPIRATIONDATE"))
         riskFactorReference.AmountBreastfeeding = IIf(table.Item(i).Item("AmountBreastfeeding") Is DBNull.Value, "4", table.Item(i).Item("AmountBreastfeeding"))
         riskFactorReference.AmountBreastfeeding2 = IIf(table.Item(i).Item("AmountBreastfeeding2") Is DBNull.Value, "4", table.Item(i).Item("AmountBreastfeeding2"))
         riskFactorReference.AssignmentRestriction = IIf(table.Item(i).Item("ASSIGNMENTRESTRICTION") Is DBNull.Value, "", table.Item(i).Item("ASSIGNMENTRESTRICTION"))

         riskFactorReferences.Add(riskFactorReference)
       Next

     Catch ex As Exception
       Throw
     Finally
       filters = Nothing

     End Try
     Return riskFactorReferences
   End Function

   ''' <summary>
   ''' Among certifications with the given StartDate and no termination reason, returns the one with
   ''' the earliest EffectiveDate. The comparison is strict, so on a tie the first one found is
   ''' kept.
   ''' </summary>
   Public Function GetFirstCertByStartDate(ByVal AllCertifications As Certifications, ByVal StartDate As Date) As Certification

     ' Starting at DateTime.MaxValue lets any real effective date win the first comparison.
     Dim FirstEffectiveDate As DateTime = DateTime.MaxValue
     ' When the list is Nothing or nothing matches, a new empty Certification is returned instead
     ' of Nothing, so callers can read EffectiveDate and test it against Nothing, as
     ' DetermineCertEndDate does.
     Dim CertificationReturned As New Certification

     Try
       If Not AllCertifications Is Nothing Then
         For Each certification As Certification In AllCertifications
           If certification.StartDate = StartDate And certification.EffectiveDate < FirstEffectiveDate And certification.TerminationReasonCode = Nothing Then
             FirstEffectiveDate = certification.EffectiveDate
             CertificationReturned = certification
           End If
         Next
       Else
         CertificationReturned = New Certification
       End If
     Catch ex As Exception
       Throw
     End Try
     Return CertificationReturned
   End Function

   ''' <summary>
   ''' Applies two optional business rules to an end date: first move it to the last day of its
   ''' month, then pull it back off a weekend. The ByRef argument is changed in place and also
   ''' returned.
   ''' </summary>
   Private Function AdjustEndDate(ByRef ThisEndDate As Date) As Date

     Dim NumberOfDaysToAdd As Integer

     Try
       If WebReferenceData.BusinessRules.GetBusinessRuleBoolean("CERTTOMONTHEND") Then
         ' Example: a date on day 12 of a 30-day month gets 18 days added and lands on day 30.
         NumberOfDaysToAdd = Date.DaysInMonth(ThisEndDate.Year, ThisEndDate.Month) - ThisEndDate.Day
         ThisEndDate = ThisEndDate.AddDays(NumberOfDaysToAdd)
       End If
       ' This runs after the month-end shift, so a month that ends on a Sunday moves back two days
       ' to the Friday and stays inside that month.
       If WebReferenceData.BusinessRules.GetBusinessRuleBoolean("ENDCERTBEFOREWEEKEND") Then
         If ThisEndDate.DayOfWeek = DayOfWeek.Saturday Then
           ThisEndDate = ThisEndDate.AddDays(-1.0#)
         ElseIf ThisEndDate.DayOfWeek = DayOfWeek.Sunday Then
           ThisEndDate = ThisEndDate.AddDays(-2.0#)
         End If
       End If
     Catch ex As Exception
       Throw
     End Try
     Return ThisEndDate

   End Function
   ''' <summary>
   ''' Writes the end date into the ByRef argument according to the certification's WIC status. If
   ''' no branch applies, such as a pregnancy with no expected delivery date, the caller's value is
   ''' left as it was.
   ''' </summary>
   Public Sub DetermineCertEndDate(ByVal participant As Participant, ByRef certificationEndDate As Date)

     Dim is1YRINFANTCERT As Boolean
     Dim CertStartDate As DateTime

     '1YRINFANTCERT indicates pros, if true, have infants certified for one year, otherwise, for six months
     If participant.Member.DateOfBirth <> Nothing AndAlso participant.Certification.WicStatusCode = Enums.WicStatusCode.Infant Then
       is1YRINFANTCERT = WebReferenceData.BusinessRules.GetBusinessRuleBoolean("1YRINFANTCERT")

       ' Example with the rule on: an infant aged 8 months gets today plus six months, which is
       ' past the first birthday, so the cap below moves it to the day before that birthday.
       If is1YRINFANTCERT And Date.Today < participant.Member.DateOfBirth.AddMonths(6) Then
         certificationEndDate = participant.Member.DateOfBirth.AddYears(1)
       ElseIf is1YRINFANTCERT And Date.Today >= participant.Member.DateOfBirth.AddMonths(6) Then
         certificationEndDate = Date.Today.AddMonths(6)
       ElseIf Not is1YRINFANTCERT Then
         certificationEndDate = Date.Today.AddMonths(6)
       End If

       'the infant certification cannot go over the 1st birth date
       If certificationEndDate > participant.Member.DateOfBirth.AddYears(1) Then
         certificationEndDate = participant.Member.DateOfBirth.AddYears(1).AddDays(-1)
       End If

       certificationEndDate = AdjustEndDate(certificationEndDate)

     End If

     ' A child's end date counts six months from the effective date of the earliest open
     ' certification that shares the current start date. With no such certification, the caller's
     ' date is kept, and only an unset date falls back to today plus six months.
     If participant.Certification.WicStatusCode = Enums.WicStatusCode.Child Then

       CertStartDate = GetFirstCertByStartDate(participant.Certifications, participant.Certification.StartDate).EffectiveDate
       If CertStartDate <> Nothing Then
         certificationEndDate = CertStartDate.AddMonths(6)
       ElseIf certificationEndDate = Nothing Then
         certificationEndDate = Date.Today.AddMonths(6)
       End If

       'the child certification cannot go over the 5th birth date
       If certificationEndDate > participant.Member.DateOfBirth.AddYears(5) Then
         certificationEndDate = participant.Member.DateOfBirth.AddYears(5).AddDays(-1)
       End If

       certificationEndDate = AdjustEndDate(certificationEndDate)

     End If

     ' A pregnant participant's end date is the expected delivery date plus 42 days, and it
     ' requires a pregnancy record with that date.
     If participant.Certification.WicStatusCode = Enums.WicStatusCode.Pregnant AndAlso (Not participant.Pregnancy Is Nothing) AndAlso participant.Pregnancy.ExpectedDeliveryDate <> Nothing Then
       certificationEndDate = participant.Pregnancy.ExpectedDeliveryDate.AddDays(42)

       certificationEndDate = AdjustEndDate(certificationEndDate)

     End If

     ' A breastfeeding participant is certified to one year after the actual delivery date.
     If participant.Certification.WicStatusCode = Enums.WicStatusCode.BreastFeeding _
       AndAlso Not participant.Postpartum Is Nothing AndAlso _
       participant.Postpartum.ActualDeliveryDate <> Nothing Then
       certificationEndDate = participant.Postpartum.ActualDeliveryDate.AddYears(1)

       certificationEndDate = AdjustEndDate(certificationEndDate)
     End If

     ' A non-breastfeeding postpartum participant is certified to six months after the actual
     ' delivery date.
     If participant.Certification.WicStatusCode = Enums.WicStatusCode.NonBreastFeeding _
       AndAlso Not participant.Postpartum Is Nothing AndAlso _
       participant.Postpartum.ActualDeliveryDate <> Nothing Then
       certificationEndDate = participant.Postpartum.ActualDeliveryDate.AddMonths(6)

       certificationEndDate = AdjustEndDate(certificationEndDate)
     End If

   End Sub

   ''' <summary>
   ''' Counts alerts active on or before today that belong either to the household, where
   ''' HouseholdDisplay must also match, or to the state WIC id.
   ''' </summary>
   Private Function GetAlertCount(ByVal stateWicId As String, ByVal householdId As String) As Integer

     Dim sqlCommand As New StringBuilder
     ' Today's date is formatted with STD_DATE_FORMAT and embedded in the SQL as a quoted string
     ' to compare against ActiveDate.
     Dim currentDate As String = Format(Now, STD_DATE_FORMAT)
     Dim alertCount As Integer

     Try
       sqlCommand.Append(" SELECT COUNT(AlertId)")
       sqlCommand.Append(" FROM Alert ")
       sqlCommand.Append(" WHERE (((HouseholdId = '")
       ' Each apostrophe in the id is doubled so it stays inside the quoted SQL literal.
       sqlCommand.Append(Replace(householdId, "'", "''"))
       sqlCommand.Append("' AND HouseholdDisplay = '")
       sqlCommand.Append(HouseholdDisplay)
       sqlCommand.Append("') OR StateWicId = '")
       sqlCommand.Append(Replace(stateWicId, "'", "''"))
       sqlCommand.Append("') AND ActiveDate <= '")
       sqlCommand.Append(currentDate)
       sqlCommand.Append("') ")

       alertCount = CType(DBHelper.ExecuteScalar(sqlCommand.ToString), Integer)
       sqlCommand = Nothing

       Return alertCount

     Catch ex As Exception
       Throw
     Finally
       ' The shared connection is closed only when no transaction is open, so a caller's
       ' transaction keeps its connection.
       If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
         DBHelper.DatabaseConnection.Close()
       End If
     End Try

   End Function
   ''' <summary>
   ''' When no household id is known yet, loads the member by mStateWicId, stores that member's
   ''' HouseholdId in mHouseholdId and searches the members of that household. If mHouseholdId is
   ''' already set, no lookup or search runs.
   ''' </summary>
   Private Function GetHouseholdMembersInfo() As Boolean
     Dim member As New Member
     Dim members As New Members
     Dim filters As New Filters
     Dim i As Integer

     Try

       'Get the first Member object by StateWicId for the Household.HouseholdHead
       If mHouseholdId = "" Then
         member.StateWicId = mStateWicId
         Try
           ' Any load failure is replaced by a fixed message, so the original exception's details
           ' are not passed to the caller.
           DBHelper.Load(member)
         Catch ex As Exception
           Throw New Exception("Unable to Load Member using DBHelper")
         End Try

         If Not member Is Nothing Then
           mHouseholdId = member.HouseholdId
           ' When the member has no household id, no HouseholdId filter is added before the
           ' search.
           If mHouseholdId.Length > 0 Then
             filters.Add(New Filter("HouseholdId", OperatorType.Equal, mHouseholdId), ComparerType.And)
           End If

           DBHelper.Search(Mapping.MemberMapping.GetMappings, members, filters)
         Else
           Throw New Exception("Member object is empty and does not have any members in the Household")

         End If
       End If

       Dim w As Integer
       If members.Count > 0 Then
         w = members.Count
       End If

       For i = 1 To w

       Next

     Finally
       If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
         DBHelper.DatabaseConnection.Close()
       End If
     End Try


   End Function

   ''' <summary>
   ''' Looks up the reference row for the risk factor, using the member's WIC status, the age
   ''' category derived from the date of birth and the participant's top two infant breastfeeding
   ''' amounts. It then loads from the local cache the thresholds whose ThresholdId matches that
   ''' row.
   ''' </summary>
   Public Function GetRiskFactorThresholds(ByVal rfID As Integer, ByVal participant As Participant, Optional ByVal assignType As String = "") As RiskFactorThresholds

     Dim localReferenceData As New WIC.LocalCache.LocalReferenceData
     Dim filters As Filters
     Dim wicStatusCode As String = ""
     Dim ageCategoryId As String = ""
     Dim table As WIC.Utilities.dsReferenceData.RISKFACTORREFERENCERow
     Dim bfAmountId As String
     Dim bfAmountId2 As String

     Try
       wicStatusCode = participant.Member.WicStatusCode
       ageCategoryId = WebReferenceData.AgeCategories.GetAgeCategoryID(wicStatusCode, participant.Member.DateOfBirth)
       bfAmountId = participant.GetMaximumBreastfeedingAmountOfAllInfants
       bfAmountId2 = participant.GetSecondHighestBreastfeedingAmountOfAllInfants

       table = WebReferenceData.RiskFactorReferences.GetRiskFactorRow(CStr(rfID), wicStatusCode, ageCategoryId, _
                      bfAmountId, bfAmountId2)

       'get risk factors
       GetRiskFactorThresholds = New RiskFactorThresholds()
       filters = New Filters

       ' A missing reference row or a null THRESHOLDID both filter on ThresholdId 0.
       If Not table Is Nothing Then
         If table.IsTHRESHOLDIDNull Then
           filters.Add(New Filter("ThresholdId", OperatorType.Equal, 0), ComparerType.And)
         Else
           filters.Add(New Filter("ThresholdId", OperatorType.Equal, table.THRESHOLDID), ComparerType.And)
         End If
       Else
         filters.Add(New Filter("ThresholdId", OperatorType.Equal, 0), ComparerType.And)
       End If

       ' The assignment type filter is added only when assignType is non-empty, so the default
       ' returns thresholds of every assignment type.
       If assignType.Length > 0 Then
         filters.Add(New Filter("AssignmentType", OperatorType.Equal, assignType), ComparerType.And)
       End If

       '' run the search
       localReferenceData.GetData(LocalReferenceData.TableEnum.RiskFactorThreshold, WIC.Participant.Mapping.RiskFactorThresholdMapping.GetMappings, _
           GetRiskFactorThresholds, filters, True)

       localReferenceData = Nothing
       filters = Nothing

     Catch ex As Exception
       Throw
     End Try

   End Function

   ''' <summary>
   ''' Loads the risk factor stored for the certification and code, and returns Nothing when Load
   ''' finds no record and the object is still new.
   ''' </summary>
   Private Function GetRiskFactor(ByVal certificationId As Integer, ByVal aRiskFactorCode As String) As RiskFactor

     Dim riskFactor As New RiskFactor

     Try
       riskFactor.CertificationId = certificationId
       riskFactor.RiskFactorCode = aRiskFactorCode
       DBHelper.Load(riskFactor)
       If riskFactor.IsNew Then
         Return Nothing
       Else
         Return riskFactor
       End If
     Catch ex As Exception
       Throw
     Finally
       If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
         DBHelper.DatabaseConnection.Close()
       End If
     End Try
   End Function
   ''' <summary>
   ''' Gets all infants for a pregnancy
   ''' </summary>
   Private Function GetInfants(ByVal pregnancyId As Integer) As PostPartumInfants

     Dim filters As New Filters()
     Dim infants As PostPartumInfants


     ' A zero pregnancy id throws before any query runs.
     If pregnancyId = 0 Then
       Throw New Exception("PregnancyId is required. Operation cancelled.")
     Else
       Try
         infants = New PostPartumInfants()
         filters.Add(New Filter("PregnancyId", OperatorType.Equal, pregnancyId), ComparerType.And)

         'run the search
         DBHelper.Search(Mapping.PostPartumInfantMapping.GetMappings, infants, filters)

       Catch ex As Exception
         Throw
       Finally
         If Not DBHelper.inTransaction AndAlso _
                               DBHelper.DatabaseConnection.State = ConnectionState.Open Then
           DBHelper.DatabaseConnection.Close()
         End If

       End Try

       ' The collection may be empty when no infants match the pregnancy.
       Return infants

     End If

   End Function

End Class
