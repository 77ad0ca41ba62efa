' Client-side SOAP proxy members that send certification-history, mid-certification and
' prescription-report requests to a remote participant web service and hand back its reply as a
' String or, in one case, a DataSet. Each operation follows one shape: a synchronous method packs
' its arguments into an object array in parameter order and calls Invoke, a Begin/End pair does
' the same through BeginInvoke and EndInvoke, and a pair of Async overloads calls InvokeAsync with
' a completion delegate. Those delegates live in per-operation fields that are filled on first use
' and then reused. Each private completion handler turns the base class's InvokeCompletedEventArgs
' into a typed event for subscribers, and every End call needs the IAsyncResult that its own Begin
' call returned.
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
        Public Function EndCreateCertStepsInCertHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by the matching Begin finishes, and it
            ' rethrows any SOAP fault or transport error from that call, so the result array is
            ' read only after a successful reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element zero of the result array holds the operation's return value; a nil reply
            ' converts to Nothing here rather than raising an error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateCertStepsInCertHistoryAsync(ByVal CertID As Integer, ByVal CertType As String, ByVal EBTEnabled As Boolean, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String)
            ' Passes Nothing as userState, so a caller who needs to tell overlapping calls apart
            ' in the completed event, or to cancel one of them, has to use the longer overload.
            Me.CreateCertStepsInCertHistoryAsync(CertID, CertType, EBTEnabled, UserID, Timestamp, MachineID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateCertStepsInCertHistoryAsync(ByVal CertID As Integer, ByVal CertType As String, ByVal EBTEnabled As Boolean, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String, ByVal userState As Object)
            ' The completion delegate is created once per proxy instance and then shared by every
            ' later call of this operation, so repeated calls do not allocate a new delegate each
            ' time.
            If (Me.CreateCertStepsInCertHistoryOperationCompleted Is Nothing) Then
                Me.CreateCertStepsInCertHistoryOperationCompleted = AddressOf Me.OnCreateCertStepsInCertHistoryOperationCompleted
            End If
            ' The operation name is resolved by the base class against this proxy's SOAP method
            ' metadata, and array elements are mapped to that method's parameters by position, so
            ' renaming or reordering here without matching changes breaks the request; CertID 7
            ' and CertType "A", for example, become the first two request elements.
            Me.InvokeAsync("CreateCertStepsInCertHistory", New Object() {CertID, CertType, EBTEnabled, UserID, Timestamp, MachineID}, Me.CreateCertStepsInCertHistoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the InvokeAsync call ends; the base class passes its InvokeCompletedEventArgs
        ''' typed as Object, which is why the cast below is needed.
        ''' </summary>
        Private Sub OnCreateCertStepsInCertHistoryOperationCompleted(ByVal arg As Object)
            ' The event's hidden backing field is Nothing when no handler is attached, so the
            ' typed argument object is built only when someone will receive it.
            If (Not (Me.CreateCertStepsInCertHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so a failed or
                ' cancelled call still raises the event and a subscriber has to check Error and
                ' Cancelled before reading the result.
                RaiseEvent CreateCertStepsInCertHistoryCompleted(Me, New CreateCertStepsInCertHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UpdateCertStepInCertHistory", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function UpdateCertStepInCertHistory(ByVal CertID As Integer, ByVal CertType As String, ByVal CertStepID As String, ByVal CertStepAcknowledged As String, ByVal UserID As String, ByVal Timestamp As String) As String
            ' Invoke blocks the calling thread until the reply arrives and throws on a SOAP fault
            ' or network error, so the return below runs only for a successful call. CertStepID
            ' and CertStepAcknowledged are sent as the strings given, with no parsing or checking
            ' done here.
            Dim results() As Object = Me.Invoke("UpdateCertStepInCertHistory", New Object() {CertID, CertType, CertStepID, CertStepAcknowledged, UserID, Timestamp})
            ' Only the first result element is read; it is the reply's string, or Nothing for a
            ' nil reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateCertStepInCertHistory(ByVal CertID As Integer, ByVal CertType As String, ByVal CertStepID As String, ByVal CertStepAcknowledged As String, ByVal UserID As String, ByVal Timestamp As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once with a handle to the pending call; callback, if supplied, runs when
            ' the reply arrives, and asyncState is exposed on the handle for that callback to
            ' read.
            Return Me.BeginInvoke("UpdateCertStepInCertHistory", New Object() {CertID, CertType, CertStepID, CertStepAcknowledged, UserID, Timestamp}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateCertStepInCertHistory(ByVal asyncResult As System.IAsyncResult) As String
            ' Accepts only the handle returned by BeginUpdateCertStepInCertHistory on this proxy;
            ' any exception raised by the call surfaces here, not in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateCertStepInCertHistoryAsync(ByVal CertID As Integer, ByVal CertType As String, ByVal CertStepID As String, ByVal CertStepAcknowledged As String, ByVal UserID As String, ByVal Timestamp As String)
            ' Convenience overload that supplies no userState, so the completed event cannot tell
            ' this call apart from other overlapping calls of the same operation.
            Me.UpdateCertStepInCertHistoryAsync(CertID, CertType, CertStepID, CertStepAcknowledged, UserID, Timestamp, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateCertStepInCertHistoryAsync(ByVal CertID As Integer, ByVal CertType As String, ByVal CertStepID As String, ByVal CertStepAcknowledged As String, ByVal UserID As String, ByVal Timestamp As String, ByVal userState As Object)
            ' Lazy set-up of the shared completion delegate, reused by every later event-based
            ' call of this operation.
            If (Me.UpdateCertStepInCertHistoryOperationCompleted Is Nothing) Then
                Me.UpdateCertStepInCertHistoryOperationCompleted = AddressOf Me.OnUpdateCertStepInCertHistoryOperationCompleted
            End If
            ' userState tags this call: the base class keys pending event-based calls by it, so
            ' two overlapping calls that share one non-null userState are rejected, and
            ' CancelAsync with that value cancels this call.
            Me.InvokeAsync("UpdateCertStepInCertHistory", New Object() {CertID, CertType, CertStepID, CertStepAcknowledged, UserID, Timestamp}, Me.UpdateCertStepInCertHistoryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion callback for the event-based path; it builds a typed argument object from the
        ''' base class result and raises the event.
        ''' </summary>
        Private Sub OnUpdateCertStepInCertHistoryOperationCompleted(ByVal arg As Object)
            ' Skips all work when nothing is subscribed to UpdateCertStepInCertHistoryCompleted.
            If (Not (Me.UpdateCertStepInCertHistoryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The returned string is reached through the typed args; Error and Cancelled tell
                ' the subscriber whether that result is usable.
                RaiseEvent UpdateCertStepInCertHistoryCompleted(Me, New UpdateCertStepInCertHistoryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetCertHistoryControl", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCertHistoryControl(ByVal CertID As Integer, ByVal CertType As String) As String
            ' Two-element request: GetCertHistoryControl(12, "B") sends {12, "B"}, and element
            ' zero of the reply comes back as the method's string.
            Dim results() As Object = Me.Invoke("GetCertHistoryControl", New Object() {CertID, CertType})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCertHistoryControl(ByVal CertID As Integer, ByVal CertType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must list the same values in the same order as the synchronous
            ' call, because the base class maps them to the same SOAP parameters.
            Return Me.BeginInvoke("GetCertHistoryControl", New Object() {CertID, CertType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCertHistoryControl(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the handle from BeginGetCertHistoryControl; calling it earlier blocks
            ' until the reply arrives, and a call failure is thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCertHistoryControlAsync(ByVal CertID As Integer, ByVal CertType As String)
            ' Forwards with a Nothing userState; results then reach handlers without a per-call
            ' tag.
            Me.GetCertHistoryControlAsync(CertID, CertType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCertHistoryControlAsync(ByVal CertID As Integer, ByVal CertType As String, ByVal userState As Object)
            ' The delegate field starts as Nothing and is filled here on the first event-based
            ' call only.
            If (Me.GetCertHistoryControlOperationCompleted Is Nothing) Then
                Me.GetCertHistoryControlOperationCompleted = AddressOf Me.OnGetCertHistoryControlOperationCompleted
            End If
            ' Sends CertID and CertType in the same order as the synchronous path; the reply
            ' arrives later through OnGetCertHistoryControlOperationCompleted.
            Me.InvokeAsync("GetCertHistoryControl", New Object() {CertID, CertType}, Me.GetCertHistoryControlOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Called by the base class with the finished call's InvokeCompletedEventArgs typed as
        ''' Object.
        ''' </summary>
        Private Sub OnGetCertHistoryControlOperationCompleted(ByVal arg As Object)
            ' No handler means no event and no argument object; the reply is simply discarded.
            If (Not (Me.GetCertHistoryControlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the raw results array, so the subscriber reads the string
                ' reply from that object.
                RaiseEvent GetCertHistoryControlCompleted(Me, New GetCertHistoryControlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalPrescriptionsReportData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMedicalPrescriptionsReportData(ByVal pYear As String, ByVal pMonth As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean) As String
            ' Seven positional values: pYear and pMonth travel as strings and the three ID lists
            ' as single strings, each passed exactly as given, while the two Boolean flags are
            ' serialized as XML boolean values; any checking of their format is left to the
            ' service.
            Dim results() As Object = Me.Invoke("GetMedicalPrescriptionsReportData", New Object() {pYear, pMonth, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems})
            ' The report comes back as one string in element zero; the proxy does no parsing of
            ' it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMedicalPrescriptionsReportData(ByVal pYear As String, ByVal pMonth As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same seven values in the same order as the synchronous call; the handle returned
            ' here is what EndGetMedicalPrescriptionsReportData expects.
            Return Me.BeginInvoke("GetMedicalPrescriptionsReportData", New Object() {pYear, pMonth, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMedicalPrescriptionsReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the report reply is available, and throws any error the call hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMedicalPrescriptionsReportDataAsync(ByVal pYear As String, ByVal pMonth As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean)
            ' Delegates to the userState overload with Nothing, so the event handler sees a null
            ' UserState.
            Me.GetMedicalPrescriptionsReportDataAsync(pYear, pMonth, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMedicalPrescriptionsReportDataAsync(ByVal pYear As String, ByVal pMonth As String, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean, ByVal userState As Object)
            ' Creates the shared completion delegate on the first event-based report request and
            ' reuses it afterwards.
            If (Me.GetMedicalPrescriptionsReportDataOperationCompleted Is Nothing) Then
                Me.GetMedicalPrescriptionsReportDataOperationCompleted = AddressOf Me.OnGetMedicalPrescriptionsReportDataOperationCompleted
            End If
            ' Each concurrent event-based request needs its own userState, or none, because the
            ' base class rejects a duplicate non-null tag while an earlier call is still pending.
            Me.InvokeAsync("GetMedicalPrescriptionsReportData", New Object() {pYear, pMonth, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems}, Me.GetMedicalPrescriptionsReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the base class completion result into
        ''' GetMedicalPrescriptionsReportDataCompletedEventArgs for subscribers.
        ''' </summary>
        Private Sub OnGetMedicalPrescriptionsReportDataOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing until a handler is attached, which makes this
            ' check cheap when nobody listens.
            If (Not (Me.GetMedicalPrescriptionsReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are passed through unchanged next to the results
                ' array.
                RaiseEvent GetMedicalPrescriptionsReportDataCompleted(Me, New GetMedicalPrescriptionsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMedicalPrescriptionsRxExpirationRepor" & _ 
            "tData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMedicalPrescriptionsRxExpirationReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean, ByVal pExcelOutput As Boolean) As String
            ' The two Date values are written as XML dateTime by the serializer, and a value's
            ' Kind decides whether an offset or a UTC marker is included, so local, UTC and
            ' unspecified dates can reach the service differently; nothing here checks that
            ' pStartDate precedes pEndDate. pExcelOutput is an eighth positional flag after the
            ' two item-type flags.
            Dim results() As Object = Me.Invoke("GetMedicalPrescriptionsRxExpirationReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems, pExcelOutput})
            ' Element zero is returned as a string whatever pExcelOutput was set to.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMedicalPrescriptionsRxExpirationReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean, ByVal pExcelOutput As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The eight values must keep the synchronous method's order, because position decides
            ' which SOAP parameter each one fills.
            Return Me.BeginInvoke("GetMedicalPrescriptionsRxExpirationReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems, pExcelOutput}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMedicalPrescriptionsRxExpirationReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Pairs with BeginGetMedicalPrescriptionsRxExpirationReportData; a fault in the call
            ' is thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMedicalPrescriptionsRxExpirationReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean, ByVal pExcelOutput As Boolean)
            ' No userState overload; the tag reaching the event is Nothing.
            Me.GetMedicalPrescriptionsRxExpirationReportDataAsync(pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems, pExcelOutput, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMedicalPrescriptionsRxExpirationReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pReturnSpecialFormulaItems As Boolean, ByVal pReturnFoodItems As Boolean, ByVal pExcelOutput As Boolean, ByVal userState As Object)
            ' Lazily creates the completion delegate for this report, shared by later calls on the
            ' same proxy.
            If (Me.GetMedicalPrescriptionsRxExpirationReportDataOperationCompleted Is Nothing) Then
                Me.GetMedicalPrescriptionsRxExpirationReportDataOperationCompleted = AddressOf Me.OnGetMedicalPrescriptionsRxExpirationReportDataOperationCompleted
            End If
            ' Dates and flags travel exactly as in the synchronous call; the result is delivered
            ' through the completed event, not returned.
            Me.InvokeAsync("GetMedicalPrescriptionsRxExpirationReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pReturnSpecialFormulaItems, pReturnFoodItems, pExcelOutput}, Me.GetMedicalPrescriptionsRxExpirationReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the finished call's arguments as Object and raises the typed event.
        ''' </summary>
        Private Sub OnGetMedicalPrescriptionsRxExpirationReportDataOperationCompleted(ByVal arg As Object)
            ' Returns without doing anything when no handler is attached.
            If (Not (Me.GetMedicalPrescriptionsRxExpirationReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string report is reached through the typed args; check Error and Cancelled
                ' first.
                RaiseEvent GetMedicalPrescriptionsRxExpirationReportDataCompleted(Me, New GetMedicalPrescriptionsRxExpirationReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CreateMidCertificationRecord", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateMidCertificationRecord(ByVal CertID As Integer, ByVal MCADueInMonths As Integer, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String, ByVal AgencyID As String, ByVal ServiceSiteID As String) As String
            ' MCADueInMonths is sent as the integer given, so zero or a negative count goes to the
            ' service unchanged; AgencyID and ServiceSiteID are strings even though CertID is an
            ' integer.
            Dim results() As Object = Me.Invoke("CreateMidCertificationRecord", New Object() {CertID, MCADueInMonths, UserID, Timestamp, MachineID, AgencyID, ServiceSiteID})
            ' Whatever string the service returns for the created record is passed straight back
            ' to the caller.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCreateMidCertificationRecord(ByVal CertID As Integer, ByVal MCADueInMonths As Integer, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String, ByVal AgencyID As String, ByVal ServiceSiteID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Arguments keep the synchronous order of CertID, MCADueInMonths, UserID, Timestamp,
            ' MachineID, AgencyID and ServiceSiteID.
            Return Me.BeginInvoke("CreateMidCertificationRecord", New Object() {CertID, MCADueInMonths, UserID, Timestamp, MachineID, AgencyID, ServiceSiteID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCreateMidCertificationRecord(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the Begin call and surfaces any failure; until then it blocks.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateMidCertificationRecordAsync(ByVal CertID As Integer, ByVal MCADueInMonths As Integer, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String, ByVal AgencyID As String, ByVal ServiceSiteID As String)
            ' Passes Nothing for userState, so the call cannot be told apart from other
            ' overlapping creates in the event.
            Me.CreateMidCertificationRecordAsync(CertID, MCADueInMonths, UserID, Timestamp, MachineID, AgencyID, ServiceSiteID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateMidCertificationRecordAsync(ByVal CertID As Integer, ByVal MCADueInMonths As Integer, ByVal UserID As String, ByVal Timestamp As String, ByVal MachineID As String, ByVal AgencyID As String, ByVal ServiceSiteID As String, ByVal userState As Object)
            ' First event-based call creates the completion delegate; later calls reuse the one
            ' stored in this field.
            If (Me.CreateMidCertificationRecordOperationCompleted Is Nothing) Then
                Me.CreateMidCertificationRecordOperationCompleted = AddressOf Me.OnCreateMidCertificationRecordOperationCompleted
            End If
            ' Completion is reported through CreateMidCertificationRecordCompleted, and
            ' CancelAsync with a non-null userState cancels only this call.
            Me.InvokeAsync("CreateMidCertificationRecord", New Object() {CertID, MCADueInMonths, UserID, Timestamp, MachineID, AgencyID, ServiceSiteID}, Me.CreateMidCertificationRecordOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class completion callback to the typed event for this operation.
        ''' </summary>
        Private Sub OnCreateMidCertificationRecordOperationCompleted(ByVal arg As Object)
            ' No subscribers means no event args are built.
            If (Not (Me.CreateMidCertificationRecordCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A cancelled or failed create still raises the event, flagged through Cancelled
                ' or Error.
                RaiseEvent CreateMidCertificationRecordCompleted(Me, New CreateMidCertificationRecordCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMidCertAssessmentReportData", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMidCertAssessmentReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWicStatusIDs As String, ByVal pFilterMode As Integer) As String
            ' pFilterMode is sent as the raw integer, and what each value selects is decided by
            ' the service; pWicStatusIDs is one string like the other ID lists.
            Dim results() As Object = Me.Invoke("GetMidCertAssessmentReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWicStatusIDs, pFilterMode})
            ' Returns element zero of the reply as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMidCertAssessmentReportData(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWicStatusIDs As String, ByVal pFilterMode As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same seven values in the same order; keep the two Date parameters first.
            Return Me.BeginInvoke("GetMidCertAssessmentReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWicStatusIDs, pFilterMode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMidCertAssessmentReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the matching Begin call ends and rethrows its error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMidCertAssessmentReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWicStatusIDs As String, ByVal pFilterMode As Integer)
            ' Supplies Nothing as userState for callers that need no per-call tag.
            Me.GetMidCertAssessmentReportDataAsync(pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWicStatusIDs, pFilterMode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMidCertAssessmentReportDataAsync(ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal pGranteeIDs As String, ByVal pAgencyIDs As String, ByVal pServiceSiteIDs As String, ByVal pWicStatusIDs As String, ByVal pFilterMode As Integer, ByVal userState As Object)
            ' Creates the shared completion delegate on first use.
            If (Me.GetMidCertAssessmentReportDataOperationCompleted Is Nothing) Then
                Me.GetMidCertAssessmentReportDataOperationCompleted = AddressOf Me.OnGetMidCertAssessmentReportDataOperationCompleted
            End If
            ' Dates, ID lists, status IDs and filter mode go out in synchronous order; the result
            ' arrives through the completed event.
            Me.InvokeAsync("GetMidCertAssessmentReportData", New Object() {pStartDate, pEndDate, pGranteeIDs, pAgencyIDs, pServiceSiteIDs, pWicStatusIDs, pFilterMode}, Me.GetMidCertAssessmentReportDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class result as Object and casts it before raising the event.
        ''' </summary>
        Private Sub OnGetMidCertAssessmentReportDataOperationCompleted(ByVal arg As Object)
            ' Skipped entirely when GetMidCertAssessmentReportDataCompleted has no handlers.
            If (Not (Me.GetMidCertAssessmentReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards results, error, cancellation flag and user state to subscribers.
                RaiseEvent GetMidCertAssessmentReportDataCompleted(Me, New GetMidCertAssessmentReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMidCertificationAssessment", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMidCertificationAssessment(ByVal StateWicId As String, ByVal MidCertificationId As Integer) As String
            ' StateWicId is a string and MidCertificationId an integer; for example ("S1", 3) is
            ' sent as {"S1", 3}.
            Dim results() As Object = Me.Invoke("GetMidCertificationAssessment", New Object() {StateWicId, MidCertificationId})
            ' The assessment arrives as a single string, or Nothing if the reply is nil.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMidCertificationAssessment(ByVal StateWicId As String, ByVal MidCertificationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns a handle immediately; pass it to EndGetMidCertificationAssessment to collect
            ' the string.
            Return Me.BeginInvoke("GetMidCertificationAssessment", New Object() {StateWicId, MidCertificationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMidCertificationAssessment(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any call failure; the handle must come from this proxy's matching Begin
            ' method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMidCertificationAssessmentAsync(ByVal StateWicId As String, ByVal MidCertificationId As Integer)
            ' Forwards with a Nothing userState.
            Me.GetMidCertificationAssessmentAsync(StateWicId, MidCertificationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMidCertificationAssessmentAsync(ByVal StateWicId As String, ByVal MidCertificationId As Integer, ByVal userState As Object)
            ' The delegate field is filled once and reused by later event-based calls.
            If (Me.GetMidCertificationAssessmentOperationCompleted Is Nothing) Then
                Me.GetMidCertificationAssessmentOperationCompleted = AddressOf Me.OnGetMidCertificationAssessmentOperationCompleted
            End If
            ' The reply is delivered later through GetMidCertificationAssessmentCompleted rather
            ' than returned.
            Me.InvokeAsync("GetMidCertificationAssessment", New Object() {StateWicId, MidCertificationId}, Me.GetMidCertificationAssessmentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on completion of the event-based call and raises the typed event when anyone
        ''' listens.
        ''' </summary>
        Private Sub OnGetMidCertificationAssessmentOperationCompleted(ByVal arg As Object)
            ' Nothing is built or raised when no handler is attached.
            If (Not (Me.GetMidCertificationAssessmentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the string reply through the typed args, along with Error and
                ' Cancelled.
                RaiseEvent GetMidCertificationAssessmentCompleted(Me, New GetMidCertificationAssessmentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetGetHouseholdMembersWithMidCertDueDateWithin" & _ 
            "Period", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetGetHouseholdMembersWithMidCertDueDateWithinPeriod(ByVal StateWicId As String) As DataSet
            ' Sends a single-element request holding StateWicId; the operation name is the exact
            ' string resolved against this proxy's SOAP metadata, including its repeated "GetGet"
            ' prefix.
            Dim results() As Object = Me.Invoke("GetGetHouseholdMembersWithMidCertDueDateWithinPeriod", New Object() {StateWicId})
            ' The reply's first element is a DataSet built by the serializer; a nil reply gives
            ' Nothing, so a caller should test for Nothing before reading tables.
            Return CType(results(0),DataSet)
        End Function
        
    End Class
    
End Namespace
