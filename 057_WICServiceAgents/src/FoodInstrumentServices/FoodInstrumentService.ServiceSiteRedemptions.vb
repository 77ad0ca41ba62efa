' Provides client calls to a remote SOAP food instrument service, covering service-site
' redemptions, reprint and signature saves, food instrument set lookups and EBT issuance lookups.
' Every operation follows one shape. A synchronous method packs its arguments into an object array
' for SoapHttpClientProtocol.Invoke and unwraps the first result. A Begin/End pair does the same
' through the IAsyncResult pattern, and two Async overloads start an event-based call. The
' event-based path caches a per-operation completion delegate in a field, hands it to InvokeAsync,
' and that handler raises the matching Completed event only when something has subscribed. Only
' the synchronous methods carry the SOAP and compression attributes; the other variants reach
' those settings through the operation name string they pass to the base class.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports WIC.Web.Services.Compression

Namespace FoodInstrumentServices
Partial Public Class FoodInstrumentService
	Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' The SOAPAction is written as two constant pieces joined with &amp;, which the compiler fuses
    ''' into one string that must still match the service's action URI exactly. Wrapped literal
    ''' style sends the parameters as child elements of a single element named after the operation,
    ''' inside the request namespace.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetServiceSiteRedemptionsByFo" & _
        "odInstrumentSetId", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtension()> _
    Public Function GetServiceSiteRedemptionsByFoodInstrumentSetId(ByVal FoodInstrumentSetId As String) As String
        ' Invoke looks up the operation's SOAP settings by this name string, so it must equal this
        ' method's own name. The Begin and Async variants below pass the same string and depend on
        ' the attributes declared here. Argument values are matched to parameters by position, so
        ' the array order must follow the parameter list.
        Dim results() As Object = Me.Invoke("GetServiceSiteRedemptionsByFoodInstrumentSetId", New Object() {FoodInstrumentSetId})
        ' In the wrapped style the return value is the first element of the results. A Nothing
        ' reply stays Nothing through CType, and a SOAP fault is thrown by Invoke before this line
        ' runs.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Starts the same request without blocking; callback runs when the reply arrives and
    ''' asyncState is handed back on the IAsyncResult. The result, or any error, only comes out
    ''' through the End method below, so every Begin call needs a matching End call.
    ''' </summary>
    Public Function BeginGetServiceSiteRedemptionsByFoodInstrumentSetId(ByVal FoodInstrumentSetId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetServiceSiteRedemptionsByFoodInstrumentSetId", New Object() {FoodInstrumentSetId}, callback, asyncState)
    End Function

    Public Function EndGetServiceSiteRedemptionsByFoodInstrumentSetId(ByVal asyncResult As System.IAsyncResult) As String
        ' EndInvoke waits if the request has not finished and rethrows any failure from it, so
        ' errors from a Begin call surface here rather than inside the callback.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' Forwards with Nothing as user state. Nothing is not tracked as a unique token, so several
    ''' such calls may be outstanding together, but none of them can then be singled out for
    ''' CancelAsync.
    ''' </summary>
    Public Overloads Sub GetServiceSiteRedemptionsByFoodInstrumentSetIdAsync(ByVal FoodInstrumentSetId As String)
        Me.GetServiceSiteRedemptionsByFoodInstrumentSetIdAsync(FoodInstrumentSetId, Nothing)
    End Sub

    Public Overloads Sub GetServiceSiteRedemptionsByFoodInstrumentSetIdAsync(ByVal FoodInstrumentSetId As String, ByVal userState As Object)
        ' The delegate is built on the first Async call and kept in the field, so later calls on
        ' this instance reuse the same completion handler.
        If (Me.GetServiceSiteRedemptionsByFoodInstrumentSetIdOperationCompleted Is Nothing) Then
            Me.GetServiceSiteRedemptionsByFoodInstrumentSetIdOperationCompleted = AddressOf Me.OnGetServiceSiteRedemptionsByFoodInstrumentSetIdOperationCompleted
        End If
        ' InvokeAsync captures the current synchronization context and posts the completion back
        ' through it, so a caller on a UI thread gets the event on that thread. A non-Nothing
        ' userState that is still pending on this instance is rejected, so concurrent calls each
        ' need their own state object.
        Me.InvokeAsync("GetServiceSiteRedemptionsByFoodInstrumentSetId", New Object() {FoodInstrumentSetId}, Me.GetServiceSiteRedemptionsByFoodInstrumentSetIdOperationCompleted, userState)
    End Sub

    Private Sub OnGetServiceSiteRedemptionsByFoodInstrumentSetIdOperationCompleted(ByVal arg As Object)
        ' The hidden backing field of the Completed event is Nothing when no handler is attached.
        ' In that case the reply is dropped without notice, including any error or cancellation.
        If (Not (Me.GetServiceSiteRedemptionsByFoodInstrumentSetIdCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The cast holds because InvokeAsync hands this callback an InvokeCompletedEventArgs.
            ' The whole Results array is passed on, and Error, Cancelled and UserState are copied
            ' across unchanged.
            RaiseEvent GetServiceSiteRedemptionsByFoodInstrumentSetIdCompleted(Me, New GetServiceSiteRedemptionsByFoodInstrumentSetIdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub


    ''' <summary>
    ''' Here the compression attribute comes before the SOAP method attribute. Attribute order has
    ''' no effect in VB, so this operation is configured the same as those that list them the other
    ''' way round.
    ''' </summary>
    <CompressionSoapExtension()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveServiceSiteRedemption", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Sub SaveServiceSiteRedemption(ByVal IssuanceNumber As Long, ByVal FoodItemId As Long, ByVal DistributionItemId As Long, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal Quantity As Decimal, ByVal ClaimAmount As Decimal, ByVal UserId As String, ByVal StateWicId As String, ByVal TransactionTypeId As Short, ByVal Note As String)
        ' The service returns no value, so the results array is never read. The call still blocks
        ' until the reply arrives and throws on a fault, which is the only sign that the save
        ' failed.
        Dim results() As Object = Me.Invoke("SaveServiceSiteRedemption", New Object() {IssuanceNumber, FoodItemId, DistributionItemId, AgencyId, ServiceSiteId, Quantity, ClaimAmount, UserId, StateWicId, TransactionTypeId, Note})
    End Sub

    ''' <summary>
    ''' Sends the same eleven values in the same order as the synchronous save. Values are tied to
    ''' parameters by position, so adding or reordering a parameter means changing every variant of
    ''' this operation together.
    ''' </summary>
    Public Function BeginSaveServiceSiteRedemption(ByVal IssuanceNumber As Long, ByVal FoodItemId As Long, ByVal DistributionItemId As Long, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal Quantity As Decimal, ByVal ClaimAmount As Decimal, ByVal UserId As String, ByVal StateWicId As String, ByVal TransactionTypeId As Short, ByVal Note As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveServiceSiteRedemption", New Object() {IssuanceNumber, FoodItemId, DistributionItemId, AgencyId, ServiceSiteId, Quantity, ClaimAmount, UserId, StateWicId, TransactionTypeId, Note}, callback, asyncState)
    End Function

    Public Sub EndSaveServiceSiteRedemption(ByVal asyncResult As System.IAsyncResult)
        ' EndInvoke is called only for its side effects: it waits for completion and rethrows any
        ' failure. Without it, errors from an asynchronous save would never be observed.
        Dim results() As Object = Me.EndInvoke(asyncResult)
    End Sub

    Public Overloads Sub SaveServiceSiteRedemptionAsync(ByVal IssuanceNumber As Long, ByVal FoodItemId As Long, ByVal DistributionItemId As Long, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal Quantity As Decimal, ByVal ClaimAmount As Decimal, ByVal UserId As String, ByVal StateWicId As String, ByVal TransactionTypeId As Short, ByVal Note As String)
        ' Forwards with Nothing as user state, like the other single-call overloads.
        Me.SaveServiceSiteRedemptionAsync(IssuanceNumber, FoodItemId, DistributionItemId, AgencyId, ServiceSiteId, Quantity, ClaimAmount, UserId, StateWicId, TransactionTypeId, Note, Nothing)
    End Sub

    Public Overloads Sub SaveServiceSiteRedemptionAsync(ByVal IssuanceNumber As Long, ByVal FoodItemId As Long, ByVal DistributionItemId As Long, ByVal AgencyId As String, ByVal ServiceSiteId As String, ByVal Quantity As Decimal, ByVal ClaimAmount As Decimal, ByVal UserId As String, ByVal StateWicId As String, ByVal TransactionTypeId As Short, ByVal Note As String, ByVal userState As Object)
        If (Me.SaveServiceSiteRedemptionOperationCompleted Is Nothing) Then
            Me.SaveServiceSiteRedemptionOperationCompleted = AddressOf Me.OnSaveServiceSiteRedemptionOperationCompleted
        End If
        ' The Decimal quantity and claim amount and the Short transaction type are boxed into the
        ' array as given. No rounding or range check happens on the client, so values reach the
        ' service exactly as the caller passed them.
        Me.InvokeAsync("SaveServiceSiteRedemption", New Object() {IssuanceNumber, FoodItemId, DistributionItemId, AgencyId, ServiceSiteId, Quantity, ClaimAmount, UserId, StateWicId, TransactionTypeId, Note}, Me.SaveServiceSiteRedemptionOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Reached only through the delegate cached in SaveServiceSiteRedemptionOperationCompleted. It
    ''' runs once per completed, failed or cancelled asynchronous save.
    ''' </summary>
    Private Sub OnSaveServiceSiteRedemptionOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveServiceSiteRedemptionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The save has no return value, so plain AsyncCompletedEventArgs is used. Handlers
            ' learn only whether the call failed or was cancelled and which user state it belonged
            ' to.
            RaiseEvent SaveServiceSiteRedemptionCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub


    ''' <summary>
    ''' As with the other operations, the SOAPAction is the request namespace followed by the
    ''' operation name. A new operation copied from this one has to change both together.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveReprintData", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtension()> _
    Public Function SaveReprintData(ByVal selectedFISets As String, ByVal reprintFoodInstruments As String, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal replaceSet As Boolean) As String
        ' The four values go out in parameter order, and replaceSet travels as an XML boolean. The
        ' string result is returned unparsed, so any structure inside it is left to the caller to
        ' read.
        Dim results() As Object = Me.Invoke("SaveReprintData", New Object() {selectedFISets, reprintFoodInstruments, benefitsRePrintReasonEnum, replaceSet})
        Return CType(results(0), String)
    End Function

    Public Function BeginSaveReprintData(ByVal selectedFISets As String, ByVal reprintFoodInstruments As String, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal replaceSet As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Uses the same operation name and argument order as SaveReprintData, so it is serialized
        ' with that method's attributes.
        Return Me.BeginInvoke("SaveReprintData", New Object() {selectedFISets, reprintFoodInstruments, benefitsRePrintReasonEnum, replaceSet}, callback, asyncState)
    End Function

    Public Function EndSaveReprintData(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Any fault from the reprint save is rethrown by EndInvoke above before this cast runs.
        Return CType(results(0), String)
    End Function

    Public Overloads Sub SaveReprintDataAsync(ByVal selectedFISets As String, ByVal reprintFoodInstruments As String, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal replaceSet As Boolean)
        ' Delegates to the overload below with Nothing as user state.
        Me.SaveReprintDataAsync(selectedFISets, reprintFoodInstruments, benefitsRePrintReasonEnum, replaceSet, Nothing)
    End Sub

    Public Overloads Sub SaveReprintDataAsync(ByVal selectedFISets As String, ByVal reprintFoodInstruments As String, ByVal benefitsRePrintReasonEnum As BenefitsRePrintReasonEnum, ByVal replaceSet As Boolean, ByVal userState As Object)
        If (Me.SaveReprintDataOperationCompleted Is Nothing) Then
            Me.SaveReprintDataOperationCompleted = AddressOf Me.OnSaveReprintDataOperationCompleted
        End If
        ' Uses the field specific to SaveReprintData, so a completion here can only raise
        ' SaveReprintDataCompleted and never another operation's event.
        Me.InvokeAsync("SaveReprintData", New Object() {selectedFISets, reprintFoodInstruments, benefitsRePrintReasonEnum, replaceSet}, Me.SaveReprintDataOperationCompleted, userState)
    End Sub

    Private Sub OnSaveReprintDataOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveReprintDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results goes to SaveReprintDataCompletedEventArgs as the whole array; Error,
            ' Cancelled and UserState pass through unchanged.
            RaiseEvent SaveReprintDataCompleted(Me, New SaveReprintDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodInstrumentSignature", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtension()> _
    Public Function SaveFoodInstrumentSignature(ByVal foodInstrumentSetId As Integer, ByVal signature As String) As String
        ' Here the set id is an Integer, while the redemption lookup above takes a set id as a
        ' String. Each value is serialized by its declared type, so callers must convert to the
        ' type each operation declares.
        Dim results() As Object = Me.Invoke("SaveFoodInstrumentSignature", New Object() {foodInstrumentSetId, signature})
        Return CType(results(0), String)
    End Function

    Public Function BeginSaveFoodInstrumentSignature(ByVal foodInstrumentSetId As Integer, ByVal signature As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same name string and argument order as SaveFoodInstrumentSignature, so this variant
        ' inherits that method's SOAP and compression settings.
        Return Me.BeginInvoke("SaveFoodInstrumentSignature", New Object() {foodInstrumentSetId, signature}, callback, asyncState)
    End Function

    Public Function EndSaveFoodInstrumentSignature(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' When the reply carries no value, CType of Nothing yields Nothing rather than an empty
        ' string.
        Return CType(results(0), String)
    End Function

    Public Overloads Sub SaveFoodInstrumentSignatureAsync(ByVal foodInstrumentSetId As Integer, ByVal signature As String)
        ' Passes Nothing as user state, so this call cannot be cancelled individually.
        Me.SaveFoodInstrumentSignatureAsync(foodInstrumentSetId, signature, Nothing)
    End Sub

    Public Overloads Sub SaveFoodInstrumentSignatureAsync(ByVal foodInstrumentSetId As Integer, ByVal signature As String, ByVal userState As Object)
        If (Me.SaveFoodInstrumentSignatureOperationCompleted Is Nothing) Then
            Me.SaveFoodInstrumentSignatureOperationCompleted = AddressOf Me.OnSaveFoodInstrumentSignatureOperationCompleted
        End If
        ' If a non-Nothing userState is still pending from an earlier call, InvokeAsync rejects
        ' this one before any request is sent.
        Me.InvokeAsync("SaveFoodInstrumentSignature", New Object() {foodInstrumentSetId, signature}, Me.SaveFoodInstrumentSignatureOperationCompleted, userState)
    End Sub

    Private Sub OnSaveFoodInstrumentSignatureOperationCompleted(ByVal arg As Object)
        ' With no subscriber the signature save still runs on the service, but its outcome is not
        ' reported to the caller.
        If (Not (Me.SaveFoodInstrumentSignatureCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveFoodInstrumentSignatureCompleted(Me, New SaveFoodInstrumentSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub


    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentSets", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtension()> _
    Public Function GetFoodInstrumentSets(ByVal foodInstrumentSets As String) As String
        ' The foodInstrumentSets argument is sent as one string element; the client does not split
        ' or validate it, so its format is whatever the service expects.
        Dim results() As Object = Me.Invoke("GetFoodInstrumentSets", New Object() {foodInstrumentSets})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetFoodInstrumentSets(ByVal foodInstrumentSets As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Shares the operation name with GetFoodInstrumentSets, which supplies the SOAP settings
        ' for this call.
        Return Me.BeginInvoke("GetFoodInstrumentSets", New Object() {foodInstrumentSets}, callback, asyncState)
    End Function

    Public Function EndGetFoodInstrumentSets(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Returns the first result slot, matching the synchronous method, so both paths hand back
        ' the same string for the same request.
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetFoodInstrumentSetsAsync(ByVal foodInstrumentSets As String)
        Me.GetFoodInstrumentSetsAsync(foodInstrumentSets, Nothing)
    End Sub

    Public Overloads Sub GetFoodInstrumentSetsAsync(ByVal foodInstrumentSets As String, ByVal userState As Object)
        If (Me.GetFoodInstrumentSetsOperationCompleted Is Nothing) Then
            ' Cached on first use, as for the other operations; the field keeps the delegate for
            ' the life of this instance.
            Me.GetFoodInstrumentSetsOperationCompleted = AddressOf Me.OnGetFoodInstrumentSetsOperationCompleted
        End If
        Me.InvokeAsync("GetFoodInstrumentSets", New Object() {foodInstrumentSets}, Me.GetFoodInstrumentSetsOperationCompleted, userState)
    End Sub

    Private Sub OnGetFoodInstrumentSetsOperationCompleted(ByVal arg As Object)
        ' Skipping the raise when nobody listens also skips the cast and the args allocation.
        If (Not (Me.GetFoodInstrumentSetsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetFoodInstrumentSetsCompleted(Me, New GetFoodInstrumentSetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub


    <CompressionSoapExtension()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentSetsForMember", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetFoodInstrumentSetsForMember(ByVal stateWicID As String) As String
        ' The member is identified by a single string; the reply string is passed through without
        ' change.
        Dim results() As Object = Me.Invoke("GetFoodInstrumentSetsForMember", New Object() {stateWicID})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetFoodInstrumentSetsForMember(ByVal stateWicID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin must be paired with EndGetFoodInstrumentSetsForMember on the same IAsyncResult to
        ' get the result or its error.
        Return Me.BeginInvoke("GetFoodInstrumentSetsForMember", New Object() {stateWicID}, callback, asyncState)
    End Function

    Public Function EndGetFoodInstrumentSetsForMember(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetFoodInstrumentSetsForMemberAsync(ByVal stateWicID As String)
        ' Overload without state; it forwards Nothing to the two-argument form.
        Me.GetFoodInstrumentSetsForMemberAsync(stateWicID, Nothing)
    End Sub

    Public Overloads Sub GetFoodInstrumentSetsForMemberAsync(ByVal stateWicID As String, ByVal userState As Object)
        If (Me.GetFoodInstrumentSetsForMemberOperationCompleted Is Nothing) Then
            Me.GetFoodInstrumentSetsForMemberOperationCompleted = AddressOf Me.OnGetFoodInstrumentSetsForMemberOperationCompleted
        End If
        ' Starts the lookup and returns at once; the result arrives only through
        ' GetFoodInstrumentSetsForMemberCompleted.
        Me.InvokeAsync("GetFoodInstrumentSetsForMember", New Object() {stateWicID}, Me.GetFoodInstrumentSetsForMemberOperationCompleted, userState)
    End Sub

    Private Sub OnGetFoodInstrumentSetsForMemberOperationCompleted(ByVal arg As Object)
        ' Events are raised only when at least one handler is attached to
        ' GetFoodInstrumentSetsForMemberCompleted.
        If (Not (Me.GetFoodInstrumentSetsForMemberCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetFoodInstrumentSetsForMemberCompleted(Me, New GetFoodInstrumentSetsForMemberCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub


    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentPrints", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtension()> _
    Public Function GetFoodInstrumentPrints(ByVal statewicid As String) As String
        ' This operation takes the same kind of member identifier string as
        ' GetFoodInstrumentSetsForMember but is a separate SOAP action with its own reply.
        Dim results() As Object = Me.Invoke("GetFoodInstrumentPrints", New Object() {statewicid})
        Return CType(results(0), String)
    End Function


    Public Function BeginGetFoodInstrumentPrints(ByVal statewicid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The name string must stay identical to GetFoodInstrumentPrints for the base class to
        ' find the right SOAP settings.
        Return Me.BeginInvoke("GetFoodInstrumentPrints", New Object() {statewicid}, callback, asyncState)
    End Function

    Public Function EndGetFoodInstrumentPrints(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Rethrown errors from EndInvoke stop this line from running, so a returned value always
        ' comes from a successful reply.
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetFoodInstrumentPrintsAsync(ByVal statewicid As String)
        Me.GetFoodInstrumentPrintsAsync(statewicid, Nothing)
    End Sub

    Public Overloads Sub GetFoodInstrumentPrintsAsync(ByVal statewicid As String, ByVal userState As Object)
        If (Me.GetFoodInstrumentPrintsOperationCompleted Is Nothing) Then
            Me.GetFoodInstrumentPrintsOperationCompleted = AddressOf Me.OnGetFoodInstrumentPrintsOperationCompleted
        End If
        ' The delegate passed here is the one cached just above, so the completion always routes
        ' to OnGetFoodInstrumentPrintsOperationCompleted.
        Me.InvokeAsync("GetFoodInstrumentPrints", New Object() {statewicid}, Me.GetFoodInstrumentPrintsOperationCompleted, userState)
    End Sub

    Private Sub OnGetFoodInstrumentPrintsOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetFoodInstrumentPrintsCompletedEvent) Is Nothing) Then
            ' The argument is always InvokeCompletedEventArgs when it comes from InvokeAsync,
            ' which is the only route into this handler.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetFoodInstrumentPrintsCompleted(Me, New GetFoodInstrumentPrintsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The compression attribute is listed first here too, with the same effect as the reverse
    ''' order.
    ''' </summary>
    <CompressionSoapExtension()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetEBTFoodSetsByIssuanceNumbers", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetEBTFoodSetsByIssuanceNumbers(ByVal EBTIssuanceNumbers() As Integer) As String
        ' The whole Integer array is a single argument, so it maps to one parameter and is
        ' serialized as a list of int elements inside that parameter's element.
        Dim results() As Object = Me.Invoke("GetEBTFoodSetsByIssuanceNumbers", New Object() {EBTIssuanceNumbers})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetEBTFoodSetsByIssuanceNumbers(ByVal EBTIssuanceNumbers() As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The array reference is captured when the call starts; changing its contents before the
        ' request is serialized could change what is sent.
        Return Me.BeginInvoke("GetEBTFoodSetsByIssuanceNumbers", New Object() {EBTIssuanceNumbers}, callback, asyncState)
    End Function

    Public Function EndGetEBTFoodSetsByIssuanceNumbers(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' As with the other lookups, the reply string is returned unparsed.
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetEBTFoodSetsByIssuanceNumbersAsync(ByVal EBTIssuanceNumbers() As Integer)
        ' Forwards with Nothing as user state.
        Me.GetEBTFoodSetsByIssuanceNumbersAsync(EBTIssuanceNumbers, Nothing)
    End Sub

    Public Overloads Sub GetEBTFoodSetsByIssuanceNumbersAsync(ByVal EBTIssuanceNumbers() As Integer, ByVal userState As Object)
        If (Me.GetEBTFoodSetsByIssuanceNumbersOperationCompleted Is Nothing) Then
            Me.GetEBTFoodSetsByIssuanceNumbersOperationCompleted = AddressOf Me.OnGetEBTFoodSetsByIssuanceNumbersOperationCompleted
        End If
        ' The same array is boxed into the argument list as one element, in the same way as in the
        ' synchronous call.
        Me.InvokeAsync("GetEBTFoodSetsByIssuanceNumbers", New Object() {EBTIssuanceNumbers}, Me.GetEBTFoodSetsByIssuanceNumbersOperationCompleted, userState)
    End Sub

    Private Sub OnGetEBTFoodSetsByIssuanceNumbersOperationCompleted(ByVal arg As Object)
        ' When no handler is attached, the EBT lookup result is discarded after the call
        ' completes.
        If (Not (Me.GetEBTFoodSetsByIssuanceNumbersCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetEBTFoodSetsByIssuanceNumbersCompleted(Me, New GetEBTFoodSetsByIssuanceNumbersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetEBTIssuanceCrossRef", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtension()> _
    Public Function GetEBTIssuanceCrossRef(ByVal foodInstrumentSetId As Integer) As String
        ' The Integer set id is the only argument. The cross-reference result comes back as a
        ' string for the caller to interpret.
        Dim results() As Object = Me.Invoke("GetEBTIssuanceCrossRef", New Object() {foodInstrumentSetId})
        Return CType(results(0), String)
    End Function

    Public Function BeginGetEBTIssuanceCrossRef(ByVal foodInstrumentSetId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Same operation name as GetEBTIssuanceCrossRef, so the attributes on that method apply to
        ' this asynchronous request.
        Return Me.BeginInvoke("GetEBTIssuanceCrossRef", New Object() {foodInstrumentSetId}, callback, asyncState)
    End Function

    Public Function EndGetEBTIssuanceCrossRef(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' The call fails here with the service's exception when the request faulted, so only
        ' successful replies reach the cast.
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetEBTIssuanceCrossRefAsync(ByVal foodInstrumentSetId As Integer)
        ' The overload without state forwards Nothing, leaving the call outside CancelAsync
        ' tracking.
        Me.GetEBTIssuanceCrossRefAsync(foodInstrumentSetId, Nothing)
    End Sub

    Public Overloads Sub GetEBTIssuanceCrossRefAsync(ByVal foodInstrumentSetId As Integer, ByVal userState As Object)
        If (Me.GetEBTIssuanceCrossRefOperationCompleted Is Nothing) Then
            Me.GetEBTIssuanceCrossRefOperationCompleted = AddressOf Me.OnGetEBTIssuanceCrossRefOperationCompleted
        End If
        ' Uses the field owned by this operation, so completions are never mixed with those of the
        ' other EBT lookup.
        Me.InvokeAsync("GetEBTIssuanceCrossRef", New Object() {foodInstrumentSetId}, Me.GetEBTIssuanceCrossRefOperationCompleted, userState)
    End Sub

    Private Sub OnGetEBTIssuanceCrossRefOperationCompleted(ByVal arg As Object)
        If (Not (Me.GetEBTIssuanceCrossRefCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are copied unchanged into
            ' GetEBTIssuanceCrossRefCompletedEventArgs for the subscribers.
            RaiseEvent GetEBTIssuanceCrossRefCompleted(Me, New GetEBTIssuanceCrossRefCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

End Class
End Namespace
