' Client-side SOAP proxy members that send food instrument disposition lookups, a formula
' participation average report, rejection and food item lookups, a food item save and a
' paid-items-without-issuance query to a remote web service, then return its reply as a string or
' DataSet. Each operation goes through the SoapHttpClientProtocol base in up to three styles: a
' blocking call via Invoke, a Begin/End pair via BeginInvoke and EndInvoke, and an event-based
' Async overload via InvokeAsync. The Async path creates a completion delegate the first time it
' is used and stores it in a field. That delegate's handler wraps the base class's
' InvokeCompletedEventArgs in an operation-specific args type and raises the matching Completed
' event. Parameters travel as an Object array, and the base class maps its elements onto the
' attributed synchronous function's parameters by position.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The base class reads this action URI and these namespaces by reflecting on the method
        ''' whose name is passed to Invoke, BeginInvoke and InvokeAsync. The Begin and Async members
        ''' below share this attribute set only while that string equals this function's name.
        ''' Literal use with Wrapped style sends the parameters as child elements of a wrapper named
        ''' after the operation, and each element is named after its parameter.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentDisposition"& _ 
            "", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFoodInstrumentDisposition(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date, ByVal paidDateWindowInDays As Integer) As String
            ' Invoke blocks until the reply arrives. A SOAP fault surfaces as a SoapException and
            ' a transport failure as a WebException, and neither is caught here. Array positions
            ' map onto this function's parameters, so searchValue must stay second and
            ' paidDateWindowInDays fifth.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentDisposition", New Object() {searchBy, searchValue, participationDate, paidDate, paidDateWindowInDays})
            ' The return value is the first element of results. CType yields Nothing when that
            ' element is Nothing and throws InvalidCastException if it is not a string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking. The callback runs when the request finishes,
        ''' and asyncState comes back through the returned IAsyncResult without being sent to the
        ''' service.
        ''' </summary>
        Public Function BeginGetFoodInstrumentDisposition(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date, ByVal paidDateWindowInDays As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentDisposition", New Object() {searchBy, searchValue, participationDate, paidDate, paidDateWindowInDays}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodInstrumentDisposition(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running and rethrows any failure from it, so
            ' errors on the Begin path appear when this method is called, not when the callback
            ' starts.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so a Completed handler cannot tell concurrent calls of this
        ''' operation apart by their UserState.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentDispositionAsync(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date, ByVal paidDateWindowInDays As Integer)
            Me.GetFoodInstrumentDispositionAsync(searchBy, searchValue, participationDate, paidDate, paidDateWindowInDays, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodInstrumentDispositionAsync(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date, ByVal paidDateWindowInDays As Integer, ByVal userState As Object)
            ' The completion delegate is created on first use and kept in the field, so later
            ' calls pass the same delegate instead of allocating a new one.
            If (Me.GetFoodInstrumentDispositionOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentDispositionOperationCompleted = AddressOf Me.OnGetFoodInstrumentDispositionOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply or an error arrives, the base class
            ' calls the stored delegate with an InvokeCompletedEventArgs on the synchronization
            ' context captured by this call, for example the UI thread of a forms application.
            Me.InvokeAsync("GetFoodInstrumentDisposition", New Object() {searchBy, searchValue, participationDate, paidDate, paidDateWindowInDays}, Me.GetFoodInstrumentDispositionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the base class's completion data as Object. On the InvokeAsync path arg is an
        ''' InvokeCompletedEventArgs, so the cast below holds there.
        ''' </summary>
        Private Sub OnGetFoodInstrumentDispositionOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing while no handler is attached. In that case the
            ' cast and the args allocation are skipped, and the result and any error the call
            ' carried are dropped.
            If (Not (Me.GetFoodInstrumentDispositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged into the
                ' operation-specific args type, so handlers see the same error and cancellation
                ' flags the base class reported.
                RaiseEvent GetFoodInstrumentDispositionCompleted(Me, New GetFoodInstrumentDispositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is built by joining two literals and must be edited as one string.
        ''' Renaming any parameter of the function below changes the element name sent for it,
        ''' because wrapped literal style names each element after its parameter, so spellings such
        ''' as SixYear, EightthYear and TwelvenMonth are part of the request format.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAverageParticipantsPerFormu"& _ 
            "laType", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetAverageParticipantsPerFormulaType(ByVal FirstMonth As Integer, ByVal FirstYear As Integer, ByVal SecondMonth As Integer, ByVal SecondYear As Integer, ByVal ThirdMonth As Integer, ByVal ThirdYear As Integer, ByVal FourthMonth As Integer, ByVal FourthYear As Integer, ByVal FifthMonth As Integer, ByVal FifthYear As Integer, ByVal SixthMonth As Integer, ByVal SixYear As Integer, ByVal SeventhMonth As Integer, ByVal SeventhYear As Integer, ByVal EighthMonth As Integer, ByVal EightthYear As Integer, ByVal NinethMonth As Integer, ByVal NinethYear As Integer, ByVal TenthMonth As Integer, ByVal TenthYear As Integer, ByVal EleventhMonth As Integer, ByVal EleventhYear As Integer, ByVal TwelvenMonth As Integer, ByVal TwelvenYear As Integer, ByVal StartDate As Date, ByVal EndDateofMonth As Date, ByVal numberOfMonths As Integer, ByVal rBy As StateOfficeReportEnum, ByVal mClinicID As String, ByVal mAgencyID As String) As System.Data.DataSet
            ' Thirty values are sent in parameter order: twelve month/year pairs, then StartDate,
            ' EndDateofMonth, numberOfMonths, rBy, mClinicID and mAgencyID. Every pair is sent
            ' even when numberOfMonths is smaller, since nothing on this side trims the list.
            Dim results() As Object = Me.Invoke("GetAverageParticipantsPerFormulaType", New Object() {FirstMonth, FirstYear, SecondMonth, SecondYear, ThirdMonth, ThirdYear, FourthMonth, FourthYear, FifthMonth, FifthYear, SixthMonth, SixYear, SeventhMonth, SeventhYear, EighthMonth, EightthYear, NinethMonth, NinethYear, TenthMonth, TenthYear, EleventhMonth, EleventhYear, TwelvenMonth, TwelvenYear, StartDate, EndDateofMonth, numberOfMonths, rBy, mClinicID, mAgencyID})
            ' The first result is cast to DataSet, so each call returns the DataSet deserialized
            ' from that reply. CType throws InvalidCastException if the element holds another
            ' type.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Takes the same thirty values as the blocking call, plus callback and asyncState, which
        ''' are not sent. A change to the parameter list must be made identically in the blocking,
        ''' Begin and both Async members of this operation.
        ''' </summary>
        Public Function BeginGetAverageParticipantsPerFormulaType(ByVal FirstMonth As Integer, ByVal FirstYear As Integer, ByVal SecondMonth As Integer, ByVal SecondYear As Integer, ByVal ThirdMonth As Integer, ByVal ThirdYear As Integer, ByVal FourthMonth As Integer, ByVal FourthYear As Integer, ByVal FifthMonth As Integer, ByVal FifthYear As Integer, ByVal SixthMonth As Integer, ByVal SixYear As Integer, ByVal SeventhMonth As Integer, ByVal SeventhYear As Integer, ByVal EighthMonth As Integer, ByVal EightthYear As Integer, ByVal NinethMonth As Integer, ByVal NinethYear As Integer, ByVal TenthMonth As Integer, ByVal TenthYear As Integer, ByVal EleventhMonth As Integer, ByVal EleventhYear As Integer, ByVal TwelvenMonth As Integer, ByVal TwelvenYear As Integer, ByVal StartDate As Date, ByVal EndDateofMonth As Date, ByVal numberOfMonths As Integer, ByVal rBy As StateOfficeReportEnum, ByVal mClinicID As String, ByVal mAgencyID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAverageParticipantsPerFormulaType", New Object() {FirstMonth, FirstYear, SecondMonth, SecondYear, ThirdMonth, ThirdYear, FourthMonth, FourthYear, FifthMonth, FifthYear, SixthMonth, SixYear, SeventhMonth, SeventhYear, EighthMonth, EightthYear, NinethMonth, NinethYear, TenthMonth, TenthYear, EleventhMonth, EleventhYear, TwelvenMonth, TwelvenYear, StartDate, EndDateofMonth, numberOfMonths, rBy, mClinicID, mAgencyID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns the DataSet from the reply of the matching Begin call. A fault raised by the
        ''' service is thrown from here.
        ''' </summary>
        Public Function EndGetAverageParticipantsPerFormulaType(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetAverageParticipantsPerFormulaTypeAsync(ByVal FirstMonth As Integer, ByVal FirstYear As Integer, ByVal SecondMonth As Integer, ByVal SecondYear As Integer, ByVal ThirdMonth As Integer, ByVal ThirdYear As Integer, ByVal FourthMonth As Integer, ByVal FourthYear As Integer, ByVal FifthMonth As Integer, ByVal FifthYear As Integer, ByVal SixthMonth As Integer, ByVal SixYear As Integer, ByVal SeventhMonth As Integer, ByVal SeventhYear As Integer, ByVal EighthMonth As Integer, ByVal EightthYear As Integer, ByVal NinethMonth As Integer, ByVal NinethYear As Integer, ByVal TenthMonth As Integer, ByVal TenthYear As Integer, ByVal EleventhMonth As Integer, ByVal EleventhYear As Integer, ByVal TwelvenMonth As Integer, ByVal TwelvenYear As Integer, ByVal StartDate As Date, ByVal EndDateofMonth As Date, ByVal numberOfMonths As Integer, ByVal rBy As StateOfficeReportEnum, ByVal mClinicID As String, ByVal mAgencyID As String)
            ' Forwards all thirty values unchanged, with Nothing as userState, to the overload
            ' that takes a state object.
            Me.GetAverageParticipantsPerFormulaTypeAsync(FirstMonth, FirstYear, SecondMonth, SecondYear, ThirdMonth, ThirdYear, FourthMonth, FourthYear, FifthMonth, FifthYear, SixthMonth, SixYear, SeventhMonth, SeventhYear, EighthMonth, EightthYear, NinethMonth, NinethYear, TenthMonth, TenthYear, EleventhMonth, EleventhYear, TwelvenMonth, TwelvenYear, StartDate, EndDateofMonth, numberOfMonths, rBy, mClinicID, mAgencyID, Nothing)
        End Sub
        
        Public Overloads Sub GetAverageParticipantsPerFormulaTypeAsync(ByVal FirstMonth As Integer, ByVal FirstYear As Integer, ByVal SecondMonth As Integer, ByVal SecondYear As Integer, ByVal ThirdMonth As Integer, ByVal ThirdYear As Integer, ByVal FourthMonth As Integer, ByVal FourthYear As Integer, ByVal FifthMonth As Integer, ByVal FifthYear As Integer, ByVal SixthMonth As Integer, ByVal SixYear As Integer, ByVal SeventhMonth As Integer, ByVal SeventhYear As Integer, ByVal EighthMonth As Integer, ByVal EightthYear As Integer, ByVal NinethMonth As Integer, ByVal NinethYear As Integer, ByVal TenthMonth As Integer, ByVal TenthYear As Integer, ByVal EleventhMonth As Integer, ByVal EleventhYear As Integer, ByVal TwelvenMonth As Integer, ByVal TwelvenYear As Integer, ByVal StartDate As Date, ByVal EndDateofMonth As Date, ByVal numberOfMonths As Integer, ByVal rBy As StateOfficeReportEnum, ByVal mClinicID As String, ByVal mAgencyID As String, ByVal userState As Object)
            ' Same lazy creation of the completion delegate as the other operations, held in this
            ' operation's own field so completions of different operations never share a handler.
            If (Me.GetAverageParticipantsPerFormulaTypeOperationCompleted Is Nothing) Then
                Me.GetAverageParticipantsPerFormulaTypeOperationCompleted = AddressOf Me.OnGetAverageParticipantsPerFormulaTypeOperationCompleted
            End If
            ' This array must stay in step with the arrays in the blocking and Begin members,
            ' because all three send the same operation and the base class matches elements to
            ' parameters by position.
            Me.InvokeAsync("GetAverageParticipantsPerFormulaType", New Object() {FirstMonth, FirstYear, SecondMonth, SecondYear, ThirdMonth, ThirdYear, FourthMonth, FourthYear, FifthMonth, FifthYear, SixthMonth, SixYear, SeventhMonth, SeventhYear, EighthMonth, EightthYear, NinethMonth, NinethYear, TenthMonth, TenthYear, EleventhMonth, EleventhYear, TwelvenMonth, TwelvenYear, StartDate, EndDateofMonth, numberOfMonths, rBy, mClinicID, mAgencyID}, Me.GetAverageParticipantsPerFormulaTypeOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAverageParticipantsPerFormulaTypeOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the completion and any error are ignored.
            If (Not (Me.GetAverageParticipantsPerFormulaTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet reply stays inside the passed-through Results array, and the typed
                ' args object carries it to handlers.
                RaiseEvent GetAverageParticipantsPerFormulaTypeCompleted(Me, New GetAverageParticipantsPerFormulaTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same request shape as GetFoodInstrumentDisposition but without paidDateWindowInDays. The
        ''' action URI again spans two joined literals.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentEBTDispositio"& _ 
            "n", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFoodInstrumentEBTDisposition(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date) As String
            ' paidDate is a Date and goes out as an XML dateTime. participationDate is passed
            ' through as a plain string with no parsing on this side.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentEBTDisposition", New Object() {searchBy, searchValue, participationDate, paidDate})
            ' A Nothing first result becomes Nothing, and any non-string value raises
            ' InvalidCastException.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodInstrumentEBTDisposition(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback and asyncState stay local to this client. Only the four request values in
            ' the array reach the service.
            Return Me.BeginInvoke("GetFoodInstrumentEBTDisposition", New Object() {searchBy, searchValue, participationDate, paidDate}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodInstrumentEBTDisposition(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult returned by BeginGetFoodInstrumentEBTDisposition. Any
            ' fault from that request is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodInstrumentEBTDispositionAsync(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date)
            ' Passes Nothing as userState to the overload below.
            Me.GetFoodInstrumentEBTDispositionAsync(searchBy, searchValue, participationDate, paidDate, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodInstrumentEBTDispositionAsync(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date, ByVal userState As Object)
            ' The delegate is built once and reused, so repeated calls do not allocate new
            ' callbacks.
            If (Me.GetFoodInstrumentEBTDispositionOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentEBTDispositionOperationCompleted = AddressOf Me.OnGetFoodInstrumentEBTDispositionOperationCompleted
            End If
            ' Returns immediately. The outcome, including any exception, arrives only through the
            ' Completed event raised by the handler below.
            Me.InvokeAsync("GetFoodInstrumentEBTDisposition", New Object() {searchBy, searchValue, participationDate, paidDate}, Me.GetFoodInstrumentEBTDispositionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentEBTDispositionOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached, so subscribe before calling the Async
            ' overload to observe the result.
            If (Not (Me.GetFoodInstrumentEBTDispositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the base class's results, error, cancellation flag and user state
                ' unchanged into the typed args.
                RaiseEvent GetFoodInstrumentEBTDispositionCompleted(Me, New GetFoodInstrumentEBTDispositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' One string parameter, checkNumber, makes up the wrapped request body for this operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentRejectionInfo"& _ 
            "", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFoodInstrumentRejectionInfo(ByVal checkNumber As String) As String
            ' checkNumber is not validated on this side, and whatever string is given, including
            ' Nothing, is handed to the serializer.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentRejectionInfo", New Object() {checkNumber})
            ' The reply string is returned as received, with no parsing here.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodInstrumentRejectionInfo(ByVal checkNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the rejection lookup without blocking, and asyncState is returned through the
            ' IAsyncResult.
            Return Me.BeginInvoke("GetFoodInstrumentRejectionInfo", New Object() {checkNumber}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodInstrumentRejectionInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the matching Begin request completes, then returns its string or
            ' rethrows its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodInstrumentRejectionInfoAsync(ByVal checkNumber As String)
            ' Passes Nothing as userState to the overload below.
            Me.GetFoodInstrumentRejectionInfoAsync(checkNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodInstrumentRejectionInfoAsync(ByVal checkNumber As String, ByVal userState As Object)
            ' Creates and stores the completion delegate only on the first Async call of this
            ' operation.
            If (Me.GetFoodInstrumentRejectionInfoOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentRejectionInfoOperationCompleted = AddressOf Me.OnGetFoodInstrumentRejectionInfoOperationCompleted
            End If
            ' The check number is the only element of the request array.
            Me.InvokeAsync("GetFoodInstrumentRejectionInfo", New Object() {checkNumber}, Me.GetFoodInstrumentRejectionInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentRejectionInfoOperationCompleted(ByVal arg As Object)
            ' Skips the cast and event when no handler is subscribed.
            If (Not (Me.GetFoodInstrumentRejectionInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the base class's completion data unchanged.
                RaiseEvent GetFoodInstrumentRejectionInfoCompleted(Me, New GetFoodInstrumentRejectionInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same single checkNumber request shape as the rejection lookup, sent under its own action
        ''' URI.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItemDetailListItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFoodItemDetailListItems(ByVal checkNumber As String) As String
            ' Sends the check number and blocks for the string reply. Service faults surface as
            ' SoapException.
            Dim results() As Object = Me.Invoke("GetFoodItemDetailListItems", New Object() {checkNumber})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodItemDetailListItems(ByVal checkNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the same request; pair it with EndGetFoodItemDetailListItems.
            Return Me.BeginInvoke("GetFoodItemDetailListItems", New Object() {checkNumber}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodItemDetailListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the request started by the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodItemDetailListItemsAsync(ByVal checkNumber As String)
            ' Passes Nothing as userState.
            Me.GetFoodItemDetailListItemsAsync(checkNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodItemDetailListItemsAsync(ByVal checkNumber As String, ByVal userState As Object)
            ' Lazily creates the completion delegate, as for the other operations.
            If (Me.GetFoodItemDetailListItemsOperationCompleted Is Nothing) Then
                Me.GetFoodItemDetailListItemsOperationCompleted = AddressOf Me.OnGetFoodItemDetailListItemsOperationCompleted
            End If
            ' Completion is reported only through the event raised in the handler below.
            Me.InvokeAsync("GetFoodItemDetailListItems", New Object() {checkNumber}, Me.GetFoodItemDetailListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodItemDetailListItemsOperationCompleted(ByVal arg As Object)
            ' Ignores the completion when nobody is subscribed.
            If (Not (Me.GetFoodItemDetailListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion data through unchanged.
                RaiseEvent GetFoodItemDetailListItemsCompleted(Me, New GetFoodItemDetailListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The only operation here keyed by an Integer, sent as an XML int element named
        ''' foodItemId.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItemInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFoodItemInfo(ByVal foodItemId As Integer) As String
            ' foodItemId is boxed into the Object array. Zero or negative values are sent
            ' unchanged, since nothing here checks the range.
            Dim results() As Object = Me.Invoke("GetFoodItemInfo", New Object() {foodItemId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodItemInfo(ByVal foodItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same single-value request, started without blocking.
            Return Me.BeginInvoke("GetFoodItemInfo", New Object() {foodItemId}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodItemInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string reply or rethrows the failure of the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodItemInfoAsync(ByVal foodItemId As Integer)
            ' Passes Nothing as userState.
            Me.GetFoodItemInfoAsync(foodItemId, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodItemInfoAsync(ByVal foodItemId As Integer, ByVal userState As Object)
            ' Creates the delegate once and reuses it afterwards.
            If (Me.GetFoodItemInfoOperationCompleted Is Nothing) Then
                Me.GetFoodItemInfoOperationCompleted = AddressOf Me.OnGetFoodItemInfoOperationCompleted
            End If
            ' Returns at once, and the result arrives through the Completed event.
            Me.InvokeAsync("GetFoodItemInfo", New Object() {foodItemId}, Me.GetFoodItemInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodItemInfoOperationCompleted(ByVal arg As Object)
            ' Drops the completion if no handler is attached.
            If (Not (Me.GetFoodItemInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the unchanged completion data in the typed args.
                RaiseEvent GetFoodItemInfoCompleted(Me, New GetFoodItemInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Unlike the lookups, this operation sends data in, and foodItemInfoXml travels as string
        ''' content. The serializer escapes its markup as text rather than embedding it as XML
        ''' elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodItemInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveFoodItemInfo(ByVal foodItemInfoXml As String) As String
            ' The XML text is sent as a single string value, so a malformed document is not
            ' detected on this side.
            Dim results() As Object = Me.Invoke("SaveFoodItemInfo", New Object() {foodItemInfoXml})
            ' The service's reply string is returned as received. Nothing here inspects it for
            ' success or failure.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveFoodItemInfo(ByVal foodItemInfoXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the save without blocking. The request is already in flight when this
            ' returns.
            Return Me.BeginInvoke("SaveFoodItemInfo", New Object() {foodItemInfoXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveFoodItemInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows a fault raised by the save, which is the only place a Begin-path failure
            ' becomes visible.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveFoodItemInfoAsync(ByVal foodItemInfoXml As String)
            ' Passes Nothing as userState to the overload below.
            Me.SaveFoodItemInfoAsync(foodItemInfoXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveFoodItemInfoAsync(ByVal foodItemInfoXml As String, ByVal userState As Object)
            ' Creates the completion delegate on first use.
            If (Me.SaveFoodItemInfoOperationCompleted Is Nothing) Then
                Me.SaveFoodItemInfoOperationCompleted = AddressOf Me.OnSaveFoodItemInfoOperationCompleted
            End If
            ' Returns before the save completes. Its outcome is known only once the Completed
            ' event fires.
            Me.InvokeAsync("SaveFoodItemInfo", New Object() {foodItemInfoXml}, Me.SaveFoodItemInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFoodItemInfoOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the result of the save, including any error, is not reported to
            ' the caller.
            If (Not (Me.SaveFoodItemInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the completion data unchanged into the typed args.
                RaiseEvent SaveFoodItemInfoCompleted(Me, New SaveFoodItemInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Two integers form this request, and the action URI spans two joined literals.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetListOfPaidItemsWithoutIssua"& _ 
            "nce", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetListOfPaidItemsWithoutIssuance(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer) As String
            ' SelectedMonth and SelectedYear are not range-checked here, so a month value of 13,
            ' for example, reaches the service unchanged.
            Dim results() As Object = Me.Invoke("GetListOfPaidItemsWithoutIssuance", New Object() {SelectedMonth, SelectedYear})
            ' The first result is returned as a string, or as Nothing if the element is Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetListOfPaidItemsWithoutIssuance(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same month and year without blocking.
            Return Me.BeginInvoke("GetListOfPaidItemsWithoutIssuance", New Object() {SelectedMonth, SelectedYear}, callback, asyncState)
        End Function
        
        Public Function EndGetListOfPaidItemsWithoutIssuance(ByVal asyncResult As System.IAsyncResult) As String
            ' Returns the string reply of the matching Begin call, or rethrows its failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards the month and year with Nothing as userState to the overload that takes a state
        ''' object.
        ''' </summary>
        Public Overloads Sub GetListOfPaidItemsWithoutIssuanceAsync(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer)
            Me.GetListOfPaidItemsWithoutIssuanceAsync(SelectedMonth, SelectedYear, Nothing)
        End Sub
        
    End Class
    
End Namespace
