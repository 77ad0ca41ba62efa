' Proxy methods that call operations of a SOAP web service over HTTP through the inherited
' SoapHttpClientProtocol. Most operations come in three forms: a blocking call, a Begin/End pair
' built on IAsyncResult, and event-based Async overloads. Each form passes the operation name and
' an argument array to Invoke, BeginInvoke or InvokeAsync, and the value at index 0 of the reply
' array is cast to the declared return type. On the event path, a per-operation
' ...OperationCompleted field lazily stores a callback to the matching On...OperationCompleted
' handler, which wraps the InvokeCompletedEventArgs in typed args and raises the ...Completed
' event. A Begin call yields its value or fault only when its IAsyncResult is passed to the
' matching End call.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports System.Web.Services.Ext

Namespace VendorServices

Partial Public Class VendorServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol

    ''' <summary>
    ''' Starts the GetComplianceBuyInvestigatorByID operation without blocking the caller.
    ''' InvestigatorID travels as the only element of the argument array. userState comes back
    ''' untouched in the completion event args, so a caller running several lookups at once can
    ''' match each result to its request, or pass the same object to CancelAsync to cancel just that
    ''' call.
    ''' </summary>
    Public Overloads Sub GetComplianceBuyInvestigatorByIDAsync(ByVal InvestigatorID As Integer, ByVal userState As Object)
        ' The completion delegate is created on the first call and reused afterwards, so later
        ' calls share one callback. The field must be set before InvokeAsync runs, because
        ' InvokeAsync receives the field's current value as its callback.
        If (Me.GetComplianceBuyInvestigatorByIDOperationCompleted Is Nothing) Then
            Me.GetComplianceBuyInvestigatorByIDOperationCompleted = AddressOf Me.OnGetComplianceBuyInvestigatorByIDOperationCompleted
        End If
        ' The operation name must equal the proxy method name that carries the matching
        ' SoapDocumentMethodAttribute, because the inherited Invoke family finds the SOAP metadata
        ' by that name. Renaming one without the other breaks the call at run time.
        Me.InvokeAsync("GetComplianceBuyInvestigatorByID", New Object() {InvestigatorID}, Me.GetComplianceBuyInvestigatorByIDOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Receives the object that InvokeAsync hands to the callback once the request has finished,
    ''' whether it succeeded, failed or was cancelled. InvokeAsync posts it through the
    ''' AsyncOperation created for the call, so the event is raised on the synchronization context
    ''' that was current when the call started.
    ''' </summary>
    Private Sub OnGetComplianceBuyInvestigatorByIDOperationCompleted(ByVal arg As Object)
        ' GetComplianceBuyInvestigatorByIDCompletedEvent is the hidden delegate field Visual Basic
        ' generates for the event. When no handler is attached, the outcome, including any error,
        ' is dropped without being observed.
        If (Not (Me.GetComplianceBuyInvestigatorByIDCompletedEvent) Is Nothing) Then
            ' The cast throws InvalidCastException if the callback is ever invoked with an object
            ' of another type.
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState pass through unchanged, so a SOAP fault or
            ' network failure reaches subscribers in Error instead of being thrown on this thread.
            RaiseEvent GetComplianceBuyInvestigatorByIDCompleted(Me, New GetComplianceBuyInvestigatorByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' The order of the two attributes has no effect; later methods list them the other way round.
    ''' SoapDocumentMethodAttribute fixes the SOAPAction URI, the namespaces, literal use and the
    ''' wrapped style, in which parameters become child elements of an element named after the
    ''' operation.
    ''' </summary>
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuyParticipants", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SaveComplianceBuyParticipants(ByVal dt As System.Data.DataTable) As System.Data.DataTable
        ' Blocks until the reply arrives, with dt serialized as the single wrapped parameter.
        ' Invoke returns the return value at index 0 followed by any out parameters; this
        ' operation has none, so the array holds one element. A fault from the service is thrown
        ' here as a SoapException.
        Dim results() As Object = Me.Invoke("SaveComplianceBuyParticipants", New Object() {dt})
        ' The table is rebuilt from the reply, so it is a different object from dt, and any
        ' changes made by the service reach the caller only through this value. Nothing stays
        ' Nothing.
        Return CType(results(0), System.Data.DataTable)
    End Function

    ''' <summary>
    ''' Returns at once. callback, which may be Nothing, runs when the reply arrives, and asyncState
    ''' comes back as the AsyncState of the returned IAsyncResult for use inside that callback.
    ''' </summary>
    Public Function BeginSaveComplianceBuyParticipants(ByVal dt As System.Data.DataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveComplianceBuyParticipants", New Object() {dt}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Needs the IAsyncResult returned by BeginSaveComplianceBuyParticipants. It waits if the call
    ''' is still running and rethrows any exception the call raised, so faults on the Begin/End path
    ''' surface here rather than in Begin.
    ''' </summary>
    Public Function EndSaveComplianceBuyParticipants(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataTable)
    End Function

    ''' <summary>
    ''' Passes Nothing as userState, which leaves nothing in the event args to tell two concurrent
    ''' participant saves apart.
    ''' </summary>
    Public Overloads Sub SaveComplianceBuyParticipantsAsync(ByVal dt As System.Data.DataTable)
        Me.SaveComplianceBuyParticipantsAsync(dt, Nothing)
    End Sub

    ''' <summary>
    ''' Uses the same lazy-delegate pattern as the investigator lookup above, with the DataTable as
    ''' the only argument. Each call reports through SaveComplianceBuyParticipantsCompleted.
    ''' </summary>
    Public Overloads Sub SaveComplianceBuyParticipantsAsync(ByVal dt As System.Data.DataTable, ByVal userState As Object)
        If (Me.SaveComplianceBuyParticipantsOperationCompleted Is Nothing) Then
            Me.SaveComplianceBuyParticipantsOperationCompleted = AddressOf Me.OnSaveComplianceBuyParticipantsOperationCompleted
        End If
        Me.InvokeAsync("SaveComplianceBuyParticipants", New Object() {dt}, Me.SaveComplianceBuyParticipantsOperationCompleted, userState)
    End Sub

    ''' <summary>
    ''' Reached only through the delegate stored in SaveComplianceBuyParticipantsOperationCompleted.
    ''' The subscriber check means no event args are built for an unobserved call.
    ''' </summary>
    Private Sub OnSaveComplianceBuyParticipantsOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveComplianceBuyParticipantsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The typed args receive the whole Results array; the table sits at its index 0,
            ' exactly as in the blocking call.
            RaiseEvent SaveComplianceBuyParticipantsCompleted(Me, New SaveComplianceBuyParticipantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Same binding as SaveComplianceBuyParticipants except for the SOAPAction URI and the
    ''' operation name. The request namespace decides the namespace of the wrapper element sent to
    ''' the service.
    ''' </summary>
    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuyInvestigators", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SaveComplianceBuyInvestigators(ByVal dt As System.Data.DataTable) As System.Data.DataTable
        ' Sends dt as the one wrapped parameter and blocks until the reply arrives; a server fault
        ' surfaces as a SoapException.
        Dim results() As Object = Me.Invoke("SaveComplianceBuyInvestigators", New Object() {dt})
        ' A result holding a value of another type makes this cast throw InvalidCastException;
        ' Nothing passes through as Nothing.
        Return CType(results(0), System.Data.DataTable)
    End Function

    ''' <summary>
    ''' The value and any fault of this call can only be collected by passing the returned
    ''' IAsyncResult to EndSaveComplianceBuyInvestigators.
    ''' </summary>
    Public Function BeginSaveComplianceBuyInvestigators(ByVal dt As System.Data.DataTable, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveComplianceBuyInvestigators", New Object() {dt}, callback, asyncState)
    End Function

    Public Function EndSaveComplianceBuyInvestigators(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
        ' EndInvoke returns an array of the same shape as Invoke, so index 0 holds the table.
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), System.Data.DataTable)
    End Function

    ''' <summary>
    ''' Convenience overload that passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub SaveComplianceBuyInvestigatorsAsync(ByVal dt As System.Data.DataTable)
        Me.SaveComplianceBuyInvestigatorsAsync(dt, Nothing)
    End Sub

    Public Overloads Sub SaveComplianceBuyInvestigatorsAsync(ByVal dt As System.Data.DataTable, ByVal userState As Object)
        ' The first call stores the handler delegate; later calls find it already set and go
        ' straight to InvokeAsync.
        If (Me.SaveComplianceBuyInvestigatorsOperationCompleted Is Nothing) Then
            Me.SaveComplianceBuyInvestigatorsOperationCompleted = AddressOf Me.OnSaveComplianceBuyInvestigatorsOperationCompleted
        End If
        Me.InvokeAsync("SaveComplianceBuyInvestigators", New Object() {dt}, Me.SaveComplianceBuyInvestigatorsOperationCompleted, userState)
    End Sub

    Private Sub OnSaveComplianceBuyInvestigatorsOperationCompleted(ByVal arg As Object)
        ' Without subscribers to SaveComplianceBuyInvestigatorsCompleted, the reply is received
        ' but never surfaced.
        If (Not (Me.SaveComplianceBuyInvestigatorsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveComplianceBuyInvestigatorsCompleted(Me, New SaveComplianceBuyInvestigatorsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    ''' <summary>
    ''' Here SoapDocumentMethodAttribute comes first; the binding is the same as for the methods
    ''' that list CompressionSoapExtensionAttribute first.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveOnlyComplianceBuy", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    Public Function SaveOnlyComplianceBuy(ByVal ComplianceBuyXml As String) As Integer
        ' ComplianceBuyXml travels as a plain string element. Any markup in it is escaped as text
        ' inside the SOAP body rather than embedded as XML.
        Dim results() As Object = Me.Invoke("SaveOnlyComplianceBuy", New Object() {ComplianceBuyXml})
        ' Unboxes the integer from the reply, so a boxed 42 becomes 42. Under Visual Basic
        ' conversion rules, a Nothing at index 0 would convert to 0 rather than throw.
        Return CType(results(0), Integer)
    End Function

    ''' <summary>
    ''' Begin half of SaveOnlyComplianceBuy; the integer becomes available only through
    ''' EndSaveOnlyComplianceBuy.
    ''' </summary>
    Public Function BeginSaveOnlyComplianceBuy(ByVal ComplianceBuyXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("SaveOnlyComplianceBuy", New Object() {ComplianceBuyXml}, callback, asyncState)
    End Function

    ''' <summary>
    ''' EndInvoke rethrows a failure of the call before any cast happens, so a fault never turns
    ''' into 0 here.
    ''' </summary>
    Public Function EndSaveOnlyComplianceBuy(ByVal asyncResult As System.IAsyncResult) As Integer
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Integer)
    End Function

    Public Overloads Sub SaveOnlyComplianceBuyAsync(ByVal ComplianceBuyXml As String)
        Me.SaveOnlyComplianceBuyAsync(ComplianceBuyXml, Nothing)
    End Sub

    ''' <summary>
    ''' Uses the lazy delegate set-up shared with the other operations. userState returns in
    ''' SaveOnlyComplianceBuyCompletedEventArgs.
    ''' </summary>
    Public Overloads Sub SaveOnlyComplianceBuyAsync(ByVal ComplianceBuyXml As String, ByVal userState As Object)
        If (Me.SaveOnlyComplianceBuyOperationCompleted Is Nothing) Then
            Me.SaveOnlyComplianceBuyOperationCompleted = AddressOf Me.OnSaveOnlyComplianceBuyOperationCompleted
        End If
        Me.InvokeAsync("SaveOnlyComplianceBuy", New Object() {ComplianceBuyXml}, Me.SaveOnlyComplianceBuyOperationCompleted, userState)
    End Sub

    Private Sub OnSaveOnlyComplianceBuyOperationCompleted(ByVal arg As Object)
        ' If nobody subscribes to SaveOnlyComplianceBuyCompleted, the returned integer is
        ' discarded.
        If (Not (Me.SaveOnlyComplianceBuyCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveOnlyComplianceBuyCompleted(Me, New SaveOnlyComplianceBuyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorInvestigation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function GetVendorInvestigation(ByVal VendorInvestigationID As Integer) As String
        ' The integer id is boxed into the argument array, so 7 becomes New Object() {7}, and is
        ' serialized as a single element. The reply is read as a string.
        Dim results() As Object = Me.Invoke("GetVendorInvestigation", New Object() {VendorInvestigationID})
        ' A string reply passes through as is. Nothing stays Nothing, so a caller that parses the
        ' text has to check for it first.
        Return CType(results(0), String)
    End Function

    ''' <summary>
    ''' The id is packed exactly as in the blocking call; only the completion path differs.
    ''' </summary>
    Public Function BeginGetVendorInvestigation(ByVal VendorInvestigationID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetVendorInvestigation", New Object() {VendorInvestigationID}, callback, asyncState)
    End Function

    ''' <summary>
    ''' Waits for and returns the string from the reply, rethrowing any error of the call.
    ''' </summary>
    Public Function EndGetVendorInvestigation(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), String)
    End Function

    Public Overloads Sub GetVendorInvestigationAsync(ByVal VendorInvestigationID As Integer)
        Me.GetVendorInvestigationAsync(VendorInvestigationID, Nothing)
    End Sub

    ''' <summary>
    ''' The completion delegate is shared by all GetVendorInvestigationAsync calls on this instance;
    ''' only userState distinguishes them.
    ''' </summary>
    Public Overloads Sub GetVendorInvestigationAsync(ByVal VendorInvestigationID As Integer, ByVal userState As Object)
        If (Me.GetVendorInvestigationOperationCompleted Is Nothing) Then
            Me.GetVendorInvestigationOperationCompleted = AddressOf Me.OnGetVendorInvestigationOperationCompleted
        End If
        Me.InvokeAsync("GetVendorInvestigation", New Object() {VendorInvestigationID}, Me.GetVendorInvestigationOperationCompleted, userState)
    End Sub

    Private Sub OnGetVendorInvestigationOperationCompleted(ByVal arg As Object)
        ' The event fires only when at least one handler is attached at the moment the call
        ' completes.
        If (Not (Me.GetVendorInvestigationCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetVendorInvestigationCompleted(Me, New GetVendorInvestigationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorInvestigation", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function SaveVendorInvestigation(ByVal InvestigationRecordsXML As String) As String
        ' InvestigationRecordsXML is sent as one string parameter and escaped like any other text.
        ' The call blocks and returns the service's string reply.
        Dim results() As Object = Me.Invoke("SaveVendorInvestigation", New Object() {InvestigationRecordsXML})
        Return CType(results(0), String)
    End Function

    Public Function BeginSaveVendorInvestigation(ByVal InvestigationRecordsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Begin half of SaveVendorInvestigation; pair it with EndSaveVendorInvestigation on the
        ' same IAsyncResult.
        Return Me.BeginInvoke("SaveVendorInvestigation", New Object() {InvestigationRecordsXML}, callback, asyncState)
    End Function

    Public Function EndSaveVendorInvestigation(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Nothing in the reply stays Nothing after the cast.
        Return CType(results(0), String)
    End Function

    Public Overloads Sub SaveVendorInvestigationAsync(ByVal InvestigationRecordsXML As String)
        Me.SaveVendorInvestigationAsync(InvestigationRecordsXML, Nothing)
    End Sub

    ''' <summary>
    ''' The userState given here is the one later found in
    ''' SaveVendorInvestigationCompletedEventArgs.
    ''' </summary>
    Public Overloads Sub SaveVendorInvestigationAsync(ByVal InvestigationRecordsXML As String, ByVal userState As Object)
        If (Me.SaveVendorInvestigationOperationCompleted Is Nothing) Then
            Me.SaveVendorInvestigationOperationCompleted = AddressOf Me.OnSaveVendorInvestigationOperationCompleted
        End If
        Me.InvokeAsync("SaveVendorInvestigation", New Object() {InvestigationRecordsXML}, Me.SaveVendorInvestigationOperationCompleted, userState)
    End Sub

    Private Sub OnSaveVendorInvestigationOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveVendorInvestigationCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveVendorInvestigationCompleted(Me, New SaveVendorInvestigationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetComplianceBuyPackages", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    Public Function GetComplianceBuyPackages() As System.Data.DataSet
        ' New Object(-1) {} declares an array whose upper bound is -1, which means a length of 0,
        ' because this operation takes no parameters.
        Dim results() As Object = Me.Invoke("GetComplianceBuyPackages", New Object(-1) {})
        ' The whole DataSet arrives in one reply and is cast from index 0.
        Return CType(results(0), System.Data.DataSet)
    End Function

    ''' <summary>
    ''' No parameters, so only callback and asyncState are passed through.
    ''' </summary>
    Public Function BeginGetComplianceBuyPackages(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("GetComplianceBuyPackages", New Object(-1) {}, callback, asyncState)
    End Function

    Public Function EndGetComplianceBuyPackages(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Returns the DataSet once the call ends, or rethrows its failure.
        Return CType(results(0), System.Data.DataSet)
    End Function

    ''' <summary>
    ''' Convenience overload that passes Nothing as userState.
    ''' </summary>
    Public Overloads Sub GetComplianceBuyPackagesAsync()
        Me.GetComplianceBuyPackagesAsync(Nothing)
    End Sub

    Public Overloads Sub GetComplianceBuyPackagesAsync(ByVal userState As Object)
        If (Me.GetComplianceBuyPackagesOperationCompleted Is Nothing) Then
            Me.GetComplianceBuyPackagesOperationCompleted = AddressOf Me.OnGetComplianceBuyPackagesOperationCompleted
        End If
        ' Uses the same empty argument array as the blocking call.
        Me.InvokeAsync("GetComplianceBuyPackages", New Object(-1) {}, Me.GetComplianceBuyPackagesOperationCompleted, userState)
    End Sub

    Private Sub OnGetComplianceBuyPackagesOperationCompleted(ByVal arg As Object)
        ' Without a handler on GetComplianceBuyPackagesCompleted, the fetched DataSet is
        ' discarded.
        If (Not (Me.GetComplianceBuyPackagesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent GetComplianceBuyPackagesCompleted(Me, New GetComplianceBuyPackagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/UpdateComplianceBuyPackages", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function UpdateComplianceBuyPackages(ByVal PackageDS As System.Data.DataSet) As Boolean
        ' PackageDS is serialized whole as one parameter, and the Boolean answer is unboxed from
        ' index 0.
        Dim results() As Object = Me.Invoke("UpdateComplianceBuyPackages", New Object() {PackageDS})
        ' Under Visual Basic rules, CType of Nothing to Boolean gives False, and a boxed True
        ' stays True.
        Return CType(results(0), Boolean)
    End Function

    Public Function BeginUpdateComplianceBuyPackages(ByVal PackageDS As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("UpdateComplianceBuyPackages", New Object() {PackageDS}, callback, asyncState)
    End Function

    Public Function EndUpdateComplianceBuyPackages(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' A failure surfaces as an exception from EndInvoke before this cast, so it is never
        ' reported as False.
        Return CType(results(0), Boolean)
    End Function

    Public Overloads Sub UpdateComplianceBuyPackagesAsync(ByVal PackageDS As System.Data.DataSet)
        Me.UpdateComplianceBuyPackagesAsync(PackageDS, Nothing)
    End Sub

    ''' <summary>
    ''' The completion delegate for this operation is set once per proxy instance and reused.
    ''' </summary>
    Public Overloads Sub UpdateComplianceBuyPackagesAsync(ByVal PackageDS As System.Data.DataSet, ByVal userState As Object)
        If (Me.UpdateComplianceBuyPackagesOperationCompleted Is Nothing) Then
            Me.UpdateComplianceBuyPackagesOperationCompleted = AddressOf Me.OnUpdateComplianceBuyPackagesOperationCompleted
        End If
        Me.InvokeAsync("UpdateComplianceBuyPackages", New Object() {PackageDS}, Me.UpdateComplianceBuyPackagesOperationCompleted, userState)
    End Sub

    Private Sub OnUpdateComplianceBuyPackagesOperationCompleted(ByVal arg As Object)
        If (Not (Me.UpdateComplianceBuyPackagesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent UpdateComplianceBuyPackagesCompleted(Me, New UpdateComplianceBuyPackagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveComplianceBuyPackages", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    Public Function SaveComplianceBuyPackages(ByVal PackageDS As System.Data.DataSet) As Boolean
        ' Same signature as UpdateComplianceBuyPackages but a different operation name. Swapping
        ' the two strings would send the data set to the other server operation.
        Dim results() As Object = Me.Invoke("SaveComplianceBuyPackages", New Object() {PackageDS})
        Return CType(results(0), Boolean)
    End Function

    Public Function BeginSaveComplianceBuyPackages(ByVal PackageDS As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' The DataSet is packed as the only argument, exactly as in the blocking call.
        Return Me.BeginInvoke("SaveComplianceBuyPackages", New Object() {PackageDS}, callback, asyncState)
    End Function

    Public Function EndSaveComplianceBuyPackages(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        Return CType(results(0), Boolean)
    End Function

    Public Overloads Sub SaveComplianceBuyPackagesAsync(ByVal PackageDS As System.Data.DataSet)
        Me.SaveComplianceBuyPackagesAsync(PackageDS, Nothing)
    End Sub

    ''' <summary>
    ''' On completion, the Boolean arrives at index 0 of the Results array inside
    ''' SaveComplianceBuyPackagesCompletedEventArgs.
    ''' </summary>
    Public Overloads Sub SaveComplianceBuyPackagesAsync(ByVal PackageDS As System.Data.DataSet, ByVal userState As Object)
        If (Me.SaveComplianceBuyPackagesOperationCompleted Is Nothing) Then
            Me.SaveComplianceBuyPackagesOperationCompleted = AddressOf Me.OnSaveComplianceBuyPackagesOperationCompleted
        End If
        Me.InvokeAsync("SaveComplianceBuyPackages", New Object() {PackageDS}, Me.SaveComplianceBuyPackagesOperationCompleted, userState)
    End Sub

    Private Sub OnSaveComplianceBuyPackagesOperationCompleted(ByVal arg As Object)
        If (Not (Me.SaveComplianceBuyPackagesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent SaveComplianceBuyPackagesCompleted(Me, New SaveComplianceBuyPackagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <CompressionSoapExtensionAttribute()> _
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteComplianceBuyPackages", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    Public Function DeleteComplianceBuyPackages(ByVal PackageDS As System.Data.DataSet) As Boolean
        ' Delete also takes the whole DataSet rather than an id, and the answer is the Boolean at
        ' index 0.
        Dim results() As Object = Me.Invoke("DeleteComplianceBuyPackages", New Object() {PackageDS})
        Return CType(results(0), Boolean)
    End Function

    Public Function BeginDeleteComplianceBuyPackages(ByVal PackageDS As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        Return Me.BeginInvoke("DeleteComplianceBuyPackages", New Object() {PackageDS}, callback, asyncState)
    End Function

    Public Function EndDeleteComplianceBuyPackages(ByVal asyncResult As System.IAsyncResult) As Boolean
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Any error from the delete call is rethrown by EndInvoke instead of being returned as
        ' False.
        Return CType(results(0), Boolean)
    End Function

    Public Overloads Sub DeleteComplianceBuyPackagesAsync(ByVal PackageDS As System.Data.DataSet)
        Me.DeleteComplianceBuyPackagesAsync(PackageDS, Nothing)
    End Sub

    ''' <summary>
    ''' The same lazy delegate pattern applies. Each pending delete can be told apart only through
    ''' its userState.
    ''' </summary>
    Public Overloads Sub DeleteComplianceBuyPackagesAsync(ByVal PackageDS As System.Data.DataSet, ByVal userState As Object)
        If (Me.DeleteComplianceBuyPackagesOperationCompleted Is Nothing) Then
            Me.DeleteComplianceBuyPackagesOperationCompleted = AddressOf Me.OnDeleteComplianceBuyPackagesOperationCompleted
        End If
        Me.InvokeAsync("DeleteComplianceBuyPackages", New Object() {PackageDS}, Me.DeleteComplianceBuyPackagesOperationCompleted, userState)
    End Sub

    Private Sub OnDeleteComplianceBuyPackagesOperationCompleted(ByVal arg As Object)
        If (Not (Me.DeleteComplianceBuyPackagesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent DeleteComplianceBuyPackagesCompleted(Me, New DeleteComplianceBuyPackagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VendorQuickSearch", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)> _
    <CompressionSoapExtensionAttribute()> _
    Public Function VendorQuickSearch(ByVal sVendorID As String, ByVal sVendorStampNumber As String) As String
        ' The two strings are positional: index 0 fills sVendorID and index 1 fills
        ' sVendorStampNumber, matching the method's parameter order. Swapping them in the array
        ' would send each value under the other parameter's element name.
        Dim results() As Object = Me.Invoke("VendorQuickSearch", New Object() {sVendorID, sVendorStampNumber})
        ' The search answer comes back as a single string, and Nothing stays Nothing.
        Return CType(results(0), String)
    End Function

    Public Function BeginVendorQuickSearch(ByVal sVendorID As String, ByVal sVendorStampNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
        ' Keeps the same argument order as the blocking call.
        Return Me.BeginInvoke("VendorQuickSearch", New Object() {sVendorID, sVendorStampNumber}, callback, asyncState)
    End Function

    Public Function EndVendorQuickSearch(ByVal asyncResult As System.IAsyncResult) As String
        Dim results() As Object = Me.EndInvoke(asyncResult)
        ' Rethrows a failed search, otherwise returns the string at index 0.
        Return CType(results(0), String)
    End Function

    Public Overloads Sub VendorQuickSearchAsync(ByVal sVendorID As String, ByVal sVendorStampNumber As String)
        ' Convenience overload that passes Nothing as userState, so overlapping searches cannot be
        ' told apart in the event.
        Me.VendorQuickSearchAsync(sVendorID, sVendorStampNumber, Nothing)
    End Sub

    Public Overloads Sub VendorQuickSearchAsync(ByVal sVendorID As String, ByVal sVendorStampNumber As String, ByVal userState As Object)
        If (Me.VendorQuickSearchOperationCompleted Is Nothing) Then
            Me.VendorQuickSearchOperationCompleted = AddressOf Me.OnVendorQuickSearchOperationCompleted
        End If
        ' The first call stores the handler delegate, and every later search reuses it.
        Me.InvokeAsync("VendorQuickSearch", New Object() {sVendorID, sVendorStampNumber}, Me.VendorQuickSearchOperationCompleted, userState)
    End Sub

    Private Sub OnVendorQuickSearchOperationCompleted(ByVal arg As Object)
        ' With no subscribers to VendorQuickSearchCompleted, the search result is dropped.
        If (Not (Me.VendorQuickSearchCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg, System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent VendorQuickSearchCompleted(Me, New VendorQuickSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub

End Class

End Namespace
