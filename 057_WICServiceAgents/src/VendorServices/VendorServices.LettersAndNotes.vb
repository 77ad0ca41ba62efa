' Client-side SOAP calls to the vendor web service for letters, vendor notes, ownership
' structures, training search, food instrument types and vendors with inventory audits. Each
' operation is offered in up to three styles: a blocking method that carries the SOAP attributes
' and calls Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and Async overloads that call
' InvokeAsync and later raise a Completed event through a private handler. Every style names the
' operation by a string and passes its arguments as a positional object array. Every reply is read
' as element 0 of the result array, cast to String. Each Async operation keeps one callback
' delegate in a class field, created on first use and shared by every later call.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginSendLetters(ByVal vendorId As String, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal FollowupActivityTypeId As Integer, ByVal documentFileName As String, ByVal isGroupLetter As Boolean, ByVal vendorLetterType As Integer, ByVal eventDate As Date, ByVal eventDescription As String, ByVal eventSubType As Integer, ByVal letterDescription As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' BeginInvoke finds the operation by this name string, so it uses the SOAP attributes
            ' of the class method with the same name. The eleven values are matched to the
            ' operation's parameters by position, not by name, so their order must not change. The
            ' call returns at once; callback runs when the reply arrives, and asyncState comes
            ' back on the returned IAsyncResult.
            Return Me.BeginInvoke("SendLetters", New Object() {vendorId, parentId, isParentEvent, FollowupActivityTypeId, documentFileName, isGroupLetter, vendorLetterType, eventDate, eventDescription, eventSubType, letterDescription}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSendLetters(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any SOAP fault or
            ' transport error from it, so failures surface here rather than in BeginSendLetters.
            ' Pass only the IAsyncResult that BeginSendLetters returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the result array is the operation's return value. CType leaves a
            ' Nothing reply as Nothing rather than turning it into an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SendLettersAsync(ByVal vendorId As String, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal FollowupActivityTypeId As Integer, ByVal documentFileName As String, ByVal isGroupLetter As Boolean, ByVal vendorLetterType As Integer, ByVal eventDate As Date, ByVal eventDescription As String, ByVal eventSubType As Integer, ByVal letterDescription As String)
            ' Passes Nothing as userState, so a handler of SendLettersCompleted gets no caller
            ' token to tell this call apart from other calls made without one.
            Me.SendLettersAsync(vendorId, parentId, isParentEvent, FollowupActivityTypeId, documentFileName, isGroupLetter, vendorLetterType, eventDate, eventDescription, eventSubType, letterDescription, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SendLettersAsync(ByVal vendorId As String, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal FollowupActivityTypeId As Integer, ByVal documentFileName As String, ByVal isGroupLetter As Boolean, ByVal vendorLetterType As Integer, ByVal eventDate As Date, ByVal eventDescription As String, ByVal eventSubType As Integer, ByVal letterDescription As String, ByVal userState As Object)
            ' The delegate is built only on the first call and then kept in the field, so every
            ' later SendLettersAsync call hands InvokeAsync the same callback.
            If (Me.SendLettersOperationCompleted Is Nothing) Then
                Me.SendLettersOperationCompleted = AddressOf Me.OnSendLettersOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so
            ' OnSendLettersOperationCompleted runs there, for example on the UI thread of a forms
            ' app, and not on a pool thread. userState identifies this call in the Completed event
            ' and in CancelAsync, so give concurrent calls distinct values.
            Me.InvokeAsync("SendLetters", New Object() {vendorId, parentId, isParentEvent, FollowupActivityTypeId, documentFileName, isGroupLetter, vendorLetterType, eventDate, eventDescription, eventSubType, letterDescription}, Me.SendLettersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this once the SendLetters call ends, whether it succeeded, failed
        ''' or was cancelled. It re-raises the outcome as the typed SendLettersCompleted event.
        ''' </summary>
        Private Sub OnSendLettersOperationCompleted(ByVal arg As Object)
            ' SendLettersCompletedEvent is the event's backing delegate. When no handler is
            ' attached, the result and any Error are dropped without notice, so subscribe before
            ' calling SendLettersAsync.
            If (Not (Me.SendLettersCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync hands this callback an
                ' InvokeCompletedEventArgs. Wiring the method to any other source would throw
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so handlers
                ' should check Error and Cancelled before reading a result.
                RaiseEvent SendLettersCompleted(Me, New SendLettersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorLetterType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorLetterType(ByVal VendorLetterTypeEnum As Integer) As String
            ' Invoke sends one request and blocks until the reply is parsed. The integer becomes a
            ' single child element of the wrapped request element. The Begin and Async forms find
            ' the operation by this method's name, so the attributes on this method, including
            ' CompressionSoapExtensionAttribute, govern all three styles. Renaming the method
            ' would break them.
            Dim results() As Object = Me.Invoke("GetVendorLetterType", New Object() {VendorLetterTypeEnum})
            ' Same reply handling as the other operations: index 0 is the return value, cast to
            ' String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorLetterType(ByVal VendorLetterTypeEnum As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Even a single argument goes in an object array, with one element per operation
            ' parameter.
            Return Me.BeginInvoke("GetVendorLetterType", New Object() {VendorLetterTypeEnum}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorLetterType(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the call started by BeginGetVendorLetterType. Waits first if
            ' that call has not finished.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorLetterTypeAsync(ByVal VendorLetterTypeEnum As Integer)
            ' Without a userState, handlers cannot match this reply to a particular request.
            Me.GetVendorLetterTypeAsync(VendorLetterTypeEnum, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorLetterTypeAsync(ByVal VendorLetterTypeEnum As Integer, ByVal userState As Object)
            ' The check runs on every call, but only the first call creates the delegate.
            If (Me.GetVendorLetterTypeOperationCompleted Is Nothing) Then
                Me.GetVendorLetterTypeOperationCompleted = AddressOf Me.OnGetVendorLetterTypeOperationCompleted
            End If
            ' Returns immediately. The reply reaches OnGetVendorLetterTypeOperationCompleted on
            ' the captured context.
            Me.InvokeAsync("GetVendorLetterType", New Object() {VendorLetterTypeEnum}, Me.GetVendorLetterTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the base class's untyped completion callback into the typed
        ''' GetVendorLetterTypeCompleted event.
        ''' </summary>
        Private Sub OnGetVendorLetterTypeOperationCompleted(ByVal arg As Object)
            ' With no subscribers the event args are never built, and the reply or error is
            ' discarded.
            If (Not (Me.GetVendorLetterTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Results array from the reply is wrapped, not unpacked, so the typed args
                ' class decides how the string is read back.
                RaiseEvent GetVendorLetterTypeCompleted(Me, New GetVendorLetterTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorLetterTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorLetterTypes() As String
            ' New Object(-1) {} has upper bound -1, so it is a zero-element array, matching an
            ' operation that takes no parameters.
            Dim results() As Object = Me.Invoke("GetVendorLetterTypes", New Object(-1) {})
            ' An operation with no inputs still reads its answer from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorLetterTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same zero-length argument array is used here, so the Begin form sends a request
            ' identical to the blocking call.
            Return Me.BeginInvoke("GetVendorLetterTypes", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorLetterTypes(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginGetVendorLetterTypes. Any error from the
            ' call is thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorLetterTypesAsync()
            ' Forwards to the overload below with no caller token.
            Me.GetVendorLetterTypesAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorLetterTypesAsync(ByVal userState As Object)
            ' Reuses the cached delegate after the first call.
            If (Me.GetVendorLetterTypesOperationCompleted Is Nothing) Then
                Me.GetVendorLetterTypesOperationCompleted = AddressOf Me.OnGetVendorLetterTypesOperationCompleted
            End If
            ' No arguments: the zero-length array keeps the parameter list empty, exactly as in
            ' the blocking call.
            Me.InvokeAsync("GetVendorLetterTypes", New Object(-1) {}, Me.GetVendorLetterTypesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the context captured by InvokeAsync once the call ends, including after
        ''' cancellation.
        ''' </summary>
        Private Sub OnGetVendorLetterTypesOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached.
            If (Not (Me.GetVendorLetterTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards error and cancellation flags so subscribers can tell a failed fetch
                ' from an empty reply.
                RaiseEvent GetVendorLetterTypesCompleted(Me, New GetVendorLetterTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorNote", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveVendorNote(ByVal vendorNote As String) As String
            ' vendorNote travels as a single string element. Any structure inside it must already
            ' be in the text, because this method only serializes the string.
            Dim results() As Object = Me.Invoke("SaveVendorNote", New Object() {vendorNote})
            ' The service's answer comes back as one string, which may be Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorNote(ByVal vendorNote As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same one-slot argument array as SaveVendorNote, so both styles send the same
            ' request.
            Return Me.BeginInvoke("SaveVendorNote", New Object() {vendorNote}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorNote(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws here, not at BeginSaveVendorNote, when the save call failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorNoteAsync(ByVal vendorNote As String)
            ' Supplies Nothing as userState.
            Me.SaveVendorNoteAsync(vendorNote, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorNoteAsync(ByVal vendorNote As String, ByVal userState As Object)
            ' First use creates the completion delegate; later calls reuse it.
            If (Me.SaveVendorNoteOperationCompleted Is Nothing) Then
                Me.SaveVendorNoteOperationCompleted = AddressOf Me.OnSaveVendorNoteOperationCompleted
            End If
            ' The result arrives only through SaveVendorNoteCompleted; there is no return value to
            ' read here.
            Me.InvokeAsync("SaveVendorNote", New Object() {vendorNote}, Me.SaveVendorNoteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base-class callback to the SaveVendorNoteCompleted event.
        ''' </summary>
        Private Sub OnSaveVendorNoteOperationCompleted(ByVal arg As Object)
            ' An unsubscribed save still runs on the service, but its outcome, including any
            ' error, is never reported.
            If (Not (Me.SaveVendorNoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The arguments are copied straight from the base-class args.
                RaiseEvent SaveVendorNoteCompleted(Me, New SaveVendorNoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteVendorNote", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteVendorNote(ByVal vendorNote As String) As String
            ' Same request shape as SaveVendorNote: one string argument under a wrapper element
            ' named after this operation.
            Dim results() As Object = Me.Invoke("DeleteVendorNote", New Object() {vendorNote})
            ' Reply handling matches the other operations.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteVendorNote(ByVal vendorNote As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without blocking. Call EndDeleteVendorNote to get the reply or the
            ' exception.
            Return Me.BeginInvoke("DeleteVendorNote", New Object() {vendorNote}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteVendorNote(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for completion if needed and rethrows any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteVendorNoteAsync(ByVal vendorNote As String)
            ' No caller token is attached to this delete.
            Me.DeleteVendorNoteAsync(vendorNote, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteVendorNoteAsync(ByVal vendorNote As String, ByVal userState As Object)
            ' Lazy one-time creation of the shared callback.
            If (Me.DeleteVendorNoteOperationCompleted Is Nothing) Then
                Me.DeleteVendorNoteOperationCompleted = AddressOf Me.OnDeleteVendorNoteOperationCompleted
            End If
            ' Completion is reported through OnDeleteVendorNoteOperationCompleted.
            Me.InvokeAsync("DeleteVendorNote", New Object() {vendorNote}, Me.DeleteVendorNoteOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Re-raises the delete's outcome as DeleteVendorNoteCompleted.
        ''' </summary>
        Private Sub OnDeleteVendorNoteOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached, so errors from the delete are then lost.
            If (Not (Me.DeleteVendorNoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteVendorNoteCompleted(Me, New DeleteVendorNoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOtherOwnershipStructures", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOtherOwnershipStructures() As String
            ' Zero-length argument array: this operation sends no parameters.
            Dim results() As Object = Me.Invoke("GetOtherOwnershipStructures", New Object(-1) {})
            ' Element 0 is the whole reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOtherOwnershipStructures(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same empty argument list as the blocking call.
            Return Me.BeginInvoke("GetOtherOwnershipStructures", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOtherOwnershipStructures(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows failures from the call started by BeginGetOtherOwnershipStructures.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOtherOwnershipStructuresAsync()
            ' Calls the userState overload with Nothing.
            Me.GetOtherOwnershipStructuresAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOtherOwnershipStructuresAsync(ByVal userState As Object)
            ' The delegate field is set only on the first call.
            If (Me.GetOtherOwnershipStructuresOperationCompleted Is Nothing) Then
                Me.GetOtherOwnershipStructuresOperationCompleted = AddressOf Me.OnGetOtherOwnershipStructuresOperationCompleted
            End If
            ' Returns at once; the result is raised later as GetOtherOwnershipStructuresCompleted.
            Me.InvokeAsync("GetOtherOwnershipStructures", New Object(-1) {}, Me.GetOtherOwnershipStructuresOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped completion into the typed event.
        ''' </summary>
        Private Sub OnGetOtherOwnershipStructuresOperationCompleted(ByVal arg As Object)
            ' Does nothing when there are no subscribers.
            If (Not (Me.GetOtherOwnershipStructuresCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOtherOwnershipStructuresCompleted(Me, New GetOtherOwnershipStructuresCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SearchTraining", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SearchTraining(ByVal VendorId As String, ByVal VendorTypeCode() As Integer, ByVal PeerGroup() As Integer, ByVal Status As String, ByVal CountyCode As String, ByVal CityCode As String, ByVal ZipCode As String) As String
            ' Each argument fills one slot in order, and the two Integer arrays each take a single
            ' slot whatever their length. For example, VendorTypeCode = {1, 2} and PeerGroup = {}
            ' still give a seven-element object array, with those arrays at indexes 1 and 2.
            Dim results() As Object = Me.Invoke("SearchTraining", New Object() {VendorId, VendorTypeCode, PeerGroup, Status, CountyCode, CityCode, ZipCode})
            ' The search result is returned as one string from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSearchTraining(ByVal VendorId As String, ByVal VendorTypeCode() As Integer, ByVal PeerGroup() As Integer, ByVal Status As String, ByVal CountyCode As String, ByVal CityCode As String, ByVal ZipCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same seven-slot layout as SearchTraining; changing the order here alone
            ' would send values to the wrong parameters.
            Return Me.BeginInvoke("SearchTraining", New Object() {VendorId, VendorTypeCode, PeerGroup, Status, CountyCode, CityCode, ZipCode}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSearchTraining(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws any error from the search started by BeginSearchTraining.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 holds the search result.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SearchTrainingAsync(ByVal VendorId As String, ByVal VendorTypeCode() As Integer, ByVal PeerGroup() As Integer, ByVal Status As String, ByVal CountyCode As String, ByVal CityCode As String, ByVal ZipCode As String)
            ' Adds Nothing as the eighth argument to reach the userState overload.
            Me.SearchTrainingAsync(VendorId, VendorTypeCode, PeerGroup, Status, CountyCode, CityCode, ZipCode, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SearchTrainingAsync(ByVal VendorId As String, ByVal VendorTypeCode() As Integer, ByVal PeerGroup() As Integer, ByVal Status As String, ByVal CountyCode As String, ByVal CityCode As String, ByVal ZipCode As String, ByVal userState As Object)
            ' Creates the callback delegate only on the first call.
            If (Me.SearchTrainingOperationCompleted Is Nothing) Then
                Me.SearchTrainingOperationCompleted = AddressOf Me.OnSearchTrainingOperationCompleted
            End If
            ' The seven values keep the same positions as in the blocking call.
            Me.InvokeAsync("SearchTraining", New Object() {VendorId, VendorTypeCode, PeerGroup, Status, CountyCode, CityCode, ZipCode}, Me.SearchTrainingOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once the search ends and re-raises the outcome as SearchTrainingCompleted.
        ''' </summary>
        Private Sub OnSearchTrainingOperationCompleted(ByVal arg As Object)
            ' Skips work when nothing listens.
            If (Not (Me.SearchTrainingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are passed on as given.
                RaiseEvent SearchTrainingCompleted(Me, New SearchTrainingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodInstrumentTypes(ByVal foodInstrumentTypeId As String) As String
            ' The id is sent as a string element, even though the parameter name suggests an
            ' identifier.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentTypes", New Object() {foodInstrumentTypeId})
            ' Index 0 is the reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentTypes(ByVal foodInstrumentTypeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same single-argument layout as the blocking call.
            Return Me.BeginInvoke("GetFoodInstrumentTypes", New Object() {foodInstrumentTypeId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentTypes(ByVal asyncResult As System.IAsyncResult) As String
            ' Surfaces any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentTypesAsync(ByVal foodInstrumentTypeId As String)
            ' Defaults userState to Nothing.
            Me.GetFoodInstrumentTypesAsync(foodInstrumentTypeId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentTypesAsync(ByVal foodInstrumentTypeId As String, ByVal userState As Object)
            ' One delegate per instance, created on first use.
            If (Me.GetFoodInstrumentTypesOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentTypesOperationCompleted = AddressOf Me.OnGetFoodInstrumentTypesOperationCompleted
            End If
            ' The result is delivered through GetFoodInstrumentTypesCompleted.
            Me.InvokeAsync("GetFoodInstrumentTypes", New Object() {foodInstrumentTypeId}, Me.GetFoodInstrumentTypesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the completion to the typed event.
        ''' </summary>
        Private Sub OnGetFoodInstrumentTypesOperationCompleted(ByVal arg As Object)
            ' No handler means no event and no error report.
            If (Not (Me.GetFoodInstrumentTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentTypesCompleted(Me, New GetFoodInstrumentTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentTypeFoodItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFoodInstrumentTypeFoodItems() As String
            ' Empty argument array: this operation takes no input.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentTypeFoodItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentTypeFoodItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same empty argument list as the blocking call.
            Return Me.BeginInvoke("GetFoodInstrumentTypeFoodItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentTypeFoodItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws any failure from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentTypeFoodItemsAsync()
            ' Forwards to the userState overload with Nothing.
            Me.GetFoodInstrumentTypeFoodItemsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentTypeFoodItemsAsync(ByVal userState As Object)
            ' The cached delegate is reused after the first call.
            If (Me.GetFoodInstrumentTypeFoodItemsOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentTypeFoodItemsOperationCompleted = AddressOf Me.OnGetFoodInstrumentTypeFoodItemsOperationCompleted
            End If
            ' Returns immediately; completion goes to
            ' OnGetFoodInstrumentTypeFoodItemsOperationCompleted.
            Me.InvokeAsync("GetFoodInstrumentTypeFoodItems", New Object(-1) {}, Me.GetFoodInstrumentTypeFoodItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetFoodInstrumentTypeFoodItemsCompleted from the base-class callback.
        ''' </summary>
        Private Sub OnGetFoodInstrumentTypeFoodItemsOperationCompleted(ByVal arg As Object)
            ' Does nothing without subscribers.
            If (Not (Me.GetFoodInstrumentTypeFoodItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentTypeFoodItemsCompleted(Me, New GetFoodInstrumentTypeFoodItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentTypeFoodItemsSet", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentTypeFoodItemsSet(ByVal arrayFoodInstrumentTypes() As String) As String
            ' The braces place the whole String array in one slot, so the operation gets a single
            ' array parameter. With {"A", "B", "C"}, the object array has length 1, not 3. Passing
            ' the String array directly as the argument array would spread its items over separate
            ' parameters.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentTypeFoodItemsSet", New Object() {arrayFoodInstrumentTypes})
            ' Returns element 0 as the reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentTypeFoodItemsSet(ByVal arrayFoodInstrumentTypes() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Keeps the one-slot wrapping for the same reason as the blocking call.
            Return Me.BeginInvoke("GetFoodInstrumentTypeFoodItemsSet", New Object() {arrayFoodInstrumentTypes}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentTypeFoodItemsSet(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentTypeFoodItemsSetAsync(ByVal arrayFoodInstrumentTypes() As String)
            ' Passes the array through unchanged, with Nothing as userState.
            Me.GetFoodInstrumentTypeFoodItemsSetAsync(arrayFoodInstrumentTypes, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentTypeFoodItemsSetAsync(ByVal arrayFoodInstrumentTypes() As String, ByVal userState As Object)
            ' Creates the delegate only on the first call.
            If (Me.GetFoodInstrumentTypeFoodItemsSetOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentTypeFoodItemsSetOperationCompleted = AddressOf Me.OnGetFoodInstrumentTypeFoodItemsSetOperationCompleted
            End If
            ' Wraps the array in a one-element argument array here as well.
            Me.InvokeAsync("GetFoodInstrumentTypeFoodItemsSet", New Object() {arrayFoodInstrumentTypes}, Me.GetFoodInstrumentTypeFoodItemsSetOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Maps the untyped completion to GetFoodInstrumentTypeFoodItemsSetCompleted.
        ''' </summary>
        Private Sub OnGetFoodInstrumentTypeFoodItemsSetOperationCompleted(ByVal arg As Object)
            ' Skipped when there are no handlers.
            If (Not (Me.GetFoodInstrumentTypeFoodItemsSetCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodInstrumentTypeFoodItemsSetCompleted(Me, New GetFoodInstrumentTypeFoodItemsSetCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorsWithInvAudits", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorsWithInvAudits() As String
            ' No parameters are sent; the zero-length array describes the empty input.
            Dim results() As Object = Me.Invoke("GetVendorsWithInvAudits", New Object(-1) {})
            ' Element 0 holds the reply.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorsWithInvAudits(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same empty argument array as the blocking call.
            Return Me.BeginInvoke("GetVendorsWithInvAudits", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorsWithInvAudits(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits if needed and rethrows any error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The reply is read from index 0, like every other operation.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorsWithInvAuditsAsync()
            ' Delegates to the userState overload with Nothing, so handlers receive no caller
            ' token.
            Me.GetVendorsWithInvAuditsAsync(Nothing)
        End Sub

    End Class
    
End Namespace
