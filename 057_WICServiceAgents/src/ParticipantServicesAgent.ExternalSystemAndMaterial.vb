' Each public method here routes a participant-side request by the IsOnLine flag, and most follow
' the same pattern. Online, it calls the matching operation on
' ServiceInstance.ParticipantServices(), then turns the XML or DataSet reply into a typed object
' with a Translator, ObjectTranslator or DataSetTranslator. Offline, it either delegates to a
' local ParticipantManager or returns a default value. The external-system (Velvirex) calls that
' find, insert, match or update participants send service failures to
' VelvirexServicesAgent.HandleException with an Action chosen for the operation. The material and
' adjunctive eligibility calls rethrow failures to the caller instead.
Imports WIC.Participant
Imports WIC.Common
Imports WIC.LocalCache

Partial Public Class ParticipantServicesAgent
    Inherits ServiceAgentBase

    ''' <summary>
    ''' Returns a new, unpopulated EBTCardAccount when the online reply is empty. Offline, it
    ''' returns whatever the local ParticipantManager lookup gives back.
    ''' </summary>
    Public Function GetActiveEBTCardAccount(ByVal EBAccountId As String) As EBTCardAccount

        Dim EAcct As New EBTCardAccount

        Try
            If IsOnLine Then
                Dim xml As String
                Dim request As String = String.Empty
                Dim response As String = String.Empty
                xml = ServiceInstance.ParticipantServices().GetActiveEBTCardAccount(EBAccountId)
                ' An empty reply skips translation, so the caller receives the blank account
                ' created above rather than an error.
                If xml.Length > 0 Then
                    Dim t As New DRALENIA.BPDS.DataAccess.Translator
                    ' The request and response strings are handed to ReadXMLResponse alongside
                    ' EAcct, which it populates from the reply XML.
                    t.ReadXMLResponse(xml, EAcct, response, request)
                    t = Nothing
                End If
            Else
                Dim ParticipantMngr As New ParticipantManager
                EAcct = ParticipantMngr.GetActiveEBTCardAccount(EBAccountId)
                ParticipantMngr = Nothing
            End If

        Catch ex As Exception

            Throw ex
        End Try

        Return EAcct
    End Function


    ''' <summary>
    ''' Online, the reply is unwrapped to a string and then converted to Boolean. Offline, the local
    ''' manager answers directly. Any failure, including a conversion failure, is rethrown.
    ''' </summary>
    Public Function HasChangeInRiskfactors(ByVal statewicid As String) As Boolean

        Try
            If IsOnLine Then
                Dim xml As String
                Dim Ebt As String

                Dim t As New DRALENIA.BPDS.DataAccess.Translator

                xml = ServiceInstance.ParticipantServices().HasChangeInRiskfactors(statewicid)
                Ebt = String.Empty
                ' fromXML writes the unwrapped value into Ebt, which starts as an empty string so
                ' there is a defined value before translation.
                t.fromXML(xml, Ebt)
                ' CBool accepts text such as "True", "False" or a numeric string. Any other text
                ' raises InvalidCastException, which the Catch rethrows.
                HasChangeInRiskfactors = CBool(Ebt)
                t = Nothing
            Else
                Dim pm As New WIC.Participant.ParticipantManager
                HasChangeInRiskfactors = pm.HasChangeInRiskFactors(statewicid)
                pm = Nothing
            End If
        Catch ex As Exception

            Throw ex
        End Try
    End Function
#Region "Participant Services"

    ''' <summary>
    ''' Offline there is no local search: the result is an empty ParticipantListItems. The same
    ''' empty list comes back online if the service call fails and HandleException returns normally.
    ''' </summary>
    Public Function SearchExternalSystem(ByVal DCN As String, ByVal SSN As String, ByVal LastName As String, ByVal FirstName As String, ByVal DOB As String, ByVal Gender As String) As ParticipantListItems

        Dim Returnresults As New ParticipantListItems
        If IsOnLine Then

            Try
                Dim xml As String = ServiceInstance.ParticipantServices.SearchExternalSystem(DCN, SSN, LastName, FirstName, DOB, Gender)
                Returnresults = ObjectTranslator.fromXML(xml, GetType(ParticipantListItems))

            Catch ex As Exception
                ' The Action passed to the handler depends on which search key the caller
                ' supplied, checked in priority order: DCN, then SSN, then name. For example, an
                ' empty DCN with a non-empty SSN reports DetermineSDUP_SSN, even if names were
                ' also given.
                If Not String.IsNullOrEmpty(DCN) Then

                    VelvirexServicesAgent.HandleException(ex, VelvirexServicesAgent.Action.DetermineSDUP_DCN)
                ElseIf Not String.IsNullOrEmpty(SSN) Then
                    VelvirexServicesAgent.HandleException(ex, VelvirexServicesAgent.Action.DetermineSDUP_SSN)
                Else
                    VelvirexServicesAgent.HandleException(ex, VelvirexServicesAgent.Action.DetermineSDUP_Name)
                End If

            End Try

        End If

        Return Returnresults

    End Function

    ''' <summary>
    ''' Returns the DCN assigned by the external system. It returns an empty string offline, or when
    ''' the call fails and HandleException does not rethrow.
    ''' </summary>
    Public Function InsertNewParticipantAndReturnDCN(ByVal LastName As String, ByVal FirstName As String,
                                                     ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String,
                                                     ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String) As String

        Dim DCN As String = ""

        If IsOnLine Then
            Try
                ' The service reply is unwrapped to its raw value and assigned to the String DCN.
                DCN = ObjectTranslator.fromXMLtoRawValue(ServiceInstance.ParticipantServices().InsertNewParticipantAndReturnDCN(
                    LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language))
            Catch ex As Exception
                VelvirexServicesAgent.HandleException(ex,
                    VelvirexServicesAgent.Action.InsertParticipant)
            End Try
        End If

        Return DCN

    End Function

    ''' <summary>
    ''' Offline, the function reaches End Function without a Return, so Visual Basic yields the
    ''' Boolean default, False. Online, failures are not caught here and reach the caller.
    ''' </summary>
    Public Function SaveExternalIDs(ByVal NewParticipants As OfflineParticipantManager) As Boolean

        If IsOnLine Then
            Dim ds As New DataSet
            ' The participant table is merged into a fresh DataSet so that GetXml can serialize it
            ' as a whole dataset document for the service.
            Dim dt As DataTable = NewParticipants.GetParticipantTable()
            ds.Merge(dt)
            Dim DSxml As String = ds.GetXml()
            Dim xml As String = ServiceInstance.ParticipantServices().SaveExternalIDs(DSxml)
            ' The reply is passed through CheckForException before True is returned, so True is
            ' reached only after that check completes.
            Common.ObjectTranslator.CheckForException(xml)
            Return True
        End If

    End Function

    ''' <summary>
    ''' Offline, this returns the empty OfflineParticipantManager created at the start, with no
    ''' participant table assigned.
    ''' </summary>
    Public Function CompileListOfParticipantsWithoutExternalID(ByVal ForAgencyID As String, ByVal ForClinicID As String) As OfflineParticipantManager

        Dim opm As New OfflineParticipantManager

        If IsOnLine Then

            opm = New OfflineParticipantManager
            Dim ds As DataSet

            Dim returnxml As String = ServiceInstance.ParticipantServices().CompileListOfParticipantsWithoutExternalID(ForAgencyID, ForClinicID)
            Dim reader As New System.IO.StringReader(returnxml)
            ds = New DataSet
            ' The reply XML is loaded into an untyped DataSet. Only its first table is used.
            ds.ReadXml(reader)

            ' Tables(0) requires the reply to contain at least one table; with none, the index
            ' lookup throws and the exception reaches the caller.
            opm.AssignParticipantTable(ds.Tables(0))

        End If

        Return opm

    End Function

    ''' <summary>
    ''' Unlike its neighbours, this passes the service's string reply back without XML translation
    ''' or exception handling. Offline, it returns an empty string.
    ''' </summary>
    Public Function UpdateParticipantInVelvirex(ByVal DCN As String, ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal SSN As String, ByVal Gender As String, ByVal DOB As String, ByVal RaceCode As String, ByVal Language As String) As String

        If IsOnLine Then
            Return ServiceInstance.ParticipantServices().UpdateParticipantInVelvirex(DCN, LastName, FirstName, MiddleInitial, SSN, Gender, DOB, RaceCode, Language)
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Offline, or after a failure that HandleException does not rethrow, the returned
    ''' VelvirexDupData has SDUPresult set to 5, the same value on both paths.
    ''' </summary>
    Public Function DetermineSDUP(ByVal ExternalId As String) As VelvirexDupData

        Dim Dup As New VelvirexDupData

        If IsOnLine Then
            Try

                Dim xml As String = ServiceInstance.ParticipantServices().DetermineSDUP(ExternalId)
                ' fromXML is given the target type and its result is assigned to Dup, replacing
                ' the default instance created above.
                Dup = ObjectTranslator.fromXML(xml, GetType(VelvirexDupData))

            Catch ex As Exception
                VelvirexServicesAgent.HandleException(ex, VelvirexServicesAgent.Action.DetermineSDUP)
                Dup.SDUPresult = 5
            End Try
        Else
            Dup.SDUPresult = 5
        End If

        Return Dup

    End Function

    ''' <summary>
    ''' Offline, or after a failure that HandleException does not rethrow, this returns a fresh
    ''' VelvirexUpdateData with no flags set.
    ''' </summary>
    Public Function GetAutomaticExternalUpdateData(ByVal ExternalId As String) As VelvirexUpdateData

        Dim UpdateData As New VelvirexUpdateData

        If IsOnLine Then

            Try

                ' An empty or Nothing ExternalId makes no service call; the returned data only has
                ' RecordNotFoundInCommonArea set to True.
                If Not String.IsNullOrEmpty(ExternalId) Then


                    Dim xml As String = ServiceInstance.ParticipantServices().DetermineAutomaticUpdates(ExternalId)
                    UpdateData = ObjectTranslator.fromXML(xml, GetType(VelvirexUpdateData))

                Else
                    UpdateData.RecordNotFoundInCommonArea = True
                End If

            Catch ex As Exception
                VelvirexServicesAgent.HandleException(ex, VelvirexServicesAgent.Action.DetermineAutomaticUpdates)
            End Try


        End If

        Return UpdateData

    End Function

    ''' <summary>
    ''' Serializes the update data to XML, sends it to the service, and converts the raw reply to
    ''' Boolean. Offline, it returns False, because New Boolean is the type's default. The bare
    ''' Throw rethrows the original exception unchanged.
    ''' </summary>
    Public Function SaveAutomaticExternalUpdates(ByVal UpdateData As VelvirexUpdateData) As Boolean

        If IsOnLine Then

            Try

                ' The second argument to toXML is False here and in the two neighbouring update
                ' methods, while SaveMaterialContact passes True.
                Dim xmlUpdates As String = ObjectTranslator.toXML(UpdateData, False)
                Dim materialxml As String = ServiceInstance.ParticipantServices().SaveAutomaticExternalUpdates(xmlUpdates)
                Return ObjectTranslator.fromXMLtoRawValue(materialxml)

            Catch ex As Exception

                Throw
            End Try
        Else
            Return New Boolean
        End If

    End Function
    ''' <summary>
    ''' Same sequence as SaveAutomaticExternalUpdates, but it calls the service's approval
    ''' operation. Offline, it returns False.
    ''' </summary>
    Public Function SaveApprovalExternalUpdates(ByVal UpdateData As VelvirexUpdateData) As Boolean

        If IsOnLine Then

            Try

                Dim xmlUpdates As String = ObjectTranslator.toXML(UpdateData, False)
                Dim materialxml As String = ServiceInstance.ParticipantServices().SaveApprovalExternalUpdates(xmlUpdates)
                Return ObjectTranslator.fromXMLtoRawValue(materialxml)

            Catch ex As Exception

                Throw
            End Try
        Else
            Return New Boolean
        End If

    End Function

    ''' <summary>
    ''' Same sequence as the two save methods, sending the update data to the reject operation.
    ''' Offline, it returns False.
    ''' </summary>
    Public Function RejectExternalUpdates(ByVal UpdateData As VelvirexUpdateData) As Boolean

        If IsOnLine Then

            Try

                Dim xmlUpdates As String = ObjectTranslator.toXML(UpdateData, False)
                Dim xml As String = ServiceInstance.ParticipantServices().RejectExternalUpdates(xmlUpdates)
                Return ObjectTranslator.fromXMLtoRawValue(xml)

            Catch ex As Exception

                Throw
            End Try


        Else
            Return New Boolean
        End If

    End Function

    ''' <summary>
    ''' The four dup and undup save methods below share this body and differ only in the service
    ''' operation they call. Each one serializes the dup data with a Translator, sends it, and reads
    ''' the reply back into rc. Offline, rc keeps its initial value and the method returns False.
    ''' </summary>
    Public Function SaveDupScenerio1(ByVal DupData As VelvirexDupData) As Boolean

        ' Assigning Nothing to a Boolean gives False, which is the result whenever the method is
        ' offline.
        Dim rc As Boolean = Nothing
        Dim requestxml As String = String.Empty
        Dim responsexml As String
        Dim ErrMsg As String = String.Empty
        Dim Request As String = String.Empty

        If IsOnLine Then
            Try

                Dim t As New DRALENIA.BPDS.DataAccess.Translator
                ' toXML writes the serialized DupData into requestxml, which begins as an empty
                ' string.
                t.toXML(DupData, requestxml)
                responsexml = ServiceInstance.ParticipantServices().SaveDupScenerio1(requestxml)
                ' ReadXMLResponse is handed rc to set from the reply, together with the
                ' error-message and request strings.
                t.ReadXMLResponse(responsexml, rc, ErrMsg, Request)
                t = Nothing
            Catch ex As Exception

                Throw ex
            End Try

        End If

        Return rc

    End Function

    ''' <summary>
    ''' Identical to SaveDupScenerio1 except that it calls the service's SaveDupScenerio2 operation.
    ''' Offline, it returns False.
    ''' </summary>
    Public Function SaveDupScenerio2(ByVal DupData As VelvirexDupData) As Boolean

        Dim rc As Boolean = Nothing
        Dim requestxml As String = String.Empty
        Dim responsexml As String
        Dim ErrMsg As String = String.Empty
        Dim Request As String = String.Empty

        If IsOnLine Then
            Try

                Dim t As New DRALENIA.BPDS.DataAccess.Translator
                t.toXML(DupData, requestxml)
                responsexml = ServiceInstance.ParticipantServices().SaveDupScenerio2(requestxml)
                t.ReadXMLResponse(responsexml, rc, ErrMsg, Request)
                t = Nothing
            Catch ex As Exception

                Throw ex
            End Try

        End If

        Return rc

    End Function

    ''' <summary>
    ''' Identical to SaveDupScenerio1 except that it calls SaveUnDupScenerio1 on the service.
    ''' Offline, it returns False.
    ''' </summary>
    Public Function SaveUnDupScenerio1(ByVal DupData As VelvirexDupData) As Boolean

        Dim rc As Boolean = Nothing
        Dim requestxml As String = String.Empty
        Dim responsexml As String
        Dim ErrMsg As String = String.Empty
        Dim Request As String = String.Empty

        If IsOnLine Then
            Try

                Dim t As New DRALENIA.BPDS.DataAccess.Translator
                t.toXML(DupData, requestxml)
                responsexml = ServiceInstance.ParticipantServices().SaveUnDupScenerio1(requestxml)
                t.ReadXMLResponse(responsexml, rc, ErrMsg, Request)
                t = Nothing
            Catch ex As Exception

                Throw ex
            End Try

        End If

        Return rc

    End Function

    ''' <summary>
    ''' Identical to SaveDupScenerio1 except that it calls SaveUnDupScenerio2 on the service.
    ''' Offline, it returns False.
    ''' </summary>
    Public Function SaveUnDupScenerio2(ByVal DupData As VelvirexDupData) As Boolean

        Dim rc As Boolean = Nothing
        Dim requestxml As String = String.Empty
        Dim responsexml As String
        Dim ErrMsg As String = String.Empty
        Dim Request As String = String.Empty

        If IsOnLine Then

            Try

                Dim t As New DRALENIA.BPDS.DataAccess.Translator
                t.toXML(DupData, requestxml)
                responsexml = ServiceInstance.ParticipantServices().SaveUnDupScenerio2(requestxml)
                t.ReadXMLResponse(responsexml, rc, ErrMsg, Request)
                t = Nothing
            Catch ex As Exception

                Throw ex
            End Try

        End If

        Return rc

    End Function

    ''' <summary>
    ''' Unlike the other methods, this does not check IsOnLine first: it always attempts the service
    ''' call. The raw reply is converted to Boolean.
    ''' </summary>
    Public Function IsExternalSystemAvailable() As Boolean

        Try
            Dim xml As String = ServiceInstance.ParticipantServices().IsExternalSystemAvailable()
            Return ObjectTranslator.fromXMLtoRawValue(xml)
        Catch ex As Exception
            ' On failure, the configured external system state decides the outcome. ToUpper makes
            ' the comparison with "MO" case-insensitive, so "mo" or "Mo" also match.
            Dim state As String = BusinessRules.GetExternalSystemState.ToUpper

            Select Case state
                Case "MO"
                    VelvirexServicesAgent.HandleException(ex, VelvirexServicesAgent.Action.AutomaticExternalUpdates)
                    ' False is returned only if HandleException returns normally instead of
                    ' throwing.
                    Return False
                Case Else
                    ' For any other state, the bare Throw rethrows the original exception with its
                    ' stack trace intact.
                    Throw
            End Select

        End Try

    End Function

#End Region

#Region "Material"

    ''' <summary>
    ''' GetMaterial fills a dataset dsMaterial and returns it.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function GetMaterial() As WIC.Participant.dsMaterial

        ' Online, the reply XML is read directly into a typed dsMaterial. Offline, the local
        ' manager's dataset replaces this instance.
        Dim returnds As New WIC.Participant.dsMaterial

        Try
            If IsOnLine Then

                Dim dst As New WIC.Common.DataSetTranslator

                Dim returnxml As String = ServiceInstance.ParticipantServices().GetMaterial()
                ' CheckForException runs on the raw reply text before ReadXml parses it into the
                ' dataset.
                dst.CheckForException(returnxml)

                Dim reader As New System.IO.StringReader(returnxml)
                returnds.ReadXml(reader)
                Return returnds
            Else
                Dim ParticipantMngr As New ParticipantManager
                returnds = ParticipantMngr.GetMaterial()
                ParticipantMngr = Nothing
                Return returnds
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Gets a material name from a material id.
    ''' </summary>
    ''' <param name="materialid">material id</param>
    ''' <returns>material name or empty string</returns>
    ''' <remarks></remarks>
    Public Function GetMaterialNameByID(ByVal materialid As Integer) As String

        Dim returnString As String

        Try
            If IsOnLine Then

                ' Online, the service's string result is returned as is, with no XML unwrapping,
                ' unlike the translator-based methods above.
                returnString = ServiceInstance.ParticipantServices().GetMaterialNameByID(materialid)

                Return returnString
            Else
                Dim ParticipantMngr As New ParticipantManager
                returnString = ParticipantMngr.GetMaterialNameByID(materialid)
                ParticipantMngr = Nothing
                Return returnString
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function
    ''' <summary>
    ''' Gets a material id from a material name and type.
    ''' </summary>
    ''' <param name="materialname">material name</param>
    ''' <param name="wicStatus">wic status of full, transfer or prenatal</param>
    ''' <returns>material id or zero</returns>
    ''' <remarks></remarks>
    Public Function GetMaterialIDByName(ByVal materialname As String, ByVal wicStatus As String) As Integer

        Dim returnInt As Integer
        Try
            If IsOnLine Then

                ' The online integer result comes straight from the service call, without XML
                ' translation.
                returnInt = ServiceInstance.ParticipantServices().GetMaterialIDByName(materialname, wicStatus)

                Return returnInt
            Else
                Dim ParticipantMngr As New ParticipantManager
                returnInt = ParticipantMngr.GetMaterialIDByName(materialname, wicStatus)
                ParticipantMngr = Nothing
                Return returnInt
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Calls the SaveMaterial routine through the Facade and returns a DataSet Material
    ''' </summary>
    ''' <param name="dsMaterial">A dataset material</param>
    ''' <returns>A dataset material</returns>
    ''' <remarks></remarks>
    Public Function SaveMaterial(ByVal dsMaterial As WIC.Participant.dsMaterial) As WIC.Participant.dsMaterial

        ' The typed dsMaterial is merged into a plain DataSet before the service call. The DataSet
        ' reply is then merged into a new typed dsMaterial, so the caller always gets the typed
        ' class back.
        Dim CallerCds As New DataSet
        Dim ReturnCds As New DataSet
        Dim returndsMaterial As New WIC.Participant.dsMaterial
        Try

            If IsOnLine Then

                CallerCds.Merge(dsMaterial)
                ReturnCds = ServiceInstance.ParticipantServices().SaveMaterial(CallerCds)
                ' Merge copies the returned rows into the typed dataset, which must have
                ' compatible table definitions for the data to land in its typed tables.
                returndsMaterial.Merge(ReturnCds)
                Return returndsMaterial

            Else
                Dim ParticipantMngr As New ParticipantManager
                returndsMaterial = ParticipantMngr.SaveMaterial(dsMaterial)
                ParticipantMngr = Nothing
                Return returndsMaterial
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Same read pattern as GetMaterial: online, the reply is checked and then loaded into a typed
    ''' dsMaterialContact; offline, the local manager supplies it.
    ''' </summary>
    Public Function GetMaterialContact() As WIC.Participant.dsMaterialContact

        Dim returnds As New WIC.Participant.dsMaterialContact

        Try
            If IsOnLine Then

                Dim dst As New WIC.Common.DataSetTranslator

                ' The unparameterised service call returns the whole material contact set as
                ' dataset XML.
                Dim returnxml As String = ServiceInstance.ParticipantServices().GetMaterialContact()
                dst.CheckForException(returnxml)

                Dim reader As New System.IO.StringReader(returnxml)
                returnds.ReadXml(reader)
                Return returnds

            Else
                Dim ParticipantMngr As New ParticipantManager
                returnds = ParticipantMngr.GetMaterialContact()
                ParticipantMngr = Nothing
                Return returnds
            End If

        Catch ex As Exception
            Throw ex
        End Try


    End Function

    Public Function GetMaterialContactByStatewicid(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String) As MaterialConts

        ' A ParticipantManager and a Translator are both created up front on either path, although
        ' each path uses only one of them. The Finally block clears both references whether or not
        ' an exception occurs.
        Dim ParticipantMngr As New ParticipantManager
        Dim xmlTranslate As New DRALENIA.BPDS.DataAccess.Translator
        Dim xml As String
        Dim Request As String = String.Empty
        Dim Response As String = String.Empty
        Dim returnMaterialConts As New MaterialConts
        Try
            If IsOnLine Then
                xml = ServiceInstance.ParticipantServices().GetMaterialContactByStatewicid(statewicid, materialdate, materialid)
                ' ReadXMLResponse is handed the new MaterialConts to populate from the reply.
                xmlTranslate.ReadXMLResponse(xml, returnMaterialConts, Response, Request)
            Else
                returnMaterialConts = ParticipantMngr.GetMaterialContactByStatewicid(statewicid, materialdate, materialid)
            End If
        Catch ex As Exception
            Throw ex
        Finally
            xmlTranslate = Nothing
            ParticipantMngr = Nothing
        End Try

        Return returnMaterialConts
    End Function
    ''' <summary>
    ''' Returns a list of material IDs as strings. Online, it parses the reply into a
    ''' GenericListOfString. Offline, it takes the local manager's list. Neither path catches
    ''' exceptions.
    ''' </summary>
    Public Function GetMaterialIDsInUse() As List(Of String)
        Dim lstMaterialMapping As List(Of String)
        Dim ParticipantMngr As ParticipantManager = Nothing

        lstMaterialMapping = New List(Of String)
        If IsOnLine Then
            Dim SCTranslator As New DRALENIA.BPDS.DataAccess.Translator()
            Dim responsexml As String = String.Empty
            ' gls is constructed with Nothing before the call, so it exists even if the reply is
            ' empty and parsing is skipped.
            Dim gls As New Common.GenericListOfString(Nothing)
            responsexml = ServiceInstance.ParticipantServices().GetMaterialIDsInUse()

            ' The reply goes through ExceptionTranslator.CheckForException before any parsing.
            Common.ExceptionTranslator.CheckForException(responsexml)
            ' Only a non-empty reply is parsed; for an empty reply, the list comes from gls as it
            ' was constructed.
            If (responsexml <> String.Empty) Then

                SCTranslator.fromXML(responsexml, gls)

            End If
            lstMaterialMapping = gls.GetList
        Else
            ' The manager is created only on the offline path. Its variable starts as Nothing and
            ' is not otherwise used.
            ParticipantMngr = New ParticipantManager()
            lstMaterialMapping = ParticipantMngr.GetMaterialIDsInUse()
        End If
        Return lstMaterialMapping
    End Function

    ''' <summary>
    ''' Both paths wrap the delete in Try blocks that only rethrow, so any failure reaches the
    ''' caller. The Sub returns nothing to confirm the delete.
    ''' </summary>
    Public Sub DeleteMaterialContact(ByVal statewicid As String, ByVal materialdate As String, ByVal materialid As String)

        If IsOnLine Then

            Try
                ServiceInstance.ParticipantServices.DeleteMaterialContact(statewicid, materialdate, materialid)
            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim ParticipantMngr As New ParticipantManager
                ParticipantMngr.DeleteMaterialContact(statewicid, materialdate, materialid)
                ParticipantMngr = Nothing
            Catch ex As Exception
                Throw ex
            End Try
        End If


    End Sub

    ''' <summary>
    ''' Online, the whole DataSet is serialized and the service reply is passed through
    ''' CheckForException. Offline, the DataSet goes straight to the local manager. Neither path
    ''' catches exceptions.
    ''' </summary>
    Public Sub SaveMaterialContact(ByVal MaterialContacts As DataSet)


        If IsOnLine Then
            ' This toXML call passes True as its second argument, unlike the False used by the
            ' external update methods.
            Dim materialxml As String = Common.ObjectTranslator.toXML(MaterialContacts, True)
            Common.ObjectTranslator.CheckForException(ServiceInstance.ParticipantServices().SaveMaterialContact(materialxml))
        Else
            Dim ParticipantMngr As New ParticipantManager
            ParticipantMngr.SaveMaterialContact(MaterialContacts)
        End If


    End Sub


    ''' <summary>
    ''' GetAdjunctiveEligibility fills a dataset dsAdjunctiveEligibility and returns it.
    ''' </summary>
    ''' <returns>returns a filled dsAdjunctiveEligibility</returns>
    ''' <remarks>This routine calls the GetAdjunctiveEligibility 
    ''' of the facade, converts the XML returned into a dataset and hands it to the calling functions.</remarks>
    Public Function GetAdjunctiveEligibility() As WIC.Participant.dsAdjunctiveEligibility

        ' The online path checks the raw reply with CheckForException before loading it into a
        ' typed dsAdjunctiveEligibility. Offline, the local manager's dataset replaces the new
        ' instance.
        Dim returnds As New WIC.Participant.dsAdjunctiveEligibility

        Try
            If IsOnLine Then

                Dim dst As New WIC.Common.DataSetTranslator

                Dim returnxml As String = ServiceInstance.ParticipantServices.GetAdjunctiveEligibility()
                dst.CheckForException(returnxml)

                Dim reader As New System.IO.StringReader(returnxml)
                returnds.ReadXml(reader)
                Return returnds
            Else
                Dim ParticipantMngr As New ParticipantManager
                returnds = ParticipantMngr.GetAdjunctiveEligibility()
                ParticipantMngr = Nothing
                Return returnds
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

    ''' <summary>
    ''' Calls the SaveAdjunctiveEligibility routine through the Facade and returns a DataSet AdjunctiveEligibility
    ''' </summary>
    ''' <param name="dsAdjunctiveEligibility">dataset to be saved</param>
    ''' <returns>A dataset of AdjunctiveEligibility</returns>
    ''' <remarks>First creates a dataset that is populated with the dsAdjunctiveEligibility that is passed to this 
    ''' method. It hands that dataset off to the Facade for saving the dataset and retrieving the 
    ''' annual eligibility and with it the AdjunctiveEligibilityID. This id is merged into the
    ''' dsAdjunctiveEligibility and handed back.</remarks>
    Public Function SaveAdjunctiveEligibility(ByVal dsAdjunctiveEligibility As WIC.Participant.dsAdjunctiveEligibility) As WIC.Participant.dsAdjunctiveEligibility

        Dim CallerDs As New DataSet
        Dim ReturnCds As New DataSet
        Dim returndsAdjunctiveEligibility As New WIC.Participant.dsAdjunctiveEligibility

        Try
            If IsOnLine Then

                ' A plain DataSet carries the typed data to the service, mirroring the two-merge
                ' round trip in SaveMaterial.
                CallerDs.Merge(dsAdjunctiveEligibility)
                ReturnCds = ServiceInstance.ParticipantServices.SaveAdjunctiveEligibility(CallerDs)
                returndsAdjunctiveEligibility.Merge(ReturnCds)
                Return returndsAdjunctiveEligibility

            Else
                Dim ParticipantMngr As New ParticipantManager
                returndsAdjunctiveEligibility = ParticipantMngr.SaveAdjunctiveEligibility(dsAdjunctiveEligibility)
                ParticipantMngr = Nothing
                Return returndsAdjunctiveEligibility
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' GetAdjunctiveEligibilityContact returns the AdjunctiveEligibility for the given contactId
    ''' </summary>
    ''' <returns>a dataset of AdjunctiveEligibility</returns>
    ''' <remarks>GetAdjunctiveEligibilityContact fills a dataset of type dsAdjEligibilityContact.
    ''' If this agent is runnning online, it will call the web service to run the stored procedure
    ''' located there, get the xml and convert it to the correct type of dataset and return it.
    ''' If this agent is runnning off line, then it will call the ParticipantManager
    ''' To run the same stored procedure located on the local server.</remarks>
    Public Function GetAdjunctiveEligibilityContact() As WIC.Participant.dsAdjEligibilityContact

        ' Online results are post-processed after loading, while offline results are returned as
        ' the manager produces them, without the date reformatting below.
        Dim returnds As New WIC.Participant.dsAdjEligibilityContact
        Dim dr As WIC.Participant.dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow

        Try
            If IsOnLine Then

                Dim dst As New WIC.Common.DataSetTranslator

                Dim returnxml As String = ServiceInstance.ParticipantServices.GetAdjunctiveEligibilityContact()
                dst.CheckForException(returnxml)

                Dim reader As New System.IO.StringReader(returnxml)
                returnds.ReadXml(reader)

                ' Each row's SCREENDATE is reassigned through Format with the pattern
                ' "MM/dd/yyyy": two-digit month, two-digit day and four-digit year, separated by
                ' slashes. Format returns text, so it is assigned back to the column by implicit
                ' conversion. An empty table leaves the loop with nothing to do.
                For Each dr In returnds.INCOMECONTACTADJUNCTIVEITEM.Rows
                    dr.SCREENDATE = Format(dr.SCREENDATE, "MM/dd/yyyy")
                Next

                Return returnds

            Else
                Dim ParticipantMngr As New ParticipantManager
                returnds = ParticipantMngr.GetAdjunctiveEligibilityContact()
                ParticipantMngr = Nothing
                Return returnds

            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function


    ''' <summary>
    ''' GetAdjEligContactByStateWicID returns a dataset of AdjunctiveEligibility for which eligibility 
    ''' with matching contactid.
    ''' </summary>    
    ''' <param name="StateWicId"> is the contact WicID</param>
    ''' <returns>getAdjEligContactByStateWicIdRow</returns>
    ''' <remarks><para>    GetAdjEligContactByStateWicId fills a dataset of type GetAdjEligContactByStateWicId.
    ''' It will call the participant facade 
    ''' with parameter name "StateWicId" of the same type as passed to this routine. It will convert the xml 
    ''' returned by the facade into the dataset and pass for the calling routine.
    '''	</para></remarks>
    Public Function GetAdjEligContactByStateWicID(ByVal StateWicID As String) As WIC.Participant.dsAdjEligibilityContact

        ' Follows the same online and offline split as GetAdjunctiveEligibilityContact, narrowed
        ' to one StateWicID.
        Dim returnds As New WIC.Participant.dsAdjEligibilityContact
        Dim dr As WIC.Participant.dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow

        Try
            If IsOnLine Then

                Dim dst As New WIC.Common.DataSetTranslator

                Dim returnxml As String = ServiceInstance.ParticipantServices().GetAdjEligContactByStateWicID(StateWicID)
                dst.CheckForException(returnxml)

                Dim reader As New System.IO.StringReader(returnxml)
                returnds.ReadXml(reader)

                ' Only the online rows are rewritten to the "MM/dd/yyyy" pattern here, matching
                ' the handling in GetAdjunctiveEligibilityContact.
                For Each dr In returnds.INCOMECONTACTADJUNCTIVEITEM.Rows
                    dr.SCREENDATE = Format(dr.SCREENDATE, "MM/dd/yyyy")
                Next

                Return returnds
            Else

                Dim ParticipantMngr As New ParticipantManager
                returnds = ParticipantMngr.GetAdjEligContactByStateWicID(StateWicID)
                ParticipantMngr = Nothing
                Return returnds
            End If

        Catch ex As Exception
            Throw ex
        End Try


    End Function

    ''' <summary>
    ''' GetAdjEligContactByStateWicIDandScreenDate returns a dataset of AdjEligContactByStateWicIDandScreenDate
    ''' </summary>
    ''' <param name="StateWicID"> is a included parameter of AdjEligContactByStateWicIDandScreenDate item to be returned</param>
    ''' <param name="ScreenDate"> is a included parameter of AdjEligContactByStateWicIDandScreenDate item to be returned</param>
    ''' <returns>dsAdjEligContactByStateWicIDandScreenDate</returns>
    ''' <remarks> GetAdjEligContactByStateWicIDandScreenDate fills a dataset of type GetAdjEligContactByStateWicIDandScreenDate
    ''' </remarks>
    Public Function GetAdjEligContactByStateWicIDandScreenDate(ByVal StateWicID As String, ByVal ScreenDate As Date) As WIC.Participant.dsAdjEligibilityContact

        ' Narrows GetAdjEligContactByStateWicID further by screen date. The Date parameter is
        ' passed unchanged to either the service or the local manager.
        Dim returnds As New WIC.Participant.dsAdjEligibilityContact
        Dim dr As WIC.Participant.dsAdjEligibilityContact.INCOMECONTACTADJUNCTIVEITEMRow

        Try
            If IsOnLine Then

                Dim dst As New WIC.Common.DataSetTranslator
                ' ScreenDate is sent to the service as a Date value, while the rows returned have
                ' their SCREENDATE reformatted as text below.
                Dim returnxml As String = ServiceInstance.ParticipantServices().GetAdjEligContactByStateWicIDandScreenDate(StateWicID, ScreenDate)
                dst.CheckForException(returnxml)

                Dim reader As New System.IO.StringReader(returnxml)
                returnds.ReadXml(reader)

                ' The same "MM/dd/yyyy" reformatting applies, so all three contact lookups return
                ' online screen dates in one text pattern.
                For Each dr In returnds.INCOMECONTACTADJUNCTIVEITEM.Rows
                    dr.SCREENDATE = Format(dr.SCREENDATE, "MM/dd/yyyy")
                Next

                Return returnds

            Else

                Dim ParticipantMngr As New ParticipantManager
                returnds = ParticipantMngr.GetAdjEligContactByStateWicIDandScreenDate(StateWicID, ScreenDate)
                ParticipantMngr = Nothing
                Return returnds
            End If

        Catch ex As Exception
            Throw ex
        End Try

    End Function

#End Region
End Class
