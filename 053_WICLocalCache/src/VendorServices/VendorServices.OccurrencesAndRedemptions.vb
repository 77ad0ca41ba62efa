' Exposes remote vendor-service operations over SOAP, most in four forms that all end up in the
' base protocol class: a blocking call through Invoke, a Begin/End pair over BeginInvoke and
' EndInvoke, and an event-based Async method over InvokeAsync. Every form passes its arguments as
' an object array in the order of the blocking method's parameters. The first element of the
' returned array is the operation's result, cast to String or DataSet. On the event-based path,
' each operation shares one completion delegate field, created on first use. That delegate's
' handler repacks the base class's InvokeCompletedEventArgs into the operation's own
' completed-event arguments.
Option Strict On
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
        Public Function EndDeleteOccurence(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the request started by the matching Begin call has finished.
            ' It then returns the response values or throws the exception the request ended with,
            ' for example a SoapException carrying a server fault.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 holds the operation's return value. Under Option Strict the CType is
            ' required; it yields Nothing when the response carried no string and throws
            ' InvalidCastException if the value has another type.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteOccurenceAsync(ByVal pOccurenceId As Integer)
            ' Forwards with Nothing as userState, so the completed event's UserState is Nothing
            ' and cannot tell overlapping delete calls apart.
            Me.DeleteOccurenceAsync(pOccurenceId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteOccurenceAsync(ByVal pOccurenceId As Integer, ByVal userState As Object)
            ' The delegate is created on the first asynchronous call and kept in the field. Later
            ' calls on this proxy instance reuse that one instance instead of allocating a new
            ' delegate each time.
            If (Me.DeleteOccurenceOperationCompleted Is Nothing) Then
                Me.DeleteOccurenceOperationCompleted = AddressOf Me.OnDeleteOccurenceOperationCompleted
            End If
            ' InvokeAsync returns at once. When the request ends, the stored delegate is posted
            ' through the synchronization context that was current at this call, so in a UI
            ' application the completed event fires on the calling UI thread. userState comes back
            ' unchanged as the event's UserState.
            Me.InvokeAsync("DeleteOccurence", New Object() {pOccurenceId}, Me.DeleteOccurenceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs built by the base class and converts them into the
        ''' operation-specific arguments that subscribers of DeleteOccurenceCompleted receive.
        ''' </summary>
        Private Sub OnDeleteOccurenceOperationCompleted(ByVal arg As Object)
            ' DeleteOccurenceCompletedEvent is the hidden backing field of the event and is
            ' Nothing while no handler is attached. The check skips the cast and the allocation
            ' when nobody listens, and the finished request's result is then dropped.
            If (Not (Me.DeleteOccurenceCompletedEvent) Is Nothing) Then
                ' The base class hands this callback its result as Object, so Option Strict forces
                ' this explicit narrowing cast back to InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged. A handler
                ' should look at Error and Cancelled first, because Results carries no usable
                ' value when the call failed or was cancelled.
                RaiseEvent DeleteOccurenceCompleted(Me, New DeleteOccurenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOccurenceAndActivities", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetOccurenceAndActivities(ByVal pOccurenceId As Integer) As String
            ' Invoke serialises the request and blocks the calling thread until the response
            ' arrives or the protocol's Timeout elapses. The Integer is boxed into a one-element
            ' array because the base class takes every argument as Object.
            Dim results() As Object = Me.Invoke("GetOccurenceAndActivities", New Object() {pOccurenceId})
            ' A response whose result element is missing gives Nothing here, not an empty string,
            ' so callers must test for Nothing before using the text.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOccurenceAndActivities(ByVal pOccurenceId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke starts the request without waiting. The callback, if given, runs on
            ' whichever thread completes the request and is not marshalled back to the caller's
            ' context the way the Async events are. asyncState is exposed on the returned
            ' IAsyncResult.
            Return Me.BeginInvoke("GetOccurenceAndActivities", New Object() {pOccurenceId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOccurenceAndActivities(ByVal asyncResult As System.IAsyncResult) As String
            ' If called before the request is done, this blocks until it completes. Call it
            ' exactly once per BeginGetOccurenceAndActivities to collect either the string or the
            ' exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOccurenceAndActivitiesAsync(ByVal pOccurenceId As Integer)
            ' Supplies Nothing as userState, so completions of several such calls can only be told
            ' apart by their results.
            Me.GetOccurenceAndActivitiesAsync(pOccurenceId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOccurenceAndActivitiesAsync(ByVal pOccurenceId As Integer, ByVal userState As Object)
            ' Same lazy setup as the other operations: once set, the field stays set for the life
            ' of this proxy instance.
            If (Me.GetOccurenceAndActivitiesOperationCompleted Is Nothing) Then
                Me.GetOccurenceAndActivitiesOperationCompleted = AddressOf Me.OnGetOccurenceAndActivitiesOperationCompleted
            End If
            ' The single Integer argument goes in slot 0, matching the only parameter of
            ' GetOccurenceAndActivities. The result reaches subscribers only through the
            ' completion callback.
            Me.InvokeAsync("GetOccurenceAndActivities", New Object() {pOccurenceId}, Me.GetOccurenceAndActivitiesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOccurenceAndActivitiesOperationCompleted(ByVal arg As Object)
            ' Handlers attached after the request started still receive the result, because this
            ' test runs only when the response arrives.
            If (Not (Me.GetOccurenceAndActivitiesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOccurenceAndActivitiesCompleted(Me, New GetOccurenceAndActivitiesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetScheduledMonitoringVisits", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetScheduledMonitoringVisits(ByVal pScheduleIds As String, ByVal pVendorIds As String) As String
            ' Both values are strings and are placed in the same order as the parameters. Swapping
            ' pScheduleIds and pVendorIds here would send each value under the other's parameter
            ' name, because array positions are paired with the method's parameters.
            Dim results() As Object = Me.Invoke("GetScheduledMonitoringVisits", New Object() {pScheduleIds, pVendorIds})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetScheduledMonitoringVisits(ByVal pScheduleIds As String, ByVal pVendorIds As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' asyncState is never sent to the service. It only travels with the IAsyncResult so
            ' the callback can recognise which call finished.
            Return Me.BeginInvoke("GetScheduledMonitoringVisits", New Object() {pScheduleIds, pVendorIds}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetScheduledMonitoringVisits(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetScheduledMonitoringVisitsAsync(ByVal pScheduleIds As String, ByVal pVendorIds As String)
            ' Passes Nothing as userState; use the three-argument overload when the completed
            ' event must identify this particular request.
            Me.GetScheduledMonitoringVisitsAsync(pScheduleIds, pVendorIds, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetScheduledMonitoringVisitsAsync(ByVal pScheduleIds As String, ByVal pVendorIds As String, ByVal userState As Object)
            ' The completion delegate is created once on first use, as for every operation on this
            ' proxy.
            If (Me.GetScheduledMonitoringVisitsOperationCompleted Is Nothing) Then
                Me.GetScheduledMonitoringVisitsOperationCompleted = AddressOf Me.OnGetScheduledMonitoringVisitsOperationCompleted
            End If
            ' The same two-element array as the blocking call, in the same order. Completion is
            ' reported through OnGetScheduledMonitoringVisitsOperationCompleted below.
            Me.InvokeAsync("GetScheduledMonitoringVisits", New Object() {pScheduleIds, pVendorIds}, Me.GetScheduledMonitoringVisitsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetScheduledMonitoringVisitsOperationCompleted(ByVal arg As Object)
            ' Without a subscriber to GetScheduledMonitoringVisitsCompleted, the returned string
            ' is discarded and any error goes unseen.
            If (Not (Me.GetScheduledMonitoringVisitsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetScheduledMonitoringVisitsCompleted(Me, New GetScheduledMonitoringVisitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplainceBuyFI", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetComplainceBuyFI(ByVal benefitNumber As Integer) As String
            ' benefitNumber is a value type, so a Nothing argument cannot reach the service;
            ' Nothing passed from VB becomes 0, which is sent as a real value.
            Dim results() As Object = Me.Invoke("GetComplainceBuyFI", New Object() {benefitNumber})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetComplainceBuyFI(ByVal benefitNumber As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Any exception from this request is not thrown here. It surfaces only when
            ' EndGetComplainceBuyFI is called with the returned IAsyncResult.
            Return Me.BeginInvoke("GetComplainceBuyFI", New Object() {benefitNumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetComplainceBuyFI(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetComplainceBuyFIAsync(ByVal benefitNumber As Integer)
            ' Forwards with Nothing as userState to the overload that does the actual work.
            Me.GetComplainceBuyFIAsync(benefitNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetComplainceBuyFIAsync(ByVal benefitNumber As Integer, ByVal userState As Object)
            ' Lazily binds OnGetComplainceBuyFIOperationCompleted, so the delegate is shared by
            ' every later call on this proxy.
            If (Me.GetComplainceBuyFIOperationCompleted Is Nothing) Then
                Me.GetComplainceBuyFIOperationCompleted = AddressOf Me.OnGetComplainceBuyFIOperationCompleted
            End If
            Me.InvokeAsync("GetComplainceBuyFI", New Object() {benefitNumber}, Me.GetComplainceBuyFIOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComplainceBuyFIOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when no handler is attached to
            ' GetComplainceBuyFICompleted.
            If (Not (Me.GetComplainceBuyFICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComplainceBuyFICompleted(Me, New GetComplainceBuyFICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuyFI", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SaveComplianceBuyFI(ByVal complianceBuyFIID As String, ByVal educationalBuy As String)
            ' The operation returns no value, so the object array from Invoke is discarded. The
            ' call still blocks, and a server fault or transport failure is raised here as an
            ' exception.
            Me.Invoke("SaveComplianceBuyFI", New Object() {complianceBuyFIID, educationalBuy})
        End Sub
        
        '''<remarks/>
        Public Function BeginSaveComplianceBuyFI(ByVal complianceBuyFIID As String, ByVal educationalBuy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The returned IAsyncResult must still be passed to EndSaveComplianceBuyFI. On this
            ' path, that is the only place a failed save is reported.
            Return Me.BeginInvoke("SaveComplianceBuyFI", New Object() {complianceBuyFIID, educationalBuy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndSaveComplianceBuyFI(ByVal asyncResult As System.IAsyncResult)
            ' Nothing is read from EndInvoke because there is no result, but the call is still
            ' needed to wait for the request and to rethrow a failure.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveComplianceBuyFIAsync(ByVal complianceBuyFIID As String, ByVal educationalBuy As String)
            ' Forwards both strings with Nothing as userState.
            Me.SaveComplianceBuyFIAsync(complianceBuyFIID, educationalBuy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveComplianceBuyFIAsync(ByVal complianceBuyFIID As String, ByVal educationalBuy As String, ByVal userState As Object)
            If (Me.SaveComplianceBuyFIOperationCompleted Is Nothing) Then
                Me.SaveComplianceBuyFIOperationCompleted = AddressOf Me.OnSaveComplianceBuyFIOperationCompleted
            End If
            ' The two strings keep the parameter order complianceBuyFIID, educationalBuy used by
            ' the blocking and Begin forms.
            Me.InvokeAsync("SaveComplianceBuyFI", New Object() {complianceBuyFIID, educationalBuy}, Me.SaveComplianceBuyFIOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveComplianceBuyFIOperationCompleted(ByVal arg As Object)
            ' Without a handler the outcome of the save, including any error, is silently dropped.
            If (Not (Me.SaveComplianceBuyFICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs are used because the operation has no result.
                ' InvokeCompletedEventArgs.Results is ignored, and only the error, cancellation
                ' flag and user state are passed on.
                RaiseEvent SaveComplianceBuyFICompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/IsServerAvailable", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsServerAvailable(ByVal pServer As String, ByVal pPort As String) As String
            ' pServer and pPort are both strings and are sent as given, in that order. The answer
            ' comes back as a String rather than a Boolean, so callers have to interpret its text.
            Dim results() As Object = Me.Invoke("IsServerAvailable", New Object() {pServer, pPort})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsServerAvailable(ByVal pServer As String, ByVal pPort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same two-argument request without blocking; pair it with
            ' EndIsServerAvailable.
            Return Me.BeginInvoke("IsServerAvailable", New Object() {pServer, pPort}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsServerAvailable(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the matching BeginIsServerAvailable request completes, then throws its
            ' failure or returns its result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsServerAvailableAsync(ByVal pServer As String, ByVal pPort As String)
            Me.IsServerAvailableAsync(pServer, pPort, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsServerAvailableAsync(ByVal pServer As String, ByVal pPort As String, ByVal userState As Object)
            ' Creates the shared completion delegate on the first asynchronous call only.
            If (Me.IsServerAvailableOperationCompleted Is Nothing) Then
                Me.IsServerAvailableOperationCompleted = AddressOf Me.OnIsServerAvailableOperationCompleted
            End If
            ' Arguments travel in the same order as in IsServerAvailable. userState is handed back
            ' untouched in the completed event.
            Me.InvokeAsync("IsServerAvailable", New Object() {pServer, pPort}, Me.IsServerAvailableOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsServerAvailableOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsServerAvailableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments wrap the raw Results array from the base class,
                ' together with error, cancellation and user state.
                RaiseEvent IsServerAvailableCompleted(Me, New IsServerAvailableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRedemptionVendors", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRedemptionVendors() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which means length 0.
            ' This operation takes no parameters, so the request carries none.
            Dim results() As Object = Me.Invoke("GetRedemptionVendors", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRedemptionVendors(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty array still has to be supplied so that the argument list matches the
            ' zero-parameter method.
            Return Me.BeginInvoke("GetRedemptionVendors", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRedemptionVendors(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same element-0 cast as the blocking form; Nothing when the response carried no
            ' string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRedemptionVendorsAsync()
            ' This overload has no other arguments, so it only adds Nothing as userState.
            Me.GetRedemptionVendorsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRedemptionVendorsAsync(ByVal userState As Object)
            ' Ensures OnGetRedemptionVendorsOperationCompleted is bound once and then reused.
            If (Me.GetRedemptionVendorsOperationCompleted Is Nothing) Then
                Me.GetRedemptionVendorsOperationCompleted = AddressOf Me.OnGetRedemptionVendorsOperationCompleted
            End If
            ' An empty argument array plus the stored callback; the result arrives only through
            ' GetRedemptionVendorsCompleted.
            Me.InvokeAsync("GetRedemptionVendors", New Object(-1) {}, Me.GetRedemptionVendorsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRedemptionVendorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRedemptionVendorsCompletedEvent) Is Nothing) Then
                ' Results, error, cancellation and user state are repacked into the
                ' operation-specific event arguments.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRedemptionVendorsCompleted(Me, New GetRedemptionVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRedemptionData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetRedemptionData(ByVal colNamesXMLString As String, ByVal colEnumsXMLString As String, ByVal startDate As Date, ByVal endDate As Date, ByVal vendorID As String, ByVal complianceBuys As PurchaseType, ByVal cardNumber As String, ByVal upcCode As String, ByVal strFoodCategoryCd As String, ByVal strFoodSubCategoryCd As String, ByVal ebtCutOff As Boolean) As String
            ' All eleven values go into the array in the exact order of the method's parameters,
            ' because the base class pairs array positions with parameter names when it writes the
            ' request. complianceBuys is an enum and is serialised by member name. startDate and
            ' endDate are Date values and are written as XML dateTime.
            Dim results() As Object = Me.Invoke("GetRedemptionData", New Object() {colNamesXMLString, colEnumsXMLString, startDate, endDate, vendorID, complianceBuys, cardNumber, upcCode, strFoodCategoryCd, strFoodSubCategoryCd, ebtCutOff})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRedemptionData(ByVal colNamesXMLString As String, ByVal colEnumsXMLString As String, ByVal startDate As Date, ByVal endDate As Date, ByVal vendorID As String, ByVal complianceBuys As PurchaseType, ByVal cardNumber As String, ByVal upcCode As String, ByVal strFoodCategoryCd As String, ByVal strFoodSubCategoryCd As String, ByVal ebtCutOff As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same eleven-element array as the blocking call. callback and asyncState
            ' follow it and stay on the client.
            Return Me.BeginInvoke("GetRedemptionData", New Object() {colNamesXMLString, colEnumsXMLString, startDate, endDate, vendorID, complianceBuys, cardNumber, upcCode, strFoodCategoryCd, strFoodSubCategoryCd, ebtCutOff}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRedemptionData(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns element 0 of the response as a String, or throws whatever ended the request
            ' begun by BeginGetRedemptionData.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRedemptionDataAsync(ByVal colNamesXMLString As String, ByVal colEnumsXMLString As String, ByVal startDate As Date, ByVal endDate As Date, ByVal vendorID As String, ByVal complianceBuys As PurchaseType, ByVal cardNumber As String, ByVal upcCode As String, ByVal strFoodCategoryCd As String, ByVal strFoodSubCategoryCd As String, ByVal ebtCutOff As Boolean)
            ' Forwards each of the eleven arguments in order and adds Nothing as userState. When
            ' parameters change, keep this list in step with the overload below.
            Me.GetRedemptionDataAsync(colNamesXMLString, colEnumsXMLString, startDate, endDate, vendorID, complianceBuys, cardNumber, upcCode, strFoodCategoryCd, strFoodSubCategoryCd, ebtCutOff, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRedemptionDataAsync(ByVal colNamesXMLString As String, ByVal colEnumsXMLString As String, ByVal startDate As Date, ByVal endDate As Date, ByVal vendorID As String, ByVal complianceBuys As PurchaseType, ByVal cardNumber As String, ByVal upcCode As String, ByVal strFoodCategoryCd As String, ByVal strFoodSubCategoryCd As String, ByVal ebtCutOff As Boolean, ByVal userState As Object)
            ' Lazily stores the completion delegate, as for every operation in this class.
            If (Me.GetRedemptionDataOperationCompleted Is Nothing) Then
                Me.GetRedemptionDataOperationCompleted = AddressOf Me.OnGetRedemptionDataOperationCompleted
            End If
            ' The eleven-element array must match the one in GetRedemptionData exactly, since all
            ' three entry points target the same server method.
            Me.InvokeAsync("GetRedemptionData", New Object() {colNamesXMLString, colEnumsXMLString, startDate, endDate, vendorID, complianceBuys, cardNumber, upcCode, strFoodCategoryCd, strFoodSubCategoryCd, ebtCutOff}, Me.GetRedemptionDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRedemptionDataOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRedemptionDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' When no handler is attached this line is never reached, so the result string is
                ' not kept anywhere.
                RaiseEvent GetRedemptionDataCompleted(Me, New GetRedemptionDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/IsRetailItemInUse", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsRetailItemInUse(ByVal retailitemid As Integer) As String
            ' retailitemid fills slot 0. The result is a string, so any yes/no meaning must be
            ' parsed by the caller.
            Dim results() As Object = Me.Invoke("IsRetailItemInUse", New Object() {retailitemid})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsRetailItemInUse(ByVal retailitemid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without waiting. The callback, if any, runs on whichever thread
            ' completes the request.
            Return Me.BeginInvoke("IsRetailItemInUse", New Object() {retailitemid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsRetailItemInUse(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginIsRetailItemInUse. It rethrows a failed
            ' request or returns element 0 as a String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsRetailItemInUseAsync(ByVal retailitemid As Integer)
            Me.IsRetailItemInUseAsync(retailitemid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsRetailItemInUseAsync(ByVal retailitemid As Integer, ByVal userState As Object)
            ' The completion delegate is created on first use and reused afterwards.
            If (Me.IsRetailItemInUseOperationCompleted Is Nothing) Then
                Me.IsRetailItemInUseOperationCompleted = AddressOf Me.OnIsRetailItemInUseOperationCompleted
            End If
            ' One Integer argument in slot 0; userState is echoed back in
            ' IsRetailItemInUseCompleted.
            Me.InvokeAsync("IsRetailItemInUse", New Object() {retailitemid}, Me.IsRetailItemInUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsRetailItemInUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsRetailItemInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged into the typed
                ' arguments.
                RaiseEvent IsRetailItemInUseCompleted(Me, New IsRetailItemInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/IsCorporateParentZonesUse", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsCorporateParentZonesUse(ByVal corporateParentId As Integer) As String
            ' corporateParentId is boxed into a one-element array. The call blocks until the
            ' response or the timeout, and returns the service's string.
            Dim results() As Object = Me.Invoke("IsCorporateParentZonesUse", New Object() {corporateParentId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsCorporateParentZonesUse(ByVal corporateParentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without waiting; pair it with EndIsCorporateParentZonesUse to
            ' obtain the string or the exception.
            Return Me.BeginInvoke("IsCorporateParentZonesUse", New Object() {corporateParentId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsCorporateParentZonesUse(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the request is still running, then unpacks element 0 as for the blocking
            ' form.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsCorporateParentZonesUseAsync(ByVal corporateParentId As Integer)
            Me.IsCorporateParentZonesUseAsync(corporateParentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsCorporateParentZonesUseAsync(ByVal corporateParentId As Integer, ByVal userState As Object)
            If (Me.IsCorporateParentZonesUseOperationCompleted Is Nothing) Then
                Me.IsCorporateParentZonesUseOperationCompleted = AddressOf Me.OnIsCorporateParentZonesUseOperationCompleted
            End If
            ' The argument order matches IsCorporateParentZonesUse. The outcome is delivered
            ' through OnIsCorporateParentZonesUseOperationCompleted.
            Me.InvokeAsync("IsCorporateParentZonesUse", New Object() {corporateParentId}, Me.IsCorporateParentZonesUseOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsCorporateParentZonesUseOperationCompleted(ByVal arg As Object)
            If (Not (Me.IsCorporateParentZonesUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' This runs only when a handler is attached; otherwise the completed request's
                ' data is discarded.
                RaiseEvent IsCorporateParentZonesUseCompleted(Me, New IsCorporateParentZonesUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetBaseFoodCategories", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBaseFoodCategories() As System.Data.DataSet
            ' This is the only operation here whose result is a DataSet rather than a String. The
            ' XML serializer rebuilds the DataSet from the response body.
            Dim results() As Object = Me.Invoke("GetBaseFoodCategories", New Object(-1) {})
            ' CType throws InvalidCastException if element 0 is not a DataSet, and gives Nothing
            ' when the response carried none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBaseFoodCategories(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the empty argument array again, because the method has no parameters.
            Return Me.BeginInvoke("GetBaseFoodCategories", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBaseFoodCategories(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Must receive the IAsyncResult from BeginGetBaseFoodCategories. The DataSet is
            ' available only once this returns.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBaseFoodCategoriesAsync()
            ' Adds Nothing as userState and defers to the overload below.
            Me.GetBaseFoodCategoriesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBaseFoodCategoriesAsync(ByVal userState As Object)
            ' Lazily binds OnGetBaseFoodCategoriesOperationCompleted as the completion callback,
            ' shared by every later call on this proxy.
            If (Me.GetBaseFoodCategoriesOperationCompleted Is Nothing) Then
                Me.GetBaseFoodCategoriesOperationCompleted = AddressOf Me.OnGetBaseFoodCategoriesOperationCompleted
            End If
            ' No arguments are sent. The DataSet reaches subscribers only through the completion
            ' callback stored above.
            Me.InvokeAsync("GetBaseFoodCategories", New Object(-1) {}, Me.GetBaseFoodCategoriesOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
