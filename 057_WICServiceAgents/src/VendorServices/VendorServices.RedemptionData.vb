' Sends SOAP requests for vendor, redemption, food-category, distribution-item and logo
' operations. Each call passes an operation name and an object array of arguments to the
' SoapHttpClientProtocol base class. Most operations come in three forms: a blocking call through
' Invoke, a Begin/End pair built around an IAsyncResult, and an event-based form that calls
' InvokeAsync with a completion delegate. That delegate is created on first use and cached in a
' field, so every later call of the same operation shares it. When a request finishes, the private
' On...OperationCompleted method unpacks the InvokeCompletedEventArgs and raises the matching
' Completed event. The SOAP mapping is read from the attributes on each operation's synchronous
' method, so all three forms must list arguments in that method's parameter order.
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
        Public Overloads Sub GetScheduledMonitoringVisitsAsync(ByVal pScheduleIds As String, ByVal pVendorIds As String, ByVal userState As Object)
            ' The delegate is built once per proxy instance and then reused, so every call started
            ' through this overload reports back through the same handler below.
            If (Me.GetScheduledMonitoringVisitsOperationCompleted Is Nothing) Then
                Me.GetScheduledMonitoringVisitsOperationCompleted = AddressOf Me.OnGetScheduledMonitoringVisitsOperationCompleted
            End If
            ' Arguments are sent in the order pScheduleIds, then pVendorIds. InvokeAsync returns
            ' at once and later runs the cached delegate. userState comes back unchanged in the
            ' completed args and can also be given to CancelAsync to cancel this call.
            Me.InvokeAsync("GetScheduledMonitoringVisits", New Object() {pScheduleIds, pVendorIds}, Me.GetScheduledMonitoringVisitsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous request ends and turns the base class's generic completion
        ''' data into the typed event for this operation.
        ''' </summary>
        Private Sub OnGetScheduledMonitoringVisitsOperationCompleted(ByVal arg As Object)
            ' The hidden event field stays Nothing until a handler is attached. Without a handler,
            ' the cast and the args allocation are skipped and the outcome of the call is dropped.
            If (Not (Me.GetScheduledMonitoringVisitsCompletedEvent) Is Nothing) Then
                ' The base class passes an InvokeCompletedEventArgs to this callback, which is
                ' what makes this cast hold.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results holds the same object array that Invoke would return. Error carries any
                ' fault or transport exception instead of throwing it here, so a handler must
                ' check Error and Cancelled itself.
                RaiseEvent GetScheduledMonitoringVisitsCompleted(Me, New GetScheduledMonitoringVisitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplainceBuyFI", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComplainceBuyFI(ByVal benefitNumber As Integer) As String
            ' Invoke serializes benefitNumber inside a wrapped request element named after the
            ' operation. It blocks until the response arrives and throws on a SOAP fault or a
            ' transport error. The single return value sits at index 0.
            Dim results() As Object = Me.Invoke("GetComplainceBuyFI", New Object() {benefitNumber})
            ' With Option Strict Off, CType of a Nothing element yields Nothing. A missing string
            ' result therefore comes back as Nothing rather than raising an error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetComplainceBuyFI(ByVal benefitNumber As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. callback, if given, runs when the response
            ' is ready, and the returned IAsyncResult must later be handed to
            ' EndGetComplainceBuyFI.
            Return Me.BeginInvoke("GetComplainceBuyFI", New Object() {benefitNumber}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetComplainceBuyFI(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any error it hit, so
            ' failures from the Begin form surface here and not in Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetComplainceBuyFIAsync(ByVal benefitNumber As Integer)
            ' Passing Nothing as userState makes this the simple entry point; the overload below
            ' does the actual work.
            Me.GetComplainceBuyFIAsync(benefitNumber, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetComplainceBuyFIAsync(ByVal benefitNumber As Integer, ByVal userState As Object)
            ' The delegate field is filled lazily, so the handler reference is created only on the
            ' first asynchronous call of this operation.
            If (Me.GetComplainceBuyFIOperationCompleted Is Nothing) Then
                Me.GetComplainceBuyFIOperationCompleted = AddressOf Me.OnGetComplainceBuyFIOperationCompleted
            End If
            ' The one-element array must match the single parameter of GetComplainceBuyFI, because
            ' the base class maps arguments by position.
            Me.InvokeAsync("GetComplainceBuyFI", New Object() {benefitNumber}, Me.GetComplainceBuyFIOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComplainceBuyFIOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completion is dropped without building any event args.
            If (Not (Me.GetComplainceBuyFICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw results array along with the error, the cancel
                ' flag and the caller's userState.
                RaiseEvent GetComplainceBuyFICompleted(Me, New GetComplainceBuyFICompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuyFI", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SaveComplianceBuyFI(ByVal complianceBuyFIID As String, ByVal educationalBuy As String)
            ' The operation returns nothing, so the array from Invoke is discarded. Only an
            ' exception signals a failure.
            Me.Invoke("SaveComplianceBuyFI", New Object() {complianceBuyFIID, educationalBuy})
        End Sub
        
        '''<remarks/>
        Public Function BeginSaveComplianceBuyFI(ByVal complianceBuyFIID As String, ByVal educationalBuy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' complianceBuyFIID and educationalBuy are sent in this order, matching the parameters
            ' of SaveComplianceBuyFI.
            Return Me.BeginInvoke("SaveComplianceBuyFI", New Object() {complianceBuyFIID, educationalBuy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndSaveComplianceBuyFI(ByVal asyncResult As System.IAsyncResult)
            ' Nothing is returned, but EndInvoke still has to be called to learn whether the
            ' request failed.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveComplianceBuyFIAsync(ByVal complianceBuyFIID As String, ByVal educationalBuy As String)
            ' Forwards with a Nothing userState to the full overload.
            Me.SaveComplianceBuyFIAsync(complianceBuyFIID, educationalBuy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveComplianceBuyFIAsync(ByVal complianceBuyFIID As String, ByVal educationalBuy As String, ByVal userState As Object)
            ' The completion delegate is created once and kept for later save calls.
            If (Me.SaveComplianceBuyFIOperationCompleted Is Nothing) Then
                Me.SaveComplianceBuyFIOperationCompleted = AddressOf Me.OnSaveComplianceBuyFIOperationCompleted
            End If
            ' The same two-value array as the synchronous form, with the cached delegate and
            ' userState added.
            Me.InvokeAsync("SaveComplianceBuyFI", New Object() {complianceBuyFIID, educationalBuy}, Me.SaveComplianceBuyFIOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reports the end of a save, which carries no result value.
        ''' </summary>
        Private Sub OnSaveComplianceBuyFIOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when nobody is listening.
            If (Not (Me.SaveComplianceBuyFICompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Plain AsyncCompletedEventArgs is enough because there is no result to carry.
                ' Handlers can tell success only from Error being Nothing and Cancelled being
                ' False.
                RaiseEvent SaveComplianceBuyFICompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/IsServerAvailable", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsServerAvailable(ByVal pServer As String, ByVal pPort As String) As String
            ' pServer and pPort are sent as strings. The reply is whatever string the service
            ' returns, and this proxy does not interpret it.
            Dim results() As Object = Me.Invoke("IsServerAvailable", New Object() {pServer, pPort})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsServerAvailable(ByVal pServer As String, ByVal pPort As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the availability check. The IAsyncResult must be passed to
            ' EndIsServerAvailable.
            Return Me.BeginInvoke("IsServerAvailable", New Object() {pServer, pPort}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsServerAvailable(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the request and otherwise returns the string at index 0, or
            ' Nothing if none came back.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsServerAvailableAsync(ByVal pServer As String, ByVal pPort As String)
            ' Forwards with a Nothing userState to the full overload.
            Me.IsServerAvailableAsync(pServer, pPort, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsServerAvailableAsync(ByVal pServer As String, ByVal pPort As String, ByVal userState As Object)
            ' The completion delegate is created lazily on the first asynchronous availability
            ' check.
            If (Me.IsServerAvailableOperationCompleted Is Nothing) Then
                Me.IsServerAvailableOperationCompleted = AddressOf Me.OnIsServerAvailableOperationCompleted
            End If
            ' Server and port go in the same order as in the synchronous method.
            Me.InvokeAsync("IsServerAvailable", New Object() {pServer, pPort}, Me.IsServerAvailableOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion into the IsServerAvailableCompleted event.
        ''' </summary>
        Private Sub OnIsServerAvailableOperationCompleted(ByVal arg As Object)
            ' Nothing is raised without a handler.
            If (Not (Me.IsServerAvailableCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the results array, so a handler reads the returned string
                ' from them.
                RaiseEvent IsServerAvailableCompleted(Me, New IsServerAvailableCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRedemptionVendors", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetRedemptionVendors() As String
            ' New Object(-1) {} is an empty array (upper bound -1). It tells Invoke the operation
            ' takes no parameters, so the request element is empty.
            Dim results() As Object = Me.Invoke("GetRedemptionVendors", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRedemptionVendors(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the parameterless request without blocking, using the same empty argument
            ' array.
            Return Me.BeginInvoke("GetRedemptionVendors", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRedemptionVendors(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and returns the string result, rethrowing any error from the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRedemptionVendorsAsync()
            ' Forwards with a Nothing userState to the full overload.
            Me.GetRedemptionVendorsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRedemptionVendorsAsync(ByVal userState As Object)
            ' The completion delegate is built once and reused.
            If (Me.GetRedemptionVendorsOperationCompleted Is Nothing) Then
                Me.GetRedemptionVendorsOperationCompleted = AddressOf Me.OnGetRedemptionVendorsOperationCompleted
            End If
            ' Still sends the empty argument array, since the operation has no inputs.
            Me.InvokeAsync("GetRedemptionVendors", New Object(-1) {}, Me.GetRedemptionVendorsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the finished request into the GetRedemptionVendorsCompleted event.
        ''' </summary>
        Private Sub OnGetRedemptionVendorsOperationCompleted(ByVal arg As Object)
            ' Does nothing when no handler is attached.
            If (Not (Me.GetRedemptionVendorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result stays inside the results array held by the typed args.
                RaiseEvent GetRedemptionVendorsCompleted(Me, New GetRedemptionVendorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRedemptionData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRedemptionData(ByVal colNamesXMLString As String, ByVal colEnumsXMLString As String, ByVal startDate As Date, ByVal endDate As Date, ByVal vendorID As String, ByVal complianceBuys As PurchaseType, ByVal cardNumber As String, ByVal upcCode As String, ByVal strFoodCategoryCd As String, ByVal strFoodSubCategoryCd As String, ByVal participationMonth As String, ByVal ebtCutOff As Boolean) As String
            ' The twelve values must stay in exactly this order, matching the parameters of
            ' GetRedemptionData. startDate and endDate are written as XML dateTime values,
            ' complianceBuys as the name of its PurchaseType member, and ebtCutOff as an XML
            ' boolean.
            Dim results() As Object = Me.Invoke("GetRedemptionData", New Object() {colNamesXMLString, colEnumsXMLString, startDate, endDate, vendorID, complianceBuys, cardNumber, upcCode, strFoodCategoryCd, strFoodSubCategoryCd, participationMonth, ebtCutOff})
            ' The reply is a single string. It is returned as sent, or Nothing if absent.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRedemptionData(ByVal colNamesXMLString As String, ByVal colEnumsXMLString As String, ByVal startDate As Date, ByVal endDate As Date, ByVal vendorID As String, ByVal complianceBuys As PurchaseType, ByVal cardNumber As String, ByVal upcCode As String, ByVal strFoodCategoryCd As String, ByVal strFoodSubCategoryCd As String, ByVal participationMonth As String, ByVal ebtCutOff As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same twelve-value array as the synchronous call, followed by callback and
            ' asyncState. Any reordering here would silently shift values into the wrong request
            ' elements.
            Return Me.BeginInvoke("GetRedemptionData", New Object() {colNamesXMLString, colEnumsXMLString, startDate, endDate, vendorID, complianceBuys, cardNumber, upcCode, strFoodCategoryCd, strFoodSubCategoryCd, participationMonth, ebtCutOff}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRedemptionData(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string result and rethrows errors raised while the request ran.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRedemptionDataAsync(ByVal colNamesXMLString As String, ByVal colEnumsXMLString As String, ByVal startDate As Date, ByVal endDate As Date, ByVal vendorID As String, ByVal complianceBuys As PurchaseType, ByVal cardNumber As String, ByVal upcCode As String, ByVal strFoodCategoryCd As String, ByVal strFoodSubCategoryCd As String, ByVal participationMonth As String, ByVal ebtCutOff As Boolean)
            ' Forwards all twelve values unchanged, with a Nothing userState.
            Me.GetRedemptionDataAsync(colNamesXMLString, colEnumsXMLString, startDate, endDate, vendorID, complianceBuys, cardNumber, upcCode, strFoodCategoryCd, strFoodSubCategoryCd, participationMonth, ebtCutOff, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRedemptionDataAsync(ByVal colNamesXMLString As String, ByVal colEnumsXMLString As String, ByVal startDate As Date, ByVal endDate As Date, ByVal vendorID As String, ByVal complianceBuys As PurchaseType, ByVal cardNumber As String, ByVal upcCode As String, ByVal strFoodCategoryCd As String, ByVal strFoodSubCategoryCd As String, ByVal participationMonth As String, ByVal ebtCutOff As Boolean, ByVal userState As Object)
            ' The completion delegate is created lazily and shared by all asynchronous redemption
            ' queries.
            If (Me.GetRedemptionDataOperationCompleted Is Nothing) Then
                Me.GetRedemptionDataOperationCompleted = AddressOf Me.OnGetRedemptionDataOperationCompleted
            End If
            ' The argument array must mirror the synchronous form element for element.
            Me.InvokeAsync("GetRedemptionData", New Object() {colNamesXMLString, colEnumsXMLString, startDate, endDate, vendorID, complianceBuys, cardNumber, upcCode, strFoodCategoryCd, strFoodSubCategoryCd, participationMonth, ebtCutOff}, Me.GetRedemptionDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetRedemptionDataCompleted once the request ends.
        ''' </summary>
        Private Sub OnGetRedemptionDataOperationCompleted(ByVal arg As Object)
            ' Skips the work when nobody has subscribed.
            If (Not (Me.GetRedemptionDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the results array, error, cancel flag and userState.
                RaiseEvent GetRedemptionDataCompleted(Me, New GetRedemptionDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/IsRetailItemInUse", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsRetailItemInUse(ByVal retailitemid As Integer) As String
            ' retailitemid is sent as an integer. The string reply is passed through
            ' uninterpreted.
            Dim results() As Object = Me.Invoke("IsRetailItemInUse", New Object() {retailitemid})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsRetailItemInUse(ByVal retailitemid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; the returned IAsyncResult belongs to EndIsRetailItemInUse.
            Return Me.BeginInvoke("IsRetailItemInUse", New Object() {retailitemid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsRetailItemInUse(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any request error, otherwise returns the string at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsRetailItemInUseAsync(ByVal retailitemid As Integer)
            ' Forwards with a Nothing userState to the full overload.
            Me.IsRetailItemInUseAsync(retailitemid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsRetailItemInUseAsync(ByVal retailitemid As Integer, ByVal userState As Object)
            ' The completion delegate is built only on the first asynchronous call.
            If (Me.IsRetailItemInUseOperationCompleted Is Nothing) Then
                Me.IsRetailItemInUseOperationCompleted = AddressOf Me.OnIsRetailItemInUseOperationCompleted
            End If
            ' The single integer goes in a one-element array, matching the synchronous signature.
            Me.InvokeAsync("IsRetailItemInUse", New Object() {retailitemid}, Me.IsRetailItemInUseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts completion data into the IsRetailItemInUseCompleted event.
        ''' </summary>
        Private Sub OnIsRetailItemInUseOperationCompleted(ByVal arg As Object)
            ' Without a handler, the completion is ignored.
            If (Not (Me.IsRetailItemInUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array is handed over whole to the typed args.
                RaiseEvent IsRetailItemInUseCompleted(Me, New IsRetailItemInUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/IsCorporateParentZonesUse", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsCorporateParentZonesUse(ByVal corporateParentId As Integer) As String
            ' corporateParentId is sent as an integer, and the reply string is returned without
            ' any checks.
            Dim results() As Object = Me.Invoke("IsCorporateParentZonesUse", New Object() {corporateParentId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginIsCorporateParentZonesUse(ByVal corporateParentId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the request without blocking. End must receive this IAsyncResult.
            Return Me.BeginInvoke("IsCorporateParentZonesUse", New Object() {corporateParentId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsCorporateParentZonesUse(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string at index 0, or rethrows the request's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsCorporateParentZonesUseAsync(ByVal corporateParentId As Integer)
            ' Forwards with a Nothing userState to the full overload.
            Me.IsCorporateParentZonesUseAsync(corporateParentId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsCorporateParentZonesUseAsync(ByVal corporateParentId As Integer, ByVal userState As Object)
            ' The completion delegate is created once and kept in its field.
            If (Me.IsCorporateParentZonesUseOperationCompleted Is Nothing) Then
                Me.IsCorporateParentZonesUseOperationCompleted = AddressOf Me.OnIsCorporateParentZonesUseOperationCompleted
            End If
            ' A one-element array, matching the synchronous parameter list.
            Me.InvokeAsync("IsCorporateParentZonesUse", New Object() {corporateParentId}, Me.IsCorporateParentZonesUseOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises IsCorporateParentZonesUseCompleted after the request ends.
        ''' </summary>
        Private Sub OnIsCorporateParentZonesUseOperationCompleted(ByVal arg As Object)
            ' Does nothing if no handler is attached.
            If (Not (Me.IsCorporateParentZonesUseCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args get the results array together with the error and cancel state.
                RaiseEvent IsCorporateParentZonesUseCompleted(Me, New IsCorporateParentZonesUseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetBaseFoodCategories", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBaseFoodCategories() As System.Data.DataSet
            ' The response carries a DataSet that the XML serializer rebuilds on the client. The
            ' cast yields Nothing if none is returned.
            Dim results() As Object = Me.Invoke("GetBaseFoodCategories", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBaseFoodCategories(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Parameterless asynchronous start, using the empty argument array.
            Return Me.BeginInvoke("GetBaseFoodCategories", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBaseFoodCategories(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Casts the first result element to DataSet after EndInvoke rethrows any failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBaseFoodCategoriesAsync()
            ' Forwards with a Nothing userState to the full overload.
            Me.GetBaseFoodCategoriesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBaseFoodCategoriesAsync(ByVal userState As Object)
            ' The completion delegate is created lazily and reused.
            If (Me.GetBaseFoodCategoriesOperationCompleted Is Nothing) Then
                Me.GetBaseFoodCategoriesOperationCompleted = AddressOf Me.OnGetBaseFoodCategoriesOperationCompleted
            End If
            ' No inputs, so the empty array is sent again.
            Me.InvokeAsync("GetBaseFoodCategories", New Object(-1) {}, Me.GetBaseFoodCategoriesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the finished request into GetBaseFoodCategoriesCompleted.
        ''' </summary>
        Private Sub OnGetBaseFoodCategoriesOperationCompleted(ByVal arg As Object)
            ' Skips building args when no handler is listening.
            If (Not (Me.GetBaseFoodCategoriesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet stays inside the results array held by the typed args.
                RaiseEvent GetBaseFoodCategoriesCompleted(Me, New GetBaseFoodCategoriesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetDistributionItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetDistributionItems() As System.Data.DataSet
            ' Like GetBaseFoodCategories, this sends no parameters and receives a DataSet rebuilt
            ' from the response XML.
            Dim results() As Object = Me.Invoke("GetDistributionItems", New Object(-1) {})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetDistributionItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begins the parameterless request; pair it with EndGetDistributionItems.
            Return Me.BeginInvoke("GetDistributionItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetDistributionItems(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits, rethrows any error and returns the DataSet, or Nothing.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetDistributionItemsAsync()
            ' Forwards with a Nothing userState to the full overload.
            Me.GetDistributionItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetDistributionItemsAsync(ByVal userState As Object)
            ' The completion delegate is built once per proxy instance.
            If (Me.GetDistributionItemsOperationCompleted Is Nothing) Then
                Me.GetDistributionItemsOperationCompleted = AddressOf Me.OnGetDistributionItemsOperationCompleted
            End If
            ' The empty array again signals that the operation takes no parameters.
            Me.InvokeAsync("GetDistributionItems", New Object(-1) {}, Me.GetDistributionItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetDistributionItemsCompleted when the request ends.
        ''' </summary>
        Private Sub OnGetDistributionItemsOperationCompleted(ByVal arg As Object)
            ' The completion is dropped when nobody subscribes.
            If (Not (Me.GetDistributionItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The results array, error, cancel flag and userState are passed on together.
                RaiseEvent GetDistributionItemsCompleted(Me, New GetDistributionItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/CheckLogo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CheckLogo(ByVal pLogoID As String, ByVal pDescription As String, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByVal pSHA512Hash() As Byte) As String
            ' pSHA512Hash travels as base64 text because of the XmlElementAttribute on that
            ' parameter. The Begin and Async forms lack the attribute but get the same encoding,
            ' since the mapping is taken from this method by operation name.
            Dim results() As Object = Me.Invoke("CheckLogo", New Object() {pLogoID, pDescription, pSHA512Hash})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckLogo(ByVal pLogoID As String, ByVal pDescription As String, ByVal pSHA512Hash() As Byte, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same three-value array as the synchronous call: logo ID, description, then hash
            ' bytes.
            Return Me.BeginInvoke("CheckLogo", New Object() {pLogoID, pDescription, pSHA512Hash}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckLogo(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string reply or rethrows the error the request hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckLogoAsync(ByVal pLogoID As String, ByVal pDescription As String, ByVal pSHA512Hash() As Byte)
            ' Forwards with a Nothing userState to the full overload.
            Me.CheckLogoAsync(pLogoID, pDescription, pSHA512Hash, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckLogoAsync(ByVal pLogoID As String, ByVal pDescription As String, ByVal pSHA512Hash() As Byte, ByVal userState As Object)
            ' The completion delegate is created lazily and reused for later logo checks.
            If (Me.CheckLogoOperationCompleted Is Nothing) Then
                Me.CheckLogoOperationCompleted = AddressOf Me.OnCheckLogoOperationCompleted
            End If
            ' The order of the three arguments must match CheckLogo's parameters.
            Me.InvokeAsync("CheckLogo", New Object() {pLogoID, pDescription, pSHA512Hash}, Me.CheckLogoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the completion into the CheckLogoCompleted event.
        ''' </summary>
        Private Sub OnCheckLogoOperationCompleted(ByVal arg As Object)
            ' Nothing is raised when no handler is attached.
            If (Not (Me.CheckLogoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the results array holding the string reply.
                RaiseEvent CheckLogoCompleted(Me, New CheckLogoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
