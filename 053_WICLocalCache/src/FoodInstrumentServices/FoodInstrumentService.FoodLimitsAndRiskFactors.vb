' Wraps a set of remote SOAP operations on food item limits, base food category limits, risk
' factor associations and issued checks, so callers can reach each one as a normal method on this
' proxy. Most operations come in three call styles: a blocking call that returns the reply, a
' Begin/End pair built on IAsyncResult, and an event-based Async form. The Async forms share one
' pattern: a completion delegate is stored on first use, the base class runs the request, and a
' private handler turns the outcome into a typed Completed event. Every call routes through the
' inherited Invoke, BeginInvoke, EndInvoke or InvokeAsync of SoapHttpClientProtocol, keyed by the
' operation name string.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Overloads Sub GetBaseCatLimitInfoAsync(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal ActiveOnly As Boolean)
            ' Passes Nothing as userState, so the caller cannot tell this call's completion apart
            ' from other pending GetBaseCatLimitInfo calls by state. The result arrives only
            ' through the GetBaseCatLimitInfoCompleted event, never as a return value.
            Me.GetBaseCatLimitInfoAsync(WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, ActiveOnly, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBaseCatLimitInfoAsync(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal ActiveOnly As Boolean, ByVal userState As Object)
            ' The completion delegate is built once per proxy instance, on the first async call,
            ' and reused after that. Every later call to this overload finds the field set and
            ' skips the AddressOf.
            If (Me.GetBaseCatLimitInfoOperationCompleted Is Nothing) Then
                Me.GetBaseCatLimitInfoOperationCompleted = AddressOf Me.OnGetBaseCatLimitInfoOperationCompleted
            End If
            ' Returns at once while the base class sends the request in the background. The six
            ' values are packed by position, so their order must match the parameter order of the
            ' SOAP method that the "GetBaseCatLimitInfo" name resolves to on this class.
            ' Reordering or dropping an element shifts every value after it onto the wrong wire
            ' element.
            Me.InvokeAsync("GetBaseCatLimitInfo", New Object() {WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, ActiveOnly}, Me.GetBaseCatLimitInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The base class calls this when the background request ends, whether it succeeded, failed
        ''' or was cancelled. It passes the outcome as an untyped Object.
        ''' </summary>
        Private Sub OnGetBaseCatLimitInfoOperationCompleted(ByVal arg As Object)
            ' In VB, Is binds tighter than Not, so this reads Not (event field Is Nothing). The
            ' hidden GetBaseCatLimitInfoCompletedEvent field that VB creates for the event stays
            ' Nothing until a handler is attached. With no subscriber, the reply, and any error it
            ' carries, is silently dropped.
            If (Not (Me.GetBaseCatLimitInfoCompletedEvent) Is Nothing) Then
                ' The base class always hands an InvokeCompletedEventArgs to this callback, so the
                ' cast holds for every call that routes here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the raw result array, error, cancel flag and caller state into the typed
                ' args. The subscriber reads the string reply from there instead of indexing the
                ' array itself.
                RaiseEvent GetBaseCatLimitInfoCompleted(Me, New GetBaseCatLimitInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItemLimits", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFoodItemLimits(ByVal foodItemID As Integer, ByVal baseFoodCategoryID As String) As String
            ' Blocks the calling thread until the reply arrives or the proxy times out. Invoke
            ' finds this method by name to read its SOAP attributes, so the string must match the
            ' method name exactly. A SOAP fault comes back as a thrown exception rather than as a
            ' result.
            Dim results() As Object = Me.Invoke("GetFoodItemLimits", New Object() {foodItemID, baseFoodCategoryID})
            ' Element 0 of the result array is the operation's return value. If the reply carries
            ' no value, CType of Nothing to String gives Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodItemLimits(ByVal foodItemID As Integer, ByVal baseFoodCategoryID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must later be
            ' handed to EndGetFoodItemLimits to collect the reply, and callback, if given, fires
            ' when the request ends.
            Return Me.BeginInvoke("GetFoodItemLimits", New Object() {foodItemID, baseFoodCategoryID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodItemLimits(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the request is still running. It also rethrows any failure from
            ' the background call, so errors from BeginGetFoodItemLimits surface here, not in
            ' Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same unpacking as the blocking form: element 0 is the return value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodItemLimitsAsync(ByVal foodItemID As Integer, ByVal baseFoodCategoryID As String)
            ' Same forwarding pattern as the other single-state overloads, with the state left as
            ' Nothing.
            Me.GetFoodItemLimitsAsync(foodItemID, baseFoodCategoryID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodItemLimitsAsync(ByVal foodItemID As Integer, ByVal baseFoodCategoryID As String, ByVal userState As Object)
            ' Shares the lazy-initialisation rule: one delegate per proxy for this operation, made
            ' on first use.
            If (Me.GetFoodItemLimitsOperationCompleted Is Nothing) Then
                Me.GetFoodItemLimitsOperationCompleted = AddressOf Me.OnGetFoodItemLimitsOperationCompleted
            End If
            ' foodItemID is boxed into the Object array next to baseFoodCategoryID. Changing its
            ' type here without also changing the SOAP method's signature would break
            ' serialization at call time.
            Me.InvokeAsync("GetFoodItemLimits", New Object() {foodItemID, baseFoodCategoryID}, Me.GetFoodItemLimitsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per completed GetFoodItemLimitsAsync request.
        ''' </summary>
        Private Sub OnGetFoodItemLimitsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised unless a handler is attached to GetFoodItemLimitsCompleted before
            ' the request finishes.
            If (Not (Me.GetFoodItemLimitsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args wrap the same four values that every completion handler in this
                ' class forwards.
                RaiseEvent GetFoodItemLimitsCompleted(Me, New GetFoodItemLimitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodItemLimits", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveFoodItemLimits(ByVal dsInput1 As System.Data.DataSet) As String
            ' The DataSet goes out as XML through the DataSet's own serialization, which carries
            ' its schema along with its rows. The reply is a plain string whose meaning is left to
            ' the service.
            Dim results() As Object = Me.Invoke("SaveFoodItemLimits", New Object() {dsInput1})
            ' A missing reply value becomes Nothing, not an empty string, so callers that compare
            ' it should allow for Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFoodItemLimits(ByVal dsInput1 As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking counterpart of SaveFoodItemLimits; dsInput1 is wrapped in a one-element
            ' array exactly as in the blocking call.
            Return Me.BeginInvoke("SaveFoodItemLimits", New Object() {dsInput1}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFoodItemLimits(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginSaveFoodItemLimits; any failure of the save
            ' is thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFoodItemLimitsAsync(ByVal dsInput1 As System.Data.DataSet)
            ' Forwards to the state-taking overload with no caller state.
            Me.SaveFoodItemLimitsAsync(dsInput1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFoodItemLimitsAsync(ByVal dsInput1 As System.Data.DataSet, ByVal userState As Object)
            ' The delegate field is tied to this operation alone, so Save and Get operations never
            ' share a completion handler.
            If (Me.SaveFoodItemLimitsOperationCompleted Is Nothing) Then
                Me.SaveFoodItemLimitsOperationCompleted = AddressOf Me.OnSaveFoodItemLimitsOperationCompleted
            End If
            ' The DataSet is serialized when the request is built, not when the call is queued, so
            ' changes the caller makes to dsInput1 before then may end up in the request.
            Me.InvokeAsync("SaveFoodItemLimits", New Object() {dsInput1}, Me.SaveFoodItemLimitsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Translates the untyped completion into the SaveFoodItemLimitsCompleted event.
        ''' </summary>
        Private Sub OnSaveFoodItemLimitsOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a failed save goes unreported in this event path.
            If (Not (Me.SaveFoodItemLimitsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The Error property of the raised args is how a save failure reaches the caller
                ' when this event form is used.
                RaiseEvent SaveFoodItemLimitsCompleted(Me, New SaveFoodItemLimitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveBaseFoodCategoryLimits", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveBaseFoodCategoryLimits(ByVal dsInput1 As System.Data.DataSet) As String
            ' Same blocking shape as SaveFoodItemLimits, but under its own operation name and SOAP
            ' action, so the two saves reach different server operations.
            Dim results() As Object = Me.Invoke("SaveBaseFoodCategoryLimits", New Object() {dsInput1})
            ' Returns the reply's first element as a string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveBaseFoodCategoryLimits(ByVal dsInput1 As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pairs with EndSaveBaseFoodCategoryLimits; the callback and asyncState are passed
            ' through unchanged to the base class.
            Return Me.BeginInvoke("SaveBaseFoodCategoryLimits", New Object() {dsInput1}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveBaseFoodCategoryLimits(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the save finishes if it has not already, then unpacks or rethrows.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Only one value is read back; the operation exposes no out parameters here.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveBaseFoodCategoryLimitsAsync(ByVal dsInput1 As System.Data.DataSet)
            ' Forwards with Nothing as userState.
            Me.SaveBaseFoodCategoryLimitsAsync(dsInput1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveBaseFoodCategoryLimitsAsync(ByVal dsInput1 As System.Data.DataSet, ByVal userState As Object)
            ' Lazy creation keeps the delegate allocation off every call after the first.
            If (Me.SaveBaseFoodCategoryLimitsOperationCompleted Is Nothing) Then
                Me.SaveBaseFoodCategoryLimitsOperationCompleted = AddressOf Me.OnSaveBaseFoodCategoryLimitsOperationCompleted
            End If
            ' Queues the save and returns to the caller immediately.
            Me.InvokeAsync("SaveBaseFoodCategoryLimits", New Object() {dsInput1}, Me.SaveBaseFoodCategoryLimitsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked by the base class with the finished call's outcome.
        ''' </summary>
        Private Sub OnSaveBaseFoodCategoryLimitsOperationCompleted(ByVal arg As Object)
            ' Raises only when a handler is attached.
            If (Not (Me.SaveBaseFoodCategoryLimitsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for SaveBaseFoodCategoryLimitsCompleted subscribers.
                RaiseEvent SaveBaseFoodCategoryLimitsCompleted(Me, New SaveBaseFoodCategoryLimitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetBaseFoodCategoryLimits", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetBaseFoodCategoryLimits(ByVal categoryToDisplay As String) As String
            ' categoryToDisplay is sent as the single wrapped parameter; the reply string is
            ' passed back unchanged.
            Dim results() As Object = Me.Invoke("GetBaseFoodCategoryLimits", New Object() {categoryToDisplay})
            ' Nothing in, Nothing out: an empty reply value converts to Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetBaseFoodCategoryLimits(ByVal categoryToDisplay As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for the same single-parameter request.
            Return Me.BeginInvoke("GetBaseFoodCategoryLimits", New Object() {categoryToDisplay}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetBaseFoodCategoryLimits(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any fault or transport error raised while fetching the limits.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Extracts the string reply from element 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetBaseFoodCategoryLimitsAsync(ByVal categoryToDisplay As String)
            ' Forwards with no caller state.
            Me.GetBaseFoodCategoryLimitsAsync(categoryToDisplay, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetBaseFoodCategoryLimitsAsync(ByVal categoryToDisplay As String, ByVal userState As Object)
            ' The completion delegate for this operation is set once and kept for the life of the
            ' proxy.
            If (Me.GetBaseFoodCategoryLimitsOperationCompleted Is Nothing) Then
                Me.GetBaseFoodCategoryLimitsOperationCompleted = AddressOf Me.OnGetBaseFoodCategoryLimitsOperationCompleted
            End If
            ' The parameter array has one element, matching the single parameter of the blocking
            ' form.
            Me.InvokeAsync("GetBaseFoodCategoryLimits", New Object() {categoryToDisplay}, Me.GetBaseFoodCategoryLimitsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetBaseFoodCategoryLimitsAsync.
        ''' </summary>
        Private Sub OnGetBaseFoodCategoryLimitsOperationCompleted(ByVal arg As Object)
            ' Skips raising when no handler is attached.
            If (Not (Me.GetBaseFoodCategoryLimitsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands results, error, cancel flag and state to the typed event args.
                RaiseEvent GetBaseFoodCategoryLimitsCompleted(Me, New GetBaseFoodCategoryLimitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveRiskFactorAssociations", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function SaveRiskFactorAssociations(ByVal dsInput1 As System.Data.DataSet) As String
            ' Sends the association DataSet and waits for the string reply.
            Dim results() As Object = Me.Invoke("SaveRiskFactorAssociations", New Object() {dsInput1})
            ' Element 0 holds the reply; it is cast, not parsed.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveRiskFactorAssociations(ByVal dsInput1 As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; the IAsyncResult it returns is the only handle for ending the
            ' call.
            Return Me.BeginInvoke("SaveRiskFactorAssociations", New Object() {dsInput1}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveRiskFactorAssociations(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the Begin call and surfaces any failure from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same cast of element 0 to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorAssociationsAsync(ByVal dsInput1 As System.Data.DataSet)
            ' Supplies Nothing as userState and defers to the full overload.
            Me.SaveRiskFactorAssociationsAsync(dsInput1, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveRiskFactorAssociationsAsync(ByVal dsInput1 As System.Data.DataSet, ByVal userState As Object)
            ' Reuses one delegate per proxy for every call to this operation.
            If (Me.SaveRiskFactorAssociationsOperationCompleted Is Nothing) Then
                Me.SaveRiskFactorAssociationsOperationCompleted = AddressOf Me.OnSaveRiskFactorAssociationsOperationCompleted
            End If
            ' Starts the save in the background with dsInput1 as its only parameter.
            Me.InvokeAsync("SaveRiskFactorAssociations", New Object() {dsInput1}, Me.SaveRiskFactorAssociationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Receives the background save's outcome from the base class.
        ''' </summary>
        Private Sub OnSaveRiskFactorAssociationsOperationCompleted(ByVal arg As Object)
            ' Drops the outcome when no handler is attached.
            If (Not (Me.SaveRiskFactorAssociationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises SaveRiskFactorAssociationsCompleted with the wrapped outcome.
                RaiseEvent SaveRiskFactorAssociationsCompleted(Me, New SaveRiskFactorAssociationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetRiskFactorAssociations", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetRiskFactorAssociations(ByVal foodItemID As Integer) As String
            ' foodItemID is an Integer, so unlike the string parameters it can never be sent as
            ' Nothing.
            Dim results() As Object = Me.Invoke("GetRiskFactorAssociations", New Object() {foodItemID})
            ' Returns the reply string as received.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRiskFactorAssociations(ByVal foodItemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form taking only the food item id.
            Return Me.BeginInvoke("GetRiskFactorAssociations", New Object() {foodItemID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRiskFactorAssociations(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for and unpacks the reply, or throws the call's error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts element 0 to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRiskFactorAssociationsAsync(ByVal foodItemID As Integer)
            ' Forwards with state Nothing.
            Me.GetRiskFactorAssociationsAsync(foodItemID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRiskFactorAssociationsAsync(ByVal foodItemID As Integer, ByVal userState As Object)
            ' Creates the completion delegate on the first async lookup only.
            If (Me.GetRiskFactorAssociationsOperationCompleted Is Nothing) Then
                Me.GetRiskFactorAssociationsOperationCompleted = AddressOf Me.OnGetRiskFactorAssociationsOperationCompleted
            End If
            ' Queues the lookup with the boxed id as its single parameter.
            Me.InvokeAsync("GetRiskFactorAssociations", New Object() {foodItemID}, Me.GetRiskFactorAssociationsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetRiskFactorAssociationsAsync.
        ''' </summary>
        Private Sub OnGetRiskFactorAssociationsOperationCompleted(ByVal arg As Object)
            ' Raises only for attached handlers.
            If (Not (Me.GetRiskFactorAssociationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the four outcome values into the typed args.
                RaiseEvent GetRiskFactorAssociationsCompleted(Me, New GetRiskFactorAssociationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetRiskFactorAssociationsSyste" & _
            "mAdded", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetRiskFactorAssociationsSystemAdded(ByVal CertRiskFactors As String, ByVal WicStatusCode As String, ByVal AgeCat As String, ByVal BFAmount As String, ByVal MotherOfMultiples As Boolean) As String
            ' The SOAP action above is built from two literal halves joined with &, which form one
            ' unbroken operation URI. The five values go out by position: CertRiskFactors,
            ' WicStatusCode, AgeCat, BFAmount, then MotherOfMultiples, so swapping two string
            ' arguments at a call site would not be caught by the compiler.
            Dim results() As Object = Me.Invoke("GetRiskFactorAssociationsSystemAdded", New Object() {CertRiskFactors, WicStatusCode, AgeCat, BFAmount, MotherOfMultiples})
            ' The reply is returned as one string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetRiskFactorAssociationsSystemAdded(ByVal CertRiskFactors As String, ByVal WicStatusCode As String, ByVal AgeCat As String, ByVal BFAmount As String, ByVal MotherOfMultiples As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five values, in the same order, followed by callback and asyncState.
            Return Me.BeginInvoke("GetRiskFactorAssociationsSystemAdded", New Object() {CertRiskFactors, WicStatusCode, AgeCat, BFAmount, MotherOfMultiples}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetRiskFactorAssociationsSystemAdded(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult from BeginGetRiskFactorAssociationsSystemAdded.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts the first result to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetRiskFactorAssociationsSystemAddedAsync(ByVal CertRiskFactors As String, ByVal WicStatusCode As String, ByVal AgeCat As String, ByVal BFAmount As String, ByVal MotherOfMultiples As Boolean)
            ' Forwards all five values and Nothing as state.
            Me.GetRiskFactorAssociationsSystemAddedAsync(CertRiskFactors, WicStatusCode, AgeCat, BFAmount, MotherOfMultiples, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetRiskFactorAssociationsSystemAddedAsync(ByVal CertRiskFactors As String, ByVal WicStatusCode As String, ByVal AgeCat As String, ByVal BFAmount As String, ByVal MotherOfMultiples As Boolean, ByVal userState As Object)
            ' Lazy, one-time creation of this operation's completion delegate.
            If (Me.GetRiskFactorAssociationsSystemAddedOperationCompleted Is Nothing) Then
                Me.GetRiskFactorAssociationsSystemAddedOperationCompleted = AddressOf Me.OnGetRiskFactorAssociationsSystemAddedOperationCompleted
            End If
            ' The array order here must stay in step with the blocking and Begin forms, since all
            ' three target the same SOAP operation.
            Me.InvokeAsync("GetRiskFactorAssociationsSystemAdded", New Object() {CertRiskFactors, WicStatusCode, AgeCat, BFAmount, MotherOfMultiples}, Me.GetRiskFactorAssociationsSystemAddedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for the system-added association lookup.
        ''' </summary>
        Private Sub OnGetRiskFactorAssociationsSystemAddedOperationCompleted(ByVal arg As Object)
            ' Without a subscriber the result is discarded.
            If (Not (Me.GetRiskFactorAssociationsSystemAddedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Raises GetRiskFactorAssociationsSystemAddedCompleted with the wrapped outcome.
                RaiseEvent GetRiskFactorAssociationsSystemAddedCompleted(Me, New GetRiskFactorAssociationsSystemAddedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetValidBaseFoodCategoryLimits", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetValidBaseFoodCategoryLimits() As String
            ' New Object(-1) {} has upper bound -1, which makes a zero-length array: the operation
            ' takes no parameters, yet Invoke still requires an array, not Nothing.
            Dim results() As Object = Me.Invoke("GetValidBaseFoodCategoryLimits", New Object(-1) {})
            ' The reply string is returned unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetValidBaseFoodCategoryLimits(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Passes the same empty parameter array to the Begin form.
            Return Me.BeginInvoke("GetValidBaseFoodCategoryLimits", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetValidBaseFoodCategoryLimits(ByVal asyncResult As System.IAsyncResult) As String
            ' Finishes the call and rethrows any error from it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unpacks element 0 as String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetValidBaseFoodCategoryLimitsAsync()
            ' With no parameters, the only value to forward is the Nothing state.
            Me.GetValidBaseFoodCategoryLimitsAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetValidBaseFoodCategoryLimitsAsync(ByVal userState As Object)
            ' Same one-time delegate setup as the other Async forms.
            If (Me.GetValidBaseFoodCategoryLimitsOperationCompleted Is Nothing) Then
                Me.GetValidBaseFoodCategoryLimitsOperationCompleted = AddressOf Me.OnGetValidBaseFoodCategoryLimitsOperationCompleted
            End If
            ' Queues the parameterless request with an empty array.
            Me.InvokeAsync("GetValidBaseFoodCategoryLimits", New Object(-1) {}, Me.GetValidBaseFoodCategoryLimitsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for GetValidBaseFoodCategoryLimitsAsync.
        ''' </summary>
        Private Sub OnGetValidBaseFoodCategoryLimitsOperationCompleted(ByVal arg As Object)
            ' Raises only when a handler is attached.
            If (Not (Me.GetValidBaseFoodCategoryLimitsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the outcome for the typed event.
                RaiseEvent GetValidBaseFoodCategoryLimitsCompleted(Me, New GetValidBaseFoodCategoryLimitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/HasChecksIssuedToday", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function HasChecksIssuedToday(ByVal stateWicId As String) As Boolean
            ' This is the one call here that returns a Boolean instead of a string; stateWicId is
            ' its only parameter.
            Dim results() As Object = Me.Invoke("HasChecksIssuedToday", New Object() {stateWicId})
            ' Because of Option Strict Off, CType is applied to whatever object came back. If
            ' element 0 is Nothing, the cast yields False rather than throwing, so a missing value
            ' reads as "no checks".
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginHasChecksIssuedToday(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form for the check query.
            Return Me.BeginInvoke("HasChecksIssuedToday", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndHasChecksIssuedToday(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke rethrows a failed query, so a False result from the End form always comes
            ' from a reply, never from an error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same Boolean cast, with Nothing becoming False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub HasChecksIssuedTodayAsync(ByVal stateWicId As String)
            ' Forwards with no caller state.
            Me.HasChecksIssuedTodayAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub HasChecksIssuedTodayAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' The delegate is created once and then reused.
            If (Me.HasChecksIssuedTodayOperationCompleted Is Nothing) Then
                Me.HasChecksIssuedTodayOperationCompleted = AddressOf Me.OnHasChecksIssuedTodayOperationCompleted
            End If
            ' Queues the check query with stateWicId as its single parameter.
            Me.InvokeAsync("HasChecksIssuedToday", New Object() {stateWicId}, Me.HasChecksIssuedTodayOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion path for HasChecksIssuedTodayAsync.
        ''' </summary>
        Private Sub OnHasChecksIssuedTodayOperationCompleted(ByVal arg As Object)
            ' When no handler is attached, the Boolean result is never delivered.
            If (Not (Me.HasChecksIssuedTodayCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args carry the result array from which the subscriber reads the
                ' Boolean.
                RaiseEvent HasChecksIssuedTodayCompleted(Me, New HasChecksIssuedTodayCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItemLimitsByKey", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped), _
         CompressionSoapExtensionAttribute()> _
        Public Function GetFoodItemLimitsByKey(ByVal C2Key As String) As String
            ' Only the blocking form of this operation is defined here. C2Key is sent as the
            ' single wrapped parameter.
            Dim results() As Object = Me.Invoke("GetFoodItemLimitsByKey", New Object() {C2Key})
            ' Returns the reply string; a missing value comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
