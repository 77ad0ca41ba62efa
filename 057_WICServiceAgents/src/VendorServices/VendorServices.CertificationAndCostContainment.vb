' Client-side SOAP proxy calls for a vendor web service, covering certification steps, custom
' activities, cost containment, vendor records and a vendor profile report. Each remote operation
' comes in three shapes, and all of them end in the base SoapHttpClientProtocol: a blocking call
' through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an event-based Async
' call through InvokeAsync. For the Async shape, a per-operation callback field is created on
' first use. The base class calls that callback when the reply arrives, and it re-raises the
' outcome as the operation's Completed event. Arguments travel as an object array whose order must
' match the method signature, and the first element of the reply array carries the return value.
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
        ''' Completion callback that InvokeAsync is given for the certification-steps fetch. It runs
        ''' once for each finished call, including failed and cancelled ones, and turns the base
        ''' class's generic arguments into this operation's own event arguments.
        ''' </summary>
        Private Sub OnGetVendorCertificationStepsOperationCompleted(ByVal arg As Object)
            ' The event's backing field is Nothing while no handler is attached. Returning early
            ' then skips the cast and an event-args allocation that nobody would receive.
            If (Not (Me.GetVendorCertificationStepsCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands its callback an InvokeCompletedEventArgs as the state object,
                ' so this cast matches what the base class supplies.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error carries any fault or transport exception. A failed call is therefore
                ' reported through the event instead of being thrown on this path.
                RaiseEvent GetVendorCertificationStepsCompleted(Me, New GetVendorCertificationStepsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorCertificationSteps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveVendorCertificationSteps(ByVal VendorCertificationStepsXML As String) As String
            ' Invoke finds this proxy method by the given name to read its SOAP attributes, so the
            ' string must match the method name exactly. The call blocks until the reply arrives,
            ' and a fault is thrown as an exception.
            Dim results() As Object = Me.Invoke("SaveVendorCertificationSteps", New Object() {VendorCertificationStepsXML})
            ' Element 0 of the reply array is the operation's return value. A reply that omits it
            ' gives Nothing here, not an empty string.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorCertificationSteps(ByVal VendorCertificationStepsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must later be
            ' passed to EndSaveVendorCertificationSteps to collect the string result.
            Return Me.BeginInvoke("SaveVendorCertificationSteps", New Object() {VendorCertificationStepsXML}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorCertificationSteps(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running. It rethrows any error raised during
            ' the call, so Begin-path exceptions surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The unpacking matches the blocking call: the string sits at index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorCertificationStepsAsync(ByVal VendorCertificationStepsXML As String)
            ' Passes Nothing as the user state, so handlers of the Completed event see Nothing in
            ' UserState.
            Me.SaveVendorCertificationStepsAsync(VendorCertificationStepsXML, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorCertificationStepsAsync(ByVal VendorCertificationStepsXML As String, ByVal userState As Object)
            ' The callback delegate is built on the first Async call and reused afterwards, so all
            ' later calls of this operation share one instance.
            If (Me.SaveVendorCertificationStepsOperationCompleted Is Nothing) Then
                Me.SaveVendorCertificationStepsOperationCompleted = AddressOf Me.OnSaveVendorCertificationStepsOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply, fault or cancellation arrives, the base
            ' class posts the callback to the synchronization context that was current at this
            ' call, such as a UI thread. It passes userState back so handlers can match replies to
            ' requests.
            Me.InvokeAsync("SaveVendorCertificationSteps", New Object() {VendorCertificationStepsXML}, Me.SaveVendorCertificationStepsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the finished save call into the SaveVendorCertificationStepsCompleted event,
        ''' carrying the server's string reply.
        ''' </summary>
        Private Sub OnSaveVendorCertificationStepsOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the result of the save is not seen by any caller.
            If (Not (Me.SaveVendorCertificationStepsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied over unchanged. When the call
                ' failed, Error is set and Results should not be relied on.
                RaiseEvent SaveVendorCertificationStepsCompleted(Me, New SaveVendorCertificationStepsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCompletedVendorCertification"& _ 
            "Steps", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCompletedVendorCertificationSteps(ByVal VendorID As String, ByVal StartDate As Date, ByVal EndDate As Date) As System.Data.DataSet
            ' VendorID comes first, then the two Date bounds. XmlSerializer writes the dates as
            ' dateTime elements, and the reply body is deserialized into a DataSet.
            Dim results() As Object = Me.Invoke("GetCompletedVendorCertificationSteps", New Object() {VendorID, StartDate, EndDate})
            ' Returns the DataSet at index 0, or Nothing if the reply held no dataset.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCompletedVendorCertificationSteps(ByVal VendorID As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Packs the arguments in the same order as the blocking call. Only
            ' EndGetCompletedVendorCertificationSteps, given this IAsyncResult, yields the
            ' DataSet.
            Return Me.BeginInvoke("GetCompletedVendorCertificationSteps", New Object() {VendorID, StartDate, EndDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCompletedVendorCertificationSteps(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until that call finishes and rethrows its error if it failed.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The DataSet is read from index 0, just as in the synchronous form.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCompletedVendorCertificationStepsAsync(ByVal VendorID As String, ByVal StartDate As Date, ByVal EndDate As Date)
            ' Shortcut that forwards the three arguments with a Nothing user state.
            Me.GetCompletedVendorCertificationStepsAsync(VendorID, StartDate, EndDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCompletedVendorCertificationStepsAsync(ByVal VendorID As String, ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' Lazily creates the shared completion callback for this operation.
            If (Me.GetCompletedVendorCertificationStepsOperationCompleted Is Nothing) Then
                Me.GetCompletedVendorCertificationStepsOperationCompleted = AddressOf Me.OnGetCompletedVendorCertificationStepsOperationCompleted
            End If
            ' The three values are sent in signature order. Because StartDate and EndDate are both
            ' Date, swapping them would compile yet invert the range sent.
            Me.InvokeAsync("GetCompletedVendorCertificationSteps", New Object() {VendorID, StartDate, EndDate}, Me.GetCompletedVendorCertificationStepsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Re-raises the completed fetch as GetCompletedVendorCertificationStepsCompleted with the
        ''' reply array attached.
        ''' </summary>
        Private Sub OnGetCompletedVendorCertificationStepsOperationCompleted(ByVal arg As Object)
            ' No subscribers means nothing to notify, so the conversion is skipped.
            If (Not (Me.GetCompletedVendorCertificationStepsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The dataset stays inside invokeArgs.Results; this wrapper only forwards it with
                ' the status fields.
                RaiseEvent GetCompletedVendorCertificationStepsCompleted(Me, New GetCompletedVendorCertificationStepsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCustomActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCustomActivity(ByVal FollowupID As String) As System.Data.DataSet
            ' FollowupID is the only request element, and the reply is a DataSet.
            Dim results() As Object = Me.Invoke("GetCustomActivity", New Object() {FollowupID})
            ' The returned dataset comes straight from index 0 with no further processing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCustomActivity(ByVal FollowupID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start for the same one-argument request. The IAsyncResult must go to
            ' EndGetCustomActivity.
            Return Me.BeginInvoke("GetCustomActivity", New Object() {FollowupID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCustomActivity(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows a failure from the Begin call, otherwise returns the DataSet at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCustomActivityAsync(ByVal FollowupID As String)
            ' Forwards FollowupID with no user state.
            Me.GetCustomActivityAsync(FollowupID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCustomActivityAsync(ByVal FollowupID As String, ByVal userState As Object)
            ' The callback is created only once per proxy instance and then reused.
            If (Me.GetCustomActivityOperationCompleted Is Nothing) Then
                Me.GetCustomActivityOperationCompleted = AddressOf Me.OnGetCustomActivityOperationCompleted
            End If
            ' Returns immediately. GetCustomActivityCompleted fires later on the caller's
            ' synchronization context.
            Me.InvokeAsync("GetCustomActivity", New Object() {FollowupID}, Me.GetCustomActivityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the base class's completion notice to the GetCustomActivityCompleted event.
        ''' </summary>
        Private Sub OnGetCustomActivityOperationCompleted(ByVal arg As Object)
            ' The handler check prevents building event arguments when no one listens.
            If (Not (Me.GetCustomActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the reply array and status for the activity fetch.
                RaiseEvent GetCustomActivityCompleted(Me, New GetCustomActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveCustomActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveCustomActivity(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal ActivityDate As Date, ByVal StepID As Integer) As String
            ' Six values are sent in signature order. StartDate and ActivityDate are both Date, so
            ' swapping them would compile silently and put each value in the other's request
            ' element.
            Dim results() As Object = Me.Invoke("SaveCustomActivity", New Object() {StartDate, ParentID, IsParentEvent, VendorID, ActivityDate, StepID})
            ' The string reply at index 0 is returned as the server produced it, without
            ' interpretation.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveCustomActivity(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal ActivityDate As Date, ByVal StepID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Packs the same six arguments for the non-blocking form. The IAsyncResult must be
            ' passed to EndSaveCustomActivity.
            Return Me.BeginInvoke("SaveCustomActivity", New Object() {StartDate, ParentID, IsParentEvent, VendorID, ActivityDate, StepID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveCustomActivity(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the save, rethrows any error, and returns the string at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveCustomActivityAsync(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal ActivityDate As Date, ByVal StepID As Integer)
            ' Forwards all six arguments and adds a Nothing user state.
            Me.SaveCustomActivityAsync(StartDate, ParentID, IsParentEvent, VendorID, ActivityDate, StepID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveCustomActivityAsync(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal ActivityDate As Date, ByVal StepID As Integer, ByVal userState As Object)
            ' Lazily creates the completion callback that all SaveCustomActivity Async calls
            ' share.
            If (Me.SaveCustomActivityOperationCompleted Is Nothing) Then
                Me.SaveCustomActivityOperationCompleted = AddressOf Me.OnSaveCustomActivityOperationCompleted
            End If
            ' The argument order must match the blocking call; otherwise the Async and synchronous
            ' paths would send different payloads.
            Me.InvokeAsync("SaveCustomActivity", New Object() {StartDate, ParentID, IsParentEvent, VendorID, ActivityDate, StepID}, Me.SaveCustomActivityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the finished save into SaveCustomActivityCompleted.
        ''' </summary>
        Private Sub OnSaveCustomActivityOperationCompleted(ByVal arg As Object)
            ' Skipped when no handler is attached to SaveCustomActivityCompleted.
            If (Not (Me.SaveCustomActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the string reply, inside Results, together with Error, Cancelled and
                ' UserState.
                RaiseEvent SaveCustomActivityCompleted(Me, New SaveCustomActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCostContainmentFoodItems", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCostContainmentFoodItems(ByVal VendorID As String, ByVal PeerGroupID As Integer) As System.Data.DataSet
            ' PeerGroupID is sent as an integer element after VendorID, and the reply is a
            ' DataSet.
            Dim results() As Object = Me.Invoke("GetCostContainmentFoodItems", New Object() {VendorID, PeerGroupID})
            ' Returns the deserialized DataSet at index 0, or Nothing if none came back.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCostContainmentFoodItems(ByVal VendorID As String, ByVal PeerGroupID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form of the food-item fetch, paired with
            ' EndGetCostContainmentFoodItems.
            Return Me.BeginInvoke("GetCostContainmentFoodItems", New Object() {VendorID, PeerGroupID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCostContainmentFoodItems(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Surfaces any error from the Begin call, then reads the DataSet from index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCostContainmentFoodItemsAsync(ByVal VendorID As String, ByVal PeerGroupID As Integer)
            ' Convenience overload that passes Nothing as user state.
            Me.GetCostContainmentFoodItemsAsync(VendorID, PeerGroupID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCostContainmentFoodItemsAsync(ByVal VendorID As String, ByVal PeerGroupID As Integer, ByVal userState As Object)
            ' Lazily creates this operation's shared completion callback.
            If (Me.GetCostContainmentFoodItemsOperationCompleted Is Nothing) Then
                Me.GetCostContainmentFoodItemsOperationCompleted = AddressOf Me.OnGetCostContainmentFoodItemsOperationCompleted
            End If
            ' VendorID and PeerGroupID go out in signature order, and the result later arrives
            ' through GetCostContainmentFoodItemsCompleted.
            Me.InvokeAsync("GetCostContainmentFoodItems", New Object() {VendorID, PeerGroupID}, Me.GetCostContainmentFoodItemsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Re-raises the fetch outcome as GetCostContainmentFoodItemsCompleted.
        ''' </summary>
        Private Sub OnGetCostContainmentFoodItemsOperationCompleted(ByVal arg As Object)
            ' No subscribers means the event args are never built.
            If (Not (Me.GetCostContainmentFoodItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The dataset travels inside Results, while a failure is reported in Error.
                RaiseEvent GetCostContainmentFoodItemsCompleted(Me, New GetCostContainmentFoodItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveCostContainmentDecision", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveCostContainmentDecision(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal Approved As Boolean, ByVal PriceCount As Integer, ByVal OverAverage As Integer) As String
            ' Seven values go out in signature order. ParentID, PriceCount and OverAverage are all
            ' Integer, so reordering them compiles without complaint but sends each to the wrong
            ' element.
            Dim results() As Object = Me.Invoke("SaveCostContainmentDecision", New Object() {StartDate, ParentID, IsParentEvent, VendorID, Approved, PriceCount, OverAverage})
            ' Returns the server's string reply from index 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveCostContainmentDecision(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal Approved As Boolean, ByVal PriceCount As Integer, ByVal OverAverage As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same seven-value payload for the non-blocking form. The IAsyncResult must be passed
            ' to EndSaveCostContainmentDecision.
            Return Me.BeginInvoke("SaveCostContainmentDecision", New Object() {StartDate, ParentID, IsParentEvent, VendorID, Approved, PriceCount, OverAverage}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveCostContainmentDecision(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the decision save ends and rethrows its error if there was one.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveCostContainmentDecisionAsync(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal Approved As Boolean, ByVal PriceCount As Integer, ByVal OverAverage As Integer)
            ' Forwards every argument and adds a Nothing user state.
            Me.SaveCostContainmentDecisionAsync(StartDate, ParentID, IsParentEvent, VendorID, Approved, PriceCount, OverAverage, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveCostContainmentDecisionAsync(ByVal StartDate As Date, ByVal ParentID As Integer, ByVal IsParentEvent As Boolean, ByVal VendorID As String, ByVal Approved As Boolean, ByVal PriceCount As Integer, ByVal OverAverage As Integer, ByVal userState As Object)
            ' The shared callback is built on first use and reused for every later decision save.
            If (Me.SaveCostContainmentDecisionOperationCompleted Is Nothing) Then
                Me.SaveCostContainmentDecisionOperationCompleted = AddressOf Me.OnSaveCostContainmentDecisionOperationCompleted
            End If
            ' Non-blocking send with the same argument order as the synchronous call. The outcome
            ' arrives via SaveCostContainmentDecisionCompleted.
            Me.InvokeAsync("SaveCostContainmentDecision", New Object() {StartDate, ParentID, IsParentEvent, VendorID, Approved, PriceCount, OverAverage}, Me.SaveCostContainmentDecisionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the finished decision save into its Completed event.
        ''' </summary>
        Private Sub OnSaveCostContainmentDecisionOperationCompleted(ByVal arg As Object)
            ' Nothing is raised while no handler is attached.
            If (Not (Me.SaveCostContainmentDecisionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string reply in Results is forwarded with the status fields.
                RaiseEvent SaveCostContainmentDecisionCompleted(Me, New SaveCostContainmentDecisionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCostContainmentSummary", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCostContainmentSummary(ByVal FollowupID As String) As System.Data.DataSet
            ' FollowupID is the single request element, and the summary comes back as a DataSet.
            Dim results() As Object = Me.Invoke("GetCostContainmentSummary", New Object() {FollowupID})
            ' Returns the DataSet at index 0 unchanged.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCostContainmentSummary(ByVal FollowupID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start, paired with EndGetCostContainmentSummary.
            Return Me.BeginInvoke("GetCostContainmentSummary", New Object() {FollowupID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCostContainmentSummary(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows a failure from the asynchronous call, otherwise returns the dataset.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCostContainmentSummaryAsync(ByVal FollowupID As String)
            ' Forwards FollowupID with no user state.
            Me.GetCostContainmentSummaryAsync(FollowupID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCostContainmentSummaryAsync(ByVal FollowupID As String, ByVal userState As Object)
            ' Creates the completion callback once, then reuses it.
            If (Me.GetCostContainmentSummaryOperationCompleted Is Nothing) Then
                Me.GetCostContainmentSummaryOperationCompleted = AddressOf Me.OnGetCostContainmentSummaryOperationCompleted
            End If
            ' Returns at once, and GetCostContainmentSummaryCompleted reports the result later.
            Me.InvokeAsync("GetCostContainmentSummary", New Object() {FollowupID}, Me.GetCostContainmentSummaryOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges the completion of the summary fetch to its event.
        ''' </summary>
        Private Sub OnGetCostContainmentSummaryOperationCompleted(ByVal arg As Object)
            ' Avoids the cast and allocation when nothing is subscribed.
            If (Not (Me.GetCostContainmentSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Hands the reply array and status to the summary event arguments.
                RaiseEvent GetCostContainmentSummaryCompleted(Me, New GetCostContainmentSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorData() As System.Data.DataSet
            ' New Object(-1) {} is a zero-length array, since an upper bound of -1 gives no
            ' elements. The request therefore carries no parameters.
            Dim results() As Object = Me.Invoke("GetVendorData", New Object(-1) {})
            ' The DataSet at index 0 is returned as received.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The same empty argument array is used for the non-blocking form, which is paired
            ' with EndGetVendorData.
            Return Me.BeginInvoke("GetVendorData", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for completion, rethrows any error, and reads the DataSet from index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorDataAsync()
            ' The only argument left is the user state, passed here as Nothing.
            Me.GetVendorDataAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorDataAsync(ByVal userState As Object)
            ' Lazily creates the shared callback for GetVendorData Async calls.
            If (Me.GetVendorDataOperationCompleted Is Nothing) Then
                Me.GetVendorDataOperationCompleted = AddressOf Me.OnGetVendorDataOperationCompleted
            End If
            ' Sends an empty argument array. GetVendorDataCompleted later carries the dataset.
            Me.InvokeAsync("GetVendorData", New Object(-1) {}, Me.GetVendorDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the finished vendor-data fetch into its Completed event.
        ''' </summary>
        Private Sub OnGetVendorDataOperationCompleted(ByVal arg As Object)
            ' Nothing happens when no handler listens.
            If (Not (Me.GetVendorDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the reply array and status unchanged.
                RaiseEvent GetVendorDataCompleted(Me, New GetVendorDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/EditVendor", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub EditVendor(ByVal vendorXml As String)
            ' EditVendor has no return value, so the reply array from Invoke is discarded. A fault
            ' still surfaces as an exception.
            Me.Invoke("EditVendor", New Object() {vendorXml})
        End Sub
        
        '''<remarks/>
        Public Function BeginEditVendor(ByVal vendorXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the edit without blocking. The IAsyncResult must be passed to EndEditVendor.
            Return Me.BeginInvoke("EditVendor", New Object() {vendorXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndEditVendor(ByVal asyncResult As System.IAsyncResult)
            ' Only waits and rethrows a failure, since there is no value to unpack.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EditVendorAsync(ByVal vendorXml As String)
            ' Forwards vendorXml with a Nothing user state.
            Me.EditVendorAsync(vendorXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub EditVendorAsync(ByVal vendorXml As String, ByVal userState As Object)
            ' Creates the edit callback on first use and keeps it for later calls.
            If (Me.EditVendorOperationCompleted Is Nothing) Then
                Me.EditVendorOperationCompleted = AddressOf Me.OnEditVendorOperationCompleted
            End If
            ' The completion is signalled through EditVendorCompleted with no result payload.
            Me.InvokeAsync("EditVendor", New Object() {vendorXml}, Me.EditVendorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Reports the end of an edit call to EditVendorCompleted subscribers.
        ''' </summary>
        Private Sub OnEditVendorOperationCompleted(ByVal arg As Object)
            ' Skipped when no one is subscribed.
            If (Not (Me.EditVendorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no return value, the plain AsyncCompletedEventArgs is enough. It carries
                ' only Error, Cancelled and UserState, and invokeArgs.Results is not passed.
                RaiseEvent EditVendorCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetProfileOfVendorsData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetProfileOfVendorsData(ByVal beginDate As Date, ByVal endDate As Date) As System.Data.DataSet
            ' beginDate and endDate are sent in that order as dateTime elements, and the reply is
            ' a DataSet.
            Dim results() As Object = Me.Invoke("GetProfileOfVendorsData", New Object() {beginDate, endDate})
            ' Returns the DataSet from index 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetProfileOfVendorsData(ByVal beginDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same two dates, paired with EndGetProfileOfVendorsData.
            Return Me.BeginInvoke("GetProfileOfVendorsData", New Object() {beginDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetProfileOfVendorsData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows any failure from the Begin call, otherwise unpacks the DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetProfileOfVendorsDataAsync(ByVal beginDate As Date, ByVal endDate As Date)
            ' Forwards both dates and adds a Nothing user state.
            Me.GetProfileOfVendorsDataAsync(beginDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetProfileOfVendorsDataAsync(ByVal beginDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' The profile callback is built once and shared by every later Async call.
            If (Me.GetProfileOfVendorsDataOperationCompleted Is Nothing) Then
                Me.GetProfileOfVendorsDataOperationCompleted = AddressOf Me.OnGetProfileOfVendorsDataOperationCompleted
            End If
            ' Because both parameters are Date, keeping this order matters. Swapping them compiles
            ' but reverses the period sent.
            Me.InvokeAsync("GetProfileOfVendorsData", New Object() {beginDate, endDate}, Me.GetProfileOfVendorsDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Re-raises the profile fetch outcome as GetProfileOfVendorsDataCompleted.
        ''' </summary>
        Private Sub OnGetProfileOfVendorsDataOperationCompleted(ByVal arg As Object)
            ' No handler attached means no event args are created.
            If (Not (Me.GetProfileOfVendorsDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The dataset in Results is forwarded together with Error, Cancelled and
                ' UserState.
                RaiseEvent GetProfileOfVendorsDataCompleted(Me, New GetProfileOfVendorsDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
