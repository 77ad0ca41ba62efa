' Client-side SOAP proxy operations for the VendorServices web service, covering tip analysis
' criteria, high risk values, educational buys, monitor resources, closing follow-up activity and
' redeemed food instruments. Every operation goes through the SoapHttpClientProtocol base class.
' The synchronous method calls Invoke with its own method name and a positional argument array,
' and the base class reads that method's SOAP attributes to build the request and decode the
' reply. The Begin/End pair and the Async overloads pass the same name string, so they reuse that
' metadata and only work while a synchronous method of that name exists with matching parameters.
' Event-based calls cache one completion callback per operation in a field and raise a matching
' Completed event when the call finishes.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SOAP action and both namespaces must match the service contract exactly. Literal use
        ''' with Wrapped style sends fiscalYear as a child element inside a wrapper element named
        ''' after the operation, and the reply's single child element becomes the return value.
        ''' CompressionSoapExtensionAttribute attaches its SOAP extension to this method's request
        ''' and response.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetTipAnalysisCriteria", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetTipAnalysisCriteria(ByVal fiscalYear As String) As String
            ' Invoke blocks until the reply arrives or an exception is thrown. A server fault
            ' surfaces as SoapException and a transport failure as WebException, so the caller
            ' never gets a partial result. The name string must equal this method's name because
            ' the base class looks up the SOAP metadata by that name.
            Dim results() As Object = Me.Invoke("GetTipAnalysisCriteria", New Object() {fiscalYear})
            ' results holds the return value at index 0, followed by any out parameters, and this
            ' operation has none. If the reply carries no string, the element is Nothing and CType
            ' passes it through unchanged, so callers must allow for Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns immediately. The callback runs when
        ''' the reply is ready, and the returned IAsyncResult must later be passed to
        ''' EndGetTipAnalysisCriteria to obtain the value or the error.
        ''' </summary>
        Public Function BeginGetTipAnalysisCriteria(ByVal fiscalYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetTipAnalysisCriteria", New Object() {fiscalYear}, callback, asyncState)
        End Function
        
        Public Function EndGetTipAnalysisCriteria(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still in flight and rethrows any exception raised by
            ' the request, so failures started by the Begin call appear here. The IAsyncResult
            ' must come from BeginGetTipAnalysisCriteria, since the reply is decoded against that
            ' operation.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with no user state. The result is delivered only through the
        ''' GetTipAnalysisCriteriaCompleted event, never as a return value.
        ''' </summary>
        Public Overloads Sub GetTipAnalysisCriteriaAsync(ByVal fiscalYear As String)
            Me.GetTipAnalysisCriteriaAsync(fiscalYear, Nothing)
        End Sub
        
        Public Overloads Sub GetTipAnalysisCriteriaAsync(ByVal fiscalYear As String, ByVal userState As Object)
            ' The completion delegate is created on first use and kept in the field, so every
            ' later call reuses one SendOrPostCallback instead of allocating a new one.
            If (Me.GetTipAnalysisCriteriaOperationCompleted Is Nothing) Then
                Me.GetTipAnalysisCriteriaOperationCompleted = AddressOf Me.OnGetTipAnalysisCriteriaOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so completion is posted
            ' back to it, for example to the UI thread of a Windows Forms app. userState comes
            ' back in the event args so a handler can tell overlapping calls apart, and it is also
            ' the key the base class's CancelAsync uses to cancel this call.
            Me.InvokeAsync("GetTipAnalysisCriteria", New Object() {fiscalYear}, Me.GetTipAnalysisCriteriaOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetTipAnalysisCriteriaOperationCompleted(ByVal arg As Object)
            ' GetTipAnalysisCriteriaCompletedEvent is the delegate field Visual Basic generates
            ' behind the event. When no handler is attached, the finished call's result, including
            ' any error, is dropped silently.
            If (Not (Me.GetTipAnalysisCriteriaCompletedEvent) Is Nothing) Then
                ' The base class hands this callback an InvokeCompletedEventArgs. Its Results
                ' array carries the decoded reply, with the return value at index 0 when the call
                ' succeeded.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded unchanged, so handlers should check
                ' Error and Cancelled before using the results.
                RaiseEvent GetTipAnalysisCriteriaCompleted(Me, New GetTipAnalysisCriteriaCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same wiring as GetTipAnalysisCriteria, but for a separate server operation that also
        ''' takes a fiscal year string. The value is sent as text with no client-side format check.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSavedHighRiskValues", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSavedHighRiskValues(ByVal fiscalYear As String) As String
            ' The single-element array order must match this method's one parameter. The reply
            ' string is returned as-is, without parsing.
            Dim results() As Object = Me.Invoke("GetSavedHighRiskValues", New Object() {fiscalYear})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetSavedHighRiskValues(ByVal fiscalYear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSavedHighRiskValues", New Object() {fiscalYear}, callback, asyncState)
        End Function
        
        Public Function EndGetSavedHighRiskValues(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetSavedHighRiskValuesAsync(ByVal fiscalYear As String)
            Me.GetSavedHighRiskValuesAsync(fiscalYear, Nothing)
        End Sub
        
        ''' <summary>
        ''' Follows the same lazy-callback and InvokeAsync pattern as the other Async overloads,
        ''' keyed on its own OperationCompleted field so completions of different operations never
        ''' mix.
        ''' </summary>
        Public Overloads Sub GetSavedHighRiskValuesAsync(ByVal fiscalYear As String, ByVal userState As Object)
            If (Me.GetSavedHighRiskValuesOperationCompleted Is Nothing) Then
                Me.GetSavedHighRiskValuesOperationCompleted = AddressOf Me.OnGetSavedHighRiskValuesOperationCompleted
            End If
            Me.InvokeAsync("GetSavedHighRiskValues", New Object() {fiscalYear}, Me.GetSavedHighRiskValuesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSavedHighRiskValuesOperationCompleted(ByVal arg As Object)
            ' The result is raised only when a GetSavedHighRiskValuesCompleted handler is
            ' attached.
            If (Not (Me.GetSavedHighRiskValuesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSavedHighRiskValuesCompleted(Me, New GetSavedHighRiskValuesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Both dates are written as xs:dateTime by the XML serializer, so each value's
        ''' DateTimeKind decides whether a UTC marker or local offset appears in the request. tests
        ''' is sent as one opaque string.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighRiskValues", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHighRiskValues(ByVal startDate As Date, ByVal endDate As Date, ByVal tests As String) As String
            ' The array order must stay startDate, endDate, tests to match the declared parameter
            ' order, because values are matched to parameters by position, not by name. For
            ' example, swapping the dates here would send endDate as the start.
            Dim results() As Object = Me.Invoke("GetHighRiskValues", New Object() {startDate, endDate, tests})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHighRiskValues(ByVal startDate As Date, ByVal endDate As Date, ByVal tests As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin and both Async overloads rebuild the same three-element array, so any
            ' parameter change must be made in each of them as well as here.
            Return Me.BeginInvoke("GetHighRiskValues", New Object() {startDate, endDate, tests}, callback, asyncState)
        End Function
        
        Public Function EndGetHighRiskValues(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHighRiskValuesAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal tests As String)
            Me.GetHighRiskValuesAsync(startDate, endDate, tests, Nothing)
        End Sub
        
        ''' <summary>
        ''' When the four-argument overload is called directly with a userState, that object is
        ''' returned untouched in GetHighRiskValuesCompletedEventArgs.
        ''' </summary>
        Public Overloads Sub GetHighRiskValuesAsync(ByVal startDate As Date, ByVal endDate As Date, ByVal tests As String, ByVal userState As Object)
            If (Me.GetHighRiskValuesOperationCompleted Is Nothing) Then
                Me.GetHighRiskValuesOperationCompleted = AddressOf Me.OnGetHighRiskValuesOperationCompleted
            End If
            Me.InvokeAsync("GetHighRiskValues", New Object() {startDate, endDate, tests}, Me.GetHighRiskValuesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHighRiskValuesOperationCompleted(ByVal arg As Object)
            ' Same no-handler check as the other completion callbacks. Without a subscriber, a
            ' failure of this call is never seen.
            If (Not (Me.GetHighRiskValuesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHighRiskValuesCompleted(Me, New GetHighRiskValuesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Here the SOAP method attribute is written first and the compression attribute second.
        ''' Each attribute still applies to this method in the same way as on the neighbouring
        ''' operations.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetHighRiskCriteriaVendorManualSets", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHighRiskCriteriaVendorManualSets(ByVal sManualCrits As String) As String
            ' sManualCrits goes out as a single string element. Any structure inside it is built
            ' by the caller and interpreted by the service, not by this proxy.
            Dim results() As Object = Me.Invoke("GetHighRiskCriteriaVendorManualSets", New Object() {sManualCrits})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHighRiskCriteriaVendorManualSets(ByVal sManualCrits As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHighRiskCriteriaVendorManualSets", New Object() {sManualCrits}, callback, asyncState)
        End Function
        
        Public Function EndGetHighRiskCriteriaVendorManualSets(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHighRiskCriteriaVendorManualSetsAsync(ByVal sManualCrits As String)
            Me.GetHighRiskCriteriaVendorManualSetsAsync(sManualCrits, Nothing)
        End Sub
        
        ''' <summary>
        ''' Lazily caches its completion delegate like the other operations, then starts the request
        ''' with the same one-element argument array as the synchronous call.
        ''' </summary>
        Public Overloads Sub GetHighRiskCriteriaVendorManualSetsAsync(ByVal sManualCrits As String, ByVal userState As Object)
            If (Me.GetHighRiskCriteriaVendorManualSetsOperationCompleted Is Nothing) Then
                Me.GetHighRiskCriteriaVendorManualSetsOperationCompleted = AddressOf Me.OnGetHighRiskCriteriaVendorManualSetsOperationCompleted
            End If
            Me.InvokeAsync("GetHighRiskCriteriaVendorManualSets", New Object() {sManualCrits}, Me.GetHighRiskCriteriaVendorManualSetsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHighRiskCriteriaVendorManualSetsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHighRiskCriteriaVendorManualSetsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHighRiskCriteriaVendorManualSetsCompleted(Me, New GetHighRiskCriteriaVendorManualSetsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' EducationalBuyId is an Integer, so it is written as an xs:int element and cannot be
        ''' Nothing. Zero or negative ids are sent exactly as given, with no client-side check.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEducationalBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEducationalBuy(ByVal EducationalBuyId As Integer) As String
            ' The Integer is boxed into the Object array, and the serializer writes it as a number
            ' from the method's declared parameter type.
            Dim results() As Object = Me.Invoke("GetEducationalBuy", New Object() {EducationalBuyId})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetEducationalBuy(ByVal EducationalBuyId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEducationalBuy", New Object() {EducationalBuyId}, callback, asyncState)
        End Function
        
        Public Function EndGetEducationalBuy(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetEducationalBuyAsync(ByVal EducationalBuyId As Integer)
            Me.GetEducationalBuyAsync(EducationalBuyId, Nothing)
        End Sub
        
        ''' <summary>
        ''' Each overlapping GetEducationalBuyAsync call should get its own userState so handlers of
        ''' GetEducationalBuyCompleted can match replies to requests.
        ''' </summary>
        Public Overloads Sub GetEducationalBuyAsync(ByVal EducationalBuyId As Integer, ByVal userState As Object)
            If (Me.GetEducationalBuyOperationCompleted Is Nothing) Then
                Me.GetEducationalBuyOperationCompleted = AddressOf Me.OnGetEducationalBuyOperationCompleted
            End If
            Me.InvokeAsync("GetEducationalBuy", New Object() {EducationalBuyId}, Me.GetEducationalBuyOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEducationalBuyOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEducationalBuyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEducationalBuyCompleted(Me, New GetEducationalBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Returns the service's reply string uninterpreted, so success or failure of the save has
        ''' to be read from that string or from a thrown exception. isEvent is written as an
        ''' xs:boolean true or false.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveEducationalBuyFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveEducationalBuyFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal EducationalBuy As String) As String
            ' Positional order is startDate, parentId, isEvent, EducationalBuy. Reordering the
            ' array without reordering the parameters would send values under the wrong element
            ' names.
            Dim results() As Object = Me.Invoke("SaveEducationalBuyFollowup", New Object() {startDate, parentId, isEvent, EducationalBuy})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveEducationalBuyFollowup(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal EducationalBuy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveEducationalBuyFollowup", New Object() {startDate, parentId, isEvent, EducationalBuy}, callback, asyncState)
        End Function
        
        Public Function EndSaveEducationalBuyFollowup(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveEducationalBuyFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal EducationalBuy As String)
            Me.SaveEducationalBuyFollowupAsync(startDate, parentId, isEvent, EducationalBuy, Nothing)
        End Sub
        
        ''' <summary>
        ''' Shares the pattern of every Async overload: create the completion delegate once, then
        ''' call InvokeAsync with the same four-element array as the synchronous save.
        ''' </summary>
        Public Overloads Sub SaveEducationalBuyFollowupAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal EducationalBuy As String, ByVal userState As Object)
            If (Me.SaveEducationalBuyFollowupOperationCompleted Is Nothing) Then
                Me.SaveEducationalBuyFollowupOperationCompleted = AddressOf Me.OnSaveEducationalBuyFollowupOperationCompleted
            End If
            Me.InvokeAsync("SaveEducationalBuyFollowup", New Object() {startDate, parentId, isEvent, EducationalBuy}, Me.SaveEducationalBuyFollowupOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveEducationalBuyFollowupOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveEducationalBuyFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEducationalBuyFollowupCompleted(Me, New SaveEducationalBuyFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Saves through a separate SOAP action from the follow-up save. Here the caller supplies a
        ''' description instead of a parent id and event flag.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveEducationalBuyEvent", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveEducationalBuyEvent(ByVal startDate As Date, ByVal description As String, ByVal EducationalBuy As String) As String
            ' startDate, description and EducationalBuy must stay in this order. A Nothing
            ' description or EducationalBuy is sent as a missing or nil element rather than
            ' rejected here.
            Dim results() As Object = Me.Invoke("SaveEducationalBuyEvent", New Object() {startDate, description, EducationalBuy})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveEducationalBuyEvent(ByVal startDate As Date, ByVal description As String, ByVal EducationalBuy As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveEducationalBuyEvent", New Object() {startDate, description, EducationalBuy}, callback, asyncState)
        End Function
        
        Public Function EndSaveEducationalBuyEvent(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveEducationalBuyEventAsync(ByVal startDate As Date, ByVal description As String, ByVal EducationalBuy As String)
            Me.SaveEducationalBuyEventAsync(startDate, description, EducationalBuy, Nothing)
        End Sub
        
        Public Overloads Sub SaveEducationalBuyEventAsync(ByVal startDate As Date, ByVal description As String, ByVal EducationalBuy As String, ByVal userState As Object)
            If (Me.SaveEducationalBuyEventOperationCompleted Is Nothing) Then
                Me.SaveEducationalBuyEventOperationCompleted = AddressOf Me.OnSaveEducationalBuyEventOperationCompleted
            End If
            Me.InvokeAsync("SaveEducationalBuyEvent", New Object() {startDate, description, EducationalBuy}, Me.SaveEducationalBuyEventOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The reply string reaches the SaveEducationalBuyEventCompleted handler only if one is
        ''' attached when the call finishes.
        ''' </summary>
        Private Sub OnSaveEducationalBuyEventOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveEducationalBuyEventCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveEducationalBuyEventCompleted(Me, New SaveEducationalBuyEventCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' featureid is an Integer written as xs:int. The reply is returned as an opaque string.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitorResourcesByFeature", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMonitorResourcesByFeature(ByVal featureid As Integer) As String
            ' The id is boxed into a one-element array that must line up with the single declared
            ' parameter.
            Dim results() As Object = Me.Invoke("GetMonitorResourcesByFeature", New Object() {featureid})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetMonitorResourcesByFeature(ByVal featureid As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMonitorResourcesByFeature", New Object() {featureid}, callback, asyncState)
        End Function
        
        Public Function EndGetMonitorResourcesByFeature(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetMonitorResourcesByFeatureAsync(ByVal featureid As Integer)
            Me.GetMonitorResourcesByFeatureAsync(featureid, Nothing)
        End Sub
        
        Public Overloads Sub GetMonitorResourcesByFeatureAsync(ByVal featureid As Integer, ByVal userState As Object)
            If (Me.GetMonitorResourcesByFeatureOperationCompleted Is Nothing) Then
                Me.GetMonitorResourcesByFeatureOperationCompleted = AddressOf Me.OnGetMonitorResourcesByFeatureOperationCompleted
            End If
            Me.InvokeAsync("GetMonitorResourcesByFeature", New Object() {featureid}, Me.GetMonitorResourcesByFeatureOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMonitorResourcesByFeatureOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMonitorResourcesByFeatureCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMonitorResourcesByFeatureCompleted(Me, New GetMonitorResourcesByFeatureCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' This operation takes no arguments, so the wrapped request element is empty and only the
        ''' SOAP action identifies it.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetClosingFollowupActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetClosingFollowupActivity() As String
            ' New Object(-1) {} declares an array whose upper bound is -1, which means zero
            ' elements, and that is how a call with no parameters is expressed.
            Dim results() As Object = Me.Invoke("GetClosingFollowupActivity", New Object(-1) {})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetClosingFollowupActivity(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetClosingFollowupActivity", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetClosingFollowupActivity(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' With no operation arguments, the only thing this overload can supply is a Nothing
        ''' userState.
        ''' </summary>
        Public Overloads Sub GetClosingFollowupActivityAsync()
            Me.GetClosingFollowupActivityAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetClosingFollowupActivityAsync(ByVal userState As Object)
            If (Me.GetClosingFollowupActivityOperationCompleted Is Nothing) Then
                Me.GetClosingFollowupActivityOperationCompleted = AddressOf Me.OnGetClosingFollowupActivityOperationCompleted
            End If
            ' The empty array is passed again here, so the async request is identical to the
            ' synchronous one.
            Me.InvokeAsync("GetClosingFollowupActivity", New Object(-1) {}, Me.GetClosingFollowupActivityOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetClosingFollowupActivityOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetClosingFollowupActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetClosingFollowupActivityCompleted(Me, New GetClosingFollowupActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Declared as a Sub, so the service's reply carries no value back to the caller.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveClosingFollowupActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub SaveClosingFollowupActivity(ByVal dsActivities As DataSet)
            ' The DataSet is serialized as XML, schema plus data, into the request body, so large
            ' sets produce large requests. The returned array from Invoke is discarded because
            ' there is nothing to read.
            Me.Invoke("SaveClosingFollowupActivity", New Object() {dsActivities})
        End Sub
        
        ''' <summary>
        ''' The Begin side still passes the DataSet, so the set should not be modified until the
        ''' call completes.
        ''' </summary>
        Public Function BeginSaveClosingFollowupActivity(ByVal dsActivities As DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveClosingFollowupActivity", New Object() {dsActivities}, callback, asyncState)
        End Function
        
        Public Sub EndSaveClosingFollowupActivity(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke must still be called even though nothing is returned, because it completes
            ' the call and rethrows any fault or transport error.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub SaveClosingFollowupActivityAsync(ByVal dsActivities As DataSet)
            Me.SaveClosingFollowupActivityAsync(dsActivities, Nothing)
        End Sub
        
        Public Overloads Sub SaveClosingFollowupActivityAsync(ByVal dsActivities As DataSet, ByVal userState As Object)
            If (Me.SaveClosingFollowupActivityOperationCompleted Is Nothing) Then
                Me.SaveClosingFollowupActivityOperationCompleted = AddressOf Me.OnSaveClosingFollowupActivityOperationCompleted
            End If
            Me.InvokeAsync("SaveClosingFollowupActivity", New Object() {dsActivities}, Me.SaveClosingFollowupActivityOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveClosingFollowupActivityOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveClosingFollowupActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A plain AsyncCompletedEventArgs is used because there is no result to carry.
                ' Handlers receive only the error, the cancellation flag and the user state.
                RaiseEvent SaveClosingFollowupActivityCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' dateStart and dateEnd travel as plain strings, unlike GetHighRiskValues, which takes
        ''' Date values. Their text format is whatever the caller supplies and is sent unchanged for
        ''' the service to parse.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRedeemedFoodInstrumentsByVendor", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetRedeemedFoodInstrumentsByVendor(ByVal vendorID As String, ByVal dateStart As String, ByVal dateEnd As String) As String
            ' Argument order vendorID, dateStart, dateEnd must match the declared parameters.
            ' Swapping the dates would send the end date as the start.
            Dim results() As Object = Me.Invoke("GetRedeemedFoodInstrumentsByVendor", New Object() {vendorID, dateStart, dateEnd})
            ' The reply string is returned without parsing. It is Nothing if the service sends no
            ' value.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
