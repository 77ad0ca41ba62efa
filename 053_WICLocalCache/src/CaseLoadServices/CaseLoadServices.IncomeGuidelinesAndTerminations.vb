' Client proxy calls to a SOAP web service that returns case-load and report data, mostly as
' strings, with one operation returning a DataSet. Each operation follows the same shape: a
' blocking method that calls Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and two
' event-based Async overloads. The Async overloads hand the request to InvokeAsync and route its
' completion through a private handler, which raises that operation's Completed event. The
' operation-name string passed to every Invoke variant ties each entry point back to the one
' method carrying the SOAP metadata. Per-operation completion delegates are instance fields
' created on first use and reused after that, and each End call needs the IAsyncResult returned by
' its own Begin call.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace CaseLoadServices
    
    Partial Public Class CaseLoadServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the call without blocking and returns an IAsyncResult at once. The callback runs
        ''' when the response arrives, on a worker thread rather than the caller's, and asyncState
        ''' comes back as the result's AsyncState.
        ''' </summary>
        Public Function BeginGetClinicActivityItems(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The name string is looked up among this class's methods to find the SOAP metadata,
            ' so a typo fails only at run time. Values are matched by position, so month must come
            ' before year.
            Return Me.BeginInvoke("GetClinicActivityItems", New Object() {month, year}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pass only the IAsyncResult from BeginGetClinicActivityItems. This blocks if the call is
        ''' still running, and any SOAP fault or transport error from the call is thrown here rather
        ''' than in the callback.
        ''' </summary>
        Public Function EndGetClinicActivityItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the results array is the operation's return value. CType gives Nothing
            ' when the service returned no value, and throws InvalidCastException if the value is
            ' not a String, even with Option Strict Off.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so handlers see Nothing in UserState and cannot use it to
        ''' tell overlapping calls of this operation apart.
        ''' </summary>
        Public Overloads Sub GetClinicActivityItemsAsync(ByVal month As Integer, ByVal year As Integer)
            Me.GetClinicActivityItemsAsync(month, year, Nothing)
        End Sub
        
        Public Overloads Sub GetClinicActivityItemsAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            ' The completion delegate is created on the first async call and kept in an instance
            ' field, so later calls on this instance reuse it.
            If (Me.GetClinicActivityItemsOperationCompleted Is Nothing) Then
                Me.GetClinicActivityItemsOperationCompleted = AddressOf Me.OnGetClinicActivityItemsOperationCompleted
            End If
            ' InvokeAsync returns immediately and posts completion through the synchronization
            ' context current at this call, so a UI caller gets its handler back on the UI thread.
            ' Failures arrive in the event arguments' Error instead of being thrown here.
            Me.InvokeAsync("GetClinicActivityItems", New Object() {month, year}, Me.GetClinicActivityItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetClinicActivityItemsOperationCompleted(ByVal arg As Object)
            ' VB backs the Completed event with a hidden field named after it plus Event, and that
            ' field is Nothing while no handler is attached. In that case the result is dropped
            ' and no argument object is built.
            If (Not (Me.GetClinicActivityItemsCompletedEvent) Is Nothing) Then
                ' The framework passes InvokeCompletedEventArgs here typed as Object, and this
                ' cast recovers Results, Error, Cancelled and UserState.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers should test Error and Cancelled before reading the returned data, since
                ' a failed or cancelled call carries no usable result.
                RaiseEvent GetClinicActivityItemsCompleted(Me, New GetClinicActivityItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal, wrapped style: the request is one element named after the operation in
        ''' RequestNamespace, with one child element per parameter, named exactly as the parameter.
        ''' Renaming fiscalYear therefore changes the message sent. The first argument is the
        ''' SOAPAction value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetIncomeGuidelineItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetIncomeGuidelineItems(ByVal fiscalYear As String) As String
            ' Invoke blocks the calling thread until the response arrives or the base class
            ' Timeout expires. A SOAP fault surfaces as a SoapException and a network failure as a
            ' WebException.
            Dim results() As Object = Me.Invoke("GetIncomeGuidelineItems", New Object() {fiscalYear})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The name string, not this method, selects the SOAP metadata, so the attributed
        ''' GetIncomeGuidelineItems must keep exactly that name for this Begin call to work.
        ''' </summary>
        Public Function BeginGetIncomeGuidelineItems(ByVal fiscalYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetIncomeGuidelineItems", New Object() {fiscalYear}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for completion if needed and rethrows any failure from the request. The String
        ''' cast yields Nothing when the service returned no value.
        ''' </summary>
        Public Function EndGetIncomeGuidelineItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with no userState; completion still arrives through
        ''' GetIncomeGuidelineItemsCompleted.
        ''' </summary>
        Public Overloads Sub GetIncomeGuidelineItemsAsync(ByVal fiscalYear As String)
            Me.GetIncomeGuidelineItemsAsync(fiscalYear, Nothing)
        End Sub
        
        Public Overloads Sub GetIncomeGuidelineItemsAsync(ByVal fiscalYear As String, ByVal userState As Object)
            If (Me.GetIncomeGuidelineItemsOperationCompleted Is Nothing) Then
                Me.GetIncomeGuidelineItemsOperationCompleted = AddressOf Me.OnGetIncomeGuidelineItemsOperationCompleted
            End If
            ' fiscalYear goes into a one-element array whose single slot lines up with the one
            ' parameter of GetIncomeGuidelineItems.
            Me.InvokeAsync("GetIncomeGuidelineItems", New Object() {fiscalYear}, Me.GetIncomeGuidelineItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetIncomeGuidelineItemsOperationCompleted(ByVal arg As Object)
            ' The handler list is checked when the response arrives, not when the call starts.
            ' Attach the handler before the call finishes, because results that arrive with no
            ' handler attached are discarded.
            If (Not (Me.GetIncomeGuidelineItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetIncomeGuidelineItemsCompleted(Me, New GetIncomeGuidelineItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both Date parameters are written by XmlSerializer as dateTime elements, so the time of
        ''' day travels with each value, not just the calendar day.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetMedicaidAdjunctiveItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMedicaidAdjunctiveItems(ByVal startDate As Date, ByVal endDate As Date) As String
            ' startDate precedes endDate to match the parameter order. Swapping them in the array
            ' would send each value under the other's element name.
            Dim results() As Object = Me.Invoke("GetMedicaidAdjunctiveItems", New Object() {startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMedicaidAdjunctiveItems(ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMedicaidAdjunctiveItems", New Object() {startDate, endDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult from BeginGetMedicaidAdjunctiveItems on this same
        ''' instance, and rethrows failures from the background call.
        ''' </summary>
        Public Function EndGetMedicaidAdjunctiveItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMedicaidAdjunctiveItemsAsync(ByVal startDate As Date, ByVal endDate As Date)
            Me.GetMedicaidAdjunctiveItemsAsync(startDate, endDate, Nothing)
        End Sub
        
        Public Overloads Sub GetMedicaidAdjunctiveItemsAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetMedicaidAdjunctiveItemsOperationCompleted Is Nothing) Then
                Me.GetMedicaidAdjunctiveItemsOperationCompleted = AddressOf Me.OnGetMedicaidAdjunctiveItemsOperationCompleted
            End If
            ' This argument array must stay in step with the ones in the blocking and Begin
            ' versions, since all three send the same values under the same operation name.
            Me.InvokeAsync("GetMedicaidAdjunctiveItems", New Object() {startDate, endDate}, Me.GetMedicaidAdjunctiveItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMedicaidAdjunctiveItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMedicaidAdjunctiveItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState echoes the object given to the Async overload, letting one handler
                ' match each result to the request that produced it.
                RaiseEvent GetMedicaidAdjunctiveItemsCompleted(Me, New GetMedicaidAdjunctiveItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' AgencyID's casing matters: in wrapped literal style the parameter name becomes the XML
        ''' element name, so changing it to agencyId would change the element sent.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetMonthlyTerminationDetailItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMonthlyTerminationDetailItems(ByVal AgencyID As String, ByVal locationIds As String, ByVal month As Integer, ByVal year As Integer) As String
            ' locationIds is one String sent unchanged, so any list format inside it is up to the
            ' caller and the service. month and year get no range check here, so a month of 0 or
            ' 13 is sent as given.
            Dim results() As Object = Me.Invoke("GetMonthlyTerminationDetailItems", New Object() {AgencyID, locationIds, month, year})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Sends the same four values in the same order as the blocking call. callback and
        ''' asyncState stay on the client and are not sent.
        ''' </summary>
        Public Function BeginGetMonthlyTerminationDetailItems(ByVal AgencyID As String, ByVal locationIds As String, ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMonthlyTerminationDetailItems", New Object() {AgencyID, locationIds, month, year}, callback, asyncState)
        End Function
        
        Public Function EndGetMonthlyTerminationDetailItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns result slot 0 as a String, and throws any exception raised by the background
            ' request.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMonthlyTerminationDetailItemsAsync(ByVal AgencyID As String, ByVal locationIds As String, ByVal month As Integer, ByVal year As Integer)
            Me.GetMonthlyTerminationDetailItemsAsync(AgencyID, locationIds, month, year, Nothing)
        End Sub
        
        Public Overloads Sub GetMonthlyTerminationDetailItemsAsync(ByVal AgencyID As String, ByVal locationIds As String, ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetMonthlyTerminationDetailItemsOperationCompleted Is Nothing) Then
                Me.GetMonthlyTerminationDetailItemsOperationCompleted = AddressOf Me.OnGetMonthlyTerminationDetailItemsOperationCompleted
            End If
            ' A new argument array is built on every call, so changing the caller's variables
            ' after this returns does not affect the request already queued.
            Me.InvokeAsync("GetMonthlyTerminationDetailItems", New Object() {AgencyID, locationIds, month, year}, Me.GetMonthlyTerminationDetailItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonthlyTerminationDetailItemsOperationCompleted(ByVal arg As Object)
            ' Runs in the context captured by InvokeAsync, so handlers attached from a UI thread
            ' can update controls without marshaling.
            If (Not (Me.GetMonthlyTerminationDetailItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMonthlyTerminationDetailItemsCompleted(Me, New GetMonthlyTerminationDetailItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Summary counterpart of the detail operation, with an identical parameter list. Its own
        ''' SOAPAction and wrapper element name keep the two requests distinct on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetMonthlyTerminationSummaryItems", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMonthlyTerminationSummaryItems(ByVal AgencyID As String, ByVal locationIds As String, ByVal month As Integer, ByVal year As Integer) As String
            ' Blocks until the summary string returns; month and year travel as integers, not as a
            ' formatted date.
            Dim results() As Object = Me.Invoke("GetMonthlyTerminationSummaryItems", New Object() {AgencyID, locationIds, month, year})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMonthlyTerminationSummaryItems(ByVal AgencyID As String, ByVal locationIds As String, ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMonthlyTerminationSummaryItems", New Object() {AgencyID, locationIds, month, year}, callback, asyncState)
        End Function
        
        Public Function EndGetMonthlyTerminationSummaryItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMonthlyTerminationSummaryItemsAsync(ByVal AgencyID As String, ByVal locationIds As String, ByVal month As Integer, ByVal year As Integer)
            Me.GetMonthlyTerminationSummaryItemsAsync(AgencyID, locationIds, month, year, Nothing)
        End Sub
        
        ''' <summary>
        ''' As with every Async overload, the completion field is set once per instance and shared
        ''' by all later calls of this operation.
        ''' </summary>
        Public Overloads Sub GetMonthlyTerminationSummaryItemsAsync(ByVal AgencyID As String, ByVal locationIds As String, ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetMonthlyTerminationSummaryItemsOperationCompleted Is Nothing) Then
                Me.GetMonthlyTerminationSummaryItemsOperationCompleted = AddressOf Me.OnGetMonthlyTerminationSummaryItemsOperationCompleted
            End If
            Me.InvokeAsync("GetMonthlyTerminationSummaryItems", New Object() {AgencyID, locationIds, month, year}, Me.GetMonthlyTerminationSummaryItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonthlyTerminationSummaryItemsOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the summary result is discarded and no event argument
            ' object is built.
            If (Not (Me.GetMonthlyTerminationSummaryItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMonthlyTerminationSummaryItemsCompleted(Me, New GetMonthlyTerminationSummaryItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetSurveyResults", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSurveyResults(ByVal startDate As Date, ByVal endDate As Date) As String
            Dim results() As Object = Me.Invoke("GetSurveyResults", New Object() {startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin form of the survey query: it returns at once, and EndGetSurveyResults later
        ''' collects the string or rethrows the failure.
        ''' </summary>
        Public Function BeginGetSurveyResults(ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSurveyResults", New Object() {startDate, endDate}, callback, asyncState)
        End Function
        
        Public Function EndGetSurveyResults(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSurveyResultsAsync(ByVal startDate As Date, ByVal endDate As Date)
            Me.GetSurveyResultsAsync(startDate, endDate, Nothing)
        End Sub
        
        Public Overloads Sub GetSurveyResultsAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetSurveyResultsOperationCompleted Is Nothing) Then
                Me.GetSurveyResultsOperationCompleted = AddressOf Me.OnGetSurveyResultsOperationCompleted
            End If
            ' The two dates are copied into a new array in the same order as the blocking call's
            ' parameters.
            Me.InvokeAsync("GetSurveyResults", New Object() {startDate, endDate}, Me.GetSurveyResultsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSurveyResultsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSurveyResultsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSurveyResultsCompleted(Me, New GetSurveyResultsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here that returns a DataSet. The response carries the DataSet's
        ''' schema with its rows, and the serializer rebuilds them into a new DataSet on the client.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetParticipantIssuedFI", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetParticipantIssuedFI(ByVal month As Integer, ByVal year As Integer) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetParticipantIssuedFI", New Object() {month, year})
            ' CType to DataSet gives Nothing when no DataSet came back, so callers should check
            ' for Nothing before reading its Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetParticipantIssuedFI(ByVal month As Integer, ByVal year As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetParticipantIssuedFI", New Object() {month, year}, callback, asyncState)
        End Function
        
        Public Function EndGetParticipantIssuedFI(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same DataSet cast as the blocking call; failures from the background request surface
            ' here instead.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetParticipantIssuedFIAsync(ByVal month As Integer, ByVal year As Integer)
            Me.GetParticipantIssuedFIAsync(month, year, Nothing)
        End Sub
        
        Public Overloads Sub GetParticipantIssuedFIAsync(ByVal month As Integer, ByVal year As Integer, ByVal userState As Object)
            If (Me.GetParticipantIssuedFIOperationCompleted Is Nothing) Then
                Me.GetParticipantIssuedFIOperationCompleted = AddressOf Me.OnGetParticipantIssuedFIOperationCompleted
            End If
            Me.InvokeAsync("GetParticipantIssuedFI", New Object() {month, year}, Me.GetParticipantIssuedFIOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetParticipantIssuedFIOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParticipantIssuedFICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments receive the raw Results array, whose slot 0 holds the
                ' DataSet.
                RaiseEvent GetParticipantIssuedFICompleted(Me, New GetParticipantIssuedFICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split across two lines with &amp; and a line continuation, and the
        ''' pieces join into one URI ending in the full operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetUnduplicateEnrollmentYearlyRe"& _ 
            "portData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetUnduplicateEnrollmentYearlyReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String) As String
            ' Six values in parameter order. XmlSerializer writes the two enum arguments as member
            ' names (or their XmlEnum names), so renaming an enum member changes what is sent;
            ' reportHeading is passed as plain text.
            Dim results() As Object = Me.Invoke("GetUnduplicateEnrollmentYearlyReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetUnduplicateEnrollmentYearlyReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback and asyncState follow the six report arguments and are not part of the
            ' request message.
            Return Me.BeginInvoke("GetUnduplicateEnrollmentYearlyReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading}, callback, asyncState)
        End Function
        
        Public Function EndGetUnduplicateEnrollmentYearlyReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any error from the report call and returns result slot 0 as a String.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetUnduplicateEnrollmentYearlyReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String)
            Me.GetUnduplicateEnrollmentYearlyReportDataAsync(invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading, Nothing)
        End Sub
        
        Public Overloads Sub GetUnduplicateEnrollmentYearlyReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String, ByVal userState As Object)
            If (Me.GetUnduplicateEnrollmentYearlyReportDataOperationCompleted Is Nothing) Then
                Me.GetUnduplicateEnrollmentYearlyReportDataOperationCompleted = AddressOf Me.OnGetUnduplicateEnrollmentYearlyReportDataOperationCompleted
            End If
            ' The array passes invokedFrom, the month/year pair, agencyId, reportType and
            ' reportHeading in the order the attributed method declares them.
            Me.InvokeAsync("GetUnduplicateEnrollmentYearlyReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading}, Me.GetUnduplicateEnrollmentYearlyReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetUnduplicateEnrollmentYearlyReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetUnduplicateEnrollmentYearlyReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raised only if a handler is attached when the yearly report completes, carrying
                ' the caller's UserState unchanged.
                RaiseEvent GetUnduplicateEnrollmentYearlyReportDataCompleted(Me, New GetUnduplicateEnrollmentYearlyReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name is spelled GetReportedPaticipantionUndupYearlyReportData in the
        ''' SOAPAction, the Invoke name string and the method name alike. Changing any one of them
        ''' breaks the match with the others.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetReportedPaticipantionUndupYear"& _ 
            "lyReportData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetReportedPaticipantionUndupYearlyReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String) As String
            ' Same six inputs as the enrollment report, sent under this operation's own name and
            ' wrapper element.
            Dim results() As Object = Me.Invoke("GetReportedPaticipantionUndupYearlyReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetReportedPaticipantionUndupYearlyReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetReportedPaticipantionUndupYearlyReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading}, callback, asyncState)
        End Function
        
        Public Function EndGetReportedPaticipantionUndupYearlyReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot 0 of the ended call's results is the report string; an error from the request
            ' is thrown here.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetReportedPaticipantionUndupYearlyReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String)
            Me.GetReportedPaticipantionUndupYearlyReportDataAsync(invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading, Nothing)
        End Sub
        
        Public Overloads Sub GetReportedPaticipantionUndupYearlyReportDataAsync(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String, ByVal userState As Object)
            If (Me.GetReportedPaticipantionUndupYearlyReportDataOperationCompleted Is Nothing) Then
                Me.GetReportedPaticipantionUndupYearlyReportDataOperationCompleted = AddressOf Me.OnGetReportedPaticipantionUndupYearlyReportDataOperationCompleted
            End If
            ' Uses this operation's own completion field, so its results never reach the
            ' enrollment report's Completed event.
            Me.InvokeAsync("GetReportedPaticipantionUndupYearlyReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading}, Me.GetReportedPaticipantionUndupYearlyReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReportedPaticipantionUndupYearlyReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReportedPaticipantionUndupYearlyReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies Results, Error, Cancelled and UserState into typed arguments for
                ' GetReportedPaticipantionUndupYearlyReportDataCompleted handlers.
                RaiseEvent GetReportedPaticipantionUndupYearlyReportDataCompleted(Me, New GetReportedPaticipantionUndupYearlyReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Monthly report taking the same six inputs as the two yearly report operations, and
        ''' wrapped the same way; only the operation name and action differ.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/CaseLoadServices/GetUnduplicatedRedemptionMonthly"& _ 
            "ReportData", RequestNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", ResponseNamespace:="http://tempuri.org/Wic.Services/CaseLoadServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetUnduplicatedRedemptionMonthlyReportData(ByVal invokedFrom As InvokedFromTypeEnum, ByVal selectedMonth As Integer, ByVal selectedYear As Integer, ByVal agencyId As String, ByVal reportType As StateOfficeReportEnum, ByVal reportHeading As String) As String
            ' Blocks until the service answers, then returns result slot 0 as a String, throwing
            ' InvalidCastException if the service returns a value of another type.
            Dim results() As Object = Me.Invoke("GetUnduplicatedRedemptionMonthlyReportData", New Object() {invokedFrom, selectedMonth, selectedYear, agencyId, reportType, reportHeading})
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
