' Client-side calls to a SOAP vendor service, with each remote operation offered in three forms: a
' blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and a pair of
' Async overloads that finish in a private handler which raises a Completed event. Every form
' passes the same method-name string and an Object array in parameter order, and reads the return
' value from element 0 of the result array. The Async form shares state with its handler through a
' per-operation delegate field, set on first use and then reused. It also hands the caller's
' userState through to the event arguments. Option Strict Off permits late binding and implicit
' narrowing, but every result conversion here uses an explicit CType.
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
        ''' Completion handler given to InvokeAsync for the save-packages operation; the base class
        ''' calls it with an InvokeCompletedEventArgs once the reply arrives, the call fails or it
        ''' is cancelled, on the synchronization context captured when the call started, such as a
        ''' UI thread.
        ''' </summary>
        Private Sub OnSaveComplianceBuyPackagesOperationCompleted(ByVal arg As Object)
            ' Not binds more loosely than Is, so this reads "the event's backing field is not
            ' Nothing"; with no subscribers, no arguments object is built and the completion is
            ' dropped.
            If (Not (Me.SaveComplianceBuyPackagesCompletedEvent) Is Nothing) Then
                ' The cast holds because InvokeAsync passes this argument type to its callback.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState pass through unchanged, so a handler
                ' must check Error and Cancelled before it trusts the result.
                RaiseEvent SaveComplianceBuyPackagesCompleted(Me, New SaveComplianceBuyPackagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<summary>
        ''' DeleteComplianceBuyPackages
        '''</summary>
        '''<param name="PackageDS">PackageDS</param>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteComplianceBuyPackages", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteComplianceBuyPackages(ByVal PackageDS As System.Data.DataSet) As Boolean
            ' The name string is how the base class finds this method's SOAP metadata, so it must
            ' match the method name exactly, and the array must follow the declared parameter
            ' order; a fault from the server is thrown here as a SoapException rather than
            ' returned as False.
            Dim results() As Object = Me.Invoke("DeleteComplianceBuyPackages", New Object() {PackageDS})
            ' With the wrapped parameter style the single return value is at index 0; the server's
            ' Boolean arrives boxed and is unboxed here.
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Sends the same request without blocking; callback runs when the request finishes, not on
        ''' the caller's context, and asyncState comes back on the returned IAsyncResult.
        ''' </summary>
        Public Function BeginDeleteComplianceBuyPackages(ByVal PackageDS As System.Data.DataSet, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteComplianceBuyPackages", New Object() {PackageDS}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs with BeginDeleteComplianceBuyPackages; the IAsyncResult must come from that call
        ''' on this same instance, because the result is converted as this operation's return type.
        ''' </summary>
        Public Function EndDeleteComplianceBuyPackages(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' EndInvoke waits if the request is still running, and rethrows any fault or transport
            ' error the request hit.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState, so the completed event carries no token that would tell
        ''' overlapping calls apart.
        ''' </summary>
        Public Overloads Sub DeleteComplianceBuyPackagesAsync(ByVal PackageDS As System.Data.DataSet)
            Me.DeleteComplianceBuyPackagesAsync(PackageDS, Nothing)
        End Sub
        
        Public Overloads Sub DeleteComplianceBuyPackagesAsync(ByVal PackageDS As System.Data.DataSet, ByVal userState As Object)
            ' The delegate is created on the first Async call on this instance and reused by later
            ' ones, which gives every call the same handler.
            If (Me.DeleteComplianceBuyPackagesOperationCompleted Is Nothing) Then
                Me.DeleteComplianceBuyPackagesOperationCompleted = AddressOf Me.OnDeleteComplianceBuyPackagesOperationCompleted
            End If
            ' InvokeAsync returns at once; the base class tracks a non-Nothing userState until
            ' completion, rejects a second call with a userState that is still pending, and
            ' accepts the same value in CancelAsync.
            Me.InvokeAsync("DeleteComplianceBuyPackages", New Object() {PackageDS}, Me.DeleteComplianceBuyPackagesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on the captured context after a delete completes and forwards the outcome to
        ''' DeleteComplianceBuyPackagesCompleted subscribers, if any exist.
        ''' </summary>
        Private Sub OnDeleteComplianceBuyPackagesOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteComplianceBuyPackagesCompletedEvent) Is Nothing) Then
                ' InvokeAsync delivers this argument type, so the cast holds.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' A failed or cancelled delete still raises the event, with Error or Cancelled set
                ' in place of a usable result.
                RaiseEvent DeleteComplianceBuyPackagesCompleted(Me, New DeleteComplianceBuyPackagesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<summary>
        ''' VendorQuickSearch
        '''</summary>
        '''<param name="sVendorID">sVendorID</param>
        '''<param name="sVendorStampNumber">sVendorStampNumber</param>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VendorQuickSearch", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VendorQuickSearch(ByVal sVendorID As String, ByVal sVendorStampNumber As String) As String
            ' The two strings go in declared order, ID first and stamp number second; swapping
            ' them still compiles but sends each value in the other's element.
            Dim results() As Object = Me.Invoke("VendorQuickSearch", New Object() {sVendorID, sVendorStampNumber})
            ' A String result passes through as is; if the response holds no value the cast yields
            ' Nothing rather than throwing, so callers must allow for Nothing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous start of the quick search; the matching EndVendorQuickSearch must be called
        ''' with the returned IAsyncResult to collect the result or the error.
        ''' </summary>
        Public Function BeginVendorQuickSearch(ByVal sVendorID As String, ByVal sVendorStampNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VendorQuickSearch", New Object() {sVendorID, sVendorStampNumber}, callback, asyncState)
        End Function
        
        Public Function EndVendorQuickSearch(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the search finishes if it has not already, and rethrows any exception
            ' the request raised.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload with no userState; completions of overlapping searches then cannot be told
        ''' apart by their event arguments.
        ''' </summary>
        Public Overloads Sub VendorQuickSearchAsync(ByVal sVendorID As String, ByVal sVendorStampNumber As String)
            Me.VendorQuickSearchAsync(sVendorID, sVendorStampNumber, Nothing)
        End Sub
        
        Public Overloads Sub VendorQuickSearchAsync(ByVal sVendorID As String, ByVal sVendorStampNumber As String, ByVal userState As Object)
            ' Lazily sets the shared completion delegate, as the other operations do.
            If (Me.VendorQuickSearchOperationCompleted Is Nothing) Then
                Me.VendorQuickSearchOperationCompleted = AddressOf Me.OnVendorQuickSearchOperationCompleted
            End If
            ' userState is echoed back in VendorQuickSearchCompletedEventArgs; while the call is
            ' pending it also identifies the call to CancelAsync.
            Me.InvokeAsync("VendorQuickSearch", New Object() {sVendorID, sVendorStampNumber}, Me.VendorQuickSearchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises VendorQuickSearchCompleted with the search outcome; with no subscribers the
        ''' result is discarded.
        ''' </summary>
        Private Sub OnVendorQuickSearchOperationCompleted(ByVal arg As Object)
            If (Not (Me.VendorQuickSearchCompletedEvent) Is Nothing) Then
                ' The cast relies on InvokeAsync always passing InvokeCompletedEventArgs.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VendorQuickSearchCompleted(Me, New VendorQuickSearchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<summary>
        ''' VendorEventReassign
        '''</summary>
        '''<param name="pOldEventID">pOldEventID</param>
        '''<param name="pOldFollowupID">pOldFollowupID</param>
        '''<param name="pNewVendorID">pNewVendorID</param>
        '''<param name="pNewParentID">pNewParentID</param>
        '''<param name="pNewParentIsEvent">pNewParentIsEvent</param>
        '''<param name="pNewParentIsFollowup">pNewParentIsFollowup</param>
        '''<param name="pModifyUserId">pModifyUserId</param>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VendorEventReassign", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function VendorEventReassign(ByVal pOldEventID As String, ByVal pOldFollowupID As String, ByVal pNewVendorID As String, ByVal pNewParentID As String, ByVal pNewParentIsEvent As Boolean, ByVal pNewParentIsFollowup As Boolean, ByVal pModifyUserId As String) As String
            ' Seven arguments in fixed order: the four Strings come first and the two Booleans
            ' next to each other, so a swap within either group compiles silently but sends, for
            ' example, pNewParentIsEvent's value as pNewParentIsFollowup.
            Dim results() As Object = Me.Invoke("VendorEventReassign", New Object() {pOldEventID, pOldFollowupID, pNewVendorID, pNewParentID, pNewParentIsEvent, pNewParentIsFollowup, pModifyUserId})
            ' Returns the server's String reply unchanged, or Nothing if the reply holds none.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same seven arguments followed by callback and asyncState; the array below must keep the
        ''' order of the synchronous call.
        ''' </summary>
        Public Function BeginVendorEventReassign(ByVal pOldEventID As String, ByVal pOldFollowupID As String, ByVal pNewVendorID As String, ByVal pNewParentID As String, ByVal pNewParentIsEvent As Boolean, ByVal pNewParentIsFollowup As Boolean, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VendorEventReassign", New Object() {pOldEventID, pOldFollowupID, pNewVendorID, pNewParentID, pNewParentIsEvent, pNewParentIsFollowup, pModifyUserId}, callback, asyncState)
        End Function
        
        Public Function EndVendorEventReassign(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the reassign request and rethrows any SOAP fault or transport error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with a Nothing userState.
        ''' </summary>
        Public Overloads Sub VendorEventReassignAsync(ByVal pOldEventID As String, ByVal pOldFollowupID As String, ByVal pNewVendorID As String, ByVal pNewParentID As String, ByVal pNewParentIsEvent As Boolean, ByVal pNewParentIsFollowup As Boolean, ByVal pModifyUserId As String)
            Me.VendorEventReassignAsync(pOldEventID, pOldFollowupID, pNewVendorID, pNewParentID, pNewParentIsEvent, pNewParentIsFollowup, pModifyUserId, Nothing)
        End Sub
        
        Public Overloads Sub VendorEventReassignAsync(ByVal pOldEventID As String, ByVal pOldFollowupID As String, ByVal pNewVendorID As String, ByVal pNewParentID As String, ByVal pNewParentIsEvent As Boolean, ByVal pNewParentIsFollowup As Boolean, ByVal pModifyUserId As String, ByVal userState As Object)
            ' Sets the completion delegate once and keeps it for later calls on this instance.
            If (Me.VendorEventReassignOperationCompleted Is Nothing) Then
                Me.VendorEventReassignOperationCompleted = AddressOf Me.OnVendorEventReassignOperationCompleted
            End If
            ' The argument array duplicates the order used by the blocking and Begin forms; a
            ' change to the parameter list must be made in all three places.
            Me.InvokeAsync("VendorEventReassign", New Object() {pOldEventID, pOldFollowupID, pNewVendorID, pNewParentID, pNewParentIsEvent, pNewParentIsFollowup, pModifyUserId}, Me.VendorEventReassignOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the reassign outcome to VendorEventReassignCompleted subscribers on the context
        ''' captured when the call started.
        ''' </summary>
        Private Sub OnVendorEventReassignOperationCompleted(ByVal arg As Object)
            If (Not (Me.VendorEventReassignCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled travel with the result, so handlers must check them before
                ' reading the returned String.
                RaiseEvent VendorEventReassignCompleted(Me, New VendorEventReassignCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<summary>
        ''' GetFITypesByPeerGroup
        '''</summary>
        '''<param name="ReportTypeID">ReportTypeID</param>
        '''<param name="FromDate">FromDate</param>
        '''<param name="ToDate">ToDate</param>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFITypesByPeerGroup", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFITypesByPeerGroup(ByVal ReportTypeID As Integer, ByVal FromDate As Date, ByVal ToDate As Date) As String
            ' ReportTypeID, FromDate and ToDate are value types, so they are always sent; an unset
            ' Date goes out as Date.MinValue, and nothing here checks that FromDate is before
            ' ToDate.
            Dim results() As Object = Me.Invoke("GetFITypesByPeerGroup", New Object() {ReportTypeID, FromDate, ToDate})
            ' The String reply is passed back unchanged; its content is not parsed here.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Non-blocking form; the callback receives the IAsyncResult to pass to
        ''' EndGetFITypesByPeerGroup.
        ''' </summary>
        Public Function BeginGetFITypesByPeerGroup(ByVal ReportTypeID As Integer, ByVal FromDate As Date, ByVal ToDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFITypesByPeerGroup", New Object() {ReportTypeID, FromDate, ToDate}, callback, asyncState)
        End Function
        
        Public Function EndGetFITypesByPeerGroup(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke rethrows any error from the request, so exceptions surface here, not in
            ' the callback.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Supplies Nothing as userState for callers that need no per-call token.
        ''' </summary>
        Public Overloads Sub GetFITypesByPeerGroupAsync(ByVal ReportTypeID As Integer, ByVal FromDate As Date, ByVal ToDate As Date)
            Me.GetFITypesByPeerGroupAsync(ReportTypeID, FromDate, ToDate, Nothing)
        End Sub
        
        Public Overloads Sub GetFITypesByPeerGroupAsync(ByVal ReportTypeID As Integer, ByVal FromDate As Date, ByVal ToDate As Date, ByVal userState As Object)
            ' The completion delegate is built on first use and shared by every later
            ' GetFITypesByPeerGroupAsync call.
            If (Me.GetFITypesByPeerGroupOperationCompleted Is Nothing) Then
                Me.GetFITypesByPeerGroupOperationCompleted = AddressOf Me.OnGetFITypesByPeerGroupOperationCompleted
            End If
            ' Starts the request and returns at once; the result arrives through
            ' OnGetFITypesByPeerGroupOperationCompleted.
            Me.InvokeAsync("GetFITypesByPeerGroup", New Object() {ReportTypeID, FromDate, ToDate}, Me.GetFITypesByPeerGroupOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Builds GetFITypesByPeerGroupCompletedEventArgs from the base-class arguments, but only
        ''' when a handler is attached.
        ''' </summary>
        Private Sub OnGetFITypesByPeerGroupOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFITypesByPeerGroupCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFITypesByPeerGroupCompleted(Me, New GetFITypesByPeerGroupCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<summary>
        ''' GetMonitorResources
        '''</summary>
        '''<param name="pLoadUnassignedStaff">pLoadUnassignedStaff</param>
        '''<param name="pLoadSavedResources">pLoadSavedResources</param>
        '''<param name="pUseSingleTableView">pUseSingleTableView</param>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetMonitorResources", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetMonitorResources(ByVal pLoadUnassignedStaff As Object, ByVal pLoadSavedResources As Object, ByVal pUseSingleTableView As Object) As String
            ' The three flags are typed Object, so each value is serialized with its runtime type;
            ' passing True sends a boolean-typed element and passing "1" sends a string-typed one,
            ' and a type the XmlSerializer cannot write fails the call before it is sent.
            Dim results() As Object = Me.Invoke("GetMonitorResources", New Object() {pLoadUnassignedStaff, pLoadSavedResources, pUseSingleTableView})
            ' Returns the server's String, or Nothing when the reply holds no value.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Takes the same Object-typed arguments as the blocking form; they are serialized when the
        ''' request is sent, so their runtime types must be serializable too.
        ''' </summary>
        Public Function BeginGetMonitorResources(ByVal pLoadUnassignedStaff As Object, ByVal pLoadSavedResources As Object, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetMonitorResources", New Object() {pLoadUnassignedStaff, pLoadSavedResources, pUseSingleTableView}, callback, asyncState)
        End Function
        
        Public Function EndGetMonitorResources(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the Begin call, rethrowing any fault, and converts element 0 to String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Overload without userState; it delegates to the four-argument form.
        ''' </summary>
        Public Overloads Sub GetMonitorResourcesAsync(ByVal pLoadUnassignedStaff As Object, ByVal pLoadSavedResources As Object, ByVal pUseSingleTableView As Object)
            Me.GetMonitorResourcesAsync(pLoadUnassignedStaff, pLoadSavedResources, pUseSingleTableView, Nothing)
        End Sub
        
        Public Overloads Sub GetMonitorResourcesAsync(ByVal pLoadUnassignedStaff As Object, ByVal pLoadSavedResources As Object, ByVal pUseSingleTableView As Object, ByVal userState As Object)
            ' Creates the completion delegate on first use and reuses it afterwards.
            If (Me.GetMonitorResourcesOperationCompleted Is Nothing) Then
                Me.GetMonitorResourcesOperationCompleted = AddressOf Me.OnGetMonitorResourcesOperationCompleted
            End If
            ' The argument order must match the declared parameters, as in the blocking and Begin
            ' forms.
            Me.InvokeAsync("GetMonitorResources", New Object() {pLoadUnassignedStaff, pLoadSavedResources, pUseSingleTableView}, Me.GetMonitorResourcesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Forwards the result to GetMonitorResourcesCompleted handlers; with none attached, the
        ''' result is dropped.
        ''' </summary>
        Private Sub OnGetMonitorResourcesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetMonitorResourcesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetMonitorResourcesCompleted(Me, New GetMonitorResourcesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<summary>
        ''' SaveMonitorResources
        '''</summary>
        '''<param name="pXml">pXml</param>
        '''<param name="pModifyUserId">pModifyUserId</param>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveMonitorResources", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function SaveMonitorResources(ByVal pXml As String, ByVal pModifyUserId As String) As String
            ' pXml goes out as string content, so the serializer escapes its markup (for example
            ' "<" becomes "&lt;") rather than embedding it as XML nodes; the server receives the
            ' original text.
            Dim results() As Object = Me.Invoke("SaveMonitorResources", New Object() {pXml, pModifyUserId})
            ' Returns the server's String reply; the conversion passes Nothing through without
            ' throwing.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Asynchronous form of the save; the caller must later pass the returned IAsyncResult to
        ''' EndSaveMonitorResources.
        ''' </summary>
        Public Function BeginSaveMonitorResources(ByVal pXml As String, ByVal pModifyUserId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("SaveMonitorResources", New Object() {pXml, pModifyUserId}, callback, asyncState)
        End Function
        
        Public Function EndSaveMonitorResources(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the save to finish and rethrows any fault the server reported.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Passes Nothing as userState to the full overload.
        ''' </summary>
        Public Overloads Sub SaveMonitorResourcesAsync(ByVal pXml As String, ByVal pModifyUserId As String)
            Me.SaveMonitorResourcesAsync(pXml, pModifyUserId, Nothing)
        End Sub
        
        Public Overloads Sub SaveMonitorResourcesAsync(ByVal pXml As String, ByVal pModifyUserId As String, ByVal userState As Object)
            ' Lazy, once-per-instance creation of the completion delegate.
            If (Me.SaveMonitorResourcesOperationCompleted Is Nothing) Then
                Me.SaveMonitorResourcesOperationCompleted = AddressOf Me.OnSaveMonitorResourcesOperationCompleted
            End If
            ' userState is both echoed in the completed event and, while the call is pending, the
            ' key CancelAsync uses to find it.
            Me.InvokeAsync("SaveMonitorResources", New Object() {pXml, pModifyUserId}, Me.SaveMonitorResourcesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Raises SaveMonitorResourcesCompleted with the outcome of the save, including an Error if
        ''' the request failed.
        ''' </summary>
        Private Sub OnSaveMonitorResourcesOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveMonitorResourcesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveMonitorResourcesCompleted(Me, New SaveMonitorResourcesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<summary>
        ''' DeleteMonitorResources
        '''</summary>
        '''<param name="pMonitorResourceIDs">pMonitorResourceIDs</param>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteMonitorResources", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function DeleteMonitorResources(ByVal pMonitorResourceIDs As String) As String
            ' The IDs travel as one string and are neither split nor checked here, so their format
            ' is the server's concern; an empty string is sent as is.
            Dim results() As Object = Me.Invoke("DeleteMonitorResources", New Object() {pMonitorResourceIDs})
            ' The String reply is handed back without interpretation.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Starts the delete without blocking; pair it with EndDeleteMonitorResources.
        ''' </summary>
        Public Function BeginDeleteMonitorResources(ByVal pMonitorResourceIDs As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeleteMonitorResources", New Object() {pMonitorResourceIDs}, callback, asyncState)
        End Function
        
        Public Function EndDeleteMonitorResources(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows any error from the delete request once the request completes.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Delegates to the full overload with a Nothing userState.
        ''' </summary>
        Public Overloads Sub DeleteMonitorResourcesAsync(ByVal pMonitorResourceIDs As String)
            Me.DeleteMonitorResourcesAsync(pMonitorResourceIDs, Nothing)
        End Sub
        
        Public Overloads Sub DeleteMonitorResourcesAsync(ByVal pMonitorResourceIDs As String, ByVal userState As Object)
            ' Sets the completion delegate only once per instance.
            If (Me.DeleteMonitorResourcesOperationCompleted Is Nothing) Then
                Me.DeleteMonitorResourcesOperationCompleted = AddressOf Me.OnDeleteMonitorResourcesOperationCompleted
            End If
            ' Returns immediately; the outcome is reported through
            ' DeleteMonitorResourcesCompleted.
            Me.InvokeAsync("DeleteMonitorResources", New Object() {pMonitorResourceIDs}, Me.DeleteMonitorResourcesOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Delivers the delete outcome to subscribers on the captured context; with none attached,
        ''' it does nothing.
        ''' </summary>
        Private Sub OnDeleteMonitorResourcesOperationCompleted(ByVal arg As Object)
            If (Not (Me.DeleteMonitorResourcesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteMonitorResourcesCompleted(Me, New DeleteMonitorResourcesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<summary>
        ''' VendorReportBenefitsRedeemed
        '''</summary>
        '''<param name="pVendorIDs">pVendorIDs</param>
        '''<param name="pStampNumbers">pStampNumbers</param>
        '''<param name="pStartDate">pStartDate</param>
        '''<param name="pEndDate">pEndDate</param>
        '''<param name="pUseSingleTableView">pUseSingleTableView</param>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VendorReportBenefitsRedeemed", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function VendorReportBenefitsRedeemed(ByVal pVendorIDs As String, ByVal pStampNumbers As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object) As String
            ' The two String lists come first and the three Object values after them; the dates
            ' are typed Object, so a Date goes out as a date-typed element while any other runtime
            ' type is sent as that type, and the server decides how to read it.
            Dim results() As Object = Me.Invoke("VendorReportBenefitsRedeemed", New Object() {pVendorIDs, pStampNumbers, pStartDate, pEndDate, pUseSingleTableView})
            ' Returns the report as the server's String, or Nothing if none is returned.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Same five arguments plus callback and asyncState; the array keeps the blocking form's
        ''' order.
        ''' </summary>
        Public Function BeginVendorReportBenefitsRedeemed(ByVal pVendorIDs As String, ByVal pStampNumbers As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("VendorReportBenefitsRedeemed", New Object() {pVendorIDs, pStampNumbers, pStartDate, pEndDate, pUseSingleTableView}, callback, asyncState)
        End Function
        
        Public Function EndVendorReportBenefitsRedeemed(ByVal asyncResult As System.IAsyncResult) As String
            ' Collects the report, rethrowing any fault raised during the request.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards to the full overload with Nothing as userState.
        ''' </summary>
        Public Overloads Sub VendorReportBenefitsRedeemedAsync(ByVal pVendorIDs As String, ByVal pStampNumbers As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object)
            Me.VendorReportBenefitsRedeemedAsync(pVendorIDs, pStampNumbers, pStartDate, pEndDate, pUseSingleTableView, Nothing)
        End Sub
        
        Public Overloads Sub VendorReportBenefitsRedeemedAsync(ByVal pVendorIDs As String, ByVal pStampNumbers As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object, ByVal userState As Object)
            ' Creates the shared completion delegate on the first asynchronous report call.
            If (Me.VendorReportBenefitsRedeemedOperationCompleted Is Nothing) Then
                Me.VendorReportBenefitsRedeemedOperationCompleted = AddressOf Me.OnVendorReportBenefitsRedeemedOperationCompleted
            End If
            ' Starts the report request and returns at once; the result arrives in
            ' VendorReportBenefitsRedeemedCompleted.
            Me.InvokeAsync("VendorReportBenefitsRedeemed", New Object() {pVendorIDs, pStampNumbers, pStartDate, pEndDate, pUseSingleTableView}, Me.VendorReportBenefitsRedeemedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the base-class completion data in VendorReportBenefitsRedeemedCompletedEventArgs,
        ''' but only when a handler is attached.
        ''' </summary>
        Private Sub OnVendorReportBenefitsRedeemedOperationCompleted(ByVal arg As Object)
            If (Not (Me.VendorReportBenefitsRedeemedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent VendorReportBenefitsRedeemedCompleted(Me, New VendorReportBenefitsRedeemedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<summary>
        ''' VendorReportPeerGroupPriceOverride
        '''</summary>
        '''<param name="pPeerGroupIDs">pPeerGroupIDs</param>
        '''<param name="pStartDate">pStartDate</param>
        '''<param name="pEndDate">pEndDate</param>
        '''<param name="pUseSingleTableView">pUseSingleTableView</param>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/VendorReportPeerGroupPriceOverride", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function VendorReportPeerGroupPriceOverride(ByVal pPeerGroupIDs As String, ByVal pStartDate As Object, ByVal pEndDate As Object, ByVal pUseSingleTableView As Object) As String
            ' Blocking call; the peer-group ID string goes first, then the three Object values,
            ' each serialized with its runtime type as in the other report calls.
            Dim results() As Object = Me.Invoke("VendorReportPeerGroupPriceOverride", New Object() {pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView})
            ' Element 0 holds the report String, which is returned unchanged or as Nothing.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
