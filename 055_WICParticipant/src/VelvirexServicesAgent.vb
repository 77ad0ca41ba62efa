Imports WIC.Common
Imports DRALENIA.BPDS.DataAccess

Public Class VelvirexServicesAgent

#Region "Constructors:  "
    ''' <summary>
    ''' Builds the service client and reads the hide-SSN rule immediately, so the URL must be
    ''' valid when the agent is constructed.
    ''' </summary>
    Public Sub New(ByVal WebServiceURL As String)
        Me.mServiceURL = WebServiceURL
        Me.CreateWebService()
    End Sub
#End Region

#Region "Public Methods:  "
    ''' <summary>
    ''' Sets an exception message if the agent can categorize the exception.
    ''' If it can NOT categorize the exception, THEN it rethrows the exception
    ''' </summary>
    Public Overloads Shared Sub HandleException(ByVal ex As Exception, ByVal Action As WIC.Participant.VelvirexServicesAgent.Action)

        ' mExceptionMessage starts as Nothing. Each check below runs only while it is still
        ' empty, so the first category that matches decides the message.
        Dim mExceptionMessage As String = Nothing
        Dim mMqPutter As Boolean = False
        Dim msg As String = Nothing

        'set mMqPutter and msg variables based on whether action is an MQ-Putter
        Select Case Action
            Case WIC.Participant.VelvirexServicesAgent.Action.DetermineSDUP
                mMqPutter = False
                msg = WIC.Participant.VelvirexServicesAgent.ExternalMethods.NameSearch
            Case WIC.Participant.VelvirexServicesAgent.Action.GetAutomaticExternalUpdateData
                mMqPutter = False
                msg = WIC.Participant.VelvirexServicesAgent.ExternalMethods.DCNSearch
            Case WIC.Participant.VelvirexServicesAgent.Action.InsertNewParticipantAndReturnDCN
                mMqPutter = True
                msg = WIC.Participant.VelvirexServicesAgent.ExternalMethods.InsertData
            Case WIC.Participant.VelvirexServicesAgent.Action.SearchExternalSystemDCN
                mMqPutter = False
                msg = WIC.Participant.VelvirexServicesAgent.ExternalMethods.DCNSearch
            Case WIC.Participant.VelvirexServicesAgent.Action.SearchExternalSystemSSN
                mMqPutter = False
                msg = WIC.Participant.VelvirexServicesAgent.ExternalMethods.SSNSearch
            Case WIC.Participant.VelvirexServicesAgent.Action.SearchExternalSystem
                mMqPutter = False
                msg = WIC.Participant.VelvirexServicesAgent.ExternalMethods.NameSearch
            Case Else
                mMqPutter = False
                ' Actions with no mapping, such as IsExternalSystemAvailable, report the enum
                ' member name itself.
                msg = System.Enum.GetName(GetType(WIC.Participant.VelvirexServicesAgent.Action), Action)
        End Select

        If String.IsNullOrEmpty(mExceptionMessage) Then
            ' Either the text of the message or the endpoint-not-found type marks the service
            ' address as unreachable.
            If ex.Message.Contains(" 404") OrElse TypeOf (ex) Is ServiceModel.EndpointNotFoundException Then
                mExceptionMessage = ResourceManager.GetString(10655, Nothing)
                'The call to the 404 page returns this:
                'The remote server returned an unexpected response: (404) Not Found.
            End If
        End If

        'TIMEOUT
        If String.IsNullOrEmpty(mExceptionMessage) AndAlso TypeOf (ex) Is TimeoutException Then
            If mMqPutter Then
                mExceptionMessage = ResourceManager.GetString(10660, WIC.Participant.VelvirexServicesAgent.SpiritName)
                'Spirit timed out while receiving an response from the {0} mainframe for a request to add a new participant at Common Area (DCN)."
                'InnerException / Message = The server was unable to process the request due to an internal error.  For more information about the error, either turn on IncludeExceptionDetailInFaults (either from ServiceBehaviorAttribute or from the <serviceDebug> configuration behavior) on the server in order to send the exception information back to the client, or turn on tracing as per the Microsoft .NET Framework SDK documentation and inspect the server trace logs.
            Else
                mExceptionMessage = ResourceManager.GetString(10658, Nothing)
                'The call to the {0} mainframe timed-out before it could retrieve the requested information from Common Area (DCN). "
                'InnerException / Message = The request channel timed out trying to send to the service. The time allotted to this operation may have been a portion of a longer timeout.
            End If
        End If

        'MQ or Protocol Error.
        If String.IsNullOrEmpty(mExceptionMessage) AndAlso TypeOf (ex) Is Web.Services.Protocols.SoapException Then
            Dim SoapEx As Web.Services.Protocols.SoapException = CType(ex, Web.Services.Protocols.SoapException)
            Dim SoapExMsg As String = SoapEx.Message.ToUpper
            ' The message was upper-cased above, so these tests do not depend on case.
            If SoapExMsg.Contains("DID NOT RECOGNIZE") AndAlso SoapExMsg.Contains("SOAPACTION") Then
                mExceptionMessage = ResourceManager.GetString(10656, msg)
                'Although Spirit does not handle this error, it is here for documenting purposes. "
                'The mainframe did not recognize a request: {0}.  Please notify Medical Services"
                'InnerException / Message = The server did not recognize the value of the HTTP Header SOAPAction:http://tempuri.org/DoDCNSearchOnDSS.  The potential solutions to this problem are 
                '1.  Make sure that the provided endpoint is correct.
                '2.  Add a new endpoint that supports this action (with an appropriate endpoint address) within the Web Service Description Language(WSDL) 'web.wsdl' supported by the server. 
                '3.  Obtain the correct Web Service Description Language(WSDL) file for the required service from the server and take the appropriate action as mentioned in the above points.
                '4.  Make sure that the service with the WSDL loaded supports the given soap action.
            ElseIf SoapExMsg.Contains("IBM.WMQ") Then
                If mMqPutter Then
                    mExceptionMessage = ResourceManager.GetString(10660, WIC.Participant.VelvirexServicesAgent.SpiritName)
                    'Spirit timed out while receiving an response from the {0} mainframe for a request to add a new participant at Common Area (DCN)."
                    'InnerException / Message = The server was unable to process the request due to an internal error.  For more information about the error, either turn on IncludeExceptionDetailInFaults (either from ServiceBehaviorAttribute or from the <serviceDebug> configuration behavior) on the server in order to send the exception information back to the client, or turn on tracing as per the Microsoft .NET Framework SDK documentation and inspect the server trace logs.
                Else
                    mExceptionMessage = ResourceManager.GetString(10657, Nothing)
                    'Spirit encountered an error while working with the {0} mainframe to retrieve information from Common Area (DCN).  Please notify your administrator.
                    'InnerException / Message = The server was unable to process the request due to an internal error.  For more information about the error, either turn on IncludeExceptionDetailInFaults (either from ServiceBehaviorAttribute or from the <serviceDebug> configuration behavior) on the server in order to send the exception information back to the client, or turn on tracing as per the Microsoft .NET Framework SDK documentation and inspect the server trace logs.
                End If
            ElseIf SoapExMsg.Contains(GetType(TimeoutException).Name.ToUpper) Then

                If mMqPutter Then
                    mExceptionMessage = ResourceManager.GetString(10660, WIC.Participant.VelvirexServicesAgent.SpiritName)
                    'Spirit timed out while receiving an response from the {0} mainframe for a request to add a new participant at Common Area (DCN)."
                    'InnerException / Message = The server was unable to process the request due to an internal error.  For more information about the error, either turn on IncludeExceptionDetailInFaults (either from ServiceBehaviorAttribute or from the <serviceDebug> configuration behavior) on the server in order to send the exception information back to the client, or turn on tracing as per the Microsoft .NET Framework SDK documentation and inspect the server trace logs.
                Else
                    mExceptionMessage = ResourceManager.GetString(10658, Nothing)
                    'The call to the {0} mainframe timed-out before it could retrieve the requested information from Common Area (DCN). "
                    'InnerException / Message = The request channel timed out trying to send to the service. The time allotted to this operation may have been a portion of a longer timeout.
                End If
            Else
                'We expect to only get here for the MQPutter query.
                If mMqPutter Then
                    mExceptionMessage = ResourceManager.GetString(10660, WIC.Participant.VelvirexServicesAgent.SpiritName)
                    'Spirit timed out while receiving an response from the {0} mainframe for a request to add a new participant at Common Area (DCN)."
                    'InnerException / Message = The server was unable to process the request due to an internal error.  For more information about the error, either turn on IncludeExceptionDetailInFaults (either from ServiceBehaviorAttribute or from the <serviceDebug> configuration behavior) on the server in order to send the exception information back to the client, or turn on tracing as per the Microsoft .NET Framework SDK documentation and inspect the server trace logs.
                Else
                    mExceptionMessage = ResourceManager.GetString(10657, Nothing)
                End If
            End If
        End If

        'Try to find a generic problem with the service.
        If String.IsNullOrEmpty(mExceptionMessage) Then
            ' These types are only checked after the SOAP-specific tests have found nothing,
            ' as a generic fallback.
            If TypeOf (ex) Is InvalidOperationException _
            OrElse TypeOf (ex) Is Net.WebException _
            OrElse TypeOf (ex) Is ServiceModel.ProtocolException Then
                If mMqPutter Then
                    mExceptionMessage = ResourceManager.GetString(10660, WIC.Participant.VelvirexServicesAgent.SpiritName)
                    'Spirit timed out while receiving an response from the {0} mainframe for a request to add a new participant at Common Area (DCN)."
                    'InnerException / Message = The server was unable to process the request due to an internal error.  For more information about the error, either turn on IncludeExceptionDetailInFaults (either from ServiceBehaviorAttribute or from the <serviceDebug> configuration behavior) on the server in order to send the exception information back to the client, or turn on tracing as per the Microsoft .NET Framework SDK documentation and inspect the server trace logs.
                Else
                    mExceptionMessage = ResourceManager.GetString(10659, Nothing)
                    'The mainframe is currently unavailable.  Please try again during normal mainframe hours (3am - 10pm MT, M-F; weekends 7am - 10pm MT).
                    'InnerException / Message = A generic problem, and links to more specific messages not captured.  They very every time I seem to try.
                End If
            End If
        End If

        ' A categorized failure is shown to the user and not rethrown, so the caller continues
        ' as if the call returned nothing. Uncategorized exceptions go back to the caller.
        If Not String.IsNullOrEmpty(mExceptionMessage) Then
            'The exception was detected and we can display a user friendly message (e.g. no need to throw)
            MsgBox(mExceptionMessage, MsgBoxStyle.Exclamation, WIC.Participant.VelvirexServicesAgent.ExceptionTitle)
        Else
            Throw ex
        End If

    End Sub

    ''' <summary>
    ''' DCN takes priority over SSN, and SSN over name. Only one kind of search runs. DCN and
    ''' SSN must not be Nothing, because Trim is called on both.
    ''' </summary>
    Public Function Search(ByVal DCN As String, ByVal SSN As String, ByVal LastName As String, ByVal FirstName As String, ByVal DOB As String, ByVal Gender As String) As ParticipantListItems
        Dim SearchResults As New ParticipantListItems

        Dim MaleResults As WIC.Participant.MQWS.ArrayOfDssSearchResponse = Nothing

        Dim IXRETRORequestParams As New WIC.Participant.MQWS.MQRequestParams
        Dim IXRETROData As WIC.Participant.MQWS.ArrayOfDssSearchResponse
        'Assign defaults

        IXRETROData = Nothing
        MaleResults = Nothing

        'Invoke IXRETRO
        If DCN.Trim.Length > 0 Then
            Dim request As New WIC.Participant.MQWS.ArrayOfAnyType
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.UserID, Threading.Thread.CurrentPrincipal.Identity.Name))
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.System, WIC.Participant.VelvirexServicesAgent.Values.System))
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.DCN, DCN))
            IXRETRORequestParams.Items = request

            IXRETROData = mVelvirexService.DoDCNSearchOnDSS(IXRETRORequestParams)

        ElseIf SSN.Trim.Length > 0 Then
            Dim request As New WIC.Participant.MQWS.ArrayOfAnyType
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.UserID, Threading.Thread.CurrentPrincipal.Identity.Name))
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.System, WIC.Participant.VelvirexServicesAgent.Values.System))
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.SSN, SSN))
            IXRETRORequestParams.Items = request

            IXRETROData = mVelvirexService.DoSSNSearchOnDSS(IXRETRORequestParams)

        Else  'SearchType must be Name Search
            Dim DOBDate As Date
            If IsDate(DOB) Then
                DOBDate = CDate(DOB)
            Else
                ' An unparseable DOB is sent as tomorrow's date, which is in the future,
                ' instead of a blank birth date field in the name search.
                DOBDate = Date.Today.AddDays(1)
            End If

            ' The name search sends no race data. The ethnicity and race items are built from
            ' an empty code.
            Dim RacialData As String = ""

            ' An empty Gender means the user searched both sexes. Two name searches run, one
            ' per sex, and their results are merged below. A non-empty Gender must have at
            ' least one character, since its first letter is sent.
            If Gender.Length = 0 Then
                'query both sexes since search forn user is both sexes
                Dim FemaleRequest As New WIC.Participant.MQWS.ArrayOfAnyType
                FemaleRequest.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.UserID, Threading.Thread.CurrentPrincipal.Identity.Name))
                FemaleRequest.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.System, WIC.Participant.VelvirexServicesAgent.Values.System))
                FemaleRequest.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.LastName, LastName.ToUpper))
                FemaleRequest.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Suffix, ""))
                FemaleRequest.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.FirstName, FirstName.ToUpper))
                FemaleRequest.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.MiddleName, ""))
                FemaleRequest.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Gender, WIC.Participant.VelvirexServicesAgent.Values.Female))
                FemaleRequest.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.BirthDate, DOBDate.ToString(WIC.Participant.VelvirexServicesAgent.DateFormat)))
                FemaleRequest.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.SSN, ""))
                FemaleRequest.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.DCN, ""))
                FemaleRequest.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.AssignDCN, WIC.Participant.VelvirexServicesAgent.Values.No))
                FemaleRequest.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Ethnicity, ToVelvirexEthnicityCode(RacialData)))
                FemaleRequest.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Race, ToVelvirexRaceCode(RacialData)))

                IXRETRORequestParams.Items = FemaleRequest
                IXRETROData = mVelvirexService.DoNameSearchOnDSS(IXRETRORequestParams)

                ' Index 6 is the Gender item, counting from UserID at 0. Only that item is
                ' swapped, so the male query reuses every other field. Moving or inserting any
                ' Add above it would overwrite the wrong field.
                FemaleRequest(6) = CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Gender, WIC.Participant.VelvirexServicesAgent.Values.Male)
                IXRETRORequestParams.Items = FemaleRequest
                MaleResults = mVelvirexService.DoNameSearchOnDSS(IXRETRORequestParams)
            Else
                Dim request As New WIC.Participant.MQWS.ArrayOfAnyType
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.UserID, Threading.Thread.CurrentPrincipal.Identity.Name))
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.System, WIC.Participant.VelvirexServicesAgent.Values.System))
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.LastName, LastName.ToUpper))
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Suffix, ""))
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.FirstName, FirstName.ToUpper))
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.MiddleName, ""))
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Gender, Gender.Substring(0, 1)))
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.BirthDate, DOBDate.ToString(WIC.Participant.VelvirexServicesAgent.DateFormat)))
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.SSN, ""))
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.DCN, ""))
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.AssignDCN, WIC.Participant.VelvirexServicesAgent.Values.No))
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Ethnicity, ToVelvirexEthnicityCode(RacialData)))
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Race, ToVelvirexRaceCode(RacialData)))
                IXRETRORequestParams.Items = request

                IXRETROData = mVelvirexService.DoNameSearchOnDSS(IXRETRORequestParams)
            End If


        End If

        ' Both result sets go through AddSearchResult. Female and male matches end up in one
        ' list, with no step that removes duplicates.
        If Not (IXRETROData Is Nothing) Then
            For Each rec As WIC.Participant.MQWS.DssSearchResponse In IXRETROData
                AddSearchResult(SearchResults, rec)
            Next
        End If
        If Not (MaleResults Is Nothing) Then
            For Each rec As WIC.Participant.MQWS.DssSearchResponse In MaleResults
                AddSearchResult(SearchResults, rec)
            Next
        End If

        ' PANNumber holds the concatenated name (see AddSearchResult), so this sorts the
        ' merged results by last, first and middle name.
        SearchResults.Sort(WIC.Participant.VelvirexServicesAgent.Keys.PANNumber, DRALENIA.BPDS.DataAccess.SortDirection.Ascending)

        Return SearchResults

    End Function

    ''' <summary>
    ''' Adds one mainframe record to the list. Records with no DCN, or with an alias name, are
    ''' skipped, so only primary-name records appear. DCN and MiddleName must not be Nothing.
    ''' </summary>
    Private Sub AddSearchResult(ByVal SearchResult As ParticipantListItems, ByVal response As WIC.Participant.MQWS.DssSearchResponse)
        Dim NewSearchResultRecord As ParticipantListItem = Nothing

        'this is the main method to add the new request...
        If Not response Is Nothing AndAlso response.DCN.Length > 0 Then
            If response.AliasName Is Nothing OrElse response.AliasName.Trim.Length = 0 Then

                NewSearchResultRecord = New ParticipantListItem
                ' The mainframe date format is tried first, then a general date parse. If both
                ' fail, DateOfBirth keeps its default value.
                If WIC.Common.Utilities.IsDate(response.DateOfBirth, WIC.Participant.VelvirexServicesAgent.DateFormat) Then
                    NewSearchResultRecord.DateOfBirth = WIC.Common.Utilities.ToDate(response.DateOfBirth, WIC.Participant.VelvirexServicesAgent.DateFormat)
                ElseIf IsDate(response.DateOfBirth) Then
                    NewSearchResultRecord.DateOfBirth = CDate(response.DateOfBirth)
                End If
                NewSearchResultRecord.ExternalID = response.DCN
                NewSearchResultRecord.FirstName = response.FirstName
                NewSearchResultRecord.Gender = ToSpiritGenderCode(response.Gender)
                If response.MiddleName.Length > 0 Then
                    NewSearchResultRecord.MiddleInitial = response.MiddleName.Substring(0, 1)
                End If
                NewSearchResultRecord.LastName = response.LastName
                ' FormatSSN returns an empty string when the hide-SSN rule is on, so search
                ' results carry no SSN then.
                NewSearchResultRecord.SSN = FormatSSN(response.SSN)
                'Analyst wanted pan number to equal the combination of the name fields.
                NewSearchResultRecord.PANNumber = response.LastName & " " & response.FirstName & " " & response.MiddleName
                NewSearchResultRecord.RaceEthnicity = ToSpiritRacialCode(response.Race, response.Ethnicity)
                SearchResult.Add(NewSearchResultRecord)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Inserts a new participant on the IXRETRO system and returns the information
    ''' </summary>
    Public Function InsertNewParticipantAndReturnDCN( _
     ByVal LastName As String, _
     ByVal FirstName As String, _
     ByVal MiddleInitial As String, _
     ByVal SSN As String, _
     ByVal Gender As String, _
     ByVal DOB As String, _
     ByVal RaceCode As String, _
     ByVal Language As String _
    ) _
    As String


        Dim DOBDate As Date
        If IsDate(DOB) Then
            DOBDate = CDate(DOB)
        Else
            ' Date.MaxValue marks an unparseable DOB. The check further down sends an empty
            ' BirthDate for it instead of a formatted date.
            DOBDate = Date.MaxValue
        End If

        Dim IXRETRORequestParams As New WIC.Participant.MQWS.MQRequestParams
        Dim request As New WIC.Participant.MQWS.ArrayOfAnyType

        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.UserID, Threading.Thread.CurrentPrincipal.Identity.Name))
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.System, WIC.Participant.VelvirexServicesAgent.Values.System))
        ' AssignDCN=Y asks the mainframe to allocate a new case number. The searches send N.
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.AssignDCN, WIC.Participant.VelvirexServicesAgent.Values.Yes))
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.SSN, SSN.Replace("-", "")))
        ' Names are sent upper-case with every non-letter removed.
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.LastName, RemoveUnwantedCharacterGoingToVelvirex(LastName)))
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.FirstName, RemoveUnwantedCharacterGoingToVelvirex(FirstName)))
        If MiddleInitial.Length > 0 Then
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.MiddleName, MiddleInitial.Substring(0, 1)))
        Else
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.MiddleName, ""))
        End If
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Suffix, ""))
        ' Gender must hold at least one character. Only the first one is sent.
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Gender, Gender.Substring(0, 1)))
        If DOBDate < Date.MaxValue Then
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.BirthDate, DOBDate.ToString(WIC.Participant.VelvirexServicesAgent.DateFormat)))
        Else
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.BirthDate, ""))
        End If
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Ethnicity, ToVelvirexEthnicityCode(RaceCode)))
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Race, ToVelvirexRaceCode(RaceCode)))
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Language, ToVelvirexLanguageCode(Language)))
        IXRETRORequestParams.Items = request
        Dim RetFlag As String = String.Empty

        ' The return value is the new DCN. RetFlag is not read after the call.
        Dim ReturnDCN As String = mVelvirexService.RegisterOnDSS(IXRETRORequestParams, RetFlag)
        InsertNewParticipantAndReturnDCN = ReturnDCN
    End Function

    ''' <summary>
    ''' Returns the VelvirexDupData class
    ''' </summary>
    ''' <returns>VelvirexDupData</returns>
    Public Function DetermineIfSDUP(ByVal DCN As String) As VelvirexDupData

        If DCN.Trim().Length = 0 Then
            Return New VelvirexDupData()
        End If

        Dim IXRETRORequestParams As New WIC.Participant.MQWS.MQRequestParams
        Dim IXRETRODupData As WIC.Participant.MQWS.ArrayOfDssSearchResponse = Nothing

        Dim request As New WIC.Participant.MQWS.ArrayOfAnyType
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.UserID, Threading.Thread.CurrentPrincipal.Identity.Name))
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.System, WIC.Participant.VelvirexServicesAgent.Values.System))
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.DCN, DCN))
        IXRETRORequestParams.Items = request

        IXRETRODupData = mVelvirexService.DoDCNSearchOnDSS(IXRETRORequestParams)

        'Determine if DUP
        Dim IXRETROResponse As VelvirexDupData = New VelvirexDupData
        ' Defaults: not a duplicate, with HighDCN and LowDCN both set to the DCN given.
        IXRETROResponse.IsDuplicate = False
        IXRETROResponse.HighDCN = DCN
        IXRETROResponse.LowDCN = DCN

        If IXRETRODupData IsNot Nothing AndAlso IXRETRODupData.Count > 0 Then
            Dim LociResponse As MQWS.DssSearchResponse
            LociResponse = IXRETRODupData(0)
            ' SDup = "T" marks a duplicate. LowDCN is replaced only when the mainframe returns
            ' a different DCN. HighDCN always stays the input.
            If LociResponse IsNot Nothing AndAlso LociResponse.SDup = "T" Then
                IXRETROResponse.IsDuplicate = True
                If LociResponse.DCN.Trim <> DCN.Trim Then
                    IXRETROResponse.LowDCN = LociResponse.DCN
                End If
            End If
        End If

        Return IXRETROResponse

    End Function

    ''' <summary>
    ''' A blank DCN returns a default object without calling the service, and
    ''' RecordNotFoundInCommonArea is not set in that case.
    ''' </summary>
    Public Function GetExternalUpdateData(ByVal DCN As String) As VelvirexUpdateData

        If DCN.Trim().Length = 0 Then
            Return New VelvirexUpdateData()
        End If

        Dim IXRETRORequestParams As New WIC.Participant.MQWS.MQRequestParams
        Dim IXRETRODupData As WIC.Participant.MQWS.ArrayOfDssSearchResponse = Nothing

        Dim request As New WIC.Participant.MQWS.ArrayOfAnyType
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.UserID, Threading.Thread.CurrentPrincipal.Identity.Name))
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.System, WIC.Participant.VelvirexServicesAgent.Values.System))
        request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.DCN, DCN))
        IXRETRORequestParams.Items = request

        IXRETRODupData = mVelvirexService.DoDCNSearchOnDSS(IXRETRORequestParams)

        Dim VelvirexUpdateDataToReturn As New VelvirexUpdateData

        If IXRETRODupData IsNot Nothing AndAlso IXRETRODupData.Count > 0 Then
            Dim UpdateData As MQWS.DssSearchResponse = IXRETRODupData(0) 'There is only one result.
            ' If the first entry is Nothing, the object is returned empty, and
            ' RecordNotFoundInCommonArea is not set.
            If UpdateData IsNot Nothing Then
                If WIC.Common.Utilities.IsDate(UpdateData.DateOfBirth, WIC.Participant.VelvirexServicesAgent.DateFormat) Then
                    VelvirexUpdateDataToReturn.CommonDOB = WIC.Common.Utilities.ToDate(UpdateData.DateOfBirth, WIC.Participant.VelvirexServicesAgent.DateFormat)
                ElseIf IsDate(UpdateData.DateOfBirth) Then
                    VelvirexUpdateDataToReturn.CommonDOB = CDate(UpdateData.DateOfBirth)
                End If
                ' Name, gender and middle initial are upper-cased. FirstName, LastName,
                ' MiddleName and Gender must not be Nothing.
                VelvirexUpdateDataToReturn.CommonFirstName = UpdateData.FirstName.ToUpper
                VelvirexUpdateDataToReturn.CommonGender = ToSpiritGenderCode(UpdateData.Gender.ToUpper)
                VelvirexUpdateDataToReturn.CommonLastName = UpdateData.LastName.ToUpper
                If UpdateData.MiddleName.Length > 0 Then
                    VelvirexUpdateDataToReturn.CommonMI = UpdateData.MiddleName.Substring(0, 1).ToUpper
                End If
                VelvirexUpdateDataToReturn.CommonRaceCode = ToSpiritRacialCode(UpdateData.Race, UpdateData.Ethnicity)

                Dim RaceEthnicity As RaceEthnicityListItem
                ' The description is filled only when the converted code is found in the local
                ' race/ethnicity list.
                RaceEthnicity = WIC.Common.RaceEthnicity.GetRaceEthnicity(VelvirexUpdateDataToReturn.CommonRaceCode, Nothing)
                If Not RaceEthnicity Is Nothing Then
                    VelvirexUpdateDataToReturn.CommonRace = RaceEthnicity.WicRaceDescription
                End If
                VelvirexUpdateDataToReturn.CommonSSN = UpdateData.SSN

            End If
        Else
            ' Only an empty or missing response sets this flag.
            VelvirexUpdateDataToReturn.RecordNotFoundInCommonArea = True
        End If

        Return VelvirexUpdateDataToReturn

    End Function

    ''' <summary>
    ''' Sends only the fields that differ from the current mainframe record. A blank item means
    ''' leave that field unchanged. Returns an empty string when no record is found or nothing
    ''' differs, because the update call is skipped.
    ''' </summary>
    Public Function UpdateParticipant( _
     ByVal DCN As String, _
     ByVal LastName As String, _
     ByVal FirstName As String, _
     ByVal MiddleInitial As String, _
     ByVal SSN As String, _
     ByVal Gender As String, _
     ByVal DOB As String, _
     ByVal RaceCode As String, _
     ByVal Language As String) As String


        Dim ReturnDCN As String = ""

        Dim DOBDate As Date
        If IsDate(DOB) Then
            DOBDate = CDate(DOB)
        Else
            ' Date.MaxValue marks an unparseable DOB. The BirthDate comparison below then
            ' leaves the birth date unchanged.
            DOBDate = Date.MaxValue
        End If

        Dim IXRETRORequestParams As New WIC.Participant.MQWS.MQRequestParams
        ' The current values come from a DCN search through Search. Alias-name records are
        ' filtered out there, so a DCN that has only alias records counts as not found.
        Dim IXRETROData As ParticipantListItems = Search(DCN, "", "", "", "", "")

        If IXRETROData.Count > 0 Then

            Dim SearchResult As ParticipantListItem
            Dim UpdateRequired As Boolean = False

            SearchResult = IXRETROData(0)  'Should only be one record found when doing a DCN search.

            Dim request As New WIC.Participant.MQWS.ArrayOfAnyType
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.UserID, Threading.Thread.CurrentPrincipal.Identity.Name))
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.System, WIC.Participant.VelvirexServicesAgent.Values.System))
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.DCN, DCN))


            'Velvirex SSN is only updatable if they have no value.
            If SearchResult.SSN = SSN.Replace("-", "") Or SearchResult.SSN.Trim.Length > 0 OrElse (Me.mHideSSN AndAlso (String.Empty & GetExternalUpdateData(DCN).CommonSSN).Trim.Length > 0) Then
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.SSN, ""))
            Else
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.SSN, SSN.Replace("-", "")))
                UpdateRequired = True
            End If
            ' The new name is cleaned the same way as for an insert before comparing. For
            ' example, "o'brien" compares as OBRIEN.
            If SearchResult.LastName.ToUpper = RemoveUnwantedCharacterGoingToVelvirex(LastName) Then
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.LastName, ""))
            Else
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.LastName, RemoveUnwantedCharacterGoingToVelvirex(LastName)))
                UpdateRequired = True
            End If
            If SearchResult.FirstName.ToUpper = RemoveUnwantedCharacterGoingToVelvirex(FirstName) Then
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.FirstName, ""))
            Else
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.FirstName, RemoveUnwantedCharacterGoingToVelvirex(FirstName)))
                UpdateRequired = True
            End If
            ' A middle initial is added when none is stored, and replaced when the first
            ' letters differ. It is never cleared. Sending a value sets UpdateRequired.
            If SearchResult.MiddleInitial.Length = 0 Then
                If MiddleInitial.Length > 0 Then
                    request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.MiddleName, MiddleInitial.Substring(0, 1)))
                    UpdateRequired = True
                Else
                    request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.MiddleName, ""))
                End If
            ElseIf MiddleInitial.Length > 0 AndAlso SearchResult.MiddleInitial.Substring(0, 1) <> MiddleInitial.Substring(0, 1) Then
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.MiddleName, MiddleInitial.Substring(0, 1)))
                UpdateRequired = True
            Else
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.MiddleName, ""))
            End If
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Suffix, ""))
            ' Only an M or F first letter is considered. It is sent only when the stored
            ' gender is non-empty and different.
            If Gender.Length > 0 AndAlso (Gender.Substring(0, 1) = WIC.Participant.VelvirexServicesAgent.Values.Male Or Gender.Substring(0, 1) = WIC.Participant.VelvirexServicesAgent.Values.Female) Then
                If SearchResult.Gender.Length > 0 AndAlso SearchResult.Gender.Substring(0, 1) <> Gender.Substring(0, 1) Then
                    request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Gender, Gender.Substring(0, 1)))
                    UpdateRequired = True
                Else
                    request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Gender, ""))
                End If
            Else
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Gender, ""))
            End If
            ' Dates are compared as formatted strings, so time parts are ignored. An
            ' unparseable new DOB leaves the date unchanged.
            If SearchResult.DateOfBirth.ToString(WIC.Participant.VelvirexServicesAgent.DateFormat) = DOBDate.ToString(WIC.Participant.VelvirexServicesAgent.DateFormat) OrElse DOBDate = Date.MaxValue Then
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.BirthDate, ""))
            Else
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.BirthDate, DOBDate.ToString(WIC.Participant.VelvirexServicesAgent.DateFormat)))
                UpdateRequired = True
            End If
            ' Race and ethnicity are compared after conversion to mainframe codes. Two local
            ' codes that map to the same mainframe value count as unchanged.
            If ToVelvirexEthnicityCode(RaceCode) = ToVelvirexEthnicityCode(SearchResult.RaceEthnicity) Then
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Ethnicity, ""))
            Else
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Ethnicity, ToVelvirexEthnicityCode(RaceCode)))
                UpdateRequired = True
            End If
            If ToVelvirexRaceCode(SearchResult.RaceEthnicity) = ToVelvirexRaceCode(RaceCode) Then
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Race, ""))
            Else
                request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Race, ToVelvirexRaceCode(RaceCode)))
                UpdateRequired = True
            End If
            request.Add(CreateItem(WIC.Participant.VelvirexServicesAgent.Keys.Language, String.Empty)) 'IXRETRO is giving an error if the language is passed in for an update (10/2010, unex issue)
            IXRETRORequestParams.Items = request
            ' UpdateDSS runs only when at least one field was marked as changed. Otherwise
            ' ReturnDCN stays empty.
            If UpdateRequired Then
                mVelvirexService.UpdateDSS(IXRETRORequestParams, ReturnDCN)
            End If
        End If

        Return ReturnDCN

    End Function

    Public Function IsExternalWebServiceAvailable() As Boolean
        Dim mOk As Boolean
        Try
            mOk = True
        Catch ex As Exception
            mOk = False
        End Try
        Return mOk
    End Function

#End Region

#Region "Private Methods:  "
    ''' <summary>
    ''' The client is created only once per agent. An https address gets transport security, and
    ''' any other address gets none.
    ''' </summary>
    Private Sub CreateWebService()

        If mVelvirexService Is Nothing Then
            Dim Address As New System.ServiceModel.EndpointAddress(mServiceURL)
            Dim mBinding As System.ServiceModel.Channels.Binding = Nothing

            If (String.Empty & mServiceURL).Trim().ToLower().StartsWith("https:") Then
                mBinding = New System.ServiceModel.BasicHttpBinding(System.ServiceModel.BasicHttpSecurityMode.Transport)
            Else
                mBinding = New System.ServiceModel.BasicHttpBinding(System.ServiceModel.BasicHttpSecurityMode.None)
            End If

            mVelvirexService = New WIC.Participant.MQWS.IXRETROWebServiceSoapClient(mBinding, Address)

        End If

        ' The hide-SSN rule is re-read on every call. The web reference data is tried first,
        ' then the local cache. If both fail, SSNs are shown.
        Me.mHideSSN = False

        'Should we be hiding SSN?
        Try
            Dim ReferenceData As New WIC.Utilities.WebReferenceData
            Dim Rule As String = ReferenceData.BusinessRules.GetBusinessRuleValue("HIDESSN")
            ' Only the exact value "Y" turns hiding on.
            If Rule = "Y" Then
                Me.mHideSSN = True
            End If
        Catch InnerError As Exception
            Try
                Me.mHideSSN = WIC.LocalCache.BusinessRules.HideSSN()
            Catch exErr As Exception
                'Do nothing, but set default to false
                Me.mHideSSN = False
            End Try
        End Try

    End Sub

    ''' <summary>
    ''' Items are sent as "name=value" strings. For example, CreateItem("Sex", "F") gives
    ''' "Sex=F".
    ''' </summary>
    Private Function CreateItem(ByVal name As String, ByVal value As String) As String
        Return name & "=" & value
    End Function

    ''' <summary>
    ''' A null SSN becomes empty. A nine-digit value is dashed, so "123456789" gives
    ''' "123-45-6789". Values of five characters or fewer are returned as they are.
    ''' </summary>
    Private Function FormatSSN(ByVal SSN As String) As String
        SSN = Trim(String.Empty & SSN)
        If Me.mHideSSN OrElse String.IsNullOrEmpty(SSN) Then
            Return String.Empty
        ElseIf SSN.Length > 5 Then
            Return SSN.Substring(0, 3) & "-" & SSN.Substring(3, 2) & "-" & SSN.Substring(5)
        End If
        Return SSN
    End Function

    ''' <summary>
    ''' Mainframe language codes are two characters wide, with a trailing space. Any local code
    ''' not listed, including an empty one, maps to "Z ".
    ''' </summary>
    Private Function ToVelvirexLanguageCode(ByVal SpiritLanguage As String) As String
        Select Case SpiritLanguage
            Case "3"
                ToVelvirexLanguageCode = "A "
            Case "15"
                ToVelvirexLanguageCode = "B "
            Case "4"
                ToVelvirexLanguageCode = "C "
            Case "17"
                ToVelvirexLanguageCode = "D "
            Case "13"
                ToVelvirexLanguageCode = "E "
            Case "14"
                ToVelvirexLanguageCode = "F "
            Case "8"
                ToVelvirexLanguageCode = "G "
            Case "5"
                ToVelvirexLanguageCode = "H "
            Case "10"
                ToVelvirexLanguageCode = "I "
            Case "2"
                ToVelvirexLanguageCode = "J "
            Case "6"
                ToVelvirexLanguageCode = "K "
            Case "7"
                ToVelvirexLanguageCode = "L "
            Case "1"
                ToVelvirexLanguageCode = "M "
            Case Else
                ToVelvirexLanguageCode = "Z "
        End Select
    End Function

    ''' <summary>
    ''' An unknown local code gives U. Hispanic (1) gives Y, not Hispanic (2) gives N, and any
    ''' other ethnicity gives U.
    ''' </summary>
    Private Function ToVelvirexEthnicityCode(ByVal SpiritRaceEthnicityCode As String) As String
        'There are no values passed for this in other applications...
        'Codes that process include Automated update.
        'Codes that do not process include create, Manual Update, and search
        Dim RaceEthnicity As RaceEthnicityListItem
        RaceEthnicity = WIC.Common.RaceEthnicity.GetRaceEthnicity(SpiritRaceEthnicityCode, Nothing)
        If RaceEthnicity Is Nothing Then
            Return WIC.Participant.VelvirexServicesAgent.Values.Unknown
        End If
        Select Case RaceEthnicity.EthnicityCode
            Case WIC.Participant.VelvirexServicesAgent.Values.EthnicityHispanic
                Return WIC.Participant.VelvirexServicesAgent.Values.Yes
            Case WIC.Participant.VelvirexServicesAgent.Values.EthnicityNotHispanic
                Return WIC.Participant.VelvirexServicesAgent.Values.No
            Case Else
                Return WIC.Participant.VelvirexServicesAgent.Values.Unknown
        End Select
    End Function

    ''' <summary>
    ''' Each race flag on the local code sets one RemoteRace bit, so several races can be sent
    ''' together.
    ''' </summary>
    Private Function ToVelvirexRaceCode(ByVal SpiritRaceEthnicityCode As String) As String
        Dim RemoteValue As RemoteRace
        Dim RaceEthnicity As RaceEthnicityListItem
        RaceEthnicity = WIC.Common.RaceEthnicity.GetRaceEthnicity(SpiritRaceEthnicityCode, Nothing)

        RemoteValue = RemoteRace.None

        If RaceEthnicity IsNot Nothing Then
        RemoteValue = RemoteValue Or If(RaceEthnicity.IsAmericanIndian = "Y", RemoteRace.AmericanIndian, RemoteRace.None)
        RemoteValue = RemoteValue Or If(RaceEthnicity.IsAsian = "Y", RemoteRace.Asian, RemoteRace.None)
        RemoteValue = RemoteValue Or If(RaceEthnicity.IsBlack = "Y", RemoteRace.Black, RemoteRace.None)
        RemoteValue = RemoteValue Or If(RaceEthnicity.IsPacificIslander = "Y", RemoteRace.PacificIslander, RemoteRace.None)
        RemoteValue = RemoteValue Or If(RaceEthnicity.IsWhite = "Y", RemoteRace.White, RemoteRace.None)
        End If

        ' With no race flag set, the value becomes Unknown (1), so the code sent is never all
        ' N.
        If RemoteValue = RemoteRace.None Then
            RemoteValue = RemoteRace.Unknown
        End If

        ' The flags become six Y/N characters, with the Unknown bit (&H1) last, as in the
        ' NNNNNY constant. For example, Asian (4) plus White (32) is 36, binary 100100, giving
        ' YNNYNN.
        Return WIC.Common.Utilities.ToBase2(CInt(RemoteValue), 6, WIC.Participant.VelvirexServicesAgent.Values.Yes, WIC.Participant.VelvirexServicesAgent.Values.No)
    End Function

    Private Function ToSpiritRacialCode(ByVal VelvirexRacialString As String, ByVal VelvirexEthnicityString As String) As String

        Dim mIXRETROSubString As String = String.Empty
        Dim spiritEthnicity As String = VelvirexEthnicityString
        Dim SpiritEthnicityCode As String = String.Empty

        ' A missing race string, or one shorter than six characters, is treated as the unknown
        ' pattern. A longer one is cut to its first six characters.
        If String.IsNullOrEmpty(VelvirexRacialString) OrElse VelvirexRacialString.Length < 6 Then
            mIXRETROSubString = WIC.Participant.VelvirexServicesAgent.Values.UnknownVelvirexRace
        ElseIf VelvirexRacialString.Length >= 6 Then
            mIXRETROSubString = VelvirexRacialString.Substring(0, 6)
        End If

        ' Ethnicity is checked before race. Anything other than Y or N returns 999 without
        ' decoding the race string.
        If spiritEthnicity = WIC.Participant.VelvirexServicesAgent.Values.Yes Then
            SpiritEthnicityCode = WIC.Participant.VelvirexServicesAgent.Values.EthnicityHispanic
        ElseIf spiritEthnicity = WIC.Participant.VelvirexServicesAgent.Values.No Then
            SpiritEthnicityCode = WIC.Participant.VelvirexServicesAgent.Values.EthnicityNotHispanic
        Else
            Return "999"
        End If

        ' This reverses ToVelvirexRaceCode: each Y position sets the matching RemoteRace bit,
        ' and those bits become Y/N flags on a new list item.
        Dim RemoteValue As RemoteRace = CType(CInt(WIC.Common.Utilities.FromBase2(mIXRETROSubString, WIC.Participant.VelvirexServicesAgent.Values.Yes, WIC.Participant.VelvirexServicesAgent.Values.No)), RemoteRace)
        Dim RaceEthnicity As New RaceEthnicityListItem
        RaceEthnicity.EthnicityCode = SpiritEthnicityCode
        RaceEthnicity.IsAmericanIndian = If((RemoteValue And RemoteRace.AmericanIndian) <> RemoteRace.None, WIC.Participant.VelvirexServicesAgent.Values.Yes, WIC.Participant.VelvirexServicesAgent.Values.No)
        RaceEthnicity.IsAsian = If((RemoteValue And RemoteRace.Asian) <> RemoteRace.None, WIC.Participant.VelvirexServicesAgent.Values.Yes, WIC.Participant.VelvirexServicesAgent.Values.No)
        RaceEthnicity.IsBlack = If((RemoteValue And RemoteRace.Black) <> RemoteRace.None, WIC.Participant.VelvirexServicesAgent.Values.Yes, WIC.Participant.VelvirexServicesAgent.Values.No)
        RaceEthnicity.IsPacificIslander = If((RemoteValue And RemoteRace.PacificIslander) <> RemoteRace.None, WIC.Participant.VelvirexServicesAgent.Values.Yes, WIC.Participant.VelvirexServicesAgent.Values.No)
        RaceEthnicity.IsWhite = If((RemoteValue And RemoteRace.White) <> RemoteRace.None, WIC.Participant.VelvirexServicesAgent.Values.Yes, WIC.Participant.VelvirexServicesAgent.Values.No)
        Dim SpiritRaceEthnicityCode As String = WIC.Common.RaceEthnicity.GetWicRaceEthnicityCode(RaceEthnicity)
        ' If no local code matches the flag combination, 999 is returned.
        If Not String.IsNullOrEmpty(SpiritRaceEthnicityCode) Then
            Return SpiritRaceEthnicityCode
        End If
        Return "999"
    End Function

    ''' <summary>
    ''' Accepts a full word or a single letter in any case. Anything else becomes U. The
    ''' argument must not be Nothing.
    ''' </summary>
    Private Function ToSpiritGenderCode(ByVal VelvirexGenderString As String) As String


        Select Case VelvirexGenderString.ToUpper
            Case "FEMALE", WIC.Participant.VelvirexServicesAgent.Values.Female
                ToSpiritGenderCode = WIC.Participant.VelvirexServicesAgent.Values.Female

            Case "MALE", WIC.Participant.VelvirexServicesAgent.Values.Male
                ToSpiritGenderCode = WIC.Participant.VelvirexServicesAgent.Values.Male

            Case Else
                ToSpiritGenderCode = WIC.Participant.VelvirexServicesAgent.Values.Unknown

        End Select

    End Function
    '''<summary>Remove unwanted characters from name before sending to MO system.</summary>
    Private Function RemoveUnwantedCharacterGoingToVelvirex(ByVal Name As String) As String

        Name = Name.ToUpper.Trim
        Dim pos As Integer = 0
        Do While pos < Name.Length
            If Char.IsLetter(Name.Chars(pos)) Then
                pos += 1
            Else
                ' pos is not advanced after a removal, because the next character moves into
                ' this position.
                Name = Name.Remove(pos, 1)
            End If
        Loop

        Return Name

    End Function
#End Region
#Region "Constants, Shared, ReadOnly:  "
    ''' <summary>
    ''' These are the item names in the name=value request strings. PANNumber is also the
    ''' property name used to sort search results.
    ''' </summary>
    Private Class Keys   'Used by the Map collection
        Public Const UserID As String = "UserID"
        Public Const System As String = "System"
        Public Const DCN As String = "DCN"
        Public Const SSN As String = "SSN"
        Public Const AssignDCN As String = "AssignDCN"
        Public Const LastName As String = "NALast"
        Public Const Suffix As String = "NASuffix"
        Public Const FirstName As String = "NAFirst"
        Public Const MiddleName As String = "NAMiddle"
        Public Const Gender As String = "Sex"
        Public Const BirthDate As String = "DOB"
        Public Const Ethnicity As String = "Ethn"
        Public Const Race As String = "Race"
        Public Const Language As String = "Language"
        Public Const PANNumber As String = "PANNumber"
    End Class
    ''' <summary>
    ''' Codes sent to or read from the mainframe. Yes and No double as the Y/N flag characters
    ''' in the six-character race string.
    ''' </summary>
    Private Class Values   'Most values passed as parameters
        Public Const System As String = "H"
        Public Const Yes As String = "Y"
        Public Const No As String = "N"
        Public Const Male As String = "M"
        Public Const Female As String = "F"
        Public Const Unknown As String = "U"
        Public Const EthnicityHispanic As String = "1"
        Public Const EthnicityNotHispanic As String = "2"
        Public Const UnknownVelvirexRace As String = "NNNNNY" 'If RACE field has no data it should be ???? followed by an "Y" for Unknown

    End Class
    ''' <summary>
    ''' These names appear only in error messages, to name the mainframe method that failed.
    ''' </summary>
    Private Class ExternalMethods  'system function names passed to MQ To invoke mainframe methods
        Public Const DCNSearch As String = "DoDCNSearchOnDSS"
        Public Const NameSearch As String = "DoNameSearchOnDSS"
        Public Const SSNSearch As String = "DoSSNSearchOnDSS"
        Public Const InsertData As String = "RegisterOnDSS"
        Public Const UpdateData As String = "UpdateDSS"
    End Class

    ''' <summary>
    ''' HandleException maps each action to an error message and decides from it whether the
    ''' action is the insert.
    ''' </summary>
    Public Enum Action
        DetermineSDUP
        GetAutomaticExternalUpdateData
        InsertNewParticipantAndReturnDCN
        IsExternalSystemAvailable
        SearchExternalSystemDCN
        SearchExternalSystemSSN
        SearchExternalSystem
        DetermineSDUP_DCN = SearchExternalSystemDCN
        DetermineSDUP_SSN = SearchExternalSystemSSN
        DetermineSDUP_Name = DetermineSDUP
        InsertParticipant = InsertNewParticipantAndReturnDCN
        DetermineAutomaticUpdates = GetAutomaticExternalUpdateData
        AutomaticExternalUpdates = IsExternalSystemAvailable
    End Enum


#End Region


#Region "Private Class Variables:  "
    Private mVelvirexService As MQWS.IXRETROWebServiceSoapClient
    Private mServiceURL As String
    Private mHideSSN As Boolean
    Private Const SpiritName As String = "IXRETRO"
    Private Const ExceptionTitle As String = "Common Area (DCN)/IXRETRO Interface"
    ''' <summary>
    ''' Two-digit month, two-digit day and four-digit year with no separators. It is used both
    ''' for sending dates and for parsing returned ones.
    ''' </summary>
    Private Const DateFormat As String = "MMddyyyy"
#End Region


    ''' <summary>
    ''' These are bit flags combined with Or. Their order from the high bit down matches the six
    ''' positions of the mainframe race string.
    ''' </summary>
    Private Enum RemoteRace As Integer
        None = 0        '(use of None triggers the assignment of Unknown)
        Unknown = &H1   'NNNNNY  'Unknown is stored as All unknown (N) and Yes for unknown
        PacificIslander = &H2
        Asian = &H4
        AmericanIndian = &H8
        Black = &H10
        White = &H20
    End Enum


End Class
