' Client proxy methods that send SOAP calls to a remote vendor service and return each reply as a
' String. Most operations come in up to three styles over the same wire call: a blocking method
' built on Invoke, a Begin/End pair built on BeginInvoke and EndInvoke, and an event-based pair
' built on InvokeAsync that later raises a Completed event. The event style keeps one completion
' delegate field per operation, created on first use and reused by later calls on the same
' instance. A Begin call needs a matching End call with the IAsyncResult it returned to collect
' the reply or its error.
Option Strict On
Option Explicit On

Imports System

Namespace VendorServices
    
    Partial Public Class [VendorServices]
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function BeginLogApplicant(ByVal vendor As String, ByVal receivedApplication As String, ByVal eventId As Integer, ByVal isEvent As Boolean, ByVal followupActivityDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The base class looks up the SOAP method by this operation name, and the boxed values
            ' must follow that method's parameter order; swapping two entries would send each
            ' value under the other's element.
            Return Me.BeginInvoke("LogApplicant", New Object() {vendor, receivedApplication, eventId, isEvent, followupActivityDate}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndLogApplicant(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call begun by BeginLogApplicant finishes if it is still
            ' running, and any SOAP fault or transport error is thrown here, not in the callback,
            ' so pass the exact IAsyncResult that Begin returned.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Slot zero holds the operation's return value; a Nothing reply stays Nothing after
            ' the cast.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub LogApplicantAsync(ByVal vendor As String, ByVal receivedApplication As String, ByVal eventId As Integer, ByVal isEvent As Boolean, ByVal followupActivityDate As Date)
            ' This shortcut passes Nothing as the user state, so the UserState seen by a Completed
            ' handler is Nothing and overlapping calls cannot be told apart by it.
            Me.LogApplicantAsync(vendor, receivedApplication, eventId, isEvent, followupActivityDate, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub LogApplicantAsync(ByVal vendor As String, ByVal receivedApplication As String, ByVal eventId As Integer, ByVal isEvent As Boolean, ByVal followupActivityDate As Date, ByVal userState As Object)
            ' The completion delegate is built only on the first event-style call and then reused.
            ' Its type is SendOrPostCallback, because InvokeAsync takes its callback as that type.
            If (Me.LogApplicantOperationCompleted Is Nothing) Then
                Me.LogApplicantOperationCompleted = AddressOf Me.OnLogApplicantOperationCompleted
            End If
            ' InvokeAsync returns at once. When the call ends, the base class posts the cached
            ' callback through the synchronization context captured here, so a call started on a
            ' UI thread raises its Completed event on that thread.
            Me.InvokeAsync("LogApplicant", New Object() {vendor, receivedApplication, eventId, isEvent, followupActivityDate}, Me.LogApplicantOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Bridges the base class's completion callback to this operation's public event,
        ''' repackaging the outcome into the operation-specific arguments type.
        ''' </summary>
        Private Sub OnLogApplicantOperationCompleted(ByVal arg As Object)
            ' LogApplicantCompletedEvent is the hidden backing field Visual Basic creates for the
            ' LogApplicantCompleted event. It is Nothing when no handler is attached, and then the
            ' outcome, errors included, is not passed on anywhere.
            If (Not (Me.LogApplicantCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync hands its callback an
                ' InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed on unchanged, so a handler
                ' should check Error and Cancelled before it relies on the result.
                RaiseEvent LogApplicantCompleted(Me, New LogApplicantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SendLetters", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SendLetters(ByVal vendorId As String, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal FollowupActivityTypeId As Integer, ByVal documentFileName As String, ByVal isGroupLetter As Boolean, ByVal vendorLetterType As Integer, ByVal eventDate As Date, ByVal eventDescription As String, ByVal eventSubType As Integer, ByVal letterDescription As String) As String
            ' Blocks the calling thread until the reply arrives. A SOAP fault surfaces as a
            ' SoapException, and a network failure as a WebException. The eleven values are boxed
            ' in declaration order; for example, eventDate travels as a boxed Date and never as
            ' Nothing, because Date is a value type.
            Dim results() As Object = Me.Invoke("SendLetters", New Object() {vendorId, parentId, isParentEvent, FollowupActivityTypeId, documentFileName, isGroupLetter, vendorLetterType, eventDate, eventDescription, eventSubType, letterDescription})
            ' The reply is returned as the service sent it; this proxy does not parse or check it.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginSendLetters(ByVal vendorId As String, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal FollowupActivityTypeId As Integer, ByVal documentFileName As String, ByVal isGroupLetter As Boolean, ByVal vendorLetterType As Integer, ByVal eventDate As Date, ByVal eventDescription As String, ByVal eventSubType As Integer, ByVal letterDescription As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same eleven-element request array as SendLetters. The callback runs on a
            ' thread the base class picks, which need not be the caller's thread, unlike the event
            ' style below.
            Return Me.BeginInvoke("SendLetters", New Object() {vendorId, parentId, isParentEvent, FollowupActivityTypeId, documentFileName, isGroupLetter, vendorLetterType, eventDate, eventDescription, eventSubType, letterDescription}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSendLetters(ByVal asyncResult As System.IAsyncResult) As String
            ' Call this once for each BeginSendLetters, with that call's IAsyncResult. Errors
            ' raised during the request come out here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub SendLettersAsync(ByVal vendorId As String, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal FollowupActivityTypeId As Integer, ByVal documentFileName As String, ByVal isGroupLetter As Boolean, ByVal vendorLetterType As Integer, ByVal eventDate As Date, ByVal eventDescription As String, ByVal eventSubType As Integer, ByVal letterDescription As String)
            ' Delegates with a Nothing user state, so every call made through this overload
            ' reports the same UserState.
            Me.SendLettersAsync(vendorId, parentId, isParentEvent, FollowupActivityTypeId, documentFileName, isGroupLetter, vendorLetterType, eventDate, eventDescription, eventSubType, letterDescription, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SendLettersAsync(ByVal vendorId As String, ByVal parentId As Integer, ByVal isParentEvent As Boolean, ByVal FollowupActivityTypeId As Integer, ByVal documentFileName As String, ByVal isGroupLetter As Boolean, ByVal vendorLetterType As Integer, ByVal eventDate As Date, ByVal eventDescription As String, ByVal eventSubType As Integer, ByVal letterDescription As String, ByVal userState As Object)
            ' Shared by every SendLettersAsync call on this instance. A second call finds the
            ' field already set and skips the assignment.
            If (Me.SendLettersOperationCompleted Is Nothing) Then
                Me.SendLettersOperationCompleted = AddressOf Me.OnSendLettersOperationCompleted
            End If
            ' The base class tracks pending calls by userState, and CancelAsync takes that same
            ' value, so overlapping calls that need telling apart or cancelling one at a time
            ' should each pass a distinct state object.
            Me.InvokeAsync("SendLetters", New Object() {vendorId, parentId, isParentEvent, FollowupActivityTypeId, documentFileName, isGroupLetter, vendorLetterType, eventDate, eventDescription, eventSubType, letterDescription}, Me.SendLettersOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Runs when an asynchronous SendLetters call finishes, whether it succeeded, failed or was
        ''' cancelled.
        ''' </summary>
        Private Sub OnSendLettersOperationCompleted(ByVal arg As Object)
            ' With no subscriber to SendLettersCompleted, the reply is not delivered anywhere, so
            ' attach the handler before calling SendLettersAsync.
            If (Not (Me.SendLettersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event arguments carry the raw Results array together with the error and
                ' cancellation flags; the operation-specific arguments class decides how the
                ' String is exposed.
                RaiseEvent SendLettersCompleted(Me, New SendLettersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorLetterType", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorLetterType(ByVal VendorLetterTypeEnum As Integer) As String
            ' The Integer is sent as is. Which text comes back for a given value depends only on
            ' the service's reply, not on any table in this proxy.
            Dim results() As Object = Me.Invoke("GetVendorLetterType", New Object() {VendorLetterTypeEnum})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetVendorLetterType(ByVal VendorLetterTypeEnum As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' One-element request array, as in the blocking GetVendorLetterType; the callback and
            ' asyncState are handed to BeginInvoke untouched.
            Return Me.BeginInvoke("GetVendorLetterType", New Object() {VendorLetterTypeEnum}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetVendorLetterType(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows here any error from the call started by BeginGetVendorLetterType.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetVendorLetterTypeAsync(ByVal VendorLetterTypeEnum As Integer)
            ' Forwards to the overload below with Nothing as the user state.
            Me.GetVendorLetterTypeAsync(VendorLetterTypeEnum, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetVendorLetterTypeAsync(ByVal VendorLetterTypeEnum As Integer, ByVal userState As Object)
            ' The delegate is created lazily, so an instance that never uses the event style never
            ' allocates it.
            If (Me.GetVendorLetterTypeOperationCompleted Is Nothing) Then
                Me.GetVendorLetterTypeOperationCompleted = AddressOf Me.OnGetVendorLetterTypeOperationCompleted
            End If
            ' The Integer is boxed into a one-element array, matching the single parameter of the
            ' blocking method.
            Me.InvokeAsync("GetVendorLetterType", New Object() {VendorLetterTypeEnum}, Me.GetVendorLetterTypeOperationCompleted, userState)
        End Sub

        Private Sub OnGetVendorLetterTypeOperationCompleted(ByVal arg As Object)
            ' Checks the event's backing field: Nothing means no handler is attached and nothing
            ' is raised.
            If (Not (Me.GetVendorLetterTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The raised event carries this proxy as the sender, so one handler can serve
                ' several proxy instances.
                RaiseEvent GetVendorLetterTypeCompleted(Me, New GetVendorLetterTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorLetterTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetVendorLetterTypes() As String
            ' New Object(-1) {} is an empty array, because a Visual Basic array bound gives the
            ' last index, so -1 means zero elements. That matches an operation with no parameters.
            Dim results() As Object = Me.Invoke("GetVendorLetterTypes", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetVendorLetterTypes(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same empty argument array as the blocking call; only the callback and
            ' state differ.
            Return Me.BeginInvoke("GetVendorLetterTypes", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetVendorLetterTypes(ByVal asyncResult As System.IAsyncResult) As String
            ' Call this after BeginGetVendorLetterTypes, with its IAsyncResult, to get the reply
            ' string or the call's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetVendorLetterTypesAsync()
            ' Parameterless shortcut that passes Nothing as the user state.
            Me.GetVendorLetterTypesAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetVendorLetterTypesAsync(ByVal userState As Object)
            ' Same lazy delegate setup as the other operations, kept in this operation's own
            ' field, so the operations do not interfere with each other.
            If (Me.GetVendorLetterTypesOperationCompleted Is Nothing) Then
                Me.GetVendorLetterTypesOperationCompleted = AddressOf Me.OnGetVendorLetterTypesOperationCompleted
            End If
            ' An empty argument array is still required, because InvokeAsync expects an array and
            ' not Nothing.
            Me.InvokeAsync("GetVendorLetterTypes", New Object(-1) {}, Me.GetVendorLetterTypesOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Completion bridge for GetVendorLetterTypes; it runs on the context captured when
        ''' GetVendorLetterTypesAsync was called.
        ''' </summary>
        Private Sub OnGetVendorLetterTypesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorLetterTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Builds GetVendorLetterTypesCompletedEventArgs from the four values the base
                ' class reported.
                RaiseEvent GetVendorLetterTypesCompleted(Me, New GetVendorLetterTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorNote", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SaveVendorNote(ByVal vendorNote As String) As String
            ' The note travels as a single String element. Whatever structure it holds is up to
            ' the service, and this proxy does not look inside it.
            Dim results() As Object = Me.Invoke("SaveVendorNote", New Object() {vendorNote})
            ' The reply string is returned as the service sent it; deciding whether it means
            ' success is left to the caller.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginSaveVendorNote(ByVal vendorNote As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the SaveVendorNote request without blocking. The returned IAsyncResult must
            ' be given to EndSaveVendorNote.
            Return Me.BeginInvoke("SaveVendorNote", New Object() {vendorNote}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSaveVendorNote(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks if the save has not finished yet, then returns slot zero of the reply or
            ' throws the call's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub SaveVendorNoteAsync(ByVal vendorNote As String)
            ' Passes Nothing as the user state to the full overload.
            Me.SaveVendorNoteAsync(vendorNote, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SaveVendorNoteAsync(ByVal vendorNote As String, ByVal userState As Object)
            ' The delegate field is reused, so later SaveVendorNoteAsync calls share one callback.
            If (Me.SaveVendorNoteOperationCompleted Is Nothing) Then
                Me.SaveVendorNoteOperationCompleted = AddressOf Me.OnSaveVendorNoteOperationCompleted
            End If
            ' The note is boxed into a one-element array, in the same order as the blocking
            ' SaveVendorNote.
            Me.InvokeAsync("SaveVendorNote", New Object() {vendorNote}, Me.SaveVendorNoteOperationCompleted, userState)
        End Sub

        Private Sub OnSaveVendorNoteOperationCompleted(ByVal arg As Object)
            ' Without a SaveVendorNoteCompleted handler, the save's outcome, including an error,
            ' is not passed on anywhere.
            If (Not (Me.SaveVendorNoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveVendorNoteCompleted(Me, New SaveVendorNoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteVendorNote", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function DeleteVendorNote(ByVal vendorNote As String) As String
            ' Same single-string request form as SaveVendorNote, sent under the operation name
            ' DeleteVendorNote; the reply string is returned untouched.
            Dim results() As Object = Me.Invoke("DeleteVendorNote", New Object() {vendorNote})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginDeleteVendorNote(ByVal vendorNote As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the delete without blocking. The callback receives the IAsyncResult that must
            ' be given to EndDeleteVendorNote.
            Return Me.BeginInvoke("DeleteVendorNote", New Object() {vendorNote}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndDeleteVendorNote(ByVal asyncResult As System.IAsyncResult) As String
            ' Throws any error from the delete here, on the thread that calls End.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub DeleteVendorNoteAsync(ByVal vendorNote As String)
            ' Shortcut with Nothing as the user state.
            Me.DeleteVendorNoteAsync(vendorNote, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub DeleteVendorNoteAsync(ByVal vendorNote As String, ByVal userState As Object)
            ' The delegate is created on the first DeleteVendorNoteAsync call and kept for later
            ' calls.
            If (Me.DeleteVendorNoteOperationCompleted Is Nothing) Then
                Me.DeleteVendorNoteOperationCompleted = AddressOf Me.OnDeleteVendorNoteOperationCompleted
            End If
            ' The completion reaches OnDeleteVendorNoteOperationCompleted through the cached
            ' delegate, on the context captured by this call.
            Me.InvokeAsync("DeleteVendorNote", New Object() {vendorNote}, Me.DeleteVendorNoteOperationCompleted, userState)
        End Sub

        Private Sub OnDeleteVendorNoteOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing when no handler is subscribed, and then no
            ' event is raised.
            If (Not (Me.DeleteVendorNoteCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base class's outcome through without inspecting Error or Cancelled.
                RaiseEvent DeleteVendorNoteCompleted(Me, New DeleteVendorNoteCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetOtherOwnershipStructures", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetOtherOwnershipStructures() As String
            ' A call with no arguments, sent as an empty array; the reply is a single string.
            Dim results() As Object = Me.Invoke("GetOtherOwnershipStructures", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetOtherOwnershipStructures(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Empty argument array, as in the blocking GetOtherOwnershipStructures.
            Return Me.BeginInvoke("GetOtherOwnershipStructures", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetOtherOwnershipStructures(ByVal asyncResult As System.IAsyncResult) As String
            ' Pair with BeginGetOtherOwnershipStructures; its error, if any, surfaces here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetOtherOwnershipStructuresAsync()
            ' Forwards with Nothing as the user state.
            Me.GetOtherOwnershipStructuresAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetOtherOwnershipStructuresAsync(ByVal userState As Object)
            ' Same lazy, per-instance delegate caching as the other operations.
            If (Me.GetOtherOwnershipStructuresOperationCompleted Is Nothing) Then
                Me.GetOtherOwnershipStructuresOperationCompleted = AddressOf Me.OnGetOtherOwnershipStructuresOperationCompleted
            End If
            ' Returns at once; the outcome arrives later through
            ' GetOtherOwnershipStructuresCompleted.
            Me.InvokeAsync("GetOtherOwnershipStructures", New Object(-1) {}, Me.GetOtherOwnershipStructuresOperationCompleted, userState)
        End Sub

        Private Sub OnGetOtherOwnershipStructuresOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the reply is not passed on anywhere.
            If (Not (Me.GetOtherOwnershipStructuresCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is handed back as given to GetOtherOwnershipStructuresAsync, so a
                ' handler can match the reply to its request.
                RaiseEvent GetOtherOwnershipStructuresCompleted(Me, New GetOtherOwnershipStructuresCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SearchTraining", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function SearchTraining(ByVal VendorId As String, ByVal VendorTypeCode() As Integer, ByVal PeerGroup() As Integer, ByVal Status As String, ByVal CountyCode As String, ByVal CityCode As String, ByVal ZipCode As String) As String
            ' Each Integer array is boxed as one element, so the request array always has seven
            ' entries, not one per code. For example, with VendorTypeCode {1, 2}, element 1 holds
            ' that whole two-item array. A Nothing array is placed in its slot as Nothing.
            Dim results() As Object = Me.Invoke("SearchTraining", New Object() {VendorId, VendorTypeCode, PeerGroup, Status, CountyCode, CityCode, ZipCode})
            ' The reply is a single string however many filters were given.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginSearchTraining(ByVal VendorId As String, ByVal VendorTypeCode() As Integer, ByVal PeerGroup() As Integer, ByVal Status As String, ByVal CountyCode As String, ByVal CityCode As String, ByVal ZipCode As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same seven-element layout as the blocking SearchTraining, with the two arrays each
            ' kept as a single element.
            Return Me.BeginInvoke("SearchTraining", New Object() {VendorId, VendorTypeCode, PeerGroup, Status, CountyCode, CityCode, ZipCode}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSearchTraining(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns slot zero from the finished search or throws its error. It must receive the
            ' IAsyncResult from BeginSearchTraining.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub SearchTrainingAsync(ByVal VendorId As String, ByVal VendorTypeCode() As Integer, ByVal PeerGroup() As Integer, ByVal Status As String, ByVal CountyCode As String, ByVal CityCode As String, ByVal ZipCode As String)
            ' Passes Nothing as the user state after the seven search values.
            Me.SearchTrainingAsync(VendorId, VendorTypeCode, PeerGroup, Status, CountyCode, CityCode, ZipCode, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SearchTrainingAsync(ByVal VendorId As String, ByVal VendorTypeCode() As Integer, ByVal PeerGroup() As Integer, ByVal Status As String, ByVal CountyCode As String, ByVal CityCode As String, ByVal ZipCode As String, ByVal userState As Object)
            ' The completion delegate for SearchTraining is built only once per instance.
            If (Me.SearchTrainingOperationCompleted Is Nothing) Then
                Me.SearchTrainingOperationCompleted = AddressOf Me.OnSearchTrainingOperationCompleted
            End If
            ' The arrays keep their positions 1 and 2 in the request array, matching the parameter
            ' order of the blocking method.
            Me.InvokeAsync("SearchTraining", New Object() {VendorId, VendorTypeCode, PeerGroup, Status, CountyCode, CityCode, ZipCode}, Me.SearchTrainingOperationCompleted, userState)
        End Sub

        Private Sub OnSearchTrainingOperationCompleted(ByVal arg As Object)
            ' Raises nothing when SearchTrainingCompleted has no handler.
            If (Not (Me.SearchTrainingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The sender is this proxy, and the four completion values pass through unchanged.
                RaiseEvent SearchTrainingCompleted(Me, New SearchTrainingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentTypes", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetFoodInstrumentTypes(ByVal foodInstrumentTypeId As String) As String
            ' The identifier is declared as a String, so it is sent as text even when it holds
            ' digits.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentTypes", New Object() {foodInstrumentTypeId})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetFoodInstrumentTypes(ByVal foodInstrumentTypeId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' One-element request array holding the identifier, as in the blocking
            ' GetFoodInstrumentTypes.
            Return Me.BeginInvoke("GetFoodInstrumentTypes", New Object() {foodInstrumentTypeId}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetFoodInstrumentTypes(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the result of BeginGetFoodInstrumentTypes; a failed call throws here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentTypesAsync(ByVal foodInstrumentTypeId As String)
            ' Shortcut with Nothing as the user state.
            Me.GetFoodInstrumentTypesAsync(foodInstrumentTypeId, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentTypesAsync(ByVal foodInstrumentTypeId As String, ByVal userState As Object)
            ' The delegate is cached in this operation's own field on first use.
            If (Me.GetFoodInstrumentTypesOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentTypesOperationCompleted = AddressOf Me.OnGetFoodInstrumentTypesOperationCompleted
            End If
            ' Non-blocking counterpart of GetFoodInstrumentTypes; the reply arrives through the
            ' Completed event.
            Me.InvokeAsync("GetFoodInstrumentTypes", New Object() {foodInstrumentTypeId}, Me.GetFoodInstrumentTypesOperationCompleted, userState)
        End Sub

        Private Sub OnGetFoodInstrumentTypesOperationCompleted(ByVal arg As Object)
            ' Only raises the event when at least one handler is attached.
            If (Not (Me.GetFoodInstrumentTypesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome in GetFoodInstrumentTypesCompletedEventArgs for the handler.
                RaiseEvent GetFoodInstrumentTypesCompleted(Me, New GetFoodInstrumentTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentTypeFoodItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetFoodInstrumentTypeFoodItems() As String
            ' No parameters, so an empty array is sent; the reply is one string.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentTypeFoodItems", New Object(-1) {})
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetFoodInstrumentTypeFoodItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same empty argument array as the blocking call.
            Return Me.BeginInvoke("GetFoodInstrumentTypeFoodItems", New Object(-1) {}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetFoodInstrumentTypeFoodItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the call begun by BeginGetFoodInstrumentTypeFoodItems ends, then
            ' returns slot zero or throws.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentTypeFoodItemsAsync()
            ' Forwards with Nothing as the user state.
            Me.GetFoodInstrumentTypeFoodItemsAsync(Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentTypeFoodItemsAsync(ByVal userState As Object)
            ' The completion delegate is built once, then reused by every later call on this
            ' instance.
            If (Me.GetFoodInstrumentTypeFoodItemsOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentTypeFoodItemsOperationCompleted = AddressOf Me.OnGetFoodInstrumentTypeFoodItemsOperationCompleted
            End If
            ' Returns at once; completion is posted back through the context captured here.
            Me.InvokeAsync("GetFoodInstrumentTypeFoodItems", New Object(-1) {}, Me.GetFoodInstrumentTypeFoodItemsOperationCompleted, userState)
        End Sub

        Private Sub OnGetFoodInstrumentTypeFoodItemsOperationCompleted(ByVal arg As Object)
            ' Skips raising the event when no handler is attached.
            If (Not (Me.GetFoodInstrumentTypeFoodItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Repackages the base class's results for GetFoodInstrumentTypeFoodItemsCompleted
                ' handlers.
                RaiseEvent GetFoodInstrumentTypeFoodItemsCompleted(Me, New GetFoodInstrumentTypeFoodItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentTypeFoodItemsSet", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Public Function GetFoodInstrumentTypeFoodItemsSet(ByVal arrayFoodInstrumentTypes() As String) As String
            ' The outer New Object() {...} wraps the whole String array as one argument. Without
            ' it, array covariance would let the String array itself stand for the argument list,
            ' and a three-name array would look like three separate parameters.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentTypeFoodItemsSet", New Object() {arrayFoodInstrumentTypes})
            ' Returns the service's single reply string for the whole set of types.
            Return CType(results(0),String)
        End Function

        '''<remarks/>
        Public Function BeginGetFoodInstrumentTypeFoodItemsSet(ByVal arrayFoodInstrumentTypes() As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Builds the same one-element wrapped array as the blocking call. The returned
            ' IAsyncResult must later be passed to EndInvoke to read the reply or surface its
            ' error.
            Return Me.BeginInvoke("GetFoodInstrumentTypeFoodItemsSet", New Object() {arrayFoodInstrumentTypes}, callback, asyncState)
        End Function

    End Class

End Namespace
