' Client-side calls to a remote SOAP service that saves and reads food item limits, base food
' category limits and risk factor associations. Each remote operation is offered three ways: a
' blocking call, a Begin/End pair built on IAsyncResult, and event-based Async overloads that
' report through a Completed event. Every path passes the operation name and an object array of
' arguments to the SoapHttpClientProtocol base class, which serializes them as a wrapped literal
' document and returns the reply as an object array whose first element is the string result. The
' event-based path keeps one callback delegate per operation on the instance, created on first
' use. That delegate unpacks the base class's completion data into the operation's own event args.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices

    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

        '''<remarks/>
        <SoapDocumentMethod("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodItemLimits", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function SaveFoodItemLimits(ByVal dsInput1 As DataSet) As String
            ' Invoke blocks until the reply arrives. The base class finds the SOAP action and
            ' namespaces by looking up the method with this exact name, so the string must stay
            ' equal to the method's name. A server fault comes back as an exception thrown here,
            ' not as a return value.
            Dim results() As Object = Me.Invoke("SaveFoodItemLimits", New Object() {dsInput1})
            ' Invoke returns the reply values in order with the return value first. For this
            ' operation the array holds only the string, so index 0 is the whole result.
            Return CType(results(0), String)
        End Function


        '''<remarks/>
        Public Function BeginSaveFoodItemLimits(ByVal dsInput1 As DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This returns at once. The request carries the same SOAP settings as the blocking
            ' call because they are found by the same operation name. The callback runs when the
            ' reply arrives, and asyncState comes back on the IAsyncResult.
            Return Me.BeginInvoke("SaveFoodItemLimits", New Object() {dsInput1}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSaveFoodItemLimits(ByVal asyncResult As System.IAsyncResult) As String
            ' asyncResult must be the one returned by BeginSaveFoodItemLimits. If the reply is not
            ' in yet, EndInvoke waits for it, and it rethrows any failure of the call here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub SaveFoodItemLimitsAsync(ByVal dsInput1 As DataSet)
            ' Passing Nothing as the user state means the Completed handler cannot tell this call
            ' apart from other calls still running by their state.
            Me.SaveFoodItemLimitsAsync(dsInput1, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SaveFoodItemLimitsAsync(ByVal dsInput1 As DataSet, ByVal userState As Object)
            ' The delegate is made on the first Async call and reused by every later one. This
            ' branch is the only place it is assigned.
            If (Me.SaveFoodItemLimitsOperationCompleted Is Nothing) Then
                Me.SaveFoodItemLimitsOperationCompleted = AddressOf Me.OnSaveFoodItemLimitsOperationCompleted
            End If
            ' InvokeAsync returns without waiting. When the call ends, the base class runs the
            ' delegate through the asynchronous operation it captured for this call, so the
            ' handler usually runs in the caller's synchronization context.
            Me.InvokeAsync("SaveFoodItemLimits", New Object() {dsInput1}, Me.SaveFoodItemLimitsOperationCompleted, userState)
        End Sub

        ''' <summary>
        ''' Adapter between the base class's completion callback and the public
        ''' SaveFoodItemLimitsCompleted event.
        ''' </summary>
        Private Sub OnSaveFoodItemLimitsOperationCompleted(ByVal arg As Object)
            ' This tests the event's hidden backing field. With no subscribers, the result and any
            ' error are dropped without notice.
            If (Not (Me.SaveFoodItemLimitsCompletedEvent) Is Nothing) Then
                ' The base class hands the callback its completion data boxed as Object, and this
                ' cast unwraps it.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is the same array the blocking call reads from. A failure sets Error, or
                ' a cancellation sets Cancelled, instead of throwing. UserState is whatever was
                ' passed to the Async overload.
                RaiseEvent SaveFoodItemLimitsCompleted(Me, New SaveFoodItemLimitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
        SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveBaseFoodCategoryLimit" & _
            "s", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function SaveBaseFoodCategoryLimits(ByVal dsInput1 As DataSet) As String
            ' The attribute's action string is joined from two literals ending in "s", so it
            ' spells this same operation name. The DataSet is written into the request as XML by
            ' the base class's serializer.
            Dim results() As Object = Me.Invoke("SaveBaseFoodCategoryLimits", New Object() {dsInput1})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginSaveBaseFoodCategoryLimits(ByVal dsInput1 As DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same operation name as the blocking call, so both paths share one set of SOAP
            ' settings.
            Return Me.BeginInvoke("SaveBaseFoodCategoryLimits", New Object() {dsInput1}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSaveBaseFoodCategoryLimits(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Index 0 holds the string reply, as in the blocking call.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub SaveBaseFoodCategoryLimitsAsync(ByVal dsInput1 As DataSet)
            ' No user state is attached, so Completed handlers receive Nothing in UserState.
            Me.SaveBaseFoodCategoryLimitsAsync(dsInput1, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SaveBaseFoodCategoryLimitsAsync(ByVal dsInput1 As DataSet, ByVal userState As Object)
            If (Me.SaveBaseFoodCategoryLimitsOperationCompleted Is Nothing) Then
                ' Each operation keeps its own delegate field, so the handlers for different
                ' operations never mix.
                Me.SaveBaseFoodCategoryLimitsOperationCompleted = AddressOf Me.OnSaveBaseFoodCategoryLimitsOperationCompleted
            End If
            Me.InvokeAsync("SaveBaseFoodCategoryLimits", New Object() {dsInput1}, Me.SaveBaseFoodCategoryLimitsOperationCompleted, userState)
        End Sub

        Private Sub OnSaveBaseFoodCategoryLimitsOperationCompleted(ByVal arg As Object)
            ' With no subscribers to SaveBaseFoodCategoryLimitsCompleted, the reply is discarded.
            If (Not (Me.SaveBaseFoodCategoryLimitsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveBaseFoodCategoryLimitsCompleted(Me, New SaveBaseFoodCategoryLimitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
        SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetBaseFoodCategoryLimit" & _
            "s", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetBaseFoodCategoryLimits(ByVal categoryToDisplay As String) As String
            ' The single string argument becomes the only element of the request. The reply is
            ' returned as a plain string, not a DataSet, so callers parse it themselves.
            Dim results() As Object = Me.Invoke("GetBaseFoodCategoryLimits", New Object() {categoryToDisplay})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetBaseFoodCategoryLimits(ByVal categoryToDisplay As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' categoryToDisplay must be the only array element so that it lines up with the single
            ' parameter of the blocking method.
            Return Me.BeginInvoke("GetBaseFoodCategoryLimits", New Object() {categoryToDisplay}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetBaseFoodCategoryLimits(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetBaseFoodCategoryLimitsAsync(ByVal categoryToDisplay As String)
            ' The one-argument overload forwards to the two-argument one with Nothing as state.
            Me.GetBaseFoodCategoryLimitsAsync(categoryToDisplay, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetBaseFoodCategoryLimitsAsync(ByVal categoryToDisplay As String, ByVal userState As Object)
            ' Created lazily here. Later calls pass the same delegate instance to InvokeAsync.
            If (Me.GetBaseFoodCategoryLimitsOperationCompleted Is Nothing) Then
                Me.GetBaseFoodCategoryLimitsOperationCompleted = AddressOf Me.OnGetBaseFoodCategoryLimitsOperationCompleted
            End If
            Me.InvokeAsync("GetBaseFoodCategoryLimits", New Object() {categoryToDisplay}, Me.GetBaseFoodCategoryLimitsOperationCompleted, userState)
        End Sub

        Private Sub OnGetBaseFoodCategoryLimitsOperationCompleted(ByVal arg As Object)
            ' Nothing is raised if no handler is attached to GetBaseFoodCategoryLimitsCompleted.
            If (Not (Me.GetBaseFoodCategoryLimitsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetBaseFoodCategoryLimitsCompleted(Me, New GetBaseFoodCategoryLimitsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <SoapDocumentMethod("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveRiskFactorAssociations", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function SaveRiskFactorAssociations(ByVal dsInput1 As DataSet) As String
            ' The whole DataSet is sent in one request, so the work of saving happens entirely on
            ' the service side.
            Dim results() As Object = Me.Invoke("SaveRiskFactorAssociations", New Object() {dsInput1})
            Return CType(results(0), String)
        End Function


        '''<remarks/>
        Public Function BeginSaveRiskFactorAssociations(ByVal dsInput1 As DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin and End must be paired on the same instance, and End must receive this
            ' IAsyncResult.
            Return Me.BeginInvoke("SaveRiskFactorAssociations", New Object() {dsInput1}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndSaveRiskFactorAssociations(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub SaveRiskFactorAssociationsAsync(ByVal dsInput1 As DataSet)
            Me.SaveRiskFactorAssociationsAsync(dsInput1, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub SaveRiskFactorAssociationsAsync(ByVal dsInput1 As DataSet, ByVal userState As Object)
            If (Me.SaveRiskFactorAssociationsOperationCompleted Is Nothing) Then
                ' Assigned once per instance. Later Async calls on the same instance reuse it.
                Me.SaveRiskFactorAssociationsOperationCompleted = AddressOf Me.OnSaveRiskFactorAssociationsOperationCompleted
            End If
            Me.InvokeAsync("SaveRiskFactorAssociations", New Object() {dsInput1}, Me.SaveRiskFactorAssociationsOperationCompleted, userState)
        End Sub

        Private Sub OnSaveRiskFactorAssociationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveRiskFactorAssociationsCompletedEvent) Is Nothing) Then
                ' The cast assumes the base class's completion data type, as in the other
                ' adapters.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveRiskFactorAssociationsCompleted(Me, New SaveRiskFactorAssociationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <SoapDocumentMethod("http://tempuri.org/Wic.Services/FoodInstrumentService/GetRiskFactorAssociations", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        <CompressionSoapExtensionAttribute()> _
        Public Function GetRiskFactorAssociations(ByVal foodItemID As Integer) As String
            ' The Integer is boxed into the object array. For example, foodItemID 42 goes out as
            ' an element holding 42, and the string reply comes back at results(0).
            Dim results() As Object = Me.Invoke("GetRiskFactorAssociations", New Object() {foodItemID})
            Return CType(results(0), String)
        End Function


        '''<remarks/>
        Public Function BeginGetRiskFactorAssociations(ByVal foodItemID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The boxed foodItemID must be the only element, matching the blocking method's single
            ' parameter.
            Return Me.BeginInvoke("GetRiskFactorAssociations", New Object() {foodItemID}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetRiskFactorAssociations(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetRiskFactorAssociationsAsync(ByVal foodItemID As Integer)
            ' Forwards with Nothing as state, as the other single-argument overloads do.
            Me.GetRiskFactorAssociationsAsync(foodItemID, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetRiskFactorAssociationsAsync(ByVal foodItemID As Integer, ByVal userState As Object)
            If (Me.GetRiskFactorAssociationsOperationCompleted Is Nothing) Then
                ' Delegate set up on first use, as for the other operations.
                Me.GetRiskFactorAssociationsOperationCompleted = AddressOf Me.OnGetRiskFactorAssociationsOperationCompleted
            End If
            Me.InvokeAsync("GetRiskFactorAssociations", New Object() {foodItemID}, Me.GetRiskFactorAssociationsOperationCompleted, userState)
        End Sub

        Private Sub OnGetRiskFactorAssociationsOperationCompleted(ByVal arg As Object)
            ' The result is dropped when GetRiskFactorAssociationsCompleted has no handlers.
            If (Not (Me.GetRiskFactorAssociationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRiskFactorAssociationsCompleted(Me, New GetRiskFactorAssociationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

        '''<remarks/>
        <CompressionSoapExtensionAttribute(), _
        SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetRiskFactorAssociation" & _
            "sSystemAdded", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, _
            ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
        Public Function GetRiskFactorAssociationsSystemAdded(ByVal CertRiskFactors As String, ByVal WicStatusCode As String, ByVal AgeCat As String, ByVal BFAmount As String, ByVal MotherOfMultiples As Boolean) As String
            ' The base class maps array positions to this method's parameters in order. Swapping
            ' WicStatusCode and AgeCat, which are both String, would still compile but send each
            ' value under the other's element. MotherOfMultiples goes out as an XML boolean.
            Dim results() As Object = Me.Invoke("GetRiskFactorAssociationsSystemAdded", New Object() {CertRiskFactors, WicStatusCode, AgeCat, BFAmount, MotherOfMultiples})
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Function BeginGetRiskFactorAssociationsSystemAdded(ByVal CertRiskFactors As String, ByVal WicStatusCode As String, ByVal AgeCat As String, ByVal BFAmount As String, ByVal MotherOfMultiples As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must keep the same five values in the same order as the blocking
            ' call, since both rely on the same parameter mapping.
            Return Me.BeginInvoke("GetRiskFactorAssociationsSystemAdded", New Object() {CertRiskFactors, WicStatusCode, AgeCat, BFAmount, MotherOfMultiples}, callback, asyncState)
        End Function

        '''<remarks/>
        Public Function EndGetRiskFactorAssociationsSystemAdded(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The string reply is again the first and only element.
            Return CType(results(0), String)
        End Function

        '''<remarks/>
        Public Overloads Sub GetRiskFactorAssociationsSystemAddedAsync(ByVal CertRiskFactors As String, ByVal WicStatusCode As String, ByVal AgeCat As String, ByVal BFAmount As String, ByVal MotherOfMultiples As Boolean)
            ' All five inputs pass through unchanged, with Nothing added as the user state.
            Me.GetRiskFactorAssociationsSystemAddedAsync(CertRiskFactors, WicStatusCode, AgeCat, BFAmount, MotherOfMultiples, Nothing)
        End Sub

        '''<remarks/>
        Public Overloads Sub GetRiskFactorAssociationsSystemAddedAsync(ByVal CertRiskFactors As String, ByVal WicStatusCode As String, ByVal AgeCat As String, ByVal BFAmount As String, ByVal MotherOfMultiples As Boolean, ByVal userState As Object)
            If (Me.GetRiskFactorAssociationsSystemAddedOperationCompleted Is Nothing) Then
                Me.GetRiskFactorAssociationsSystemAddedOperationCompleted = AddressOf Me.OnGetRiskFactorAssociationsSystemAddedOperationCompleted
            End If
            ' Same argument order as the blocking and Begin paths. The user state comes back in
            ' the Completed event args.
            Me.InvokeAsync("GetRiskFactorAssociationsSystemAdded", New Object() {CertRiskFactors, WicStatusCode, AgeCat, BFAmount, MotherOfMultiples}, Me.GetRiskFactorAssociationsSystemAddedOperationCompleted, userState)
        End Sub

        Private Sub OnGetRiskFactorAssociationsSystemAddedOperationCompleted(ByVal arg As Object)
            ' With no subscribers to GetRiskFactorAssociationsSystemAddedCompleted, both the
            ' result and any error are lost.
            If (Not (Me.GetRiskFactorAssociationsSystemAddedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The error, cancellation flag and user state travel alongside Results, so
                ' handlers must check Error before relying on the reply.
                RaiseEvent GetRiskFactorAssociationsSystemAddedCompleted(Me, New GetRiskFactorAssociationsSystemAddedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub

    End Class

End Namespace
