' Calls operations of a remote SOAP web service covering EBT reconciliation, food distribution
' items, price multipliers, MAR calculation methods, household signatures and food limits, and
' returns their replies as strings, a DataTable or completion events. Each operation goes through
' the inherited SoapHttpClientProtocol. A blocking method calls Invoke, a Begin/End pair wraps
' BeginInvoke and EndInvoke, and Async overloads call InvokeAsync with a completion delegate that
' raises a typed Completed event. Every route names the operation by a string that must match the
' attributed synchronous method, and packs the arguments into an object array in parameter order.
' Completion delegates are instance fields, built on the first Async call and reused after that.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.ComponentModel
Imports System.CodeDom.Compiler


Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts the reconciliation call with Nothing as user state, so a handler reading
        ''' UserState from the Completed args gets Nothing.
        ''' </summary>
        Public Overloads Sub GetEBTReconciliationDataAsync(ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetEBTReconciliationDataAsync(StartDate, EndDate, Nothing)
        End Sub
        
        ''' <summary>
        ''' Returns before the service replies; StartDate and EndDate become the operation's two
        ''' arguments in that order, and userState comes back unchanged in the event args so a
        ''' handler can match a reply to its request.
        ''' </summary>
        Public Overloads Sub GetEBTReconciliationDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The delegate is created only when the field is still Nothing, so one proxy instance
            ' builds it once and every later call reuses it.
            If (Me.GetEBTReconciliationDataOperationCompleted Is Nothing) Then
                Me.GetEBTReconciliationDataOperationCompleted = AddressOf Me.OnGetEBTReconciliationDataOperationCompleted
            End If
            ' When the reply or a failure arrives, the delegate runs with an
            ' InvokeCompletedEventArgs that carries the results array, any exception, the
            ' cancelled flag and the caller's state.
            Me.InvokeAsync("GetEBTReconciliationData", New Object() {StartDate, EndDate}, Me.GetEBTReconciliationDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the untyped InvokeAsync callback into the typed GetEBTReconciliationDataCompleted
        ''' event.
        ''' </summary>
        Private Sub OnGetEBTReconciliationDataOperationCompleted(ByVal arg As Object)
            ' GetEBTReconciliationDataCompletedEvent is the event's hidden backing delegate; when
            ' no handler is attached, the reply and any error are dropped without notice.
            If (Not (Me.GetEBTReconciliationDataCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs here; an argument of any other
                ' type would make this cast throw InvalidCastException.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded as they are, so a handler must check them
                ' before trusting the result.
                RaiseEvent GetEBTReconciliationDataCompleted(Me, New GetEBTReconciliationDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Fetches the active distribution items as a DataTable and takes no arguments. The
        ''' document/literal wrapped style puts the request in one element named after the method,
        ''' in the namespace given here, and the action string must be one the service accepts. The
        ''' second attribute hooks CompressionSoapExtensionAttribute into this method's message
        ''' processing. The Begin and Async forms name this same method, so they run through that
        ''' extension as well.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetActiveFoodDistributio"& _ 
            "nItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetActiveFoodDistributionItems() As System.Data.DataTable
            ' New Object(-1) {} is an empty array, which matches the zero parameters; Invoke
            ' blocks until the reply arrives and throws a SoapException if the service returns a
            ' fault.
            Dim results() As Object = Me.Invoke("GetActiveFoodDistributionItems", New Object(-1) {})
            ' The return value sits in element 0 of the results array; an empty reply element
            ' gives Nothing rather than an empty table.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        ''' <summary>
        ''' Returns an IAsyncResult at once; callback runs when the reply arrives, and asyncState is
        ''' available from the result's AsyncState.
        ''' </summary>
        Public Function BeginGetActiveFoodDistributionItems(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetActiveFoodDistributionItems", New Object(-1) {}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Must receive the IAsyncResult returned by BeginGetActiveFoodDistributionItems; EndInvoke
        ''' blocks until that call finishes and rethrows any exception it raised, so failures
        ''' surface here and not in Begin.
        ''' </summary>
        Public Function EndGetActiveFoodDistributionItems(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        ''' <summary>
        ''' Forwards to the overload that takes a state, passing Nothing.
        ''' </summary>
        Public Overloads Sub GetActiveFoodDistributionItemsAsync()
            Me.GetActiveFoodDistributionItemsAsync(Nothing)
        End Sub
        
        ''' <summary>
        ''' Uses the same lazy setup as the other Async overloads, but with this operation's own
        ''' completion field, so each operation raises only its own Completed event.
        ''' </summary>
        Public Overloads Sub GetActiveFoodDistributionItemsAsync(ByVal userState As Object)
            If (Me.GetActiveFoodDistributionItemsOperationCompleted Is Nothing) Then
                Me.GetActiveFoodDistributionItemsOperationCompleted = AddressOf Me.OnGetActiveFoodDistributionItemsOperationCompleted
            End If
            ' The empty argument array again matches the zero-parameter method, and userState
            ' travels with the call.
            Me.InvokeAsync("GetActiveFoodDistributionItems", New Object(-1) {}, Me.GetActiveFoodDistributionItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetActiveFoodDistributionItemsCompleted only when a handler is attached; the
        ''' event args wrap the raw results array, whose element 0 holds the DataTable.
        ''' </summary>
        Private Sub OnGetActiveFoodDistributionItemsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetActiveFoodDistributionItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetActiveFoodDistributionItemsCompleted(Me, New GetActiveFoodDistributionItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends state codes and three loosely typed flags and returns the service's reply as a
        ''' string. With the wrapped style, each parameter name becomes an XML element name, so
        ''' renaming pStateCodes or any flag parameter changes what the service receives.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetMultipliers", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMultipliers(ByVal pStateCodes As String, ByVal pUsePriceSurveyByDistributionItem As Object, ByVal pUsePriceSurveyByUPC As Object, ByVal pUseSingleTableView As Object) As String
            ' The four values go into the array in declaration order, and that order is how they
            ' are paired with the method's parameters; each Object flag is written according to
            ' the runtime type the caller passes.
            Dim results() As Object = Me.Invoke("GetMultipliers", New Object() {pStateCodes, pUsePriceSurveyByDistributionItem, pUsePriceSurveyByUPC, pUseSingleTableView})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same four arguments, then the callback and state; the array must stay in step
        ''' with GetMultipliers, because the operation name resolves to that method's parameter
        ''' list.
        ''' </summary>
        Public Function BeginGetMultipliers(ByVal pStateCodes As String, ByVal pUsePriceSurveyByDistributionItem As Object, ByVal pUsePriceSurveyByUPC As Object, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMultipliers", New Object() {pStateCodes, pUsePriceSurveyByDistributionItem, pUsePriceSurveyByUPC, pUseSingleTableView}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Returns element 0 of the reply as a string, or Nothing when the reply holds no value;
        ''' any fault from the call is rethrown here.
        ''' </summary>
        Public Function EndGetMultipliers(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the five-argument overload with Nothing as user state.
        ''' </summary>
        Public Overloads Sub GetMultipliersAsync(ByVal pStateCodes As String, ByVal pUsePriceSurveyByDistributionItem As Object, ByVal pUsePriceSurveyByUPC As Object, ByVal pUseSingleTableView As Object)
            Me.GetMultipliersAsync(pStateCodes, pUsePriceSurveyByDistributionItem, pUsePriceSurveyByUPC, pUseSingleTableView, Nothing)
        End Sub
        
        ''' <summary>
        ''' Registers OnGetMultipliersOperationCompleted on first use, then queues the call and
        ''' returns before the service answers.
        ''' </summary>
        Public Overloads Sub GetMultipliersAsync(ByVal pStateCodes As String, ByVal pUsePriceSurveyByDistributionItem As Object, ByVal pUsePriceSurveyByUPC As Object, ByVal pUseSingleTableView As Object, ByVal userState As Object)
            If (Me.GetMultipliersOperationCompleted Is Nothing) Then
                Me.GetMultipliersOperationCompleted = AddressOf Me.OnGetMultipliersOperationCompleted
            End If
            ' This array matches the blocking and Begin forms; changing one of them without the
            ' others would send different arguments depending on the call style.
            Me.InvokeAsync("GetMultipliers", New Object() {pStateCodes, pUsePriceSurveyByDistributionItem, pUsePriceSurveyByUPC, pUseSingleTableView}, Me.GetMultipliersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds GetMultipliersCompletedEventArgs from the callback argument and raises the event
        ''' only when a handler listens.
        ''' </summary>
        Private Sub OnGetMultipliersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMultipliersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMultipliersCompleted(Me, New GetMultipliersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a whole DataSet to the service and returns its string reply. A DataSet argument is
        ''' written with its schema and data, so request size grows with the tables and rows it
        ''' carries.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveVendorFoodPriceMulti"& _ 
            "plier", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveVendorFoodPriceMultiplier(ByVal ds As System.Data.DataSet) As String
            ' The DataSet is the only argument; nothing here checks ds for Nothing before the
            ' request is sent.
            Dim results() As Object = Me.Invoke("SaveVendorFoodPriceMultiplier", New Object() {ds})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the save without blocking; asyncState is returned through the IAsyncResult, not
        ''' sent to the service.
        ''' </summary>
        Public Function BeginSaveVendorFoodPriceMultiplier(ByVal ds As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorFoodPriceMultiplier", New Object() {ds}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the save started by the matching Begin call finishes, then returns element
        ''' 0 of its reply as a string.
        ''' </summary>
        Public Function EndSaveVendorFoodPriceMultiplier(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveVendorFoodPriceMultiplierAsync(ByVal ds As System.Data.DataSet)
            Me.SaveVendorFoodPriceMultiplierAsync(ds, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the save completion delegate on first use and queues the request with the
        ''' caller's state.
        ''' </summary>
        Public Overloads Sub SaveVendorFoodPriceMultiplierAsync(ByVal ds As System.Data.DataSet, ByVal userState As Object)
            If (Me.SaveVendorFoodPriceMultiplierOperationCompleted Is Nothing) Then
                Me.SaveVendorFoodPriceMultiplierOperationCompleted = AddressOf Me.OnSaveVendorFoodPriceMultiplierOperationCompleted
            End If
            Me.InvokeAsync("SaveVendorFoodPriceMultiplier", New Object() {ds}, Me.SaveVendorFoodPriceMultiplierOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveVendorFoodPriceMultiplierCompleted when a handler is attached and passes
        ''' along any error or cancellation from the save.
        ''' </summary>
        Private Sub OnSaveVendorFoodPriceMultiplierOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveVendorFoodPriceMultiplierCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveVendorFoodPriceMultiplierCompleted(Me, New SaveVendorFoodPriceMultiplierCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends one stateWicId and returns the service's string answer; the id is not checked
        ''' locally, so an empty or Nothing value goes straight to the service.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/CheckForCurrentHousehold"& _ 
            "Signature", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckForCurrentHouseholdSignature(ByVal stateWicId As String) As String
            ' The one-element array carries stateWicId under the element name taken from the
            ' parameter.
            Dim results() As Object = Me.Invoke("CheckForCurrentHouseholdSignature", New Object() {stateWicId})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the signature check in the background; callback is invoked when the reply
        ''' arrives.
        ''' </summary>
        Public Function BeginCheckForCurrentHouseholdSignature(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckForCurrentHouseholdSignature", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Completes the check begun by BeginCheckForCurrentHouseholdSignature, rethrowing any
        ''' failure, and returns element 0 as a string.
        ''' </summary>
        Public Function EndCheckForCurrentHouseholdSignature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckForCurrentHouseholdSignatureAsync(ByVal stateWicId As String)
            Me.CheckForCurrentHouseholdSignatureAsync(stateWicId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sets up the completion delegate once, then queues the check with stateWicId and the
        ''' caller's state.
        ''' </summary>
        Public Overloads Sub CheckForCurrentHouseholdSignatureAsync(ByVal stateWicId As String, ByVal userState As Object)
            If (Me.CheckForCurrentHouseholdSignatureOperationCompleted Is Nothing) Then
                Me.CheckForCurrentHouseholdSignatureOperationCompleted = AddressOf Me.OnCheckForCurrentHouseholdSignatureOperationCompleted
            End If
            Me.InvokeAsync("CheckForCurrentHouseholdSignature", New Object() {stateWicId}, Me.CheckForCurrentHouseholdSignatureOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the check's outcome to CheckForCurrentHouseholdSignatureCompleted handlers and
        ''' raises nothing when none are attached.
        ''' </summary>
        Private Sub OnCheckForCurrentHouseholdSignatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckForCurrentHouseholdSignatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckForCurrentHouseholdSignatureCompleted(Me, New CheckForCurrentHouseholdSignatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes one Boolean and returns the service's reply as a string; the flag is written as an
        ''' XML boolean in an element named includeUPCs.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetMARCalculationMethods", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetMARCalculationMethods(ByVal includeUPCs As Boolean) As String
            ' Putting includeUPCs into the Object array boxes a copy of the Boolean, so later
            ' changes to the caller's variable do not affect the request.
            Dim results() As Object = Me.Invoke("GetMARCalculationMethods", New Object() {includeUPCs})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the request with the flag and returns an IAsyncResult that
        ''' EndGetMARCalculationMethods must later receive.
        ''' </summary>
        Public Function BeginGetMARCalculationMethods(ByVal includeUPCs As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMARCalculationMethods", New Object() {includeUPCs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until that call completes and casts element 0 of its results to String.
        ''' </summary>
        Public Function EndGetMARCalculationMethods(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMARCalculationMethodsAsync(ByVal includeUPCs As Boolean)
            Me.GetMARCalculationMethodsAsync(includeUPCs, Nothing)
        End Sub
        
        ''' <summary>
        ''' Builds the completion delegate lazily and queues the request, carrying userState through
        ''' to the event.
        ''' </summary>
        Public Overloads Sub GetMARCalculationMethodsAsync(ByVal includeUPCs As Boolean, ByVal userState As Object)
            If (Me.GetMARCalculationMethodsOperationCompleted Is Nothing) Then
                Me.GetMARCalculationMethodsOperationCompleted = AddressOf Me.OnGetMARCalculationMethodsOperationCompleted
            End If
            Me.InvokeAsync("GetMARCalculationMethods", New Object() {includeUPCs}, Me.GetMARCalculationMethodsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetMARCalculationMethodsCompleted with the results, error, cancel flag and state
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnGetMARCalculationMethodsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMARCalculationMethodsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMARCalculationMethodsCompleted(Me, New GetMARCalculationMethodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends dsXML as a plain string and returns the reply as a string. Because the parameter
        ''' is typed String, any markup it holds is escaped as text inside the element rather than
        ''' sent as nested XML.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveMARCalculationMethods"& _ 
            "", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveMARCalculationMethods(ByVal dsXML As String) As String
            ' The single argument is the string exactly as the caller passed it; it is not parsed
            ' or validated before sending.
            Dim results() As Object = Me.Invoke("SaveMARCalculationMethods", New Object() {dsXML})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins the save without blocking and hands back the IAsyncResult for
        ''' EndSaveMARCalculationMethods.
        ''' </summary>
        Public Function BeginSaveMARCalculationMethods(ByVal dsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveMARCalculationMethods", New Object() {dsXML}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the save to finish, rethrows any fault, and returns element 0 as a string.
        ''' </summary>
        Public Function EndSaveMARCalculationMethods(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveMARCalculationMethodsAsync(ByVal dsXML As String)
            Me.SaveMARCalculationMethodsAsync(dsXML, Nothing)
        End Sub
        
        ''' <summary>
        ''' Registers the save completion delegate on first use and queues the request.
        ''' </summary>
        Public Overloads Sub SaveMARCalculationMethodsAsync(ByVal dsXML As String, ByVal userState As Object)
            If (Me.SaveMARCalculationMethodsOperationCompleted Is Nothing) Then
                Me.SaveMARCalculationMethodsOperationCompleted = AddressOf Me.OnSaveMARCalculationMethodsOperationCompleted
            End If
            Me.InvokeAsync("SaveMARCalculationMethods", New Object() {dsXML}, Me.SaveMARCalculationMethodsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveMARCalculationMethodsCompleted only when a handler is attached, so an
        ''' unobserved failed save is lost.
        ''' </summary>
        Private Sub OnSaveMARCalculationMethodsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMARCalculationMethodsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveMARCalculationMethodsCompleted(Me, New SaveMARCalculationMethodsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends two lists of distribution item IDs as opaque strings and returns the reply as a
        ''' string; this code neither splits nor checks their format.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/CheckVendorFoodPriceMulti"& _ 
            "pliers", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CheckVendorFoodPriceMultipliers(ByVal pPrimaryDistributionItemIDs As String, ByVal pSecondaryDistributionItemIDs As String) As String
            ' Primary IDs go first and secondary IDs second; swapping them in the array would send
            ' each list under the other's element name.
            Dim results() As Object = Me.Invoke("CheckVendorFoodPriceMultipliers", New Object() {pPrimaryDistributionItemIDs, pSecondaryDistributionItemIDs})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begins the check with both ID strings followed by the callback and state.
        ''' </summary>
        Public Function BeginCheckVendorFoodPriceMultipliers(ByVal pPrimaryDistributionItemIDs As String, ByVal pSecondaryDistributionItemIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("CheckVendorFoodPriceMultipliers", New Object() {pPrimaryDistributionItemIDs, pSecondaryDistributionItemIDs}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Finishes the check started by the matching Begin call and returns element 0 of the reply
        ''' as a string.
        ''' </summary>
        Public Function EndCheckVendorFoodPriceMultipliers(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub CheckVendorFoodPriceMultipliersAsync(ByVal pPrimaryDistributionItemIDs As String, ByVal pSecondaryDistributionItemIDs As String)
            Me.CheckVendorFoodPriceMultipliersAsync(pPrimaryDistributionItemIDs, pSecondaryDistributionItemIDs, Nothing)
        End Sub
        
        ''' <summary>
        ''' Creates the completion delegate once and queues the check with the caller's state.
        ''' </summary>
        Public Overloads Sub CheckVendorFoodPriceMultipliersAsync(ByVal pPrimaryDistributionItemIDs As String, ByVal pSecondaryDistributionItemIDs As String, ByVal userState As Object)
            If (Me.CheckVendorFoodPriceMultipliersOperationCompleted Is Nothing) Then
                Me.CheckVendorFoodPriceMultipliersOperationCompleted = AddressOf Me.OnCheckVendorFoodPriceMultipliersOperationCompleted
            End If
            Me.InvokeAsync("CheckVendorFoodPriceMultipliers", New Object() {pPrimaryDistributionItemIDs, pSecondaryDistributionItemIDs}, Me.CheckVendorFoodPriceMultipliersOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Passes the check's results and any error to CheckVendorFoodPriceMultipliersCompleted
        ''' handlers when there are any.
        ''' </summary>
        Private Sub OnCheckVendorFoodPriceMultipliersOperationCompleted(ByVal arg As Object)
            If (Not (Me.CheckVendorFoodPriceMultipliersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckVendorFoodPriceMultipliersCompleted(Me, New CheckVendorFoodPriceMultipliersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends eight participant and item values and returns the reply as a string. FPIII is sent
        ''' as a boolean and FoodItemID as an integer; every other value, including the ID-like
        ''' AgeCategoryID and BaseCatID, travels as text.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItemLimitInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodItemLimitInfo(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal StateWicID As String, ByVal BaseCatID As String, ByVal FoodItemID As Integer) As String
            ' The array order must match the parameter list exactly: if StateWicID and BaseCatID
            ' traded places here, the call would still compile, but the state WIC id would arrive
            ' as BaseCatID.
            Dim results() As Object = Me.Invoke("GetFoodItemLimitInfo", New Object() {WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, StateWicID, BaseCatID, FoodItemID})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same eight values in the same order, then callback and asyncState, and starts
        ''' the call without blocking.
        ''' </summary>
        Public Function BeginGetFoodItemLimitInfo(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal StateWicID As String, ByVal BaseCatID As String, ByVal FoodItemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodItemLimitInfo", New Object() {WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, StateWicID, BaseCatID, FoodItemID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Blocks until the limit lookup finishes, rethrows any fault, and returns element 0 as a
        ''' string.
        ''' </summary>
        Public Function EndGetFoodItemLimitInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodItemLimitInfoAsync(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal StateWicID As String, ByVal BaseCatID As String, ByVal FoodItemID As Integer)
            Me.GetFoodItemLimitInfoAsync(WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, StateWicID, BaseCatID, FoodItemID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Registers the completion delegate on first use and queues the eight-argument request
        ''' along with userState.
        ''' </summary>
        Public Overloads Sub GetFoodItemLimitInfoAsync(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal StateWicID As String, ByVal BaseCatID As String, ByVal FoodItemID As Integer, ByVal userState As Object)
            If (Me.GetFoodItemLimitInfoOperationCompleted Is Nothing) Then
                Me.GetFoodItemLimitInfoOperationCompleted = AddressOf Me.OnGetFoodItemLimitInfoOperationCompleted
            End If
            Me.InvokeAsync("GetFoodItemLimitInfo", New Object() {WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, StateWicID, BaseCatID, FoodItemID}, Me.GetFoodItemLimitInfoOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises GetFoodItemLimitInfoCompleted with the call's results, error, cancel flag and
        ''' state when a handler is attached.
        ''' </summary>
        Private Sub OnGetFoodItemLimitInfoOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodItemLimitInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodItemLimitInfoCompleted(Me, New GetFoodItemLimitInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same first five values as GetFoodItemLimitInfo plus an ActiveOnly flag and
        ''' returns the reply as a string; FPIII and ActiveOnly are sent as booleans.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetBaseCatLimitInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetBaseCatLimitInfo(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal ActiveOnly As Boolean) As String
            ' The six values are packed in declaration order, which is the order the serializer
            ' pairs them with element names.
            Dim results() As Object = Me.Invoke("GetBaseCatLimitInfo", New Object() {WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, ActiveOnly})
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the lookup with the six values followed by the callback and state.
        ''' </summary>
        Public Function BeginGetBaseCatLimitInfo(ByVal WicStatusCode As String, ByVal AgeCategoryID As String, ByVal BreastfeedingAmt As String, ByVal MOM As String, ByVal FPIII As Boolean, ByVal ActiveOnly As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetBaseCatLimitInfo", New Object() {WicStatusCode, AgeCategoryID, BreastfeedingAmt, MOM, FPIII, ActiveOnly}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Waits for the lookup begun by BeginGetBaseCatLimitInfo, rethrows any failure, and
        ''' returns element 0 of its results as a string.
        ''' </summary>
        Public Function EndGetBaseCatLimitInfo(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
