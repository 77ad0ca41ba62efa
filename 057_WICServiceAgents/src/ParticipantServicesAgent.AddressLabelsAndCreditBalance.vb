' Routes each participant operation either to a remote web service or to the local
' ParticipantManager business layer, choosing by the IsOnLine flag at the moment of each call. On
' the online path, input objects are turned into XML with a Translator (or ObjectTranslator), sent
' through ServiceInstance.ParticipantServices, and the reply string is parsed back into an object
' with fromXML or ReadXMLResponse. On the offline path a new ParticipantManager is created per
' call, the method of the same name is invoked in-process, and its result is handed straight back.
' Most methods catch any exception and rethrow it to the caller. Results are built fresh inside
' each call, and calls have no required order, except that GetParticipantWithAlerts brackets its
' online work with StartFunction and EndFunction.
Imports Wic.Participant
Imports Wic.Common
Imports DRALENIA.BPDS.DataAccess
Imports Wic.NonWicApp

Partial Public Class ParticipantServicesAgent
    Inherits ServiceAgentBase

#Region " Methods to delete an incomplete certification "

    ''' <summary>
    ''' Deletes an incomplete certification 
    ''' </summary>
    ''' <returns>
    ''' </returns>
    Public Function DeleteIncompleteCert(ByVal stateWicId As String) As WIC.Participant.Participant
        ' The Participant starts empty. Online, it is filled only when the service returns
        ' validation output, so on a successful deletion the caller gets this unfilled object
        ' back.
        Dim participant As New WIC.Participant.Participant
        Dim strErrMsg As String
        Dim strAlertKeys As String
        Dim strValidationErrs As String

        Try


            If IsOnLine Then
                strValidationErrs = String.Empty
                strErrMsg = String.Empty
                strAlertKeys = String.Empty
                ' The service replies with a string of validation output rather than a
                ' Participant. An empty string is the only reply treated as success.
                strValidationErrs = ServiceInstance.ParticipantServices.DeleteIncompleteCert(stateWicId)
                ' Exit Try leaves the block without parsing, so control reaches the Return with
                ' the still-empty Participant created above.
                If strValidationErrs = String.Empty Then Exit Try '--- validation did not fail
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                ' ReadXMLResponse fills the Participant from the reply and also writes alert keys
                ' and an error message into the two strings. This method does not read either
                ' string afterwards, so the caller sees only what lands in the Participant.
                translator.ReadXMLResponse(strValidationErrs, participant, strAlertKeys, strErrMsg)
                translator = Nothing

            Else

                Dim ParticipantManager As New WIC.Participant.ParticipantManager
                ' Offline, the business layer performs the deletion in-process, and whatever
                ' Participant it returns replaces the empty one created at the start of the
                ' method.
                participant = ParticipantManager.DeleteIncompleteCert(stateWicId)
                ' Nothing (the certification was not removed) is given back, as online, as an unfilled Participant.
                If participant Is Nothing Then participant = New WIC.Participant.Participant
                ParticipantManager = Nothing
            End If

        Catch ex As Exception

            Throw ex
        End Try
        'Return output parameters
        Return participant

    End Function
#End Region

#Region " Getters & Setters for the Fixed Location list"

    ''' <summary>
    ''' Gets the values for the fixed location lookup
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetFixedLocationListItems() As WIC.Participant.FixedLocationListItems
        ' Created before the branch so the online path has an object for fromXML to fill. Offline,
        ' the manager's returned object replaces it entirely.
        Dim fixedLocationListItems As New WIC.Participant.FixedLocationListItems
        If IsOnLine Then
            Dim xmlString As String
            Try
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                xmlString = ServiceInstance.ParticipantServices.GetFixedLocationListItems()
                ' fromXML parses the service's XML reply into the list object passed in. The reply
                ' is not checked for length first, so an empty reply goes straight to the parser.
                translator.fromXML(xmlString, fixedLocationListItems)
                translator = Nothing
            Catch ex As Exception

                Throw ex

            End Try
        Else
            Try
                Dim ParticipantManager As New WIC.Participant.ParticipantManager
                fixedLocationListItems = ParticipantManager.GetFixedLocationListItems()
                ParticipantManager = Nothing
            Catch ex As Exception

                Throw ex

            End Try

        End If
        Return fixedLocationListItems
    End Function

#End Region

    ''' <summary>
    ''' Online, the stop reason is serialized to XML and sent for deletion, and the service's return
    ''' value is never read. Success is known only by the absence of an exception. Offline, the
    ''' manager deletes it directly.
    ''' </summary>
    Public Sub DeleteChildBfStopReason(ByVal childBfStopReason As Participant.ChildBfStopReason)
        If IsOnLine Then

            Try
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator

                ' toXML writes the serialized object into this string, which starts empty. The
                ' string is then the sole input to the service call.
                Dim sb As String = String.Empty
                translator.toXML(childBfStopReason, sb)
                ServiceInstance.ParticipantServices.DeleteChildBfStopReason(sb)
                translator = Nothing
            Catch ex As Exception

                Throw ex

            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager

                manager.DeleteChildBfStopReason(childBfStopReason)
                manager = Nothing
            Catch ex As Exception

                Throw ex

            End Try
        End If


    End Sub

    ''' <summary>
    ''' Follows the same pattern as DeleteChildBfStopReason, but for a postpartum infant stop
    ''' reason. Online it serializes the object and ignores the service's reply; offline it calls
    ''' the manager.
    ''' </summary>
    Public Sub DeletePostpartumInfantBfStopReason(ByVal postpartumInfantBfStopReason As Participant.PostpartumInfantBfStopReason)
        If IsOnLine Then

            Try
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator

                Dim sb As String = String.Empty
                translator.toXML(postpartumInfantBfStopReason, sb)
                ServiceInstance.ParticipantServices.DeletePostpartumInfantBfStopReason(sb)
                translator = Nothing
            Catch ex As Exception

                Throw ex

            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager

                manager.DeletePostpartumInfantBfStopReason(postpartumInfantBfStopReason)
                manager = Nothing
            Catch ex As Exception

                Throw ex

            End Try
        End If


    End Sub

    Public Function GetChildBfStopReasons(ByVal stateWicId As String) As WIC.Participant.ChildBfStopReasons

        ' This empty collection is what the caller receives whenever the online reply is empty.
        Dim childBfStopReasons As New WIC.Participant.ChildBfStopReasons

        Try
            ' A blank or all-whitespace ID is rejected before any service or manager call. A
            ' Nothing ID fails at Trim instead, and that exception is rethrown the same way.
            If stateWicId.Trim.Length = 0 Then
                Throw New Exception("StateWicId is required. Operation cancelled.")
            End If
            If IsOnLine Then
                Dim strMessage As String
                Dim alertKeys As String
                Dim xmlString As String
                strMessage = String.Empty
                alertKeys = String.Empty
                xmlString = ServiceInstance.ParticipantServices.GetChildBfStopReasons(stateWicId)
                ' An empty reply skips parsing, so the caller gets an empty collection rather than
                ' an error.
                If xmlString.Length > 0 Then
                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                    translator.ReadXMLResponse(xmlString, childBfStopReasons, alertKeys, strMessage)
                    translator = Nothing
                End If
            Else
                Dim manager As New WIC.Participant.ParticipantManager
                ' Offline, the manager's collection replaces the empty one. Whatever it returns,
                ' Nothing included, is passed back unchanged.
                childBfStopReasons = manager.GetChildBfStopReasons(stateWicId)
                manager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return childBfStopReasons

    End Function

    ''' <summary>
    ''' Both certification IDs go unchanged to either the service or the manager. No range or zero
    ''' check is done here.
    ''' </summary>
    Public Function GetPendingTerminationNotice(ByVal CertificationID As Integer, ByVal PendingCertificationID As Integer) As WIC.Participant.PendingTerminationNoticeListItem

        Dim pendingTerminationNotice As New WIC.Participant.PendingTerminationNoticeListItem

        Try
            If IsOnLine Then
                Dim xmlString As String

                xmlString = ServiceInstance.ParticipantServices.GetPendingTerminationNotice(CertificationID, PendingCertificationID)
                ' If the reply is empty, the default PendingTerminationNoticeListItem built above
                ' is returned as-is.
                If xmlString.Length > 0 Then
                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                    translator.fromXML(xmlString, pendingTerminationNotice)
                    translator = Nothing
                End If
            Else
                Dim manager As New WIC.Participant.ParticipantManager

                pendingTerminationNotice = manager.GetPendingTerminationNotice(CertificationID, PendingCertificationID)

                manager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return pendingTerminationNotice

    End Function

    ''' <summary>
    ''' Determines if the household containing the given participant has signed a current Intro to Services or WIC Program Requirements dated on or after 11/1/2008.
    ''' </summary>
    ''' <param name="stateWicId"></param>
    ''' <returns></returns>
    Public Function CheckForCurrentHouseholdRightsSignature(ByVal stateWicId As String) As WIC.Participant.Signature
        ' The manager and the Translator are both created before the branch, though each branch
        ' uses only one of them. The Finally block drops both references on either path.
        Dim manager As New WIC.Participant.ParticipantManager

        Dim xmlString As String
        Dim strErrMsg As String
        Dim strAlertKeys As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        strErrMsg = String.Empty
        strAlertKeys = String.Empty
        Dim rightsSignature As New WIC.Participant.Signature

        Try
            If IsOnLine Then
                'Call Web Service
                xmlString = ServiceInstance.ParticipantServices.CheckForCurrentHouseholdRightsSignature(stateWicId)
                ' Unlike several sibling methods, there is no empty-reply check here, so even an
                ' empty string goes to ReadXMLResponse. The alert keys and error message it fills
                ' are not used afterwards.
                translator.ReadXMLResponse(xmlString, rightsSignature, strAlertKeys, strErrMsg)
            Else
                'Call Business Layer
                rightsSignature = manager.CheckForCurrentHouseholdRightsSignature(stateWicId)
                manager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
            ' On the offline path the manager was already set to Nothing above, so this line only
            ' matters when the online path ran or an exception was thrown.
            If Not manager Is Nothing Then manager = Nothing
        End Try
        Return rightsSignature
    End Function

    ''' <summary>
    ''' Saves a signature against a certification. Online, the signature is serialized, sent with
    ''' the certification ID, and the reply is parsed into a Boolean. Offline, the manager returns
    ''' that Boolean directly.
    ''' </summary>
    Public Sub SaveRightsSignature(ByVal certificationId As Integer, ByVal signature As WIC.Participant.Signature)
        Dim result As Boolean

        Try
            If IsOnLine Then
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                Dim in_xml As String = String.Empty
                translator.toXML(signature, in_xml)
                ' in_xml is reused to hold the service's reply. After this line it no longer
                ' contains the serialized signature.
                in_xml = ServiceInstance.ParticipantServices.SaveRightsSignature(certificationId, in_xml)

                translator.fromXML(in_xml, result)
                translator = Nothing
            Else
                Dim manager As New WIC.Participant.ParticipantManager

                result = manager.SaveRightsSignature(certificationId, signature)
                manager = Nothing
            End If
        Catch ex As Exception

            Throw ex

        End Try
    End Sub

#Region "Address Labels"

    ''' <summary>
    ''' Returns the address labels for a whole household. A new label collection is filled from the
    ''' service reply online, or replaced by the manager's result offline.
    ''' </summary>
    Public Function GetAddressLabelsForHousehold(ByVal householdId As String) As WIC.Participant.HouseholdAddressLabels
        Dim householdAddressLabels As New WIC.Participant.HouseholdAddressLabels

        Try
            ' The household ID must contain at least one non-space character. Otherwise the method
            ' throws before contacting either layer.
            If householdId.Trim.Length = 0 Then
                Throw New Exception("HouseholdId is required. Operation cancelled.")
            End If
            If IsOnLine Then


                Dim xmlString As String
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator

                xmlString = ServiceInstance.ParticipantServices.GetAddressLabelsForHousehold(householdId)
                ' The reply is parsed with fromXML without a length check, unlike methods that
                ' guard against an empty reply.
                translator.fromXML(xmlString, householdAddressLabels)
                translator = Nothing
            Else
                Dim manager As New WIC.Participant.ParticipantManager
                householdAddressLabels = manager.GetAddressLabelsForHousehold(householdId)
                manager = Nothing
            End If
        Catch ex As Exception

            Throw ex

        End Try
        Return householdAddressLabels
    End Function
    ''' <summary>
    ''' Same flow as GetAddressLabelsForHousehold, but keyed by one member's stateWicId. There is no
    ''' blank-ID check here, so the ID is passed on as given.
    ''' </summary>
    Public Function GetAddressLabelsForMember(ByVal stateWicId As String) As WIC.Participant.HouseholdAddressLabels
        Dim householdAddressLabels As New WIC.Participant.HouseholdAddressLabels

        Try
            If IsOnLine Then

                Dim xmlString As String
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator

                xmlString = ServiceInstance.ParticipantServices.GetAddressLabelsForMember(stateWicId)
                translator.fromXML(xmlString, householdAddressLabels)
                translator = Nothing
            Else
                Dim manager As New WIC.Participant.ParticipantManager
                householdAddressLabels = manager.GetAddressLabelsForMember(stateWicId)
                manager = Nothing
            End If
        Catch ex As Exception

            Throw ex

        End Try
        Return householdAddressLabels
    End Function

#End Region

#Region " Ineligibility Notice Action Results List"

    ''' <summary>
    ''' The array of selected clinic IDs and the date range pass through unchanged to whichever
    ''' layer is active. No check is made that fromDate precedes toDate.
    ''' </summary>
    Public Function GetIneligibilityNoticeListItems(ByVal selectedClinicIds As String(), ByVal fromDate As Date, ByVal toDate As Date) As WIC.Participant.IneligibilityNotices
        Dim outputBo As New WIC.Participant.IneligibilityNotices
        Try
            If IsOnLine Then

                Dim xmlString As String
                xmlString = ServiceInstance.ParticipantServices.GetIneligibilityNoticeListItems(selectedClinicIds, fromDate, toDate)
                ' An empty reply leaves the empty IneligibilityNotices object as the result.
                If xmlString.Length > 0 Then
                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                    translator.fromXML(xmlString, outputBo)
                    translator = Nothing
                End If
            Else
                Dim manager As New WIC.Participant.ParticipantManager
                outputBo = manager.GetIneligibilityNoticeListItems(selectedClinicIds, fromDate, toDate)
                manager = Nothing
            End If
        Catch ex As Exception

            Throw ex

        End Try
        Return outputBo
    End Function

#End Region

#Region " Referral Logic "

    ''' <summary>
    ''' Returns referral contacts for an agency, a set of service sites and a date range. Online,
    ''' the reply is read with ReadXMLResponse, whose alert keys and message are discarded.
    ''' </summary>
    Public Function GetReferrals(ByVal agencyId As String, ByVal serviceSiteIds As String(), ByVal fromDate As Date, ByVal toDate As Date) As WIC.Participant.ReferralContactReportListItems

        Dim outputBo As New WIC.Participant.ReferralContactReportListItems
        Try

            If IsOnLine Then
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                Dim xmlString As String
                Dim strMsg As String = String.Empty
                Dim strKeys As String = String.Empty
                xmlString = ServiceInstance.ParticipantServices.GetReferrals(agencyId, serviceSiteIds, fromDate, toDate)
                ' There is no empty-reply check here. strKeys and strMsg receive the alert keys
                ' and error message but are never returned to the caller.
                translator.ReadXMLResponse(xmlString, outputBo, strKeys, strMsg)
                translator = Nothing
            Else
                Dim manager As New WIC.Participant.ParticipantManager
                outputBo = manager.GetReferrals(agencyId, serviceSiteIds, fromDate, toDate)
                manager = Nothing
            End If
        Catch ex As Exception

            Throw ex

        End Try
        Return outputBo
    End Function


    ''' <summary>
    ''' This method has no Try block, so any exception from serialization, the service or the
    ''' manager reaches the caller directly.
    ''' </summary>
    Public Sub SaveReferralContacts(ByVal referralContactListItems As WIC.Participant.ReferralContactListItems)

        If IsOnLine Then


            ' Serializes with the ObjectTranslator helper rather than a Translator instance,
            ' passing False as its second argument.
            Dim strReferralContactListItems As String = ObjectTranslator.toXML(referralContactListItems, False)
            Dim xmlString As String = ServiceInstance.ParticipantServices.SaveReferralContacts(strReferralContactListItems)
            ' The reply is passed to ObjectTranslator.CheckForException, and nothing else is read
            ' from it. No updated contacts come back to the caller on either path.
            ObjectTranslator.CheckForException(xmlString)

        Else
            Dim manager As New WIC.Participant.ParticipantManager
            manager.SaveReferralContacts(referralContactListItems)

        End If

    End Sub

    ''' <summary>
    ''' Online, the contact list is serialized and sent for deletion, and the reply is held in
    ''' xmlString but not examined. Offline, the manager deletes the items directly.
    ''' </summary>
    Public Sub DeleteReferrals(ByVal referralContactListItems As WIC.Participant.ReferralContactListItems)
        Dim xmlString As String
        Dim strXmlInput As String = String.Empty
        ' The Translator is created before the branch, so it also exists on the offline path,
        ' where it goes unused.
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator

        If IsOnLine Then

            Try
                translator.toXML(referralContactListItems, strXmlInput)
                xmlString = ServiceInstance.ParticipantServices.DeleteReferrals(strXmlInput)
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager
                manager.DeleteReferrals(referralContactListItems)
                manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If


    End Sub

#End Region


    ''' <summary>
    ''' Get a Participant by stateWicId
    ''' </summary>
    ''' <param name="stateWicId"></param>
    ''' <returns>Returns a Participant Object</returns>
    ''' <remarks>GetParticipantWithAlerts is called from web front to get an existing the participant
    ''' information and also the IDs of the MostRecent complete certification and the most
    ''' Most recent incomplete (PendingApproval) certification associated with this participant.
    ''' </remarks>
    Public Function GetParticipantWithAlerts(ByVal stateWicId As String) As WIC.Participant.Participant

        ' StartFunction here is paired with EndFunction further down. That call happens only on
        ' the online path when the reply is not an error.
        StartFunction()
        Dim participant As New WIC.Participant.Participant
        Try
            If IsOnLine Then
                Dim strErrMsg As String
                Dim strAlertKeys As String
                Dim xmlString As String
                strErrMsg = String.Empty
                strAlertKeys = String.Empty

                'Call Web Service
                xmlString = ServiceInstance.ParticipantServices.GetParticipantWithAlerts(stateWicId)

                ' A reply that begins with the exact, case-sensitive text "<ERROR " is treated as
                ' a service failure and is not parsed. Any other reply, including an empty one,
                ' goes down the normal path.
                If Not xmlString.StartsWith("<ERROR ", StringComparison.Ordinal) Then
                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                    ' An empty reply skips ReadXMLResponse, so the empty Participant is returned
                    ' and strErrMsg stays empty.
                    If xmlString.Length > 0 Then translator.ReadXMLResponse(xmlString, participant, strAlertKeys, strErrMsg)
                    translator = Nothing
                    ' EndFunction receives the error message that ReadXMLResponse wrote, or an
                    ' empty string when nothing was parsed.
                    EndFunction(strErrMsg)
                Else
                    ' Err.Raise turns the error reply into an exception whose description is the
                    ' full reply text. The Catch below rethrows it, so the caller sees the
                    ' service's error text in the exception message.
                    Err.Raise(911, "ServiceInstance.ParticipantServices.GetParticipantWithAlerts()", xmlString)
                End If

            Else
                'Call Business Layer
                Dim manager As New WIC.Participant.ParticipantManager
                ' Offline, the business layer builds the Participant, with its alerts and
                ' certification IDs, in-process and returns it directly.
                participant = manager.GetParticipantWithAlerts(stateWicId)
                manager = Nothing
            End If
        Catch ex As Exception
            Throw ex

        End Try


        Return participant
    End Function

    ''' <summary>
    ''' The date range, stateWicId and MinEffDate are forwarded unchanged to the active layer.
    ''' Online, the reply is parsed without an empty check.
    ''' </summary>
    Public Function GetParticipantSummaryInfo(ByVal startDate As Date, ByVal endDate As Date, ByVal stateWicId As String, ByVal MinEffDate As Date) As WIC.Participant.ParticipantSummaryInfo

        Dim participantSummaryInfo As New WIC.Participant.ParticipantSummaryInfo

        Try
            If IsOnLine Then
                Dim xmlString As String

                Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                xmlString = ServiceInstance.ParticipantServices.GetParticipantSummaryInfo(startDate, endDate, stateWicId, MinEffDate)
                translator.fromXML(xmlString, participantSummaryInfo)
                translator = Nothing
            Else
                Dim manager As New WIC.Participant.ParticipantManager
                participantSummaryInfo = manager.GetParticipantSummaryInfo(startDate, endDate, stateWicId, MinEffDate)
                manager = Nothing
            End If
        Catch ex As Exception

            Throw ex

        End Try


        Return participantSummaryInfo
    End Function

    ''' <summary>
    ''' Returns a separate Pregnancy object rather than updating the one passed in. Online it is
    ''' filled from the service's reply; offline it is whatever the manager returns.
    ''' </summary>
    Public Function SavePregnancy(ByVal Pregnancy As WIC.Participant.Pregnancy) As WIC.Participant.Pregnancy
        Dim in_xml As String = String.Empty
        Dim o_Pregnancy As New WIC.Participant.Pregnancy
        If IsOnLine Then
            Try
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                ' The caller's Pregnancy is only serialized here, and the reply populates
                ' o_Pregnancy, so the argument object is not written to on this path.
                translator.toXML(Pregnancy, in_xml)
                Dim Pregnancyxml As String = ServiceInstance.ParticipantServices.SavePregnancy(in_xml)
                translator.fromXML(Pregnancyxml, o_Pregnancy)
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try

        Else
            Try
                Dim ParticipantManager As New WIC.Participant.ParticipantManager
                o_Pregnancy = ParticipantManager.SavePregnancy(Pregnancy)
                ParticipantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try

        End If
        Return o_Pregnancy
    End Function
#Region "Postpartum"

    ''' <summary>
    ''' ByRef lets the method hand back the saved state through the same variable. Online, the
    ''' service reply is parsed into the caller's object itself.
    ''' </summary>
    Public Sub SavePostpartum(ByRef postpartum As WIC.Participant.Postpartum)
        Dim in_xml As String = String.Empty
        If IsOnLine Then
            Try
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                translator.toXML(postpartum, in_xml)
                Dim Postpartumxml As String = ServiceInstance.ParticipantServices.SavePostpartum(in_xml)
                ' fromXML writes the server's version of the postpartum record into the object
                ' passed in. Any values the service assigned during the save therefore reach the
                ' caller.
                translator.fromXML(Postpartumxml, postpartum)
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try

        Else
            Try
                Dim ParticipantManager As New WIC.Participant.ParticipantManager
                ' Offline, the object is passed to the manager, and nothing is assigned back to
                ' postpartum here. The caller sees only changes the manager makes to that object.
                ParticipantManager.SavePostpartum(postpartum)
                ParticipantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try

        End If

    End Sub

#End Region

#Region "MedicalProviders"

    ''' <summary>
    ''' Same save pattern as SavePostpartum. Online, the reply is parsed back into the caller's
    ''' MedicalClinic through the ByRef parameter; offline, the manager receives the object.
    ''' </summary>
    Public Sub SaveMedicalClinic(ByRef MedicalClinic As WIC.Participant.MedicalClinic)
        Dim in_xml As String = String.Empty
        If IsOnLine Then


            Try
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                translator.toXML(MedicalClinic, in_xml)
                Dim MedicalProviderxml As String = ServiceInstance.ParticipantServices.SaveMedicalClinic(in_xml)
                translator.fromXML(MedicalProviderxml, MedicalClinic)
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim ParticipantManager As New WIC.Participant.ParticipantManager
                ParticipantManager.SaveMedicalClinic(MedicalClinic)
                ParticipantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Same save pattern as SaveMedicalClinic, applied to a MedicalProvider. The service reply is
    ''' parsed into the caller's object online; offline, the manager is called with it.
    ''' </summary>
    Public Sub SaveMedicalProvider(ByRef MedicalProvider As WIC.Participant.MedicalProvider)
        Dim in_xml As String = String.Empty
        If IsOnLine Then


            Try
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                translator.toXML(MedicalProvider, in_xml)
                Dim MedicalProviderxml As String = ServiceInstance.ParticipantServices.SaveMedicalProvider(in_xml)
                translator.fromXML(MedicalProviderxml, MedicalProvider)
                translator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim ParticipantManager As New WIC.Participant.ParticipantManager
                ParticipantManager.SaveMedicalProvider(MedicalProvider)
                ParticipantManager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

    End Sub

#End Region

#Region "EducationContacts"

    ''' <summary>
    ''' The manager and the Translator are created up front and released in Finally, so both
    ''' references are cleared even when the call throws.
    ''' </summary>
    Public Function GetEducationContacts(ByVal stateWicId As String) As WIC.Participant.EducationContacts
        Dim educationContacts As WIC.Participant.EducationContacts
        Dim ParticipantManager As New WIC.Participant.ParticipantManager
        Dim strErrMsg As String
        Dim strAlertKeys As String
        Dim translator As New DRALENIA.BPDS.DataAccess.Translator
        strErrMsg = String.Empty
        strAlertKeys = String.Empty
        educationContacts = New WIC.Participant.EducationContacts
        Try
            If IsOnLine Then
                Dim xmlString As String
                xmlString = ServiceInstance.ParticipantServices.GetEducationContacts(stateWicId)
                ' There is no empty-reply check here. The alert keys and error message that
                ' ReadXMLResponse fills are dropped once the method returns.
                translator.ReadXMLResponse(xmlString, educationContacts, strAlertKeys, strErrMsg)

            Else
                ' Offline, the manager's collection replaces the empty one created above.
                educationContacts = ParticipantManager.GetEducationContacts(stateWicId)

            End If
        Catch ex As Exception
            Throw ex
        Finally
            translator = Nothing
            ParticipantManager = Nothing
        End Try
        Return educationContacts

    End Function
#End Region

#Region "Credit Balance"
    Public Function GetEBAccount(ByVal HouseHoldId As String) As WIC.Participant.EBAccount

        Dim EBAccount As New WIC.Participant.EBAccount

        Try
            ' A blank household ID throws before either layer is contacted, the same guard used by
            ' GetChildBfStopReasons and GetAddressLabelsForHousehold.
            If HouseHoldId.Trim.Length = 0 Then
                Throw New Exception("HouseHoldId is required. Operation cancelled.")
            End If
            If IsOnLine Then
                Dim strErrMsg As String
                Dim strAlertKeys As String
                Dim xmlString As String
                strErrMsg = String.Empty
                strAlertKeys = String.Empty
                'Retrieve the EBAccount object using a Web Services
                xmlString = ServiceInstance.ParticipantServices.GetEBAccount(HouseHoldId)

                ' An empty reply returns a default EBAccount instead of raising an error, so
                ' callers cannot tell "no reply" apart from an empty account.
                If xmlString.Length > 0 Then
                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                    translator.ReadXMLResponse(xmlString, EBAccount, strAlertKeys, strErrMsg)
                    translator = Nothing
                End If
            Else
                Dim ParticipantManager As New WIC.Participant.ParticipantManager
                EBAccount = ParticipantManager.GetEBAccount(HouseHoldId)
                ParticipantManager = Nothing

            End If
        Catch ex As Exception

            Throw ex

        End Try

        Return EBAccount

    End Function

    ''' <summary>
    ''' Returns the saved account on both paths. Online, the reply is parsed into the passed object;
    ''' offline, the parameter is reassigned to the manager's result before being returned.
    ''' </summary>
    Public Function SaveEBAccount(ByVal HouseholdEBA As WIC.Participant.EBAccount) As Participant.EBAccount
        Dim in_xml As String = String.Empty


        If IsOnLine Then

            Try

                'Save EBAccount using a Web Services
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                translator.toXML(HouseholdEBA, in_xml)
                ' in_xml is reused to hold the reply, which is then parsed back into HouseholdEBA.
                in_xml = ServiceInstance.ParticipantServices.SaveEBAccount(in_xml)

                translator.fromXML(in_xml, HouseholdEBA)
                translator = Nothing
            Catch ex As Exception

                Throw ex

            End Try
        Else

            Try

                'Call Business Layer and save EBAccount
                Dim ParticipantManager As New WIC.Participant.ParticipantManager
                ' Reassigning the ByVal parameter changes only the local reference, so the caller
                ' receives the manager's object through the return value.
                HouseholdEBA = ParticipantManager.SaveEBAccount(HouseholdEBA)
                ParticipantManager = Nothing

            Catch ex As Exception

                Throw ex

            End Try

        End If
        Return HouseholdEBA

    End Function

    ''' <summary>
    ''' Same save pattern as SaveEBAccount, for an EBT card account. The saved object comes back
    ''' through the return value on both paths.
    ''' </summary>
    Public Function SaveEBTCardAccount(ByVal HouseholdCardAccount As WIC.Participant.EBTCardAccount) As Participant.EBTCardAccount
        Dim in_xml As String = String.Empty


        If IsOnLine Then

            Try

                'Save EBTCardAccount using a Web Services
                Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                translator.toXML(HouseholdCardAccount, in_xml)
                in_xml = ServiceInstance.ParticipantServices.SaveEBTCardAccount(in_xml)

                translator.fromXML(in_xml, HouseholdCardAccount)
                translator = Nothing
            Catch ex As Exception

                Throw ex

            End Try
        Else

            Try

                'Call Business Layer and save EBTCardAccount
                Dim ParticipantManager As New WIC.Participant.ParticipantManager
                HouseholdCardAccount = ParticipantManager.SaveEBTCardAccount(HouseholdCardAccount)
                ParticipantManager = Nothing

            Catch ex As Exception

                Throw ex

            End Try

        End If
        Return HouseholdCardAccount

    End Function


    ''' <summary>
    ''' This method has no IsOnLine branch and no Try block, so it calls the web service every time.
    ''' Any failure propagates directly to the caller.
    ''' </summary>
    Public Function GetEBTTransactionHistory(ByVal houseHoldId As String, ByVal startdate As Date, ByVal endDate As Date, ByVal clinicId As String, ByVal agencyId As String) As WIC.Participant.EBTTransactionHistory
        Dim datasetTranslator As New WIC.Common.DataSetTranslator
        ' The history wraps a new, empty dataset tagged with the household ID. That dataset is
        ' filled from the reply below.
        Dim history As New WIC.Participant.EBTTransactionHistory(New WIC.Participant.dsEBTTransactionHistory, houseHoldId)

        Dim xmlString As String

        'Retrieve the EBTTransaction History array using a web service
        xmlString = ServiceInstance.ParticipantServices.GetEBTTransactionHistory(history.UserID, System.Environment.MachineName, houseHoldId, startdate, endDate, clinicId, agencyId)

        ' The reply goes through CheckForException before any attempt to load it as dataset XML.
        datasetTranslator.CheckForException(xmlString)
        Dim rdr As New System.IO.StringReader(xmlString)
        ' ReadXml loads the reply's tables and rows into the history's dataset through the
        ' StringReader.
        history.HistoryDataset.ReadXml(rdr)
        rdr.Dispose()
        ' AcceptChanges marks every loaded row as Unchanged. Later change tracking on the dataset
        ' then reflects only edits made after loading, not the load itself.
        history.HistoryDataset.AcceptChanges()

        Return history

    End Function

    ''' <summary>
    ''' Returns whether the household has an active certification. The online reply is parsed into a
    ''' Boolean, and the offline answer comes straight from the manager.
    ''' </summary>
    Public Function HouseholdHasAnActiveCertification(ByVal Householdid As String) As Boolean

        ' A Boolean defaults to False. If the online reply is empty, parsing is skipped and the
        ' method returns False.
        Dim bol As Boolean
        Try

            If IsOnLine Then
                Dim xmlString As String
                Dim strErrMsg As String
                Dim alertKeys As String
                strErrMsg = String.Empty
                alertKeys = String.Empty
                xmlString = ServiceInstance.ParticipantServices.HouseholdHasAnActiveCertification(Householdid)
                If xmlString.Length > 0 Then
                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                    ' ReadXMLResponse writes the parsed value into bol. The alert keys and error
                    ' message it fills are not used.
                    translator.ReadXMLResponse(xmlString, bol, alertKeys, strErrMsg)
                    translator = Nothing
                End If
            Else
                Dim manager As New WIC.Participant.ParticipantManager
                bol = manager.HouseholdHasAnActiveCertification(Householdid)
                manager = Nothing
            End If
        Catch ex As Exception

            Throw ex

        End Try


        Return bol
    End Function

    ''' <summary>
    ''' Looks up one card account by account ID and card number, both passed unchanged to the active
    ''' layer.
    ''' </summary>
    Public Function GetEBTCardAccount(ByVal EBAccountId As String, ByVal EBTCardPanNbr As String) As WIC.Participant.EBTCardAccount

        Dim EBTCardAccount As New WIC.Participant.EBTCardAccount

        Try
            If IsOnLine Then
                Dim strErrMsg As String
                Dim strAlertKeys As String
                Dim xmlString As String
                strErrMsg = String.Empty
                strAlertKeys = String.Empty
                'Retrieve the EBTCardAccount object using a Web Services
                xmlString = ServiceInstance.ParticipantServices.GetEBTCardAccount(EBAccountId, EBTCardPanNbr)

                ' An empty reply leaves the default EBTCardAccount as the result. Otherwise
                ' ReadXMLResponse fills it and discards its alert and message outputs.
                If xmlString.Length > 0 Then
                    Dim translator As New DRALENIA.BPDS.DataAccess.Translator
                    translator.ReadXMLResponse(xmlString, EBTCardAccount, strAlertKeys, strErrMsg)
                    translator = Nothing
                End If
            Else
                Dim ParticipantManager As New WIC.Participant.ParticipantManager
                EBTCardAccount = ParticipantManager.GetEBTCardAccount(EBAccountId, EBTCardPanNbr)
                ParticipantManager = Nothing

            End If
        Catch ex As Exception

            Throw ex

        End Try

        Return EBTCardAccount

    End Function
#End Region
End Class
