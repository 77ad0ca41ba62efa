' Routes waiting-list, survey caption and code, and batch-issuance operations either to the remote
' ParticipantServices proxy or to a new local ParticipantManager, choosing by IsOnLine at the
' start of each call. On the online path, objects are serialized to XML with the Translator or
' ObjectTranslator before sending, and XML responses are read back into typed collections or
' checked for a returned error. The offline path passes the same arguments or objects straight to
' the manager, with no XML step. The only state the methods share is IsOnLine and ServiceInstance
' from the base class.
Imports WIC.Participant
Imports WIC.Common

Partial Public Class ParticipantServicesAgent
    Inherits ServiceAgentBase

#Region "Waiting List"
    Public Function GetPriorityWICStatusReferences(ByVal WLEligibilityProfileID As Integer) As DataSet
        ' Starts as an empty DataSet but is replaced on both paths, because the service and the
        ' manager each return their own DataSet.
        Dim returnValue As New DataSet
        Dim _Manager As ParticipantManager

        Try
            If IsOnLine Then
                returnValue = ServiceInstance.ParticipantServices.GetPriorityWICStatusReferences(WLEligibilityProfileID)
            Else
                _Manager = New ParticipantManager
                returnValue = _Manager.GetPriorityWICStatusReferences(WLEligibilityProfileID)
                _Manager = Nothing
            End If
        Catch ex As Exception
            ' Any failure from the service or the manager reaches the caller, so callers must
            ' handle the exception; no empty DataSet is returned on error.
            Throw ex
        End Try
        Return returnValue
    End Function

    Public Function UpdateWLEligibilityProfile(ByVal WaitingListEligibilityProfile As WIC.Participant.WaitingListEligibilityProfile, _
                                    ByVal WaitingListEligibilityProfileCriteria As System.Data.DataTable, ByVal UserID As String) As String
        ' Only the online branch assigns this, so offline the method always returns an empty
        ' string.
        Dim returnValue As String = ""
        Dim _WaitingListEligibilityProfileXml As String
        Dim _Manager As ParticipantManager

        If IsOnLine Then
            Dim _Translator = New DRALENIA.BPDS.DataAccess.Translator
            _WaitingListEligibilityProfileXml = String.Empty
            ' The profile is sent as XML, but the criteria DataTable is passed to the service as
            ' it is.
            _Translator.toXML(WaitingListEligibilityProfile, _WaitingListEligibilityProfileXml)

            returnValue = ServiceInstance.ParticipantServices.UpdateWLEligibilityProfile(_WaitingListEligibilityProfileXml, WaitingListEligibilityProfileCriteria, UserID)
        Else
            _Manager = New ParticipantManager
            ' The manager's result is not captured, so offline callers get back the empty string
            ' from the initialization above.
            _Manager.UpdateWLEligibilityProfile(WaitingListEligibilityProfile, WaitingListEligibilityProfileCriteria, UserID)
        End If

        Return returnValue
    End Function

    Public Function SurveyItemIsInUse(Optional ByVal pStateUseCodeID As String = Nothing, Optional ByVal pStateUseCaptionID As String = Nothing, _
                                      Optional ByVal pLocalUseCodeID As String = Nothing, Optional ByVal pLocalUseCaptionID As String = Nothing) As Boolean
        Dim _InUse As String
        Dim _Manager As ParticipantManager

        If IsOnLine Then
            ' Optional IDs left out are passed through as Nothing on both paths, so the service or
            ' manager decides which combination of IDs to test.
            _InUse = ServiceInstance.ParticipantServices.SurveyItemIsInUse(pStateUseCodeID, pStateUseCaptionID, pLocalUseCodeID, pLocalUseCaptionID)
            ' The service answers with an XML string, so it is turned back into a raw value here
            ' and then converted to the Boolean return type.
            Return ObjectTranslator.fromXMLtoRawValue(_InUse)
        Else
            _Manager = New ParticipantManager
            Return _Manager.SurveyItemIsInUse(pStateUseCodeID, pStateUseCaptionID, pLocalUseCodeID, pLocalUseCaptionID)
        End If
    End Function

    ''' <summary>The survey's questions and answers (062 frmManageSurveyQuestions), online those of the central database.</summary>
    Public Function GetStateUseCaptions() As StateUseCaptions
        Dim _Captions As New StateUseCaptions
        ' Offline returns the manager's own collection directly, so the empty _Captions created
        ' above is used only by the online path.
        If Not IsOnLine Then Return New ParticipantManager().GetStateUseCaptions()
        ' ReadXMLResponse fills the pre-created _Captions from the service's XML, so the returned
        ' collection is the one built on the line above.
        Call New DRALENIA.BPDS.DataAccess.Translator().ReadXMLResponse(ServiceInstance.ParticipantServices.GetStateUseCaptions(), _Captions)
        Return _Captions
    End Function

    Public Function GetAllStateUseCodes() As StateUseCodes
        Dim _Codes As New StateUseCodes
        ' Same pattern as the captions call: offline returns the manager's collection, and online
        ' fills the empty _Codes from XML.
        If Not IsOnLine Then Return New ParticipantManager().GetAllStateUseCodes()
        Call New DRALENIA.BPDS.DataAccess.Translator().ReadXMLResponse(ServiceInstance.ParticipantServices.GetAllStateUseCodes(), _Codes)
        Return _Codes
    End Function

    Public Function GetLocalUseCaptions(ByVal agencyId As String) As LocalUseCaptions
        Dim _Captions As New LocalUseCaptions
        ' Local captions are filtered by agencyId on both paths, so the same ID gives the same
        ' scope online and offline.
        If Not IsOnLine Then Return New ParticipantManager().GetLocalUseCaptions(agencyId)
        Call New DRALENIA.BPDS.DataAccess.Translator().ReadXMLResponse(ServiceInstance.ParticipantServices.GetLocalUseCaptions(agencyId), _Captions)
        Return _Captions
    End Function

    Public Function GetLocalUseCodes(ByVal captionId As String) As LocalUseCodes
        Dim _Codes As New LocalUseCodes
        ' Codes are fetched per caption, so a caller usually needs a caption ID from
        ' GetLocalUseCaptions first.
        If Not IsOnLine Then Return New ParticipantManager().GetLocalUseCodes(captionId)
        Call New DRALENIA.BPDS.DataAccess.Translator().ReadXMLResponse(ServiceInstance.ParticipantServices.GetLocalUseCodes(captionId), _Codes)
        Return _Codes
    End Function

    Public Sub SaveStateUseCaption(ByVal stateUseCaption As StateUseCaption)
        If IsOnLine Then
            ' The caption is serialized before sending, and the reply is passed to
            ' CheckForException, the same check used after other write calls in this class.
            ObjectTranslator.CheckForException(ServiceInstance.ParticipantServices.SaveStateUseCaption(ObjectTranslator.toXML(stateUseCaption)))
        Else
            ' Offline saves the object itself, so no XML round trip happens and any exception
            ' comes straight from the manager.
            Call New ParticipantManager().SaveStateUseCaption(stateUseCaption)
        End If
    End Sub

    Public Sub SaveStateUseCode(ByVal stateUseCode As StateUseCode)
        If IsOnLine Then
            ObjectTranslator.CheckForException(ServiceInstance.ParticipantServices.SaveStateUseCode(ObjectTranslator.toXML(stateUseCode)))
        Else
            Call New ParticipantManager().SaveStateUseCode(stateUseCode)
        End If
    End Sub

    Public Sub SaveLocalUseCaption(ByVal localUseCaption As LocalUseCaption)
        If IsOnLine Then
            ObjectTranslator.CheckForException(ServiceInstance.ParticipantServices.SaveLocalUseCaption(ObjectTranslator.toXML(localUseCaption)))
        Else
            Call New ParticipantManager().SaveLocalUseCaption(localUseCaption)
        End If
    End Sub

    Public Sub SaveLocalUseCode(ByVal localUseCode As LocalUseCode)
        If IsOnLine Then
            ObjectTranslator.CheckForException(ServiceInstance.ParticipantServices.SaveLocalUseCode(ObjectTranslator.toXML(localUseCode)))
        Else
            Call New ParticipantManager().SaveLocalUseCode(localUseCode)
        End If
    End Sub
#End Region

#Region "Batches - Issuance - Certifications"
    Public Sub UpdateRiskFactorCategories(ByVal Participant As WIC.Participant.Participant)
        If Participant IsNot Nothing AndAlso Participant.Member IsNot Nothing Then
            ' A pending certification takes priority when its ID is positive. For example,
            ' PendingCertificationId 12 with CertificationId 57 uses 12, while a pending ID of 0
            ' uses 57.
            Dim _CertificationId As Integer = If(Participant.Member.PendingCertificationId > 0, Participant.Member.PendingCertificationId, Participant.Member.CertificationId)
            ' All four category values are read from the participant before branching, so both
            ' paths receive identical arguments.
            Dim _WicStatus As String = Participant.WicStatus()
            Dim _AgeCategory As String = Participant.AgeCategory()
            Dim _AmountBreastfeeding1 As String = Participant.AmountBreastfeeding1()
            Dim _AmountBreastfeeding2 As String = Participant.AmountBreastfeeding2()

            If IsOnLine Then
                ' The service returns a string that CheckForException inspects. A null Participant
                ' or Member skips the whole method without any error.
                Dim _Results As String = ServiceInstance.ParticipantServices.UpdateRiskFactorCategories(_CertificationId, _WicStatus, _AgeCategory, _AmountBreastfeeding1, _AmountBreastfeeding2)
                ObjectTranslator.CheckForException(_Results)
            Else
                Dim _Manager As New ParticipantManager
                _Manager.UpdateRiskFactorCategories(_CertificationId, _WicStatus, _AgeCategory, _AmountBreastfeeding1, _AmountBreastfeeding2)
            End If
        End If
    End Sub

    Public Function ReassessRiskFactors(ByVal Participant As WIC.Participant.Participant) As WIC.Participant.Participant
        If Participant IsNot Nothing Then
            ' Assignment and category update run only when reassessment reports a change, and they
            ' run in that order so categories are set after the new risk factors.
            If Participant.ReassessRiskFactors() Then
                AssignRiskFactors(Participant.StateWicId, Participant.GetRiskFactorChanges())
                UpdateRiskFactorCategories(Participant)
            End If
            ' The save runs whether or not anything changed, and the caller gets SaveParticipant's
            ' returned object rather than the one passed in.
            Participant = SaveParticipant(Participant)
        End If
        ' A null participant comes back as Nothing without any service or manager call.
        Return Participant
    End Function

    Public Function GetParticipantsForBatchPreprocess(ByVal AgencyID As String, ByVal ClinicID As String, ByVal EndDate As Date, ByVal RowStart As Integer, ByVal RowEnd As Integer, ByVal TermIDs As String, ByVal UserID As String, ByVal IssuanceType As Integer,
                                       ByVal HouseHoldId As String, ByVal TodayDate As Date, ByVal City As String, ByVal ReadyStatus As String) As ParticipantsForBatch

        Dim _Manager As ParticipantManager
        Dim _Participants As ParticipantsForBatch = Nothing
        If IsOnLine Then
            Dim _Translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim _Msg As String = String.Empty
            Dim _XML As String = String.Empty
            ' All twelve filters are passed through unchanged in the same order as the offline
            ' call, so both signatures must stay aligned.
            Dim _ResultXML As String = ServiceInstance.ParticipantServices().GetParticipantsForBatchPreprocess(AgencyID, ClinicID, EndDate, RowStart, RowEnd, TermIDs, UserID, IssuanceType,
                                       HouseHoldId, TodayDate, City, ReadyStatus)
            _Participants = New ParticipantsForBatch
            ' The message and raw XML outputs of ReadXMLResponse are discarded, so only the filled
            ' _Participants collection reaches the caller.
            _Translator.ReadXMLResponse(_ResultXML, _Participants, _Msg, _XML)
            _Translator = Nothing
        Else
            _Manager = New ParticipantManager
            _Participants = _Manager.GetParticipantsForBatchPreprocess(AgencyID, ClinicID, EndDate, RowStart, RowEnd, TermIDs, UserID, IssuanceType,
                                       HouseHoldId, TodayDate, City, ReadyStatus)
        End If
        Return _Participants
    End Function
    ''' <summary>
    ''' Mirrors GetParticipantsForBatchPreprocess argument for argument and differs only in the
    ''' service and manager operation it calls.
    ''' </summary>
    Public Function GetParticipantsForBatch(ByVal AgencyID As String, ByVal ClinicID As String, ByVal EndDate As Date, ByVal RowStart As Integer, ByVal RowEnd As Integer, ByVal TermIDs As String, ByVal UserID As String, ByVal IssuanceType As Integer,
                                       ByVal HouseHoldId As String, ByVal TodayDate As Date, ByVal City As String, ByVal ReadyStatus As String) As ParticipantsForBatch

        Dim _Manager As ParticipantManager
        Dim _Participants As ParticipantsForBatch = Nothing
        If IsOnLine Then
            Dim _Translator As New DRALENIA.BPDS.DataAccess.Translator
            Dim _Msg As String = String.Empty
            Dim _XML As String = String.Empty
            Dim _ResultXML As String = ServiceInstance.ParticipantServices().GetParticipantsForBatch(AgencyID, ClinicID, EndDate, RowStart, RowEnd, TermIDs, UserID, IssuanceType,
                                       HouseHoldId, TodayDate, City, ReadyStatus)
            _Participants = New ParticipantsForBatch
            ' As in the preprocess call, the collection is created empty first and then filled
            ' from the response XML.
            _Translator.ReadXMLResponse(_ResultXML, _Participants, _Msg, _XML)
            _Translator = Nothing
        Else
            _Manager = New ParticipantManager
            _Participants = _Manager.GetParticipantsForBatch(AgencyID, ClinicID, EndDate, RowStart, RowEnd, TermIDs, UserID, IssuanceType,
                                       HouseHoldId, TodayDate, City, ReadyStatus)
        End If
        Return _Participants
    End Function


    Public Sub UpdateParticipantForBatch(ByVal Row As ds_uspGetParticipantsForBatch.dtGetParticipantsForBatchRow)
        If IsOnLine Then
            ' Every row column is passed positionally, so adding or reordering a column means
            ' changing this call, the offline call and both target signatures together.
            Dim _Results As String = ServiceInstance.ParticipantServices().UpdateParticipantForBatch(Row.StateWicId, Row.HouseHoldId, Row.LastName, Row.FirstName, Row.MiddleInitial, Row.City, Row.Clinic, Row.DOB, Row.LastLdtu, Row.Category, Row.CertEndDate,
                                       Row.MidCertDueDate, Row.IssuanceFrequency, Row.LastNutEdu, Row.LastAnthrop, Row.LastBloodWork, Row.Ready, Row.Issues, Row.CertStartDate, Row.ClinicId, Row.AgencyId, Row.CertTermReason, Row.IsTermed, Row.Issues2, Row.IsBatch, Row.IsSelected, Row.CertificationId, Row.PFDTU1, Row.FDTU1, Row.LDTU1, Row.FDTU2, Row.LDTU2, Row.FDTU3, Row.LDTU3, Row.FDTU4, Row.LDTU4, Row.SuggestedCuttoffDate)
            ' An empty response means success. Any other text is treated as a serialized error
            ' message, which is decoded and thrown as a plain Exception.
            If Not _Results = "" Then
                Dim _Translator As New DRALENIA.BPDS.DataAccess.Translator
                Dim _ErrorMessage As String = ""
                _Translator.fromXML(_Results, _ErrorMessage)
                _Translator = Nothing
                Throw New Exception(_ErrorMessage)
            End If
        Else
            Dim _Manager As New ParticipantManager
            ' Offline passes the same row fields in the same order, and manager exceptions
            ' propagate directly.
            _Manager.UpdateParticipantForBatch(Row.StateWicId, Row.HouseHoldId, Row.LastName, Row.FirstName, Row.MiddleInitial, Row.City, Row.Clinic, Row.DOB, Row.LastLdtu, Row.Category, Row.CertEndDate,
                                               Row.MidCertDueDate, Row.IssuanceFrequency, Row.LastNutEdu, Row.LastAnthrop, Row.LastBloodWork, Row.Ready, Row.Issues, Row.CertStartDate, Row.ClinicId, Row.AgencyId, Row.CertTermReason, Row.IsTermed, Row.Issues2, Row.IsBatch, Row.IsSelected, Row.CertificationId, Row.PFDTU1, Row.FDTU1, Row.LDTU1, Row.FDTU2, Row.LDTU2, Row.FDTU3, Row.LDTU3, Row.FDTU4, Row.LDTU4, Row.SuggestedCuttoffDate)
            _Manager = Nothing
        End If
    End Sub

    Public Sub DeleteParticipantForBatch(ByVal HouseholdID As String, ByVal StateWicID As String)
        If IsOnLine Then
            Dim _Results As String = ServiceInstance.ParticipantServices().DeleteParticipantForBatch(HouseholdID, StateWicID)
            ' Uses the same empty-means-success rule as UpdateParticipantForBatch.
            If Not _Results = "" Then
                Dim _Translator As New DRALENIA.BPDS.DataAccess.Translator
                Dim _ErrorMessage As String = ""
                _Translator.fromXML(_Results, _ErrorMessage)
                _Translator = Nothing
                Throw New Exception(_ErrorMessage)
            End If
        Else
            Dim _Manager As New ParticipantManager
            _Manager.DeleteParticipantForBatch(HouseholdID, StateWicID)
            _Manager = Nothing
        End If
    End Sub

    Public Function GetMailCitiesByLocation() As DataSet
        Dim returnValue As New DataSet
        Dim _Manager As ParticipantManager

        Try
            If IsOnLine Then
                returnValue = ServiceInstance.ParticipantServices.GetMailCitiesByLocation()
            Else
                _Manager = New ParticipantManager
                returnValue = _Manager.GetMailCitiesByLocation
                _Manager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return returnValue
    End Function

    Public Sub SetParticipantsToBatch(ByVal Statewicids As List(Of String))
        ' The IDs are sent as one comma-joined string, so ["A1","B2"] becomes "A1,B2". An empty
        ' list sends an empty string, and a null list fails here before either path runs.
        Dim _StatewicIds As String = String.Join(",", Statewicids.ToArray())
        If IsOnLine Then
            Dim _Results As String = ServiceInstance.ParticipantServices().SetParticipantsToBatch(_StatewicIds)
            ' A non-empty reply is decoded into a message and rethrown, as in the other batch
            ' writes.
            If Not _Results = "" Then
                Dim _Translator As New DRALENIA.BPDS.DataAccess.Translator
                Dim _ErrorMessage As String = ""
                _Translator.fromXML(_Results, _ErrorMessage)
                _Translator = Nothing
                Throw New Exception(_ErrorMessage)
            End If
        Else
            Dim _Manager As New ParticipantManager
            _Manager.SetParticipantsToBatch(_StatewicIds)
            _Manager = Nothing
        End If
    End Sub

    Public Function LockHouseholdsForBatch(ByVal lstHouseholdIDs As List(Of String), ByVal lstStateWicIDs As List(Of String), ByVal BatchIssueID As Integer, ByVal userid As String, ByVal machineid As String) As List(Of String)
        Dim _ErrorMessage As String = String.Empty
        Dim _ReturnList As New List(Of String)

        If IsOnLine Then
            Try
                Dim _Translator As New DRALENIA.BPDS.DataAccess.Translator
                ' Each list is wrapped in GenericListOfString so the Translator can serialize it.
                ' The household IDs and state IDs travel as two separate XML documents.
                Dim _HHIds As New WIC.Common.GenericListOfString(lstHouseholdIDs)
                Dim _HHIDsXML As String = ""
                _Translator.toXML(_HHIds, _HHIDsXML)

                Dim _StateWicIDs As New WIC.Common.GenericListOfString(lstStateWicIDs)
                Dim _StateWicIDsXML As String = ""
                _Translator.toXML(_StateWicIDs, _StateWicIDsXML)


                Dim _Results As String = ServiceInstance.ParticipantServices().LockHouseholdsForBatch(_HHIDsXML, _StateWicIDsXML, BatchIssueID, userid, machineid)
                Dim _ReturnStringList As New WIC.Common.GenericListOfString
                ' The reply is deserialized into a GenericListOfString and unwrapped with GetList,
                ' so both paths return a plain List(Of String).
                _Translator.fromXML(_Results, _ReturnStringList)
                _ReturnList = _ReturnStringList.GetList
                _Translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim _Manager As New ParticipantManager
                ' Offline hands the original lists to the manager without serialization.
                _ReturnList = _Manager.LockHouseholdsForBatch(lstHouseholdIDs, lstStateWicIDs, BatchIssueID, userid, machineid)
                _Manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return _ReturnList
    End Function

    Public Sub UnlockBatch(ByVal BatchIssueID As Integer)
        Dim _ErrorMessage As String = String.Empty
        Dim _ReturnList As New List(Of String)

        If IsOnLine Then
            Try
                Dim _Results As String = ServiceInstance.ParticipantServices().UnlockBatch(BatchIssueID)
                ' The unlock reply is passed to CheckForException, and offline the manager is
                ' called with the same BatchIssueID.
                ObjectTranslator.CheckForException(_Results)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Dim _Manager As New ParticipantManager
            _Manager.UnlockBatch(BatchIssueID)
            _Manager = Nothing
        End If
    End Sub

    Public Sub DeleteBatchMemberImage(ByVal memberImage As MemberImage)
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator()

        If (IsOnLine) Then
            Try
                Dim xmlObjectReturned As String = String.Empty
                ' The image is serialized into the same string variable that later holds the
                ' service reply.
                translator.toXML(memberImage, xmlObjectReturned)
                xmlObjectReturned = ServiceInstance.ParticipantServices.DeleteBatchMemberImage(xmlObjectReturned)
                ' Only a non-null, non-blank reply is parsed into an Exception object. An empty or
                ' whitespace reply skips this block.
                If (xmlObjectReturned IsNot Nothing AndAlso xmlObjectReturned.Trim().Length > 0) Then
                    Dim _exception As New Exception()
                    translator.fromXML(xmlObjectReturned, _exception)
                    translator = Nothing
                End If

            Catch e As Exception
                Throw e
            End Try
        Else
            Try
                Dim manager As New ParticipantManager()
                ' Offline passes the MemberImage object itself to the manager, and its exceptions
                ' are rethrown.
                manager.DeleteBatchMemberImage(memberImage)
                manager = Nothing
            Catch e As Exception
                Throw e
            End Try
        End If
    End Sub
#End Region

    ''' <summary>
    ''' The later names are aliases that share the first four values. SearchInClinic is 0,
    ''' SearchAgency is 1, SearchInDailyAppointments is 3, and SearchInStatewide and
    ''' SearchForDulicates are both 2.
    ''' </summary>
    Private Enum SearchConstants
        pstClinic = 0
        pstOnSite = 1
        pstStatewide = 2
        pstDailyAppointments = 3
        SearchInClinic = pstClinic
        SearchAgency = pstOnSite
        SearchInStatewide = pstStatewide
        SearchInDailyAppointments = pstDailyAppointments
        ''' <summary>
        ''' Shares the value 2 with SearchInStatewide, so a comparison cannot tell these two members
        ''' apart.
        ''' </summary>
        SearchForDulicates = pstStatewide
    End Enum
End Class
