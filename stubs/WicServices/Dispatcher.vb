' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Dispatcher: what serves an operation of a service, in this order: (1) the stand-in's own code, the method of the
' operation's name in the class WicServicesStandIn.Operations.<Service> (stubs/WicServices/Operations), written where
' the next two do not answer as the callers read it, (2) the project's own server class that holds it (057's
' VendorService: its web method X or XXML),
' (3) the business manager that the agent's offline branch of that service calls, its method of the operation's name
' (or of the name that branch calls it by). The parameters are read by element name (else by the proxy's positions) into the serving method's parameter types;
' the answer is written as the client's proxy (057 / 053) reads it.

Imports System.Reflection
Imports System.Threading
Imports System.Xml.Serialization
Imports System.Web.Services.Protocols
Imports DRALENIA.BPDS

Namespace Global.WicServicesStandIn

    Public NotInheritable Class Dispatcher

        ''' <summary>
        ''' The services by the file name of their URL, and the classes that serve them, searched in this order (the
        ''' stand-in's own Operations.&lt;Service&gt; class comes after them).
        ''' </summary>
        Private Shared ReadOnly Servers As New Dictionary(Of String, Type())(StringComparer.OrdinalIgnoreCase) From {
            {"BatchProcessService", {GetType(WIC.BatchProcess.BatchProcessManager)}},
            {"BreastfeedingServices", {GetType(WIC.Breastfeeding.BreastFeedingManager)}},
            {"CalendarServices", {GetType(WIC.Calendar.CalendarManager)}},
            {"CaseLoadServices", {GetType(WIC.CaseloadMgmt.CaseLoadManager)}},
            {"DirectDistributionServices", {GetType(WIC.DirectDistribution.GroceryListManager), GetType(WIC.DirectDistribution.RedeemGroceryListManager)}},
            {"DataSyncServicesMIMETO", {GetType(Ralrivel.DataSynchronizationMIMETO.DataSynchronizationMIMETOManager)}},
            {"FinancialServices", {GetType(WIC.FinancialManagement.FinancialManager)}},
            {"FoodInstrumentService", {GetType(WIC.FoodInstruments.FoodInstrumentsManager)}},
            {"InventoryServices", {GetType(WIC.Inventory.InventoryManager)}},
            {"NonWicAppServices", {GetType(WIC.NonWicApp.NonWicMananger)}},
            {"ParticipantServices", {GetType(WIC.Participant.ParticipantManager), GetType(WIC.Participant.ParticipantSearch), GetType(WIC.Participant.InterviewAgencyManager), GetType(WIC.Participant.NutritionAssessmentManager)}},
            {"SecurityServices", {GetType(WIC.Security.SecurityManager)}},
            {"SystemService", {GetType(WIC.Utilities.SystemManager)}},
            {"VendorServices", {GetType(WIC.ServiceAgents.VendorServices.VendorService), GetType(WIC.Vendor.VendorManager), GetType(WIC.Vendor.ViolationTypeManagement), GetType(WIC.Vendor.ViolationClassification), GetType(WIC.Vendor.ViolationAlert), GetType(WIC.Common.RemoteCommunication)}},
            {"VendorAlertService", {GetType(WIC.Vendor.VendorAlertDataManager)}}
        }

        ''' <summary>
        ''' The operations whose agent's offline branch calls the manager's method under another name ("Service.Operation",
        ''' that name).
        ''' </summary>
        Private Shared ReadOnly Renamed As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase) From {
            {"ParticipantServices.GetHighRiskPartcipants", "GetHighRiskParticipants"},
            {"ParticipantServices.GetPotentialDuplicateParticipantsByKey", "GetPotentialDuplicateParticipants"},
            {"ParticipantServices.GetHighRiskPartcipantsSummary", "GetHighRiskParticipantsSummary"},
            {"ParticipantServices.CreatePseudoCertification", "CreatePsuedoCertification"},
            {"ParticipantServices.GetNextInterviewAgencyValue", "GetNextValue"},
            {"ParticipantServices.CheckInterviewAgencyRecordInUse", "RecordInUse"},
            {"ParticipantServices.SaveInterviewAgencyPackageData", "SaveInterviewAgencyPackage"},
            {"ParticipantServices.CheckForDuplicateNutritionAssessmentContact", "CheckForDuplicateContact"},
            {"ParticipantServices.DeleteNutritionAssessmentContact", "DeleteContact"},
            {"ParticipantServices.GetNutritionAssessmentContacts", "GetContacts"},
            {"ParticipantServices.GetNutritionAssessmentExists", "GetExists"},
            {"ParticipantServices.GetNutritionAssessmentHasRiskFactors", "GetHasRiskFactors"},
            {"ParticipantServices.GetNutritionAssessmentQuickView", "GetQuickView"},
            {"ParticipantServices.GetPreviousNutritionAssessmentAnswers", "GetPreviousAnswers"},
            {"SystemService.IsClinicsUsedByAnotherUser", "IsClinicUsedByAnotherUser"},
            {"SystemService.RecordStaffActivity", "RecordStaffTask"},
            {"SystemService.SaveLegalMunicipality", "SaveLegalMuncipality"},
            {"SystemService.SaveLocalMunicipality", "SaveLocalMuncipality"},
            {"CalendarServices.IsApptScheduledForDuration", "AppointmentsScheduledForResourceDateTimeDuration"},
            {"CalendarServices.MarkEnrollmentKept", "MarkClassEnrollmentKept"},
            {"DirectDistributionServices.SaveGroceryListTrans", "SaveDirectDistTrans"},
            {"VendorServices.GetAllUPCsWithDI", "GetAllUPCsWithADistributionID"},
            {"VendorServices.GetSelectedVendorWithZone", "GetSelectedVendorWithZones"},
            {"VendorServices.GetZones", "GetZone"},
            {"VendorServices.SaveVendorZones", "SaveVendorZone"},
            {"VendorServices.SendLetters", "SaveLettersSent"},
            {"VendorServices.UpdateViolationForViolationAlertFlag", "UpdateViolationAlertFlag"},
            {"VendorServices.SaveClaim", "SaveVendorClaim"},
            {"VendorServices.SaveRecission", "SaveRescission"},
            {"SystemService.SaveAddressRecord", "SaveAddress"},
            {"SystemService.SaveAddressCrossRefRecord", "SaveAddressCrossRef"},
            {"VendorServices.DeleteOwner", "DeletePartnershipOwner"},
            {"VendorServices.SubmitEmailJob", "SendEmail"},
            {"VendorServices.SavePeerGroupFoodItem", "SavePeerGroupFoodItems"}, ' no offline branch: the windows send a collection
            {"VendorServices.GetVendorWithoutMonitoringVisitReportListItems", "GetVendorWithoutMonitoringReportListItems"}
        }

        ''' <summary>The client proxies' operations by service and operation name: what the client sends and reads.</summary>
        Private Shared ReadOnly Proxies As Dictionary(Of String, Dictionary(Of String, MethodInfo)) = FindProxies()

        Private Shared ReadOnly Serializers As New Dictionary(Of String, XmlSerializer)

        ''' <summary>
        ''' Runs the calling thread as the user: the thread principal a staff member of the user at the state office
        ''' (else the user's first location), with the user's roles there.
        ''' </summary>
        Public Shared Sub RunAs(ByVal user As WIC.Security.IUser)
            Dim security As New WIC.Security.SecurityManager()
            Dim location As WIC.Security.Location = Nothing
            For Each candidate As WIC.Security.Location In security.GetLocations(user.UserId)
                If location Is Nothing OrElse candidate.AgencyId = WIC.LocalCache.BusinessRules.StateOfficeAgencyId() Then location = candidate
            Next
            Dim roles As WIC.Security.Roles = If(location Is Nothing, Nothing, security.GetRoles(user.UserId, location.LocationId))
            Thread.CurrentPrincipal = WIC.Security.StaffMemberFactory.Create(user, roles, location)
        End Sub

        ''' <summary>Answers one call (the body's first element) of a service with the SOAP envelope of its response.</summary>
        Public Shared Function Invoke(ByVal service As String, ByVal request As XmlElement) As String
            Dim operation As String = request.LocalName
            Dim proxy As MethodInfo = Nothing
            Dim operations As Dictionary(Of String, MethodInfo) = Nothing
            If Proxies.TryGetValue(service, operations) Then operations.TryGetValue(operation, proxy)

            Dim arguments As New List(Of XmlElement)
            For Each n As XmlNode In request.ChildNodes
                If n.NodeType = XmlNodeType.Element Then arguments.Add(CType(n, XmlElement))
            Next
            ' What the client sends: its proxy's parameters (a Nothing argument sends no element), else the elements.
            Dim sent As List(Of String) = If(proxy Is Nothing, arguments.Select(Function(e) e.LocalName), proxy.GetParameters().Select(Function(p) p.Name)).ToList()
            Dim method As MethodInfo = Resolve(service, operation, sent, proxy)
            Answers.Current = service & "." & operation
            If method Is Nothing Then Throw New NotSupportedException("The web services stand-in does not serve " & service & "." & operation & ".")

            Dim parameters() As ParameterInfo = method.GetParameters()
            Dim values(parameters.Length - 1) As Object
            Dim used As New HashSet(Of XmlElement)
            ' Elements named as the proxy's parameters are taken by the proxy's positions (a Nothing argument, which sends
            ' no element, shifts the elements after it: SaveVendorImageAndOccurence without its follow-up activity).
            Dim byProxy As Boolean = proxy IsNot Nothing AndAlso arguments.All(Function(e) sent.Contains(e.LocalName, StringComparer.OrdinalIgnoreCase))
            For i As Integer = 0 To parameters.Length - 1
                Dim p As ParameterInfo = parameters(i)
                Dim element As XmlElement = arguments.FirstOrDefault(Function(e) String.Equals(e.LocalName, p.Name, StringComparison.OrdinalIgnoreCase))
                Dim k As Integer = i
                If element Is Nothing AndAlso byProxy AndAlso k < sent.Count Then element = arguments.FirstOrDefault(Function(e) String.Equals(e.LocalName, sent(k), StringComparison.OrdinalIgnoreCase) AndAlso
                        Not used.Contains(e) AndAlso Not parameters.Any(Function(q) String.Equals(q.Name, e.LocalName, StringComparison.OrdinalIgnoreCase)))
                If element Is Nothing AndAlso Not byProxy AndAlso i < arguments.Count AndAlso Not used.Contains(arguments(i)) AndAlso
                        Not parameters.Any(Function(q) String.Equals(q.Name, arguments(i).LocalName, StringComparison.OrdinalIgnoreCase)) Then element = arguments(i)
                Dim type As Type = If(p.ParameterType.IsByRef, p.ParameterType.GetElementType(), p.ParameterType)
                If element IsNot Nothing Then
                    used.Add(element)
                    values(i) = FromWire(element, type)
                ElseIf type Is GetType(DRALENIA.BPDS.DataAccess.DBHelper) Then
                    ' A manager's shared method (055 InterviewAgencyManager) works on the database helper of a manager,
                    ' which the agent's offline branch hands on.
                    values(i) = New Operations.ParticipantServices().DBHelper
                ElseIf p.IsOptional AndAlso Not (TypeOf p.DefaultValue Is DBNull) Then
                    values(i) = p.DefaultValue
                ElseIf type.IsValueType Then
                    values(i) = Activator.CreateInstance(type)
                End If
            Next

            Dim instance As Object = If(method.IsStatic, Nothing, Activator.CreateInstance(method.ReflectedType))
            Dim result As Object = method.Invoke(instance, values)
            ' An enumeration answer goes as the text of its number (the geographic area mode), as its callers read it.
            If TypeOf result Is [Enum] Then result = Convert.ToInt32(result).ToString()

            ' The answer: <OpResponse><OpResult/> and the ByRef parameters, in the proxy's namespace and names (the
            ' request's namespace where another client, such as 053's, sent the call in its own).
            Dim ns As String = request.NamespaceURI
            If proxy IsNot Nothing Then
                Dim soap = proxy.GetCustomAttribute(Of SoapDocumentMethodAttribute)()
                If soap IsNot Nothing AndAlso Not String.IsNullOrEmpty(soap.ResponseNamespace) AndAlso soap.RequestNamespace = ns Then ns = soap.ResponseNamespace
            End If
            Dim text As New Text.StringBuilder()
            Using writer As XmlWriter = XmlWriter.Create(text, New XmlWriterSettings With {.OmitXmlDeclaration = True, .ConformanceLevel = ConformanceLevel.Fragment})
                writer.WriteStartElement(operation & "Response", ns)
                If method.ReturnType IsNot GetType(Void) Then
                    Dim wire As Type = If(proxy Is Nothing, method.ReturnType, proxy.ReturnType)
                    ' A manager's plain text answer goes as the server's XML answer of it, which the clients read
                    ' with Translator.fromXML (an answer that is XML already, or empty, or one its callers read as plain
                    ' text, goes as it is).
                    If TypeOf result Is String AndAlso CStr(result) <> "" AndAlso Not CStr(result).TrimStart().StartsWith("<") AndAlso
                       Not GetType(System.Web.Services.WebService).IsAssignableFrom(method.ReflectedType) AndAlso
                       Not Answers.XmlSerialized.Contains(service & "." & operation) AndAlso
                       Not Answers.PlainText.Contains(service & "." & operation) Then
                        Dim xml As String = Nothing
                        Call New DRALENIA.BPDS.DataAccess.Translator().WriteXMLResponse(result, xml)
                        result = xml
                    End If
                    WriteElement(writer, operation & "Result", ns, ToWire(result, wire), wire)
                ElseIf proxy IsNot Nothing AndAlso proxy.ReturnType Is GetType(String) Then
                    ' A manager's Sub that serves an operation answering text has done its work: the empty text, which
                    ' the callers read as success (Recalculation); one that saves a business object it takes ByRef
                    ' answers the object saved, which the caller reads back (SaveMedicalClinic).
                    Dim saved As Integer = Array.FindIndex(parameters, Function(q) q.ParameterType.IsByRef AndAlso GetType(BusinessObject).IsAssignableFrom(q.ParameterType.GetElementType()))
                    Dim answer As Object = If(saved >= 0 AndAlso Not proxy.GetParameters().Any(Function(q) q.ParameterType.IsByRef), values(saved), "")
                    WriteElement(writer, operation & "Result", ns, ToWire(answer, GetType(String)), GetType(String))
                End If
                Dim proxyOut() As ParameterInfo = If(proxy Is Nothing, parameters, proxy.GetParameters()).Where(Function(q) q.ParameterType.IsByRef).ToArray()
                Dim k As Integer = 0
                For i As Integer = 0 To parameters.Length - 1
                    If parameters(i).ParameterType.IsByRef AndAlso k < proxyOut.Length Then
                        Dim wire As Type = proxyOut(k).ParameterType.GetElementType()
                        WriteElement(writer, proxyOut(k).Name, ns, ToWire(values(i), wire), wire)
                        k += 1
                    End If
                Next
                writer.WriteEndElement()
            End Using
            Return SoapServer.Envelope(text.ToString())
        End Function

        ''' <summary>
        ''' Every operation of the clients' proxies and what serves it ("Class.Method", or "-" where nothing does yet),
        ''' one line each: "Service.Operation Class.Method".
        ''' </summary>
        Public Shared Function ServedOperations() As List(Of String)
            Dim lines As New List(Of String)
            For Each service In Proxies.OrderBy(Function(kv) kv.Key)
                For Each operation In service.Value.OrderBy(Function(kv) kv.Key)
                    Dim sent As List(Of String) = operation.Value.GetParameters().Select(Function(p) p.Name).ToList()
                    Dim method As MethodInfo = Resolve(service.Key, operation.Key, sent, operation.Value)
                    lines.Add(service.Key & "." & operation.Key & " " & If(method Is Nothing, "-", method.ReflectedType.FullName & "." & method.Name))
                Next
            Next
            Return lines
        End Function

        ''' <summary>
        ''' The method that serves an operation: the first class (Operations.&lt;Service&gt;, then the service's) with a
        ''' public method of the operation's name that takes that many arguments; of several, the closest in count. A
        ''' web service class (057's VendorService) holds an operation X by its web method X or XXML when that takes
        ''' every parameter the client sends, by name, and answers what the client reads.
        ''' </summary>
        Private Shared Function Resolve(ByVal service As String, ByVal operation As String, ByVal sent As List(Of String), ByVal proxy As MethodInfo) As MethodInfo
            Dim classes As New List(Of Type)
            Dim own As Type = GetType(Dispatcher).Assembly.GetType("WicServicesStandIn.Operations." & service, False, True)
            If own IsNot Nothing Then classes.Add(own)
            Dim known() As Type = Nothing
            If Servers.TryGetValue(service, known) Then classes.AddRange(known)
            Dim count As Integer = sent.Count
            Dim managerName As String = Nothing
            If Not Renamed.TryGetValue(service & "." & operation, managerName) Then managerName = operation
            Dim fallback As MethodInfo = Nothing
            For Each c As Type In classes
                Dim best As MethodInfo = Nothing
                Dim isWebService As Boolean = GetType(System.Web.Services.WebService).IsAssignableFrom(c)
                For Each m As MethodInfo In c.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.Static)
                    Dim ps() As ParameterInfo = m.GetParameters()
                    If isWebService Then
                        If m.GetCustomAttribute(Of System.Web.Services.WebMethodAttribute)() Is Nothing Then Continue For
                        If Not String.Equals(m.Name, operation, StringComparison.OrdinalIgnoreCase) AndAlso
                           Not String.Equals(m.Name, operation & "XML", StringComparison.OrdinalIgnoreCase) Then Continue For
                        If Not sent.All(Function(n) ps.Any(Function(p) String.Equals(p.Name, n, StringComparison.OrdinalIgnoreCase))) Then Continue For
                        If proxy IsNot Nothing AndAlso Not proxy.ReturnType.IsAssignableFrom(m.ReturnType) Then Continue For
                        Return m
                    End If
                    If Not String.Equals(m.Name, If(c Is own, operation, managerName), StringComparison.OrdinalIgnoreCase) OrElse m.DeclaringType Is GetType(Object) Then Continue For
                    If ps.Count(Function(p) Not p.IsOptional) > count Then Continue For
                    ' Of two as close in count, the one whose parameters bear more of the names sent.
                    Dim named As Func(Of ParameterInfo(), Integer) = Function(list) list.Count(Function(p) sent.Contains(p.Name, StringComparer.OrdinalIgnoreCase))
                    If best Is Nothing OrElse Math.Abs(ps.Length - count) < Math.Abs(best.GetParameters().Length - count) OrElse
                       (Math.Abs(ps.Length - count) = Math.Abs(best.GetParameters().Length - count) AndAlso named(ps) > named(best.GetParameters())) Then best = m
                Next
                ' A method that drops some of what the client sends, or answers nothing where the client reads an answer,
                ' serves only when no later class takes it all.
                If best IsNot Nothing AndAlso best.GetParameters().Length >= count AndAlso
                        Not (best.ReturnType Is GetType(Void) AndAlso proxy IsNot Nothing AndAlso proxy.ReturnType IsNot GetType(Void)) Then Return best
                If fallback Is Nothing Then fallback = best
            Next
            ' An operation sent under another name than its proxy method's (GetResourceSchedulesForDate, the proxy's
            ' GetResourceSchedules) is served by a method of the proxy method's name.
            If fallback Is Nothing AndAlso proxy IsNot Nothing AndAlso Not String.Equals(proxy.Name, operation, StringComparison.OrdinalIgnoreCase) Then Return Resolve(service, proxy.Name, sent, proxy)
            Return fallback
        End Function

        ''' <summary>
        ''' A parameter from its element: a business object, collection, DataSet or DataTable that the client sends as XML text
        ''' is read from that text (Answers.FromText), anything else with XmlSerializer.
        ''' </summary>
        Private Shared Function FromWire(ByVal element As XmlElement, ByVal type As Type) As Object
            If element.GetAttribute("nil", "http://www.w3.org/2001/XMLSchema-instance") = "true" Then
                Return If(type.IsValueType, Activator.CreateInstance(type), Nothing)
            End If
            If type Is GetType(Object) Then
                ' An Object the client sends carries its type (xsi:type="xsd:boolean" ...): the managers test it.
                Dim sent As String = element.GetAttribute("type", "http://www.w3.org/2001/XMLSchema-instance")
                Select Case sent.Substring(sent.IndexOf(":"c) + 1)
                    Case "boolean" : Return XmlConvert.ToBoolean(element.InnerText)
                    Case "int" : Return XmlConvert.ToInt32(element.InnerText)
                    Case "dateTime" : Return XmlConvert.ToDateTime(element.InnerText, XmlDateTimeSerializationMode.RoundtripKind)
                End Select
            End If
            If type Is GetType(String) OrElse type Is GetType(Object) Then Return element.InnerText
            Dim isText As Boolean = Not element.ChildNodes.OfType(Of XmlElement)().Any()
            ' The vendor windows send objects as FromObjectToXML writes them (XmlSerializer: its root declares the xsi
            ' namespace), as XML text; those are read back the same way.
            ' A list the client sends as text of ids with commas (018's selected resources) is read as those ids.
            If isText AndAlso type Is GetType(ArrayList) Then Return New ArrayList(element.InnerText.Split({","c}, StringSplitOptions.RemoveEmptyEntries))
            If isText AndAlso element.InnerText.Contains("xmlns:xsi=") Then Return Global.WIC.Common.Utilities.FromXMLToObject(element.InnerText, type)
            If isText AndAlso (GetType(BusinessObject).IsAssignableFrom(type) OrElse
                    GetType(BusinessObjectCollection).IsAssignableFrom(type) OrElse GetType(DataSet).IsAssignableFrom(type) OrElse
                    type Is GetType(DataTable)) Then
                Return Answers.FromText(element.InnerText, type)
            End If
            ' An object the agent sends compressed (ObjectTranslator.toXML(o, True): the interview package) is read back so.
            If isText AndAlso element.InnerText.StartsWith("<BINARYDATA ") Then Return Global.WIC.Common.ObjectTranslator.fromXML(element.InnerText, type)
            ' A list of texts the agent sends as a GenericListOfString (the batch's households and members) is read as that list.
            If isText AndAlso type Is GetType(List(Of String)) AndAlso element.InnerText.StartsWith("<") Then
                Dim texts As New Global.WIC.Common.GenericListOfString()
                Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(element.InnerText, texts)
                Return texts.GetList
            End If
            ' Any other object the agent writes with Translator.toXML (NonWicWomanInfantInfo) is read with its fromXML.
            If isText AndAlso type.IsClass AndAlso element.InnerText.StartsWith("<") Then
                Dim value As Object = Activator.CreateInstance(type)
                Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(element.InnerText, value)
                Return value
            End If
            ' A date the client sends as text ("12/15/2026") where the manager takes a Date converts as VB converts it.
            If type Is GetType(Date) AndAlso Not element.InnerText.Contains("T") Then Return CDate(element.InnerText)
            ' An enumeration the client sends as its number (SendLetters' letter type) where the manager takes the enumeration.
            If type.IsEnum AndAlso Integer.TryParse(element.InnerText, Nothing) Then Return [Enum].ToObject(type, CInt(element.InnerText))
            Return Serializer(type, element.LocalName, element.NamespaceURI).Deserialize(Standalone(element))
        End Function

        ''' <summary>
        ''' The element as a document of its own, with the namespace prefixes it uses from the envelope (a typed value's
        ''' xsi:type="xsd:boolean" names its type by such a prefix).
        ''' </summary>
        Private Shared Function Standalone(ByVal element As XmlElement) As XmlReader
            Dim copy As XmlElement = CType(element.CloneNode(True), XmlElement)
            Dim parent As XmlNode = element.ParentNode
            While TypeOf parent Is XmlElement
                For Each a As XmlAttribute In parent.Attributes
                    If a.Prefix = "xmlns" AndAlso Not copy.HasAttribute(a.Name) Then copy.SetAttributeNode(CType(a.Clone(), XmlAttribute))
                Next
                parent = parent.ParentNode
            End While
            Return XmlReader.Create(New StringReader(copy.OuterXml))
        End Function

        ''' <summary>A value as the proxy reads it: where it reads text, or an Object (which its callers read as text) and
        ''' the server has a business object, Answers.ToText.</summary>
        Private Shared Function ToWire(ByVal value As Object, ByVal wire As Type) As Object
            If wire IsNot GetType(String) AndAlso Not (wire Is GetType(Object) AndAlso (TypeOf value Is BusinessObject OrElse TypeOf value Is BusinessObjectCollection)) Then Return value
            Return Answers.ToText(value)
        End Function

        Private Shared Sub WriteElement(ByVal writer As XmlWriter, ByVal name As String, ByVal ns As String, ByVal value As Object, ByVal wire As Type)
            If value Is Nothing Then Return
            ' A proxy that reads an Object reads a text or number by its xsi:type.
            Dim typed As Boolean = wire Is GetType(Object) AndAlso (TypeOf value Is String OrElse value.GetType().IsPrimitive)
            If TypeOf value Is String AndAlso Not typed Then
                writer.WriteElementString(name, ns, CStr(value))
                Return
            End If
            Dim type As Type = If(typed, wire, value.GetType())
            If wire IsNot Nothing AndAlso wire IsNot GetType(Object) AndAlso Not wire.IsInterface AndAlso wire.IsInstanceOfType(value) Then type = wire
            Serializer(type, name, ns).Serialize(writer, value)
        End Sub

        Private Shared Function Serializer(ByVal type As Type, ByVal name As String, ByVal ns As String) As XmlSerializer
            Dim key As String = type.AssemblyQualifiedName & "|" & name & "|" & ns
            SyncLock Serializers
                Dim found As XmlSerializer = Nothing
                If Not Serializers.TryGetValue(key, found) Then
                    found = New XmlSerializer(type, Nothing, Type.EmptyTypes, New XmlRootAttribute(name) With {.Namespace = ns}, ns)
                    Serializers(key) = found
                End If
                Return found
            End SyncLock
        End Function

        ''' <summary>
        ''' The SOAP client proxies of 057 (first) and 053 by the file name of their URL: each operation's method, whose
        ''' signature says what the client sends and reads.
        ''' </summary>
        Private Shared Function FindProxies() As Dictionary(Of String, Dictionary(Of String, MethodInfo))
            Dim found As New Dictionary(Of String, Dictionary(Of String, MethodInfo))(StringComparer.OrdinalIgnoreCase)
            For Each assembly As Assembly In {GetType(WIC.ServiceAgents.ServiceInstance).Assembly, GetType(WIC.LocalCache.BusinessRules).Assembly}
                For Each t As Type In assembly.GetTypes()
                    If t.IsAbstract OrElse Not t.IsSubclassOf(GetType(SoapHttpClientProtocol)) Then Continue For
                    Dim service As String
                    Try
                        service = Path.GetFileNameWithoutExtension(New Uri(CType(Activator.CreateInstance(t), SoapHttpClientProtocol).Url).AbsolutePath)
                    Catch
                        Continue For
                    End Try
                    If Not found.ContainsKey(service) Then found(service) = New Dictionary(Of String, MethodInfo)(StringComparer.OrdinalIgnoreCase)
                    For Each m As MethodInfo In t.GetMethods(BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                        Dim soap = m.GetCustomAttribute(Of SoapDocumentMethodAttribute)()
                        If soap Is Nothing Then Continue For
                        Dim operation As String = If(String.IsNullOrEmpty(soap.RequestElementName), m.Name, soap.RequestElementName)
                        If Not found(service).ContainsKey(operation) Then found(service)(operation) = m
                    Next
                Next
            Next
            Return found
        End Function

    End Class

End Namespace
