' Calls remote vendor-service operations over SOAP, sending report parameters or serialized
' payload strings and returning the service's String or DataSet reply. Each operation is offered
' in up to three styles that all go through the SoapHttpClientProtocol base: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based call
' through InvokeAsync. In the event-based style, a per-operation callback field is filled on first
' use and handed to InvokeAsync. That callback later unwraps the base class's
' InvokeCompletedEventArgs into an operation-specific argument and raises the matching Completed
' event. Every wire call names its operation by a string and packs its arguments in order into an
' Object array.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports WicListItems = Wic.Common.ListItems
Imports CommonConstants = Wic.Constants
Imports WicAgents = Wic.ServiceAgents
Imports WicAuth = Wic.Security
Imports WicBatchProcess = Wic.BatchProcess
Imports WicBenefits = Wic.Inventory
Imports WicBreastFeeding = Wic.Breastfeeding
Imports WicCalendar = Wic.Calendar
Imports WicCaseload = Wic.CaseloadMgmt
Imports WicCommon = Wic.Common
Imports WicDataSynchronizationMIMETO = Ralrivel.DataSynchronizationMIMETO
Imports WicFinancialManagement = Wic.FinancialManagement
Imports WicEligibility = Wic.NonWicApp
Imports WicFoodInstruments = Wic.FoodInstruments
Imports WicLocalCache = Wic.LocalCache
Imports WicParticipant = Wic.Participant
Imports WicTableMaint = Wic.TableMaint
Imports WicUtility = Wic.Utilities
Imports WicVendor = Wic.Vendor


Namespace VendorServices
Partial Public Class VendorServices
  Inherits SoapHttpClientProtocol

  ''' <summary>
  ''' Starts the call without blocking and returns at once; userState comes back unchanged in the
  ''' completion event, so a caller with several calls outstanding can tell which one finished.
  ''' </summary>
  Overloads Sub GetRedeemptionChangeAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal startdate As String, ByVal endDate As String, ByVal userState As Object)
    ' The callback delegate is built only on the first async call and then reused, so repeated
    ' calls do not allocate a new delegate each time.
    If (Me.GetRedeemptionChangeOperationCompleted Is Nothing) Then
      Me.GetRedeemptionChangeOperationCompleted = AddressOf Me.OnGetRedeemptionChangeOperationCompleted
    End If
    ' The operation name and the order of the array (invokedFrom, startdate, endDate) must line up
    ' with the parameters the SOAP layer expects for this operation; swapping the two date strings
    ' would still compile but would send the range reversed.
    Me.InvokeAsync("GetRedeemptionChange", New Object() {invokedFrom, startdate, endDate}, Me.GetRedeemptionChangeOperationCompleted, userState)
  End Sub

  ''' <summary>
  ''' Runs when the base class finishes the call; the framework passes an InvokeCompletedEventArgs
  ''' boxed as Object, which is why the cast below is needed.
  ''' </summary>
  Private Sub OnGetRedeemptionChangeOperationCompleted(ByVal arg As Object)
    ' The VB event's hidden backing field is Nothing when no handler is attached; in that case the
    ' result, including any error, is silently dropped.
    If (Not (Me.GetRedeemptionChangeCompletedEvent) Is Nothing) Then
      Dim invokeArgs As InvokeCompletedEventArgs = CType(arg, InvokeCompletedEventArgs)
      ' Results, Error, Cancelled and UserState are copied straight across, so a handler must
      ' check Error and Cancelled before trusting the returned data.
      RaiseEvent GetRedeemptionChangeCompleted(Me, New GetRedeemptionChangeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End If
  End Sub

  ''' <summary>
  ''' Document/literal with wrapped parameters puts invokedFrom, selectedMonth and selectedYear
  ''' inside one element named after the operation; the compression extension attribute applies only
  ''' to methods that carry it.
  ''' </summary>
  <SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/GetLowVarianceVendorSummaryReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
  <CompressionSoapExtensionAttribute()> _
  Function GetLowVarianceVendorSummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
    ' Invoke blocks until the reply arrives; element 0 of the returned array holds the operation's
    ' return value, and a SOAP fault surfaces here as an exception rather than as a result.
    Dim results() As Object = Me.Invoke("GetLowVarianceVendorSummaryReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
    ' CType on a Nothing element yields Nothing, so an empty reply reaches the caller as a null
    ' string rather than an error.
    Return CType(results(0), String)
  End Function

  ''' <summary>
  ''' Returns immediately; the IAsyncResult must later be passed to
  ''' EndGetLowVarianceVendorSummaryReportData, and callback, if given, fires when the reply is
  ''' ready.
  ''' </summary>
  Function BeginGetLowVarianceVendorSummaryReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    Return Me.BeginInvoke("GetLowVarianceVendorSummaryReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
  End Function

  ''' <summary>
  ''' EndInvoke waits if the call is still running and rethrows any failure from the remote call, so
  ''' exceptions appear here and not in BeginGetLowVarianceVendorSummaryReportData.
  ''' </summary>
  Function EndGetLowVarianceVendorSummaryReportData(ByVal asyncResult As System.IAsyncResult) As String
    Dim results() As Object = Me.EndInvoke(asyncResult)
    Return CType(results(0), String)
  End Function

  ''' <summary>
  ''' Convenience overload that starts the call with no userState, so the completion event will
  ''' report UserState as Nothing.
  ''' </summary>
  Overloads Sub GetLowVarianceVendorSummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
    Me.GetLowVarianceVendorSummaryReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
  End Sub

  ''' <summary>
  ''' Same event-based pattern as the other operations: only the completion event delivers the
  ''' result, so a caller must attach a handler to GetLowVarianceVendorSummaryReportDataCompleted
  ''' before calling.
  ''' </summary>
  Overloads Sub GetLowVarianceVendorSummaryReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
    If (Me.GetLowVarianceVendorSummaryReportDataOperationCompleted Is Nothing) Then
      Me.GetLowVarianceVendorSummaryReportDataOperationCompleted = AddressOf Me.OnGetLowVarianceVendorSummaryReportDataOperationCompleted
    End If
    ' Arguments are packed in the same order as in the blocking and Begin variants, keeping all
    ' three styles consistent on the wire.
    Me.InvokeAsync("GetLowVarianceVendorSummaryReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetLowVarianceVendorSummaryReportDataOperationCompleted, userState)
  End Sub

  Private Sub OnGetLowVarianceVendorSummaryReportDataOperationCompleted(ByVal arg As Object)
    If (Not (Me.GetLowVarianceVendorSummaryReportDataCompletedEvent) Is Nothing) Then
      Dim invokeArgs As InvokeCompletedEventArgs = CType(arg, InvokeCompletedEventArgs)
      ' The typed event arguments wrap the raw Results array; when Error is set, the reply data is
      ' not meaningful.
      RaiseEvent GetLowVarianceVendorSummaryReportDataCompleted(Me, New GetLowVarianceVendorSummaryReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End If
  End Sub

  ''' <summary>
  ''' Sends one response payload as a single string; any structure inside it is defined by the
  ''' service, not by this proxy.
  ''' </summary>
  <SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/SaveVQSResponse", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
  <CompressionSoapExtensionAttribute()> _
  Function SaveVQSResponse(ByVal vqsResponse As String) As String
    ' The whole payload travels as one SOAP parameter, so its size maps directly onto the request
    ' message size.
    Dim results() As Object = Me.Invoke("SaveVQSResponse", New Object() {vqsResponse})
    Return CType(results(0), String)
  End Function

  ''' <summary>
  ''' Pairs with EndSaveVQSResponse; the asyncState passed here is returned through the
  ''' IAsyncResult, not through an event.
  ''' </summary>
  Function BeginSaveVQSResponse(ByVal vqsResponse As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    Return Me.BeginInvoke("SaveVQSResponse", New Object() {vqsResponse}, callback, asyncState)
  End Function

  ''' <summary>
  ''' Blocks until the save call completes and returns the service's string reply; failures are
  ''' rethrown here.
  ''' </summary>
  Function EndSaveVQSResponse(ByVal asyncResult As System.IAsyncResult) As String
    Dim results() As Object = Me.EndInvoke(asyncResult)
    Return CType(results(0), String)
  End Function

  Overloads Sub SaveVQSResponseAsync(ByVal vqsResponse As String)
    Me.SaveVQSResponseAsync(vqsResponse, Nothing)
  End Sub

  ''' <summary>
  ''' Starting a save this way gives no return value; the outcome is available only through
  ''' SaveVQSResponseCompleted.
  ''' </summary>
  Overloads Sub SaveVQSResponseAsync(ByVal vqsResponse As String, ByVal userState As Object)
    If (Me.SaveVQSResponseOperationCompleted Is Nothing) Then
      Me.SaveVQSResponseOperationCompleted = AddressOf Me.OnSaveVQSResponseOperationCompleted
    End If
    Me.InvokeAsync("SaveVQSResponse", New Object() {vqsResponse}, Me.SaveVQSResponseOperationCompleted, userState)
  End Sub

  Private Sub OnSaveVQSResponseOperationCompleted(ByVal arg As Object)
    ' Without an attached handler, a failed save raises nothing and the error is never seen by the
    ' caller.
    If (Not (Me.SaveVQSResponseCompletedEvent) Is Nothing) Then
      Dim invokeArgs As InvokeCompletedEventArgs = CType(arg, InvokeCompletedEventArgs)
      RaiseEvent SaveVQSResponseCompleted(Me, New SaveVQSResponseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End If
  End Sub

  ''' <summary>
  ''' Attribute order has no effect; this operation carries the same binding style and compression
  ''' extension as the others.
  ''' </summary>
  <CompressionSoapExtensionAttribute()> _
  <SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/SaveVQSResponses", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
  Function SaveVQSResponses(ByVal vqsResponses As String) As String
    Dim results() As Object = Me.Invoke("SaveVQSResponses", New Object() {vqsResponses})
    Return CType(results(0), String)
  End Function

  Function BeginSaveVQSResponses(ByVal vqsResponses As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    Return Me.BeginInvoke("SaveVQSResponses", New Object() {vqsResponses}, callback, asyncState)
  End Function

  ''' <summary>
  ''' Returns element 0 of the reply, so a batch save reports back as a single string rather than
  ''' one result per item.
  ''' </summary>
  Function EndSaveVQSResponses(ByVal asyncResult As System.IAsyncResult) As String
    Dim results() As Object = Me.EndInvoke(asyncResult)
    Return CType(results(0), String)
  End Function

  Overloads Sub SaveVQSResponsesAsync(ByVal vqsResponses As String)
    Me.SaveVQSResponsesAsync(vqsResponses, Nothing)
  End Sub

  ''' <summary>
  ''' The callback field is separate from the single-response operation's, so both kinds of save can
  ''' be pending at once without sharing a handler.
  ''' </summary>
  Overloads Sub SaveVQSResponsesAsync(ByVal vqsResponses As String, ByVal userState As Object)
    If (Me.SaveVQSResponsesOperationCompleted Is Nothing) Then
      Me.SaveVQSResponsesOperationCompleted = AddressOf Me.OnSaveVQSResponsesOperationCompleted
    End If
    Me.InvokeAsync("SaveVQSResponses", New Object() {vqsResponses}, Me.SaveVQSResponsesOperationCompleted, userState)
  End Sub

  Private Sub OnSaveVQSResponsesOperationCompleted(ByVal arg As Object)
    ' Events are raised per operation; a handler on SaveVQSResponseCompleted does not see the
    ' completion of SaveVQSResponses.
    If (Not (Me.SaveVQSResponsesCompletedEvent) Is Nothing) Then
      Dim invokeArgs As InvokeCompletedEventArgs = CType(arg, InvokeCompletedEventArgs)
      RaiseEvent SaveVQSResponsesCompleted(Me, New SaveVQSResponsesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End If
  End Sub

  <CompressionSoapExtensionAttribute()> _
  <SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/SaveVQSMap", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
  Function SaveVQSMap(ByVal vqsMap As String) As String
    Dim results() As Object = Me.Invoke("SaveVQSMap", New Object() {vqsMap})
    Return CType(results(0), String)
  End Function

  ''' <summary>
  ''' Begin/End pair for the map save; the callback and asyncState flow through the standard
  ''' IAsyncResult pattern.
  ''' </summary>
  Function BeginSaveVQSMap(ByVal vqsMap As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    Return Me.BeginInvoke("SaveVQSMap", New Object() {vqsMap}, callback, asyncState)
  End Function

  Function EndSaveVQSMap(ByVal asyncResult As System.IAsyncResult) As String
    Dim results() As Object = Me.EndInvoke(asyncResult)
    Return CType(results(0), String)
  End Function

  Overloads Sub SaveVQSMapAsync(ByVal vqsMap As String)
    Me.SaveVQSMapAsync(vqsMap, Nothing)
  End Sub

  ''' <summary>
  ''' Lazily wires OnSaveVQSMapOperationCompleted as the callback, then queues the call with the
  ''' caller's userState.
  ''' </summary>
  Overloads Sub SaveVQSMapAsync(ByVal vqsMap As String, ByVal userState As Object)
    If (Me.SaveVQSMapOperationCompleted Is Nothing) Then
      Me.SaveVQSMapOperationCompleted = AddressOf Me.OnSaveVQSMapOperationCompleted
    End If
    Me.InvokeAsync("SaveVQSMap", New Object() {vqsMap}, Me.SaveVQSMapOperationCompleted, userState)
  End Sub

  Private Sub OnSaveVQSMapOperationCompleted(ByVal arg As Object)
    ' Nothing is raised unless a handler is attached to SaveVQSMapCompleted.
    If (Not (Me.SaveVQSMapCompletedEvent) Is Nothing) Then
      Dim invokeArgs As InvokeCompletedEventArgs = CType(arg, InvokeCompletedEventArgs)
      RaiseEvent SaveVQSMapCompleted(Me, New SaveVQSMapCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End If
  End Sub

  <SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/SaveVQSMaps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
  <CompressionSoapExtensionAttribute()> _
  Function SaveVQSMaps(ByVal vqsMaps As String) As String
    Dim results() As Object = Me.Invoke("SaveVQSMaps", New Object() {vqsMaps})
    Return CType(results(0), String)
  End Function

  Function BeginSaveVQSMaps(ByVal vqsMaps As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    Return Me.BeginInvoke("SaveVQSMaps", New Object() {vqsMaps}, callback, asyncState)
  End Function

  ''' <summary>
  ''' A failure anywhere in the batch call surfaces as one exception here, not per map.
  ''' </summary>
  Function EndSaveVQSMaps(ByVal asyncResult As System.IAsyncResult) As String
    Dim results() As Object = Me.EndInvoke(asyncResult)
    Return CType(results(0), String)
  End Function

  Overloads Sub SaveVQSMapsAsync(ByVal vqsMaps As String)
    Me.SaveVQSMapsAsync(vqsMaps, Nothing)
  End Sub

  ''' <summary>
  ''' Completion arrives only through SaveVQSMapsCompleted; the userState argument distinguishes
  ''' overlapping batch saves.
  ''' </summary>
  Overloads Sub SaveVQSMapsAsync(ByVal vqsMaps As String, ByVal userState As Object)
    If (Me.SaveVQSMapsOperationCompleted Is Nothing) Then
      Me.SaveVQSMapsOperationCompleted = AddressOf Me.OnSaveVQSMapsOperationCompleted
    End If
    Me.InvokeAsync("SaveVQSMaps", New Object() {vqsMaps}, Me.SaveVQSMapsOperationCompleted, userState)
  End Sub

  Private Sub OnSaveVQSMapsOperationCompleted(ByVal arg As Object)
    If (Not (Me.SaveVQSMapsCompletedEvent) Is Nothing) Then
      Dim invokeArgs As InvokeCompletedEventArgs = CType(arg, InvokeCompletedEventArgs)
      RaiseEvent SaveVQSMapsCompleted(Me, New SaveVQSMapsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End If
  End Sub

  <CompressionSoapExtensionAttribute()> _
  <SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/GetPrepaymentEditCostSavingReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
  Function GetPrepaymentEditCostSavingReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
    Dim results() As Object = Me.Invoke("GetPrepaymentEditCostSavingReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
    Return CType(results(0), String)
  End Function

  ''' <summary>
  ''' Argument order in the array must match GetPrepaymentEditCostSavingReportData, because the SOAP
  ''' layer sends the values in that order.
  ''' </summary>
  Function BeginGetPrepaymentEditCostSavingReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    Return Me.BeginInvoke("GetPrepaymentEditCostSavingReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
  End Function

  Function EndGetPrepaymentEditCostSavingReportData(ByVal asyncResult As System.IAsyncResult) As String
    Dim results() As Object = Me.EndInvoke(asyncResult)
    Return CType(results(0), String)
  End Function

  ''' <summary>
  ''' Starts the report request with userState Nothing and returns at once; the report text arrives
  ''' via the completion event.
  ''' </summary>
  Overloads Sub GetPrepaymentEditCostSavingReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
    Me.GetPrepaymentEditCostSavingReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
  End Sub

  Overloads Sub GetPrepaymentEditCostSavingReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
    If (Me.GetPrepaymentEditCostSavingReportDataOperationCompleted Is Nothing) Then
      Me.GetPrepaymentEditCostSavingReportDataOperationCompleted = AddressOf Me.OnGetPrepaymentEditCostSavingReportDataOperationCompleted
    End If
    Me.InvokeAsync("GetPrepaymentEditCostSavingReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetPrepaymentEditCostSavingReportDataOperationCompleted, userState)
  End Sub

  ''' <summary>
  ''' Relays the base class's completion data into
  ''' GetPrepaymentEditCostSavingReportDataCompletedEventArgs when a handler is attached.
  ''' </summary>
  Private Sub OnGetPrepaymentEditCostSavingReportDataOperationCompleted(ByVal arg As Object)
    If (Not (Me.GetPrepaymentEditCostSavingReportDataCompletedEvent) Is Nothing) Then
      Dim invokeArgs As InvokeCompletedEventArgs = CType(arg, InvokeCompletedEventArgs)
      RaiseEvent GetPrepaymentEditCostSavingReportDataCompleted(Me, New GetPrepaymentEditCostSavingReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End If
  End Sub

  <SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/GetVendorParticipantRatios", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
  <CompressionSoapExtensionAttribute()> _
  Function GetVendorParticipantRatios(ByVal vendorId As String, ByVal startDate As Date, ByVal enddate As Date, ByVal isSummary As Boolean) As String
    ' The array order vendorId, startDate, enddate, isSummary must be kept in the Begin and Async
    ' variants too, or the dates would be sent swapped.
    Dim results() As Object = Me.Invoke("GetVendorParticipantRatios", New Object() {vendorId, startDate, enddate, isSummary})
    Return CType(results(0), String)
  End Function

  Function BeginGetVendorParticipantRatios(ByVal vendorId As String, ByVal startDate As Date, ByVal enddate As Date, ByVal isSummary As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    Return Me.BeginInvoke("GetVendorParticipantRatios", New Object() {vendorId, startDate, enddate, isSummary}, callback, asyncState)
  End Function

  ''' <summary>
  ''' Returns the ratios as one string; any parsing of that string belongs to the caller.
  ''' </summary>
  Function EndGetVendorParticipantRatios(ByVal asyncResult As System.IAsyncResult) As String
    Dim results() As Object = Me.EndInvoke(asyncResult)
    Return CType(results(0), String)
  End Function

  Overloads Sub GetVendorParticipantRatiosAsync(ByVal vendorId As String, ByVal startDate As Date, ByVal enddate As Date, ByVal isSummary As Boolean)
    Me.GetVendorParticipantRatiosAsync(vendorId, startDate, enddate, isSummary, Nothing)
  End Sub

  ''' <summary>
  ''' Four call arguments plus userState; only the first four go into the array, while userState
  ''' stays local and comes back in the event.
  ''' </summary>
  Overloads Sub GetVendorParticipantRatiosAsync(ByVal vendorId As String, ByVal startDate As Date, ByVal enddate As Date, ByVal isSummary As Boolean, ByVal userState As Object)
    If (Me.GetVendorParticipantRatiosOperationCompleted Is Nothing) Then
      Me.GetVendorParticipantRatiosOperationCompleted = AddressOf Me.OnGetVendorParticipantRatiosOperationCompleted
    End If
    Me.InvokeAsync("GetVendorParticipantRatios", New Object() {vendorId, startDate, enddate, isSummary}, Me.GetVendorParticipantRatiosOperationCompleted, userState)
  End Sub

  Private Sub OnGetVendorParticipantRatiosOperationCompleted(ByVal arg As Object)
    ' Checks the hidden GetVendorParticipantRatiosCompletedEvent field so the args object is built
    ' only when someone will receive it.
    If (Not (Me.GetVendorParticipantRatiosCompletedEvent) Is Nothing) Then
      Dim invokeArgs As InvokeCompletedEventArgs = CType(arg, InvokeCompletedEventArgs)
      RaiseEvent GetVendorParticipantRatiosCompleted(Me, New GetVendorParticipantRatiosCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End If
  End Sub

  <CompressionSoapExtensionAttribute()> _
  <SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/GetStampIssuanceFileListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
  Function GetStampIssuanceFileListItems() As String
    ' New Object(-1) {} is an array with upper bound -1, so it has zero elements, matching an
    ' operation that takes no arguments.
    Dim results() As Object = Me.Invoke("GetStampIssuanceFileListItems", New Object(-1) {})
    Return CType(results(0), String)
  End Function

  ''' <summary>
  ''' Same empty argument array, so only callback and asyncState vary between Begin calls.
  ''' </summary>
  Function BeginGetStampIssuanceFileListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    Return Me.BeginInvoke("GetStampIssuanceFileListItems", New Object(-1) {}, callback, asyncState)
  End Function

  Function EndGetStampIssuanceFileListItems(ByVal asyncResult As System.IAsyncResult) As String
    Dim results() As Object = Me.EndInvoke(asyncResult)
    Return CType(results(0), String)
  End Function

  Overloads Sub GetStampIssuanceFileListItemsAsync()
    Me.GetStampIssuanceFileListItemsAsync(Nothing)
  End Sub

  ''' <summary>
  ''' Because there are no inputs, userState is the only way to tell two overlapping list requests
  ''' apart.
  ''' </summary>
  Overloads Sub GetStampIssuanceFileListItemsAsync(ByVal userState As Object)
    If (Me.GetStampIssuanceFileListItemsOperationCompleted Is Nothing) Then
      Me.GetStampIssuanceFileListItemsOperationCompleted = AddressOf Me.OnGetStampIssuanceFileListItemsOperationCompleted
    End If
    Me.InvokeAsync("GetStampIssuanceFileListItems", New Object(-1) {}, Me.GetStampIssuanceFileListItemsOperationCompleted, userState)
  End Sub

  Private Sub OnGetStampIssuanceFileListItemsOperationCompleted(ByVal arg As Object)
    If (Not (Me.GetStampIssuanceFileListItemsCompletedEvent) Is Nothing) Then
      Dim invokeArgs As InvokeCompletedEventArgs = CType(arg, InvokeCompletedEventArgs)
      RaiseEvent GetStampIssuanceFileListItemsCompleted(Me, New GetStampIssuanceFileListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End If
  End Sub

  <CompressionSoapExtensionAttribute()> _
  <SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/GetAveActualPriceComparisonListItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
  Function GetAveActualPriceComparisonListItems() As Data.DataSet
    Dim results() As Object = Me.Invoke("GetAveActualPriceComparisonListItems", New Object(-1) {})
    ' The cast expects element 0 to already be a DataSet; a Nothing reply passes through as
    ' Nothing.
    Return CType(results(0), Data.DataSet)
  End Function

  Function BeginGetAveActualPriceComparisonListItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    Return Me.BeginInvoke("GetAveActualPriceComparisonListItems", New Object(-1) {}, callback, asyncState)
  End Function

  ''' <summary>
  ''' Mirrors the blocking call's cast, so callers of both styles receive the same DataSet type.
  ''' </summary>
  Function EndGetAveActualPriceComparisonListItems(ByVal asyncResult As System.IAsyncResult) As Data.DataSet
    Dim results() As Object = Me.EndInvoke(asyncResult)
    Return CType(results(0), Data.DataSet)
  End Function

  Overloads Sub GetAveActualPriceComparisonListItemsAsync()
    Me.GetAveActualPriceComparisonListItemsAsync(Nothing)
  End Sub

  ''' <summary>
  ''' The DataSet reaches the handler through GetAveActualPriceComparisonListItemsCompletedEventArgs
  ''' rather than as a return value.
  ''' </summary>
  Overloads Sub GetAveActualPriceComparisonListItemsAsync(ByVal userState As Object)
    If (Me.GetAveActualPriceComparisonListItemsOperationCompleted Is Nothing) Then
      Me.GetAveActualPriceComparisonListItemsOperationCompleted = AddressOf Me.OnGetAveActualPriceComparisonListItemsOperationCompleted
    End If
    Me.InvokeAsync("GetAveActualPriceComparisonListItems", New Object(-1) {}, Me.GetAveActualPriceComparisonListItemsOperationCompleted, userState)
  End Sub

  Private Sub OnGetAveActualPriceComparisonListItemsOperationCompleted(ByVal arg As Object)
    ' When no handler is attached, the deserialized DataSet is discarded.
    If (Not (Me.GetAveActualPriceComparisonListItemsCompletedEvent) Is Nothing) Then
      Dim invokeArgs As InvokeCompletedEventArgs = CType(arg, InvokeCompletedEventArgs)
      RaiseEvent GetAveActualPriceComparisonListItemsCompleted(Me, New GetAveActualPriceComparisonListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
    End If
  End Sub

  <SoapDocumentMethod("http://Localhost/Wic.Services/VendorServices/GetHighCostVendorSummaryByFITypeReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=SoapParameterStyle.Wrapped)> _
  <CompressionSoapExtensionAttribute()> _
  Function GetHighCostVendorSummaryByFITypeReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer) As String
    Dim results() As Object = Me.Invoke("GetHighCostVendorSummaryByFITypeReportData", New Object() {invokedFrom, selectedMonth, selectedYear})
    Return CType(results(0), String)
  End Function

  ''' <summary>
  ''' Begin variant; the result must be collected with EndGetHighCostVendorSummaryByFITypeReportData
  ''' using the IAsyncResult returned here.
  ''' </summary>
  Function BeginGetHighCostVendorSummaryByFITypeReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
    Return Me.BeginInvoke("GetHighCostVendorSummaryByFITypeReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, callback, asyncState)
  End Function

  ''' <summary>
  ''' Blocks if the call has not finished, then returns the report string or rethrows the remote
  ''' failure.
  ''' </summary>
  Function EndGetHighCostVendorSummaryByFITypeReportData(ByVal asyncResult As System.IAsyncResult) As String
    Dim results() As Object = Me.EndInvoke(asyncResult)
    Return CType(results(0), String)
  End Function

  ''' <summary>
  ''' Forwards to the four-argument overload with userState Nothing.
  ''' </summary>
  Overloads Sub GetHighCostVendorSummaryByFITypeReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer)
    Me.GetHighCostVendorSummaryByFITypeReportDataAsync(invokedFrom, selectedMonth, selectedYear, Nothing)
  End Sub

  ''' <summary>
  ''' Fills the callback field on first use, then queues the call; the report string is delivered
  ''' only through the delegate stored in
  ''' GetHighCostVendorSummaryByFITypeReportDataOperationCompleted.
  ''' </summary>
  Overloads Sub GetHighCostVendorSummaryByFITypeReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal userState As Object)
    If (Me.GetHighCostVendorSummaryByFITypeReportDataOperationCompleted Is Nothing) Then
      Me.GetHighCostVendorSummaryByFITypeReportDataOperationCompleted = AddressOf Me.OnGetHighCostVendorSummaryByFITypeReportDataOperationCompleted
    End If
    Me.InvokeAsync("GetHighCostVendorSummaryByFITypeReportData", New Object() {invokedFrom, selectedMonth, selectedYear}, Me.GetHighCostVendorSummaryByFITypeReportDataOperationCompleted, userState)
  End Sub

End Class
End Namespace
