' Client proxy methods that call operations of a VendorServices SOAP web service: moving
' followups, violation and CMP report data, ancestor and parent-child activity data, vendor
' collections and rescissions. Most operations can be called three ways: a blocking call through
' Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an event-based pair of Async
' overloads over InvokeAsync. The Async form sends its completion through a private
' On...OperationCompleted handler, which raises the matching Completed event. Every form of one
' operation passes the same operation name and argument order, so the SOAP settings declared on
' the blocking method govern all of them. Each result is the first element of the returned object
' array, cast to String or DataSet.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub DeleteSubtabEventsFollowupsAsync(ByVal TabID As Integer, ByVal userState As Object)
            ' The completion delegate is created on the first asynchronous call and then kept in
            ' the field, so later calls on the same proxy reuse one delegate instead of building a
            ' new one each time.
            If (Me.DeleteSubtabEventsFollowupsOperationCompleted Is Nothing) Then
                Me.DeleteSubtabEventsFollowupsOperationCompleted = AddressOf Me.OnDeleteSubtabEventsFollowupsOperationCompleted
            End If
            ' TabID is the only argument sent. The operation name string must match a proxy method
            ' that carries the SOAP method attribute, because the protocol looks up the action,
            ' namespaces and extensions by that name. userState passes through untouched, so a
            ' caller can tell overlapping calls apart when the event fires.
            Me.InvokeAsync("DeleteSubtabEventsFollowups", New Object() {TabID}, Me.DeleteSubtabEventsFollowupsOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteSubtabEventsFollowupsOperationCompleted(ByVal arg As Object)
            ' The check is Not (field Is Nothing), because Is binds tighter than Not. If no
            ' handler is subscribed, the outcome is dropped silently, including any error the call
            ' raised.
            If (Not (Me.DeleteSubtabEventsFollowupsCompletedEvent) Is Nothing) Then
                ' The framework passes the callback a plain Object. It is an
                ' InvokeCompletedEventArgs that carries the Results, Error, Cancelled flag and
                ' UserState of the finished call.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Only the base AsyncCompletedEventArgs is built here, so subscribers get the
                ' error, the cancel flag and the state, but no result values for this operation.
                RaiseEvent DeleteSubtabEventsFollowupsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/MoveFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function MoveFollowup(ByVal ChildFollowupID As Integer, ByVal NewParentID As Integer, ByVal NewParentIsAnEvent As Boolean, ByVal OldParentID As Integer, ByVal OldParentIsAnEvent As Boolean) As String
            ' The array follows the parameter order, and Invoke matches it position by position to
            ' the parameters of this method. Swapping NewParentID and OldParentID in the array,
            ' for example, would put each ID in the other's request element without any compile
            ' error. Invoke blocks until the response arrives and throws if the service returns a
            ' fault or the transport fails.
            Dim results() As Object = Me.Invoke("MoveFollowup", New Object() {ChildFollowupID, NewParentID, NewParentIsAnEvent, OldParentID, OldParentIsAnEvent})
            ' No parameter is ByRef, so the results array holds only the return value, at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginMoveFollowup(ByVal ChildFollowupID As Integer, ByVal NewParentID As Integer, ByVal NewParentIsAnEvent As Boolean, ByVal OldParentID As Integer, ByVal OldParentIsAnEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same MoveFollowup request without blocking. The callback runs when the
            ' request ends, asyncState comes back through IAsyncResult.AsyncState, and the
            ' returned IAsyncResult must be passed to EndMoveFollowup to collect the string.
            Return Me.BeginInvoke("MoveFollowup", New Object() {ChildFollowupID, NewParentID, NewParentIsAnEvent, OldParentID, OldParentIsAnEvent}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndMoveFollowup(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any exception the
            ' request raised, so failures of the Begin call surface here and not in the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The result is unpacked exactly as in the blocking form, so both paths give callers
            ' the same value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub MoveFollowupAsync(ByVal ChildFollowupID As Integer, ByVal NewParentID As Integer, ByVal NewParentIsAnEvent As Boolean, ByVal OldParentID As Integer, ByVal OldParentIsAnEvent As Boolean)
            ' With userState set to Nothing, completion events from overlapping calls made through
            ' this overload carry no state that tells them apart.
            Me.MoveFollowupAsync(ChildFollowupID, NewParentID, NewParentIsAnEvent, OldParentID, OldParentIsAnEvent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub MoveFollowupAsync(ByVal ChildFollowupID As Integer, ByVal NewParentID As Integer, ByVal NewParentIsAnEvent As Boolean, ByVal OldParentID As Integer, ByVal OldParentIsAnEvent As Boolean, ByVal userState As Object)
            ' Until the first asynchronous MoveFollowup call, the field stays Nothing. It is
            ' shared by every later call on this instance.
            If (Me.MoveFollowupOperationCompleted Is Nothing) Then
                Me.MoveFollowupOperationCompleted = AddressOf Me.OnMoveFollowupOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' handler, and the event it raises, run on that context, for example a Windows Forms
            ' UI thread.
            Me.InvokeAsync("MoveFollowup", New Object() {ChildFollowupID, NewParentID, NewParentIsAnEvent, OldParentID, OldParentIsAnEvent}, Me.MoveFollowupOperationCompleted, userState)
        End Sub
        
        Private Sub OnMoveFollowupOperationCompleted(ByVal arg As Object)
            ' The guard reads the compiler-generated backing field of the MoveFollowupCompleted
            ' event, so it tests whether any handler is attached.
            If (Not (Me.MoveFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array goes into MoveFollowupCompletedEventArgs so subscribers can
                ' read the returned string. Error and Cancelled are copied as reported, so a
                ' failed call still raises the event with Error set.
                RaiseEvent MoveFollowupCompleted(Me, New MoveFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorViolationReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorViolationReportData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Status As String, ByVal Criterion As String, ByVal CriterionItems As String) As String
            ' Two Date values and three strings go out in parameter order, and the reply is a
            ' single string. The date range and the filter strings are sent as given, with no
            ' checking or reformatting on this side.
            Dim results() As Object = Me.Invoke("GetVendorViolationReportData", New Object() {StartDate, EndDate, Status, Criterion, CriterionItems})
            ' A reply element that is missing or nil reaches CType as Nothing and comes back as
            ' Nothing, not as an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorViolationReportData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Status As String, ByVal Criterion As String, ByVal CriterionItems As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form takes the same five report arguments plus the callback and state, in
            ' the same order as the blocking call.
            Return Me.BeginInvoke("GetVendorViolationReportData", New Object() {StartDate, EndDate, Status, Criterion, CriterionItems}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorViolationReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Call this once per IAsyncResult from BeginGetVendorViolationReportData. Exceptions
            ' from the request are thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorViolationReportDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Status As String, ByVal Criterion As String, ByVal CriterionItems As String)
            ' This overload only adds a Nothing state and delegates, so both overloads share one
            ' completion path.
            Me.GetVendorViolationReportDataAsync(StartDate, EndDate, Status, Criterion, CriterionItems, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorViolationReportDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Status As String, ByVal Criterion As String, ByVal CriterionItems As String, ByVal userState As Object)
            ' The delegate field is kept separately for each operation, so this operation's
            ' completions never reach another operation's handler.
            If (Me.GetVendorViolationReportDataOperationCompleted Is Nothing) Then
                Me.GetVendorViolationReportDataOperationCompleted = AddressOf Me.OnGetVendorViolationReportDataOperationCompleted
            End If
            ' The argument array here must keep the same order as in the blocking call. Otherwise
            ' the asynchronous path would send fields that differ from the synchronous path.
            Me.InvokeAsync("GetVendorViolationReportData", New Object() {StartDate, EndDate, Status, Criterion, CriterionItems}, Me.GetVendorViolationReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorViolationReportDataOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a finished report request, including its error, is ignored.
            If (Not (Me.GetVendorViolationReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers read the report string from the typed event args built from
                ' invokeArgs.Results. The Error, Cancelled and UserState values are passed on
                ' unchanged.
                RaiseEvent GetVendorViolationReportDataCompleted(Me, New GetVendorViolationReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCMPsReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCMPsReportData(ByVal StartDate As Date, ByVal EndDate As Date) As String
            ' Only the date range is sent for the CMP report. A start date later than the end date
            ' is not checked here and goes to the service as given.
            Dim results() As Object = Me.Invoke("GetCMPsReportData", New Object() {StartDate, EndDate})
            ' The report comes back as a single string at index 0 of the results.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCMPsReportData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two dates as the blocking call, followed by the callback and state.
            Return Me.BeginInvoke("GetCMPsReportData", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCMPsReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the CMP report request finishes if it is still running.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCMPsReportDataAsync(ByVal StartDate As Date, ByVal EndDate As Date)
            ' Delegates with a Nothing state to the full overload.
            Me.GetCMPsReportDataAsync(StartDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCMPsReportDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The handler is attached on the first asynchronous CMP request and reused after that.
            If (Me.GetCMPsReportDataOperationCompleted Is Nothing) Then
                Me.GetCMPsReportDataOperationCompleted = AddressOf Me.OnGetCMPsReportDataOperationCompleted
            End If
            ' Completion goes to OnGetCMPsReportDataOperationCompleted on the context captured at
            ' this call.
            Me.InvokeAsync("GetCMPsReportData", New Object() {StartDate, EndDate}, Me.GetCMPsReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCMPsReportDataOperationCompleted(ByVal arg As Object)
            ' The outcome is raised only if a handler is attached.
            If (Not (Me.GetCMPsReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the raw Results so subscribers get the report string, or the Error if the
                ' call failed.
                RaiseEvent GetCMPsReportDataCompleted(Me, New GetCMPsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAncestorEventFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAncestorEventFollowup(ByVal VendorID As String, ByVal ParentID As Integer, ByVal WithViolations As Boolean, ByVal AncestorIDs As String) As System.Data.DataSet
            ' VendorID and AncestorIDs are sent as strings and ParentID as an integer, together
            ' with a flag that is passed through as is. The reply is deserialized into a DataSet.
            Dim results() As Object = Me.Invoke("GetAncestorEventFollowup", New Object() {VendorID, ParentID, WithViolations, AncestorIDs})
            ' The DataSet in results(0) is built from the response by deserialization, so changes
            ' made to it stay local unless they are sent back through another call.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAncestorEventFollowup(ByVal VendorID As String, ByVal ParentID As Integer, ByVal WithViolations As Boolean, ByVal AncestorIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The four arguments keep the same order as the blocking call, followed by the
            ' callback and state.
            Return Me.BeginInvoke("GetAncestorEventFollowup", New Object() {VendorID, ParentID, WithViolations, AncestorIDs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAncestorEventFollowup(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows any request failure before the DataSet is cast.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A nil reply element reaches CType as Nothing and is returned as Nothing, so callers
            ' should check before reading tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAncestorEventFollowupAsync(ByVal VendorID As String, ByVal ParentID As Integer, ByVal WithViolations As Boolean, ByVal AncestorIDs As String)
            ' Forwards with a Nothing state.
            Me.GetAncestorEventFollowupAsync(VendorID, ParentID, WithViolations, AncestorIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAncestorEventFollowupAsync(ByVal VendorID As String, ByVal ParentID As Integer, ByVal WithViolations As Boolean, ByVal AncestorIDs As String, ByVal userState As Object)
            ' The delegate is created on the first asynchronous ancestor query.
            If (Me.GetAncestorEventFollowupOperationCompleted Is Nothing) Then
                Me.GetAncestorEventFollowupOperationCompleted = AddressOf Me.OnGetAncestorEventFollowupOperationCompleted
            End If
            ' The asynchronous path sends the same argument array as the synchronous path.
            Me.InvokeAsync("GetAncestorEventFollowup", New Object() {VendorID, ParentID, WithViolations, AncestorIDs}, Me.GetAncestorEventFollowupOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAncestorEventFollowupOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the returned DataSet is discarded.
            If (Not (Me.GetAncestorEventFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers receive the DataSet through the typed event args that wrap
                ' invokeArgs.Results.
                RaiseEvent GetAncestorEventFollowupCompleted(Me, New GetAncestorEventFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFollowupActivitiesForAncestor", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFollowupActivitiesForAncestor(ByVal AncestorID As String, ByVal ActivitiesIDs As String) As System.Data.DataSet
            ' Both IDs are sent as strings, so a list or single ID in either one is passed to the
            ' service as given, without parsing on this side.
            Dim results() As Object = Me.Invoke("GetFollowupActivitiesForAncestor", New Object() {AncestorID, ActivitiesIDs})
            ' The reply is a DataSet unpacked from index 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFollowupActivitiesForAncestor(ByVal AncestorID As String, ByVal ActivitiesIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same two strings as the blocking call, then the callback and state.
            Return Me.BeginInvoke("GetFollowupActivitiesForAncestor", New Object() {AncestorID, ActivitiesIDs}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFollowupActivitiesForAncestor(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for the request if needed and throws if it failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the DataSet, or Nothing if the reply was nil.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFollowupActivitiesForAncestorAsync(ByVal AncestorID As String, ByVal ActivitiesIDs As String)
            ' Delegates with a Nothing state.
            Me.GetFollowupActivitiesForAncestorAsync(AncestorID, ActivitiesIDs, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFollowupActivitiesForAncestorAsync(ByVal AncestorID As String, ByVal ActivitiesIDs As String, ByVal userState As Object)
            ' A lazy delegate field, kept separately from every other operation's.
            If (Me.GetFollowupActivitiesForAncestorOperationCompleted Is Nothing) Then
                Me.GetFollowupActivitiesForAncestorOperationCompleted = AddressOf Me.OnGetFollowupActivitiesForAncestorOperationCompleted
            End If
            ' Completion is routed to the matching On handler.
            Me.InvokeAsync("GetFollowupActivitiesForAncestor", New Object() {AncestorID, ActivitiesIDs}, Me.GetFollowupActivitiesForAncestorOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFollowupActivitiesForAncestorOperationCompleted(ByVal arg As Object)
            ' The result is raised only if a handler is attached.
            If (Not (Me.GetFollowupActivitiesForAncestorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet, error and state travel to subscribers in one typed args object.
                RaiseEvent GetFollowupActivitiesForAncestorCompleted(Me, New GetFollowupActivitiesForAncestorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetParentChildActivitiesSummary", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetParentChildActivitiesSummary(ByVal VendorID As String, ByVal ParentID As Integer) As System.Data.DataSet
            ' VendorID is a string and ParentID an integer; both are sent in this order and the
            ' summary comes back as a DataSet.
            Dim results() As Object = Me.Invoke("GetParentChildActivitiesSummary", New Object() {VendorID, ParentID})
            ' The summary is unpacked from the first result element.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetParentChildActivitiesSummary(ByVal VendorID As String, ByVal ParentID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same arguments, then the callback and state.
            Return Me.BeginInvoke("GetParentChildActivitiesSummary", New Object() {VendorID, ParentID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetParentChildActivitiesSummary(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Surfaces any failure of the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts the single result to a DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetParentChildActivitiesSummaryAsync(ByVal VendorID As String, ByVal ParentID As Integer)
            ' Forwards with a Nothing state.
            Me.GetParentChildActivitiesSummaryAsync(VendorID, ParentID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetParentChildActivitiesSummaryAsync(ByVal VendorID As String, ByVal ParentID As Integer, ByVal userState As Object)
            ' Created once per proxy instance.
            If (Me.GetParentChildActivitiesSummaryOperationCompleted Is Nothing) Then
                Me.GetParentChildActivitiesSummaryOperationCompleted = AddressOf Me.OnGetParentChildActivitiesSummaryOperationCompleted
            End If
            ' InvokeAsync returns at once, and the DataSet is delivered later through the event.
            Me.InvokeAsync("GetParentChildActivitiesSummary", New Object() {VendorID, ParentID}, Me.GetParentChildActivitiesSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetParentChildActivitiesSummaryOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the summary is dropped.
            If (Not (Me.GetParentChildActivitiesSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Typed args wrap Results so subscribers can read the DataSet.
                RaiseEvent GetParentChildActivitiesSummaryCompleted(Me, New GetParentChildActivitiesSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorCollectionByID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorCollectionByID(ByVal CollectionID As Integer) As String
            ' Looks up one vendor collection by its integer ID. The reply is a single string, not
            ' a DataSet.
            Dim results() As Object = Me.Invoke("GetVendorCollectionByID", New Object() {CollectionID})
            ' A missing record on the service side shows up here only as whatever string, or
            ' Nothing, the service returns; no exception is raised on this side for it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorCollectionByID(ByVal CollectionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The single ID goes first, then the callback and state.
            Return Me.BeginInvoke("GetVendorCollectionByID", New Object() {CollectionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorCollectionByID(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any request error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the string result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorCollectionByIDAsync(ByVal CollectionID As Integer)
            ' Forwards with a Nothing state.
            Me.GetVendorCollectionByIDAsync(CollectionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorCollectionByIDAsync(ByVal CollectionID As Integer, ByVal userState As Object)
            ' Lazy delegate for this operation only.
            If (Me.GetVendorCollectionByIDOperationCompleted Is Nothing) Then
                Me.GetVendorCollectionByIDOperationCompleted = AddressOf Me.OnGetVendorCollectionByIDOperationCompleted
            End If
            ' The ID is wrapped in a one-element argument array, matching the blocking call.
            Me.InvokeAsync("GetVendorCollectionByID", New Object() {CollectionID}, Me.GetVendorCollectionByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorCollectionByIDOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached.
            If (Not (Me.GetVendorCollectionByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers get the string result through the typed args.
                RaiseEvent GetVendorCollectionByIDCompleted(Me, New GetVendorCollectionByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorCollection", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveVendorCollection(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CollectionXml As String) As String
            ' CollectionXml is sent as an ordinary string parameter, so any XML markup in it is
            ' escaped as text in the SOAP body rather than embedded as child elements. IsEvent
            ' travels beside ParentId, so the pair must be kept together when arguments are
            ' reordered.
            Dim results() As Object = Me.Invoke("SaveVendorCollection", New Object() {StartDate, ParentId, IsEvent, CollectionXml})
            ' The service's reply to the save is a single string, returned as is.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorCollection(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CollectionXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four arguments, in the same order as the blocking save.
            Return Me.BeginInvoke("SaveVendorCollection", New Object() {StartDate, ParentId, IsEvent, CollectionXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorCollection(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the save, so a caller using Begin/End sees errors only here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks the reply string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorCollectionAsync(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CollectionXml As String)
            ' Forwards with a Nothing state. Overlapping saves made through this overload cannot
            ' be told apart in the event.
            Me.SaveVendorCollectionAsync(StartDate, ParentId, IsEvent, CollectionXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorCollectionAsync(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CollectionXml As String, ByVal userState As Object)
            ' Created on the first asynchronous save and reused after that.
            If (Me.SaveVendorCollectionOperationCompleted Is Nothing) Then
                Me.SaveVendorCollectionOperationCompleted = AddressOf Me.OnSaveVendorCollectionOperationCompleted
            End If
            ' The asynchronous save sends exactly the arguments of the blocking save.
            Me.InvokeAsync("SaveVendorCollection", New Object() {StartDate, ParentId, IsEvent, CollectionXml}, Me.SaveVendorCollectionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorCollectionOperationCompleted(ByVal arg As Object)
            ' If no handler is attached, the save still runs on the service, but its reply and any
            ' error are ignored.
            If (Not (Me.SaveVendorCollectionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Subscribers read the reply string or the Error through the typed args.
                RaiseEvent SaveVendorCollectionCompleted(Me, New SaveVendorCollectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRescissionByID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetRescissionByID(ByVal RescissionID As Integer) As String
            ' Fetches one rescission by integer ID. The reply is a single string.
            Dim results() As Object = Me.Invoke("GetRescissionByID", New Object() {RescissionID})
            ' Unpacks the string from index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRescissionByID(ByVal RescissionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The ID goes first, then the callback and state.
            Return Me.BeginInvoke("GetRescissionByID", New Object() {RescissionID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRescissionByID(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any request error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts the reply to a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRescissionByIDAsync(ByVal RescissionID As Integer)
            ' Forwards with a Nothing state.
            Me.GetRescissionByIDAsync(RescissionID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRescissionByIDAsync(ByVal RescissionID As Integer, ByVal userState As Object)
            ' Lazy delegate for rescission lookups.
            If (Me.GetRescissionByIDOperationCompleted Is Nothing) Then
                Me.GetRescissionByIDOperationCompleted = AddressOf Me.OnGetRescissionByIDOperationCompleted
            End If
            ' Completion goes to the rescission handler.
            Me.InvokeAsync("GetRescissionByID", New Object() {RescissionID}, Me.GetRescissionByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRescissionByIDOperationCompleted(ByVal arg As Object)
            ' Raised only if a handler is attached.
            If (Not (Me.GetRescissionByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the string result to subscribers.
                RaiseEvent GetRescissionByIDCompleted(Me, New GetRescissionByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveRecission", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveRecission(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal RescnXml As String) As String
            ' The operation name here is spelled SaveRecission, and the same spelling appears in
            ' the SOAP action attribute, so the string must match both that attribute and this
            ' method's name. Otherwise the protocol cannot find the method metadata. The arguments
            ' follow the same pattern as SaveVendorCollection, with RescnXml sent as a plain
            ' string.
            Dim results() As Object = Me.Invoke("SaveRecission", New Object() {StartDate, ParentId, IsEvent, RescnXml})
            ' The reply string of the save is returned unchanged.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
