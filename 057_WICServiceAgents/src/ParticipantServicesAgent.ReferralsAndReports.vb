' Serves participant reports, referral lookups and risk-factor and investigation saves through one
' pattern repeated in every method. When the agent's IsOnLine flag is true, the arguments go to
' the matching remote ParticipantServices operation, whose XML string reply a Translator reads
' into a result object built at the top of the method. When the flag is false, the same arguments
' go to a new local ParticipantManager, and its returned object replaces the one built at the top.
' Any exception from either path is rethrown to the caller. No state is kept between calls apart
' from the agent's online flag and its service instance.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Participant
Imports WIC.Security
Imports WIC.Utilities

''' <summary>
''' Service agent for Participant Services
''' </summary>
Partial Public Class ParticipantServicesAgent
    Inherits ServiceAgentBase

#Region "Member Data"

#End Region

#Region "Properties"

#End Region

#Region "Methods"

#Region "Public"

    ' *****************************************************************************
    ' Gets a list of high risk participants for a agency or clinic
    '
    ' *****************************************************************************
    Public Function GetHighRiskParticipants(ByVal agencyId As String, _
                                            ByVal clinicIds As String, _
                                            ByVal SelectedMonth As Integer, _
                                            ByVal SelectedYear As Integer, _
                                            ByVal rBy As WIC.Common.StateOfficeReportEnum) As _
                                            ParticipantHighRiskListItems

        ' strErrorMsg and strStackTrace are set to empty just before the remote call and then
        ' handed to ReadXMLResponse together with the result collection.
        Dim strResponse As String
        Dim strErrorMsg As String
        Dim strStackTrace As String
        Dim objTranslator As Translator
        ' Built before branching because ReadXMLResponse fills an existing object instead of
        ' returning one. It is also what the caller gets when the remote reply is empty.
        Dim items As New ParticipantHighRiskListItems
        Dim partManager As ParticipantManager
        Try
            ' IsOnLine chooses the data source. True sends the request to the remote participant
            ' service. False answers it from the local ParticipantManager with the same five
            ' arguments in the same order.
            If (Me.IsOnLine) Then
                strErrorMsg = String.Empty
                strStackTrace = String.Empty
                ' The remote operation is named GetHighRiskPartcipants and must be called by that
                ' exact name. agencyId, clinicIds (one string here, not an array), the month and
                ' year integers and rBy are all passed through unchanged.
                strResponse = ServiceInstance.ParticipantServices.GetHighRiskPartcipants(agencyId, clinicIds, SelectedMonth, SelectedYear, rBy)
                ' Only a non-empty reply is parsed. For example, a reply of "" has Length 0, so
                ' the translator is skipped and the collection built above is returned unfilled.
                If strResponse.Length > 0 Then
                    objTranslator = New Translator()
                    ' Fills items in place from the XML reply. This is why items had to exist
                    ' before this call.
                    objTranslator.ReadXMLResponse(strResponse, items, strStackTrace, strErrorMsg)
                    objTranslator = Nothing
                End If
            Else
                partManager = New ParticipantManager()
                ' Offline, the manager's returned collection takes the place of the one built
                ' above, so that earlier object is simply dropped.
                items = partManager.GetHighRiskParticipants(agencyId, clinicIds, SelectedMonth, SelectedYear, rBy)
                partManager = Nothing
            End If
        Catch ex As Exception
            ' Failures from the remote call, the translator or the manager all reach the caller
            ' here. Nothing is logged and no fallback result is returned.
            Throw ex
        End Try

        ' The result is one of three things: the translated remote reply, the manager's
        ' collection, or the unfilled collection when the remote reply was empty.
        Return items

    End Function

    ''' <summary>
    ''' Uses the same five filters and the same online/offline routing as GetHighRiskParticipants.
    ''' It calls the summary operation on both sources and fills a ParticipantsHighRiskSummaryItems
    ''' collection.
    ''' </summary>
    Public Function GetHighRiskParticipantsSummary(ByVal agencyId As String, _
                                                   ByVal clinicIds As String, _
                                                   ByVal SelectedMonth As Integer, _
                                                   ByVal SelectedYear As Integer, _
                                                   ByVal rBy As WIC.Common.StateOfficeReportEnum) As _
                                                   ParticipantsHighRiskSummaryItems

        Dim strResponse As String
        Dim strErrorMsg As String
        Dim strStackTrace As String
        Dim objTranslator As Translator
        ' Built up front so the caller gets a non-null summary collection even when the remote
        ' reply has zero length.
        Dim items As New ParticipantsHighRiskSummaryItems
        Dim partManager As ParticipantManager
        Try
            If (Me.IsOnLine) Then
                strErrorMsg = String.Empty
                strStackTrace = String.Empty
                ' Calls the remote GetHighRiskPartcipantsSummary operation by that exact name and
                ' passes the filters straight through.
                strResponse = ServiceInstance.ParticipantServices.GetHighRiskPartcipantsSummary(agencyId, clinicIds, SelectedMonth, SelectedYear, rBy)
                ' If the reply is empty, parsing is skipped and the newly constructed summary
                ' collection is returned as is.
                If strResponse.Length > 0 Then
                    objTranslator = New Translator()
                    objTranslator.ReadXMLResponse(strResponse, items, strStackTrace, strErrorMsg)
                    objTranslator = Nothing
                End If
            Else
                partManager = New ParticipantManager()
                ' Offline, the manager receives the same arguments, and its result replaces the
                ' collection built above.
                items = partManager.GetHighRiskParticipantsSummary(agencyId, clinicIds, SelectedMonth, SelectedYear, rBy)
                partManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

    ''' <summary>
    ''' Gets the WIC referrals used in the Referring Agency Report (#5315)
    ''' </summary>
    ''' <param name="agencyId">User's current agency</param>
    ''' <param name="clinicIds">User's accessible clinics</param>
    ''' <param name="startDate">Start of reporting period</param>
    Public Function GetWicReferrals(ByVal agencyId As String, _
                                    ByVal clinicIds As String, _
                                    ByVal startDate As Date, _
                                    ByVal endDate As Date) As WicReferralListItems

        ' Built before branching because the online path fills it in place. The offline path
        ' replaces it with the manager's collection.
        Dim items As New WicReferralListItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                ' err and stackTrace exist only in the online branch, because only the translator
                ' takes them. The offline manager call has no such arguments.
                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' Passes the two dates exactly as given. This method does not check that startDate
                ' is not later than endDate.
                Dim response As String = ServiceInstance.ParticipantServices().GetWicReferrals(agencyId, _
                                                                                               clinicIds, _
                                                                                               startDate, _
                                                                                               endDate)
                ' An empty reply leaves items unfilled, so an empty remote answer and an empty
                ' result look the same to the caller.
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' The offline source takes the same four arguments as the remote call.
                items = manager.GetWicReferrals(agencyId, clinicIds, startDate, endDate)
                manager = Nothing
            End If ' end of onLine/offLine (local cache) processing
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

    ''' <summary>
    ''' Takes the same agency, clinic and date-range inputs as GetWicReferrals and routes them the
    ''' same way. It returns its rows in a ReferringAgencyListItems collection.
    ''' </summary>
    Public Function GetReferringAgencies(ByVal agencyId As String, _
                                         ByVal clinicIds As String, _
                                         ByVal startDate As Date, _
                                         ByVal endDate As Date) As ReferringAgencyListItems

        Dim items As New ReferringAgencyListItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' Calls the remote GetReferringAgencies operation with the four arguments in the
                ' same order as the offline call below.
                Dim response As String = ServiceInstance.ParticipantServices().GetReferringAgencies(agencyId, _
                                                                                                    clinicIds, _
                                                                                                    startDate, _
                                                                                                    endDate)
                ' A zero-length reply is not parsed, and the empty-constructed collection is
                ' returned.
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' The manager's collection becomes the return value. The object built at the top
                ' is dropped.
                items = manager.GetReferringAgencies(agencyId, clinicIds, startDate, endDate)
                manager = Nothing
            End If ' end of onLine/offLine (local cache) processing
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

    ''' <summary>
    ''' countys is a single string. It is forwarded as is to the remote call and to the manager, and
    ''' this method neither splits nor checks it.
    ''' </summary>
    Public Function GetParticipantInsurances(ByVal agencyId As String, ByVal clinicIds As String, ByVal countys As String) As ParticipantInsuranceListItems

        Dim items As New ParticipantInsuranceListItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' agencyId, clinicIds and countys go to the remote GetParticipantInsurances
                ' operation unchanged.
                Dim response As String = ServiceInstance.ParticipantServices().GetParticipantInsurances(agencyId, clinicIds, countys)

                ' Parsing happens only when the reply has content. Otherwise the caller receives
                ' the collection built above.
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the three filters go to the local manager in the same order.
                items = manager.GetParticipantInsurances(agencyId, clinicIds, countys)
                manager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

    ''' <summary>
    ''' Filters by a state string and a county string only, with no agency or clinic. Both values go
    ''' to whichever source is active.
    ''' </summary>
    Public Function GetEnrollees(ByVal state As String, ByVal countys As String) As EnrolleesListItems
        Dim items As New EnrolleesListItems
        Try
            If (Me.IsOnLine) Then
                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty
                ' The remote GetEnrollees reply is an XML string that the translator reads into
                ' items.
                Dim response As String = ServiceInstance.ParticipantServices().GetEnrollees(state, countys)

                ' An empty reply skips the translator and leaves items as it was constructed.
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the manager's collection replaces the one built at the top of the
                ' method.
                items = manager.GetEnrollees(state, countys)
                manager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return items
    End Function

    ''' <summary>
    ''' Saves a participant's risk factors and returns the participant object produced by the save,
    ''' not the object that was passed in.
    ''' </summary>
    Public Function SaveRiskFactors(ByVal Participant As WIC.Participant.Participant) As WIC.Participant.Participant

        ' sXML starts empty and receives the serialized participant from toXML. It is the only
        ' payload sent to the remote save.
        Dim sXML As String = String.Empty
        ' Holds the result. Online, ReadXMLResponse fills it from the reply. Offline, it is
        ' replaced by the participant the manager returns.
        Dim objParticipant As New WIC.Participant.Participant
        Dim sErrorMessage As String = String.Empty
        Dim sStackTrace As String = String.Empty
        Dim sResponseXml As String
        Try
            If Me.IsOnLine Then
                ' StartFunction and EndFunction bracket the remote round trip. EndFunction runs
                ' after ReadXMLResponse, so it receives whatever message sErrorMessage holds once
                ' the reply has been read.
                StartFunction()
                Dim objTranslator As New Translator
                ' Serializes the incoming participant into sXML before the remote call, because
                ' the service takes XML rather than the object.
                objTranslator.toXML(Participant, sXML)

                ' Unlike the read methods, this reply is passed to ReadXMLResponse with no length
                ' check.
                sResponseXml = ServiceInstance.ParticipantServices.SaveRiskFactors(sXML)
                objTranslator.ReadXMLResponse(sResponseXml, objParticipant, sStackTrace, sErrorMessage)
                objTranslator = Nothing
                EndFunction(sErrorMessage)
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the participant object itself is handed to the local manager, so no
                ' serialization is needed.
                objParticipant = manager.SaveRiskFactors(Participant)
                manager = Nothing
            End If
        Catch ex As Exception
            ' If the remote call or the translator throws, control comes here straight away, so
            ' EndFunction is not called before the exception is rethrown.
            Throw ex

        End Try
        ' Participant is passed ByVal, so this clears only the local reference. The caller's
        ' object is not affected.
        Participant = Nothing

        ' The caller must use this returned participant; online it was built from the service
        ' reply.
        Return objParticipant
    End Function

#Region "Registration ParticipantAddEdit.aspx"
    ''' <summary>
    ''' Takes no filters. Both sources are asked for the whole waiting-priority list.
    ''' </summary>
    Public Function GetWaitingPriorities() As WaitingPriorityListItems

        Dim items As New WaitingPriorityListItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' The remote GetWaitingPriorities operation takes no arguments and returns XML
                ' that the translator reads into items.
                Dim response As String = ServiceInstance.ParticipantServices().GetWaitingPriorities()
                ' A zero-length reply leaves the collection unfilled instead of returning Nothing.
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' The offline lookup is also argument-free, and its result replaces the collection
                ' built above.
                items = manager.GetWaitingPriorities()
                manager = Nothing
            End If ' end of onLine/offLine (local cache) processing
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

#End Region


#End Region

#Region "Protected"

#End Region

#Region "Private"

#End Region

#End Region


    ''' <summary>
    ''' Looks up members by a single household id, which is passed unchanged to the active source.
    ''' </summary>
    Public Function GetMemberListItems(ByVal householdId As String) As MemberListItems

        Dim items As New MemberListItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' Sends householdId to the remote GetMemberListItems operation and keeps the XML
                ' string reply.
                Dim response As String = ServiceInstance.ParticipantServices().GetMemberListItems(householdId)
                ' Only a non-empty reply is translated into items.
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the manager's member collection is returned in place of the one built
                ' at the top.
                items = manager.GetMemberListItems(householdId)
                manager = Nothing
            End If ' end of onLine/offLine (local cache) processing
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

    ''' <summary>
    ''' Takes an array of state WIC ids and forwards that same array to the remote call or the
    ''' manager. The array is not copied or checked for being empty here.
    ''' </summary>
    Public Function GetMemberAddress(ByVal stateWicIds As String()) As WIC.Participant.MemberAddressInfoListItems

        Dim items As New WIC.Participant.MemberAddressInfoListItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' The whole stateWicIds array goes to the remote GetMemberAddress operation in a
                ' single request.
                Dim response As String = ServiceInstance.ParticipantServices().GetMemberAddress(stateWicIds)
                ' An empty reply leaves the address collection as constructed.
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the same array reference goes to the local manager.
                items = manager.GetMemberAddress(stateWicIds)
                manager = Nothing
            End If ' end of onLine/offLine (local cache) processing
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

    ''' <summary>
    ''' Gets a list of Referral Programs by given agency and service site
    ''' </summary>
    ''' <param name="agencyId">Agency id</param>
    ''' <param name="serviceSiteId">Service site type id </param>
    Public Function GetReferralPrograms(ByVal agencyId As String, ByVal serviceSiteId As String) As ReferralItems

        ' Built before branching so the method returns a non-null ReferralItems object even when
        ' the remote reply is empty.
        Dim items As New ReferralItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' agencyId and serviceSiteId are passed to the remote GetReferralPrograms
                ' operation in that order.
                Dim response As String = ServiceInstance.ParticipantServices().GetReferralPrograms(agencyId, serviceSiteId)
                ' Parsing is skipped for a zero-length reply.
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the manager receives the same two ids, and its result replaces the
                ' collection built above.
                items = manager.GetReferralPrograms(agencyId, serviceSiteId)
                manager = Nothing
            End If ' end of onLine/offLine (local cache) processing
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

    ''' <summary>
    ''' gets list of Referral programs
    ''' </summary>
    ''' <param name="agencyId">Unique id for Agency</param>
    ''' <param name="serviceSiteId">Unique id for ServiceSite </param>
    ''' <returns>Collection of programs</returns>
    ''' <remarks>list populates agency, clinic and program dropdown controls</remarks>
    Public Function GetReferralItems(ByVal agencyId As String, ByVal serviceSiteId As String) As ReferralItems
        ' Takes the same two ids and returns the same ReferralItems type as GetReferralPrograms.
        ' The two methods differ only in which remote and local operation they call.
        Dim referralItems As New ReferralItems
        Try
            If (Me.IsOnLine) Then
                Dim errorMessage As String = String.Empty
                Dim stackTrace As String = String.Empty
                ' The remote GetReferralItems operation returns XML that is read into
                ' referralItems below.
                Dim responseXml As String = ServiceInstance.ParticipantServices().GetReferralItems(agencyId, serviceSiteId)
                ' When the reply has zero length, referralItems is returned as constructed.
                If (responseXml.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(responseXml, referralItems, stackTrace, errorMessage)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the manager's ReferralItems replaces the locally built one.
                referralItems = manager.GetReferralItems(agencyId, serviceSiteId)
                manager = Nothing
            End If

        Catch ex As Exception
            ' Errors from either source are rethrown here without any handling.
            Throw ex
        End Try
        Return referralItems
    End Function

    ''' <summary>
    ''' Gets a list of Clinics Referral details by given State Wic Id
    ''' </summary>
    ''' <param name="stateWicId">State Wic Id </param>
    Public Function GetReferralContacts(ByVal stateWicId As String) As ReferralContactListItems

        ' Keyed on one state WIC id. The collection is built first so the translator has an object
        ' to fill.
        Dim items As New ReferralContactListItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' stateWicId is forwarded unchanged to the remote GetReferralContacts operation.
                Dim response As String = ServiceInstance.ParticipantServices().GetReferralContacts(stateWicId)
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the same id is looked up through the local manager.
                items = manager.GetReferralContacts(stateWicId)
                manager = Nothing
            End If ' end of onLine/offLine (local cache) processing
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

    ''' <summary>
    ''' Get Other State programs for given StateWicId
    ''' </summary>
    ''' <param name="stateWicId">Unique wic id for participant</param>
    ''' <returns>Collection of Other programs oart of other state programs</returns>
    ''' <remarks>This method used for Other state programs under Referral tab 
    ''' of Participant Details page</remarks>
    Public Function GetOtherReferralContacts(ByVal stateWicId As String) As OtherProgramContacts

        ' Returns an OtherProgramContacts collection for one state WIC id and follows the same
        ' online/offline routing as GetReferralContacts.
        Dim items As New OtherProgramContacts
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' Calls the remote GetOtherReferralContacts operation, whose reply is read into
                ' items only if it is non-empty.
                Dim response As String = ServiceInstance.ParticipantServices().GetOtherReferralContacts(stateWicId)
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the manager's collection replaces the one built at the top of the
                ' method.
                items = manager.GetOtherReferralContacts(stateWicId)
                manager = Nothing
            End If ' end of onLine/offLine (local cache) processing
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

#Region "Investigation"

    ''' <summary>
    ''' Returns the investigation results stored for one state WIC id. The result is an
    ''' empty-constructed collection when the remote reply is empty.
    ''' </summary>
    Public Function GetInvestigationResults(ByVal stateWicId As String) As InvestigationResultListItems

        Dim items As New InvestigationResultListItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' stateWicId is passed to the remote GetInvestigationResults operation as is.
                Dim response As String = ServiceInstance.ParticipantServices().GetInvestigationResults(stateWicId)
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the same id goes to the local manager.
                items = manager.GetInvestigationResults(stateWicId)
                manager = Nothing
            End If ' end of onLine/offLine (local cache) processing
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function


    ''' <summary>
    ''' Sends two state WIC ids and an investigation code to be saved together, and returns the
    ''' resulting InvestigationResult.
    ''' </summary>
    Public Function SaveInvestigationCode(ByVal StateWicId1 As String, ByVal StateWicId2 As String, ByVal InvestigationCode As String) As InvestigationResult
        ' Built up front so that fromXML has an object to fill on the online path.
        Dim AssignedResult As New InvestigationResult()
        Try
            If (Me.IsOnLine) Then
                Dim objTranslator As New Translator()
                Dim response As String = ServiceInstance.ParticipantServices().SaveInvestigationCode(StateWicId1, StateWicId2, InvestigationCode)
                ' Uses fromXML rather than ReadXMLResponse, so there are no error or stack-trace
                ' arguments. The reply is converted without a length check.
                objTranslator.fromXML(response, AssignedResult)
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the manager performs the save with the same three arguments and returns
                ' the result object.
                AssignedResult = manager.SaveInvestigationCode(StateWicId1, StateWicId2, InvestigationCode)
                manager = Nothing
            End If

        Catch ex As Exception
            Throw ex
        End Try
        Return AssignedResult
    End Function


#End Region

#Region "Delayed Bloodwork Report"

    ''' <summary>
    ''' Clinic ids arrive here as a String array, unlike the high-risk methods, which take them as
    ''' one string.
    ''' </summary>
    Public Function GetDelayedBloodWorkListItems(ByVal selectedAgencyId As String, ByVal selectedClinicIds() As String) As BloodWorkListItems

        Dim items As New BloodWorkListItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' The agency id and the clinic-id array are passed to the remote
                ' GetDelayedBloodWorkListItems operation.
                Dim response As String = ServiceInstance.ParticipantServices().GetDelayedBloodWorkListItems(selectedAgencyId, selectedClinicIds)
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the same two arguments go to the local manager, and its collection is
                ' returned.
                items = manager.GetDelayedBloodWorkListItems(selectedAgencyId, selectedClinicIds)
                manager = Nothing
            End If ' end of onLine/offLine (local cache) processing
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

#End Region

#Region "Client Summary Services Report"
    ''' <summary>
    ''' Takes an agency id, a clinic-id array and a DateTime range. All four go unchanged to
    ''' whichever source is active.
    ''' </summary>
    Public Function GetClientSummaryByServiceType(ByVal selectedAgencyId As String, _
                                                  ByVal selectedClinicIds() As String, _
                                                  ByVal fromDate As DateTime, _
                                                  ByVal toDate As DateTime) As ClientSummaryListItems
        Dim items As New ClientSummaryListItems
        Try
            If (Me.IsOnLine) Then
                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty
                ' The remote GetClientSummaryByServiceType reply is read into items only when it
                ' has content.
                Dim response As String = ServiceInstance.ParticipantServices().GetClientSummaryByServiceType(selectedAgencyId, _
                                                                                                             selectedClinicIds, _
                                                                                                             fromDate, _
                                                                                                             toDate)

                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the arguments are passed in the same order as the remote call.
                items = manager.GetClientSummaryByServiceType(selectedAgencyId, _
                                                              selectedClinicIds, _
                                                              fromDate, _
                                                              toDate)
                manager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function
#End Region
#Region "Check Pickup List Report"
    ''' <summary>
    ''' The agency id comes last here, after the clinic ids and dates. The same order is used for
    ''' both the remote and the local call.
    ''' </summary>
    Public Function GetCheckPickupListItems(ByVal selectedClinicIds() As String, _
                                            ByVal fromDate As DateTime, _
                                            ByVal toDate As DateTime, _
                                            ByVal agencyid As String) As CheckPickupListItems
        Dim items As New CheckPickupListItems
        Try
            If (Me.IsOnLine) Then
                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty
                ' Sends clinic ids, the date range and agencyid to the remote
                ' GetCheckPickupListItems operation.
                Dim response As String = ServiceInstance.ParticipantServices().GetCheckPickupListItems(selectedClinicIds, _
                                                                                                       fromDate, _
                                                                                                       toDate, _
                                                                                                       agencyid)

                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the same four arguments go to the manager in the same order.
                items = manager.GetCheckPickupListItems(selectedClinicIds, _
                                                        fromDate, _
                                                        toDate, agencyid)
                manager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function
#End Region

#Region "Pending Termination Notice Report"
    ''' <summary>
    ''' agencyID is optional. When a caller omits it, its empty-string default is forwarded
    ''' unchanged to both sources.
    ''' </summary>
    Public Function GetPendingTerminationNoticeListItems(ByVal selectedClinicIds() As String, _
                                                         ByVal fromDate As DateTime, _
                                                         ByVal toDate As DateTime, _
                                                         Optional ByVal agencyID As String = "") As PendingTerminationNoticeListItems
        Dim items As New PendingTerminationNoticeListItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' Passes clinic ids, the date range and agencyID, default included, to the remote
                ' GetPendingTerminationNoticeListItems operation.
                Dim response As String = ServiceInstance.ParticipantServices().GetPendingTerminationNoticeListItems(selectedClinicIds, _
                                                                                                                    fromDate, _
                                                                                                                    toDate, agencyID)
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the manager receives the same four values.
                items = manager.GetPendingTerminationNoticeListItems(selectedClinicIds, fromDate, toDate, agencyID)
                manager = Nothing
            End If ' end of onLine/offLine (local cache) processing
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function


#End Region

#Region "Household Address Labels"

    ''' <summary>
    ''' This is a method used to Get Household Address List Items by selecting Wic Categories and Clinics.
    ''' This is used in one of the reports.
    ''' </summary>
    ''' <param name="selectedClinicIds">Array of Selected Clinic Ids</param>
    ''' <param name="selectedWicCategories">Array of Selected Wic Categories</param>
    Public Function GetHouseholdAddressLabels(ByVal selectedClinicIds() As String, _
                                              ByVal selectedWicCategories() As String) As WIC.Participant.HouseholdAddressLabels

        ' Filters by a clinic-id array and a WIC-category array. Neither array is checked or
        ' changed here.
        Dim items As New WIC.Participant.HouseholdAddressLabels
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' Both arrays are sent to the remote GetHouseholdAddressLabels operation in a
                ' single request.
                Dim response As String = ServiceInstance.ParticipantServices().GetHouseholdAddressLabels(selectedClinicIds, selectedWicCategories)
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the manager's HouseholdAddressLabels result replaces the object built
                ' above.
                items = manager.GetHouseholdAddressLabels(selectedClinicIds, selectedWicCategories)
                manager = Nothing
            End If ' end of onLine/offLine (local cache) processing
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

#End Region

#Region "Non Participation Remainder Notice Report Methods#5208"

    ''' <summary>
    ''' This function retrieves the list for Non Participation Remainder Notice Report based on a clinic between particular dates(#5208)
    ''' </summary>
    Public Function GetNonParticipationRemainderNoticeListItems(ByVal selectedClinicIds() As String, ByVal fromDate As DateTime, ByVal toDate As DateTime, ByVal AgencyID As String) As NonParticipationRemainderNoticeListItems
        ' Built before branching so that an empty remote reply still yields a non-null collection.
        Dim items As New NonParticipationRemainderNoticeListItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' Clinic ids, the date range and AgencyID go to the remote
                ' GetNonParticipationRemainderNoticeListItems operation.
                Dim response As String = ServiceInstance.ParticipantServices().GetNonParticipationRemainderNoticeListItems(selectedClinicIds, fromDate, toDate, AgencyID)

                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                ' Written without parentheses, but in VB this is the same parameterless
                ' constructor call used elsewhere.
                Dim manager As New ParticipantManager
                items = manager.GetNonParticipationRemainderNoticeListItems(selectedClinicIds, fromDate, toDate, AgencyID)
                manager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

#End Region

#Region "Pending Certification List Report (#5209)"

    ''' <summary>
    ''' Retrieves data for the Pending Certification Report
    ''' </summary>
    ''' <param name="selectedClinicIds">An array specifying the clinics to include in the report</param>
    ''' <param name="agencyId">The user's current agency</param>
    Public Function GetPendingCertificationListItems(ByVal selectedClinicIds() As String, ByVal agencyId As String) As PendingCertificationListItems

        ' Takes a clinic-id array and the agency id. The result collection is built first so the
        ' translator can fill it.
        Dim items As New PendingCertificationListItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' Calls the remote GetPendingCertificationListItems operation with the clinic
                ' array followed by agencyId.
                Dim response As String = ServiceInstance.ParticipantServices().GetPendingCertificationListItems(selectedClinicIds, agencyId)
                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager()
                ' Offline, the same two arguments go to the manager in the same order.
                items = manager.GetPendingCertificationListItems(selectedClinicIds, agencyId)
                manager = Nothing
            End If ' end of onLine/offLine (local cache) processing
        Catch ex As Exception
            Throw ex
        End Try

        Return items

    End Function

#End Region


    ''' <summary>
    ''' This function retrieves the items for Certification Ineligibility Notice
    ''' </summary>
    Public Function GetCertificationIneligibiliyNotices(ByVal selectedClinicIds As String(), ByVal fromDate As Date, ByVal toDate As Date, ByVal stateWicId As String) As CertificationIneligibilityNoticeListItems
        ' Combines a clinic-id array, a date range and a state WIC id, and forwards them together
        ' to the active source.
        Dim items As New CertificationIneligibilityNoticeListItems
        Try
            ' Make sure we are enabling online/offline mode
            If (Me.IsOnLine) Then

                Dim err As String
                Dim stackTrace As String
                err = String.Empty
                stackTrace = String.Empty

                ' The remote operation is named GetCertificationIneligibiliyNotices and must be
                ' called by that exact name.
                Dim response As String = ServiceInstance.ParticipantServices().GetCertificationIneligibiliyNotices(selectedClinicIds, fromDate, toDate, stateWicId)

                If (response.Length > 0) Then
                    Dim translator As New Translator()
                    translator.ReadXMLResponse(response, items, stackTrace, err)
                    translator = Nothing
                End If
            Else
                Dim manager As New ParticipantManager
                ' Offline, the manager method of the same name receives the same four values.
                items = manager.GetCertificationIneligibiliyNotices(selectedClinicIds, fromDate, toDate, stateWicId)
                manager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        ' Returns the translated reply, the manager's collection, or the unfilled collection when
        ' the remote reply was empty.
        Return items
    End Function
End Class
