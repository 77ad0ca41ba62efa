' Gives callers a client for the vendor SOAP service's operations on events, follow-ups, event log
' sub-tabs, contract period dates and stamp reissues. Each operation has three calling styles over
' the SoapHttpClientProtocol base: a blocking call through Invoke, a Begin/End pair over
' BeginInvoke and EndInvoke, and an event-based Async method over InvokeAsync. The styles share
' one web method name string and one argument order. For the event-based style, each operation
' stores its completion delegate in a field of the class the first time it is needed. The base
' class calls that delegate when the call finishes, and it raises the matching Completed event
' with typed arguments. Option Strict Off allows implicit narrowing in this file, but the result
' conversions here are written out with CType.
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

        '<remarks/>

        '<remarks/>

        '<remarks/>

        '<remarks/>

        '<remarks/>

        '<remarks/>

        '<remarks/>

        '<remarks/>

        '<remarks/>

        '<remarks/>

        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetContractPeriodDates", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetContractPeriodDates(ByVal VendorID As String) As System.Data.DataSet
            ' Invoke finds the attributed method with this name and sends the array in that
            ' method's parameter order. It blocks until the response arrives, and a SOAP fault
            ' from the service is thrown here as a SoapException.
            Dim results() As Object = Me.Invoke("GetContractPeriodDates", New Object() {VendorID})
            ' Element zero of the array Invoke returns holds the return value. CType throws
            ' InvalidCastException if the deserialized value is not a DataSet, and Nothing passes
            ' through as Nothing.
            Return CType(results(0), System.Data.DataSet)
        End Function

        '<remarks/>
        Public Function BeginGetContractPeriodDates(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once. The IAsyncResult is the token EndGetContractPeriodDates needs, and
            ' callback runs once the response is in.
            Return Me.BeginInvoke("GetContractPeriodDates", New Object() {VendorID}, callback, asyncState)
        End Function

        '<remarks/>
        Public Function EndGetContractPeriodDates(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke waits if the request is still running and rethrows any failure. A fault
            ' from a Begin call therefore surfaces here, not when BeginGetContractPeriodDates
            ' returns.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        '<remarks/>
        Public Overloads Sub GetContractPeriodDatesAsync(ByVal VendorID As String)
            ' Passing Nothing as the user state leaves nothing to match this call against later,
            ' for example in CancelAsync or in a handler that tells overlapping calls apart.
            Me.GetContractPeriodDatesAsync(VendorID, Nothing)
        End Sub

        '<remarks/>
        Public Overloads Sub GetContractPeriodDatesAsync(ByVal VendorID As String, ByVal userState As Object)
            ' The delegate is created once per proxy instance and reused by every later call of
            ' this operation, so repeated calls do not allocate new delegates.
            If (Me.GetContractPeriodDatesOperationCompleted Is Nothing) Then
                Me.GetContractPeriodDatesOperationCompleted = AddressOf Me.OnGetContractPeriodDatesOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion
            ' delegate runs on that context, such as a forms UI thread, not on a worker thread.
            ' The base class rejects a userState that a still-pending call is using.
            Me.InvokeAsync("GetContractPeriodDates", New Object() {VendorID}, Me.GetContractPeriodDatesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' The base class passes its InvokeCompletedEventArgs in as an Object, which is why the
        ''' cast below is needed.
        ''' </summary>
        Private Sub OnGetContractPeriodDatesOperationCompleted(ByVal arg As Object)
            ' GetContractPeriodDatesCompletedEvent is the delegate field that Visual Basic
            ' generates behind the GetContractPeriodDatesCompleted event. When no handler is
            ' attached, the cast and the new argument object are skipped.
            If (Not (Me.GetContractPeriodDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so a handler
                ' must check Error and Cancelled before it reads the result.
                RaiseEvent GetContractPeriodDatesCompleted(Me, New GetContractPeriodDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Attribute order has no effect. The SOAP action and both namespaces must match the
        ''' service's contract exactly, or the request is not routed to this operation.
        ''' CompressionSoapExtensionAttribute makes the base class run its SOAP extension on this
        ''' method's request and response.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/NeedToBeReissuedVendorStamps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
        Public Function NeedToBeReissuedVendorStamps(ByVal pVendorID As String) As System.Data.DataSet
            ' The one argument is sent under the element named for pVendorID, and the returned
            ' DataSet is whatever tables the service serialized for that vendor.
            Dim results() As Object = Me.Invoke("NeedToBeReissuedVendorStamps", New Object() {pVendorID})
            Return CType(results(0), System.Data.DataSet)
        End Function

        ''' <summary>
        ''' callback and asyncState are never sent to the service. They stay on the client and come
        ''' back through the IAsyncResult.
        ''' </summary>
        Public Function BeginNeedToBeReissuedVendorStamps(ByVal pVendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NeedToBeReissuedVendorStamps", New Object() {pVendorID}, callback, asyncState)
        End Function

        Public Function EndNeedToBeReissuedVendorStamps(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Pass only an IAsyncResult from BeginNeedToBeReissuedVendorStamps. EndInvoke reads
            ' the results kept with that token, not the reply of another call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub NeedToBeReissuedVendorStampsAsync(ByVal pVendorID As String)
            Me.NeedToBeReissuedVendorStampsAsync(pVendorID, Nothing)
        End Sub

        ''' <summary>
        ''' Follows the same lazy-delegate pattern as the other Async methods. Its own field keeps
        ''' completions of this operation separate from the others.
        ''' </summary>
        Public Overloads Sub NeedToBeReissuedVendorStampsAsync(ByVal pVendorID As String, ByVal userState As Object)
            If (Me.NeedToBeReissuedVendorStampsOperationCompleted Is Nothing) Then
                Me.NeedToBeReissuedVendorStampsOperationCompleted = AddressOf Me.OnNeedToBeReissuedVendorStampsOperationCompleted
            End If
            Me.InvokeAsync("NeedToBeReissuedVendorStamps", New Object() {pVendorID}, Me.NeedToBeReissuedVendorStampsOperationCompleted, userState)
        End Sub

        Private Sub OnNeedToBeReissuedVendorStampsOperationCompleted(ByVal arg As Object)
            ' Raising only when a handler exists means a call started with no subscriber completes
            ' silently, with its result and any error discarded.
            If (Not (Me.NeedToBeReissuedVendorStampsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NeedToBeReissuedVendorStampsCompleted(Me, New NeedToBeReissuedVendorStampsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        ''' <summary>
        ''' Five values travel in a fixed order: vendor, events, activities, start date and end
        ''' date. The two Date values are boxed into the object array and written as xsd:dateTime,
        ''' so each Date's Kind decides whether an offset or Z is written.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEventsandActivities", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
        Public Function GetEventsandActivities(ByVal pVendorID As String, ByVal pEvents As String, ByVal pActivities As String, ByVal pStartDate As Date, ByVal pEndDate As Date) As System.Data.DataSet
            ' The array is indexed by position, so swapping pStartDate and pEndDate here would
            ' send the dates under each other's elements without any error.
            Dim results() As Object = Me.Invoke("GetEventsandActivities", New Object() {pVendorID, pEvents, pActivities, pStartDate, pEndDate})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginGetEventsandActivities(ByVal pVendorID As String, ByVal pEvents As String, ByVal pActivities As String, ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same five-element array as the blocking call, so both styles send
            ' identical requests.
            Return Me.BeginInvoke("GetEventsandActivities", New Object() {pVendorID, pEvents, pActivities, pStartDate, pEndDate}, callback, asyncState)
        End Function

        Public Function EndGetEventsandActivities(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub GetEventsandActivitiesAsync(ByVal pVendorID As String, ByVal pEvents As String, ByVal pActivities As String, ByVal pStartDate As Date, ByVal pEndDate As Date)
            Me.GetEventsandActivitiesAsync(pVendorID, pEvents, pActivities, pStartDate, pEndDate, Nothing)
        End Sub

        Public Overloads Sub GetEventsandActivitiesAsync(ByVal pVendorID As String, ByVal pEvents As String, ByVal pActivities As String, ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal userState As Object)
            If (Me.GetEventsandActivitiesOperationCompleted Is Nothing) Then
                Me.GetEventsandActivitiesOperationCompleted = AddressOf Me.OnGetEventsandActivitiesOperationCompleted
            End If
            ' A new array is built for each call, and strings and Dates cannot change once stored.
            ' An already queued request is therefore unaffected by what the caller does to its
            ' variables afterwards.
            Me.InvokeAsync("GetEventsandActivities", New Object() {pVendorID, pEvents, pActivities, pStartDate, pEndDate}, Me.GetEventsandActivitiesOperationCompleted, userState)
        End Sub

        Private Sub OnGetEventsandActivitiesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEventsandActivitiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments wrap the whole Results array, and the DataSet sits at
                ' element zero as in the blocking call.
                RaiseEvent GetEventsandActivitiesCompleted(Me, New GetEventsandActivitiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEventByFollowUpActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEventByFollowUpActivity(ByVal FollowupActivityID As String) As String
            ' Unlike the DataSet operations, this one returns a String, so the element-zero
            ' conversion yields text or Nothing.
            Dim results() As Object = Me.Invoke("GetEventByFollowUpActivity", New Object() {FollowupActivityID})
            Return CType(results(0), String)
        End Function

        '<remarks/>
        Public Function BeginGetEventByFollowUpActivity(ByVal FollowupActivityID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Shares the web method name with the blocking call, so both styles reach the same
            ' SOAP action.
            Return Me.BeginInvoke("GetEventByFollowUpActivity", New Object() {FollowupActivityID}, callback, asyncState)
        End Function

        '<remarks/>
        Public Function EndGetEventByFollowUpActivity(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' An empty string and Nothing stay distinct here, and CType does not turn one into the
            ' other.
            Return CType(results(0), String)
        End Function

        '<remarks/>
        Public Overloads Sub GetEventByFollowUpActivityAsync(ByVal FollowupActivityID As String)
            Me.GetEventByFollowUpActivityAsync(FollowupActivityID, Nothing)
        End Sub

        '<remarks/>
        Public Overloads Sub GetEventByFollowUpActivityAsync(ByVal FollowupActivityID As String, ByVal userState As Object)
            ' The field is only read and written on this instance, so separate proxy instances
            ' each build their own delegate.
            If (Me.GetEventByFollowUpActivityOperationCompleted Is Nothing) Then
                Me.GetEventByFollowUpActivityOperationCompleted = AddressOf Me.OnGetEventByFollowUpActivityOperationCompleted
            End If
            Me.InvokeAsync("GetEventByFollowUpActivity", New Object() {FollowupActivityID}, Me.GetEventByFollowUpActivityOperationCompleted, userState)
        End Sub

        Private Sub OnGetEventByFollowUpActivityOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEventByFollowUpActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetEventByFollowUpActivityCompletedEventArgs receives the same four values as
                ' the other operations' arguments, and it exposes the string from Results.
                RaiseEvent GetEventByFollowUpActivityCompleted(Me, New GetEventByFollowUpActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEventLogSubTabs", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
        Public Function GetEventLogSubTabs() As System.Data.DataSet
            ' New Object(-1) {} is an empty array, since an upper bound of -1 means zero elements.
            ' This matches a web method with no parameters, so the request body holds only the
            ' wrapper element.
            Dim results() As Object = Me.Invoke("GetEventLogSubTabs", New Object(-1) {})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginGetEventLogSubTabs(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty array is used here so that the asynchronous request body matches the
            ' blocking one.
            Return Me.BeginInvoke("GetEventLogSubTabs", New Object(-1) {}, callback, asyncState)
        End Function

        Public Function EndGetEventLogSubTabs(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub GetEventLogSubTabsAsync()
            ' With no service arguments, the two overloads differ only in the user state
            ' parameter.
            Me.GetEventLogSubTabsAsync(Nothing)
        End Sub

        Public Overloads Sub GetEventLogSubTabsAsync(ByVal userState As Object)
            If (Me.GetEventLogSubTabsOperationCompleted Is Nothing) Then
                Me.GetEventLogSubTabsOperationCompleted = AddressOf Me.OnGetEventLogSubTabsOperationCompleted
            End If
            ' Each call builds a fresh empty array. No arguments are shared between overlapping
            ' calls.
            Me.InvokeAsync("GetEventLogSubTabs", New Object(-1) {}, Me.GetEventLogSubTabsOperationCompleted, userState)
        End Sub

        Private Sub OnGetEventLogSubTabsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEventLogSubTabsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers of GetEventLogSubTabsCompleted get the DataSet through the typed
                ' arguments, with the same Error and Cancelled checks as elsewhere.
                RaiseEvent GetEventLogSubTabsCompleted(Me, New GetEventLogSubTabsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllEventsFollowups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAllEventsFollowups(ByVal TabID As Integer) As System.Data.DataSet
            ' TabID is an Integer boxed into the array. Zero or negative values are sent as they
            ' are, with no check on the client.
            Dim results() As Object = Me.Invoke("GetAllEventsFollowups", New Object() {TabID})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginGetAllEventsFollowups(ByVal TabID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Both asynchronous styles send the same one-element array as the blocking call.
            Return Me.BeginInvoke("GetAllEventsFollowups", New Object() {TabID}, callback, asyncState)
        End Function

        Public Function EndGetAllEventsFollowups(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element zero the same way as the blocking call, so a wrong result type fails
            ' here, not in BeginGetAllEventsFollowups.
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub GetAllEventsFollowupsAsync(ByVal TabID As Integer)
            Me.GetAllEventsFollowupsAsync(TabID, Nothing)
        End Sub

        Public Overloads Sub GetAllEventsFollowupsAsync(ByVal TabID As Integer, ByVal userState As Object)
            If (Me.GetAllEventsFollowupsOperationCompleted Is Nothing) Then
                Me.GetAllEventsFollowupsOperationCompleted = AddressOf Me.OnGetAllEventsFollowupsOperationCompleted
            End If
            ' If another call is still pending, a distinct userState object is needed so the base
            ' class accepts this one.
            Me.InvokeAsync("GetAllEventsFollowups", New Object() {TabID}, Me.GetAllEventsFollowupsOperationCompleted, userState)
        End Sub

        Private Sub OnGetAllEventsFollowupsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllEventsFollowupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Like the other completion handlers, this runs on the captured context, so UI
                ' controls can be updated directly from the event.
                RaiseEvent GetAllEventsFollowupsCompleted(Me, New GetAllEventsFollowupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSubTabEventsFollowups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSubTabEventsFollowups(ByVal TabID As Integer) As System.Data.DataSet
            ' Takes the same single Integer as GetAllEventsFollowups but names a different web
            ' method, so the service decides what each returns for one TabID.
            Dim results() As Object = Me.Invoke("GetSubTabEventsFollowups", New Object() {TabID})
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Function BeginGetSubTabEventsFollowups(ByVal TabID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only the method name separates this request from BeginGetAllEventsFollowups, so a
            ' wrong string would silently call the other operation.
            Return Me.BeginInvoke("GetSubTabEventsFollowups", New Object() {TabID}, callback, asyncState)
        End Function

        Public Function EndGetSubTabEventsFollowups(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), System.Data.DataSet)
        End Function

        Public Overloads Sub GetSubTabEventsFollowupsAsync(ByVal TabID As Integer)
            Me.GetSubTabEventsFollowupsAsync(TabID, Nothing)
        End Sub

        Public Overloads Sub GetSubTabEventsFollowupsAsync(ByVal TabID As Integer, ByVal userState As Object)
            If (Me.GetSubTabEventsFollowupsOperationCompleted Is Nothing) Then
                Me.GetSubTabEventsFollowupsOperationCompleted = AddressOf Me.OnGetSubTabEventsFollowupsOperationCompleted
            End If
            ' Each operation keeps its own completion field, so this call's completion never
            ' raises another operation's event.
            Me.InvokeAsync("GetSubTabEventsFollowups", New Object() {TabID}, Me.GetSubTabEventsFollowupsOperationCompleted, userState)
        End Sub

        Private Sub OnGetSubTabEventsFollowupsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSubTabEventsFollowupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results pass to the typed arguments without being checked. A wrongly typed
                ' result shows up only when a handler reads it.
                RaiseEvent GetSubTabEventsFollowupsCompleted(Me, New GetSubTabEventsFollowupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveSubtabEventsFollowups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
        Public Sub SaveSubtabEventsFollowups(ByVal TabID As Integer, ByVal ExternalID As String, ByVal Description As String)
            ' This is a Sub, so the array Invoke returns is discarded. A save counts as successful
            ' only because no exception was thrown.
            Me.Invoke("SaveSubtabEventsFollowups", New Object() {TabID, ExternalID, Description})
        End Sub

        Public Function BeginSaveSubtabEventsFollowups(ByVal TabID As Integer, ByVal ExternalID As String, ByVal Description As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' TabID, ExternalID and Description are sent in this order. It must match the method's
            ' parameter order, because the array is read by position.
            Return Me.BeginInvoke("SaveSubtabEventsFollowups", New Object() {TabID, ExternalID, Description}, callback, asyncState)
        End Function

        Public Sub EndSaveSubtabEventsFollowups(ByVal asyncResult As System.IAsyncResult)
            ' Still needed after BeginSaveSubtabEventsFollowups even though nothing comes back. It
            ' is the only point where a failed save is reported and where the call completes.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub SaveSubtabEventsFollowupsAsync(ByVal TabID As Integer, ByVal ExternalID As String, ByVal Description As String)
            Me.SaveSubtabEventsFollowupsAsync(TabID, ExternalID, Description, Nothing)
        End Sub

        Public Overloads Sub SaveSubtabEventsFollowupsAsync(ByVal TabID As Integer, ByVal ExternalID As String, ByVal Description As String, ByVal userState As Object)
            If (Me.SaveSubtabEventsFollowupsOperationCompleted Is Nothing) Then
                Me.SaveSubtabEventsFollowupsOperationCompleted = AddressOf Me.OnSaveSubtabEventsFollowupsOperationCompleted
            End If
            ' No result is expected, but the completion delegate is still registered so callers
            ' learn of errors or cancellation.
            Me.InvokeAsync("SaveSubtabEventsFollowups", New Object() {TabID, ExternalID, Description}, Me.SaveSubtabEventsFollowupsOperationCompleted, userState)
        End Sub

        Private Sub OnSaveSubtabEventsFollowupsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveSubtabEventsFollowupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' There is no result to carry, so the plain AsyncCompletedEventArgs is raised with
                ' only Error, Cancelled and UserState, and InvokeCompletedEventArgs.Results is
                ' ignored.
                RaiseEvent SaveSubtabEventsFollowupsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteSubtabEventsFollowups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), CompressionSoapExtensionAttribute()> _
        Public Sub DeleteSubtabEventsFollowups(ByVal TabID As Integer)
            ' Sends only TabID, and like the save it returns nothing. A failure shows up only as
            ' an exception from Invoke.
            Me.Invoke("DeleteSubtabEventsFollowups", New Object() {TabID})
        End Sub

        Public Function BeginDeleteSubtabEventsFollowups(ByVal TabID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The delete runs in the background. Its failure is seen only when
            ' EndDeleteSubtabEventsFollowups is called with this IAsyncResult.
            Return Me.BeginInvoke("DeleteSubtabEventsFollowups", New Object() {TabID}, callback, asyncState)
        End Function

        Public Sub EndDeleteSubtabEventsFollowups(ByVal asyncResult As System.IAsyncResult)
            ' Returns nothing but rethrows any fault from the delete, so skipping this call hides
            ' failures.
            Me.EndInvoke(asyncResult)
        End Sub

        Public Overloads Sub DeleteSubtabEventsFollowupsAsync(ByVal TabID As Integer)
            ' Forwards with Nothing as user state to the overload that takes one, as the other
            ' one-argument Async methods do.
            Me.DeleteSubtabEventsFollowupsAsync(TabID, Nothing)
        End Sub

    End Class

End Namespace
