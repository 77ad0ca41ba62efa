' Client proxy operations for a food instrument SOAP service, each offered in three calling styles
' that all go through the base protocol class. The blocking method serializes its arguments with
' Invoke and casts the first result. The Begin/End pair wraps BeginInvoke and EndInvoke, and the
' caller holds the IAsyncResult. The Async overloads use InvokeAsync and report back through a
' per-operation completion callback that raises a Completed event. Each operation's SOAP action,
' namespaces, wrapped literal style and compression extension come from the attribute on its
' blocking method, and the operation name string passed to every base call must match that
' method's name.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts GetListOfPaidItemsWithoutIssuance without blocking. The completion delegate field
        ''' is assigned only while it is Nothing, so the first call creates it and every later call
        ''' on this proxy reuses the same instance. userState is the token InvokeAsync ties to this
        ''' call and the one CancelAsync takes. When it is not Nothing, the library requires it to
        ''' differ from every other call still outstanding on this proxy, and InvokeAsync throws
        ''' otherwise.
        ''' </summary>
        Public Overloads Sub GetListOfPaidItemsWithoutIssuanceAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal userState As Object)
            If (Me.GetListOfPaidItemsWithoutIssuanceOperationCompleted Is Nothing) Then
                Me.GetListOfPaidItemsWithoutIssuanceOperationCompleted = AddressOf Me.OnGetListOfPaidItemsWithoutIssuanceOperationCompleted
            End If
            ' InvokeAsync looks up the operation metadata by this string, so it must equal the
            ' name of the attributed proxy method. The array is matched to that method's
            ' parameters by position, so month must precede year.
            Me.InvokeAsync("GetListOfPaidItemsWithoutIssuance", New Object() {SelectedMonth, SelectedYear}, Me.GetListOfPaidItemsWithoutIssuanceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, posted to the synchronization context captured when the
        ''' call started. It turns the library's generic InvokeCompletedEventArgs into the
        ''' operation-specific args type.
        ''' </summary>
        Private Sub OnGetListOfPaidItemsWithoutIssuanceOperationCompleted(ByVal arg As Object)
            ' Tests the event's hidden backing field so that no args object is built when nobody
            ' has subscribed. Is binds tighter than Not, so the branch runs only when a handler
            ' exists. A call started with no subscriber ends silently, and any error it produced
            ' is lost.
            If (Not (Me.GetListOfPaidItemsWithoutIssuanceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged. A failed or
                ' cancelled call does not throw here; its outcome reaches subscribers only through
                ' Error and Cancelled.
                RaiseEvent GetListOfPaidItemsWithoutIssuanceCompleted(Me, New GetListOfPaidItemsWithoutIssuanceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split only for length: "GetListOfPaidItemsWithoutIssua" joined with
        ''' "nceMN" gives the full operation name. With Wrapped and Literal and no per-parameter XML
        ''' attributes, the request element is named after this method and each argument becomes a
        ''' child element named after its parameter. Renaming SelectedMonth or SelectedYear
        ''' therefore changes what the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetListOfPaidItemsWithoutIssua"& _ 
            "nceMN", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetListOfPaidItemsWithoutIssuanceMN(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer) As String
            ' Blocks until the response arrives. A SOAP fault or transport failure is thrown from
            ' Invoke rather than returned.
            Dim results() As Object = Me.Invoke("GetListOfPaidItemsWithoutIssuanceMN", New Object() {SelectedMonth, SelectedYear})
            ' results holds the return value at index 0. If that entry is Nothing, CType yields
            ' Nothing, so an empty response reaches the caller as Nothing rather than raising an
            ' error.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same request as the blocking method. The returned IAsyncResult must later be
        ''' passed to EndGetListOfPaidItemsWithoutIssuanceMN to obtain the string or the failure.
        ''' </summary>
        Public Function BeginGetListOfPaidItemsWithoutIssuanceMN(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetListOfPaidItemsWithoutIssuanceMN", New Object() {SelectedMonth, SelectedYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the request is still running. It rethrows any failure from the
        ''' request here, not inside the callback.
        ''' </summary>
        Public Function EndGetListOfPaidItemsWithoutIssuanceMN(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState. Several such calls may then be outstanding together, but
        ''' there is no token to cancel them by or to tell their completions apart.
        ''' </summary>
        Public Overloads Sub GetListOfPaidItemsWithoutIssuanceMNAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer)
            Me.GetListOfPaidItemsWithoutIssuanceMNAsync(SelectedMonth, SelectedYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same lazy delegate setup as the other Async operations, keyed to the MN operation's own
        ''' field. Sharing a delegate field between operations would route completions to the wrong
        ''' event.
        ''' </summary>
        Public Overloads Sub GetListOfPaidItemsWithoutIssuanceMNAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal userState As Object)
            If (Me.GetListOfPaidItemsWithoutIssuanceMNOperationCompleted Is Nothing) Then
                Me.GetListOfPaidItemsWithoutIssuanceMNOperationCompleted = AddressOf Me.OnGetListOfPaidItemsWithoutIssuanceMNOperationCompleted
            End If
            Me.InvokeAsync("GetListOfPaidItemsWithoutIssuanceMN", New Object() {SelectedMonth, SelectedYear}, Me.GetListOfPaidItemsWithoutIssuanceMNOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetListOfPaidItemsWithoutIssuanceMNCompleted only when a handler is attached. The
        ''' arg cast assumes InvokeAsync always supplies InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetListOfPaidItemsWithoutIssuanceMNOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetListOfPaidItemsWithoutIssuanceMNCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetListOfPaidItemsWithoutIssuanceMNCompleted(Me, New GetListOfPaidItemsWithoutIssuanceMNCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' ReportBy is an enum, so the XML serializer writes the member name, not its numeric
        ''' value. Renaming an enum member changes the request, and a server unaware of that name
        ''' cannot read it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetVoidedFoodInstruments", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVoidedFoodInstruments(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal ReportBy As StateOfficeReportEnum, ByVal AgencyId As String) As String
            ' Argument order follows the parameter list: month, year, ReportBy, AgencyId. Swapping
            ' entries would put values under the wrong element names or fail to serialize.
            Dim results() As Object = Me.Invoke("GetVoidedFoodInstruments", New Object() {SelectedMonth, SelectedYear, ReportBy, AgencyId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin counterpart to GetVoidedFoodInstruments. asyncState is handed back on the
        ''' IAsyncResult for the callback's use.
        ''' </summary>
        Public Function BeginGetVoidedFoodInstruments(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal ReportBy As StateOfficeReportEnum, ByVal AgencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVoidedFoodInstruments", New Object() {SelectedMonth, SelectedYear, ReportBy, AgencyId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Any fault from the voided-instruments request surfaces at this call.
        ''' </summary>
        Public Function EndGetVoidedFoodInstruments(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that starts the voided-instruments call with no userState.
        ''' </summary>
        Public Overloads Sub GetVoidedFoodInstrumentsAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal ReportBy As StateOfficeReportEnum, ByVal AgencyId As String)
            Me.GetVoidedFoodInstrumentsAsync(SelectedMonth, SelectedYear, ReportBy, AgencyId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The delegate is created once and reused. The four request values are packed in the same
        ''' order as in the blocking method.
        ''' </summary>
        Public Overloads Sub GetVoidedFoodInstrumentsAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal ReportBy As StateOfficeReportEnum, ByVal AgencyId As String, ByVal userState As Object)
            If (Me.GetVoidedFoodInstrumentsOperationCompleted Is Nothing) Then
                Me.GetVoidedFoodInstrumentsOperationCompleted = AddressOf Me.OnGetVoidedFoodInstrumentsOperationCompleted
            End If
            Me.InvokeAsync("GetVoidedFoodInstruments", New Object() {SelectedMonth, SelectedYear, ReportBy, AgencyId}, Me.GetVoidedFoodInstrumentsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the raw completion in GetVoidedFoodInstrumentsCompletedEventArgs before raising
        ''' the event. The raise is skipped when there are no subscribers.
        ''' </summary>
        Private Sub OnGetVoidedFoodInstrumentsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVoidedFoodInstrumentsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVoidedFoodInstrumentsCompleted(Me, New GetVoidedFoodInstrumentsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' IsOrderByType is sent as an XML boolean element alongside the month and year.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFITypeReferenceByType", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetFITypeReferenceByType(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal IsOrderByType As Boolean) As String
            ' The Boolean is boxed into the Object array and unboxed by the serializer against the
            ' attributed method's parameter type.
            Dim results() As Object = Me.Invoke("GetFITypeReferenceByType", New Object() {SelectedMonth, SelectedYear, IsOrderByType})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetFITypeReferenceByType. Pair every call with EndGetFITypeReferenceByType
        ''' to collect the string result.
        ''' </summary>
        Public Function BeginGetFITypeReferenceByType(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal IsOrderByType As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFITypeReferenceByType", New Object() {SelectedMonth, SelectedYear, IsOrderByType}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Casts the first result to String. A missing return element therefore becomes Nothing.
        ''' </summary>
        Public Function EndGetFITypeReferenceByType(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the call with Nothing as userState, so it cannot be singled out for cancellation.
        ''' </summary>
        Public Overloads Sub GetFITypeReferenceByTypeAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal IsOrderByType As Boolean)
            Me.GetFITypeReferenceByTypeAsync(SelectedMonth, SelectedYear, IsOrderByType, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the lazily created completion delegate. The operation name string must stay in
        ''' step with the attributed method name.
        ''' </summary>
        Public Overloads Sub GetFITypeReferenceByTypeAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal IsOrderByType As Boolean, ByVal userState As Object)
            If (Me.GetFITypeReferenceByTypeOperationCompleted Is Nothing) Then
                Me.GetFITypeReferenceByTypeOperationCompleted = AddressOf Me.OnGetFITypeReferenceByTypeOperationCompleted
            End If
            Me.InvokeAsync("GetFITypeReferenceByType", New Object() {SelectedMonth, SelectedYear, IsOrderByType}, Me.GetFITypeReferenceByTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the generic completion into GetFITypeReferenceByTypeCompletedEventArgs. It
        ''' raises the event only when someone is listening.
        ''' </summary>
        Private Sub OnGetFITypeReferenceByTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFITypeReferenceByTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFITypeReferenceByTypeCompleted(Me, New GetFITypeReferenceByTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The split action string also joins into the full name: "GetCashedExceptionsListItem"
        ''' followed by "s" gives GetCashedExceptionsListItems.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetCashedExceptionsListItem"& _ 
            "s", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetCashedExceptionsListItems(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer) As String
            ' Sends month and year in that order and blocks for the single string result.
            Dim results() As Object = Me.Invoke("GetCashedExceptionsListItems", New Object() {SelectedMonth, SelectedYear})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking start of the same request. The callback, if any, runs when the response or
        ''' failure is ready.
        ''' </summary>
        Public Function BeginGetCashedExceptionsListItems(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCashedExceptionsListItems", New Object() {SelectedMonth, SelectedYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the Begin call and rethrows any error from the exchange.
        ''' </summary>
        Public Function EndGetCashedExceptionsListItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the cashed-exceptions call with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetCashedExceptionsListItemsAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer)
            Me.GetCashedExceptionsListItemsAsync(SelectedMonth, SelectedYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' Assigns the completion delegate on first use, then queues the request with the caller's
        ''' userState.
        ''' </summary>
        Public Overloads Sub GetCashedExceptionsListItemsAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal userState As Object)
            If (Me.GetCashedExceptionsListItemsOperationCompleted Is Nothing) Then
                Me.GetCashedExceptionsListItemsOperationCompleted = AddressOf Me.OnGetCashedExceptionsListItemsOperationCompleted
            End If
            Me.InvokeAsync("GetCashedExceptionsListItems", New Object() {SelectedMonth, SelectedYear}, Me.GetCashedExceptionsListItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetCashedExceptionsListItemsCompleted with results, error, cancellation flag and
        ''' userState carried over as received.
        ''' </summary>
        Private Sub OnGetCashedExceptionsListItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetCashedExceptionsListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetCashedExceptionsListItemsCompleted(Me, New GetCashedExceptionsListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' asOfDate is a full Date, so its time of day is serialized as well. A caller meaning a
        ''' whole day must set the time part deliberately.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetOutStandingSets", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetOutStandingSets(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal includeVoidStolen As Boolean) As String
            ' The order stateWicId, asOfDate, includeVoidStolen must match the parameter list.
            ' Reordering would mis-type the request.
            Dim results() As Object = Me.Invoke("GetOutStandingSets", New Object() {stateWicId, asOfDate, includeVoidStolen})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetOutStandingSets, taking the same three request values.
        ''' </summary>
        Public Function BeginGetOutStandingSets(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal includeVoidStolen As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOutStandingSets", New Object() {stateWicId, asOfDate, includeVoidStolen}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Yields the string result, or throws the failure raised by the request.
        ''' </summary>
        Public Function EndGetOutStandingSets(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts GetOutStandingSets with no userState.
        ''' </summary>
        Public Overloads Sub GetOutStandingSetsAsync(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal includeVoidStolen As Boolean)
            Me.GetOutStandingSetsAsync(stateWicId, asOfDate, includeVoidStolen, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the delegate, then queues the three request values in parameter order.
        ''' </summary>
        Public Overloads Sub GetOutStandingSetsAsync(ByVal stateWicId As String, ByVal asOfDate As Date, ByVal includeVoidStolen As Boolean, ByVal userState As Object)
            If (Me.GetOutStandingSetsOperationCompleted Is Nothing) Then
                Me.GetOutStandingSetsOperationCompleted = AddressOf Me.OnGetOutStandingSetsOperationCompleted
            End If
            Me.InvokeAsync("GetOutStandingSets", New Object() {stateWicId, asOfDate, includeVoidStolen}, Me.GetOutStandingSetsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetOutStandingSetsCompleted only when subscribers exist.
        ''' </summary>
        Private Sub OnGetOutStandingSetsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOutStandingSetsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOutStandingSetsCompleted(Me, New GetOutStandingSetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation is the only one here that returns Boolean rather than String. The
        ''' response element is read as an XML boolean.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetIsMotherOfMultiples", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetIsMotherOfMultiples(ByVal stateWicId As String, ByVal WicStatus As String, ByVal PregID As Integer) As Boolean
            Dim results() As Object = Me.Invoke("GetIsMotherOfMultiples", New Object() {stateWicId, WicStatus, PregID})
            ' CType converts Nothing to False. A response lacking its return value therefore reads
            ' as False, indistinguishable from a real false answer.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Begin form of GetIsMotherOfMultiples. PregID travels as an integer element.
        ''' </summary>
        Public Function BeginGetIsMotherOfMultiples(ByVal stateWicId As String, ByVal WicStatus As String, ByVal PregID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetIsMotherOfMultiples", New Object() {stateWicId, WicStatus, PregID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the Boolean result. The same Nothing-to-False conversion applies here.
        ''' </summary>
        Public Function EndGetIsMotherOfMultiples(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Starts the call without a userState token.
        ''' </summary>
        Public Overloads Sub GetIsMotherOfMultiplesAsync(ByVal stateWicId As String, ByVal WicStatus As String, ByVal PregID As Integer)
            Me.GetIsMotherOfMultiplesAsync(stateWicId, WicStatus, PregID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the lazy delegate pattern. The three values must keep the stateWicId, WicStatus,
        ''' PregID order.
        ''' </summary>
        Public Overloads Sub GetIsMotherOfMultiplesAsync(ByVal stateWicId As String, ByVal WicStatus As String, ByVal PregID As Integer, ByVal userState As Object)
            If (Me.GetIsMotherOfMultiplesOperationCompleted Is Nothing) Then
                Me.GetIsMotherOfMultiplesOperationCompleted = AddressOf Me.OnGetIsMotherOfMultiplesOperationCompleted
            End If
            Me.InvokeAsync("GetIsMotherOfMultiples", New Object() {stateWicId, WicStatus, PregID}, Me.GetIsMotherOfMultiplesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetIsMotherOfMultiplesCompleted for subscribers. The Boolean result is carried
        ''' inside Results.
        ''' </summary>
        Private Sub OnGetIsMotherOfMultiplesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIsMotherOfMultiplesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIsMotherOfMultiplesCompleted(Me, New GetIsMotherOfMultiplesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request has a single child element named after householdId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetMemberIssuances", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetMemberIssuances(ByVal householdId As String) As String
            ' A one-element array still has to be passed, because Invoke always takes the argument
            ' list as an array.
            Dim results() As Object = Me.Invoke("GetMemberIssuances", New Object() {householdId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of GetMemberIssuances.
        ''' </summary>
        Public Function BeginGetMemberIssuances(ByVal householdId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMemberIssuances", New Object() {householdId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Ends the member-issuances call and returns its string, or rethrows.
        ''' </summary>
        Public Function EndGetMemberIssuances(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the member-issuances call with no userState.
        ''' </summary>
        Public Overloads Sub GetMemberIssuancesAsync(ByVal householdId As String)
            Me.GetMemberIssuancesAsync(householdId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate only once, then queues the single householdId value.
        ''' </summary>
        Public Overloads Sub GetMemberIssuancesAsync(ByVal householdId As String, ByVal userState As Object)
            If (Me.GetMemberIssuancesOperationCompleted Is Nothing) Then
                Me.GetMemberIssuancesOperationCompleted = AddressOf Me.OnGetMemberIssuancesOperationCompleted
            End If
            Me.InvokeAsync("GetMemberIssuances", New Object() {householdId}, Me.GetMemberIssuancesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetMemberIssuancesCompleted only when a handler is attached.
        ''' </summary>
        Private Sub OnGetMemberIssuancesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMemberIssuancesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMemberIssuancesCompleted(Me, New GetMemberIssuancesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Looks up an instrument by its serial number. GetFoodInstrumentByID is the separate
        ''' operation for lookup by identifier.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrument", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetFoodInstrument(ByVal foodInstrumentSerialNumber As String) As String
            ' Blocks for the single string result of the serial-number lookup.
            Dim results() As Object = Me.Invoke("GetFoodInstrument", New Object() {foodInstrumentSerialNumber})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the serial-number lookup.
        ''' </summary>
        Public Function BeginGetFoodInstrument(ByVal foodInstrumentSerialNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrument", New Object() {foodInstrumentSerialNumber}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the serial-number lookup and rethrows any failure.
        ''' </summary>
        Public Function EndGetFoodInstrument(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the lookup with Nothing as userState.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentAsync(ByVal foodInstrumentSerialNumber As String)
            Me.GetFoodInstrumentAsync(foodInstrumentSerialNumber, Nothing)
        End Sub
        
        ''' <summary>
        ''' Reuses the one completion delegate for every GetFoodInstrument call on this proxy.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentAsync(ByVal foodInstrumentSerialNumber As String, ByVal userState As Object)
            If (Me.GetFoodInstrumentOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentOperationCompleted = AddressOf Me.OnGetFoodInstrumentOperationCompleted
            End If
            Me.InvokeAsync("GetFoodInstrument", New Object() {foodInstrumentSerialNumber}, Me.GetFoodInstrumentOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetFoodInstrumentCompleted only when subscribed.
        ''' </summary>
        Private Sub OnGetFoodInstrumentOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodInstrumentCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentCompleted(Me, New GetFoodInstrumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The identifier is sent as a string element named foodInstrumentFoodInstrumentID.
        ''' Renaming the parameter changes that element name on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentByID", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetFoodInstrumentByID(ByVal foodInstrumentFoodInstrumentID As String) As String
            ' Blocks for the string result of the identifier lookup.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentByID", New Object() {foodInstrumentFoodInstrumentID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the identifier lookup.
        ''' </summary>
        Public Function BeginGetFoodInstrumentByID(ByVal foodInstrumentFoodInstrumentID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentByID", New Object() {foodInstrumentFoodInstrumentID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the identifier lookup, rethrowing any request failure.
        ''' </summary>
        Public Function EndGetFoodInstrumentByID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the identifier lookup with no userState.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentByIDAsync(ByVal foodInstrumentFoodInstrumentID As String)
            Me.GetFoodInstrumentByIDAsync(foodInstrumentFoodInstrumentID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily creates the delegate, then queues the identifier value.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentByIDAsync(ByVal foodInstrumentFoodInstrumentID As String, ByVal userState As Object)
            If (Me.GetFoodInstrumentByIDOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentByIDOperationCompleted = AddressOf Me.OnGetFoodInstrumentByIDOperationCompleted
            End If
            Me.InvokeAsync("GetFoodInstrumentByID", New Object() {foodInstrumentFoodInstrumentID}, Me.GetFoodInstrumentByIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Last completion handler. Like the others, it raises its event only when a handler
        ''' exists, so unobserved failures go unnoticed.
        ''' </summary>
        Private Sub OnGetFoodInstrumentByIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodInstrumentByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentByIDCompleted(Me, New GetFoodInstrumentByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
