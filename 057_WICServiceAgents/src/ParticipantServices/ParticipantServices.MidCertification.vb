' Wraps remote SOAP operations for medical prescription reports and mid-certification records, so
' callers can run them synchronously, through Begin/End pairs, or through event-based Async calls.
' Every remote call packs its arguments into an object array in the service's parameter order. It
' then passes that array and an operation name to the inherited Invoke, BeginInvoke or
' InvokeAsync, which use the name to find the method's SOAP attributes. Replies come back as an
' object array whose first slot is the return value, cast here to String or DataSet. For the Async
' path, each operation lazily stores one completion delegate on the instance; that delegate turns
' the base class's InvokeCompletedEventArgs into the operation's own completed event, raised only
' when a handler is attached. Option Strict Off lets VB convert and late-bind implicitly across
' the whole file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub GetMedicalPrescriptionsReportDataAsync(ByVal pYear As String, ByVal pMonth As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean, ByVal userState As Object)
            ' The completion delegate is built on the first Async call of this operation and
            ' reused for every later call on the same instance, so InvokeAsync never receives a
            ' Nothing callback from here.
            If (Me.GetMedicalPrescriptionsReportDataOperationCompleted Is Nothing) Then
                Me.GetMedicalPrescriptionsReportDataOperationCompleted = AddressOf Me.OnGetMedicalPrescriptionsReportDataOperationCompleted
            End If
            ' Invoke-family calls map array entries to parameters by position, so swapping
            ' pGranteeIDs and pAgencyIDs (both Strings) would still compile but send each value
            ' under the other's element name. userState comes back unchanged in the completed
            ' event so callers can match replies to requests.
            Me.InvokeAsync("GetMedicalPrescriptionsReportData", New Object() {pYear, pMonth, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems}, Me.GetMedicalPrescriptionsReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync calls this when the request finishes, through the synchronization context
        ''' captured when the call started, so handlers of a call started on a UI thread run back on
        ''' that thread.
        ''' </summary>
        Private Sub OnGetMedicalPrescriptionsReportDataOperationCompleted(ByVal arg As Object)
            ' GetMedicalPrescriptionsReportDataCompletedEvent is the hidden backing field VB
            ' creates for the event; when it is Nothing no handler is attached, so building the
            ' event args is skipped.
            If (Not (Me.GetMedicalPrescriptionsReportDataCompletedEvent) Is Nothing) Then
                ' The base class hands this callback an InvokeCompletedEventArgs, so the cast
                ' matches what InvokeAsync supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied across unchanged, so a failed
                ' call reaches handlers as a non-Nothing Error instead of an exception thrown
                ' here.
                RaiseEvent GetMedicalPrescriptionsReportDataCompleted(Me, New GetMedicalPrescriptionsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalPrescriptionsRxExpirat"& _ 
            "ionReportData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMedicalPrescriptionsRxExpirationReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean, ByVal pExcelOutput As Boolean) As String
            ' Blocks until the reply arrives. A SOAP fault surfaces as a SoapException and a
            ' transport failure as a WebException, so no error value ever reaches the return
            ' below. Both Date arguments are serialized as XML dateTime values.
            Dim results() As Object = Me.Invoke("GetMedicalPrescriptionsRxExpirationReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems, pExcelOutput})
            ' results(0) holds the return value; later slots would hold ByRef parameters, and this
            ' operation has none. A missing result element casts to Nothing, so callers should
            ' allow for a Nothing String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMedicalPrescriptionsRxExpirationReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean, ByVal pExcelOutput As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request as the synchronous method and returns at once. callback runs
            ' when the reply arrives, and asyncState is exposed through the returned IAsyncResult.
            Return Me.BeginInvoke("GetMedicalPrescriptionsRxExpirationReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems, pExcelOutput}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMedicalPrescriptionsRxExpirationReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Needs the IAsyncResult returned by
            ' BeginGetMedicalPrescriptionsRxExpirationReportData on this instance. It waits if the
            ' call is still running, and rethrows any fault or transport error here rather than in
            ' the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMedicalPrescriptionsRxExpirationReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean, ByVal pExcelOutput As Boolean)
            ' Passes Nothing as userState, so completed events from overlapping calls made through
            ' this overload carry no value that tells them apart.
            Me.GetMedicalPrescriptionsRxExpirationReportDataAsync(pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems, pExcelOutput, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMedicalPrescriptionsRxExpirationReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean, ByVal pExcelOutput As Boolean, ByVal userState As Object)
            ' The delegate field belongs to this operation alone, so the delegate routes
            ' completions only to
            ' OnGetMedicalPrescriptionsRxExpirationReportDataOperationCompleted and never to
            ' another operation's handler.
            If (Me.GetMedicalPrescriptionsRxExpirationReportDataOperationCompleted Is Nothing) Then
                Me.GetMedicalPrescriptionsRxExpirationReportDataOperationCompleted = AddressOf Me.OnGetMedicalPrescriptionsRxExpirationReportDataOperationCompleted
            End If
            ' Eight arguments against seven for the monthly report call: two Dates replace the
            ' String year and month, and pExcelOutput is appended last. Nothing here checks that
            ' pStartDate precedes pEndDate; both are sent as given.
            Me.InvokeAsync("GetMedicalPrescriptionsRxExpirationReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems, pExcelOutput}, Me.GetMedicalPrescriptionsRxExpirationReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMedicalPrescriptionsRxExpirationReportDataOperationCompleted(ByVal arg As Object)
            ' This test uses the same backing-field pattern as the other handlers; with no
            ' subscriber, the reply is dropped without building event args.
            If (Not (Me.GetMedicalPrescriptionsRxExpirationReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers receive GetMedicalPrescriptionsRxExpirationReportDataCompletedEventArgs
                ' built from the base class's four completion values, in the same order as the
                ' other operations.
                RaiseEvent GetMedicalPrescriptionsRxExpirationReportDataCompleted(Me, New GetMedicalPrescriptionsRxExpirationReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CreateMidCertificationRecord", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CreateMidCertificationRecord(ByVal certID As Integer, ByVal mcaDueInMonths As Integer, ByVal userID As String, ByVal timestamp As String, ByVal machineID As String, ByVal agencyID As String, ByVal serviceSiteID As String) As String
            ' certID and mcaDueInMonths are Integers sent as given, for example 42 and 3, with no
            ' range check, so zero or negative values reach the service unchanged. timestamp is a
            ' String rather than a Date, so its format is whatever the caller builds.
            Dim results() As Object = Me.Invoke("CreateMidCertificationRecord", New Object() {certID, mcaDueInMonths, userID, timestamp, machineID, agencyID, serviceSiteID})
            ' The service's String reply is returned without any parsing here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateMidCertificationRecord(ByVal certID As Integer, ByVal mcaDueInMonths As Integer, ByVal userID As String, ByVal timestamp As String, ByVal machineID As String, ByVal agencyID As String, ByVal serviceSiteID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the operation name CreateMidCertificationRecord, which selects the
            ' seven-argument mapping and not the infant overload below.
            Return Me.BeginInvoke("CreateMidCertificationRecord", New Object() {certID, mcaDueInMonths, userID, timestamp, machineID, agencyID, serviceSiteID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateMidCertificationRecord(ByVal asyncResult As System.IAsyncResult) As String
            ' The IAsyncResult records which operation was started, so this must get the one from
            ' BeginCreateMidCertificationRecord.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateMidCertificationRecordAsync(ByVal certID As Integer, ByVal mcaDueInMonths As Integer, ByVal userID As String, ByVal timestamp As String, ByVal machineID As String, ByVal agencyID As String, ByVal serviceSiteID As String)
            ' Forwards with userState set to Nothing, like the other short Async overloads.
            Me.CreateMidCertificationRecordAsync(certID, mcaDueInMonths, userID, timestamp, machineID, agencyID, serviceSiteID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateMidCertificationRecordAsync(ByVal certID As Integer, ByVal mcaDueInMonths As Integer, ByVal userID As String, ByVal timestamp As String, ByVal machineID As String, ByVal agencyID As String, ByVal serviceSiteID As String, ByVal userState As Object)
            ' Lazy one-time delegate setup, keyed to this operation's own field.
            If (Me.CreateMidCertificationRecordOperationCompleted Is Nothing) Then
                Me.CreateMidCertificationRecordOperationCompleted = AddressOf Me.OnCreateMidCertificationRecordOperationCompleted
            End If
            ' Packs the same seven values, in the same order, as the synchronous
            ' CreateMidCertificationRecord.
            Me.InvokeAsync("CreateMidCertificationRecord", New Object() {certID, mcaDueInMonths, userID, timestamp, machineID, agencyID, serviceSiteID}, Me.CreateMidCertificationRecordOperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateMidCertificationRecordOperationCompleted(ByVal arg As Object)
            ' No handler attached means the completion is ignored.
            If (Not (Me.CreateMidCertificationRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' CreateMidCertificationRecordCompletedEventArgs receives the Results array, whose
                ' index 0 holds the String reply on success.
                RaiseEvent CreateMidCertificationRecordCompleted(Me, New CreateMidCertificationRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.WebMethodAttribute(MessageName:="CreateMidCertificationRecord1"),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/InfantRecert30Days", RequestElementName:="InfantRecert30Days", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseElementName:="InfantRecert30DaysResponse", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CreateMidCertificationRecord(ByVal certID As Integer, ByVal mcaDueInMonths As Integer, ByVal userID As String, ByVal timestamp As String, ByVal machineID As String, ByVal agencyID As String, ByVal serviceSiteID As String, ByVal infantRecert30Days As Boolean) As <System.Xml.Serialization.XmlElementAttribute("InfantRecert30DaysResult")> String
            ' The name passed to Invoke must be the MessageName set above,
            ' CreateMidCertificationRecord1, because two overloads share the VB name and the base
            ' class finds methods by message name. On the wire the request is sent as an
            ' InfantRecert30Days element under that SOAP action, and the reply is read from
            ' InfantRecert30DaysResult.
            Dim results() As Object = Me.Invoke("CreateMidCertificationRecord1", New Object() {certID, mcaDueInMonths, userID, timestamp, machineID, agencyID, serviceSiteID, infantRecert30Days})
            ' The XmlElement attribute on the return type is what maps InfantRecert30DaysResult
            ' back into this String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateMidCertificationRecord1(ByVal certID As Integer, ByVal mcaDueInMonths As Integer, ByVal userID As String, ByVal timestamp As String, ByVal machineID As String, ByVal agencyID As String, ByVal serviceSiteID As String, ByVal infantRecert30Days As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The synchronous member is an overload of CreateMidCertificationRecord, but the
            ' Begin, End and Async members carry the 1 suffix in their own names. All of them send
            ' CreateMidCertificationRecord1 as the operation name.
            Return Me.BeginInvoke("CreateMidCertificationRecord1", New Object() {certID, mcaDueInMonths, userID, timestamp, machineID, agencyID, serviceSiteID, infantRecert30Days}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateMidCertificationRecord1(ByVal asyncResult As System.IAsyncResult) As String
            ' Must get the IAsyncResult from BeginCreateMidCertificationRecord1, not from
            ' BeginCreateMidCertificationRecord.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateMidCertificationRecord1Async(ByVal certID As Integer, ByVal mcaDueInMonths As Integer, ByVal userID As String, ByVal timestamp As String, ByVal machineID As String, ByVal agencyID As String, ByVal serviceSiteID As String, ByVal infantRecert30Days As Boolean)
            ' Forwards infantRecert30Days unchanged with a Nothing userState.
            Me.CreateMidCertificationRecord1Async(certID, mcaDueInMonths, userID, timestamp, machineID, agencyID, serviceSiteID, infantRecert30Days, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateMidCertificationRecord1Async(ByVal certID As Integer, ByVal mcaDueInMonths As Integer, ByVal userID As String, ByVal timestamp As String, ByVal machineID As String, ByVal agencyID As String, ByVal serviceSiteID As String, ByVal infantRecert30Days As Boolean, ByVal userState As Object)
            ' Keeps its own delegate field, separate from the seven-argument operation's, so the
            ' two completions raise different events.
            If (Me.CreateMidCertificationRecord1OperationCompleted Is Nothing) Then
                Me.CreateMidCertificationRecord1OperationCompleted = AddressOf Me.OnCreateMidCertificationRecord1OperationCompleted
            End If
            ' infantRecert30Days is the only extra argument and sits last, after serviceSiteID,
            ' matching the synchronous overload's order.
            Me.InvokeAsync("CreateMidCertificationRecord1", New Object() {certID, mcaDueInMonths, userID, timestamp, machineID, agencyID, serviceSiteID, infantRecert30Days}, Me.CreateMidCertificationRecord1OperationCompleted, userState)
        End Sub
        
        Private Sub OnCreateMidCertificationRecord1OperationCompleted(ByVal arg As Object)
            If (Not (Me.CreateMidCertificationRecord1CompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises CreateMidCertificationRecord1Completed, so handlers attached to
                ' CreateMidCertificationRecordCompleted never see infant-overload replies.
                RaiseEvent CreateMidCertificationRecord1Completed(Me, New CreateMidCertificationRecord1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMidCertAssessmentReportData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMidCertAssessmentReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWicStatusIDs As String, ByVal pFilterMode As Integer) As String
            ' pFilterMode is sent as a raw Integer and pWicStatusIDs as a String; neither is
            ' checked or interpreted here, so their meaning is set by the service.
            Dim results() As Object = Me.Invoke("GetMidCertAssessmentReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWicStatusIDs, pFilterMode})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMidCertAssessmentReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWicStatusIDs As String, ByVal pFilterMode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same seven-value array as the synchronous call; callback and asyncState
            ' are not part of the request.
            Return Me.BeginInvoke("GetMidCertAssessmentReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWicStatusIDs, pFilterMode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMidCertAssessmentReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and returns the String reply, rethrowing any failure from the matching
            ' Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMidCertAssessmentReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWicStatusIDs As String, ByVal pFilterMode As Integer)
            ' Forwards with userState set to Nothing.
            Me.GetMidCertAssessmentReportDataAsync(pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWicStatusIDs, pFilterMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMidCertAssessmentReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWicStatusIDs As String, ByVal pFilterMode As Integer, ByVal userState As Object)
            ' The delegate is set up once per instance for this operation.
            If (Me.GetMidCertAssessmentReportDataOperationCompleted Is Nothing) Then
                Me.GetMidCertAssessmentReportDataOperationCompleted = AddressOf Me.OnGetMidCertAssessmentReportDataOperationCompleted
            End If
            ' Argument order matches the synchronous GetMidCertAssessmentReportData.
            Me.InvokeAsync("GetMidCertAssessmentReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWicStatusIDs, pFilterMode}, Me.GetMidCertAssessmentReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMidCertAssessmentReportDataOperationCompleted(ByVal arg As Object)
            ' The event args are skipped when GetMidCertAssessmentReportDataCompleted has no
            ' subscriber.
            If (Not (Me.GetMidCertAssessmentReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMidCertAssessmentReportDataCompleted(Me, New GetMidCertAssessmentReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMidCertificationAssessment", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMidCertificationAssessment(ByVal StateWicId As String, ByVal MidCertificationId As Integer) As String
            ' Only two arguments go out: StateWicId as a String, then MidCertificationId as an
            ' Integer.
            Dim results() As Object = Me.Invoke("GetMidCertificationAssessment", New Object() {StateWicId, MidCertificationId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMidCertificationAssessment(ByVal StateWicId As String, ByVal MidCertificationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the two-argument request without blocking.
            Return Me.BeginInvoke("GetMidCertificationAssessment", New Object() {StateWicId, MidCertificationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMidCertificationAssessment(ByVal asyncResult As System.IAsyncResult) As String
            ' Must get the IAsyncResult from BeginGetMidCertificationAssessment.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMidCertificationAssessmentAsync(ByVal StateWicId As String, ByVal MidCertificationId As Integer)
            ' Forwards with userState set to Nothing.
            Me.GetMidCertificationAssessmentAsync(StateWicId, MidCertificationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMidCertificationAssessmentAsync(ByVal StateWicId As String, ByVal MidCertificationId As Integer, ByVal userState As Object)
            ' Lazily creates this operation's completion delegate.
            If (Me.GetMidCertificationAssessmentOperationCompleted Is Nothing) Then
                Me.GetMidCertificationAssessmentOperationCompleted = AddressOf Me.OnGetMidCertificationAssessmentOperationCompleted
            End If
            ' Packs StateWicId and MidCertificationId in the same order as the synchronous call.
            Me.InvokeAsync("GetMidCertificationAssessment", New Object() {StateWicId, MidCertificationId}, Me.GetMidCertificationAssessmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMidCertificationAssessmentOperationCompleted(ByVal arg As Object)
            ' Returns quietly when GetMidCertificationAssessmentCompleted has no handler.
            If (Not (Me.GetMidCertificationAssessmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMidCertificationAssessmentCompleted(Me, New GetMidCertificationAssessmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetGetHouseholdMembersWithMidCer"& _ 
            "tDueDateWithinPeriod", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetGetHouseholdMembersWithMidCertDueDateWithinPeriod(ByVal StateWicId As String) As System.Data.DataSet
            ' Unlike the other operations, the reply is deserialized into a DataSet, with its
            ' schema and rows, so callers get tables rather than a String. The doubled "GetGet" in
            ' the operation name has to match the service exactly.
            Dim results() As Object = Me.Invoke("GetGetHouseholdMembersWithMidCertDueDateWithinPeriod", New Object() {StateWicId})
            ' CType throws InvalidCastException if the first result slot holds something other
            ' than a DataSet; a Nothing result passes through as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetGetHouseholdMembersWithMidCertDueDateWithinPeriod(ByVal StateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the single StateWicId argument; the reply is read later by
            ' EndGetGetHouseholdMembersWithMidCertDueDateWithinPeriod.
            Return Me.BeginInvoke("GetGetHouseholdMembersWithMidCertDueDateWithinPeriod", New Object() {StateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetGetHouseholdMembersWithMidCertDueDateWithinPeriod(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Returns the DataSet from the matching Begin call, with the same cast rule as the
            ' synchronous method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetGetHouseholdMembersWithMidCertDueDateWithinPeriodAsync(ByVal StateWicId As String)
            ' Forwards with userState set to Nothing.
            Me.GetGetHouseholdMembersWithMidCertDueDateWithinPeriodAsync(StateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetGetHouseholdMembersWithMidCertDueDateWithinPeriodAsync(ByVal StateWicId As String, ByVal userState As Object)
            ' One delegate per instance for this operation.
            If (Me.GetGetHouseholdMembersWithMidCertDueDateWithinPeriodOperationCompleted Is Nothing) Then
                Me.GetGetHouseholdMembersWithMidCertDueDateWithinPeriodOperationCompleted = AddressOf Me.OnGetGetHouseholdMembersWithMidCertDueDateWithinPeriodOperationCompleted
            End If
            ' A one-element array, because the operation takes only StateWicId.
            Me.InvokeAsync("GetGetHouseholdMembersWithMidCertDueDateWithinPeriod", New Object() {StateWicId}, Me.GetGetHouseholdMembersWithMidCertDueDateWithinPeriodOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetGetHouseholdMembersWithMidCertDueDateWithinPeriodOperationCompleted(ByVal arg As Object)
            ' With no subscriber the DataSet reply is discarded.
            If (Not (Me.GetGetHouseholdMembersWithMidCertDueDateWithinPeriodCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetGetHouseholdMembersWithMidCertDueDateWithinPeriodCompleted(Me, New GetGetHouseholdMembersWithMidCertDueDateWithinPeriodCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UpdateMidCertificationAssessment"& _ 
            "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function UpdateMidCertificationAssessment(ByVal MidCertificationID As Integer, ByVal UpdateMode As String, ByVal UserID As String, ByVal Timestamp As String, ByVal AgencyID As String, ByVal ServiceSiteID As String) As String
            ' UpdateMode is a free-form String passed through without validation, so the accepted
            ' values are set by the service. Unlike CreateMidCertificationRecord, no machine ID is
            ' sent.
            Dim results() As Object = Me.Invoke("UpdateMidCertificationAssessment", New Object() {MidCertificationID, UpdateMode, UserID, Timestamp, AgencyID, ServiceSiteID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateMidCertificationAssessment(ByVal MidCertificationID As Integer, ByVal UpdateMode As String, ByVal UserID As String, ByVal Timestamp As String, ByVal AgencyID As String, ByVal ServiceSiteID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the six-argument update without blocking.
            Return Me.BeginInvoke("UpdateMidCertificationAssessment", New Object() {MidCertificationID, UpdateMode, UserID, Timestamp, AgencyID, ServiceSiteID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateMidCertificationAssessment(ByVal asyncResult As System.IAsyncResult) As String
            ' Must get the IAsyncResult from BeginUpdateMidCertificationAssessment; failures
            ' surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateMidCertificationAssessmentAsync(ByVal MidCertificationID As Integer, ByVal UpdateMode As String, ByVal UserID As String, ByVal Timestamp As String, ByVal AgencyID As String, ByVal ServiceSiteID As String)
            ' Forwards with userState set to Nothing.
            Me.UpdateMidCertificationAssessmentAsync(MidCertificationID, UpdateMode, UserID, Timestamp, AgencyID, ServiceSiteID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateMidCertificationAssessmentAsync(ByVal MidCertificationID As Integer, ByVal UpdateMode As String, ByVal UserID As String, ByVal Timestamp As String, ByVal AgencyID As String, ByVal ServiceSiteID As String, ByVal userState As Object)
            ' Lazily creates this operation's completion delegate.
            If (Me.UpdateMidCertificationAssessmentOperationCompleted Is Nothing) Then
                Me.UpdateMidCertificationAssessmentOperationCompleted = AddressOf Me.OnUpdateMidCertificationAssessmentOperationCompleted
            End If
            ' Same six-value order as the synchronous UpdateMidCertificationAssessment.
            Me.InvokeAsync("UpdateMidCertificationAssessment", New Object() {MidCertificationID, UpdateMode, UserID, Timestamp, AgencyID, ServiceSiteID}, Me.UpdateMidCertificationAssessmentOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateMidCertificationAssessmentOperationCompleted(ByVal arg As Object)
            ' Skips building event args when UpdateMidCertificationAssessmentCompleted has no
            ' handler.
            If (Not (Me.UpdateMidCertificationAssessmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed update reaches handlers through the Error property of
                ' UpdateMidCertificationAssessmentCompletedEventArgs, not as an exception.
                RaiseEvent UpdateMidCertificationAssessmentCompleted(Me, New UpdateMidCertificationAssessmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
