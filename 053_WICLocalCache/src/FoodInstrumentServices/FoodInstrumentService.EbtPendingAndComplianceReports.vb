' Client proxy calls for a SOAP web service that marks EBT food-instrument issuances as pending or
' clears them, checks whether a household is pending, and pulls reconciliation, flagged-check,
' overpriced-check, compliance-buy and participation report data. Each remote operation is exposed
' up to three ways, all resolving to the same web method name: a blocking call through Invoke, a
' Begin/End pair built on BeginInvoke and EndInvoke, and an event-based XxxAsync call whose
' completion routes through a private OnXxxOperationCompleted handler that raises the matching
' XxxCompleted event. The event-based path shares one state per operation: a cached completion
' delegate field that is created on first use. Every operation except the clear call returns its
' first result slot cast to String or DataTable.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback handed to InvokeAsync for the log-as-pending operation; it unwraps
        ''' the framework's InvokeCompletedEventArgs and forwards only Error, Cancelled and
        ''' UserState, since that operation returns no value to put in the event.
        ''' </summary>
        Private Sub OnEBTIssuanceLogAsEBTPendingOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing when no handler is attached, so the result is
            ' dropped rather than raising an event nobody hears.
            If (Not (Me.EBTIssuanceLogAsEBTPendingCompletedEvent) Is Nothing) Then
                ' InvokeAsync always passes an InvokeCompletedEventArgs as the callback argument,
                ' so this cast holds for callbacks that come from InvokeAsync.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Because InvokeAsync posts completion through the SynchronizationContext captured
                ' at call time, this event normally fires on the thread that started the call,
                ' such as a UI thread.
                RaiseEvent EBTIssuanceLogAsEBTPendingCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Wrapped literal style means the request body is one element named after the method in
        ''' the RequestNamespace, with each VB parameter serialized as a child element of the same
        ''' name, so renaming a parameter changes what the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceClearAsEBTPending", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub EBTIssuanceClearAsEBTPending(ByVal FIIssuanceListXML As String)
            ' Invoke finds the method metadata by this exact name string, so it must keep matching
            ' the VB method name; the returned array is ignored because this operation has no
            ' return value, and server faults or transport failures are thrown to the caller.
            Me.Invoke("EBTIssuanceClearAsEBTPending", New Object() {FIIssuanceListXML})
        End Sub
        
        ''' <summary>
        ''' Starts the same call without blocking; the callback runs when the response arrives, and
        ''' asyncState comes back on the IAsyncResult.
        ''' </summary>
        Public Function BeginEBTIssuanceClearAsEBTPending(ByVal FIIssuanceListXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke reads the SOAP attributes from the synchronous method of this name, so
            ' both must stay in step.
            Return Me.BeginInvoke("EBTIssuanceClearAsEBTPending", New Object() {FIIssuanceListXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from the matching Begin call; it blocks until completion
        ''' and rethrows any error the call hit.
        ''' </summary>
        Public Sub EndEBTIssuanceClearAsEBTPending(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Convenience overload that passes no userState, so the completed event carries Nothing
        ''' and overlapping calls from this overload cannot be told apart by state.
        ''' </summary>
        Public Overloads Sub EBTIssuanceClearAsEBTPendingAsync(ByVal FIIssuanceListXML As String)
            Me.EBTIssuanceClearAsEBTPendingAsync(FIIssuanceListXML, Nothing)
        End Sub
        
        ''' <summary>
        ''' Event-based variant: errors are not thrown here but reported through the completed
        ''' event's Error property, and userState is handed back so a handler can match the result
        ''' to its call or cancel it with CancelAsync.
        ''' </summary>
        Public Overloads Sub EBTIssuanceClearAsEBTPendingAsync(ByVal FIIssuanceListXML As String, ByVal userState As Object)
            ' The completion delegate is created only once and cached in the field, so later calls
            ' reuse the same delegate instead of allocating a new one each time.
            If (Me.EBTIssuanceClearAsEBTPendingOperationCompleted Is Nothing) Then
                Me.EBTIssuanceClearAsEBTPendingOperationCompleted = AddressOf Me.OnEBTIssuanceClearAsEBTPendingOperationCompleted
            End If
            ' The parameter array must list values in the same order as the synchronous method's
            ' parameters, since the serializer maps them by position.
            Me.InvokeAsync("EBTIssuanceClearAsEBTPending", New Object() {FIIssuanceListXML}, Me.EBTIssuanceClearAsEBTPendingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' No typed result class is used because the clear operation returns nothing, so the plain
        ''' AsyncCompletedEventArgs is enough.
        ''' </summary>
        Private Sub OnEBTIssuanceClearAsEBTPendingOperationCompleted(ByVal arg As Object)
            If (Not (Me.EBTIssuanceClearAsEBTPendingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EBTIssuanceClearAsEBTPendingCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is split across two string literals joined at compile time; together they
        ''' must still form the full method action the server expects.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceIsHouseholdPending" & _ 
            "ByHHID", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function EBTIssuanceIsHouseholdPendingByHHID(ByVal HHid As String) As String
            ' Invoke returns return value first, then any out parameters; this method has none, so
            ' the array holds one slot.
            Dim results() As Object = Me.Invoke("EBTIssuanceIsHouseholdPendingByHHID", New Object() {HHid})
            ' If the server sends a nil string, results(0) is Nothing and CType yields Nothing
            ' rather than throwing, so callers must allow for a Nothing result.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same household-pending lookup started asynchronously; pair it with
        ''' EndEBTIssuanceIsHouseholdPendingByHHID to get the string.
        ''' </summary>
        Public Function BeginEBTIssuanceIsHouseholdPendingByHHID(ByVal HHid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EBTIssuanceIsHouseholdPendingByHHID", New Object() {HHid}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke gives the same result layout as Invoke, so the string is again in slot zero.
        ''' </summary>
        Public Function EndEBTIssuanceIsHouseholdPendingByHHID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completed event cannot distinguish overlapping
        ''' lookups started through this overload.
        ''' </summary>
        Public Overloads Sub EBTIssuanceIsHouseholdPendingByHHIDAsync(ByVal HHid As String)
            Me.EBTIssuanceIsHouseholdPendingByHHIDAsync(HHid, Nothing)
        End Sub
        
        ''' <summary>
        ''' The HHid value is sent as is; no checking for empty or Nothing happens on the client
        ''' side.
        ''' </summary>
        Public Overloads Sub EBTIssuanceIsHouseholdPendingByHHIDAsync(ByVal HHid As String, ByVal userState As Object)
            If (Me.EBTIssuanceIsHouseholdPendingByHHIDOperationCompleted Is Nothing) Then
                Me.EBTIssuanceIsHouseholdPendingByHHIDOperationCompleted = AddressOf Me.OnEBTIssuanceIsHouseholdPendingByHHIDOperationCompleted
            End If
            ' Completion goes to OnEBTIssuanceIsHouseholdPendingByHHIDOperationCompleted through
            ' the cached delegate, with userState echoed back in the event.
            Me.InvokeAsync("EBTIssuanceIsHouseholdPendingByHHID", New Object() {HHid}, Me.EBTIssuanceIsHouseholdPendingByHHIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Unlike the clear handler, this one passes invokeArgs.Results into a typed event args
        ''' class so subscribers can read the returned string.
        ''' </summary>
        Private Sub OnEBTIssuanceIsHouseholdPendingByHHIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.EBTIssuanceIsHouseholdPendingByHHIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed even when Error is set, so subscribers should check Error and
                ' Cancelled before using the result.
                RaiseEvent EBTIssuanceIsHouseholdPendingByHHIDCompleted(Me, New EBTIssuanceIsHouseholdPendingByHHIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same pending check as the HHID version, but keyed by StateWICID; both return a string
        ''' from the server unchanged.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuanceIsHouseholdPending" & _ 
            "ByStateWICID", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function EBTIssuanceIsHouseholdPendingByStateWICID(ByVal StateWICID As String) As String
            ' The StateWICID string is the only serialized parameter; the returned array carries
            ' the result in slot zero.
            Dim results() As Object = Me.Invoke("EBTIssuanceIsHouseholdPendingByStateWICID", New Object() {StateWICID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginEBTIssuanceIsHouseholdPendingByStateWICID(ByVal StateWICID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EBTIssuanceIsHouseholdPendingByStateWICID", New Object() {StateWICID}, callback, asyncState)
        End Function
        
        Public Function EndEBTIssuanceIsHouseholdPendingByStateWICID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub EBTIssuanceIsHouseholdPendingByStateWICIDAsync(ByVal StateWICID As String)
            Me.EBTIssuanceIsHouseholdPendingByStateWICIDAsync(StateWICID, Nothing)
        End Sub
        
        Public Overloads Sub EBTIssuanceIsHouseholdPendingByStateWICIDAsync(ByVal StateWICID As String, ByVal userState As Object)
            If (Me.EBTIssuanceIsHouseholdPendingByStateWICIDOperationCompleted Is Nothing) Then
                Me.EBTIssuanceIsHouseholdPendingByStateWICIDOperationCompleted = AddressOf Me.OnEBTIssuanceIsHouseholdPendingByStateWICIDOperationCompleted
            End If
            Me.InvokeAsync("EBTIssuanceIsHouseholdPendingByStateWICID", New Object() {StateWICID}, Me.EBTIssuanceIsHouseholdPendingByStateWICIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnEBTIssuanceIsHouseholdPendingByStateWICIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.EBTIssuanceIsHouseholdPendingByStateWICIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EBTIssuanceIsHouseholdPendingByStateWICIDCompleted(Me, New EBTIssuanceIsHouseholdPendingByStateWICIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes a StateWICID plus two Date values, FDTU and LDTU, and returns the server's string
        ''' for that range.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/EBTIssuancePending", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function EBTIssuancePending(ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date) As String
            ' Each Date is serialized as an xsd:dateTime; a Local kind value carries a time-zone
            ' offset and an Unspecified one does not, so the Kind of the dates passed in affects
            ' what the server sees.
            Dim results() As Object = Me.Invoke("EBTIssuancePending", New Object() {StateWICID, FDTU, LDTU})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginEBTIssuancePending(ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("EBTIssuancePending", New Object() {StateWICID, FDTU, LDTU}, callback, asyncState)
        End Function
        
        Public Function EndEBTIssuancePending(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that forwards all three values with Nothing as userState.
        ''' </summary>
        Public Overloads Sub EBTIssuancePendingAsync(ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date)
            Me.EBTIssuancePendingAsync(StateWICID, FDTU, LDTU, Nothing)
        End Sub
        
        ''' <summary>
        ''' The three values are boxed into the parameter array in signature order: StateWICID,
        ''' FDTU, LDTU.
        ''' </summary>
        Public Overloads Sub EBTIssuancePendingAsync(ByVal StateWICID As String, ByVal FDTU As Date, ByVal LDTU As Date, ByVal userState As Object)
            If (Me.EBTIssuancePendingOperationCompleted Is Nothing) Then
                Me.EBTIssuancePendingOperationCompleted = AddressOf Me.OnEBTIssuancePendingOperationCompleted
            End If
            Me.InvokeAsync("EBTIssuancePending", New Object() {StateWICID, FDTU, LDTU}, Me.EBTIssuancePendingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the single string result in EBTIssuancePendingCompletedEventArgs together with
        ''' error, cancellation and userState.
        ''' </summary>
        Private Sub OnEBTIssuancePendingOperationCompleted(ByVal arg As Object)
            If (Not (Me.EBTIssuancePendingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent EBTIssuancePendingCompleted(Me, New EBTIssuancePendingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AsSummary is a Boolean sent alongside the date range, so one operation serves both the
        ''' summary and non-summary shape of the returned string.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/LoadBankReconciliationContr" & _ 
            "ol", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LoadBankReconciliationControl(ByVal FromDate As Date, ByVal ToDate As Date, ByVal AsSummary As Boolean) As String
            ' Parameter order FromDate, ToDate, AsSummary must match the method signature, as the
            ' serializer pairs values to elements by position.
            Dim results() As Object = Me.Invoke("LoadBankReconciliationControl", New Object() {FromDate, ToDate, AsSummary})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginLoadBankReconciliationControl(ByVal FromDate As Date, ByVal ToDate As Date, ByVal AsSummary As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("LoadBankReconciliationControl", New Object() {FromDate, ToDate, AsSummary}, callback, asyncState)
        End Function
        
        Public Function EndLoadBankReconciliationControl(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, as with the other convenience overloads.
        ''' </summary>
        Public Overloads Sub LoadBankReconciliationControlAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal AsSummary As Boolean)
            Me.LoadBankReconciliationControlAsync(FromDate, ToDate, AsSummary, Nothing)
        End Sub
        
        Public Overloads Sub LoadBankReconciliationControlAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal AsSummary As Boolean, ByVal userState As Object)
            If (Me.LoadBankReconciliationControlOperationCompleted Is Nothing) Then
                Me.LoadBankReconciliationControlOperationCompleted = AddressOf Me.OnLoadBankReconciliationControlOperationCompleted
            End If
            ' The cached delegate for this operation routes completion to
            ' OnLoadBankReconciliationControlOperationCompleted.
            Me.InvokeAsync("LoadBankReconciliationControl", New Object() {FromDate, ToDate, AsSummary}, Me.LoadBankReconciliationControlOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises LoadBankReconciliationControlCompleted only when a handler is attached; otherwise
        ''' the finished call is silently discarded.
        ''' </summary>
        Private Sub OnLoadBankReconciliationControlOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadBankReconciliationControlCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadBankReconciliationControlCompleted(Me, New LoadBankReconciliationControlCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns flagged-check data for the FromDate to ToDate range as one string; the client
        ''' does not validate that FromDate precedes ToDate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFlaggedChecks", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFlaggedChecks(ByVal FromDate As Date, ByVal ToDate As Date) As String
            ' A server fault comes back as an exception from Invoke rather than as a special
            ' string value.
            Dim results() As Object = Me.Invoke("GetFlaggedChecks", New Object() {FromDate, ToDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFlaggedChecks(ByVal FromDate As Date, ByVal ToDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFlaggedChecks", New Object() {FromDate, ToDate}, callback, asyncState)
        End Function
        
        Public Function EndGetFlaggedChecks(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFlaggedChecksAsync(ByVal FromDate As Date, ByVal ToDate As Date)
            Me.GetFlaggedChecksAsync(FromDate, ToDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion flows to OnGetFlaggedChecksOperationCompleted, which raises
        ''' GetFlaggedChecksCompleted with the string result.
        ''' </summary>
        Public Overloads Sub GetFlaggedChecksAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
            If (Me.GetFlaggedChecksOperationCompleted Is Nothing) Then
                Me.GetFlaggedChecksOperationCompleted = AddressOf Me.OnGetFlaggedChecksOperationCompleted
            End If
            Me.InvokeAsync("GetFlaggedChecks", New Object() {FromDate, ToDate}, Me.GetFlaggedChecksOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Guarded by the event's backing field so the cast and allocation happen only when someone
        ''' is listening.
        ''' </summary>
        Private Sub OnGetFlaggedChecksOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFlaggedChecksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFlaggedChecksCompleted(Me, New GetFlaggedChecksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The attributes are listed in a different order than on neighbouring methods, which has
        ''' no effect because attribute order is not significant to reflection.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetOverpricedChecks", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOverpricedChecks(ByVal FromDate As Date, ByVal ToDate As Date) As String
            ' Same date-range pattern as GetFlaggedChecks, differing only in the remote method
            ' name.
            Dim results() As Object = Me.Invoke("GetOverpricedChecks", New Object() {FromDate, ToDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetOverpricedChecks(ByVal FromDate As Date, ByVal ToDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOverpricedChecks", New Object() {FromDate, ToDate}, callback, asyncState)
        End Function
        
        Public Function EndGetOverpricedChecks(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetOverpricedChecksAsync(ByVal FromDate As Date, ByVal ToDate As Date)
            Me.GetOverpricedChecksAsync(FromDate, ToDate, Nothing)
        End Sub
        
        Public Overloads Sub GetOverpricedChecksAsync(ByVal FromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
            If (Me.GetOverpricedChecksOperationCompleted Is Nothing) Then
                Me.GetOverpricedChecksOperationCompleted = AddressOf Me.OnGetOverpricedChecksOperationCompleted
            End If
            Me.InvokeAsync("GetOverpricedChecks", New Object() {FromDate, ToDate}, Me.GetOverpricedChecksOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOverpricedChecksOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOverpricedChecksCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOverpricedChecksCompleted(Me, New GetOverpricedChecksCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here that returns a DataTable instead of a string; the XML serializer
        ''' rebuilds the table from the schema and rows in the response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetEBTComplianceBuyData", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTComplianceBuyData(ByVal ComplianceBuyID As Integer) As System.Data.DataTable
            ' ComplianceBuyID is an Integer, so it serializes as a plain number element with no
            ' Nothing case on the client side.
            Dim results() As Object = Me.Invoke("GetEBTComplianceBuyData", New Object() {ComplianceBuyID})
            ' If the server returns nil, the cast gives Nothing instead of an empty table, so
            ' callers must check before reading rows.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        ''' <summary>
        ''' Begin half of the DataTable call; the table is only available after
        ''' EndGetEBTComplianceBuyData.
        ''' </summary>
        Public Function BeginGetEBTComplianceBuyData(ByVal ComplianceBuyID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEBTComplianceBuyData", New Object() {ComplianceBuyID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The cast mirrors the synchronous method, so both paths yield the same DataTable or
        ''' Nothing.
        ''' </summary>
        Public Function EndGetEBTComplianceBuyData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        Public Overloads Sub GetEBTComplianceBuyDataAsync(ByVal ComplianceBuyID As Integer)
            Me.GetEBTComplianceBuyDataAsync(ComplianceBuyID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion is routed to OnGetEBTComplianceBuyDataOperationCompleted, whose typed event
        ''' args receive the raw results array holding the table.
        ''' </summary>
        Public Overloads Sub GetEBTComplianceBuyDataAsync(ByVal ComplianceBuyID As Integer, ByVal userState As Object)
            If (Me.GetEBTComplianceBuyDataOperationCompleted Is Nothing) Then
                Me.GetEBTComplianceBuyDataOperationCompleted = AddressOf Me.OnGetEBTComplianceBuyDataOperationCompleted
            End If
            Me.InvokeAsync("GetEBTComplianceBuyData", New Object() {ComplianceBuyID}, Me.GetEBTComplianceBuyDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the full Results array on, so the event args class is what pulls the DataTable
        ''' from slot zero.
        ''' </summary>
        Private Sub OnGetEBTComplianceBuyDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEBTComplianceBuyDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEBTComplianceBuyDataCompleted(Me, New GetEBTComplianceBuyDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ParticipationCYM is sent as an opaque string; its format is not checked or parsed on the
        ''' client side.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetInitAndCloseoutParticipa" & _ 
            "tion", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetInitAndCloseoutParticipation(ByVal ParticipationCYM As String) As String
            ' The single string parameter and single string result follow the same one-slot layout
            ' as the pending checks.
            Dim results() As Object = Me.Invoke("GetInitAndCloseoutParticipation", New Object() {ParticipationCYM})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetInitAndCloseoutParticipation(ByVal ParticipationCYM As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetInitAndCloseoutParticipation", New Object() {ParticipationCYM}, callback, asyncState)
        End Function
        
        Public Function EndGetInitAndCloseoutParticipation(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetInitAndCloseoutParticipationAsync(ByVal ParticipationCYM As String)
            Me.GetInitAndCloseoutParticipationAsync(ParticipationCYM, Nothing)
        End Sub
        
        ''' <summary>
        ''' Completion goes through the cached delegate to
        ''' OnGetInitAndCloseoutParticipationOperationCompleted, which echoes userState.
        ''' </summary>
        Public Overloads Sub GetInitAndCloseoutParticipationAsync(ByVal ParticipationCYM As String, ByVal userState As Object)
            If (Me.GetInitAndCloseoutParticipationOperationCompleted Is Nothing) Then
                Me.GetInitAndCloseoutParticipationOperationCompleted = AddressOf Me.OnGetInitAndCloseoutParticipationOperationCompleted
            End If
            Me.InvokeAsync("GetInitAndCloseoutParticipation", New Object() {ParticipationCYM}, Me.GetInitAndCloseoutParticipationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds GetInitAndCloseoutParticipationCompletedEventArgs from the results only when the
        ''' completed event has subscribers.
        ''' </summary>
        Private Sub OnGetInitAndCloseoutParticipationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetInitAndCloseoutParticipationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetInitAndCloseoutParticipationCompleted(Me, New GetInitAndCloseoutParticipationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns reconciliation data for the StartDate to EndDate range as a string; only the
        ''' blocking and Begin/End forms exist for this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetEBTReconciliationData", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTReconciliationData(ByVal StartDate As Date, ByVal EndDate As Date) As String
            ' StartDate and EndDate go in signature order and serialize as xsd:dateTime values, so
            ' their Kind again affects any offset sent.
            Dim results() As Object = Me.Invoke("GetEBTReconciliationData", New Object() {StartDate, EndDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the reconciliation request without blocking the caller; the callback and
        ''' asyncState behave as in the other Begin methods.
        ''' </summary>
        Public Function BeginGetEBTReconciliationData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEBTReconciliationData", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the Begin call finishes, rethrows its error if any, and returns the string
        ''' from slot zero, which may be Nothing.
        ''' </summary>
        Public Function EndGetEBTReconciliationData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
