' Exposes operations of the VendorServices SOAP web service as methods on the client proxy class.
' Each method sends its arguments in a wrapped, literal document request and returns the single
' string the service replies with. Most operations come in three forms that share one operation
' name: a blocking call through Invoke, a Begin/End pair built on IAsyncResult, and an event-based
' Async overload whose completion passes through a private callback into a Completed event. The
' callback delegates live in per-operation fields that the Async overloads fill on first use and
' then reuse. A Begin call must be matched by its End call to get the result or the error, and
' Completed handlers must be attached before the response arrives to be raised.
' DeleteFoodDistributionItem is offered only in its blocking and Begin/End forms.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteStoreType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteStoreType(ByVal storeType As String) As String
            ' Invoke finds the method carrying the SOAP attribute by the name passed here, so the
            ' string must match this function's own name exactly. The object array supplies the
            ' wrapped request's child elements in parameter order. A SOAP fault or a transport
            ' failure surfaces as an exception thrown from this call, not as a return value.
            Dim results() As Object = Me.Invoke("DeleteStoreType", New Object() {storeType})
            ' Index 0 of the results holds the return value, and any out parameters would follow
            ' it. A nil response element comes back as Nothing, and the cast passes it through as
            ' a Nothing string instead of failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteStoreType(ByVal storeType As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once. The callback runs when
            ' the response arrives, and asyncState is handed back through the returned
            ' IAsyncResult so the callback can tell which call finished.
            Return Me.BeginInvoke("DeleteStoreType", New Object() {storeType}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteStoreType(ByVal asyncResult As System.IAsyncResult) As String
            ' Needs the IAsyncResult from BeginDeleteStoreType on this same instance. It blocks
            ' until that request finishes and rethrows any error the request met, so failures of
            ' an asynchronous call appear here and not in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteStoreTypeAsync(ByVal storeType As String)
            ' Passes Nothing as userState, so when the Completed event fires, a handler cannot
            ' tell this call from other pending DeleteStoreType calls started the same way.
            Me.DeleteStoreTypeAsync(storeType, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteStoreTypeAsync(ByVal storeType As String, ByVal userState As Object)
            ' The completion delegate is created on the first Async call and kept in the field.
            ' Every later call reuses that one SendOrPostCallback instead of allocating a new one.
            If (Me.DeleteStoreTypeOperationCompleted Is Nothing) Then
                Me.DeleteStoreTypeOperationCompleted = AddressOf Me.OnDeleteStoreTypeOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context and posts the completion
            ' callback back to it, so under a UI context the Completed event is raised on the UI
            ' thread. The base class keys pending calls by userState, so a non-Nothing userState
            ' must be unique among the calls still pending on this instance.
            Me.InvokeAsync("DeleteStoreType", New Object() {storeType}, Me.DeleteStoreTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the InvokeCompletedEventArgs that InvokeAsync posts and turns it into the event
        ''' arguments for this operation.
        ''' </summary>
        Private Sub OnDeleteStoreTypeOperationCompleted(ByVal arg As Object)
            ' DeleteStoreTypeCompletedEvent is the backing field VB generates for the
            ' DeleteStoreTypeCompleted event. It is Nothing while no handler is attached, and in
            ' that case the result, including any error, is dropped without ever being seen.
            If (Not (Me.DeleteStoreTypeCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync hands this callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the typed
                ' arguments. When Error is set, Results carries no return value, so handlers need
                ' to check Error before reading the result.
                RaiseEvent DeleteStoreTypeCompleted(Me, New DeleteStoreTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOtherWicPrograms", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOtherWicPrograms() As String
            ' New Object(-1) {} is a zero-length array, so the wrapped request element goes out
            ' with no children because this operation takes no arguments.
            Dim results() As Object = Me.Invoke("GetOtherWicPrograms", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOtherWicPrograms(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetOtherWicPrograms", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOtherWicPrograms(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any failure of the request that BeginGetOtherWicPrograms started. Otherwise
            ' it returns that request's single string reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOtherWicProgramsAsync()
            ' Without a userState, a handler cannot tell this call from another overlapping
            ' GetOtherWicPrograms call. To keep overlapping calls apart, pass a distinct userState
            ' through the other overload.
            Me.GetOtherWicProgramsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOtherWicProgramsAsync(ByVal userState As Object)
            If (Me.GetOtherWicProgramsOperationCompleted Is Nothing) Then
                Me.GetOtherWicProgramsOperationCompleted = AddressOf Me.OnGetOtherWicProgramsOperationCompleted
            End If
            ' Sends the same empty argument array as the blocking form and reuses the cached
            ' delegate, so every GetOtherWicPrograms completion goes through the one callback
            ' below.
            Me.InvokeAsync("GetOtherWicPrograms", New Object(-1) {}, Me.GetOtherWicProgramsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOtherWicProgramsOperationCompleted(ByVal arg As Object)
            ' The handler check runs only when the response arrives, so a handler attached after
            ' that point misses this result.
            If (Not (Me.GetOtherWicProgramsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOtherWicProgramsCompleted(Me, New GetOtherWicProgramsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOtherQuestions", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOtherQuestions(ByVal VendorId As String) As String
            ' In the wrapped style, VendorId is sent as a child element named after the parameter.
            ' Renaming the parameter therefore changes the request XML the service receives.
            Dim results() As Object = Me.Invoke("GetOtherQuestions", New Object() {VendorId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOtherQuestions(ByVal VendorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries the same single-element argument array as the blocking call, so the
            ' asynchronous request matches it on the wire.
            Return Me.BeginInvoke("GetOtherQuestions", New Object() {VendorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOtherQuestions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOtherQuestionsAsync(ByVal VendorId As String)
            Me.GetOtherQuestionsAsync(VendorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOtherQuestionsAsync(ByVal VendorId As String, ByVal userState As Object)
            If (Me.GetOtherQuestionsOperationCompleted Is Nothing) Then
                Me.GetOtherQuestionsOperationCompleted = AddressOf Me.OnGetOtherQuestionsOperationCompleted
            End If
            ' The VendorId value is placed in the argument array when this call is made, and the
            ' request is serialized from that array.
            Me.InvokeAsync("GetOtherQuestions", New Object() {VendorId}, Me.GetOtherQuestionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOtherQuestionsOperationCompleted(ByVal arg As Object)
            ' As with the other operations, no typed event arguments are built unless a
            ' GetOtherQuestionsCompleted handler is attached.
            If (Not (Me.GetOtherQuestionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOtherQuestionsCompleted(Me, New GetOtherQuestionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAppOtherQuestions", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAppOtherQuestions(ByVal Id As String) As String
            ' Has the same shape as GetOtherQuestions, but the argument is sent as an element
            ' named Id, under its own SOAPAction and wrapper element.
            Dim results() As Object = Me.Invoke("GetAppOtherQuestions", New Object() {Id})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAppOtherQuestions(ByVal Id As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAppOtherQuestions", New Object() {Id}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAppOtherQuestions(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAppOtherQuestionsAsync(ByVal Id As String)
            ' Delegates to the two-argument overload with a Nothing userState, the same pattern
            ' every parameterised operation here follows.
            Me.GetAppOtherQuestionsAsync(Id, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAppOtherQuestionsAsync(ByVal Id As String, ByVal userState As Object)
            If (Me.GetAppOtherQuestionsOperationCompleted Is Nothing) Then
                Me.GetAppOtherQuestionsOperationCompleted = AddressOf Me.OnGetAppOtherQuestionsOperationCompleted
            End If
            ' Uses its own delegate field, so completions of GetAppOtherQuestions never reach the
            ' GetOtherQuestions callback, even when both are pending at once.
            Me.InvokeAsync("GetAppOtherQuestions", New Object() {Id}, Me.GetAppOtherQuestionsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAppOtherQuestionsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAppOtherQuestionsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAppOtherQuestionsCompleted(Me, New GetAppOtherQuestionsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOtherWicProgram", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveOtherWicProgram(ByVal OtherWicProgram As String) As String
            ' OtherWicProgram travels as the text of a single string element. With literal use,
            ' any markup inside it is escaped as character data, not embedded as XML child nodes.
            Dim results() As Object = Me.Invoke("SaveOtherWicProgram", New Object() {OtherWicProgram})
            ' The reply is returned as a plain string without parsing, and callers interpret it.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveOtherWicProgram(ByVal OtherWicProgram As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveOtherWicProgram", New Object() {OtherWicProgram}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveOtherWicProgram(ByVal asyncResult As System.IAsyncResult) As String
            ' Like the blocking form, it returns only the first result slot, and a failed save
            ' shows up as an exception thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveOtherWicProgramAsync(ByVal OtherWicProgram As String)
            Me.SaveOtherWicProgramAsync(OtherWicProgram, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveOtherWicProgramAsync(ByVal OtherWicProgram As String, ByVal userState As Object)
            If (Me.SaveOtherWicProgramOperationCompleted Is Nothing) Then
                Me.SaveOtherWicProgramOperationCompleted = AddressOf Me.OnSaveOtherWicProgramOperationCompleted
            End If
            ' The completion callback is shared by every pending SaveOtherWicProgram call, so the
            ' userState is what separates their results in the Completed handler.
            Me.InvokeAsync("SaveOtherWicProgram", New Object() {OtherWicProgram}, Me.SaveOtherWicProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveOtherWicProgramOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveOtherWicProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveOtherWicProgramCompleted(Me, New SaveOtherWicProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteOtherWicProgram", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteOtherWicProgram(ByVal OtherWicProgram As String) As String
            ' Uses the same parameter name as SaveOtherWicProgram, so both operations send an
            ' OtherWicProgram element. They differ only in the wrapper element and the SOAPAction.
            Dim results() As Object = Me.Invoke("DeleteOtherWicProgram", New Object() {OtherWicProgram})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteOtherWicProgram(ByVal OtherWicProgram As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteOtherWicProgram", New Object() {OtherWicProgram}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteOtherWicProgram(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteOtherWicProgramAsync(ByVal OtherWicProgram As String)
            Me.DeleteOtherWicProgramAsync(OtherWicProgram, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteOtherWicProgramAsync(ByVal OtherWicProgram As String, ByVal userState As Object)
            If (Me.DeleteOtherWicProgramOperationCompleted Is Nothing) Then
                Me.DeleteOtherWicProgramOperationCompleted = AddressOf Me.OnDeleteOtherWicProgramOperationCompleted
            End If
            ' The request is queued and this method returns before the service has handled the
            ' delete. The outcome reaches the caller only through DeleteOtherWicProgramCompleted.
            Me.InvokeAsync("DeleteOtherWicProgram", New Object() {OtherWicProgram}, Me.DeleteOtherWicProgramOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteOtherWicProgramOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteOtherWicProgramCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteOtherWicProgramCompleted(Me, New DeleteOtherWicProgramCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteWholesaler", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteWholesaler(ByVal wholesaler As String) As String
            ' The wholesaler string is passed through without any check on the client, so an empty
            ' or Nothing value still produces a request, and the service decides how to treat it.
            Dim results() As Object = Me.Invoke("DeleteWholesaler", New Object() {wholesaler})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteWholesaler(ByVal wholesaler As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteWholesaler", New Object() {wholesaler}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteWholesaler(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string result of the DeleteWholesaler request tied to asyncResult and
            ' rethrows that request's error if it failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteWholesalerAsync(ByVal wholesaler As String)
            Me.DeleteWholesalerAsync(wholesaler, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteWholesalerAsync(ByVal wholesaler As String, ByVal userState As Object)
            If (Me.DeleteWholesalerOperationCompleted Is Nothing) Then
                Me.DeleteWholesalerOperationCompleted = AddressOf Me.OnDeleteWholesalerOperationCompleted
            End If
            ' Each call starts an independent request. Overlapping calls made with a Nothing
            ' userState all finish through the same callback and event.
            Me.InvokeAsync("DeleteWholesaler", New Object() {wholesaler}, Me.DeleteWholesalerOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteWholesalerOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteWholesalerCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteWholesalerCompleted(Me, New DeleteWholesalerCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetBankingPriceInfo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBankingPriceInfo() As String
            ' Takes no arguments, and like the other parameterless operations it sends an empty
            ' wrapper element named after the operation.
            Dim results() As Object = Me.Invoke("GetBankingPriceInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBankingPriceInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The empty array still has to be supplied because BeginInvoke expects an argument
            ' array, even when the operation has no parameters.
            Return Me.BeginInvoke("GetBankingPriceInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBankingPriceInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBankingPriceInfoAsync()
            Me.GetBankingPriceInfoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBankingPriceInfoAsync(ByVal userState As Object)
            If (Me.GetBankingPriceInfoOperationCompleted Is Nothing) Then
                Me.GetBankingPriceInfoOperationCompleted = AddressOf Me.OnGetBankingPriceInfoOperationCompleted
            End If
            ' The Completed event for this operation carries the reply in
            ' GetBankingPriceInfoCompletedEventArgs. Handlers must check Error before reading the
            ' result.
            Me.InvokeAsync("GetBankingPriceInfo", New Object(-1) {}, Me.GetBankingPriceInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBankingPriceInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBankingPriceInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBankingPriceInfoCompleted(Me, New GetBankingPriceInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetBankingVendorFileItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetBankingVendorFileItems() As String
            ' This is another parameterless request. Only the operation name and SOAPAction
            ' separate it from the other banking queries in this class.
            Dim results() As Object = Me.Invoke("GetBankingVendorFileItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBankingVendorFileItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBankingVendorFileItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBankingVendorFileItems(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBankingVendorFileItemsAsync()
            Me.GetBankingVendorFileItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBankingVendorFileItemsAsync(ByVal userState As Object)
            If (Me.GetBankingVendorFileItemsOperationCompleted Is Nothing) Then
                Me.GetBankingVendorFileItemsOperationCompleted = AddressOf Me.OnGetBankingVendorFileItemsOperationCompleted
            End If
            ' Several Async calls for different operations can be pending at once. Each reaches
            ' only its own callback and event because every operation keeps its own delegate
            ' field.
            Me.InvokeAsync("GetBankingVendorFileItems", New Object(-1) {}, Me.GetBankingVendorFileItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBankingVendorFileItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBankingVendorFileItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBankingVendorFileItemsCompleted(Me, New GetBankingVendorFileItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetBankingNewFIIssuanceInfo", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetBankingNewFIIssuanceInfo() As String
            ' Sends an empty request and returns the service's string reply as is, with no
            ' client-side checking of its content.
            Dim results() As Object = Me.Invoke("GetBankingNewFIIssuanceInfo", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBankingNewFIIssuanceInfo(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBankingNewFIIssuanceInfo", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBankingNewFIIssuanceInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBankingNewFIIssuanceInfoAsync()
            Me.GetBankingNewFIIssuanceInfoAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBankingNewFIIssuanceInfoAsync(ByVal userState As Object)
            If (Me.GetBankingNewFIIssuanceInfoOperationCompleted Is Nothing) Then
                Me.GetBankingNewFIIssuanceInfoOperationCompleted = AddressOf Me.OnGetBankingNewFIIssuanceInfoOperationCompleted
            End If
            ' The userState given here comes back unchanged in the Completed arguments, which lets
            ' a caller match the reply to this request.
            Me.InvokeAsync("GetBankingNewFIIssuanceInfo", New Object(-1) {}, Me.GetBankingNewFIIssuanceInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetBankingNewFIIssuanceInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetBankingNewFIIssuanceInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBankingNewFIIssuanceInfoCompleted(Me, New GetBankingNewFIIssuanceInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetItemPurchaseSizes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetItemPurchaseSizes(ByVal foodItemId As Integer) As String
            ' foodItemId is boxed into the object array and serialized as an integer element. For
            ' example, 42 goes out as the text 42 inside a foodItemId element, so only whole
            ' numbers can be sent.
            Dim results() As Object = Me.Invoke("GetItemPurchaseSizes", New Object() {foodItemId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetItemPurchaseSizes(ByVal foodItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Integer is boxed when the array is built, so the value sent is the one passed at
            ' the moment of this call.
            Return Me.BeginInvoke("GetItemPurchaseSizes", New Object() {foodItemId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetItemPurchaseSizes(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetItemPurchaseSizesAsync(ByVal foodItemId As Integer)
            Me.GetItemPurchaseSizesAsync(foodItemId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetItemPurchaseSizesAsync(ByVal foodItemId As Integer, ByVal userState As Object)
            If (Me.GetItemPurchaseSizesOperationCompleted Is Nothing) Then
                Me.GetItemPurchaseSizesOperationCompleted = AddressOf Me.OnGetItemPurchaseSizesOperationCompleted
            End If
            ' This is the only Async overload here that carries a value-type argument. It is boxed
            ' into the array the same way as in the blocking call.
            Me.InvokeAsync("GetItemPurchaseSizes", New Object() {foodItemId}, Me.GetItemPurchaseSizesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetItemPurchaseSizesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetItemPurchaseSizesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' GetItemPurchaseSizesCompletedEventArgs receives the raw Results array, so the
                ' string reply is still at index 0 when a handler reads it.
                RaiseEvent GetItemPurchaseSizesCompleted(Me, New GetItemPurchaseSizesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteFoodDistributionItem", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteFoodDistributionItem(ByVal foodDistributionItemXml As String) As String
            ' The XML text in foodDistributionItemXml is escaped and sent as the character data of
            ' one element. The service receives it as a string to parse, not as structured SOAP
            ' content.
            Dim results() As Object = Me.Invoke("DeleteFoodDistributionItem", New Object() {foodDistributionItemXml})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteFoodDistributionItem(ByVal foodDistributionItemXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous use of this operation goes through this Begin/End pair with an
            ' AsyncCallback, because no event-based overload is offered for it.
            Return Me.BeginInvoke("DeleteFoodDistributionItem", New Object() {foodDistributionItemXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteFoodDistributionItem(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the request started by BeginDeleteFoodDistributionItem and returns the
            ' service's string reply. Any failure of that request is rethrown here as an
            ' exception.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
