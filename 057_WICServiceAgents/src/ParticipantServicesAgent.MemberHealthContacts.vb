' Routes participant record work (certifications, members, contacts, bloodwork, immunizations,
' goal setting, education, peer counselor referrals, diet intake and lookups) either to a web
' service or to a local ParticipantManager. The choice is made on each call by reading IsOnLine
' once. On the online path a business object is serialized to an XML string, either by a
' DataAccess.Translator instance or by the shared Common.ObjectTranslator. The string is sent
' through ServiceInstance.ParticipantServices, and the XML reply is read back into an object. On
' the offline path the manager method of the same name is called directly and its result is passed
' back. The methods keep no fields of their own and share only IsOnLine and ServiceInstance, so
' they can be called in any order.
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS

Partial Public Class ParticipantServicesAgent
    Inherits ServiceAgentBase

    'This class is written to provide in simple namespace termology for calling the webservice. This is done so 
    'clients can reference webservices - agents - in a very similar way that lets them swap between 
    'direct MS SQL client communication to WebService communication and vice-versa.

#Region "Certification"

    ''' <summary>
    ''' Round-trips a certification. Online, the argument is serialized, and the service's XML reply
    ''' is read into a new Certification, which is what gets returned. Offline, the manager's return
    ''' value is handed back instead. On both paths whatever the service or manager set is found on
    ''' the returned object, so callers should take that rather than keep using the argument.
    ''' </summary>
    Public Function SaveCertification(ByVal certification As WIC.Participant.Certification) As WIC.Participant.Certification
        Dim sXmlPayLoad, sXmlData As String
        Dim tr As DataAccess.Translator
        Dim pmgr As WIC.Participant.ParticipantManager
        ' Starts as a blank Certification so the online path has a target for fromXML; the offline
        ' path replaces it with the manager's result.
        Dim objectToReconstitute As New WIC.Participant.Certification
        Try
            ' IsOnLine is read once here, so the whole call stays on one path even if the flag
            ' changes while it runs.
            If IsOnLine Then
                tr = New DataAccess.Translator
                sXmlData = String.Empty
                ' toXML fills sXmlData through its second argument; the variable was set to an
                ' empty string just above so it is defined before being passed.
                tr.toXML(certification, sXmlData)
                sXmlPayLoad = ServiceInstance.ParticipantServices.SaveCertification(sXmlData)
                tr.fromXML(sXmlPayLoad, objectToReconstitute)
                tr = Nothing
            Else
                pmgr = New WIC.Participant.ParticipantManager
                objectToReconstitute = pmgr.SaveCertification(certification)
                pmgr = Nothing
            End If
        Catch ex As Exception
            ' Rethrows whatever either branch raised, whether from serialization, the service
            ' call, parsing or the manager, so a failure reaches the caller and no partial object
            ' is returned.
            Throw ex
        End Try
        Return objectToReconstitute
    End Function

#End Region

#Region " GetChild "

    ''' <summary>
    ''' Looks up one child by state WIC ID. The ID is checked before any service or manager call.
    ''' For example, "   " trims to "", has Length 0, and raises "StateWicId is required. Operation
    ''' cancelled.". A Nothing ID fails on Trim with a NullReferenceException. Online, a zero-length
    ''' reply skips parsing, and the blank Child created at the start is returned rather than
    ''' Nothing.
    ''' </summary>
    Public Function GetChild(ByVal stateWicId As String) As WIC.Participant.Child
        Dim xmlReply As String
        Dim objectToReconstitute As New WIC.Participant.Child
        ' These strings are reset to empty before the call and passed to ReadXMLResponse alongside
        ' the target object; nothing here inspects them afterwards.
        Dim notification, exception As String
        Dim xTranslator As DataAccess.Translator

        Try
            If stateWicId.Trim.Length = 0 Then Throw New Exception("StateWicId is required. Operation cancelled.")

            If IsOnLine Then
                notification = String.Empty
                exception = String.Empty
                xmlReply = ServiceInstance.ParticipantServices.GetChild(stateWicId)
                If xmlReply.Length > 0 Then
                    xTranslator = New DataAccess.Translator
                    ' ReadXMLResponse, rather than fromXML, parses this reply; it fills
                    ' objectToReconstitute in place and also receives the exception and
                    ' notification strings.
                    xTranslator.ReadXMLResponse(xmlReply, objectToReconstitute, exception, notification)
                    xTranslator = Nothing
                End If
            Else
                Dim pManager As New WIC.Participant.ParticipantManager
                ' Offline, the ID passes the same blank check first, then goes unchanged to the
                ' manager, whose result replaces the blank Child.
                objectToReconstitute = pManager.GetChild(stateWicId)
                pManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return objectToReconstitute

    End Function

#End Region

#Region " GetFoodCateGories "

    ''' <summary>
    ''' Fetches the diet intake food categories for one age category ID. Unlike GetChild, the ID is
    ''' not validated here: zero or a negative value is passed on unchanged. Online, an empty reply
    ''' leaves the blank DietIntakeFoodCategories created up front as the result.
    ''' </summary>
    Public Function GetFoodCateGories(ByVal ageCategoryId As Integer) As WIC.Participant.DietIntakeFoodCategories
        Dim xmlReply As String
        Dim objectToReconstitute As New WIC.Participant.DietIntakeFoodCategories
        Dim notification, exception As String
        Dim xTranslator As DataAccess.Translator

        Try

            If IsOnLine Then
                notification = String.Empty
                exception = String.Empty
                xmlReply = ServiceInstance.ParticipantServices.GetFoodCateGories(ageCategoryId)
                ' Only a non-empty reply is parsed; a Length of 0 returns the blank collection.
                If xmlReply.Length > 0 Then
                    xTranslator = New DataAccess.Translator
                    xTranslator.ReadXMLResponse(xmlReply, objectToReconstitute, exception, notification)
                    xTranslator = Nothing
                End If
            Else
                Dim pManager As New WIC.Participant.ParticipantManager
                objectToReconstitute = pManager.GetFoodCateGories(ageCategoryId)
                pManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return objectToReconstitute

    End Function

#End Region

#Region " Methods to allow the Financial Management View Children "


    ''' <summary>
    ''' Save Member
    ''' </summary>
    ''' <param name="member">Member business object</param>
    ''' <returns>Member business object</returns>
    Public Function SaveMember(ByVal member As WIC.Participant.Member) As WIC.Participant.Member
        Dim sXmlPayLoad, sXmlData As String
        Dim tr As DataAccess.Translator
        Dim pmgr As WIC.Participant.ParticipantManager
        Dim objectToReconstitute As New WIC.Participant.Member
        Try
            ' Same round trip as SaveCertification. The member is serialized and sent to
            ' SaveMember on the service, and the reply is read into the new Member declared above,
            ' which becomes the return value.
            If IsOnLine Then
                tr = New DataAccess.Translator
                sXmlData = String.Empty
                tr.toXML(member, sXmlData)
                sXmlPayLoad = ServiceInstance.ParticipantServices.SaveMember(sXmlData)
                tr.fromXML(sXmlPayLoad, objectToReconstitute)
                tr = Nothing
            Else
                pmgr = New WIC.Participant.ParticipantManager
                ' Offline, the manager's returned Member replaces the blank one, so the caller
                ' gets whatever the manager hands back.
                objectToReconstitute = pmgr.SaveMember(member)
                pmgr = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try

        Return objectToReconstitute
    End Function

    ''' <summary>
    ''' Passes no data and returns nothing. Both the service call and the manager call take no
    ''' arguments, so the caller gets no status back, and only an exception signals failure.
    ''' </summary>
    Public Sub SaveMembers()
        Try
            Dim sXml As String
            If IsOnLine Then
                sXml = ServiceInstance.ParticipantServices.SaveMembers()
            Else
                Dim pManager As New WIC.Participant.ParticipantManager
                pManager.SaveMembers()
                pManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

#End Region

#Region " Income Assessment "

    Public Function SaveAnthropContact(ByVal anthropContact As WIC.Participant.AnthropContact) As WIC.Participant.AnthropContact
        ' Starts as an empty string so toXML has a defined output variable to fill.
        Dim xmlPayload As String = String.Empty
        Dim tr As DRALENIA.BPDS.DataAccess.Translator
        Dim ap As WIC.Participant.AnthropContact = New WIC.Participant.AnthropContact
        ' The Try blocks sit inside each branch rather than around the IsOnLine test. Any
        ' exception is still rethrown to the caller, as in the other save methods.
        If Me.IsOnLine = True Then
            Try
                tr = New Translator
                '' convert the original object to its xmlString representation
                tr.toXML(anthropContact, xmlPayload)

                ' The service takes the XML and replies with XML for the saved contact; fromXML
                ' then loads that reply into ap, the blank AnthropContact declared above.
                Dim xmlString As String = ServiceInstance.ParticipantServices.SaveAnthropContact(xmlPayload)
                '' and reconstitute the object 
                tr.fromXML(xmlString, ap)
                tr = Nothing
            Catch ex As Exception
                Throw (ex)
            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager
                ' Offline, ap is replaced by the manager's result, so both branches return ap.
                ap = manager.SaveAnthropContact(anthropContact)
                manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return ap

    End Function

#End Region

#Region "InitialContact"

    ''' <summary>
    ''' Round-trips an initial contact like SaveCertification. The returned object carries what the
    ''' service or manager sent back.
    ''' </summary>
    Public Function SaveInitialContact(ByVal InitialContact As WIC.Participant.InitialContact) As WIC.Participant.InitialContact
        Dim sXmlData, sXmlPayLoad As String
        Dim tr As DataAccess.Translator
        sXmlData = String.Empty
        Dim objectToReconstitute As New WIC.Participant.InitialContact

        Try
            ' The translator is created only on the online branch and is used both to serialize
            ' the argument and to read the reply.
            If IsOnLine Then
                tr = New DataAccess.Translator
                '' convert the original object to its xmlString representation
                tr.toXML(InitialContact, sXmlData)
                '' and Save Initial Contact
                sXmlPayLoad = ServiceInstance.ParticipantServices.SaveInitialContact(sXmlData)
                '' and reconstitute the object 
                tr.fromXML(sXmlPayLoad, objectToReconstitute)
                tr = Nothing
            Else
                Dim pManager As New WIC.Participant.ParticipantManager
                ' The offline branch returns the manager's object directly, replacing the blank
                ' InitialContact.
                objectToReconstitute = pManager.SaveInitialContact(InitialContact)
                pManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return objectToReconstitute
    End Function

    ''' <summary>
    ''' Same shape as SaveAnthropContact: a separate handler in each branch, with ap holding the
    ''' result on both paths.
    ''' </summary>
    Public Function SaveBloodwork(ByVal bloodwork As WIC.Participant.Bloodwork) As WIC.Participant.Bloodwork
        Dim xmlPayload As String = String.Empty
        Dim tr As DRALENIA.BPDS.DataAccess.Translator
        Dim ap As WIC.Participant.Bloodwork = New WIC.Participant.Bloodwork
        If Me.IsOnLine = True Then
            Try
                tr = New Translator
                '' convert the original object to its xmlString representation
                tr.toXML(bloodwork, xmlPayload)

                '' Save Bloodwork
                Dim xmlString As String = ServiceInstance.ParticipantServices.SaveBloodwork(xmlPayload)
                '' and reconstitute the object 
                tr.fromXML(xmlString, ap)
                tr = Nothing
            Catch ex As Exception
                Throw (ex)
            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager
                ap = manager.SaveBloodwork(bloodwork)
                manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If

        Return ap
    End Function

#End Region

#Region "Immunization"
    ''' <summary>
    ''' Round-trips one immunization dose. sXmlData is reused: it first holds the outgoing XML, is
    ''' then overwritten by the service reply, and that reply is what fromXML parses into the blank
    ''' ImmunizationDoseItem.
    ''' </summary>
    Public Function SaveImmunizationDose(ByVal immunizationDoseItem As WIC.Participant.ImmunizationDoseItem) As WIC.Participant.ImmunizationDoseItem
        Dim sXmlData As String = String.Empty
        Dim tr As DRALENIA.BPDS.DataAccess.Translator
        tr = New DRALENIA.BPDS.DataAccess.Translator
        Dim objectToReconstitute As New WIC.Participant.ImmunizationDoseItem

        If Me.IsOnLine = True Then
            Try
                '' convert the original object to its xmlString representation
                tr.toXML(immunizationDoseItem, sXmlData)

                '' and Save Immunization Information
                sXmlData = ServiceInstance.ParticipantServices.SaveImmunizationDose(sXmlData)

                '' and reconstitute the object 
                tr.fromXML(sXmlData, objectToReconstitute)
                tr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager
                ' Offline, the manager's returned dose item replaces the blank one and is
                ' returned.
                objectToReconstitute = manager.SaveImmunizationDose(immunizationDoseItem)
                manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return objectToReconstitute
    End Function
#End Region

#Region " GsControl "
    ''' <summary>
    ''' Reuses the gsControl parameter as the result variable. Online, after serialization it is
    ''' reassigned to a new GsControl, so fromXML fills a blank object rather than the one the
    ''' caller passed. Because the parameter is ByVal, the caller's variable is not reassigned, so
    ''' the caller must take the return value to see the saved result. Offline, the parameter is
    ''' replaced by the manager's return.
    ''' </summary>
    Public Function SaveGSControl(ByVal gsControl As WIC.Participant.GsControl) As WIC.Participant.GsControl
        Dim sXmlData As String = String.Empty
        Dim tr As DRALENIA.BPDS.DataAccess.Translator
        tr = New DRALENIA.BPDS.DataAccess.Translator

        If Me.IsOnLine = True Then
            Try
                '' convert the original object to its xmlString representation
                tr.toXML(gsControl, sXmlData)

                '' and Save Goal Setting Contact
                sXmlData = ServiceInstance.ParticipantServices.SaveGSControl(sXmlData)

                '' and reconstitute the object 
                gsControl = New WIC.Participant.GsControl
                ' The reply overwrote sXmlData on the service call, so this parses the service's
                ' answer, not the outgoing XML.
                tr.fromXML(sXmlData, gsControl)
                tr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager
                gsControl = manager.SaveGSControl(gsControl)
                manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return gsControl
    End Function
#End Region

#Region " GsChangeHouseholdId "
    ''' <summary>
    ''' Follows SaveGSControl. The parameter is replaced by a new GsChangeHouseholdId before the
    ''' reply is parsed online, or by the manager's result offline, and that replacement is what is
    ''' returned. The manager method is written SaveGsChangeHouseholdId; VB resolves names without
    ''' regard to case.
    ''' </summary>
    Public Function SaveGSChangeHouseholdId(ByVal gsChangeHouseholdId As WIC.Participant.GsChangeHouseholdId) As WIC.Participant.GsChangeHouseholdId
        Dim xmlData As String = String.Empty
        Dim tr As DRALENIA.BPDS.DataAccess.Translator
        tr = New DRALENIA.BPDS.DataAccess.Translator

        If Me.IsOnLine = True Then
            Try
                '' convert the original object to its xmlString representation
                tr.toXML(gsChangeHouseholdId, xmlData)

                '' and Save Goal Setting Contact
                xmlData = ServiceInstance.ParticipantServices.SaveGSChangeHouseholdId(xmlData)

                '' and reconstitute the object 
                gsChangeHouseholdId = New WIC.Participant.GsChangeHouseholdId
                tr.fromXML(xmlData, gsChangeHouseholdId)
                tr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager
                gsChangeHouseholdId = manager.SaveGsChangeHouseholdId(gsChangeHouseholdId)
                manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return gsChangeHouseholdId
    End Function

    ''' <summary>
    ''' Uses only StateWicId from the argument as the lookup key; a Nothing argument fails when that
    ''' property is read. Online, the reply is parsed into the gsChangeHouseholdId parameter itself
    ''' rather than into a new instance. A Nothing or blank reply skips parsing and returns the
    ''' argument as passed in. Offline, the parameter is replaced by the manager's result.
    ''' </summary>
    Public Function GetGSChangeHouseholdId(ByVal gsChangeHouseholdId As WIC.Participant.GsChangeHouseholdId) As WIC.Participant.GsChangeHouseholdId
        Dim xmlData As String = String.Empty
        Dim xmlReply As String
        Dim notification As String
        Dim exception As String
        Dim xTranslator As DataAccess.Translator

        If Me.IsOnLine = True Then
            Try
                xTranslator = New DRALENIA.BPDS.DataAccess.Translator

                notification = String.Empty
                exception = String.Empty
                xmlReply = ServiceInstance.ParticipantServices.GetGSChangeHouseholdId(gsChangeHouseholdId.StateWicId)
                ' AndAlso stops before Trim when the reply is Nothing. A reply of "   " trims to
                ' length 0 and is skipped the same way as an empty one.
                If (Not xmlReply Is Nothing AndAlso xmlReply.Trim.Length > 0) Then
                    xTranslator.ReadXMLResponse(xmlReply, gsChangeHouseholdId, exception, notification)
                End If

                xTranslator = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager
                ' The offline lookup likewise sends only StateWicId, and returns the manager's
                ' object in place of the argument.
                gsChangeHouseholdId = manager.GetGsChangeHouseholdId(gsChangeHouseholdId.StateWicId)
                manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
        Return gsChangeHouseholdId
    End Function
#End Region

#Region "Delete Methods"
    ''' <summary>
    ''' Sends the whole dose item, serialized, to the service delete call. A non-blank reply is read
    ''' into a local System.Exception object, while a Nothing or blank reply skips that step.
    ''' Offline, the manager deletes directly, and any failure arrives as an ordinary exception that
    ''' is rethrown.
    ''' </summary>
    Public Sub DeleteImmunizationDose(ByVal immunizationDoseItem As WIC.Participant.ImmunizationDoseItem)
        Dim xmlData As String
        Dim tr As DRALENIA.BPDS.DataAccess.Translator
        tr = New DRALENIA.BPDS.DataAccess.Translator
        If Me.IsOnLine = True Then
            Try
                ' The same xmlData variable carries the outgoing XML and then the service's reply,
                ' so the check below tests the reply.
                xmlData = String.Empty
                '' convert the original object to its xmlString representation
                tr.toXML(immunizationDoseItem, xmlData)
                '' call the service to delete
                xmlData = ServiceInstance.ParticipantServices.DeleteImmunizationDose(xmlData)
                '' Analyze results:
                If Not xmlData Is Nothing AndAlso xmlData.Trim.Length > 0 Then
                    Dim exceptionObject As New System.Exception()
                    '' reconstitute the exception object
                    tr.fromXML(xmlData, exceptionObject)
                    tr = Nothing

                End If
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager
                manager.DeleteImmunizationDose(immunizationDoseItem)
                manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Uses the shared Common.ObjectTranslator instead of a Translator instance. toXML returns the
    ''' XML string, and fromXML takes the service reply and the target type and returns the result,
    ''' so no blank object is made beforehand. typeCode goes unchanged to both the service and the
    ''' manager. There is no Try here, so any exception propagates directly.
    ''' </summary>
    Public Function SaveEducationContact(ByVal educationContact As WIC.Participant.EducationContact, ByVal typeCode As String) As WIC.Participant.EducationContact
        If Me.IsOnLine = True Then
            Dim xmlPayload As String = Common.ObjectTranslator.toXML(educationContact, False)
            Dim ed As WIC.Participant.EducationContact
            ed = Common.ObjectTranslator.fromXML(ServiceInstance.ParticipantServices.SaveEducationContact(xmlPayload, typeCode), GetType(WIC.Participant.EducationContact))
            Return (ed)

        Else
            Dim manager As New WIC.Participant.ParticipantManager
            Return manager.SaveEducationContact(educationContact, typeCode)
        End If
    End Function

    ''' <summary>
    ''' Same delete pattern as DeleteImmunizationDose: the contact is serialized and sent to the
    ''' service, and a non-blank reply is read into a local Exception. Offline, the manager deletes
    ''' the contact.
    ''' </summary>
    Public Sub DeleteEducationContact(ByVal educationContact As WIC.Participant.EducationContact)
        Dim xmlData As String
        Dim tr As DRALENIA.BPDS.DataAccess.Translator
        tr = New DRALENIA.BPDS.DataAccess.Translator
        If Me.IsOnLine = True Then
            Try
                xmlData = String.Empty
                '' convert the original object to its xmlString representation
                tr.toXML(educationContact, xmlData)
                '' call the service to delete
                xmlData = ServiceInstance.ParticipantServices.DeleteEducationContact(xmlData)
                '' Analyze results:
                If Not xmlData Is Nothing AndAlso xmlData.Trim.Length > 0 Then
                    Dim exceptionObject As New System.Exception()
                    '' reconstitute the exception object
                    tr.fromXML(xmlData, exceptionObject)
                    tr = Nothing

                End If
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager
                manager.DeleteEducationContact(educationContact)
                manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Deletes by integer ID, so nothing is serialized on the way out. A Translator is created only
    ''' when a non-blank reply must be read into an Exception. The ID is not range-checked: zero or
    ''' a negative value reaches the service or manager as given.
    ''' </summary>
    Public Sub DeleteMedicalClinic(ByVal MedicalClinicid As Integer)
        Dim xmlString As String
        If Me.IsOnLine = True Then
            Try
                xmlString = ServiceInstance.ParticipantServices.DeleteMedicalClinic(MedicalClinicid)
                '' Analyze results:
                If Not xmlString Is Nothing AndAlso xmlString.Trim.Length > 0 Then
                    Dim exceptionObject As New System.Exception()
                    '' reconstitute the exception object
                    Dim tr As New DRALENIA.BPDS.DataAccess.Translator
                    tr.fromXML(xmlString, exceptionObject)
                    tr = Nothing
                End If
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager
                ' Offline, the manager receives the same raw ID.
                manager.DeleteMedicalClinic(MedicalClinicid)
                manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Mirrors DeleteMedicalClinic for a provider ID: no outgoing serialization, and a non-blank
    ''' reply is read into a local Exception.
    ''' </summary>
    Public Sub DeleteMedicalProvider(ByVal MedicalProviderid As Integer)
        Dim xmlString As String
        If Me.IsOnLine = True Then
            Try
                xmlString = ServiceInstance.ParticipantServices.DeleteMedicalProvider(MedicalProviderid)
                '' Analyze results:
                If Not xmlString Is Nothing AndAlso xmlString.Trim.Length > 0 Then
                    Dim exceptionObject As New System.Exception()
                    '' reconstitute the exception object
                    Dim tr As New DRALENIA.BPDS.DataAccess.Translator
                    tr.fromXML(xmlString, exceptionObject)
                    tr = Nothing
                End If
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager
                manager.DeleteMedicalProvider(MedicalProviderid)
                manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same ObjectTranslator pattern as SaveEducationContact, without a Try block. Online, it
    ''' returns the object built from the service reply; offline, it returns the manager's result.
    ''' </summary>
    Public Function SavePeerCounselorReferral(ByVal PeerCounselorReferral As WIC.Participant.PeerCounselorReferral) As WIC.Participant.PeerCounselorReferral
        If Me.IsOnLine = True Then
            Dim xmlPayload As String = Common.ObjectTranslator.toXML(PeerCounselorReferral, False)
            Dim ed As WIC.Participant.PeerCounselorReferral
            ed = Common.ObjectTranslator.fromXML(ServiceInstance.ParticipantServices.SavePeerCounselorReferral(xmlPayload), GetType(WIC.Participant.PeerCounselorReferral))
            Return (ed)
        Else
            Dim manager As New WIC.Participant.ParticipantManager
            Return manager.SavePeerCounselorReferral(PeerCounselorReferral)
        End If
    End Function
    ''' <summary>
    ''' Get Peer Counselor Referrals
    ''' </summary>
    ''' <param name="stateWicId">Participant State WIC ID</param>
    ''' <returns>PeerCounselorReferrals collection</returns>
    Public Function GetPeerCounselorReferrals(ByVal stateWicId As String) As WIC.Participant.PeerCounselorReferrals
        ' The manager and the Translator are both created before the IsOnLine test, so each exists
        ' on either path. The Finally block clears both references whether the call succeeds or
        ' throws.
        Dim manager As New WIC.Participant.ParticipantManager
        Dim xmlReply As String
        Dim xmlTrans As DataAccess.Translator = New DataAccess.Translator
        Dim notification As String = String.Empty
        Dim exception As String = String.Empty
        Dim objectToReconstitute As New WIC.Participant.PeerCounselorReferrals
        Try
            If Me.IsOnLine = True Then
                xmlReply = ServiceInstance.ParticipantServices.GetPeerCounselorReferrals(stateWicId)
                ' Unlike GetChild, the reply goes to ReadXMLResponse with no length or Nothing
                ' check, so an empty reply is handled however ReadXMLResponse handles it.
                xmlTrans.ReadXMLResponse(xmlReply, objectToReconstitute, exception, notification)
            Else
                ' Offline, the ID is passed to the manager without a blank check.
                objectToReconstitute = manager.GetPeerCounselorReferrals(stateWicId)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            xmlTrans = Nothing
            manager = Nothing
        End Try
        Return objectToReconstitute
    End Function

    ''' <summary>
    ''' Same delete pattern as DeleteImmunizationDose, applied to a peer counselor referral.
    ''' </summary>
    Public Sub DeletePeerCounselorReferral(ByVal PeerCounselorReferral As WIC.Participant.PeerCounselorReferral)
        Dim xmlData As String
        Dim tr As DRALENIA.BPDS.DataAccess.Translator
        tr = New DRALENIA.BPDS.DataAccess.Translator
        If Me.IsOnLine = True Then
            Try
                xmlData = String.Empty
                '' convert the original object to its xmlString representation
                tr.toXML(PeerCounselorReferral, xmlData)
                '' call the service to delete
                xmlData = ServiceInstance.ParticipantServices.DeletePeerCounselorReferral(xmlData)
                '' Analyze results:
                If Not xmlData Is Nothing AndAlso xmlData.Trim.Length > 0 Then
                    Dim exceptionObject As New System.Exception()
                    '' reconstitute the exception object
                    tr.fromXML(xmlData, exceptionObject)
                    tr = Nothing

                End If
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager
                manager.DeletePeerCounselorReferral(PeerCounselorReferral)
                manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same delete pattern again, for a goal contact: serialize, call DeleteGoal on the service,
    ''' and read any non-blank reply into a local Exception.
    ''' </summary>
    Public Sub DeleteGoal(ByVal goalContact As WIC.Participant.GoalContact)
        Dim xmlData As String
        Dim tr As DRALENIA.BPDS.DataAccess.Translator
        tr = New DRALENIA.BPDS.DataAccess.Translator
        If Me.IsOnLine = True Then
            Try
                xmlData = String.Empty
                '' convert the original object to its xmlString representation
                tr.toXML(goalContact, xmlData)
                '' call the service to delete
                xmlData = ServiceInstance.ParticipantServices.DeleteGoal(xmlData)
                '' Analyze results:
                If Not xmlData Is Nothing AndAlso xmlData.Trim.Length > 0 Then
                    Dim exceptionObject As New System.Exception()
                    '' reconstitute the exception object
                    tr.fromXML(xmlData, exceptionObject)
                    tr = Nothing

                End If
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim manager As New WIC.Participant.ParticipantManager
                manager.DeleteGoal(goalContact)
                manager = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Same ObjectTranslator pattern as SaveEducationContact and SavePeerCounselorReferral, with no
    ''' Try, so failures propagate unchanged.
    ''' </summary>
    Public Function SaveGoal(ByVal goalContact As WIC.Participant.GoalContact) As WIC.Participant.GoalContact
        If Me.IsOnLine = True Then
            Dim xmlPayload As String = Common.ObjectTranslator.toXML(goalContact, False)
            Dim ed As WIC.Participant.GoalContact
            ed = Common.ObjectTranslator.fromXML(ServiceInstance.ParticipantServices.SaveGoal(xmlPayload), GetType(WIC.Participant.GoalContact))
            Return (ed)
        Else
            Dim manager As New WIC.Participant.ParticipantManager
            Return manager.SaveGoal(goalContact)
        End If
    End Function

#Region " GetEducationTopics "

    ''' <summary>
    ''' Takes no arguments, and both the service and manager calls are invoked without parentheses.
    ''' Like GetPeerCounselorReferrals, it creates the manager and translator up front and clears
    ''' both in Finally.
    ''' </summary>
    Public Function GetEducationTopics() As WIC.Participant.EducationTopics
        Dim manager As New WIC.Participant.ParticipantManager
        Dim xmlReply As String
        Dim xmlTrans As DataAccess.Translator = New DataAccess.Translator
        Dim notification As String = String.Empty
        Dim exception As String = String.Empty
        Dim objectToReconstitute As New WIC.Participant.EducationTopics

        Try
            If Me.IsOnLine = True Then
                xmlReply = ServiceInstance.ParticipantServices.GetEducationTopics
                ' The reply is parsed into the blank EducationTopics without a length check.
                xmlTrans.ReadXMLResponse(xmlReply, objectToReconstitute, exception, notification)
            Else
                objectToReconstitute = manager.GetEducationTopics
            End If
        Catch ex As Exception
            Throw ex
        Finally
            xmlTrans = Nothing
            manager = Nothing
        End Try
        Return objectToReconstitute

    End Function

#End Region

#Region " GetDietIntakeAgeCategory "

    ''' <summary>
    ''' Resolves a diet intake age category from a WIC status code, an age method code and an age,
    ''' all forwarded unchanged. The Return statement sits inside the Try; the Finally block still
    ''' runs before the value leaves the method, clearing manager on both paths. On the online path
    ''' manager was never assigned, so clearing it changes nothing.
    ''' </summary>
    Public Function GetDietIntakeAgeCategory(ByVal wicStatusCode As String, ByVal ageMethodCode As String, ByVal age As Integer) As WIC.Participant.DietIntakeAgeCategory
        Dim manager As WIC.Participant.ParticipantManager
        Try
            Dim xmlReply As String
            Dim xmlTrans As DataAccess.Translator = New DataAccess.Translator
            ' Declared without New: each branch supplies the instance, a blank one online for
            ' fromXML to fill, or the manager's result offline.
            Dim objectToReconstitute As WIC.Participant.DietIntakeAgeCategory
            If Me.IsOnLine = True Then
                objectToReconstitute = New WIC.Participant.DietIntakeAgeCategory
                xmlReply = ServiceInstance.ParticipantServices.GetDietIntakeAgeCategory(wicStatusCode, ageMethodCode, age)
                ' fromXML is given the raw reply, with no exception or notification strings and no
                ' empty-reply check.
                xmlTrans.fromXML(xmlReply, objectToReconstitute)
                xmlTrans = Nothing
            Else
                manager = New WIC.Participant.ParticipantManager
                objectToReconstitute = manager.GetDietIntakeAgeCategory(wicStatusCode, ageMethodCode, age)
            End If
            Return objectToReconstitute
        Catch ex As Exception
            Throw ex
        Finally
            manager = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same shape as GetDietIntakeAgeCategory, returning the initial contacts for one state WIC ID.
    ''' The ID is sent without a blank or Nothing check.
    ''' </summary>
    Public Function GetInitialContacts(ByVal StateWICID As String) As WIC.Participant.InitialContacts
        Dim manager As WIC.Participant.ParticipantManager
        Try
            Dim xmlReply As String
            Dim xmlTrans As New DRALENIA.BPDS.DataAccess.Translator
            Dim objectToReconstitute As WIC.Participant.InitialContacts
            If Me.IsOnLine = True Then
                objectToReconstitute = New WIC.Participant.InitialContacts
                xmlReply = ServiceInstance.ParticipantServices.GetInitialContacts(StateWICID)
                xmlTrans.fromXML(xmlReply, objectToReconstitute)
                xmlTrans = Nothing
            Else
                manager = New WIC.Participant.ParticipantManager
                ' Offline, the manager's collection is returned directly; the Finally block then
                ' clears the manager reference.
                objectToReconstitute = manager.GetInitialContacts(StateWICID)
            End If
            Return objectToReconstitute
        Catch ex As Exception
            Throw ex
        Finally
            manager = Nothing
        End Try
    End Function
#End Region

#Region " Methods to Support DietIntake "

    ''' <summary>
    ''' Round-trips a diet intake contact like SaveInitialContact. The object returned is either
    ''' parsed from the service reply or the one the manager returns.
    ''' </summary>
    Public Function SaveDietIntake(ByVal dietIntakeContact As WIC.Participant.DietIntakeContact) As WIC.Participant.DietIntakeContact
        Dim sXmlData, sXmlPayLoad As String
        Dim tr As DataAccess.Translator
        sXmlData = String.Empty
        Dim objectToReconstitute As New WIC.Participant.DietIntakeContact


        Try
            If Me.IsOnLine = True Then

                tr = New DataAccess.Translator
                '' convert the original object to its xmlString representation
                tr.toXML(dietIntakeContact, sXmlData)
                '' and Save DietIntakeContact
                sXmlPayLoad = ServiceInstance.ParticipantServices.SaveDietIntake(sXmlData)
                '' and reconstitute the object 
                tr.fromXML(sXmlPayLoad, objectToReconstitute)
                tr = Nothing
            Else
                Dim pManager As New WIC.Participant.ParticipantManager
                ' The blank DietIntakeContact created above is replaced here, so it is only used
                ' on the online path.
                objectToReconstitute = pManager.SaveDietIntake(dietIntakeContact)
                pManager = Nothing
            End If
        Catch ex As Exception
            Throw ex
        End Try
        Return objectToReconstitute


    End Function

#End Region

#Region "StateProfile"
    ''' <summary>
    ''' Reads the state profile; no key is passed. A manager is created when declared and replaced
    ''' by a second instance on the offline path. Online, ReadXMLResponse fills a new StateProfile.
    ''' If a branch throws, the exception is rethrown before the Return, so stateProfile is returned
    ''' only after one branch has assigned it.
    ''' </summary>
    Public Function GetStateProfile() As WIC.Common.StateProfile
        Dim pManager As New WIC.Participant.ParticipantManager
        Dim stateProfile As WIC.Common.StateProfile
        Dim xmlReply As String
        Dim xmlTrans As New DRALENIA.BPDS.DataAccess.Translator
        Dim notification As String = String.Empty
        Dim exception As String = String.Empty

        Try
            If Me.IsOnLine Then
                stateProfile = New WIC.Common.StateProfile
                xmlReply = ServiceInstance.ParticipantServices.GetStateProfile()
                ' Unlike GetGSChangeHouseholdId, the reply is not checked for Nothing or blank
                ' before parsing.
                xmlTrans.ReadXMLResponse(xmlReply, stateProfile, exception, notification)
            Else
                pManager = New WIC.Participant.ParticipantManager
                ' Offline, the profile comes straight from the manager.
                stateProfile = pManager.GetStateProfile
            End If
        Catch ex As Exception
            Throw ex
        Finally
            xmlTrans = Nothing
            If Not pManager Is Nothing Then
                pManager = Nothing
            End If
        End Try
        Return stateProfile

    End Function
#End Region

End Class
