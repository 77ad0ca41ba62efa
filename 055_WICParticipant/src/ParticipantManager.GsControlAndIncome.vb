' ParticipantManager saves group-session control and household-change records, reads a
' participant's income contacts with their income items, reads income eligibility amounts,
' terminates a certification and builds new income contacts. Nearly every method works through the
' shared DBHelper and, in its Finally block, closes the shared connection only when no transaction
' is open and the connection is still open, so a caller running a transaction keeps its
' connection. The contact readers pass each contact they find to GetIncomeItems, which matches
' items by that contact's StateWicId and ScreenDate. TerminateCertification looks up the
' certification and its member, changes both, and saves the member before the certification, with
' verification turned off for the member save only.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Security
Imports Wic.CaseloadMgmt
Imports Wic.FoodInstruments

Imports WIC.Participant.Mapping

Partial Public Class ParticipantManager
    Inherits WIC.Common.BusinessManagerBase

#Region "StateWicId"
#End Region

#Region "Public Methods"

#Region "GS Control"
    ''' <summary>
    ''' saves GS control
    ''' </summary>
    Public Function SaveGSControl(ByVal gsControl As GsControl) As GsControl

        ' A Nothing argument is skipped without error and handed back as Nothing; otherwise the
        ' same object given to DBHelper.Save is returned.
        Try
            If Not gsControl Is Nothing Then
                DBHelper.Save(gsControl)
            End If
        Finally

            ' The connection is closed only outside a transaction, so a transaction opened by a
            ' caller is not cut off; every data method below ends with this same check.
            If DBHelper.inTransaction = False AndAlso _
                  DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return gsControl

    End Function
#End Region

#Region "GS Change Household Id"
    ''' <summary>
    ''' saves GS Change Household Id
    ''' </summary>
    Public Function SaveGsChangeHouseholdId(ByVal gsChangeHouseholdId As GsChangeHouseholdId) As GsChangeHouseholdId

        ' Same pattern as SaveGSControl: Nothing is passed back unchanged and no save is
        ' attempted.
        Try
            If Not gsChangeHouseholdId Is Nothing Then
                DBHelper.Save(gsChangeHouseholdId)
            End If
        Finally

            If DBHelper.inTransaction = False AndAlso _
                  DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return gsChangeHouseholdId

    End Function


    ''' <summary>
    ''' Get Group Session's Change HouseholdId based on State Wic Id
    ''' Selects the last record (a gs control can have up to two ChangeHouseholdId records)
    ''' </summary>
    ''' <returns>GsChangeHouseholdId</returns>
    Public Function GetGsChangeHouseholdId(ByVal StateWicId As String) As GsChangeHouseholdId

        ' This new instance is either replaced by the found record or dropped by a Return Nothing,
        ' so a caller never receives an empty object from this method.
        Dim gsChangeHouseholdId As New GsChangeHouseholdId
        Dim gsChangeHouseholdIds As New GsChangeHouseholdIds
        Dim filters As New Filters

        Try
            ' builds filters
            filters.Add(New Filter("StateWicId", OperatorType.Equal, StateWicId), ComparerType.And_)
            DBHelper.Search(GsChangeHouseholdIdMapping.GetMappings(), gsChangeHouseholdIds, filters)
            If gsChangeHouseholdIds.Count > 0 Then
                ' A descending sort on HouseholdChangeEbtId puts the highest id first; for
                ' example, ids 11 and 12 leave 12 at index 0, so only the newest record is
                ' examined.
                gsChangeHouseholdIds.Sort("HouseholdChangeEbtId", Global.DRALENIA.BPDS.DataAccess.SortDirection.Descending)
                ' If the newest record already has IsAddBenefitsNewHouseholdDone set, Nothing is
                ' returned even when an older record is not done; older records are never
                ' considered.
                If gsChangeHouseholdIds(0).IsAddBenefitsNewHouseholdDone = False Then
                    gsChangeHouseholdId = gsChangeHouseholdIds(0)
                Else
                    Return Nothing
                End If
            Else
                Return Nothing
            End If

        Catch ex As Exception
            ' A bare Throw keeps the original stack trace, and the Finally block still runs to
            ' close the connection.
            Throw
        Finally
            If DBHelper.inTransaction = False AndAlso _
                  DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
            filters = Nothing
        End Try

        Return gsChangeHouseholdId

    End Function

#End Region

#Region "Income"
    ''' <summary>
    ''' Get Income contacts based on stateWicId
    ''' </summary>
    Public Function GetMemberIncomeContacts(ByVal stateWicId As String) As IncomeContacts

        ' This instance is only the loop variable's starting value; each element of the search
        ' result replaces it.
        Dim incomeContact As New IncomeContact
        Dim filters As New Filters
        Dim incomeContacts As IncomeContacts

        Try
            ' A Nothing stateWicId fails on Trim with a NullReferenceException, so only empty or
            ' whitespace text reaches this explicit exception.
            If stateWicId.Trim.Length = 0 Then
                Throw New Exception("stateWicId is required. Operation cancelled.")
            End If

            incomeContacts = New IncomeContacts

            ' builds filters
            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And_)

            ' searches by filters
            DBHelper.Search(IncomeContactMapping.GetMappings(), incomeContacts, filters)

            ' Each contact costs one more search, so n contacts mean one contact search plus n
            ' item searches, each through GetIncomeItems with its own Finally.
            For Each incomeContact In incomeContacts
                incomeContact.IncomeItems = GetIncomeItems(incomeContact.StateWicId, incomeContact.ScreenDate)
            Next
        Catch ex As Exception
            Throw
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso _
                  DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return incomeContacts

    End Function

    ''' <summary>
    ''' The body matches GetMemberIncomeContacts step for step, so both return every contact for the
    ''' StateWicId with its income items filled in.
    ''' </summary>
    Public Function GetHouseHoldIncomeContactsWithIncItemsAndAdj(ByVal stateWicId As String) As IncomeContacts

        Dim incomeContact As New IncomeContact
        Dim filters As New Filters
        Dim incomeContacts As IncomeContacts

        Try
            If stateWicId.Trim.Length = 0 Then
                Throw New Exception("stateWicId is required. Operation cancelled.")
            End If

            incomeContacts = New IncomeContacts

            ' builds filters
            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And_)

            ' searches by filters
            DBHelper.Search(IncomeContactMapping.GetMappings(), incomeContacts, filters)

            For Each incomeContact In incomeContacts
                incomeContact.IncomeItems = GetIncomeItems(incomeContact.StateWicId, incomeContact.ScreenDate)
            Next
        Catch ex As Exception
            Throw
        Finally
            filters = Nothing
            If DBHelper.inTransaction = False AndAlso _
                  DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return incomeContacts

    End Function

    ''' <summary>
    '''    Gets the Income Items based on the State Wic Id and screen date.
    ''' </summary>
    ''' <returns>IncomeItems</returns>
    Public Function GetIncomeItems(ByVal stateWicId As String, ByVal screenDate As Date) As IncomeItems

        Dim filters As New Filters
        Dim incomeItems As IncomeItems
        Try
            ' check to see if id is passed
            If stateWicId.Trim.Length = 0 Then
                Throw New Exception("stateWicId is required. Operation cancelled.")
            End If

            incomeItems = New IncomeItems()
            ' now put in filters and execute the search

            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And_)
            ' Both filters are joined with And, so an item must match the participant and equal
            ' the contact's ScreenDate exactly; items from the same participant's other screenings
            ' are left out.
            filters.Add(New Filter("ScreenDate", OperatorType.Equal, screenDate), ComparerType.And_)

            ' No matches leave an empty IncomeItems, not Nothing.
            DBHelper.Search(IncomeItemMapping.GetMappings(), incomeItems, filters)

        Catch ex As Exception
            Throw
        Finally
            filters = Nothing

            If DBHelper.inTransaction = False AndAlso _
                  DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

        Return incomeItems

    End Function

    ''' <summary>
    '''    Gets a list of IncomeContacts object based on the State Wic Id.
    ''' </summary>
    ''' <returns>IncomeContacts object</returns>
    Public Function GetIncomeContacts(ByVal stateWicId As String) As IncomeContacts

        ' Unlike GetMemberIncomeContacts, there is no blank-id check here; the id goes straight
        ' into the filter.
        Dim filters As New Filters

        Dim incomeContacts As IncomeContacts
        Dim incomeContact As IncomeContact
        Try
            incomeContacts = New IncomeContacts()
            ' now put in filters and execute the search

            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And_)

            DBHelper.Search(IncomeContactMapping.GetMappings(), incomeContacts, filters)

            If incomeContacts.Count > 0 Then
                For Each incomeContact In incomeContacts
                    incomeContact.IncomeItems = GetIncomeItems(incomeContact.StateWicId, incomeContact.ScreenDate)
                Next
            End If

            ' The Return sits inside Try, so the Finally block still clears the filters and closes
            ' the connection before the caller gets the list.
            Return incomeContacts


        Catch ex As Exception
            Throw
        Finally
            filters = Nothing

            If DBHelper.inTransaction = False AndAlso _
                  DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    '''   Gets most recent Income Contacts object based on the State Wic Id.
    ''' </summary>
    ''' <returns>IncomeContact object</returns>
    Public Function GetMostRecentIncomeContact(ByVal stateWicId As String) As IncomeContact

        Dim filters As New Filters
        Dim incomeContact As New IncomeContact

        Try
            Dim incomeContacts As New IncomeContacts()
            ' now put in filters and execute the search

            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And_)
            DBHelper.Search(IncomeContactMapping.GetMappings(), incomeContacts, filters)

            If incomeContacts.Count > 0 Then
                ' A descending sort on ScreenDate makes index 0 the latest screening; for screen
                ' dates D1 earlier than D2, the contact from D2 is returned.
                incomeContacts.Sort("ScreenDate", Global.DRALENIA.BPDS.DataAccess.SortDirection.Descending)
                incomeContact = incomeContacts(0)
                ' Items are loaded only for the chosen contact; the other contacts found by the
                ' search are discarded.
                incomeContact.IncomeItems = GetIncomeItems(incomeContact.StateWicId, incomeContact.ScreenDate)
            Else
                ' With no contacts, Nothing is returned and the IncomeContact created at the top
                ' is never used.
                Return Nothing
            End If

            Return incomeContact


        Catch ex As Exception
            Throw
        Finally
            filters = Nothing

            If DBHelper.inTransaction = False AndAlso _
                  DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    '''  Gets Income Eligibility Amounts for a given fiscal year.
    ''' </summary>
    ''' <returns>IncomeEligibilityAmounts object</returns>
    Public Function GetIncomeEligibilityAmounts(ByVal FiscalYear As String) As IncomeEligibilityAmounts

        Dim filters As New Filters
        Dim incomeEligibilityAmounts As IncomeEligibilityAmounts

        Try

            incomeEligibilityAmounts = New IncomeEligibilityAmounts()

            ' Len returns 0 for Nothing as well as for an empty string, so in either case every
            ' eligibility amount is loaded without a filter.
            If Len(FiscalYear) > 0 Then
                filters.Add(New Filter("FiscalYear", OperatorType.Equal, FiscalYear), ComparerType.And_)
                DBHelper.Search(IncomeEligibilityAmountMapping.GetMappings(), incomeEligibilityAmounts, filters)
            Else
                DBHelper.Search(IncomeEligibilityAmountMapping.GetMappings(), incomeEligibilityAmounts)
            End If

            Return incomeEligibilityAmounts

        Catch ex As Exception
            Throw
        Finally
            filters = Nothing

            If DBHelper.inTransaction = False AndAlso _
                  DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

    ''' <summary>
    '''    Gets an Income contact object based on the state wic id and screen date.
    ''' </summary>
    ''' <returns>IncomeContact object</returns>
    Public Function GetIncomeContactByDate(ByVal stateWicId As String, ByVal screenDate As Date) As IncomeContact

        Dim filters As New Filters

        Try
            Dim incomeContacts As New IncomeContacts()
            ' now put in filters and execute the search

            filters.Add(New Filter("StateWicId", OperatorType.Equal, stateWicId), ComparerType.And_)
            filters.Add(New Filter("ScreenDate", OperatorType.Equal, screenDate), ComparerType.And_)
            DBHelper.Search(IncomeContactMapping.GetMappings(), incomeContacts, filters)

            ' Exactly one match is required; zero matches, or two or more contacts with the same
            ' id and date, give Nothing.
            If incomeContacts.Count = 1 Then
                incomeContacts(0).IncomeItems = GetIncomeItems(incomeContacts(0).StateWicId, incomeContacts(0).ScreenDate)
                Return incomeContacts(0)
            End If

            Return Nothing


        Catch ex As Exception
            Throw
        Finally
            filters = Nothing

            If DBHelper.inTransaction = False AndAlso _
                  DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Function

#End Region

    ''' <summary>
    ''' Terminates certification
    ''' </summary>
    ''' <param name="isInvokedFromCGS">Indicated if method is invoked from DoM/EoP/EoC</param>
    Public Sub TerminateCertification(ByVal certificationId As Integer, _
                                         ByVal terminationDate As Date, ByVal terminationReason As String, _
                                                ByVal isInvokedFromCGS As Boolean)

        Dim certification As Certification
        Dim member As Member
        Dim isNeedToSaveMember As Boolean = False

        Try
            ' Only zero is rejected here; any other id, including a negative one, goes on to
            ' GetCertification.
            If certificationId = 0 Then
                Throw New Exception("Certification Id is required. Operation cancelled.")
            End If

            certification = GetCertification(certificationId)

            ' If either the certification or its member is not found, the method ends quietly and
            ' nothing is saved.
            If Not certification Is Nothing Then

                member = GetMember(certification.StateWicId)
                If Not member Is Nothing Then

                    ' The key fields are set before each DBHelper.Load so the loads target this
                    ' member and this certification id.
                    member.StateWicId = certification.StateWicId
                    DBHelper.Load(member)
                    certification.CertificationId = certificationId
                    DBHelper.Load(certification)

                    ' A valid certification is terminated with the reason passed in, and the
                    ' member is flagged as terminated. Otherwise the certification
                    ' is only marked ineligible, and the member is left alone unless a pending
                    ' certification exists.
                    If certification.IsValid = True Then

                        certification.TerminationDate = terminationDate
                        certification.TerminationReasonCode = terminationReason
                        member.TerminatedDate = terminationDate
                        member.IsTerminated = True
                        isNeedToSaveMember = True

                    Else

                        ' The ineligible branch always records the fixed reason
                        ' Nutritionally_At_risk; the terminationReason argument is used only when
                        ' the certification is valid.
                        certification.IneligibleDate = terminationDate
                        certification.IneligibleReasonCode = WIC.Participant.Constants.FDIneligible.Nutritionally_At_risk

                    End If

                    ' A pending certification clears the member's CertificationId on either
                    ' branch; for example, PendingCertificationId 57 sets CertificationId to 0 and
                    ' forces the member save even when the certification was invalid.
                    If member.PendingCertificationId > 0 Then
                        member.CertificationId = 0
                        isNeedToSaveMember = True
                    End If

                    ' Saves member if necessary
                    If isNeedToSaveMember = True Then
                        ' temporarily turn off verification for certification creation
                        DBHelper.VerificationIsEnabled = False
                        ' The member is saved while verification is off; the next line turns it
                        ' back on before the certification is saved, so the certification save
                        ' runs with verification.
                        DBHelper.Save(member)
                    End If
                    DBHelper.VerificationIsEnabled = True
                    DBHelper.Save(certification)

                End If

            End If

        Catch ex As Exception
            ' RollbackTrans is called before rethrowing, so member changes already saved inside a
            ' caller's transaction are rolled back with it.
            DBHelper.RollbackTrans()
            Throw
        Finally
            ' Verification is reset here too, so a failure during the member save cannot leave it
            ' disabled for later DBHelper calls.
            DBHelper.VerificationIsEnabled = True
            certification = Nothing
            member = Nothing
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

    ''' <summary>
    '''   Creates a new Income Contact for the member.
    ''' </summary>
    ''' <param name="stateWicId">State Wic ID used to search for member account.</param>
    ''' <returns>IncomeContact</returns>
    Public Function CreateIncomeContact(ByVal stateWicId As String) As IncomeContact

        Dim incomeContact As New IncomeContact
        Dim member As Member

        Try
            ' check to see if id is passed
            If stateWicId.Trim.Length = 0 Then
                Throw New Exception("stateWicId is required. Operation cancelled.")
            End If
            ' GetMember (using State Wic Id), used to verify it is not null
            member = GetMember(stateWicId)
            ' If no member is found, the empty IncomeContact from the declaration is returned
            ' rather than Nothing, so callers cannot detect a missing member by a null check.
            If Not member Is Nothing Then
                incomeContact = New IncomeContact

                incomeContact.StateWicId = member.StateWicId
                incomeContact.CertStartDate = member.CertStartDate
                ' Today carries no time part, which matches the exact ScreenDate equality that
                ' GetIncomeItems and GetIncomeContactByDate use later.
                incomeContact.ScreenDate = Today
            End If

            Return incomeContact

        Catch ex As Exception
            Throw
        Finally
            ' This Finally only clears the local reference; unlike the other methods, it does not
            ' close the connection.
            member = Nothing
        End Try

    End Function

#End Region

End Class
