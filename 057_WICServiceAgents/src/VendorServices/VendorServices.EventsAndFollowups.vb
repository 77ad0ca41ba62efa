' Wraps a SOAP web service's vendor event, follow-up, stamp-reissue and violation-report
' operations as client calls on a SoapHttpClientProtocol subclass. Each operation comes in three
' calling styles, and all of them reach the base class with the same operation name string: a
' blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and a pair of
' event-based Async overloads through InvokeAsync. The event-based style creates a per-operation
' callback delegate on first use. That callback turns the base class's InvokeCompletedEventArgs
' into an operation-specific Completed event. Arguments travel as an Object array in the order of
' the synchronous method's parameters, and element 0 of the returned array is the typed result.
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
        
        ''' <summary>
        ''' Runs when an InvokeAsync call for GetContractPeriodDates finishes. The base class passes
        ''' the completion data as a plain Object, so it is cast back to InvokeCompletedEventArgs
        ''' before being repackaged.
        ''' </summary>
        Private Sub OnGetContractPeriodDatesOperationCompleted(ByVal arg As Object)
            ' GetContractPeriodDatesCompletedEvent is the hidden field Visual Basic creates behind
            ' the event. It is Nothing while no handler is attached, so the cast and the
            ' event-args allocation are skipped when nobody listens.
            If (Not (Me.GetContractPeriodDatesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A handler
                ' therefore receives the same userState object that was given to the Async call
                ' and can match this completion to its request.
                RaiseEvent GetContractPeriodDatesCompleted(Me, New GetContractPeriodDatesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action and the request and response namespaces must match what the service
        ''' expects. Literal use with Wrapped style puts pVendorID inside an element named after the
        ''' operation. BeginInvoke and InvokeAsync look this method up by its name string as well,
        ''' so these attributes, including the compression one, govern every calling style of the
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/NeedToBeReissuedVendorStamps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function NeedToBeReissuedVendorStamps(ByVal pVendorID As String) As System.Data.DataSet
            ' The string passed to Invoke must equal this method's name, because the base class
            ' finds the method's SOAP metadata by that name; renaming one without the other fails
            ' at run time. Invoke blocks until the response arrives and throws a SoapException
            ' when the server returns a fault.
            Dim results() As Object = Me.Invoke("NeedToBeReissuedVendorStamps", New Object() {pVendorID})
            ' Element 0 of the results array holds the return value. CType throws
            ' InvalidCastException if the deserialized value is not a DataSet, and a Nothing value
            ' comes back as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback fires on completion, and
        ''' asyncState comes back through the returned IAsyncResult.
        ''' </summary>
        Public Function BeginNeedToBeReissuedVendorStamps(ByVal pVendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("NeedToBeReissuedVendorStamps", New Object() {pVendorID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must be given the IAsyncResult from BeginNeedToBeReissuedVendorStamps. It waits if the
        ''' call is still running and rethrows any failure that happened while the call ran.
        ''' </summary>
        Public Function EndNeedToBeReissuedVendorStamps(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub NeedToBeReissuedVendorStampsAsync(ByVal pVendorID As String)
            ' With Nothing as the user state, completions of overlapping calls cannot be told
            ' apart in the event handler.
            Me.NeedToBeReissuedVendorStampsAsync(pVendorID, Nothing)
        End Sub
        
        Public Overloads Sub NeedToBeReissuedVendorStampsAsync(ByVal pVendorID As String, ByVal userState As Object)
            ' The callback delegate is created on the first Async call and then reused for every
            ' later call on this instance.
            If (Me.NeedToBeReissuedVendorStampsOperationCompleted Is Nothing) Then
                Me.NeedToBeReissuedVendorStampsOperationCompleted = AddressOf Me.OnNeedToBeReissuedVendorStampsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the response or an error arrives, the stored
            ' delegate runs OnNeedToBeReissuedVendorStampsOperationCompleted through the
            ' synchronization context captured when the call started, so on a UI thread the
            ' handler runs back on that thread.
            Me.InvokeAsync("NeedToBeReissuedVendorStamps", New Object() {pVendorID}, Me.NeedToBeReissuedVendorStampsOperationCompleted, userState)
        End Sub
        
        Private Sub OnNeedToBeReissuedVendorStampsOperationCompleted(ByVal arg As Object)
            ' As in the other completion handlers, nothing is raised unless a handler is attached
            ' to NeedToBeReissuedVendorStampsCompleted.
            If (Not (Me.NeedToBeReissuedVendorStampsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent NeedToBeReissuedVendorStampsCompleted(Me, New NeedToBeReissuedVendorStampsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Five values are sent in this order: the vendor ID, the two filter strings, then the date
        ''' range. Dates are serialized as XML dateTime values, and nothing here requires pStartDate
        ''' to come before pEndDate.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEventsandActivities", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetEventsandActivities(ByVal pVendorID As String, ByVal pEvents As String, ByVal pActivities As String, ByVal pStartDate As Date, ByVal pEndDate As Date) As System.Data.DataSet
            ' The array order must follow this method's parameter order, because the base class
            ' pairs each element with the parameter at the same position. Swapping pStartDate and
            ' pEndDate in the array would send the range reversed without raising any error.
            Dim results() As Object = Me.Invoke("GetEventsandActivities", New Object() {pVendorID, pEvents, pActivities, pStartDate, pEndDate})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetEventsandActivities(ByVal pVendorID As String, ByVal pEvents As String, ByVal pActivities As String, ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Repeats the same five-value array, so the request body is identical to the blocking
            ' call's.
            Return Me.BeginInvoke("GetEventsandActivities", New Object() {pVendorID, pEvents, pActivities, pStartDate, pEndDate}, callback, asyncState)
        End Function
        
        Public Function EndGetEventsandActivities(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault raised while the Begin call ran is rethrown by EndInvoke before this cast
            ' is reached.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetEventsandActivitiesAsync(ByVal pVendorID As String, ByVal pEvents As String, ByVal pActivities As String, ByVal pStartDate As Date, ByVal pEndDate As Date)
            Me.GetEventsandActivitiesAsync(pVendorID, pEvents, pActivities, pStartDate, pEndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetEventsandActivitiesAsync(ByVal pVendorID As String, ByVal pEvents As String, ByVal pActivities As String, ByVal pStartDate As Date, ByVal pEndDate As Date, ByVal userState As Object)
            ' One delegate is shared across calls, so several GetEventsandActivitiesAsync requests
            ' can run at once on one instance; only userState distinguishes their completions.
            If (Me.GetEventsandActivitiesOperationCompleted Is Nothing) Then
                Me.GetEventsandActivitiesOperationCompleted = AddressOf Me.OnGetEventsandActivitiesOperationCompleted
            End If
            ' Calling the base class's CancelAsync with the same userState makes the completion
            ' arrive with Cancelled set to True instead of a result.
            Me.InvokeAsync("GetEventsandActivities", New Object() {pVendorID, pEvents, pActivities, pStartDate, pEndDate}, Me.GetEventsandActivitiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEventsandActivitiesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEventsandActivitiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args receive the whole Results array, so a handler reads the
                ' DataSet from them rather than from the base class.
                RaiseEvent GetEventsandActivitiesCompleted(Me, New GetEventsandActivitiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here the compression attribute is listed first inside a single attribute block; the
        ''' order of the attributes does not change how the call is made.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEventByFollowUpActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEventByFollowUpActivity(ByVal FollowupActivityID As String) As String
            ' Sends the follow-up activity ID and returns the service's single string reply. A
            ' server fault surfaces as a SoapException, not as a Nothing result.
            Dim results() As Object = Me.Invoke("GetEventByFollowUpActivity", New Object() {FollowupActivityID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetEventByFollowUpActivity(ByVal FollowupActivityID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEventByFollowUpActivity", New Object() {FollowupActivityID}, callback, asyncState)
        End Function
        
        Public Function EndGetEventByFollowUpActivity(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 to String, matching the blocking call, so both calling styles return
            ' the same value for the same reply.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetEventByFollowUpActivityAsync(ByVal FollowupActivityID As String)
            Me.GetEventByFollowUpActivityAsync(FollowupActivityID, Nothing)
        End Sub
        
        Public Overloads Sub GetEventByFollowUpActivityAsync(ByVal FollowupActivityID As String, ByVal userState As Object)
            If (Me.GetEventByFollowUpActivityOperationCompleted Is Nothing) Then
                Me.GetEventByFollowUpActivityOperationCompleted = AddressOf Me.OnGetEventByFollowUpActivityOperationCompleted
            End If
            ' The delegate stored above is passed on every call, and the result is delivered only
            ' through GetEventByFollowUpActivityCompleted.
            Me.InvokeAsync("GetEventByFollowUpActivity", New Object() {FollowupActivityID}, Me.GetEventByFollowUpActivityOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEventByFollowUpActivityOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEventByFollowUpActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This completion carries invokeArgs.Results, unlike the save and delete
                ' completions further down, so a handler can read the returned string.
                RaiseEvent GetEventByFollowUpActivityCompleted(Me, New GetEventByFollowUpActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes no arguments, so the request body holds only the wrapper element for the
        ''' operation.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEventLogSubTabs", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEventLogSubTabs() As System.Data.DataSet
            ' New Object(-1) {} declares an array whose upper bound is -1, which means it has zero
            ' elements, matching a method with no parameters.
            Dim results() As Object = Me.Invoke("GetEventLogSubTabs", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetEventLogSubTabs(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty argument array is used here, so the Begin request is identical to the
            ' blocking one.
            Return Me.BeginInvoke("GetEventLogSubTabs", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetEventLogSubTabs(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetEventLogSubTabsAsync()
            ' Convenience overload that forwards Nothing as the user state.
            Me.GetEventLogSubTabsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetEventLogSubTabsAsync(ByVal userState As Object)
            If (Me.GetEventLogSubTabsOperationCompleted Is Nothing) Then
                Me.GetEventLogSubTabsOperationCompleted = AddressOf Me.OnGetEventLogSubTabsOperationCompleted
            End If
            ' Neither Async overload takes operation arguments; an empty array is still passed to
            ' match the zero-parameter method.
            Me.InvokeAsync("GetEventLogSubTabs", New Object(-1) {}, Me.GetEventLogSubTabsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEventLogSubTabsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEventLogSubTabsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEventLogSubTabsCompleted(Me, New GetEventLogSubTabsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' TabID is an Integer boxed into the Object array. Every Integer value, including zero and
        ''' negatives, is sent as is, with no local validation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAllEventsFollowups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetAllEventsFollowups(ByVal TabID As Integer) As System.Data.DataSet
            ' Returns the DataSet from element 0. The blocking call, EndGetAllEventsFollowups and
            ' the completion event all read this same element.
            Dim results() As Object = Me.Invoke("GetAllEventsFollowups", New Object() {TabID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetAllEventsFollowups(ByVal TabID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAllEventsFollowups", New Object() {TabID}, callback, asyncState)
        End Function
        
        Public Function EndGetAllEventsFollowups(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetAllEventsFollowupsAsync(ByVal TabID As Integer)
            Me.GetAllEventsFollowupsAsync(TabID, Nothing)
        End Sub
        
        Public Overloads Sub GetAllEventsFollowupsAsync(ByVal TabID As Integer, ByVal userState As Object)
            If (Me.GetAllEventsFollowupsOperationCompleted Is Nothing) Then
                Me.GetAllEventsFollowupsOperationCompleted = AddressOf Me.OnGetAllEventsFollowupsOperationCompleted
            End If
            ' The completion for this request goes through
            ' OnGetAllEventsFollowupsOperationCompleted, which is created once for the instance.
            Me.InvokeAsync("GetAllEventsFollowups", New Object() {TabID}, Me.GetAllEventsFollowupsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAllEventsFollowupsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAllEventsFollowupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAllEventsFollowupsCompleted(Me, New GetAllEventsFollowupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same single TabID argument as GetAllEventsFollowups but names a different
        ''' server operation, so each returns whatever the server builds for that operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSubTabEventsFollowups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetSubTabEventsFollowups(ByVal TabID As Integer) As System.Data.DataSet
            ' The operation name string here differs from GetAllEventsFollowups only in its text;
            ' a typo in it would look up a method that does not exist on this class and fail at
            ' run time.
            Dim results() As Object = Me.Invoke("GetSubTabEventsFollowups", New Object() {TabID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetSubTabEventsFollowups(ByVal TabID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSubTabEventsFollowups", New Object() {TabID}, callback, asyncState)
        End Function
        
        Public Function EndGetSubTabEventsFollowups(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetSubTabEventsFollowupsAsync(ByVal TabID As Integer)
            Me.GetSubTabEventsFollowupsAsync(TabID, Nothing)
        End Sub
        
        Public Overloads Sub GetSubTabEventsFollowupsAsync(ByVal TabID As Integer, ByVal userState As Object)
            If (Me.GetSubTabEventsFollowupsOperationCompleted Is Nothing) Then
                Me.GetSubTabEventsFollowupsOperationCompleted = AddressOf Me.OnGetSubTabEventsFollowupsOperationCompleted
            End If
            ' Like the other Async calls, this returns before the server answers. Reading results
            ' has to wait for GetSubTabEventsFollowupsCompleted.
            Me.InvokeAsync("GetSubTabEventsFollowups", New Object() {TabID}, Me.GetSubTabEventsFollowupsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSubTabEventsFollowupsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetSubTabEventsFollowupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSubTabEventsFollowupsCompleted(Me, New GetSubTabEventsFollowupsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Has no return value, so success is shown only by the absence of an exception or of an
        ''' Error in the completion event.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveSubtabEventsFollowups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Sub SaveSubtabEventsFollowups(ByVal TabID As Integer, ByVal ExternalID As String, ByVal Description As String)
            ' The three values go in signature order: TabID, ExternalID, Description. Invoke's
            ' results array is discarded because the operation returns nothing.
            Me.Invoke("SaveSubtabEventsFollowups", New Object() {TabID, ExternalID, Description})
        End Sub
        
        Public Function BeginSaveSubtabEventsFollowups(ByVal TabID As Integer, ByVal ExternalID As String, ByVal Description As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveSubtabEventsFollowups", New Object() {TabID, ExternalID, Description}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke is still required even though nothing is returned: it completes the call and
        ''' rethrows any error from the request.
        ''' </summary>
        Public Sub EndSaveSubtabEventsFollowups(ByVal asyncResult As System.IAsyncResult)
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub SaveSubtabEventsFollowupsAsync(ByVal TabID As Integer, ByVal ExternalID As String, ByVal Description As String)
            Me.SaveSubtabEventsFollowupsAsync(TabID, ExternalID, Description, Nothing)
        End Sub
        
        Public Overloads Sub SaveSubtabEventsFollowupsAsync(ByVal TabID As Integer, ByVal ExternalID As String, ByVal Description As String, ByVal userState As Object)
            If (Me.SaveSubtabEventsFollowupsOperationCompleted Is Nothing) Then
                Me.SaveSubtabEventsFollowupsOperationCompleted = AddressOf Me.OnSaveSubtabEventsFollowupsOperationCompleted
            End If
            ' The delegate field is filled before InvokeAsync, so even the first call has a
            ' completion callback to run.
            Me.InvokeAsync("SaveSubtabEventsFollowups", New Object() {TabID, ExternalID, Description}, Me.SaveSubtabEventsFollowupsOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveSubtabEventsFollowupsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveSubtabEventsFollowupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is used because there is no result to carry, and
                ' invokeArgs.Results is dropped. Handlers should check Error before assuming the
                ' save took effect.
                RaiseEvent SaveSubtabEventsFollowupsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteSubtabEventsFollowups", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteSubtabEventsFollowups(ByVal TabID As Integer)
            ' Sends only the TabID. The call returns nothing, so a successful delete is indicated
            ' only by the absence of an exception.
            Me.Invoke("DeleteSubtabEventsFollowups", New Object() {TabID})
        End Sub
        
        Public Function BeginDeleteSubtabEventsFollowups(ByVal TabID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteSubtabEventsFollowups", New Object() {TabID}, callback, asyncState)
        End Function
        
        Public Sub EndDeleteSubtabEventsFollowups(ByVal asyncResult As System.IAsyncResult)
            ' Ends the call and surfaces any failure. Skipping this call would leave errors from
            ' BeginDeleteSubtabEventsFollowups unobserved.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeleteSubtabEventsFollowupsAsync(ByVal TabID As Integer)
            Me.DeleteSubtabEventsFollowupsAsync(TabID, Nothing)
        End Sub
        
        Public Overloads Sub DeleteSubtabEventsFollowupsAsync(ByVal TabID As Integer, ByVal userState As Object)
            If (Me.DeleteSubtabEventsFollowupsOperationCompleted Is Nothing) Then
                Me.DeleteSubtabEventsFollowupsOperationCompleted = AddressOf Me.OnDeleteSubtabEventsFollowupsOperationCompleted
            End If
            Me.InvokeAsync("DeleteSubtabEventsFollowups", New Object() {TabID}, Me.DeleteSubtabEventsFollowupsOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteSubtabEventsFollowupsOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteSubtabEventsFollowupsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' As with the save operation, only Error, Cancelled and UserState reach the
                ' handler; there is no result to forward.
                RaiseEvent DeleteSubtabEventsFollowupsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends the follow-up's ID together with its new and old parent. Each parent ID is
        ''' followed by a flag telling whether that parent is an event, and the values must stay in
        ''' the same order as the method's parameters.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/MoveFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function MoveFollowup(ByVal ChildFollowupID As Integer, ByVal NewParentID As Integer, ByVal NewParentIsAnEvent As Boolean, ByVal OldParentID As Integer, ByVal OldParentIsAnEvent As Boolean) As String
            ' For example, MoveFollowup(7, 3, True, 5, False) sends the array {7, 3, True, 5,
            ' False}. The Boolean values are serialized as XML booleans, and the server's string
            ' reply is returned as is.
            Dim results() As Object = Me.Invoke("MoveFollowup", New Object() {ChildFollowupID, NewParentID, NewParentIsAnEvent, OldParentID, OldParentIsAnEvent})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginMoveFollowup(ByVal ChildFollowupID As Integer, ByVal NewParentID As Integer, ByVal NewParentIsAnEvent As Boolean, ByVal OldParentID As Integer, ByVal OldParentIsAnEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same five-element array as the blocking call. Changing the order in only
            ' one of the calling styles would make them send different requests.
            Return Me.BeginInvoke("MoveFollowup", New Object() {ChildFollowupID, NewParentID, NewParentIsAnEvent, OldParentID, OldParentIsAnEvent}, callback, asyncState)
        End Function
        
        Public Function EndMoveFollowup(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub MoveFollowupAsync(ByVal ChildFollowupID As Integer, ByVal NewParentID As Integer, ByVal NewParentIsAnEvent As Boolean, ByVal OldParentID As Integer, ByVal OldParentIsAnEvent As Boolean)
            Me.MoveFollowupAsync(ChildFollowupID, NewParentID, NewParentIsAnEvent, OldParentID, OldParentIsAnEvent, Nothing)
        End Sub
        
        Public Overloads Sub MoveFollowupAsync(ByVal ChildFollowupID As Integer, ByVal NewParentID As Integer, ByVal NewParentIsAnEvent As Boolean, ByVal OldParentID As Integer, ByVal OldParentIsAnEvent As Boolean, ByVal userState As Object)
            If (Me.MoveFollowupOperationCompleted Is Nothing) Then
                Me.MoveFollowupOperationCompleted = AddressOf Me.OnMoveFollowupOperationCompleted
            End If
            ' The five values and userState travel with the request. The handler receives the
            ' string reply through MoveFollowupCompletedEventArgs.
            Me.InvokeAsync("MoveFollowup", New Object() {ChildFollowupID, NewParentID, NewParentIsAnEvent, OldParentID, OldParentIsAnEvent}, Me.MoveFollowupOperationCompleted, userState)
        End Sub
        
        Private Sub OnMoveFollowupOperationCompleted(ByVal arg As Object)
            If (Not (Me.MoveFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the full Results array, so the string reply is available to handlers along
                ' with the error and cancellation state.
                RaiseEvent MoveFollowupCompleted(Me, New MoveFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a date range plus a status, a criterion and its items, all of the last three as
        ''' strings. Unlike the DataSet operations above, the reply is a single String.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorViolationReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorViolationReportData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Status As String, ByVal Criterion As String, ByVal CriterionItems As String) As String
            ' The arguments go in signature order: StartDate, EndDate, Status, Criterion,
            ' CriterionItems. No check here requires StartDate to precede EndDate.
            Dim results() As Object = Me.Invoke("GetVendorViolationReportData", New Object() {StartDate, EndDate, Status, Criterion, CriterionItems})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetVendorViolationReportData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Status As String, ByVal Criterion As String, ByVal CriterionItems As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorViolationReportData", New Object() {StartDate, EndDate, Status, Criterion, CriterionItems}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorViolationReportData(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is cast to String here as in the blocking call. A non-string reply throws
            ' InvalidCastException at this point rather than inside BeginInvoke.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorViolationReportDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Status As String, ByVal Criterion As String, ByVal CriterionItems As String)
            Me.GetVendorViolationReportDataAsync(StartDate, EndDate, Status, Criterion, CriterionItems, Nothing)
        End Sub
        
        Public Overloads Sub GetVendorViolationReportDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal Status As String, ByVal Criterion As String, ByVal CriterionItems As String, ByVal userState As Object)
            If (Me.GetVendorViolationReportDataOperationCompleted Is Nothing) Then
                Me.GetVendorViolationReportDataOperationCompleted = AddressOf Me.OnGetVendorViolationReportDataOperationCompleted
            End If
            ' The stored delegate routes completion to
            ' OnGetVendorViolationReportDataOperationCompleted, and userState is returned
            ' unchanged with the result.
            Me.InvokeAsync("GetVendorViolationReportData", New Object() {StartDate, EndDate, Status, Criterion, CriterionItems}, Me.GetVendorViolationReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorViolationReportDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorViolationReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards Results along with the error, cancellation flag and user state, so the
                ' report string reaches the GetVendorViolationReportDataCompleted handler.
                RaiseEvent GetVendorViolationReportDataCompleted(Me, New GetVendorViolationReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
