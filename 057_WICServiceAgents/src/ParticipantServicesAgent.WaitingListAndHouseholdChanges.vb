' Routes applicant, household, waiting-list, postpartum-infant and notice operations to either a
' remote participant service or a local ParticipantManager, chosen by IsOnLine. Online, business
' objects become XML strings through the translator's toXML and go through
' ServiceInstance.ParticipantServices. The XML reply is read back into a new object with
' ReadXMLResponse or fromXML. Offline, the same objects go straight to a new ParticipantManager,
' whose return value is used as is. Most methods catch and rethrow, so failures reach the caller,
' and SaveChild alone changes class state (mSuspendBfHistoryEntries) before saving.
Imports WIC.Participant
Imports WIC.Breastfeeding
Imports WIC.Calendar
Imports WIC.NonWicApp
Imports WIC.BatchProcess
Partial Public Class ParticipantServicesAgent
    Inherits ServiceAgentBase

    ''' <summary>
    ''' Saves a member together with their household in one call and returns the member as stored.
    ''' Both objects are serialized first. The three date strings are then converted with CDate
    ''' before the service or manager call, so they must hold text that parses as a date in the
    ''' current culture. bfAmount stays a string and Priority (default 0) is passed through
    ''' unchanged.
    ''' </summary>
    Public Function SaveApplicant(ByVal member As Member, ByVal household As Household, ByVal bfAmount As String, Optional ByVal ExpectedDeliveryDate As String = "", Optional ByVal LMPStartDate As String = "", Optional ByVal ActualDeliveryDate As String = "", Optional ByVal Priority As Integer = 0) As Member
        Dim xmlResponse As String
        Dim xmlMember As String = String.Empty
        Dim xmlHousehold As String = String.Empty
        Dim errMsg As String
        Dim errDetail As String
        Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator
        errMsg = String.Empty
        errDetail = String.Empty
        ' Starts as an empty Member. Online, ReadXMLResponse fills it from the reply; offline, it
        ' is replaced by the manager's return value.
        Dim responseMember As New Member

        ' IsOnLine fixes the route for the whole call. A failed online call is rethrown and never
        ' retried through the offline manager.
        If IsOnLine Then
            Try
                ' toXML writes the serialized object into the string variable given as its second
                ' argument, which starts empty here.
                bpdsTranslator.toXML(member, xmlMember)
                bpdsTranslator.toXML(household, xmlHousehold)
                ' The dates reach the service as Date values, so the string-to-date conversion
                ' happens here on the client, before the service sees them.
                xmlResponse = ServiceInstance.ParticipantServices.SaveApplicant(xmlMember, xmlHousehold, bfAmount, CDate(ExpectedDeliveryDate), CDate(LMPStartDate), CDate(ActualDeliveryDate), Priority)
                bpdsTranslator.ReadXMLResponse(xmlResponse, responseMember, errMsg, errDetail)

                bpdsTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                ' The offline manager receives the original object graph, with no XML round trip.
                responseMember = participantManager.SaveApplicant(member, household, bfAmount, CDate(ExpectedDeliveryDate), CDate(LMPStartDate), CDate(ActualDeliveryDate), Priority)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return responseMember
    End Function

    ''' <summary>
    ''' Duplicate check by name and birth date only. It delegates to the class's general Search
    ''' method in SearchConstants.SearchForDulicates mode and passes blanks for every other
    ''' criterion. The arguments are positional: lastName is the fifth, firstName the sixth and
    ''' dateOfBirth the eighth. Any change to Search's parameter order must be mirrored here.
    ''' </summary>
    Public Function SearchForDuplicates(ByVal lastName As String, ByVal firstName As String, ByVal dateOfBirth As String) As ParticipantListItems
        Return Search(SearchConstants.SearchForDulicates, "", "", "", "", lastName, firstName, "", dateOfBirth, "", "", "", "", "", "")
    End Function

    ''' <summary>
    ''' Looks for matching people in another system and runs only online. When IsOnLine is False the
    ''' call is skipped and the new, empty ParticipantListItems is returned, so an offline caller
    ''' sees no duplicates rather than an error. dateOfBirth must parse with CDate, and the service
    ''' receives firstName ahead of lastName.
    ''' </summary>
    Public Function SearchForDuplicatesInExternalSystem(ByVal lastName As String, ByVal firstName As String, ByVal dateOfBirth As String) As ParticipantListItems
        Dim participantListItems As New ParticipantListItems
        Dim xmlResponse As String
        Dim errMsg As String = String.Empty
        Dim errDetail As String = String.Empty

        If IsOnLine Then
            Try
                xmlResponse = ServiceInstance.ParticipantServices.SearchForDuplicatesInExternalSystem(firstName, lastName, CDate(dateOfBirth))

                Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator
                bpdsTranslator.ReadXMLResponse(xmlResponse, participantListItems, errMsg, errDetail)

                bpdsTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return participantListItems
    End Function

    ''' <summary>
    ''' Returns whether the given status, birth date, VOC document flag and state WIC ID meet the
    ''' waiting-list rules. The rules are applied by the service or the ParticipantManager; this
    ''' method only routes the question.
    ''' </summary>
    Public Function VerifyWaitingListCriteria(ByVal wicStatus As String, ByVal dateOfBirth As Date, ByVal hasVOCDocument As Boolean, ByVal StateWicID As String) As Boolean
        Dim result As Boolean
        Dim xmlResponse As String

        Try
            If IsOnLine Then
                'Online mode
                Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator

                Dim errMsg As String = String.Empty
                Dim errDetail As String = String.Empty

                xmlResponse = ServiceInstance.ParticipantServices.VerifyWaitingListCriteria(wicStatus, dateOfBirth, hasVOCDocument, StateWicID)
                Dim valuesXML As String = String.Empty
                bpdsTranslator.fromXML(xmlResponse, valuesXML)
                ' The reply is unpacked into a string, and assigning it to the Boolean uses Visual
                ' Basic's implicit conversion. "True" or "False" convert directly; any other text
                ' raises an InvalidCastException, which the Catch rethrows.
                result = valuesXML

                bpdsTranslator = Nothing
            Else
                Dim participantManager As New WIC.Participant.ParticipantManager

                'Offline mode
                result = participantManager.VerifyWaitingListCriteria(wicStatus, dateOfBirth, hasVOCDocument, StateWicID)

                participantManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Loads one household by its ID. A whitespace-only ID such as "  " trims to length 0 and is
    ''' rejected with an exception before any service or manager work, in both modes.
    ''' </summary>
    Public Function GetHousehold(ByVal householdId As String) As Household
        Dim result As New Household
        Dim xmlResponse As String

        Try
            If householdId.Trim.Length = 0 Then
                Throw New Exception("householdId is required. Operation cancelled.")
            End If
            If IsOnLine Then
                'Online mode
                Dim errMsg As String = String.Empty
                Dim errDetail As String = String.Empty

                xmlResponse = ServiceInstance.ParticipantServices.GetHousehold(householdId)
                ' An empty reply is not parsed. The caller then gets the new, empty Household
                ' created above instead of an error.
                If xmlResponse.Length > 0 Then
                    Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator
                    bpdsTranslator.ReadXMLResponse(xmlResponse, result, errMsg, errDetail)

                    bpdsTranslator = Nothing
                End If
            Else
                Dim participantManager As New WIC.Participant.ParticipantManager

                'Offline mode
                result = participantManager.GetHousehold(householdId)

                participantManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Stores a household and returns the saved copy.
    ''' </summary>
    Public Function SaveHousehold(ByVal household As Household) As Household
        Dim result As New Household
        Dim xmlResponse As String

        Try
            If IsOnLine Then
                'Online mode
                Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator
                Dim xmlHousehold As String = String.Empty

                bpdsTranslator.toXML(household, xmlHousehold)
                xmlResponse = ServiceInstance.ParticipantServices.SaveHousehold(xmlHousehold)
                ' Unlike GetHousehold, which uses ReadXMLResponse, this reads the reply with
                ' fromXML straight into result.
                bpdsTranslator.fromXML(xmlResponse, result)

                bpdsTranslator = Nothing
            Else
                Dim participantManager As New WIC.Participant.ParticipantManager

                'Offline mode
                result = participantManager.SaveHousehold(household)

                participantManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Fetches the whole waiting list with no filter. An empty online reply yields the empty
    ''' WaitingListItems created above.
    ''' </summary>
    Public Function GetWaitingListItems() As WaitingListItems
        Dim waitingListItems As New WaitingListItems
        Dim xmlResponse As String
        Dim errMsg As String = String.Empty
        Dim errDetail As String = String.Empty

        Try
            If IsOnLine Then
                'Online mode
                xmlResponse = ServiceInstance.ParticipantServices.GetWaitingListItems()
                If xmlResponse.Length > 0 Then
                    Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator
                    bpdsTranslator.ReadXMLResponse(xmlResponse, waitingListItems, errMsg, errDetail)

                    bpdsTranslator = Nothing
                End If
            Else
                Dim participantManager As New WIC.Participant.ParticipantManager

                'Offline mode
                waitingListItems = participantManager.GetWaitingListItems()

                participantManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return waitingListItems
    End Function

    ''' <summary>
    ''' First of three SaveWaitingList overloads. This one sends a full WaitingList object and
    ''' returns the stored copy. The other two send key fields only and return nothing.
    ''' </summary>
    Public Function SaveWaitingList(ByVal waitingList As WaitingList) As WaitingList
        Dim xmlWaitingList As String = String.Empty
        Dim xmlResponse As String
        Dim responseWaitingList As New WaitingList
        Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator

        If IsOnLine Then
            Try
                bpdsTranslator.toXML(waitingList, xmlWaitingList)
                xmlResponse = ServiceInstance.ParticipantServices.SaveWaitingList(xmlWaitingList)
                bpdsTranslator.fromXML(xmlResponse, responseWaitingList)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                responseWaitingList = participantManager.SaveWaitingList(waitingList)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return responseWaitingList
    End Function

    ''' <summary>
    ''' Updates the follow-up flags of one waiting-list entry, addressed by stateWicId together with
    ''' addedDate. All values are plain types, so neither mode needs an XML step.
    ''' </summary>
    Public Sub SaveWaitingList(ByVal stateWicId As String, ByVal addedDate As Date, ByVal hasLettersSent As Boolean, ByVal hasCallPlaced As Boolean, ByVal isActivationNoticeQueued As Boolean)
        If IsOnLine Then
            Try
                ServiceInstance.ParticipantServices.SaveWaitingList(stateWicId, addedDate, hasLettersSent, hasCallPlaced, isActivationNoticeQueued)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                participantManager.SaveWaitingList(stateWicId, addedDate, hasLettersSent, hasCallPlaced, isActivationNoticeQueued)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Overload taking a removal reason instead of flags. It is told apart from the flag overload
    ''' by its parameter list, and it addresses the entry by the same stateWicId and addedDate pair.
    ''' </summary>
    Public Sub SaveWaitingList(ByVal stateWicId As String, ByVal addedDate As Date, ByVal reasonRemoved As String)
        If IsOnLine Then
            Try
                ServiceInstance.ParticipantServices.SaveWaitingList(stateWicId, addedDate, reasonRemoved)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                participantManager.SaveWaitingList(stateWicId, addedDate, reasonRemoved)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Deletes the waiting-list entry keyed by stateWicId and addedDate. isActivationNoticeQueued
    ''' is passed along with the delete to the service or manager, which decides how to use it.
    ''' </summary>
    Public Sub DeleteWaitingList(ByVal stateWicId As String, ByVal addedDate As Date, ByVal isActivationNoticeQueued As Boolean)
        If IsOnLine Then
            Try
                ServiceInstance.ParticipantServices.DeleteWaitingList(stateWicId, addedDate, isActivationNoticeQueued)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                participantManager.DeleteWaitingList(stateWicId, addedDate, isActivationNoticeQueued)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Lists activation entries for one state WIC ID. An empty online reply leaves the returned
    ''' collection empty.
    ''' </summary>
    Public Function GetWaitingListActivationListItems(ByVal stateWicId As String) As WaitingListActivationListItems
        Dim waitingListActivationListItems As New WaitingListActivationListItems
        Dim xmlResponse As String
        Dim errMsg As String = String.Empty
        Dim errDetail As String = String.Empty

        Try
            If IsOnLine Then
                'Online mode
                xmlResponse = ServiceInstance.ParticipantServices.GetWaitingListActivationListItems(stateWicId)
                If xmlResponse.Length > 0 Then
                    Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator
                    bpdsTranslator.ReadXMLResponse(xmlResponse, waitingListActivationListItems, errMsg, errDetail)

                    bpdsTranslator = Nothing
                End If
            Else
                Dim participantManager As New WIC.Participant.ParticipantManager

                'Offline mode
                waitingListActivationListItems = participantManager.GetWaitingListActivationListItems(stateWicId)

                participantManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return waitingListActivationListItems
    End Function

    ''' <summary>
    ''' Asks for the lowest unserved priority as of benefitsEligibleDate. The value is a plain
    ''' string in both modes, so there is no XML step, and it is returned exactly as produced.
    ''' </summary>
    Public Function GetLowestUnservedPriority(ByVal benefitsEligibleDate As Date) As String
        Dim lowestUnservedPriority As String

        Try
            If IsOnLine Then
                'Online mode
                lowestUnservedPriority = ServiceInstance.ParticipantServices.GetLowestUnservedPriority(benefitsEligibleDate)
            Else
                Dim participantManager As New WIC.Participant.ParticipantManager

                'Offline mode
                lowestUnservedPriority = participantManager.GetLowestUnservedPriority(benefitsEligibleDate)

                participantManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return lowestUnservedPriority
    End Function

    ''' <summary>
    ''' Saves a child record after applying breastfeeding changes. HandleBfInfoChanges runs first in
    ''' both modes, then the class field mSuspendBfHistoryEntries is set to True. This method never
    ''' resets the flag, so it stays True on this agent after the call. If HandleBfInfoChanges
    ''' throws, the flag is left unchanged and nothing is saved.
    ''' </summary>
    Public Function SaveChild(ByVal child As Child) As Child
        Dim responseChild As New Child
        Dim xmlChild As String = String.Empty
        Dim xmlResponse As String
        Dim bpdsTranslator As DRALENIA.BPDS.DataAccess.Translator

        Try
            HandleBfInfoChanges(child)

            mSuspendBfHistoryEntries = True
        Catch ex As Exception
            Throw ex
        End Try

        If IsOnLine Then
            Try
                bpdsTranslator = New DRALENIA.BPDS.DataAccess.Translator

                bpdsTranslator.toXML(child, xmlChild)
                xmlResponse = ServiceInstance.ParticipantServices.SaveChild(xmlChild)
                ' Online, the reply is read back into the same child instance the caller passed,
                ' so the caller's object is updated in place. Offline, child is replaced by the
                ' manager's result. Either way, child is what is returned.
                bpdsTranslator.fromXML(xmlResponse, child)
                bpdsTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                child = participantManager.SaveChild(child)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return child
    End Function

    ''' <summary>
    ''' Although it reads data, this sends the whole DietIntakeContact as the query: serialized to
    ''' XML online, passed as is offline. The matching contact comes back as a new object.
    ''' </summary>
    Public Function GetDietIntakeContact(ByVal dietIntakeContact As DietIntakeContact) As DietIntakeContact
        Dim responseDietIntakeContact As New DietIntakeContact
        Dim xmlIntakeContact As String = String.Empty
        Dim xmlResponse As String
        Dim bpdsTranslator As DRALENIA.BPDS.DataAccess.Translator

        If IsOnLine Then
            Try

                bpdsTranslator = New DRALENIA.BPDS.DataAccess.Translator

                bpdsTranslator.toXML(dietIntakeContact, xmlIntakeContact)
                xmlResponse = ServiceInstance.ParticipantServices.GetDietIntakeContact(xmlIntakeContact)
                bpdsTranslator.fromXML(xmlResponse, responseDietIntakeContact)
                bpdsTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                responseDietIntakeContact = participantManager.GetDietIntakeContact(dietIntakeContact)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return responseDietIntakeContact
    End Function

    ''' <summary>
    ''' Returns the household ID change history for one participant. The reply is read with fromXML,
    ''' and the translator is created outside the Try.
    ''' </summary>
    Public Function GetHouseholdIdChanges(ByVal stateWicId As String) As HouseholdIdChanges
        Dim houseHoldIdChanges As New HouseholdIdChanges
        Dim xmlResponse As String
        Dim bpdsTranslator As DRALENIA.BPDS.DataAccess.Translator

        If IsOnLine Then
            bpdsTranslator = New DRALENIA.BPDS.DataAccess.Translator
            Try
                xmlResponse = ServiceInstance.ParticipantServices.GetHouseholdIdChanges(stateWicId)
                bpdsTranslator.fromXML(xmlResponse, houseHoldIdChanges)
                bpdsTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                houseHoldIdChanges = participantManager.GetHouseholdIdChanges(stateWicId)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return houseHoldIdChanges
    End Function

    ''' <summary>
    ''' Looks up households that already exist for the given household ID and address text. Both
    ''' values are passed through unchanged, so matching rules are decided by the service or
    ''' manager.
    ''' </summary>
    Public Function GetExistingHouseholds(ByVal householdId As String, ByVal address As String) As Households
        Dim households As New Households
        Dim xmlResponse As String
        Dim bpdsTranslator As DRALENIA.BPDS.DataAccess.Translator

        If IsOnLine Then
            bpdsTranslator = New DRALENIA.BPDS.DataAccess.Translator
            Try
                xmlResponse = ServiceInstance.ParticipantServices.GetExistingHouseholds(householdId, address)
                bpdsTranslator.fromXML(xmlResponse, households)
                bpdsTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                households = participantManager.GetExistingHouseholds(householdId, address)

                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return households
    End Function

    ''' <summary>
    ''' Lists termination notices for a date range and certification. The dates stay strings and are
    ''' passed through without CDate, so the service or manager interprets their format.
    ''' </summary>
    Public Function GetTerminationNoticeListItems(ByVal fromDate As String, ByVal toDate As String, ByVal certificationId As String) As TerminationNoticeListItems
        Dim terminationNoticeListItems As New TerminationNoticeListItems
        Dim xmlResponse As String
        Dim bpdsTranslator As DRALENIA.BPDS.DataAccess.Translator

        If IsOnLine Then
            bpdsTranslator = New DRALENIA.BPDS.DataAccess.Translator
            Try
                xmlResponse = ServiceInstance.ParticipantServices.GetTerminationNoticeListItems(fromDate, toDate, certificationId)
                bpdsTranslator.fromXML(xmlResponse, terminationNoticeListItems)
                bpdsTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                terminationNoticeListItems = participantManager.GetTerminationNoticeListItems(fromDate, toDate, certificationId)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return terminationNoticeListItems
    End Function

    ''' <summary>
    ''' Records a household change for the participant identified by stateWicId, with reasonCode,
    ''' and returns the resulting household.
    ''' </summary>
    Public Function SaveHouseholdChange(ByVal stateWicId As String, ByVal household As Household, ByVal reasonCode As String) As Household
        Dim xmlNavigationLog As String = String.Empty
        Dim xmlResponse As String
        Dim errMsg As String = String.Empty
        Dim errDetail As String = String.Empty
        Dim responseHousehold As New Household
        Dim bpdsTranslator As DRALENIA.BPDS.DataAccess.Translator

        If IsOnLine Then
            bpdsTranslator = New DRALENIA.BPDS.DataAccess.Translator
            Try
                ' xmlNavigationLog receives the household's XML, and that string is what the
                ' service receives as the household.
                bpdsTranslator.toXML(household, xmlNavigationLog)
                xmlResponse = ServiceInstance.ParticipantServices.SaveHouseholdChange(stateWicId, xmlNavigationLog, reasonCode)
                bpdsTranslator.ReadXMLResponse(xmlResponse, responseHousehold, errMsg, errDetail)
                bpdsTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                responseHousehold = participantManager.SaveHouseholdChange(stateWicId, household, reasonCode)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return responseHousehold

    End Function

    ''' <summary>
    ''' Saves a batch of signature items in one call. Online, the whole collection is serialized as
    ''' one XML document, and the saved collection is read back from the reply.
    ''' </summary>
    Public Function SaveSignatureListItems(ByVal signatureListItems As SignatureListItems) As SignatureListItems
        Dim xml As String = String.Empty
        Dim xmlResponse As String
        Dim responseSignatureListItems As New SignatureListItems
        Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator
        Dim errMsg As String = String.Empty
        Dim errDetail As String = String.Empty

        If IsOnLine Then
            Try
                bpdsTranslator.toXML(signatureListItems, xml)
                xmlResponse = ServiceInstance.ParticipantServices.SaveSignatureListItems(xml)
                bpdsTranslator.ReadXMLResponse(xmlResponse, responseSignatureListItems, errMsg, errDetail)
                bpdsTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                responseSignatureListItems = participantManager.SaveSignatureListItems(signatureListItems)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return responseSignatureListItems
    End Function

    ''' <summary>
    ''' Lists infants linked to a postpartum record. The two state WIC IDs are optional and are
    ''' forwarded exactly as given; how they narrow the result is decided by the service or manager.
    ''' </summary>
    Public Function GetPostpartumInfants(ByVal postpartumId As Integer, Optional ByVal momsStateWICID As String = "", Optional ByVal kidsStateWICID As String = "") As PostPartumInfants
        Dim participants As New PostPartumInfants
        Dim xmlResponse As String
        Dim errMsg As String = String.Empty
        Dim errDetail As String = String.Empty

        Try
            If IsOnLine Then
                'Online mode
                xmlResponse = ServiceInstance.ParticipantServices.GetPostpartumInfants(postpartumId, momsStateWICID, kidsStateWICID)
                ' An empty reply skips parsing and returns the empty PostPartumInfants created
                ' above.
                If xmlResponse.Length > 0 Then
                    Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator
                    bpdsTranslator.ReadXMLResponse(xmlResponse, participants, errMsg, errDetail)

                    bpdsTranslator = Nothing
                End If
            Else
                Dim participantManager As New WIC.Participant.ParticipantManager

                'Offline mode
                participants = participantManager.GetPostpartumInfants(postpartumId, momsStateWICID, kidsStateWICID)

                participantManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return participants
    End Function

    ''' <summary>
    ''' Returns the highest priority code allowed for a WIC status code, as a plain string in both
    ''' modes.
    ''' </summary>
    Public Function GetMaximumPriorityCode(ByVal wicStatusCode As String) As String
        Dim maximumPriorityCode As String

        Try
            If IsOnLine Then
                'Online mode
                maximumPriorityCode = ServiceInstance.ParticipantServices.GetMaximumPriorityCode(wicStatusCode)
            Else
                Dim participantManager As New WIC.Participant.ParticipantManager

                'Offline mode
                maximumPriorityCode = participantManager.GetMaximumPriorityCode(wicStatusCode)

                participantManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return maximumPriorityCode
    End Function

    ''' <summary>
    ''' Certification notices for one state WIC ID. The reply is parsed with ReadXMLResponse only
    ''' when it is not empty.
    ''' </summary>
    Public Function GetCertificationNoticeItems(ByVal stateWicId As String) As CertificationNoticeListItems
        Dim certificationNoticeListItems As New CertificationNoticeListItems
        Dim xmlResponse As String
        Dim errMsg As String = String.Empty
        Dim errDetail As String = String.Empty

        Try
            If IsOnLine Then
                'Online mode
                xmlResponse = ServiceInstance.ParticipantServices.GetCertificationNoticeItems(stateWicId)
                If xmlResponse.Length > 0 Then
                    Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator
                    bpdsTranslator.ReadXMLResponse(xmlResponse, certificationNoticeListItems, errMsg, errDetail)

                    bpdsTranslator = Nothing
                End If
            Else
                Dim participantManager As New WIC.Participant.ParticipantManager

                'Offline mode
                certificationNoticeListItems = participantManager.GetCertificationNoticeItems(stateWicId)

                participantManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return certificationNoticeListItems
    End Function

    ''' <summary>
    ''' Same pattern as GetCertificationNoticeItems, but for ineligibility notices. An empty online
    ''' reply gives an empty IneligibilityNotices.
    ''' </summary>
    Public Function GetIneligibilityNotices(ByVal stateWicId As String) As IneligibilityNotices
        Dim ineligibilityNotices As New IneligibilityNotices
        Dim xmlResponse As String
        Dim errMsg As String = String.Empty
        Dim errDetail As String = String.Empty

        Try
            If IsOnLine Then
                'Online mode
                xmlResponse = ServiceInstance.ParticipantServices.GetIneligibilityNotices(stateWicId)
                If xmlResponse.Length > 0 Then
                    Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator
                    bpdsTranslator.ReadXMLResponse(xmlResponse, ineligibilityNotices, errMsg, errDetail)

                    bpdsTranslator = Nothing
                End If
            Else
                Dim participantManager As New WIC.Participant.ParticipantManager

                'Offline mode
                ineligibilityNotices = participantManager.GetIneligibilityNotices(stateWicId)

                participantManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return ineligibilityNotices
    End Function

    ''' <summary>
    ''' Deletes a postpartum infant link identified by the whole PostPartumInfant object. Online,
    ''' the object is serialized and no reply is read, so completing without an exception is the
    ''' only sign of success.
    ''' </summary>
    Public Sub DeletePostpartumInfant(ByVal postPartumInfant As PostPartumInfant)
        If IsOnLine Then
            Try
                Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator
                Dim xmlPostPartumInfant As String = String.Empty

                bpdsTranslator.toXML(postPartumInfant, xmlPostPartumInfant)
                ServiceInstance.ParticipantServices.DeletePostpartumInfant(xmlPostPartumInfant)

                bpdsTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                participantManager.DeletePostpartumInfant(postPartumInfant)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saves a postpartum infant together with its breastfeeding stop reasons. The stop reasons are
    ''' optional. When postpartumInfantBfStopReasons is Nothing, the online path sends an empty
    ''' string instead of serializing, while the offline path passes Nothing straight to the
    ''' manager.
    ''' </summary>
    Public Sub SavePostPartumInfant(ByVal postPartumInfant As PostPartumInfant, ByVal postpartumInfantBfStopReasons As PostpartumInfantBfStopReasons)
        If IsOnLine Then
            Try
                Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator
                Dim xmlPPI As String = String.Empty

                Dim xmlBfStopReasons As String = ""
                Dim participantManager As New WIC.Participant.ParticipantManager
                bpdsTranslator.toXML(postPartumInfant, xmlPPI)
                If Not postpartumInfantBfStopReasons Is Nothing Then
                    bpdsTranslator.toXML(postpartumInfantBfStopReasons, xmlBfStopReasons)
                End If

                ServiceInstance.ParticipantServices.SavePostPartumInfant(xmlPPI, xmlBfStopReasons)

                bpdsTranslator = Nothing
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantManager As New WIC.Participant.ParticipantManager
                participantManager.SavePostPartumInfant(postPartumInfant, postpartumInfantBfStopReasons)
                participantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Lists ineligible members for an agency and its clinics between fromDate and toDate.
    ''' clinicIds is a single string passed through unchanged, so its format is defined by the
    ''' service or manager.
    ''' </summary>
    Public Function GetIneligibleMembers(ByVal agencyId As String, ByVal clinicIds As String, ByVal fromDate As Date, ByVal toDate As Date) As IneligibleMemberListItems
        Dim participants As New IneligibleMemberListItems
        Dim xmlResponse As String
        Dim errMsg As String = String.Empty
        Dim errDetail As String = String.Empty

        Try
            If IsOnLine Then
                'Online mode
                xmlResponse = ServiceInstance.ParticipantServices.GetIneligibleMembers(agencyId, clinicIds, fromDate, toDate)
                If xmlResponse.Length > 0 Then
                    Dim bpdsTranslator As New DRALENIA.BPDS.DataAccess.Translator
                    bpdsTranslator.ReadXMLResponse(xmlResponse, participants, errMsg, errDetail)

                    bpdsTranslator = Nothing
                End If
            Else
                Dim participantManager As New WIC.Participant.ParticipantManager

                'Offline mode
                participants = participantManager.GetIneligibleMembers(agencyId, clinicIds, fromDate, toDate)

                participantManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return participants
    End Function

End Class
