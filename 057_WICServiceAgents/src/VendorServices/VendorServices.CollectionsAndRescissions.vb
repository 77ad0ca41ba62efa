' Client-side proxy methods for the collections, rescissions, follow-up, report and
' monitoring-event operations of a SOAP vendor service, built on SoapHttpClientProtocol. Each
' remote operation is exposed three ways: a blocking call through Invoke, an IAsyncResult pair
' through BeginInvoke and EndInvoke, and an event-based call through InvokeAsync whose completion
' is routed to a private handler that raises a typed Completed event. All three forms of one
' operation pass the same operation name and the same ordered argument array, so the name,
' argument order and attribute metadata must stay in step. The per-operation completion delegates
' and Completed events are members of the same class that these methods read and assign lazily.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports WIC.BusinessEntities
Imports WIC.Web.Framework.WebServices

Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' The SoapDocumentMethod attribute fixes the SOAP action header, the XML namespaces of the
        ''' request and response wrapper elements, literal (schema-typed, not SOAP-encoded)
        ''' serialization, and the wrapped style in which each argument becomes a child element of
        ''' one element named after the operation; all of these must match the service's description
        ''' or the call fails. The compression attribute is stacked on each operation in the class,
        ''' so its extension takes part in every one of these calls.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCMPsReportData", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetCMPsReportData(ByVal StartDate As Date, ByVal EndDate As Date) As String
            ' Invoke finds the method's metadata by the name string, so this literal must equal
            ' the name of the method carrying the attribute, and the array must list arguments in
            ' signature order because they are serialized by position. A SOAP fault comes back as
            ' a thrown SoapException rather than a result.
            Dim results() As Object = Me.Invoke("GetCMPsReportData", New Object() {StartDate, EndDate})
            ' The response array holds the return value first, so element 0 is the report string;
            ' if the service returns no value it is Nothing, and CType then yields Nothing rather
            ' than throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the same request without blocking and returns an IAsyncResult; the callback, if
        ''' given, runs once the response arrives, and asyncState is carried on the result for the
        ''' caller's use.
        ''' </summary>
        Public Function BeginGetCMPsReportData(ByVal StartDate As Date, ByVal EndDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetCMPsReportData", New Object() {StartDate, EndDate}, callback, asyncState)
        End Function
        
        Public Function EndGetCMPsReportData(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and then yields the response array,
            ' surfacing any failure of the request here instead of in BeginGetCMPsReportData; it
            ' must receive the IAsyncResult from the matching Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Convenience form that passes Nothing as the user state, so the completed event args
        ''' carry no caller token to tell overlapping calls apart.
        ''' </summary>
        Public Overloads Sub GetCMPsReportDataAsync(ByVal StartDate As Date, ByVal EndDate As Date)
            Me.GetCMPsReportDataAsync(StartDate, EndDate, Nothing)
        End Sub
        
        Public Overloads Sub GetCMPsReportDataAsync(ByVal StartDate As Date, ByVal EndDate As Date, ByVal userState As Object)
            ' The completion delegate is created once on first use and stored, so later calls
            ' reuse the same instance instead of allocating a new delegate each time.
            If (Me.GetCMPsReportDataOperationCompleted Is Nothing) Then
                Me.GetCMPsReportDataOperationCompleted = AddressOf Me.OnGetCMPsReportDataOperationCompleted
            End If
            ' InvokeAsync returns at once; when the response or an error arrives it calls the
            ' stored delegate with an InvokeCompletedEventArgs, and userState is handed back in
            ' those args.
            Me.InvokeAsync("GetCMPsReportData", New Object() {StartDate, EndDate}, Me.GetCMPsReportDataOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetCMPsReportDataOperationCompleted(ByVal arg As Object)
            ' Reads the compiler-generated backing field of the GetCMPsReportDataCompleted event;
            ' with no subscribers the result is simply dropped, and nothing is raised.
            If (Not (Me.GetCMPsReportDataCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Re-wraps the untyped completion data, including any error and the cancel flag,
                ' into the operation's own event-args type so handlers receive a typed result.
                RaiseEvent GetCMPsReportDataCompleted(Me, New GetCMPsReportDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a vendor ID, a parent ID, a flag and a string of ancestor IDs; AncestorIDs travels
        ''' as one string, so any list it holds is formatted by the caller and passed through
        ''' without splitting or checks here.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetAncestorEventFollowup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetAncestorEventFollowup(ByVal VendorID As String, ByVal ParentID As Integer, ByVal WithViolations As Boolean, ByVal AncestorIDs As String) As System.Data.DataSet
            ' Arguments are boxed in signature order; for example VendorID "A", ParentID 7,
            ' WithViolations True and AncestorIDs "3" give the array {"A", 7, True, "3"}, which is
            ' serialized as four child elements in that order.
            Dim results() As Object = Me.Invoke("GetAncestorEventFollowup", New Object() {VendorID, ParentID, WithViolations, AncestorIDs})
            ' Element 0 is the returned DataSet, deserialized from the response; an empty reply
            ' produces Nothing after the cast.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Same four arguments in the same order as the blocking call, followed by the callback and
        ''' state that BeginInvoke keeps on the returned IAsyncResult.
        ''' </summary>
        Public Function BeginGetAncestorEventFollowup(ByVal VendorID As String, ByVal ParentID As Integer, ByVal WithViolations As Boolean, ByVal AncestorIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetAncestorEventFollowup", New Object() {VendorID, ParentID, WithViolations, AncestorIDs}, callback, asyncState)
        End Function
        
        Public Function EndGetAncestorEventFollowup(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The returned element is cast to DataSet; if the response held another type, the cast
            ' throws InvalidCastException here.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Delegates to the full overload with a Nothing user state.
        ''' </summary>
        Public Overloads Sub GetAncestorEventFollowupAsync(ByVal VendorID As String, ByVal ParentID As Integer, ByVal WithViolations As Boolean, ByVal AncestorIDs As String)
            Me.GetAncestorEventFollowupAsync(VendorID, ParentID, WithViolations, AncestorIDs, Nothing)
        End Sub
        
        Public Overloads Sub GetAncestorEventFollowupAsync(ByVal VendorID As String, ByVal ParentID As Integer, ByVal WithViolations As Boolean, ByVal AncestorIDs As String, ByVal userState As Object)
            ' Lazy one-time binding of the completion delegate for this operation, which is kept
            ' separate from the other operations' delegates so each raises its own event.
            If (Me.GetAncestorEventFollowupOperationCompleted Is Nothing) Then
                Me.GetAncestorEventFollowupOperationCompleted = AddressOf Me.OnGetAncestorEventFollowupOperationCompleted
            End If
            ' The argument array must mirror the one used by the blocking and Begin forms, or the
            ' asynchronous path would send a differently ordered request.
            Me.InvokeAsync("GetAncestorEventFollowup", New Object() {VendorID, ParentID, WithViolations, AncestorIDs}, Me.GetAncestorEventFollowupOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAncestorEventFollowupOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAncestorEventFollowupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied straight from the framework's
                ' args; nothing is inspected or filtered before the event is raised.
                RaiseEvent GetAncestorEventFollowupCompleted(Me, New GetAncestorEventFollowupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Attribute order on this method differs from some others but has no effect; both
        ''' attributes are read by name, not position.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFollowupActivitiesForAncestor", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFollowupActivitiesForAncestor(ByVal AncestorID As String, ByVal ActivitiesIDs As String) As System.Data.DataSet
            ' Two string arguments, sent in this order and matched positionally to the AncestorID
            ' and ActivitiesIDs parameters.
            Dim results() As Object = Me.Invoke("GetFollowupActivitiesForAncestor", New Object() {AncestorID, ActivitiesIDs})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetFollowupActivitiesForAncestor(ByVal AncestorID As String, ByVal ActivitiesIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of the same request; the IAsyncResult it returns is the only
            ' handle EndGetFollowupActivitiesForAncestor accepts.
            Return Me.BeginInvoke("GetFollowupActivitiesForAncestor", New Object() {AncestorID, ActivitiesIDs}, callback, asyncState)
        End Function
        
        Public Function EndGetFollowupActivitiesForAncestor(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetFollowupActivitiesForAncestorAsync(ByVal AncestorID As String, ByVal ActivitiesIDs As String)
            Me.GetFollowupActivitiesForAncestorAsync(AncestorID, ActivitiesIDs, Nothing)
        End Sub
        
        Public Overloads Sub GetFollowupActivitiesForAncestorAsync(ByVal AncestorID As String, ByVal ActivitiesIDs As String, ByVal userState As Object)
            ' Binds OnGetFollowupActivitiesForAncestorOperationCompleted only the first time;
            ' subsequent calls find the field set and skip this.
            If (Me.GetFollowupActivitiesForAncestorOperationCompleted Is Nothing) Then
                Me.GetFollowupActivitiesForAncestorOperationCompleted = AddressOf Me.OnGetFollowupActivitiesForAncestorOperationCompleted
            End If
            Me.InvokeAsync("GetFollowupActivitiesForAncestor", New Object() {AncestorID, ActivitiesIDs}, Me.GetFollowupActivitiesForAncestorOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFollowupActivitiesForAncestorOperationCompleted(ByVal arg As Object)
            ' Only raises the event when a handler is attached, avoiding a needless args object
            ' for calls nobody listens to.
            If (Not (Me.GetFollowupActivitiesForAncestorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFollowupActivitiesForAncestorCompleted(Me, New GetFollowupActivitiesForAncestorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetParentChildActivitiesSummary", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetParentChildActivitiesSummary(ByVal VendorID As String, ByVal ParentID As Integer) As System.Data.DataSet
            ' A string vendor ID and an integer parent ID make up the request; the DataSet comes
            ' back as the first response element.
            Dim results() As Object = Me.Invoke("GetParentChildActivitiesSummary", New Object() {VendorID, ParentID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetParentChildActivitiesSummary(ByVal VendorID As String, ByVal ParentID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetParentChildActivitiesSummary", New Object() {VendorID, ParentID}, callback, asyncState)
        End Function
        
        Public Function EndGetParentChildActivitiesSummary(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetParentChildActivitiesSummaryAsync(ByVal VendorID As String, ByVal ParentID As Integer)
            Me.GetParentChildActivitiesSummaryAsync(VendorID, ParentID, Nothing)
        End Sub
        
        Public Overloads Sub GetParentChildActivitiesSummaryAsync(ByVal VendorID As String, ByVal ParentID As Integer, ByVal userState As Object)
            If (Me.GetParentChildActivitiesSummaryOperationCompleted Is Nothing) Then
                Me.GetParentChildActivitiesSummaryOperationCompleted = AddressOf Me.OnGetParentChildActivitiesSummaryOperationCompleted
            End If
            ' Posts the request and returns; completion later flows into
            ' OnGetParentChildActivitiesSummaryOperationCompleted through the stored delegate.
            Me.InvokeAsync("GetParentChildActivitiesSummary", New Object() {VendorID, ParentID}, Me.GetParentChildActivitiesSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetParentChildActivitiesSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParentChildActivitiesSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParentChildActivitiesSummaryCompleted(Me, New GetParentChildActivitiesSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Single-argument operation keyed by an integer collection ID; it returns a string, not a
        ''' DataSet.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorCollectionByID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorCollectionByID(ByVal CollectionID As Integer) As String
            ' The one-element array {CollectionID} is serialized as a single child element of the
            ' wrapper.
            Dim results() As Object = Me.Invoke("GetVendorCollectionByID", New Object() {CollectionID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetVendorCollectionByID(ByVal CollectionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetVendorCollectionByID", New Object() {CollectionID}, callback, asyncState)
        End Function
        
        Public Function EndGetVendorCollectionByID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetVendorCollectionByIDAsync(ByVal CollectionID As Integer)
            Me.GetVendorCollectionByIDAsync(CollectionID, Nothing)
        End Sub
        
        Public Overloads Sub GetVendorCollectionByIDAsync(ByVal CollectionID As Integer, ByVal userState As Object)
            ' Binds the completion delegate once; the field keeps it for the lifetime of this
            ' proxy instance.
            If (Me.GetVendorCollectionByIDOperationCompleted Is Nothing) Then
                Me.GetVendorCollectionByIDOperationCompleted = AddressOf Me.OnGetVendorCollectionByIDOperationCompleted
            End If
            Me.InvokeAsync("GetVendorCollectionByID", New Object() {CollectionID}, Me.GetVendorCollectionByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorCollectionByIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetVendorCollectionByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetVendorCollectionByIDCompleted(Me, New GetVendorCollectionByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The save operations send a start date, parent ID, a flag and an XML payload as a plain
        ''' string; under literal serialization that payload is escaped as element text, not
        ''' embedded as child XML, and the service's string reply is returned unchanged.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorCollection", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveVendorCollection(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CollectionXml As String) As String
            ' CollectionXml is passed through as given, with no parsing or validation on the
            ' client.
            Dim results() As Object = Me.Invoke("SaveVendorCollection", New Object() {StartDate, ParentId, IsEvent, CollectionXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveVendorCollection(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CollectionXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveVendorCollection", New Object() {StartDate, ParentId, IsEvent, CollectionXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveVendorCollection(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The service's reply string comes from element 0; a reply with no value yields
            ' Nothing after CType.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveVendorCollectionAsync(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CollectionXml As String)
            Me.SaveVendorCollectionAsync(StartDate, ParentId, IsEvent, CollectionXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveVendorCollectionAsync(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CollectionXml As String, ByVal userState As Object)
            If (Me.SaveVendorCollectionOperationCompleted Is Nothing) Then
                Me.SaveVendorCollectionOperationCompleted = AddressOf Me.OnSaveVendorCollectionOperationCompleted
            End If
            ' Same four-argument order as SaveVendorCollection so the asynchronous request is
            ' identical on the wire.
            Me.InvokeAsync("SaveVendorCollection", New Object() {StartDate, ParentId, IsEvent, CollectionXml}, Me.SaveVendorCollectionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorCollectionOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveVendorCollectionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Handlers read the save reply and any error from the typed args raised here.
                RaiseEvent SaveVendorCollectionCompleted(Me, New SaveVendorCollectionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetRescissionByID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetRescissionByID(ByVal RescissionID As Integer) As String
            ' Integer rescission ID in, string out, following the same single-argument pattern as
            ' GetVendorCollectionByID.
            Dim results() As Object = Me.Invoke("GetRescissionByID", New Object() {RescissionID})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetRescissionByID(ByVal RescissionID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetRescissionByID", New Object() {RescissionID}, callback, asyncState)
        End Function
        
        Public Function EndGetRescissionByID(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetRescissionByIDAsync(ByVal RescissionID As Integer)
            Me.GetRescissionByIDAsync(RescissionID, Nothing)
        End Sub
        
        Public Overloads Sub GetRescissionByIDAsync(ByVal RescissionID As Integer, ByVal userState As Object)
            If (Me.GetRescissionByIDOperationCompleted Is Nothing) Then
                Me.GetRescissionByIDOperationCompleted = AddressOf Me.OnGetRescissionByIDOperationCompleted
            End If
            ' Event-based variant; the reply arrives through GetRescissionByIDCompleted rather
            ' than a return value.
            Me.InvokeAsync("GetRescissionByID", New Object() {RescissionID}, Me.GetRescissionByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetRescissionByIDOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetRescissionByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetRescissionByIDCompleted(Me, New GetRescissionByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The operation name is spelled SaveRecission in the method name, the Invoke string and
        ''' the SOAP action alike; all three must keep exactly this spelling for the service to
        ''' recognise the call.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveRecission", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveRecission(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal RescnXml As String) As String
            ' RescnXml takes the payload slot that CollectionXml fills in SaveVendorCollection,
            ' sent fourth after the date, parent ID and flag.
            Dim results() As Object = Me.Invoke("SaveRecission", New Object() {StartDate, ParentId, IsEvent, RescnXml})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveRecission(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal RescnXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking form with the same argument order; EndSaveRecission later turns the
            ' response into the string reply.
            Return Me.BeginInvoke("SaveRecission", New Object() {StartDate, ParentId, IsEvent, RescnXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveRecission(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveRecissionAsync(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal RescnXml As String)
            Me.SaveRecissionAsync(StartDate, ParentId, IsEvent, RescnXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveRecissionAsync(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal RescnXml As String, ByVal userState As Object)
            If (Me.SaveRecissionOperationCompleted Is Nothing) Then
                ' First use binds OnSaveRecissionOperationCompleted; later calls reuse it.
                Me.SaveRecissionOperationCompleted = AddressOf Me.OnSaveRecissionOperationCompleted
            End If
            Me.InvokeAsync("SaveRecission", New Object() {StartDate, ParentId, IsEvent, RescnXml}, Me.SaveRecissionOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveRecissionOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveRecissionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveRecissionCompleted(Me, New SaveRecissionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The SOAP action literal is split over two source lines and joined with the &amp;
        ''' operator at compile time, so the header sent is one continuous string that still ends
        ''' with the full operation name.
        ''' </summary>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSavedMonitoringEventsWithUnAssessedVio" & _
                "lations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetSavedMonitoringEventsWithUnAssessedViolations(ByVal VendorID As String, ByVal FineID As Integer) As System.Data.DataSet
            ' A vendor ID string and a fine ID integer are sent in that order; the result is a
            ' DataSet.
            Dim results() As Object = Me.Invoke("GetSavedMonitoringEventsWithUnAssessedViolations", New Object() {VendorID, FineID})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetSavedMonitoringEventsWithUnAssessedViolations(ByVal VendorID As String, ByVal FineID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetSavedMonitoringEventsWithUnAssessedViolations", New Object() {VendorID, FineID}, callback, asyncState)
        End Function
        
        Public Function EndGetSavedMonitoringEventsWithUnAssessedViolations(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetSavedMonitoringEventsWithUnAssessedViolationsAsync(ByVal VendorID As String, ByVal FineID As Integer)
            Me.GetSavedMonitoringEventsWithUnAssessedViolationsAsync(VendorID, FineID, Nothing)
        End Sub
        
        Public Overloads Sub GetSavedMonitoringEventsWithUnAssessedViolationsAsync(ByVal VendorID As String, ByVal FineID As Integer, ByVal userState As Object)
            If (Me.GetSavedMonitoringEventsWithUnAssessedViolationsOperationCompleted Is Nothing) Then
                Me.GetSavedMonitoringEventsWithUnAssessedViolationsOperationCompleted = AddressOf Me.OnGetSavedMonitoringEventsWithUnAssessedViolationsOperationCompleted
            End If
            ' The name string passed here must match the method name exactly, including its mixed
            ' capitalisation, because InvokeAsync resolves the method by name.
            Me.InvokeAsync("GetSavedMonitoringEventsWithUnAssessedViolations", New Object() {VendorID, FineID}, Me.GetSavedMonitoringEventsWithUnAssessedViolationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetSavedMonitoringEventsWithUnAssessedViolationsOperationCompleted(ByVal arg As Object)
            ' Reads the backing field of this operation's Completed event; the handler is invoked
            ' only if someone has subscribed.
            If (Not (Me.GetSavedMonitoringEventsWithUnAssessedViolationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetSavedMonitoringEventsWithUnAssessedViolationsCompleted(Me, New GetSavedMonitoringEventsWithUnAssessedViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Sends a vendor ID, a string of visit IDs and a contract start and end date; Date is a
        ''' value type, so both dates are always serialized and cannot be omitted.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationsAssociatedMonitoringEvents", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetViolationsAssociatedMonitoringEvents(ByVal VendorID As String, ByVal VisitIDs As String, ByVal ContractStart As Date, ByVal ContractEnd As Date) As System.Data.DataSet
            ' Argument order is vendor, visits, start, end; swapping the two dates here would
            ' silently send them reversed, since serialization is positional.
            Dim results() As Object = Me.Invoke("GetViolationsAssociatedMonitoringEvents", New Object() {VendorID, VisitIDs, ContractStart, ContractEnd})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Function BeginGetViolationsAssociatedMonitoringEvents(ByVal VendorID As String, ByVal VisitIDs As String, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same four arguments as the blocking form, then the callback and state carried on the
            ' IAsyncResult.
            Return Me.BeginInvoke("GetViolationsAssociatedMonitoringEvents", New Object() {VendorID, VisitIDs, ContractStart, ContractEnd}, callback, asyncState)
        End Function
        
        Public Function EndGetViolationsAssociatedMonitoringEvents(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the completed response is cast to DataSet, or is Nothing when no value
            ' came back.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        Public Overloads Sub GetViolationsAssociatedMonitoringEventsAsync(ByVal VendorID As String, ByVal VisitIDs As String, ByVal ContractStart As Date, ByVal ContractEnd As Date)
            Me.GetViolationsAssociatedMonitoringEventsAsync(VendorID, VisitIDs, ContractStart, ContractEnd, Nothing)
        End Sub
        
        Public Overloads Sub GetViolationsAssociatedMonitoringEventsAsync(ByVal VendorID As String, ByVal VisitIDs As String, ByVal ContractStart As Date, ByVal ContractEnd As Date, ByVal userState As Object)
            If (Me.GetViolationsAssociatedMonitoringEventsOperationCompleted Is Nothing) Then
                ' Stores the delegate for
                ' OnGetViolationsAssociatedMonitoringEventsOperationCompleted on first use, so
                ' completions of this operation go to that handler.
                Me.GetViolationsAssociatedMonitoringEventsOperationCompleted = AddressOf Me.OnGetViolationsAssociatedMonitoringEventsOperationCompleted
            End If
            ' Returns immediately; the user state given here is returned with the completion so
            ' callers issuing several such requests can match each reply.
            Me.InvokeAsync("GetViolationsAssociatedMonitoringEvents", New Object() {VendorID, VisitIDs, ContractStart, ContractEnd}, Me.GetViolationsAssociatedMonitoringEventsOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
