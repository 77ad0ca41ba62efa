' Client-side proxy methods that call vendor-claim, follow-up activity, violation, sales and
' compliance-buy operations on a remote SOAP web service through the inherited
' SoapHttpClientProtocol machinery. Operations are offered as a blocking call built on Invoke, a
' Begin/End pair built on BeginInvoke and EndInvoke, and Async overloads built on InvokeAsync that
' report back through a Completed event. On the Async path, each operation keeps its own
' completion delegate in a field that is created on first use and then reused. That delegate wraps
' the InvokeCompletedEventArgs in a typed event-args object and raises the event only when a
' handler is attached. Every variant packs its arguments into an object array whose order must
' match the parameters of the attributed web method, and an End method must receive the
' IAsyncResult from its matching Begin method.
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Completion callback for the event-based SaveClaim call. InvokeAsync hands it the
        ''' finished call's data, which is repackaged as SaveClaimCompletedEventArgs so handlers see
        ''' the results, error, cancel flag and user state together.
        ''' </summary>
        Private Sub OnSaveClaimOperationCompleted(ByVal arg As Object)
            ' SaveClaimCompletedEvent is the hidden backing field VB creates for the
            ' SaveClaimCompleted event. It is Nothing while no handler is attached, and in that
            ' case the finished call's data is simply dropped.
            If (Not (Me.SaveClaimCompletedEvent) Is Nothing) Then
                ' The cast relies on this callback being reached only through InvokeAsync, which
                ' supplies InvokeCompletedEventArgs. Any other argument type would throw
                ' InvalidCastException here.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveClaimCompleted(Me, New SaveClaimCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Document/literal wrapped binding: request and response are each a single wrapper element
        ''' in the service namespace, and the SOAP action string ties this proxy method to the
        ''' server operation. CompressionSoapExtensionAttribute is placed on this and on each other
        ''' web method in the file, so whatever extension it supplies takes part in every one of
        ''' these calls.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteAndCreateNewActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteAndCreateNewActivity(ByVal Activity As String, ByVal Type As FollowupActivitiesTypeEnum, ByVal NewParentID As Integer, ByVal IsEvent As Boolean) As String
            ' Invoke looks up this method's metadata by the name string, serializes the array by
            ' position against the declared parameters, and blocks until the reply arrives; a
            ' server fault is thrown as a SoapException. For example, ("x", t, 5, True) becomes a
            ' four-element array mapped in order to Activity, Type, NewParentID and IsEvent, so
            ' swapping entries would send wrong values.
            Dim results() As Object = Me.Invoke("DeleteAndCreateNewActivity", New Object() {Activity, Type, NewParentID, IsEvent})
            ' Element 0 of the result array holds the return value. A reply with no value yields
            ' Nothing, which CType passes through as a Nothing string rather than failing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns the IAsyncResult that must later go
        ''' to EndDeleteAndCreateNewActivity. The callback, if given, runs when the reply is in, and
        ''' asyncState travels with the call for it to read.
        ''' </summary>
        Public Function BeginDeleteAndCreateNewActivity(ByVal Activity As String, ByVal Type As FollowupActivitiesTypeEnum, ByVal NewParentID As Integer, ByVal IsEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteAndCreateNewActivity", New Object() {Activity, Type, NewParentID, IsEvent}, callback, asyncState)
        End Function
        
        Public Function EndDeleteAndCreateNewActivity(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished and rethrows any error from the
            ' request, so failures surface here rather than in the Begin method.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorthand that starts the event-based call with no user state. With Nothing, this call
        ''' has no token that could tell it apart from other pending calls.
        ''' </summary>
        Public Overloads Sub DeleteAndCreateNewActivityAsync(ByVal Activity As String, ByVal Type As FollowupActivitiesTypeEnum, ByVal NewParentID As Integer, ByVal IsEvent As Boolean)
            Me.DeleteAndCreateNewActivityAsync(Activity, Type, NewParentID, IsEvent, Nothing)
        End Sub
        
        Public Overloads Sub DeleteAndCreateNewActivityAsync(ByVal Activity As String, ByVal Type As FollowupActivitiesTypeEnum, ByVal NewParentID As Integer, ByVal IsEvent As Boolean, ByVal userState As Object)
            ' The completion delegate is built once and cached in this field, so repeated calls
            ' reuse one instance instead of allocating a new delegate each time.
            If (Me.DeleteAndCreateNewActivityOperationCompleted Is Nothing) Then
                Me.DeleteAndCreateNewActivityOperationCompleted = AddressOf Me.OnDeleteAndCreateNewActivityOperationCompleted
            End If
            ' InvokeAsync returns at once. When the reply arrives, the delegate is run through the
            ' synchronization context captured here, so a UI caller receives
            ' DeleteAndCreateNewActivityCompleted on its own thread. A non-Nothing userState must
            ' differ from that of any other call still pending on this proxy, or InvokeAsync
            ' throws.
            Me.InvokeAsync("DeleteAndCreateNewActivity", New Object() {Activity, Type, NewParentID, IsEvent}, Me.DeleteAndCreateNewActivityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Turns the raw completion data into DeleteAndCreateNewActivityCompletedEventArgs. That
        ''' object carries the results array from which handlers read the returned string.
        ''' </summary>
        Private Sub OnDeleteAndCreateNewActivityOperationCompleted(ByVal arg As Object)
            ' With no handler attached the event is skipped, and the result of the finished call
            ' is discarded.
            If (Not (Me.DeleteAndCreateNewActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteAndCreateNewActivityCompleted(Me, New DeleteAndCreateNewActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Same binding as the method above; the order in which the two attributes are listed has
        ''' no effect on how they apply.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteEventFollowupByActivityID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub DeleteEventFollowupByActivityID(ByVal FollowupActivityID As Integer, ByVal Type As Integer)
            ' No return value is expected, so the array Invoke returns is ignored, but a failure
            ' still arrives as an exception. Type is a plain Integer here, unlike the enum
            ' parameter of DeleteAndCreateNewActivity, so callers pass the numeric value
            ' themselves.
            Me.Invoke("DeleteEventFollowupByActivityID", New Object() {FollowupActivityID, Type})
        End Sub
        
        ''' <summary>
        ''' Pair with EndDeleteEventFollowupByActivityID, passing back the IAsyncResult returned
        ''' here.
        ''' </summary>
        Public Function BeginDeleteEventFollowupByActivityID(ByVal FollowupActivityID As Integer, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteEventFollowupByActivityID", New Object() {FollowupActivityID, Type}, callback, asyncState)
        End Function
        
        Public Sub EndDeleteEventFollowupByActivityID(ByVal asyncResult As System.IAsyncResult)
            ' Called only for its effect: it waits for completion and rethrows any error, even
            ' though there is nothing to return.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub DeleteEventFollowupByActivityIDAsync(ByVal FollowupActivityID As Integer, ByVal Type As Integer)
            Me.DeleteEventFollowupByActivityIDAsync(FollowupActivityID, Type, Nothing)
        End Sub
        
        Public Overloads Sub DeleteEventFollowupByActivityIDAsync(ByVal FollowupActivityID As Integer, ByVal Type As Integer, ByVal userState As Object)
            ' Same lazy, one-time delegate setup as the other Async overloads. Each operation uses
            ' its own field, so completions never cross between operations.
            If (Me.DeleteEventFollowupByActivityIDOperationCompleted Is Nothing) Then
                Me.DeleteEventFollowupByActivityIDOperationCompleted = AddressOf Me.OnDeleteEventFollowupByActivityIDOperationCompleted
            End If
            ' Arguments go as FollowupActivityID then Type, the order the blocking method
            ' declares.
            Me.InvokeAsync("DeleteEventFollowupByActivityID", New Object() {FollowupActivityID, Type}, Me.DeleteEventFollowupByActivityIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteEventFollowupByActivityIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteEventFollowupByActivityIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' With no result to carry, the plain AsyncCompletedEventArgs is used. Handlers
                ' learn whether the delete went through only from its Error and Cancelled
                ' properties.
                RaiseEvent DeleteEventFollowupByActivityIDCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action string is split over two source lines with &amp;, which the compiler
        ''' joins into one constant, so the action still ends in the full operation name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/AddVendorClaimAssociatedVio"& _ 
            "lations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function AddVendorClaimAssociatedViolations(ByVal VendorID As String) As DataSet
            ' A single VendorID string is the only argument, and the reply is deserialized as a
            ' DataSet.
            Dim results() As Object = Me.Invoke("AddVendorClaimAssociatedViolations", New Object() {VendorID})
            ' A reply of another type makes CType throw InvalidCastException; Nothing passes
            ' through unchanged.
            Return CType(results(0),DataSet)
        End Function
        
        Public Function BeginAddVendorClaimAssociatedViolations(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("AddVendorClaimAssociatedViolations", New Object() {VendorID}, callback, asyncState)
        End Function
        
        Public Function EndAddVendorClaimAssociatedViolations(ByVal asyncResult As System.IAsyncResult) As DataSet
            ' Same unpacking as the blocking call, done after EndInvoke has waited for the reply
            ' and checked it.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DataSet)
        End Function
        
        Public Overloads Sub AddVendorClaimAssociatedViolationsAsync(ByVal VendorID As String)
            Me.AddVendorClaimAssociatedViolationsAsync(VendorID, Nothing)
        End Sub
        
        ''' <summary>
        ''' Wires the cached completion delegate, then sends VendorID in a one-element array. The
        ''' outcome is reported through AddVendorClaimAssociatedViolationsCompleted.
        ''' </summary>
        Public Overloads Sub AddVendorClaimAssociatedViolationsAsync(ByVal VendorID As String, ByVal userState As Object)
            If (Me.AddVendorClaimAssociatedViolationsOperationCompleted Is Nothing) Then
                Me.AddVendorClaimAssociatedViolationsOperationCompleted = AddressOf Me.OnAddVendorClaimAssociatedViolationsOperationCompleted
            End If
            Me.InvokeAsync("AddVendorClaimAssociatedViolations", New Object() {VendorID}, Me.AddVendorClaimAssociatedViolationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddVendorClaimAssociatedViolationsOperationCompleted(ByVal arg As Object)
            If (Not (Me.AddVendorClaimAssociatedViolationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args receive the whole results array, with the DataSet in
                ' element 0.
                RaiseEvent AddVendorClaimAssociatedViolationsCompleted(Me, New AddVendorClaimAssociatedViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorClaim", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveVendorClaim(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String, ByVal ClaimItems As String) As Object
            ' Startdate, Description, Claim and ClaimItems are sent in exactly that order; the
            ' Date goes through XML serialization as a date-time value.
            Dim results() As Object = Me.Invoke("SaveVendorClaim", New Object() {Startdate, Description, Claim, ClaimItems})
            ' The return value is handed back as a bare Object with no cast. Its runtime type
            ' depends on what the serializer made of the reply, so callers must check it before
            ' use.
            Return results(0)
        End Function
        
        Public Function BeginSaveVendorClaim(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String, ByVal ClaimItems As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorClaim", New Object() {Startdate, Description, Claim, ClaimItems}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Like the blocking form, this returns the untyped first result, after EndInvoke has
        ''' rethrown any failure.
        ''' </summary>
        Public Function EndSaveVendorClaim(ByVal asyncResult As System.IAsyncResult) As Object
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        Public Overloads Sub SaveVendorClaimAsync(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String, ByVal ClaimItems As String)
            Me.SaveVendorClaimAsync(Startdate, Description, Claim, ClaimItems, Nothing)
        End Sub
        
        ''' <summary>
        ''' Sends the same four values as the blocking call. The result is reported through
        ''' SaveVendorClaimCompleted on the captured context.
        ''' </summary>
        Public Overloads Sub SaveVendorClaimAsync(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String, ByVal ClaimItems As String, ByVal userState As Object)
            If (Me.SaveVendorClaimOperationCompleted Is Nothing) Then
                Me.SaveVendorClaimOperationCompleted = AddressOf Me.OnSaveVendorClaimOperationCompleted
            End If
            Me.InvokeAsync("SaveVendorClaim", New Object() {Startdate, Description, Claim, ClaimItems}, Me.SaveVendorClaimOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorClaimOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveVendorClaimCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event args wrap the results array, so handlers see the same untyped
                ' Object the blocking call would return.
                RaiseEvent SaveVendorClaimCompleted(Me, New SaveVendorClaimCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationsByClaimID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetViolationsByClaimID(ByVal ClaimID As Integer) As DataSet
            ' ClaimID is sent as an Integer, and the reply is cast to DataSet. As elsewhere, a
            ' Nothing reply gives a Nothing DataSet, which callers must test before reading
            ' tables.
            Dim results() As Object = Me.Invoke("GetViolationsByClaimID", New Object() {ClaimID})
            Return CType(results(0),DataSet)
        End Function
        
        Public Function BeginGetViolationsByClaimID(ByVal ClaimID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetViolationsByClaimID", New Object() {ClaimID}, callback, asyncState)
        End Function
        
        Public Function EndGetViolationsByClaimID(ByVal asyncResult As System.IAsyncResult) As DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DataSet)
        End Function
        
        Public Overloads Sub GetViolationsByClaimIDAsync(ByVal ClaimID As Integer)
            Me.GetViolationsByClaimIDAsync(ClaimID, Nothing)
        End Sub
        
        Public Overloads Sub GetViolationsByClaimIDAsync(ByVal ClaimID As Integer, ByVal userState As Object)
            ' The delegate cache for this operation is independent of the others, so the first
            ' Async call here builds it even if other operations already did.
            If (Me.GetViolationsByClaimIDOperationCompleted Is Nothing) Then
                Me.GetViolationsByClaimIDOperationCompleted = AddressOf Me.OnGetViolationsByClaimIDOperationCompleted
            End If
            Me.InvokeAsync("GetViolationsByClaimID", New Object() {ClaimID}, Me.GetViolationsByClaimIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetViolationsByClaimIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetViolationsByClaimIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetViolationsByClaimIDCompleted(Me, New GetViolationsByClaimIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorClaimByID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorClaimByID(ByVal ClaimID As Integer) As String
            ' Unlike the neighbouring lookups, this returns a String, so whatever the server sends
            ' for the claim arrives as text for the caller to interpret.
            Dim results() As Object = Me.Invoke("GetVendorClaimByID", New Object() {ClaimID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetVendorClaimByID(ByVal ClaimID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorClaimByID", New Object() {ClaimID}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorClaimByID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Same String unpacking as the blocking call; a Nothing reply stays Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorClaimByIDAsync(ByVal ClaimID As Integer)
            Me.GetVendorClaimByIDAsync(ClaimID, Nothing)
        End Sub
        
        Public Overloads Sub GetVendorClaimByIDAsync(ByVal ClaimID As Integer, ByVal userState As Object)
            If (Me.GetVendorClaimByIDOperationCompleted Is Nothing) Then
                Me.GetVendorClaimByIDOperationCompleted = AddressOf Me.OnGetVendorClaimByIDOperationCompleted
            End If
            Me.InvokeAsync("GetVendorClaimByID", New Object() {ClaimID}, Me.GetVendorClaimByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorClaimByIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorClaimByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorClaimByIDCompleted(Me, New GetVendorClaimByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorMonthlyAverageSales", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetVendorMonthlyAverageSales(ByVal VendorID As String, ByVal Currentdate As Date) As DataSet
            ' VendorID and Currentdate are sent in that order, and the reply is cast to DataSet.
            Dim results() As Object = Me.Invoke("GetVendorMonthlyAverageSales", New Object() {VendorID, Currentdate})
            Return CType(results(0),DataSet)
        End Function
        
        Public Function BeginGetVendorMonthlyAverageSales(ByVal VendorID As String, ByVal Currentdate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorMonthlyAverageSales", New Object() {VendorID, Currentdate}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorMonthlyAverageSales(ByVal asyncResult As System.IAsyncResult) As DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DataSet)
        End Function
        
        Public Overloads Sub GetVendorMonthlyAverageSalesAsync(ByVal VendorID As String, ByVal Currentdate As Date)
            Me.GetVendorMonthlyAverageSalesAsync(VendorID, Currentdate, Nothing)
        End Sub
        
        Public Overloads Sub GetVendorMonthlyAverageSalesAsync(ByVal VendorID As String, ByVal Currentdate As Date, ByVal userState As Object)
            ' Wires this operation's cached completion delegate on first use before the request
            ' goes out.
            If (Me.GetVendorMonthlyAverageSalesOperationCompleted Is Nothing) Then
                Me.GetVendorMonthlyAverageSalesOperationCompleted = AddressOf Me.OnGetVendorMonthlyAverageSalesOperationCompleted
            End If
            Me.InvokeAsync("GetVendorMonthlyAverageSales", New Object() {VendorID, Currentdate}, Me.GetVendorMonthlyAverageSalesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorMonthlyAverageSalesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorMonthlyAverageSalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorMonthlyAverageSalesCompleted(Me, New GetVendorMonthlyAverageSalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetEBTComplianceBuyParticipants", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEBTComplianceBuyParticipants() As DataTable
            ' New Object(-1) {} is an array with upper bound -1, so its length is 0: this
            ' operation takes no parameters. The reply is cast to DataTable rather than DataSet,
            ' so a single table is expected.
            Dim results() As Object = Me.Invoke("GetEBTComplianceBuyParticipants", New Object(-1) {})
            Return CType(results(0),DataTable)
        End Function
        
        Public Function BeginGetEBTComplianceBuyParticipants(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only the callback and state are passed in, because the operation has no arguments of
            ' its own.
            Return Me.BeginInvoke("GetEBTComplianceBuyParticipants", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetEBTComplianceBuyParticipants(ByVal asyncResult As System.IAsyncResult) As DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DataTable)
        End Function
        
        Public Overloads Sub GetEBTComplianceBuyParticipantsAsync()
            ' Forwards with Nothing user state, so this call cannot be told apart from others by a
            ' token.
            Me.GetEBTComplianceBuyParticipantsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetEBTComplianceBuyParticipantsAsync(ByVal userState As Object)
            If (Me.GetEBTComplianceBuyParticipantsOperationCompleted Is Nothing) Then
                Me.GetEBTComplianceBuyParticipantsOperationCompleted = AddressOf Me.OnGetEBTComplianceBuyParticipantsOperationCompleted
            End If
            ' The empty argument array and the cached delegate follow the same pattern as the
            ' blocking and Begin forms.
            Me.InvokeAsync("GetEBTComplianceBuyParticipants", New Object(-1) {}, Me.GetEBTComplianceBuyParticipantsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTComplianceBuyParticipantsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEBTComplianceBuyParticipantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEBTComplianceBuyParticipantsCompleted(Me, New GetEBTComplianceBuyParticipantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyParticipants", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComplianceBuyParticipants() As DataTable
            ' Another parameterless operation, again sent as a zero-length array, whose reply is
            ' cast to DataTable.
            Dim results() As Object = Me.Invoke("GetComplianceBuyParticipants", New Object(-1) {})
            Return CType(results(0),DataTable)
        End Function
        
        Public Function BeginGetComplianceBuyParticipants(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetComplianceBuyParticipants", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetComplianceBuyParticipants(ByVal asyncResult As System.IAsyncResult) As DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DataTable)
        End Function
        
        Public Overloads Sub GetComplianceBuyParticipantsAsync()
            Me.GetComplianceBuyParticipantsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetComplianceBuyParticipantsAsync(ByVal userState As Object)
            If (Me.GetComplianceBuyParticipantsOperationCompleted Is Nothing) Then
                Me.GetComplianceBuyParticipantsOperationCompleted = AddressOf Me.OnGetComplianceBuyParticipantsOperationCompleted
            End If
            ' The outcome is reported through GetComplianceBuyParticipantsCompleted on the context
            ' captured at this point.
            Me.InvokeAsync("GetComplianceBuyParticipants", New Object(-1) {}, Me.GetComplianceBuyParticipantsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComplianceBuyParticipantsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetComplianceBuyParticipantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComplianceBuyParticipantsCompleted(Me, New GetComplianceBuyParticipantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyInvestigators", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComplianceBuyInvestigators() As DataTable
            ' Parameterless like the two operations above, with the reply cast to DataTable; a
            ' reply of another type throws InvalidCastException at this cast.
            Dim results() As Object = Me.Invoke("GetComplianceBuyInvestigators", New Object(-1) {})
            Return CType(results(0),DataTable)
        End Function
        
        Public Function BeginGetComplianceBuyInvestigators(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetComplianceBuyInvestigators", New Object(-1) {}, callback, asyncState)
        End Function
        
        Public Function EndGetComplianceBuyInvestigators(ByVal asyncResult As System.IAsyncResult) As DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),DataTable)
        End Function
        
        Public Overloads Sub GetComplianceBuyInvestigatorsAsync()
            Me.GetComplianceBuyInvestigatorsAsync(Nothing)
        End Sub
        
        Public Overloads Sub GetComplianceBuyInvestigatorsAsync(ByVal userState As Object)
            If (Me.GetComplianceBuyInvestigatorsOperationCompleted Is Nothing) Then
                Me.GetComplianceBuyInvestigatorsOperationCompleted = AddressOf Me.OnGetComplianceBuyInvestigatorsOperationCompleted
            End If
            ' Same lazy delegate setup and empty argument array as the other no-argument Async
            ' overloads.
            Me.InvokeAsync("GetComplianceBuyInvestigators", New Object(-1) {}, Me.GetComplianceBuyInvestigatorsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetComplianceBuyInvestigatorsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetComplianceBuyInvestigatorsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetComplianceBuyInvestigatorsCompleted(Me, New GetComplianceBuyInvestigatorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyInvestigatorBy"& _ 
            "ID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetComplianceBuyInvestigatorByID(ByVal InvestigatorID As Integer) As DataTable
            ' InvestigatorID is the only argument. As with AddVendorClaimAssociatedViolations, the
            ' action string above is split over two lines and joined at compile time.
            Dim results() As Object = Me.Invoke("GetComplianceBuyInvestigatorByID", New Object() {InvestigatorID})
            Return CType(results(0),DataTable)
        End Function
        
        Public Function BeginGetComplianceBuyInvestigatorByID(ByVal InvestigatorID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetComplianceBuyInvestigatorByID", New Object() {InvestigatorID}, callback, asyncState)
        End Function
        
        Public Function EndGetComplianceBuyInvestigatorByID(ByVal asyncResult As System.IAsyncResult) As DataTable
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' EndInvoke rethrows any request error before the DataTable cast is reached.
            Return CType(results(0),DataTable)
        End Function
        
        Public Overloads Sub GetComplianceBuyInvestigatorByIDAsync(ByVal InvestigatorID As Integer)
            ' Forwards to the overload that also takes userState, passing Nothing so the call
            ' carries no user-state token.
            Me.GetComplianceBuyInvestigatorByIDAsync(InvestigatorID, Nothing)
        End Sub
        
    End Class
    
End Namespace
