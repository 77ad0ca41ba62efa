' Client-side proxy operations for a SOAP vendor web service: each remote operation is offered as
' a blocking call, a Begin/End pair and an event-based Async call. All three routes give the
' operation name and an ordered argument array to the SoapHttpClientProtocol base class, which
' serializes the request and returns the reply as an object array whose slot 0 holds the return
' value. The Async route creates one completion delegate per operation on first use and stores it
' in a field. That delegate's handler copies the base class's InvokeCompletedEventArgs into an
' operation-specific args object and raises the matching Completed event. A Begin call must be
' paired with its own End method to collect the result or the exception from the call.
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
        ''' Starts SaveEvent without blocking the caller. The outcome arrives later through the
        ''' SaveEventCompleted event. userState is handed back as UserState on the event args, so a
        ''' caller with several calls in flight can tell their replies apart. The base class's
        ''' CancelAsync also takes the same object to cancel one particular call.
        ''' </summary>
        Public Overloads Sub SaveEventAsync(ByVal VendorEvent As String, ByVal userState As Object)
            ' The completion delegate is built only on the first call and then kept in the field.
            ' Every later Async call for this operation reuses that one instance.
            If (Me.SaveEventOperationCompleted Is Nothing) Then
                Me.SaveEventOperationCompleted = AddressOf Me.OnSaveEventOperationCompleted
            End If
            ' The operation name must equal a method on this class that carries the SOAP
            ' attribute, because the base class looks that method up by name to get its
            ' serialization settings. Array elements are matched to that method's parameters by
            ' position.
            Me.InvokeAsync("SaveEvent", New Object() {VendorEvent}, Me.SaveEventOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this once the reply or failure is in. It runs on the
        ''' synchronization context captured when InvokeAsync started, so in a forms application
        ''' handlers run on the UI thread.
        ''' </summary>
        Private Overloads Sub OnSaveEventOperationCompleted(ByVal arg As Object)
            ' SaveEventCompletedEvent is the hidden backing field Visual Basic generates for the
            ' SaveEventCompleted event. It is Nothing while no handler is attached, and in that
            ' case the reply and any error are dropped without notice.
            If (Not (Me.SaveEventCompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs to this callback, so the cast
                ' holds. Error and Cancelled are forwarded rather than thrown, so a failed call
                ' surfaces only to a handler that inspects its event args.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEventCompleted(Me, New SaveEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action URI and both namespaces must match what the service publishes. Literal
        ''' use with Wrapped style places the arguments inside one element named after the
        ''' operation, with one child element per parameter of this method, so renaming a parameter
        ''' here changes the request XML the server receives.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveFollowupActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveFollowupActivity(ByVal FollowupActivity As String) As String
            ' Invoke blocks the calling thread until the reply arrives and throws on a SOAP fault
            ' or transport failure. The array it returns holds the return value first, followed by
            ' any ByRef values; this operation has none.
            Dim results() As Object = Me.Invoke("SaveFollowupActivity", New Object() {FollowupActivity})
            ' With Option Strict Off this narrowing is checked only at run time. A Nothing reply
            ' passes through as Nothing rather than failing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin/End follow the IAsyncResult pattern. The callback, if one is given, can run on a
        ''' background thread, so UI work done from it needs marshalling. asyncState comes back as
        ''' AsyncState on the returned result.
        ''' </summary>
        Public Function BeginSaveFollowupActivity(ByVal FollowupActivity As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveFollowupActivity", New Object() {FollowupActivity}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke waits if the call has not finished yet and rethrows any fault from it. An
        ''' exception from a Begin call therefore appears only when this End method is called with
        ''' that call's IAsyncResult.
        ''' </summary>
        Public Function EndSaveFollowupActivity(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the Completed event cannot tell this call apart from
        ''' other SaveFollowupActivity calls that are in flight at the same time.
        ''' </summary>
        Public Overloads Sub SaveFollowupActivityAsync(ByVal FollowupActivity As String)
            Me.SaveFollowupActivityAsync(FollowupActivity, Nothing)
        End Sub
        
        ''' <summary>
        ''' Same route as SaveEventAsync with a different cached delegate. Each operation has its
        ''' own field and handler, so completions of different operations never share an event.
        ''' </summary>
        Public Overloads Sub SaveFollowupActivityAsync(ByVal FollowupActivity As String, ByVal userState As Object)
            If (Me.SaveFollowupActivityOperationCompleted Is Nothing) Then
                Me.SaveFollowupActivityOperationCompleted = AddressOf Me.OnSaveFollowupActivityOperationCompleted
            End If
            ' The single-element array lines up with the one FollowupActivity parameter of the
            ' blocking SaveFollowupActivity method, which the base class uses as the template for
            ' the request.
            Me.InvokeAsync("SaveFollowupActivity", New Object() {FollowupActivity}, Me.SaveFollowupActivityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Handlers attached after a call starts still receive it, because the backing field is
        ''' read when the reply arrives, not when the call begins.
        ''' </summary>
        Private Overloads Sub OnSaveFollowupActivityOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFollowupActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFollowupActivityCompleted(Me, New SaveFollowupActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Arguments are serialized in the order sVendorEventOrFollowup, ParentID, ParentIsAnEvent,
        ''' ChildisAnEvent. The two Boolean flags have the same type, so swapping them at a call
        ''' site compiles and silently sends them reversed.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOccurence", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveOccurence(ByVal sVendorEventOrFollowup As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean) As String
            ' The Integer and the Booleans are boxed into the object array. The serializer writes
            ' them as XML number and boolean values under this method's parameter names.
            Dim results() As Object = Me.Invoke("SaveOccurence", New Object() {sVendorEventOrFollowup, ParentID, ParentIsAnEvent, ChildisAnEvent})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Adds callback and asyncState after the four operation arguments. Only the first four are
        ''' packed into the request array.
        ''' </summary>
        Public Function BeginSaveOccurence(ByVal sVendorEventOrFollowup As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveOccurence", New Object() {sVendorEventOrFollowup, ParentID, ParentIsAnEvent, ChildisAnEvent}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the same string the blocking SaveOccurence would, read from slot 0 of the reply.
        ''' </summary>
        Public Function EndSaveOccurence(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience overload that adds a Nothing userState and forwards all four operation
        ''' arguments unchanged.
        ''' </summary>
        Public Overloads Sub SaveOccurenceAsync(ByVal sVendorEventOrFollowup As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean)
            Me.SaveOccurenceAsync(sVendorEventOrFollowup, ParentID, ParentIsAnEvent, ChildisAnEvent, Nothing)
        End Sub
        
        ''' <summary>
        ''' A Completed event is raised only if a handler was attached before the reply arrives.
        ''' Attaching one afterwards does not replay the earlier result.
        ''' </summary>
        Public Overloads Sub SaveOccurenceAsync(ByVal sVendorEventOrFollowup As String, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean, ByVal ChildisAnEvent As Boolean, ByVal userState As Object)
            If (Me.SaveOccurenceOperationCompleted Is Nothing) Then
                Me.SaveOccurenceOperationCompleted = AddressOf Me.OnSaveOccurenceOperationCompleted
            End If
            Me.InvokeAsync("SaveOccurence", New Object() {sVendorEventOrFollowup, ParentID, ParentIsAnEvent, ChildisAnEvent}, Me.SaveOccurenceOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the reply in SaveOccurenceCompletedEventArgs. Handlers receive this object and the
        ''' base class's error or cancel flags through it.
        ''' </summary>
        Private Overloads Sub OnSaveOccurenceOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveOccurenceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveOccurenceCompleted(Me, New SaveOccurenceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' vendorId is sent as text, so nothing on the client checks its format. An empty or
        ''' malformed id goes to the service as it is.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorClinicAssociation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorClinicAssociation(ByVal vendorId As String) As String
            ' Blocks until the service answers. A fault raised by the service becomes an exception
            ' here rather than a special return value.
            Dim results() As Object = Me.Invoke("GetVendorClinicAssociation", New Object() {vendorId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' The IAsyncResult returned here is what EndGetVendorClinicAssociation needs. Keep it
        ''' until that End call is made.
        ''' </summary>
        Public Function BeginGetVendorClinicAssociation(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorClinicAssociation", New Object() {vendorId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' If called before the reply is in, this blocks the calling thread until the call
        ''' completes.
        ''' </summary>
        Public Function EndGetVendorClinicAssociation(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorClinicAssociationAsync(ByVal vendorId As String)
            Me.GetVendorClinicAssociationAsync(vendorId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Raises GetVendorClinicAssociationCompleted when done. The reply string is reached
        ''' through the event args the handler receives.
        ''' </summary>
        Public Overloads Sub GetVendorClinicAssociationAsync(ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetVendorClinicAssociationOperationCompleted Is Nothing) Then
                Me.GetVendorClinicAssociationOperationCompleted = AddressOf Me.OnGetVendorClinicAssociationOperationCompleted
            End If
            Me.InvokeAsync("GetVendorClinicAssociation", New Object() {vendorId}, Me.GetVendorClinicAssociationOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Same dispatch as the other completion handlers, but with this operation's own args type.
        ''' </summary>
        Private Overloads Sub OnGetVendorClinicAssociationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorClinicAssociationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorClinicAssociationCompleted(Me, New GetVendorClinicAssociationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same kind of vendorId as GetVendorClinicAssociation, but names a different
        ''' SOAP action, so the two calls reach separate server methods.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorPriceLists", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorPriceLists(ByVal vendorId As String) As String
            ' Slot 0 holds the service's return value, deserialized as a string.
            Dim results() As Object = Me.Invoke("GetVendorPriceLists", New Object() {vendorId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetVendorPriceLists(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorPriceLists", New Object() {vendorId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' The result must be collected through this method, not through any other End method,
        ''' because each End casts slot 0 to its own return type.
        ''' </summary>
        Public Function EndGetVendorPriceLists(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorPriceListsAsync(ByVal vendorId As String)
            Me.GetVendorPriceListsAsync(vendorId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Stores the GetVendorPriceLists delegate once. Later calls go straight to InvokeAsync.
        ''' </summary>
        Public Overloads Sub GetVendorPriceListsAsync(ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetVendorPriceListsOperationCompleted Is Nothing) Then
                Me.GetVendorPriceListsOperationCompleted = AddressOf Me.OnGetVendorPriceListsOperationCompleted
            End If
            Me.InvokeAsync("GetVendorPriceLists", New Object() {vendorId}, Me.GetVendorPriceListsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' A reply with no attached handler is discarded, so a caller that needs the price lists
        ''' must subscribe before or during the call.
        ''' </summary>
        Private Overloads Sub OnGetVendorPriceListsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorPriceListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorPriceListsCompleted(Me, New GetVendorPriceListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike GetVendorPriceLists, this operation returns a DataSet. The XML serializer
        ''' rebuilds it from the schema and rows in the response, so each call yields a new DataSet
        ''' object.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorUpcPriceLists", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorUpcPriceLists(ByVal vendorId As String) As System.Data.DataSet
            Dim results() As Object = Me.Invoke("GetVendorUpcPriceLists", New Object() {vendorId})
            ' The cast to DataSet is checked at run time. If the service sends no DataSet, the
            ' result is Nothing, and callers must check before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetVendorUpcPriceLists(ByVal vendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorUpcPriceLists", New Object() {vendorId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns a DataSet built from the reply. A fault from the service is rethrown here, not
        ''' in BeginGetVendorUpcPriceLists.
        ''' </summary>
        Public Function EndGetVendorUpcPriceLists(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetVendorUpcPriceListsAsync(ByVal vendorId As String)
            Me.GetVendorUpcPriceListsAsync(vendorId, Nothing)
        End Sub
        
        ''' <summary>
        ''' The DataSet reaches handlers through GetVendorUpcPriceListsCompletedEventArgs. When
        ''' Error is set, the reply is not usable.
        ''' </summary>
        Public Overloads Sub GetVendorUpcPriceListsAsync(ByVal vendorId As String, ByVal userState As Object)
            If (Me.GetVendorUpcPriceListsOperationCompleted Is Nothing) Then
                Me.GetVendorUpcPriceListsOperationCompleted = AddressOf Me.OnGetVendorUpcPriceListsOperationCompleted
            End If
            Me.InvokeAsync("GetVendorUpcPriceLists", New Object() {vendorId}, Me.GetVendorUpcPriceListsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Because this handler runs on the captured context, a forms handler can bind the returned
        ''' DataSet to controls without further marshalling.
        ''' </summary>
        Private Overloads Sub OnGetVendorUpcPriceListsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorUpcPriceListsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorUpcPriceListsCompleted(Me, New GetVendorUpcPriceListsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The price is passed as one string argument, so the client does no type checking of its
        ''' contents.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorPrice", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveVendorPrice(ByVal vendorPrice As String) As String
            ' Blocks until the service answers and returns slot 0 as a string.
            Dim results() As Object = Me.Invoke("SaveVendorPrice", New Object() {vendorPrice})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts SaveVendorPrice without blocking. The call's outcome, including any fault, is
        ''' seen only through EndSaveVendorPrice.
        ''' </summary>
        Public Function BeginSaveVendorPrice(ByVal vendorPrice As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorPrice", New Object() {vendorPrice}, callback, asyncState)
        End Function
        
        Public Function EndSaveVendorPrice(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveVendorPriceAsync(ByVal vendorPrice As String)
            Me.SaveVendorPriceAsync(vendorPrice, Nothing)
        End Sub
        
        ''' <summary>
        ''' Delegate caching and event dispatch follow the same route as the other Async methods,
        ''' through SaveVendorPriceOperationCompleted.
        ''' </summary>
        Public Overloads Sub SaveVendorPriceAsync(ByVal vendorPrice As String, ByVal userState As Object)
            If (Me.SaveVendorPriceOperationCompleted Is Nothing) Then
                Me.SaveVendorPriceOperationCompleted = AddressOf Me.OnSaveVendorPriceOperationCompleted
            End If
            Me.InvokeAsync("SaveVendorPrice", New Object() {vendorPrice}, Me.SaveVendorPriceOperationCompleted, userState)
        End Sub
        
        Private Overloads Sub OnSaveVendorPriceOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveVendorPriceCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveVendorPriceCompleted(Me, New SaveVendorPriceCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' priceListDate is sent as a string, while previousPriceListDate is a Date and so can
        ''' never be Nothing. Even when previousValuesUsed is False a date is still sent; passing
        ''' Nothing in Visual Basic sends 1/1/0001 12:00:00 AM.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveNewPriceList", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveNewPriceList(ByVal vendorId As String, ByVal priceListDate As String, ByVal staffMember As String, ByVal previousValuesUsed As Boolean, ByVal previousPriceListDate As Date) As Object
            ' Five values are packed in signature order. Reordering the array without reordering
            ' the parameters would put each value under the wrong element name.
            Dim results() As Object = Me.Invoke("SaveNewPriceList", New Object() {vendorId, priceListDate, staffMember, previousValuesUsed, previousPriceListDate})
            ' Returned as Object with no cast, so its runtime type is whatever the serializer
            ' produced for the response element. Callers must test the type themselves.
            Return results(0)
        End Function
        
        Public Function BeginSaveNewPriceList(ByVal vendorId As String, ByVal priceListDate As String, ByVal staffMember As String, ByVal previousValuesUsed As Boolean, ByVal previousPriceListDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveNewPriceList", New Object() {vendorId, priceListDate, staffMember, previousValuesUsed, previousPriceListDate}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Also returns an untyped Object, matching the blocking SaveNewPriceList.
        ''' </summary>
        Public Function EndSaveNewPriceList(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        Public Overloads Sub SaveNewPriceListAsync(ByVal vendorId As String, ByVal priceListDate As String, ByVal staffMember As String, ByVal previousValuesUsed As Boolean, ByVal previousPriceListDate As Date)
            Me.SaveNewPriceListAsync(vendorId, priceListDate, staffMember, previousValuesUsed, previousPriceListDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' previousPriceListDate is boxed as a Date in the request array, just as in the blocking
        ''' call.
        ''' </summary>
        Public Overloads Sub SaveNewPriceListAsync(ByVal vendorId As String, ByVal priceListDate As String, ByVal staffMember As String, ByVal previousValuesUsed As Boolean, ByVal previousPriceListDate As Date, ByVal userState As Object)
            If (Me.SaveNewPriceListOperationCompleted Is Nothing) Then
                Me.SaveNewPriceListOperationCompleted = AddressOf Me.OnSaveNewPriceListOperationCompleted
            End If
            Me.InvokeAsync("SaveNewPriceList", New Object() {vendorId, priceListDate, staffMember, previousValuesUsed, previousPriceListDate}, Me.SaveNewPriceListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the untyped result on through SaveNewPriceListCompletedEventArgs.
        ''' </summary>
        Private Overloads Sub OnSaveNewPriceListOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveNewPriceListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveNewPriceListCompleted(Me, New SaveNewPriceListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' reinstateId is the only Integer key among the lookups shown here. It is serialized as an
        ''' XML number.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetReinstate", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetReinstate(ByVal reinstateId As Integer) As String
            ' The reply string is returned as received. Any parsing is left to the caller.
            Dim results() As Object = Me.Invoke("GetReinstate", New Object() {reinstateId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetReinstate(ByVal reinstateId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetReinstate", New Object() {reinstateId}, callback, asyncState)
        End Function
        
        Public Function EndGetReinstate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetReinstateAsync(ByVal reinstateId As Integer)
            Me.GetReinstateAsync(reinstateId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Caches GetReinstateOperationCompleted on first use. The userState given here comes back
        ''' on GetReinstateCompleted.
        ''' </summary>
        Public Overloads Sub GetReinstateAsync(ByVal reinstateId As Integer, ByVal userState As Object)
            If (Me.GetReinstateOperationCompleted Is Nothing) Then
                Me.GetReinstateOperationCompleted = AddressOf Me.OnGetReinstateOperationCompleted
            End If
            Me.InvokeAsync("GetReinstate", New Object() {reinstateId}, Me.GetReinstateOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The cached delegate points to this handler, which raises GetReinstateCompleted only when
        ''' a handler is attached.
        ''' </summary>
        Private Overloads Sub OnGetReinstateOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetReinstateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReinstateCompleted(Me, New GetReinstateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The request carries startDate, parentId, isEvent, reinstate and reinstateVendorStampAlso
        ''' in that order. Two Booleans sit at different positions, so swapping isEvent and
        ''' reinstateVendorStampAlso at a call site compiles but changes their meaning.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveReinstate", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveReinstate(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal reinstate As String, ByVal reinstateVendorStampAlso As Boolean) As String
            ' startDate, being a Date, is always sent with some value. The reinstate string can be
            ' Nothing.
            Dim results() As Object = Me.Invoke("SaveReinstate", New Object() {startDate, parentId, isEvent, reinstate, reinstateVendorStampAlso})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same five operation values as SaveReinstate, followed by the Begin/End callback and
        ''' state.
        ''' </summary>
        Public Function BeginSaveReinstate(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal reinstate As String, ByVal reinstateVendorStampAlso As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveReinstate", New Object() {startDate, parentId, isEvent, reinstate, reinstateVendorStampAlso}, callback, asyncState)
        End Function
        
        Public Function EndSaveReinstate(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveReinstateAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal reinstate As String, ByVal reinstateVendorStampAlso As Boolean)
            Me.SaveReinstateAsync(startDate, parentId, isEvent, reinstate, reinstateVendorStampAlso, Nothing)
        End Sub
        
        ''' <summary>
        ''' The five operation values are copied into a new array on every call, so later changes to
        ''' the caller's variables do not affect a call already started.
        ''' </summary>
        Public Overloads Sub SaveReinstateAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal reinstate As String, ByVal reinstateVendorStampAlso As Boolean, ByVal userState As Object)
            If (Me.SaveReinstateOperationCompleted Is Nothing) Then
                Me.SaveReinstateOperationCompleted = AddressOf Me.OnSaveReinstateOperationCompleted
            End If
            Me.InvokeAsync("SaveReinstate", New Object() {startDate, parentId, isEvent, reinstate, reinstateVendorStampAlso}, Me.SaveReinstateOperationCompleted, userState)
        End Sub
        
        Private Overloads Sub OnSaveReinstateOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveReinstateCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveReinstateCompleted(Me, New SaveReinstateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Shares the startDate, parentId and isEvent leading parameters with SaveReinstate, but
        ''' ends with vendorID as a string and returns the service's string reply.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveWaitingList", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveWaitingList(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal vendorID As String) As String
            ' Blocks until the service answers. Faults from the service appear here as exceptions.
            Dim results() As Object = Me.Invoke("SaveWaitingList", New Object() {startDate, parentId, isEvent, vendorID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveWaitingList(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal vendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveWaitingList", New Object() {startDate, parentId, isEvent, vendorID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Collects the SaveWaitingList result. The IAsyncResult must come from
        ''' BeginSaveWaitingList, since the reply is cast to this operation's return type.
        ''' </summary>
        Public Function EndSaveWaitingList(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveWaitingListAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal vendorID As String)
            Me.SaveWaitingListAsync(startDate, parentId, isEvent, vendorID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Raises SaveWaitingListCompleted when the call ends, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Public Overloads Sub SaveWaitingListAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal vendorID As String, ByVal userState As Object)
            If (Me.SaveWaitingListOperationCompleted Is Nothing) Then
                Me.SaveWaitingListOperationCompleted = AddressOf Me.OnSaveWaitingListOperationCompleted
            End If
            Me.InvokeAsync("SaveWaitingList", New Object() {startDate, parentId, isEvent, vendorID}, Me.SaveWaitingListOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Last completion handler in this class section. Like the others, it wraps the base class
        ''' results in an operation-specific args object before raising the event.
        ''' </summary>
        Private Overloads Sub OnSaveWaitingListOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveWaitingListCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveWaitingListCompleted(Me, New SaveWaitingListCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
