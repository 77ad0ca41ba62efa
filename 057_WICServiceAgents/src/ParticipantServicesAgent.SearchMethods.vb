' Each public operation here checks IsOnLine and then takes one of two routes: online, it calls
' ServiceInstance.ParticipantServices and turns the returned XML or DataSet into business objects
' with Translator, ObjectTranslator or DataSetTranslator; offline, it calls WIC.Participant
' business classes such as ParticipantManager and ParticipantSearch directly. The four participant
' searches all go through one private Search, which picks the search kind from an integer and
' turns a missing result into an empty list. The breastfeeding helpers compare incoming child data
' and stop-reason codes with the stored values returned by GetChild and GetChildBfStopReasons.
' They write dsBFHistory rows only when something differs, and they save those rows through the
' same online or offline split. GetInterviewAgencyPackageData loads a DataSet and then uses
' reflection to copy each table into the matching property of an InterviewAgencyPackage.
Imports System.Web
Imports System.Web.Services
Imports System.Xml.Serialization
Imports System.Data
Imports System.Data.SqlClient
Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Security
Imports WIC.NonWicApp
Imports WIC.DataSynchronizationMIMETO
Partial Public Class ParticipantServicesAgent
    Inherits ServiceAgentBase

''' <summary>
''' Online, the service reply is an empty string on success, and any other text is read as an error
''' payload. Online, IsActive is sent as its string form ("True" or "False"). Offline, it goes to
''' ParticipantManager as a Boolean with an extra False argument.
''' </summary>
Public Sub SetEBTHouseholdAccountStatusActive(ByVal householdID As String, ByVal computerName As String, ByVal IsActive As Boolean, ByVal clinicId As String, ByVal agencyId As String)
    Dim elements As String
    Dim errorMessage As String
    If IsOnLine Then
        elements = ServiceInstance.ParticipantServices.SetEBTHouseholdAccountStatusActive(householdID, computerName, IsActive.ToString, clinicId, agencyId)
        ' A non-empty reply always ends in an exception, even if the translated message turns out
        ' empty.
        If elements <> String.Empty Then
            errorMessage = String.Empty
            Dim translator As New Translator
            ' fromXML fills errorMessage from the reply text, and that text becomes the exception
            ' message thrown below.
            translator.fromXML(elements, errorMessage)
            translator = Nothing
            Throw New Exception(errorMessage)
        End If
    Else
        Dim om As New WIC.Participant.ParticipantManager
        om.SetEBTHouseholdAccountStatusActive(householdID, computerName, IsActive, clinicId, agencyId, False)
        om = Nothing
    End If
End Sub
#Region " Search Methods returning ParticipantListItem "
#Region "Supporting function"
    ''' <summary>
    ''' New StackFrame(1) skips StartFunction's own frame, so frame 0 of the new trace is the method
    ''' that called it, and that caller's name is logged. Any error during logging is swallowed so
    ''' that tracing can never stop the calling operation.
    ''' </summary>
    Public Sub StartFunction()
        Try
            Dim st As New StackTrace(New StackFrame(1))
            Common.Logger.Write("WS - Start - " & st.GetFrame(0).GetMethod().Name)
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Works like StartFunction: the caller's name is found through StackFrame(1) and logged with a
    ''' "Done" prefix. Logging errors are swallowed.
    ''' </summary>
    Public Sub EndFunction(ByVal value As String)
        Try
            Dim st As New StackTrace(New StackFrame(1))
            Common.Logger.Write("WS - Done - " & st.GetFrame(0).GetMethod().Name)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' searchTypeEnum chooses the query: 0 searches the clinic, 1 on-site, 2 statewide and 3 daily
    ''' appointments. Statewide passes no clinicId, and only the appointment search uses apptDate.
    ''' Each branch passes the same criteria in the same order online and offline, so a parameter
    ''' change must be made in both branches.
    ''' </summary>
    Private Function Search(ByVal searchTypeEnum As Integer, _
    ByVal agencyID As String, ByVal clinicId As String, _
    ByVal stateWicId As String, ByVal householdId As String, _
     ByVal lastName As String, ByVal firstName As String, _
     ByVal middleInitial As String, ByVal dateOfBirth As String, _
     ByVal ssn As String, ByVal apptDate As String, _
     ByVal panNumber As String, _
     ByVal AuthRepLastName As String, _
     ByVal AuthRepFirstName As String, _
     ByVal AuthRepMiddleInitial As String) As WIC.Participant.ParticipantListItems

        Dim result As WIC.Participant.ParticipantListItems = Nothing
        Dim hivigilres As String = String.Empty
        Dim errorMessage As String = String.Empty
        Dim elements As String = String.Empty

        Try
            If IsOnLine Then
                Try
                    elements = String.Empty
                    ' For any searchTypeEnum outside 0 to 3, none of these branches runs, so
                    ' elements stays String.Empty.
                    If (searchTypeEnum = 2) Then
                        elements = ServiceInstance.ParticipantServices.SearchStatewide( _
                        agencyID, stateWicId, householdId, lastName, _
                        firstName, middleInitial, dateOfBirth, ssn, panNumber, _
                        AuthRepLastName, _
                        AuthRepFirstName, _
                        AuthRepMiddleInitial)
                    ElseIf (searchTypeEnum = 0) Then
                        elements = ServiceInstance.ParticipantServices.SearchClinic( _
                        agencyID, clinicId, stateWicId, householdId, lastName, _
                        firstName, middleInitial, dateOfBirth, ssn, panNumber, _
                        AuthRepLastName, _
                        AuthRepFirstName, _
                        AuthRepMiddleInitial)
                    ElseIf (searchTypeEnum = 1) Then
                        elements = ServiceInstance.ParticipantServices.SearchOnSite( _
                        agencyID, clinicId, stateWicId, householdId, lastName, _
                        firstName, middleInitial, dateOfBirth, ssn, panNumber, _
                        AuthRepLastName, _
                        AuthRepFirstName, _
                        AuthRepMiddleInitial)
                    ElseIf (searchTypeEnum = 3) Then
                        elements = ServiceInstance.ParticipantServices.SearchDailyAppointments( _
                        agencyID, clinicId, stateWicId, householdId, lastName, _
                        firstName, middleInitial, dateOfBirth, ssn, apptDate, panNumber, _
                        AuthRepLastName, _
                        AuthRepFirstName, _
                        AuthRepMiddleInitial)
                    End If

                    ' The online reply is deserialized straight into ParticipantListItems. When no
                    ' branch above matched, the empty string set earlier is what reaches fromXML.
                    result = CType( _
                        ObjectTranslator.fromXML(elements, _
                        GetType(WIC.Participant.ParticipantListItems)), _
                        WIC.Participant.ParticipantListItems)
                Catch ex As Exception
                    Throw
                End Try

            Else
                Try
                    ' Offline mirrors the online branches one for one, using a throwaway
                    ' ParticipantSearch instance.
                    With New WIC.Participant.ParticipantSearch()
                        If (searchTypeEnum = 2) Then
                            result = .SearchStatewide( _
                            agencyID, stateWicId, householdId, lastName, _
                            firstName, middleInitial, dateOfBirth, ssn, panNumber, _
                            AuthRepLastName, _
                            AuthRepFirstName, _
                            AuthRepMiddleInitial)
                        ElseIf (searchTypeEnum = 0) Then
                            result = .SearchClinic( _
                            agencyID, clinicId, stateWicId, householdId, lastName, _
                            firstName, middleInitial, dateOfBirth, ssn, panNumber, _
                            AuthRepLastName, _
                            AuthRepFirstName, _
                            AuthRepMiddleInitial)
                        ElseIf (searchTypeEnum = 1) Then
                            result = .SearchOnSite( _
                            agencyID, clinicId, stateWicId, householdId, lastName, _
                            firstName, middleInitial, dateOfBirth, ssn, panNumber, _
                            AuthRepLastName, _
                            AuthRepFirstName, _
                            AuthRepMiddleInitial)
                        ElseIf (searchTypeEnum = 3) Then
                            result = .SearchDailyAppointments( _
                            agencyID, clinicId, stateWicId, householdId, lastName, _
                            firstName, middleInitial, dateOfBirth, ssn, apptDate, panNumber, _
                            AuthRepLastName, _
                            AuthRepFirstName, _
                            AuthRepMiddleInitial)
                        End If
                    End With

                Catch ex As Exception
                    Throw
                End Try

            End If

            ' A search that produced no object still gives the caller an empty collection. For
            ' example, searchTypeEnum = 5 offline matches no branch, leaves result as Nothing and
            ' ends up here.
            If result Is Nothing Then
                result = New WIC.Participant.ParticipantListItems()
            End If
        Catch ex As Exception
            ' Both inner Throw statements land here. If HandleSearchException returns instead of
            ' throwing, the line that replaces Nothing was skipped, so the method can return
            ' Nothing.
            Common.Utilities.HandleSearchException(ex)
        End Try

        Return result
    End Function
#End Region
#End Region

#Region " Search methods "
#Region " Search methods used for Search Business object (integration section) "
    ''' <summary>
    ''' Looks up the stored child by StateWicId and, if any breastfeeding field differs, writes one
    ''' BFHistory row. That row is a snapshot of the new values, not of the old ones. newChild is
    ''' only read, even though it is passed ByRef.
    ''' </summary>
    Private Sub HandleBfInfoChanges(ByRef newChild As WIC.Participant.Child)
        If newChild Is Nothing Then

            Exit Sub

        End If

        ' If there is no stored child, BreastfeedingInfoHasChanged returns False, so a child with
        ' no earlier record gets no history row here.
        Dim oldChild As WIC.Participant.Child = GetChild(newChild.StateWicId)

        If BreastfeedingInfoHasChanged(newChild, oldChild) Then

            Dim bfHistory As New WIC.Participant.dsBFHistory
            Dim row As WIC.Participant.dsBFHistory.BFHistoryRow
            ' The same timestamp goes into ChangedDTTM and CreateDTTM, so both columns of one
            ' entry always match.
            Dim changedDate As Date = Date.Now

            row = DirectCast(bfHistory.BFHistory.NewRow, WIC.Participant.dsBFHistory.BFHistoryRow)

            row.StateWICID = newChild.StateWicId
            row.ChangedDTTM = changedDate
            ' Empty or null codes are assigned as Nothing rather than as an empty string. The
            ' Boolean flags below are stored as "Y" or "N".
            row.EverBreastfed = If(String.IsNullOrEmpty(newChild.HasEverBreastfed), Nothing, newChild.HasEverBreastfed)
            row.CurrentlyBreastfed = If(newChild.IsCurrentlyBreastfed, "Y", "N")
            row.AmountBreastfeeding = If(String.IsNullOrEmpty(newChild.AmountBreastfeedingCode), Nothing, newChild.AmountBreastfeedingCode)

            ' A date column is set only when the value is a valid date and not the default value
            ' of its type. Otherwise that column is left unassigned in the new row.
            If (IsDate(newChild.BreastfeedingBeganDate) AndAlso
                newChild.BreastfeedingBeganDate <> Nothing) Then
                row.BreastFeedingBegan = newChild.BreastfeedingBeganDate
            End If

            If (IsDate(newChild.BreastfeedingEndDate) AndAlso
                newChild.BreastfeedingEndDate <> Nothing) Then
                row.BreastFeedingEnd = newChild.BreastfeedingEndDate
            End If
            If (IsDate(newChild.SupplementalFeedingBeganDate) AndAlso
                newChild.SupplementalFeedingBeganDate <> Nothing) Then
                row.SuppFeedBeganDate = newChild.SupplementalFeedingBeganDate
            End If
            row.CurrentlyBreastfedBeyondOneYear = If(newChild.CurrentlyBreastfedBeyondOneYear, "Y", "N")
            row.CreateUserID = Common.Utilities.GetModifyUserID
            row.CreateDTTM = changedDate
            bfHistory.BFHistory.Rows.Add(row)

            ' Online, the whole dataset is serialized to XML and sent in one call, and the reply
            ' string goes to CheckForException. Offline, BreastfeedingHistory wraps the same
            ' dataset and saves it.
            If Me.IsOnLine Then
                Dim xmlString As String = String.Empty
                Dim errorMessage As String

                With New Common.DataSetTranslator
                    .WriteXMLResponse(bfHistory, xmlString)

                    errorMessage = ServiceInstance.ParticipantServices.SaveBfHistoryEntries(xmlString)

                    .CheckForException(errorMessage)
                End With
            Else
                With New WIC.Participant.BreastfeedingHistory(bfHistory)
                    .SaveBfHistoryEntries()
                End With
            End If

        End If

    End Sub

    ''' <summary>
    ''' Checks seven breastfeeding fields in turn and returns True at the first difference. If
    ''' either child is Nothing, it returns False, so a missing stored record counts as no change.
    ''' </summary>
    Private Function BreastfeedingInfoHasChanged(ByRef child1 As WIC.Participant.Child, ByRef child2 As WIC.Participant.Child) As Boolean

        If child1 Is Nothing OrElse child2 Is Nothing Then

            Return False

        End If

        ' VB string comparison treats Nothing and "" as equal, so HasEverBreastfed = Nothing on
        ' one side and "" on the other is not a change.
        If child1.HasEverBreastfed <> child2.HasEverBreastfed Then

            Return True

        End If

        If child1.BreastfeedingBeganDate <> child2.BreastfeedingBeganDate Then

            Return True

        End If

        If child1.SupplementalFeedingBeganDate <> child2.SupplementalFeedingBeganDate Then

            Return True

        End If

        If child1.IsCurrentlyBreastfed <> child2.IsCurrentlyBreastfed Then

            Return True

        End If

        If child1.AmountBreastfeedingCode <> child2.AmountBreastfeedingCode Then

            Return True

        End If

        If child1.CurrentlyBreastfedBeyondOneYear <> child2.CurrentlyBreastfedBeyondOneYear Then

            Return True

        End If

        If child1.BreastfeedingEndDate <> child2.BreastfeedingEndDate Then

            Return True

        End If

        Return False

    End Function

    ''' <summary>
    ''' Takes one of two exclusive paths. If the participant has postpartum infants and infant stop
    ''' reasons, each infant's codes are gathered and checked separately. Otherwise, the child's
    ''' stop reasons are checked for participant.Child. For example, reasons (infant 1: A), (infant
    ''' 2: B), (infant 1: C) give infant 1 the list [A, C] and infant 2 the list [B].
    ''' </summary>
    Private Sub HandleBfStopReasonsChanges(ByRef participant As WIC.Participant.Participant)
        If participant Is Nothing Then

            Exit Sub

        End If

        Dim newList As New List(Of String)
        Dim infant As WIC.Participant.PostPartumInfant
        Dim infantReason As WIC.Participant.PostpartumInfantBfStopReason
        Dim reason As WIC.Participant.ChildBfStopReason
        ' Because this is ElseIf, ChildBfStoppedReasons is never examined when the infant lists
        ' are both present.
        If participant.PostPartumInfants IsNot Nothing AndAlso participant.PostpartumInfantBfStopReasons IsNot Nothing Then
            For Each infant In participant.PostPartumInfants
                ' Infants with a blank StateWicId are skipped, because history rows and stored
                ' reasons are keyed by that id.
                If Not String.IsNullOrEmpty(infant.StateWicId) AndAlso
                    infant.StateWicId.Trim.Length > 0 Then

                    For Each infantReason In participant.PostpartumInfantBfStopReasons
                        If infant.InfantNumber = infantReason.InfantNumber Then
                            newList.Add(infantReason.StoppedBreastfeedingReasonCode)
                        End If
                    Next

                    ' This is the overload that takes a StateWicId and a list of codes; it
                    ' compares the codes and saves them before returning.
                    HandleBfStopReasonsChanges(infant.StateWicId, newList)

                    ' newList is reused for each infant. Without this Clear, infant 2 would also
                    ' carry infant 1's codes.
                    newList.Clear()

                End If

            Next

        ElseIf (participant.ChildBfStoppedReasons IsNot Nothing) AndAlso
          (participant.Child IsNot Nothing) AndAlso
        (Not String.IsNullOrEmpty(participant.Child.StateWicId)) AndAlso
        (participant.Child.StateWicId.Trim.Length > 0) Then

            For Each reason In participant.ChildBfStoppedReasons
                newList.Add(reason.StoppedBreastfeedingReasonCode)
            Next

            HandleBfStopReasonsChanges(participant.Child.StateWicId, newList)

        End If

    End Sub

    ''' <summary>
    ''' When the codes differ from the stored ones, it writes one BFReasonsStoppedHistory row per
    ''' code, all with the same timestamp. A code that appears twice in reasonCodes produces two
    ''' rows.
    ''' </summary>
    Private Sub HandleBfStopReasonsChanges(ByRef stateWicId As String, ByRef reasonCodes As List(Of String))

        If BfStoppedReasonsChanged(stateWicId, reasonCodes) Then

            Dim bfHistory As New WIC.Participant.dsBFHistory
            Dim row As WIC.Participant.dsBFHistory.BFReasonsStoppedHistoryRow
            Dim changedDate As Date = Date.Now

            For Each reason As String In reasonCodes

                row = DirectCast(bfHistory.BFReasonsStoppedHistory.NewRow, WIC.Participant.dsBFHistory.BFReasonsStoppedHistoryRow)
                row.StateWICID = stateWicId
                row.ChangedDTTM = changedDate
                row.StoppedBFReason = reason
                row.CreateUserID = Common.Utilities.GetModifyUserID
                row.CreateDTTM = changedDate
                bfHistory.BFReasonsStoppedHistory.Rows.Add(row)

            Next

            ' The save route is the same as for breastfeeding info: XML to the service when
            ' online, BreastfeedingHistory when offline.
            If Me.IsOnLine Then

                With New Common.DataSetTranslator

                    Dim xmlString As String = String.Empty
                    Dim errorMessage As String

                    .WriteXMLResponse(bfHistory, xmlString)

                    errorMessage = ServiceInstance.ParticipantServices.SaveBfHistoryEntries(xmlString)

                    .CheckForException(errorMessage)

                End With

            Else

                With New WIC.Participant.BreastfeedingHistory(bfHistory)

                    .SaveBfHistoryEntries()

                End With

            End If

        End If

    End Sub

    ''' <summary>
    ''' An empty or Nothing list returns False, so removing all reasons writes no history. If
    ''' nothing is stored, the result is True, and a different count also gives True. Otherwise each
    ''' new code must appear somewhere among the stored codes, and order is ignored. For example,
    ''' [B, A] against stored [A, B] gives False, while [A, C] against [A, B] gives True because C
    ''' is not found.
    ''' </summary>
    Private Function BfStoppedReasonsChanged(ByRef stateWicId As String, ByRef reasonCodes As List(Of String)) As Boolean

        If reasonCodes Is Nothing OrElse reasonCodes.Count = 0 Then

            Return False

        End If

        Dim existingReasons As WIC.Participant.ChildBfStopReasons = GetChildBfStopReasons(stateWicId)

        If existingReasons Is Nothing OrElse existingReasons.Count = 0 Then

            Return True

        End If

        If reasonCodes.Count <> existingReasons.Count Then

            Return True

        End If

        Dim codeSame As Boolean

        For Each code As String In reasonCodes

            codeSame = False
            Dim i As Integer = 0
            ' A linear scan of the stored reasons that stops at the first code matching the
            ' current new code.
            While Not codeSame AndAlso i < existingReasons.Count

                With existingReasons(i)
                    If code = .StoppedBreastfeedingReasonCode Then
                        codeSame = True
                    End If

                End With

                i += 1
            End While

            If Not codeSame Then

                Return True

            End If

        Next

        Return False

    End Function
#End Region

#Region " Xfer methods "
    ''' <summary>
    ''' Retrieves the transfer history of participants
    ''' </summary>
    ''' <param name="stateWicId">Criteria:  State Wic Id</param>
    ''' <param name="lastName">Criteria: last name</param>
    ''' <param name="firstName">Criteria: first name</param>
    ''' <param name="middleInitial">Criteria: middle initial</param>
    ''' <param name="fromDate">Criteria: from date</param>
    ''' <param name="toDate">Criteria: to date</param>
    ''' <returns>XferHistoryListItems</returns>
    Public Function GetXferHistory(ByVal stateWicId As String, ByVal lastName As String, _
             ByVal firstName As String, ByVal middleInitial As String, _
             ByVal fromDate As String, ByVal toDate As String) As Participant.XferHistoryListItems

        ' result starts as an empty collection. Online, it is passed with the service reply to
        ' ReadXMLResponse. Offline, it is replaced by the value ParticipantSearch returns.
        Dim result As New Participant.XferHistoryListItems
        Dim hivigilres As String = String.Empty
        Dim errorMessage As String = String.Empty

        ' Online, errorMessage and hivigilres are handed to ReadXMLResponse, but this method does
        ' not inspect them afterward.
        If Me.IsOnLine Then
            With New Translator
                Try
                    Dim elements As String
                    elements = ServiceInstance.ParticipantServices.GetXferHistory( _
                            stateWicId, _
                            lastName, firstName, middleInitial, fromDate, toDate)

                    .ReadXMLResponse(elements, result, errorMessage, hivigilres)

                Catch ex As Exception
                    Throw ex
                Finally
                End Try
            End With
        Else
            With New Participant.ParticipantSearch()
                Try
                    result = .GetXferHistory(stateWicId, _
                            lastName, firstName, middleInitial, fromDate, toDate)

                Catch ex As Exception
                    Throw ex
                End Try

            End With

        End If
        Return result

    End Function
#End Region

#Region " Risk Factor References methods "
    'Perform the search. If error is encountered it will be thrown to the caller method.
    Public Function RiskFactorSearch(ByVal description As String, _
                                            ByVal riskFactorId As String, _
                                            ByVal wicStatusCode As String, _
                                            ByVal ageCategoryId As String, _
                                            ByVal BreastfeedingCode As String) As Participant.RiskFactorReferences

        ' Follows the same pattern as GetXferHistory, except that the offline path goes through
        ' ParticipantManager rather than ParticipantSearch.
        Dim result As New Participant.RiskFactorReferences
        Dim hivigilres As String = String.Empty
        Dim errorMessage As String = String.Empty
        If Me.IsOnLine Then
            With New Translator
                Try
                    Dim elements As String
                    elements = ServiceInstance.ParticipantServices.RiskFactorSearch( _
                            description, riskFactorId, wicStatusCode, ageCategoryId, BreastfeedingCode)

                    .ReadXMLResponse(elements, result, errorMessage, hivigilres)

                Catch ex As Exception
                    Throw ex
                Finally
                End Try
            End With
        Else
            With New Participant.ParticipantManager()
                Try
                    result = .RiskFactorSearch(description, riskFactorId, wicStatusCode, ageCategoryId, BreastfeedingCode)

                Catch ex As Exception
                    Throw ex
                End Try

            End With

        End If
        Return result

    End Function
#End Region

#Region " IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula "
    ''' <summary>
    ''' Defaults to False. Online, an empty reply leaves it False, so "no data" reads the same as
    ''' "not over the maximum". A non-empty reply is decoded into result.
    ''' </summary>
    Public Function IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula(ByVal StateWicId As String, ByVal CertificationID As Integer) As Boolean

        Dim hivigilres As String = String.Empty
        Dim errorMessage As String = String.Empty
        Dim result As Boolean = False
        Try
            If IsOnLine Then
                With New Translator
                    Dim elements As String
                    elements = ServiceInstance.ParticipantServices.IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula(StateWicId, CertificationID)
                    ' Only a non-empty reply is given to ReadXMLResponse.
                    If elements.Length > 0 Then
                        .ReadXMLResponse(elements, result, errorMessage, hivigilres)
                    End If
                End With
            Else
                With New Participant.ParticipantManager()
                    result = .IsMotherOfInfantReceivingMoreThanMaximumAmountOfFormula(StateWicId, CertificationID)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return result
    End Function
#End Region

#Region " GetMoreParticipantInfo methods "
    '''<summary>
    '''Get the rest of the participant information based on passed in External Id.
    '''</summary>
    '''<param name="ExternalID">External Id of the participant</param>
    '''<returns>The first participant found, or Nothing if none is found</returns>
    Public Function GetMoreParticipantInfo(ByVal ExternalID As String) As Participant.ParticipantListItem
        ' Both routes produce a list, but only the first item is returned. An empty list gives
        ' Nothing, so callers must check for it.
        Dim result As New Participant.ParticipantListItems
        Dim hivigilres As String = String.Empty
        Dim errorMessage As String = String.Empty
        If IsOnLine Then
            Try
                Dim elements As String
                elements = ServiceInstance.ParticipantServices.GetMoreParticipantInfo(ExternalID)
                With New Translator
                    .ReadXMLResponse(elements, result, errorMessage, hivigilres)
                End With
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                With New Participant.ParticipantManager()
                    result = .GetMoreParticipantInfo(ExternalID)
                End With
            Catch ex As Exception
                Throw ex
            End Try
        End If
        ' For example, if the service returns two matches for one ExternalID, the second is
        ' dropped.
        If result.Count > 0 Then
            Return result.Item(0)
        Else
            Return Nothing
        End If
    End Function
#End Region

#Region " Print methods "
    ''' <summary>
    ''' Online, the reply is decoded by Translator.fromXML, and the decoded string is the result.
    ''' Offline, ParticipantManager supplies the string directly. If the online reply decodes to
    ''' nothing, the result is an empty string.
    ''' </summary>
    Public Function GetPrinterTrayHexValue(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer) As String
        Dim result As String = String.Empty
        Try

            If IsOnLine = True Then
                Dim translator As New Translator
                Dim errorMessageString As String = String.Empty
                Dim hivigilresString As String = String.Empty

                Dim response As String = ServiceInstance.ParticipantServices.GetPrinterTrayHexValue(printerName, stateUsed, trayCombo)
                Dim xmlResponse As String = String.Empty

                ' fromXML writes the decoded value into xmlResponse, which is the value returned.
                translator.fromXML(response, xmlResponse)
                result = xmlResponse
                translator = Nothing
            Else
                With New Participant.ParticipantManager
                    result = .GetPrinterTrayHexValue(printerName, stateUsed, trayCombo)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Same flow as GetPrinterTrayHexValue. The service proxy method's name is spelled
    ''' GetPrinterTrayRAWKIND.
    ''' </summary>
    Public Function GetPrinterTrayRawKind(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer) As String
        Dim result As String = String.Empty
        Try

            If IsOnLine = True Then
                Dim translator As New Translator
                Dim errorMessageString As String = String.Empty
                Dim hivigilresString As String = String.Empty
                Dim response As String = ServiceInstance.ParticipantServices.GetPrinterTrayRAWKIND(printerName, stateUsed, trayCombo)
                Dim xmlResponse As String = String.Empty

                translator.fromXML(response, xmlResponse)
                result = xmlResponse
                translator = Nothing
            Else
                With New Participant.ParticipantManager
                    result = .GetPrinterTrayRawKind(printerName, stateUsed, trayCombo)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Unlike the two tray lookups, the online service returns a DataSet directly, so there is no
    ''' XML decoding step.
    ''' </summary>
    Public Function GetPrintersForGivenState(ByVal stateUsed As String) As DataSet
        Dim result As DataSet = Nothing
        Try

            If IsOnLine = True Then
                Dim translator As New Translator
                Dim errorMessageString As String = String.Empty
                Dim hivigilresString As String = String.Empty
                result = ServiceInstance.ParticipantServices.GetPrintersForGivenState(stateUsed)
                translator = Nothing
            Else
                With New Participant.ParticipantManager
                    result = .GetPrintersForGivenState(stateUsed)
                End With
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return result
    End Function

#End Region

#Region " CreateChildOrWoman methods "
    ''' <summary>
    ''' Creates a new Child or Woman based on the input.  Is used for registering an 
    ''' Authorized Representative using a PAN number.
    ''' </summary>
    Public Sub CreateChildOrWoman(ByVal wicStatus As String, ByVal stateWicid As String, ByVal dateofbirth As Date, ByVal gender As String, _
                                  ByVal authrepfirstname As String, ByVal authreplastname As String)

        ' Online, nothing is read back from the service call, so only an exception signals
        ' failure. Offline, ParticipantManager receives the same six arguments in the same order.
        If Me.IsOnLine Then
            Try
                With New Translator
                    ServiceInstance.ParticipantServices.CreateChildOrWoman( _
                    wicStatus, stateWicid, dateofbirth, gender, authrepfirstname, authreplastname)

                End With

            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                With New Participant.ParticipantManager()
                    .CreateChildOrWoman(wicStatus, stateWicid, dateofbirth, gender, _
                    authrepfirstname, authreplastname)
                End With
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub
#End Region

#Region " GetInterviewAgencyPackageData "

    ''' <summary>
    ''' Retrieves Interview reference data for an agency.
    ''' </summary>
    Public Function GetInterviewAgencyPackageData( _
        Optional ByVal pInterviewAgencyIDs As String = Nothing, _
        Optional ByVal pAgencyIDs As String = Nothing, _
        Optional ByVal pWicStatusIDs As String = Nothing, _
        Optional ByVal pAgeCategoryIDs As String = Nothing, _
        Optional ByVal pBreastfeedingAmountIDs As String = Nothing, _
        Optional ByVal pInterviewIDs As String = Nothing, _
        Optional ByVal pInterviewTypes As String = Nothing, _
        Optional ByVal pQuestionIDs As String = Nothing, _
        Optional ByVal pQuestionTypes As String = Nothing, _
        Optional ByVal pQuestionName As String = Nothing, _
        Optional ByVal pQuestionText As String = Nothing, _
        Optional ByVal pQuestionEffectiveBefore As Date = Nothing, _
        Optional ByVal pQuestionEffectiveAfter As Date = Nothing, _
        Optional ByVal pQuestionEndsBefore As Date = Nothing, _
        Optional ByVal pQuestionEndsAfter As Date = Nothing, _
        Optional ByVal pAnswerIDs As String = Nothing, _
        Optional ByVal pAnswerTypes As String = Nothing, _
        Optional ByVal pAnswerText As String = Nothing) As Participant.InterviewAgencyPackage

        ' Every filter is optional. Date filters left out default to Nothing, which for Date means
        ' DateTime.MinValue and is passed on as that value. The business object is built from the
        ' DataSet below, and the DataSet itself is disposed before returning.
        Dim returnValue As New Participant.InterviewAgencyPackage
        Dim ds As DataSet = Nothing


        Try

            ' Online, the service reply is deserialized into a plain DataSet.
            If IsOnLine Then

                ' Online
                ds = _
                    ObjectTranslator.fromXML( _
                        ServiceInstance.ParticipantServices.GetInterviewAgencyPackageData( _
                            pInterviewAgencyIDs, _
                            pAgencyIDs, _
                            pWicStatusIDs, _
                            pAgeCategoryIDs, _
                            pBreastfeedingAmountIDs, _
                            pInterviewIDs, _
                            pInterviewTypes, _
                            pQuestionIDs, _
                            pQuestionTypes, _
                            pQuestionName, _
                            pQuestionText, _
                            pQuestionEffectiveBefore, _
                            pQuestionEffectiveAfter, _
                            pQuestionEndsBefore, _
                            pQuestionEndsAfter, _
                            pAnswerIDs, _
                            pAnswerTypes, _
                            pAnswerText), _
                    GetType(DataSet))

            Else

                ' Local
                With New Participant.ParticipantManager
                    ' The With instance is used only to supply its DBHelper to the shared
                    ' InterviewAgencyManager call.
                    ds = _
                        Participant.InterviewAgencyManager.GetInterviewAgencyPackageData( _
                            pInterviewAgencyIDs, _
                            pAgencyIDs, _
                            pWicStatusIDs, _
                            pAgeCategoryIDs, _
                            pBreastfeedingAmountIDs, _
                            pInterviewIDs, _
                            pInterviewTypes, _
                            pQuestionIDs, _
                            pQuestionTypes, _
                            pQuestionName, _
                            pQuestionText, _
                            pQuestionEffectiveBefore, _
                            pQuestionEffectiveAfter, _
                            pQuestionEndsBefore, _
                            pQuestionEndsAfter, _
                            pAnswerIDs, _
                            pAnswerTypes, _
                            pAnswerText, _
                            .DBHelper)

                End With

            End If


            ' Convert the dataset to an InterviewAgencyPackage business object.

            Dim tableNamesList As List(Of String) = Participant.InterviewAgencyPackage.GetXmlTableNames
            ' These three lists run in parallel: position n holds the table name, the collection
            ' type and the row type for one table. They must stay in the same order and hold at
            ' least ds.Tables.Count entries.
            Dim tableTypesList As List(Of Type) = Participant.InterviewAgencyPackage.GetXmlTableTypes
            Dim rowTypesList As List(Of Type) = Participant.InterviewAgencyPackage.GetXmlRowTypes

            ' The loop runs ds.Tables.Count times but looks each table up by the name in
            ' tableNamesList. So each of those names must exist in ds, or dt is Nothing and
            ' dt.TableName fails.
            For tableIndex As Integer = 0 To ds.Tables.Count - 1

                Dim dt As DataTable = ds.Tables(tableNamesList(tableIndex))

                ' The target property is found by the table's name, ignoring case. A table named
                ' "questions" would fill a property named "Questions".
                Dim pi As System.Reflection.PropertyInfo = _
                    returnValue.GetType.GetProperty( _
                        dt.TableName, _
                        System.Reflection.BindingFlags.IgnoreCase Or _
                        System.Reflection.BindingFlags.Instance Or _
                        System.Reflection.BindingFlags.Static Or _
                        System.Reflection.BindingFlags.Public Or _
                        System.Reflection.BindingFlags.SetProperty)

                ' Tables with no matching property are skipped without error. Matching tables are
                ' converted into a collection of the listed types and assigned.
                If pi IsNot Nothing Then

                    pi.SetValue( _
                        returnValue, _
                        ObjectTranslator.toBusinessObjectCollection( _
                            dt, _
                            tableTypesList(tableIndex), _
                            rowTypesList(tableIndex), _
                            Nothing), _
                        Nothing)
                End If

            Next tableIndex

            ' SessionDate records when this package was loaded, on both the online and offline
            ' routes.
            returnValue.SessionDate = Date.Now

        Finally
            ' The DataSet is disposed whether or not the conversion succeeds. Any exception still
            ' reaches the caller, because there is no Catch.
            If ds IsNot Nothing Then ds.Dispose()
        End Try

        Return returnValue

    End Function

#End Region
#End Region

End Class
