' Wraps a group of remote SOAP operations as client methods built on SoapHttpClientProtocol. Most
' operations come in four forms: a blocking call, a Begin/End pair, an event-based Async call, and
' a private completion handler that raises the matching Completed event. Every form passes the
' operation name and an object array of arguments to the base class. The base class serializes
' them as a document/literal wrapped request and returns an object array whose first slot holds
' the result. Because the base class finds the attributed blocking method by that name string,
' that method's signature and attributes govern serialization for the Begin and Async forms as
' well.
Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Web.Services.Description

Imports WIC.Entities
Imports WIC.Entities.VendorServices
Imports WIC.Services.Attributes
Imports WIC.Entities.Common


Namespace VendorServices


    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPeerGroupStructureData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPeerGroupStructureData(ByVal beginDate As Date, ByVal endDate As Date) As System.Data.DataSet
            ' Invoke blocks until the response arrives. The array order {beginDate, endDate} must
            ' match this method's parameter order, because the base class serializes arguments by
            ' position against the attributed signature. Swapping them would send the end date in
            ' the beginDate element. A SOAP fault from the server surfaces here as an exception,
            ' not as a return value.
            Dim results() As Object = Me.Invoke("GetPeerGroupStructureData", New Object() {beginDate, endDate})
            ' results(0) is the unwrapped return element. Any further slots would hold ByRef
            ' parameters, and there are none here. CType passes Nothing through unchanged, so a
            ' Nothing result reaches the caller as Nothing rather than raising an exception.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPeerGroupStructureData(ByVal beginDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking and returns at once. The callback runs on a
            ' background thread when the response arrives, not on the caller's thread. asyncState
            ' comes back as IAsyncResult.AsyncState. The argument array must keep the same order
            ' as in the blocking call.
            Return Me.BeginInvoke("GetPeerGroupStructureData", New Object() {beginDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPeerGroupStructureData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke must receive the IAsyncResult that BeginGetPeerGroupStructureData returned
            ' on this same instance. It waits if the call is still running and rethrows any
            ' transport or SOAP fault, so errors on the Begin path are seen only when End is
            ' called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Unwraps slot 0 exactly as the blocking call does, so both paths yield the same
            ' DataSet for the same response.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPeerGroupStructureDataAsync(ByVal beginDate As Date, ByVal endDate As Date)
            ' Passing Nothing as userState makes the completion event's UserState Nothing. With
            ' several calls in flight, their completions then cannot be told apart; the
            ' three-argument overload lets each call carry its own token.
            Me.GetPeerGroupStructureDataAsync(beginDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPeerGroupStructureDataAsync(ByVal beginDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' The SendOrPostCallback is built on the first Async call and kept in a field. Every
            ' later call reuses that one delegate instead of allocating a new one.
            If (Me.GetPeerGroupStructureDataOperationCompleted Is Nothing) Then
                Me.GetPeerGroupStructureDataOperationCompleted = AddressOf Me.OnGetPeerGroupStructureDataOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context. In a Windows Forms or WPF
            ' application, the completion handler therefore runs back on the thread that started
            ' the call. userState is also the token the base CancelAsync(userState) matches
            ' against.
            Me.InvokeAsync("GetPeerGroupStructureData", New Object() {beginDate, endDate}, Me.GetPeerGroupStructureDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Adapts the base class's completion data to the strongly typed event arguments. It is the
        ''' only route from InvokeAsync to the GetPeerGroupStructureDataCompleted event.
        ''' </summary>
        Private Sub OnGetPeerGroupStructureDataOperationCompleted(ByVal arg As Object)
            ' GetPeerGroupStructureDataCompletedEvent is the backing delegate VB generates for the
            ' event. When nobody has subscribed it is Nothing, and the result, including any
            ' error, is dropped without notice.
            If (Not (Me.GetPeerGroupStructureDataCompletedEvent) Is Nothing) Then
                ' InvokeAsync hands this handler an InvokeCompletedEventArgs, so the cast matches.
                ' Its Results is the same kind of object array the blocking call reads at index 0.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error, Cancelled and UserState are forwarded unchanged. When Error is set or
                ' Cancelled is True, no response DataSet was received, so handlers need to test
                ' those first.
                RaiseEvent GetPeerGroupStructureDataCompleted(Me, New GetPeerGroupStructureDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPathCostContainmentCertificationData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPathCostContainmentCertificationData() As System.Data.DataSet
            ' New Object(-1) {} has upper bound -1, so its length is 0. The operation takes no
            ' parameters, and the wrapped request element is sent with no children.
            Dim results() As Object = Me.Invoke("GetPathCostContainmentCertificationData", New Object(-1) {})
            ' Same slot-0 unwrapping. If this operation gained a parameter on the server, this
            ' empty array and the signature would both need to grow together.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPathCostContainmentCertificationData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Zero-length argument array again; only callback and asyncState differ from the
            ' blocking form.
            Return Me.BeginInvoke("GetPathCostContainmentCertificationData", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPathCostContainmentCertificationData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until completion if called early and rethrows any fault raised by the Begin
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Casts the single returned object to DataSet, as the blocking method does.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPathCostContainmentCertificationDataAsync()
            ' Delegates with Nothing as userState, so the resulting event cannot be matched to a
            ' specific call.
            Me.GetPathCostContainmentCertificationDataAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPathCostContainmentCertificationDataAsync(ByVal userState As Object)
            ' Built on first use and kept in a field, so every later call shares this delegate.
            If (Me.GetPathCostContainmentCertificationDataOperationCompleted Is Nothing) Then
                Me.GetPathCostContainmentCertificationDataOperationCompleted = AddressOf Me.OnGetPathCostContainmentCertificationDataOperationCompleted
            End If
            ' The empty array again; completion is posted to the captured synchronization context.
            Me.InvokeAsync("GetPathCostContainmentCertificationData", New Object(-1) {}, Me.GetPathCostContainmentCertificationDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts the untyped completion argument into
        ''' GetPathCostContainmentCertificationDataCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetPathCostContainmentCertificationDataOperationCompleted(ByVal arg As Object)
            ' With no subscribers the completion, success or failure, is discarded.
            If (Not (Me.GetPathCostContainmentCertificationDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All four base values are passed through; the result sits at Results(0).
                RaiseEvent GetPathCostContainmentCertificationDataCompleted(Me, New GetPathCostContainmentCertificationDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAvgPaymenttoVendorData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAvgPaymenttoVendorData(ByVal beginDate As Date, ByVal endDate As Date) As System.Data.DataSet
            ' Positional order {beginDate, endDate} must match the signature, as for the other
            ' date-range operations.
            Dim results() As Object = Me.Invoke("GetAvgPaymenttoVendorData", New Object() {beginDate, endDate})
            ' Slot 0 is the response DataSet; a Nothing result is passed through as Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAvgPaymenttoVendorData(ByVal beginDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two dates in the same order. Otherwise the request would bind the dates to the
            ' wrong elements.
            Return Me.BeginInvoke("GetAvgPaymenttoVendorData", New Object() {beginDate, endDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAvgPaymenttoVendorData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Must be paired with the IAsyncResult from BeginGetAvgPaymenttoVendorData; faults
            ' appear here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAvgPaymenttoVendorDataAsync(ByVal beginDate As Date, ByVal endDate As Date)
            ' Three-argument form called with Nothing as the user token.
            Me.GetAvgPaymenttoVendorDataAsync(beginDate, endDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAvgPaymenttoVendorDataAsync(ByVal beginDate As Date, ByVal endDate As Date, ByVal userState As Object)
            ' Delegate created once, then reused for all later calls of this operation.
            If (Me.GetAvgPaymenttoVendorDataOperationCompleted Is Nothing) Then
                Me.GetAvgPaymenttoVendorDataOperationCompleted = AddressOf Me.OnGetAvgPaymenttoVendorDataOperationCompleted
            End If
            ' Arguments follow the blocking signature's order; the lazily built delegate receives
            ' completion.
            Me.InvokeAsync("GetAvgPaymenttoVendorData", New Object() {beginDate, endDate}, Me.GetAvgPaymenttoVendorDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges base completion data to the GetAvgPaymenttoVendorDataCompleted event.
        ''' </summary>
        Private Sub OnGetAvgPaymenttoVendorDataOperationCompleted(ByVal arg As Object)
            ' Nothing means no subscribers, so the outcome is ignored.
            If (Not (Me.GetAvgPaymenttoVendorDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error and cancel flags travel with the results, so a failed call still
                ' raises the event.
                RaiseEvent GetAvgPaymenttoVendorDataCompleted(Me, New GetAvgPaymenttoVendorDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCostNeutralityReportDetailData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCostNeutralityReportDetailData(ByVal beginDate As Date, ByVal endDate As Date, <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal minFoodInstruments As System.Nullable(Of Integer), <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)> ByVal maxFoodInstruments As System.Nullable(Of Integer)) As System.Data.DataSet
            ' Nullable arguments box to either an Integer or a null reference. With
            ' IsNullable:=true on those parameters, the serializer writes a null as an element
            ' marked xsi:nil="true" rather than leaving it out. For example, minFoodInstruments =
            ' 5 and maxFoodInstruments = Nothing send a minFoodInstruments element holding 5 and a
            ' nil maxFoodInstruments element.
            Dim results() As Object = Me.Invoke("GetCostNeutralityReportDetailData", New Object() {beginDate, endDate, minFoodInstruments, maxFoodInstruments})
            ' Slot 0 holds the response DataSet for the date range and instrument bounds sent.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCostNeutralityReportDetailData(ByVal beginDate As Date, ByVal endDate As Date, ByVal minFoodInstruments As System.Nullable(Of Integer), ByVal maxFoodInstruments As System.Nullable(Of Integer), ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This signature has no XmlElementAttribute markings. Serialization is still looked up
            ' by the name "GetCostNeutralityReportDetailData", so the nil handling declared on the
            ' blocking method applies here too.
            Return Me.BeginInvoke("GetCostNeutralityReportDetailData", New Object() {beginDate, endDate, minFoodInstruments, maxFoodInstruments}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCostNeutralityReportDetailData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' EndInvoke rethrows faults from the Begin call; the cast mirrors the blocking form.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCostNeutralityReportDetailDataAsync(ByVal beginDate As Date, ByVal endDate As Date, ByVal minFoodInstruments As System.Nullable(Of Integer), ByVal maxFoodInstruments As System.Nullable(Of Integer))
            ' Passes both Nullable bounds straight through; Nothing as userState.
            Me.GetCostNeutralityReportDetailDataAsync(beginDate, endDate, minFoodInstruments, maxFoodInstruments, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCostNeutralityReportDetailDataAsync(ByVal beginDate As Date, ByVal endDate As Date, ByVal minFoodInstruments As System.Nullable(Of Integer), ByVal maxFoodInstruments As System.Nullable(Of Integer), ByVal userState As Object)
            ' Lazily built delegate shared by every later call of this operation.
            If (Me.GetCostNeutralityReportDetailDataOperationCompleted Is Nothing) Then
                Me.GetCostNeutralityReportDetailDataOperationCompleted = AddressOf Me.OnGetCostNeutralityReportDetailDataOperationCompleted
            End If
            ' Four arguments in signature order. A Nothing bound is still sent as a nil element,
            ' because serialization follows the attributed blocking method.
            Me.InvokeAsync("GetCostNeutralityReportDetailData", New Object() {beginDate, endDate, minFoodInstruments, maxFoodInstruments}, Me.GetCostNeutralityReportDetailDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Maps the base completion object to GetCostNeutralityReportDetailDataCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetCostNeutralityReportDetailDataOperationCompleted(ByVal arg As Object)
            ' No subscribers means the result is dropped.
            If (Not (Me.GetCostNeutralityReportDetailDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the results, error, cancel flag and user token unchanged.
                RaiseEvent GetCostNeutralityReportDetailDataCompleted(Me, New GetCostNeutralityReportDetailDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFoodInstrumentTypeItemDescriptionData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetFoodInstrumentTypeItemDescriptionData() As System.Data.DataSet
            ' Parameterless request; the length-0 array keeps the wrapped element empty.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentTypeItemDescriptionData", New Object(-1) {})
            ' Unwraps the DataSet from slot 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFoodInstrumentTypeItemDescriptionData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin form of the parameterless call; only the callback and state are added.
            Return Me.BeginInvoke("GetFoodInstrumentTypeItemDescriptionData", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFoodInstrumentTypeItemDescriptionData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Faults raised during the Begin call surface when this is called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentTypeItemDescriptionDataAsync()
            ' Uses Nothing as the user token.
            Me.GetFoodInstrumentTypeItemDescriptionDataAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFoodInstrumentTypeItemDescriptionDataAsync(ByVal userState As Object)
            ' First Async call creates the delegate; later calls reuse it.
            If (Me.GetFoodInstrumentTypeItemDescriptionDataOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentTypeItemDescriptionDataOperationCompleted = AddressOf Me.OnGetFoodInstrumentTypeItemDescriptionDataOperationCompleted
            End If
            ' Completion is marshalled to the context captured at call time.
            Me.InvokeAsync("GetFoodInstrumentTypeItemDescriptionData", New Object(-1) {}, Me.GetFoodInstrumentTypeItemDescriptionDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Converts untyped completion data for the
        ''' GetFoodInstrumentTypeItemDescriptionDataCompleted event.
        ''' </summary>
        Private Sub OnGetFoodInstrumentTypeItemDescriptionDataOperationCompleted(ByVal arg As Object)
            ' Result ignored when nothing is subscribed.
            If (Not (Me.GetFoodInstrumentTypeItemDescriptionDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results(0) holds the DataSet when Error is Nothing and Cancelled is False.
                RaiseEvent GetFoodInstrumentTypeItemDescriptionDataCompleted(Me, New GetFoodInstrumentTypeItemDescriptionDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetQuartersBasisData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetQuartersBasisData() As System.Data.DataSet
            ' No arguments are sent; the zero-length array produces an empty request wrapper.
            Dim results() As Object = Me.Invoke("GetQuartersBasisData", New Object(-1) {})
            ' DataSet taken from slot 0.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetQuartersBasisData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form; asyncState is returned through IAsyncResult.AsyncState.
            Return Me.BeginInvoke("GetQuartersBasisData", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetQuartersBasisData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Pairs with BeginGetQuartersBasisData on the same instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetQuartersBasisDataAsync()
            ' No user token is attached.
            Me.GetQuartersBasisDataAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetQuartersBasisDataAsync(ByVal userState As Object)
            ' Delegate allocated once per instance on the first call.
            If (Me.GetQuartersBasisDataOperationCompleted Is Nothing) Then
                Me.GetQuartersBasisDataOperationCompleted = AddressOf Me.OnGetQuartersBasisDataOperationCompleted
            End If
            ' Empty argument array; completion goes to the stored delegate.
            Me.InvokeAsync("GetQuartersBasisData", New Object(-1) {}, Me.GetQuartersBasisDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Adapts completion data for GetQuartersBasisDataCompleted.
        ''' </summary>
        Private Sub OnGetQuartersBasisDataOperationCompleted(ByVal arg As Object)
            ' Without subscribers the completion is discarded.
            If (Not (Me.GetQuartersBasisDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' All completion state passes straight into the typed arguments.
                RaiseEvent GetQuartersBasisDataCompleted(Me, New GetQuartersBasisDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetPathCostNeutralityData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPathCostNeutralityData() As System.Data.DataSet
            ' Parameterless operation; an empty array is sent.
            Dim results() As Object = Me.Invoke("GetPathCostNeutralityData", New Object(-1) {})
            ' Same slot-0 DataSet unwrapping.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPathCostNeutralityData(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Asynchronous start with no operation arguments.
            Return Me.BeginInvoke("GetPathCostNeutralityData", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPathCostNeutralityData(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Rethrows any fault when called.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPathCostNeutralityDataAsync()
            ' Calls the overload with a Nothing user token.
            Me.GetPathCostNeutralityDataAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPathCostNeutralityDataAsync(ByVal userState As Object)
            ' Lazy creation avoids a new delegate on every call.
            If (Me.GetPathCostNeutralityDataOperationCompleted Is Nothing) Then
                Me.GetPathCostNeutralityDataOperationCompleted = AddressOf Me.OnGetPathCostNeutralityDataOperationCompleted
            End If
            ' Completion is posted back to the starting thread's synchronization context.
            Me.InvokeAsync("GetPathCostNeutralityData", New Object(-1) {}, Me.GetPathCostNeutralityDataOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges to the GetPathCostNeutralityDataCompleted event.
        ''' </summary>
        Private Sub OnGetPathCostNeutralityDataOperationCompleted(ByVal arg As Object)
            ' No handlers means no notification, even for errors.
            If (Not (Me.GetPathCostNeutralityDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed arguments keep the raw results array.
                RaiseEvent GetPathCostNeutralityDataCompleted(Me, New GetPathCostNeutralityDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteVendorEventSNAP", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteVendorEventSNAP(ByVal pVendorSNAPId As Integer) As String
            ' pVendorSNAPId is sent as a required integer element and cannot be omitted, so 0 goes
            ' out as 0. The operation returns a String, not a DataSet, and its content is whatever
            ' the server writes.
            Dim results() As Object = Me.Invoke("DeleteVendorEventSNAP", New Object() {pVendorSNAPId})
            ' Slot 0 is cast to String; a Nothing response value stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteVendorEventSNAP(ByVal pVendorSNAPId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Single integer argument, same position as in the blocking call.
            Return Me.BeginInvoke("DeleteVendorEventSNAP", New Object() {pVendorSNAPId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteVendorEventSNAP(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be called to see any delete failure started by BeginDeleteVendorEventSNAP.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the server's string reply unchanged.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteVendorEventSNAPAsync(ByVal pVendorSNAPId As Integer)
            ' Forwards the id with a Nothing user token.
            Me.DeleteVendorEventSNAPAsync(pVendorSNAPId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteVendorEventSNAPAsync(ByVal pVendorSNAPId As Integer, ByVal userState As Object)
            ' Delegate created on the first Async delete and reused afterwards.
            If (Me.DeleteVendorEventSNAPOperationCompleted Is Nothing) Then
                Me.DeleteVendorEventSNAPOperationCompleted = AddressOf Me.OnDeleteVendorEventSNAPOperationCompleted
            End If
            ' Async delete: callers only learn success or failure through the completion event.
            Me.InvokeAsync("DeleteVendorEventSNAP", New Object() {pVendorSNAPId}, Me.DeleteVendorEventSNAPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Adapts completion data to DeleteVendorEventSNAPCompletedEventArgs.
        ''' </summary>
        Private Sub OnDeleteVendorEventSNAPOperationCompleted(ByVal arg As Object)
            ' If nothing is subscribed, a failed delete goes unreported.
            If (Not (Me.DeleteVendorEventSNAPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are forwarded so handlers can tell a failed delete from a
                ' completed one.
                RaiseEvent DeleteVendorEventSNAPCompleted(Me, New DeleteVendorEventSNAPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorEventSNAP", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorEventSNAP(ByVal pVendorSNAPId As Integer) As String
            ' Same one-integer request shape as the delete operation, but sent to
            ' GetVendorEventSNAP.
            Dim results() As Object = Me.Invoke("GetVendorEventSNAP", New Object() {pVendorSNAPId})
            ' The reply is a plain String, cast from slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorEventSNAP(ByVal pVendorSNAPId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking fetch by id.
            Return Me.BeginInvoke("GetVendorEventSNAP", New Object() {pVendorSNAPId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorEventSNAP(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows faults from the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorEventSNAPAsync(ByVal pVendorSNAPId As Integer)
            ' Nothing as the user token.
            Me.GetVendorEventSNAPAsync(pVendorSNAPId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorEventSNAPAsync(ByVal pVendorSNAPId As Integer, ByVal userState As Object)
            ' Lazily built completion delegate for this operation.
            If (Me.GetVendorEventSNAPOperationCompleted Is Nothing) Then
                Me.GetVendorEventSNAPOperationCompleted = AddressOf Me.OnGetVendorEventSNAPOperationCompleted
            End If
            ' The id is the only argument; completion goes through the stored delegate.
            Me.InvokeAsync("GetVendorEventSNAP", New Object() {pVendorSNAPId}, Me.GetVendorEventSNAPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Bridges to the GetVendorEventSNAPCompleted event.
        ''' </summary>
        Private Sub OnGetVendorEventSNAPOperationCompleted(ByVal arg As Object)
            ' Skipped entirely when there are no subscribers.
            If (Not (Me.GetVendorEventSNAPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The string result remains at Results(0).
                RaiseEvent GetVendorEventSNAPCompleted(Me, New GetVendorEventSNAPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorEventSNAP", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveVendorEventSNAP(ByVal xmlVendorEvent As String, ByVal xmlVendorEventSNAP As String) As String
            ' Both arguments are plain strings. The serializer escapes any markup in them, so
            ' xmlVendorEvent travels as escaped text inside its element, not as nested XML nodes.
            ' A Nothing string has no IsNullable marking and is left out of the request.
            Dim results() As Object = Me.Invoke("SaveVendorEventSNAP", New Object() {xmlVendorEvent, xmlVendorEventSNAP})
            ' Returns the server's String reply from slot 0.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorEventSNAP(ByVal xmlVendorEvent As String, ByVal xmlVendorEventSNAP As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two strings in the same order; swapping them would send event data in the SNAP
            ' element.
            Return Me.BeginInvoke("SaveVendorEventSNAP", New Object() {xmlVendorEvent, xmlVendorEventSNAP}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorEventSNAP(ByVal asyncResult As System.IAsyncResult) As String
            ' A save fault surfaces here, not at Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorEventSNAPAsync(ByVal xmlVendorEvent As String, ByVal xmlVendorEventSNAP As String)
            ' Passes both XML strings with a Nothing user token.
            Me.SaveVendorEventSNAPAsync(xmlVendorEvent, xmlVendorEventSNAP, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorEventSNAPAsync(ByVal xmlVendorEvent As String, ByVal xmlVendorEventSNAP As String, ByVal userState As Object)
            ' Delegate built on the first Async save and reused for later saves.
            If (Me.SaveVendorEventSNAPOperationCompleted Is Nothing) Then
                Me.SaveVendorEventSNAPOperationCompleted = AddressOf Me.OnSaveVendorEventSNAPOperationCompleted
            End If
            ' Argument order matches the blocking signature.
            Me.InvokeAsync("SaveVendorEventSNAP", New Object() {xmlVendorEvent, xmlVendorEventSNAP}, Me.SaveVendorEventSNAPOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Adapts completion data for SaveVendorEventSNAPCompleted.
        ''' </summary>
        Private Sub OnSaveVendorEventSNAPOperationCompleted(ByVal arg As Object)
            ' With no subscribers, the save outcome is not reported.
            If (Not (Me.SaveVendorEventSNAPCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, error, cancel flag and token are forwarded unchanged.
                RaiseEvent SaveVendorEventSNAPCompleted(Me, New SaveVendorEventSNAPCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveViolationClassification", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveViolationClassification(ByVal ViolationClassificationXml As String) As String
            ' The single string is escaped as element text, like the other XML-string arguments.
            Dim results() As Object = Me.Invoke("SaveViolationClassification", New Object() {ViolationClassificationXml})
            ' Server reply returned as a String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveViolationClassification(ByVal ViolationClassificationXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking save with one string argument.
            Return Me.BeginInvoke("SaveViolationClassification", New Object() {ViolationClassificationXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveViolationClassification(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult from BeginSaveViolationClassification; faults appear
            ' here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveViolationClassificationAsync(ByVal ViolationClassificationXml As String)
            ' Forwards the XML with Nothing as userState, so the completion cannot be matched to a
            ' particular call.
            Me.SaveViolationClassificationAsync(ViolationClassificationXml, Nothing)
        End Sub
        
    End Class
    
End Namespace
