' Client-side SOAP proxy calls for nine remote operations covering civil money penalties, claims,
' vendor claims, claim violations, follow-up activities and vendor monthly sales. Each operation
' is offered in three ways: a blocking call through Invoke, a Begin/End pair through BeginInvoke
' and EndInvoke, and an event-based Async overload pair through InvokeAsync. The
' SoapDocumentMethod and extension attributes sit only on the blocking method, but all three
' variants look up that metadata by the operation name string, so those attributes govern every
' variant. For the event-based path, each Async overload lazily creates one completion delegate,
' reuses it, and routes the result to a private handler that wraps it in event arguments and
' raises the matching Completed event.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization
Imports WIC.Client


Namespace VendorServices
    
    Partial Public Class VendorServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetCivilMoneyPenaltyByID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetCivilMoneyPenaltyByID(ByVal CMPID As Integer) As String
            ' Invoke locates this operation's SOAP metadata by the name string, so the string must
            ' equal this method's name exactly; the argument array is serialized in the order of
            ' the method's parameters.
            Dim results() As Object = Me.Invoke("GetCivilMoneyPenaltyByID", New Object() {CMPID})
            ' Element 0 of the result array is the return value. A nil response leaves Nothing
            ' there, and CType passes it through as Nothing rather than throwing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetCivilMoneyPenaltyByID(ByVal CMPID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once without waiting for the reply; the caller must later hand the
            ' returned IAsyncResult to EndGetCivilMoneyPenaltyByID to obtain the string or see any
            ' failure.
            Return Me.BeginInvoke("GetCivilMoneyPenaltyByID", New Object() {CMPID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetCivilMoneyPenaltyByID(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the reply has arrived and rethrows any SOAP fault or
            ' transport error from the request, so errors from the Begin call surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetCivilMoneyPenaltyByIDAsync(ByVal CMPID As Integer)
            ' Passes Nothing as the state, so a handler of the Completed event sees UserState as
            ' Nothing and cannot tell concurrent calls of this overload apart.
            Me.GetCivilMoneyPenaltyByIDAsync(CMPID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetCivilMoneyPenaltyByIDAsync(ByVal CMPID As Integer, ByVal userState As Object)
            ' The delegate is built only on the first asynchronous call and then reused, so
            ' repeated calls do not allocate a new callback each time.
            If (Me.GetCivilMoneyPenaltyByIDOperationCompleted Is Nothing) Then
                Me.GetCivilMoneyPenaltyByIDOperationCompleted = AddressOf Me.OnGetCivilMoneyPenaltyByIDOperationCompleted
            End If
            ' InvokeAsync captures the caller's synchronization context, so the completion routine
            ' runs on that context, such as a forms UI thread, rather than on a worker thread.
            Me.InvokeAsync("GetCivilMoneyPenaltyByID", New Object() {CMPID}, Me.GetCivilMoneyPenaltyByIDOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' InvokeAsync hands this routine an InvokeCompletedEventArgs typed as Object; the cast
        ''' below depends on that, and the routine is meant to be reached only through the delegate.
        ''' </summary>
        Private Sub OnGetCivilMoneyPenaltyByIDOperationCompleted(ByVal arg As Object)
            ' Tests the hidden backing field Visual Basic creates for the event. With no
            ' subscriber the outcome, including any error, is silently dropped.
            If (Not (Me.GetCivilMoneyPenaltyByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are carried over unchanged, so a
                ' subscriber must check Error and Cancelled before relying on the result.
                RaiseEvent GetCivilMoneyPenaltyByIDCompleted(Me, New GetCivilMoneyPenaltyByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveCivilMoneyPenalty", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveCivilMoneyPenalty(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CMPXml As String) As String
            ' Four arguments are sent in signature order: the start date, the parent id, the event
            ' flag and an XML string. The XML travels as escaped text content of its element, not
            ' as nested elements.
            Dim results() As Object = Me.Invoke("SaveCivilMoneyPenalty", New Object() {StartDate, ParentId, IsEvent, CMPXml})
            ' The service's string reply is returned as is; Nothing comes back when the response
            ' carries no value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveCivilMoneyPenalty(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CMPXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Argument order here must match the blocking method, since both paths use the
            ' metadata found under the same operation name.
            Return Me.BeginInvoke("SaveCivilMoneyPenalty", New Object() {StartDate, ParentId, IsEvent, CMPXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveCivilMoneyPenalty(ByVal asyncResult As System.IAsyncResult) As String
            ' A fault raised by the save on the server is rethrown from this call, not from the
            ' Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveCivilMoneyPenaltyAsync(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CMPXml As String)
            ' Same request as the five-argument overload with no state token attached.
            Me.SaveCivilMoneyPenaltyAsync(StartDate, ParentId, IsEvent, CMPXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveCivilMoneyPenaltyAsync(ByVal StartDate As Date, ByVal ParentId As Integer, ByVal IsEvent As Boolean, ByVal CMPXml As String, ByVal userState As Object)
            ' Only the first call installs the handler delegate; later calls go through the same
            ' delegate held by the instance.
            If (Me.SaveCivilMoneyPenaltyOperationCompleted Is Nothing) Then
                Me.SaveCivilMoneyPenaltyOperationCompleted = AddressOf Me.OnSaveCivilMoneyPenaltyOperationCompleted
            End If
            ' A non-null userState must be unique among calls still pending on this instance,
            ' because it is also the key CancelAsync uses to find a call.
            Me.InvokeAsync("SaveCivilMoneyPenalty", New Object() {StartDate, ParentId, IsEvent, CMPXml}, Me.SaveCivilMoneyPenaltyOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveCivilMoneyPenaltyOperationCompleted(ByVal arg As Object)
            ' Without subscribers the reply of an asynchronous save is discarded, and a failed
            ' save goes unnoticed.
            If (Not (Me.SaveCivilMoneyPenaltyCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event argument wraps the raw result array; the saved reply is still at index
                ' 0 of it.
                RaiseEvent SaveCivilMoneyPenaltyCompleted(Me, New SaveCivilMoneyPenaltyCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveClaim", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveClaim(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String) As Object
            ' Unlike the other calls, the return value is handed back without conversion, so
            ' callers get whatever runtime type deserialization produced and must check it
            ' themselves.
            Dim results() As Object = Me.Invoke("SaveClaim", New Object() {Startdate, Description, Claim})
            ' No cast is applied here, so an unexpected reply shape cannot throw an
            ' InvalidCastException in this method.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveClaim(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Parameter order is start date, description, claim, matching the blocking SaveClaim
            ' exactly.
            Return Me.BeginInvoke("SaveClaim", New Object() {Startdate, Description, Claim}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveClaim(ByVal asyncResult As System.IAsyncResult) As Object
            ' Returns the untyped reply just like SaveClaim; any failure from the request is
            ' thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveClaimAsync(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String)
            ' Delegates to the overload with state, using Nothing as the state token.
            Me.SaveClaimAsync(Startdate, Description, Claim, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveClaimAsync(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String, ByVal userState As Object)
            ' The shared completion delegate is created lazily, the same way for every
            ' asynchronous operation on this instance.
            If (Me.SaveClaimOperationCompleted Is Nothing) Then
                Me.SaveClaimOperationCompleted = AddressOf Me.OnSaveClaimOperationCompleted
            End If
            ' Starts the request and returns without waiting; the outcome arrives only through the
            ' SaveClaimCompleted event.
            Me.InvokeAsync("SaveClaim", New Object() {Startdate, Description, Claim}, Me.SaveClaimOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveClaimOperationCompleted(ByVal arg As Object)
            ' No handler attached means the untyped result of the claim save is dropped.
            If (Not (Me.SaveClaimCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The object at index 0 of Results keeps the same untyped form the blocking call
                ' returns.
                RaiseEvent SaveClaimCompleted(Me, New SaveClaimCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteAndCreateNewActivity", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteAndCreateNewActivity(ByVal Activity As String, ByVal Type As FollowupActivitiesTypeEnum, ByVal NewParentID As Integer, ByVal IsEvent As Boolean) As String
            ' Type is passed as a FollowupActivitiesTypeEnum value here, while the follow-up
            ' delete operation below takes its Type as a plain Integer.
            Dim results() As Object = Me.Invoke("DeleteAndCreateNewActivity", New Object() {Activity, Type, NewParentID, IsEvent})
            ' The string reply is converted with CType, so a missing value comes back as Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteAndCreateNewActivity(ByVal Activity As String, ByVal Type As FollowupActivitiesTypeEnum, ByVal NewParentID As Integer, ByVal IsEvent As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The enum argument keeps the same position as in the blocking call; reordering either
            ' one alone would send mismatched values.
            Return Me.BeginInvoke("DeleteAndCreateNewActivity", New Object() {Activity, Type, NewParentID, IsEvent}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteAndCreateNewActivity(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the reply arrives; any error raised by the delete-and-create step on
            ' the server is rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteAndCreateNewActivityAsync(ByVal Activity As String, ByVal Type As FollowupActivitiesTypeEnum, ByVal NewParentID As Integer, ByVal IsEvent As Boolean)
            ' Passes no state token, so concurrent calls through this overload cannot be told
            ' apart in the handler.
            Me.DeleteAndCreateNewActivityAsync(Activity, Type, NewParentID, IsEvent, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteAndCreateNewActivityAsync(ByVal Activity As String, ByVal Type As FollowupActivitiesTypeEnum, ByVal NewParentID As Integer, ByVal IsEvent As Boolean, ByVal userState As Object)
            ' The delegate is installed once and reused by all later calls of this operation.
            If (Me.DeleteAndCreateNewActivityOperationCompleted Is Nothing) Then
                Me.DeleteAndCreateNewActivityOperationCompleted = AddressOf Me.OnDeleteAndCreateNewActivityOperationCompleted
            End If
            ' Four arguments in signature order: the activity string, the enum type, the new
            ' parent id and the event flag.
            Me.InvokeAsync("DeleteAndCreateNewActivity", New Object() {Activity, Type, NewParentID, IsEvent}, Me.DeleteAndCreateNewActivityOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteAndCreateNewActivityOperationCompleted(ByVal arg As Object)
            ' Raises nothing when no handler is attached, so the string reply and any error are
            ' both lost.
            If (Not (Me.DeleteAndCreateNewActivityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The handler's event argument exposes the raw result array, with the reply at
                ' index 0.
                RaiseEvent DeleteAndCreateNewActivityCompleted(Me, New DeleteAndCreateNewActivityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/DeleteEventFollowupByActivityID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Sub DeleteEventFollowupByActivityID(ByVal FollowupActivityID As Integer, ByVal Type As Integer)
            ' The operation has no return value, so the result array from Invoke is ignored;
            ' faults still propagate as exceptions from this call.
            Me.Invoke("DeleteEventFollowupByActivityID", New Object() {FollowupActivityID, Type})
        End Sub
        
        '''<remarks/>
        Public Function BeginDeleteEventFollowupByActivityID(ByVal FollowupActivityID As Integer, ByVal Type As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Even without a return value, the caller must still pass the IAsyncResult to
            ' EndDeleteEventFollowupByActivityID to observe whether the delete failed.
            Return Me.BeginInvoke("DeleteEventFollowupByActivityID", New Object() {FollowupActivityID, Type}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Sub EndDeleteEventFollowupByActivityID(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke is called only for its blocking and exception behavior; its result array
            ' is discarded.
            Me.EndInvoke(asyncResult)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteEventFollowupByActivityIDAsync(ByVal FollowupActivityID As Integer, ByVal Type As Integer)
            ' Forwards to the state-taking overload with Nothing as userState.
            Me.DeleteEventFollowupByActivityIDAsync(FollowupActivityID, Type, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteEventFollowupByActivityIDAsync(ByVal FollowupActivityID As Integer, ByVal Type As Integer, ByVal userState As Object)
            ' Lazily creates the completion delegate for this void operation.
            If (Me.DeleteEventFollowupByActivityIDOperationCompleted Is Nothing) Then
                Me.DeleteEventFollowupByActivityIDOperationCompleted = AddressOf Me.OnDeleteEventFollowupByActivityIDOperationCompleted
            End If
            ' Both integers travel in signature order: the activity id first, then the type code.
            Me.InvokeAsync("DeleteEventFollowupByActivityID", New Object() {FollowupActivityID, Type}, Me.DeleteEventFollowupByActivityIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteEventFollowupByActivityIDOperationCompleted(ByVal arg As Object)
            ' Checks for subscribers before building event data, so nothing is allocated when no
            ' one listens.
            If (Not (Me.DeleteEventFollowupByActivityIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Uses plain AsyncCompletedEventArgs because there is no result to carry; Results
                ' from InvokeCompletedEventArgs is not passed on, only Error, Cancelled and
                ' UserState.
                RaiseEvent DeleteEventFollowupByActivityIDCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/AddVendorClaimAssociatedViolations", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function AddVendorClaimAssociatedViolations(ByVal VendorID As String) As System.Data.DataSet
            ' The vendor id is sent as a String here, while claim ids elsewhere are sent as
            ' Integer.
            Dim results() As Object = Me.Invoke("AddVendorClaimAssociatedViolations", New Object() {VendorID})
            ' The reply is deserialized into a DataSet, and CType only changes its static type; a
            ' reply without a value yields Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginAddVendorClaimAssociatedViolations(ByVal VendorID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback passed here runs when the reply completes, and it must call
            ' EndAddVendorClaimAssociatedViolations to get the DataSet.
            Return Me.BeginInvoke("AddVendorClaimAssociatedViolations", New Object() {VendorID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndAddVendorClaimAssociatedViolations(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until the DataSet has been deserialized, rethrowing any transport or SOAP
            ' error.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub AddVendorClaimAssociatedViolationsAsync(ByVal VendorID As String)
            ' Uses a null state token, leaving UserState as Nothing in the Completed event.
            Me.AddVendorClaimAssociatedViolationsAsync(VendorID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub AddVendorClaimAssociatedViolationsAsync(ByVal VendorID As String, ByVal userState As Object)
            ' One delegate per operation is created on first use and then kept on the instance.
            If (Me.AddVendorClaimAssociatedViolationsOperationCompleted Is Nothing) Then
                Me.AddVendorClaimAssociatedViolationsOperationCompleted = AddressOf Me.OnAddVendorClaimAssociatedViolationsOperationCompleted
            End If
            ' Returns at once; the DataSet is delivered later through the
            ' AddVendorClaimAssociatedViolationsCompleted event.
            Me.InvokeAsync("AddVendorClaimAssociatedViolations", New Object() {VendorID}, Me.AddVendorClaimAssociatedViolationsOperationCompleted, userState)
        End Sub
        
        Private Sub OnAddVendorClaimAssociatedViolationsOperationCompleted(ByVal arg As Object)
            ' If nothing is subscribed, the returned DataSet is discarded with no error reported.
            If (Not (Me.AddVendorClaimAssociatedViolationsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet stays inside the Results array, at index 0, inside the event
                ' argument.
                RaiseEvent AddVendorClaimAssociatedViolationsCompleted(Me, New AddVendorClaimAssociatedViolationsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveVendorClaim", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveVendorClaim(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String, ByVal ClaimItems As String) As Object
            ' Sends four arguments: the date, the description, the claim and the claim items, the
            ' last two as strings in that order.
            Dim results() As Object = Me.Invoke("SaveVendorClaim", New Object() {Startdate, Description, Claim, ClaimItems})
            ' Like SaveClaim, the reply is returned as an untyped Object without any conversion.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveVendorClaim(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String, ByVal ClaimItems As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order must match SaveVendorClaim, because both paths resolve the same
            ' operation metadata.
            Return Me.BeginInvoke("SaveVendorClaim", New Object() {Startdate, Description, Claim, ClaimItems}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveVendorClaim(ByVal asyncResult As System.IAsyncResult) As Object
            ' Returns the uncast reply, the same as the blocking call, after rethrowing any
            ' failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveVendorClaimAsync(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String, ByVal ClaimItems As String)
            ' Calls the five-argument overload with Nothing as the state.
            Me.SaveVendorClaimAsync(Startdate, Description, Claim, ClaimItems, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveVendorClaimAsync(ByVal Startdate As Date, ByVal Description As String, ByVal Claim As String, ByVal ClaimItems As String, ByVal userState As Object)
            ' The completion delegate is created once and reused by all later vendor-claim saves.
            If (Me.SaveVendorClaimOperationCompleted Is Nothing) Then
                Me.SaveVendorClaimOperationCompleted = AddressOf Me.OnSaveVendorClaimOperationCompleted
            End If
            ' A repeated non-null userState while an earlier call is still pending is rejected by
            ' InvokeAsync.
            Me.InvokeAsync("SaveVendorClaim", New Object() {Startdate, Description, Claim, ClaimItems}, Me.SaveVendorClaimOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveVendorClaimOperationCompleted(ByVal arg As Object)
            ' An unsubscribed event means the save's reply and any error are dropped.
            If (Not (Me.SaveVendorClaimCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the raw result array, whose element at index 0 is the untyped save reply.
                RaiseEvent SaveVendorClaimCompleted(Me, New SaveVendorClaimCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetViolationsByClaimID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetViolationsByClaimID(ByVal ClaimID As Integer) As System.Data.DataSet
            ' The single integer claim id is the only request argument.
            Dim results() As Object = Me.Invoke("GetViolationsByClaimID", New Object() {ClaimID})
            ' The cast succeeds only if the deserialized reply is a DataSet or Nothing.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetViolationsByClaimID(ByVal ClaimID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin and End must be paired; skipping EndGetViolationsByClaimID loses both the data
            ' and any exception.
            Return Me.BeginInvoke("GetViolationsByClaimID", New Object() {ClaimID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetViolationsByClaimID(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Waits for completion and returns the violations as a DataSet.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetViolationsByClaimIDAsync(ByVal ClaimID As Integer)
            ' Nothing as the state keeps this overload from being cancelled individually by a
            ' state key.
            Me.GetViolationsByClaimIDAsync(ClaimID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetViolationsByClaimIDAsync(ByVal ClaimID As Integer, ByVal userState As Object)
            ' Builds the completion delegate lazily, on the first asynchronous request for
            ' violations.
            If (Me.GetViolationsByClaimIDOperationCompleted Is Nothing) Then
                Me.GetViolationsByClaimIDOperationCompleted = AddressOf Me.OnGetViolationsByClaimIDOperationCompleted
            End If
            ' Completion is posted back to the context that made this call.
            Me.InvokeAsync("GetViolationsByClaimID", New Object() {ClaimID}, Me.GetViolationsByClaimIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetViolationsByClaimIDOperationCompleted(ByVal arg As Object)
            ' No listener means the DataSet of violations is silently discarded.
            If (Not (Me.GetViolationsByClaimIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Wraps the result array so that the DataSet sits at index 0 for the handler.
                RaiseEvent GetViolationsByClaimIDCompleted(Me, New GetViolationsByClaimIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorClaimByID", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorClaimByID(ByVal ClaimID As Integer) As String
            ' Fetches one vendor claim by its integer id and expects a string reply.
            Dim results() As Object = Me.Invoke("GetVendorClaimByID", New Object() {ClaimID})
            ' A reply without a value converts to Nothing instead of raising an error.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorClaimByID(ByVal ClaimID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The request starts here, but its result and errors are only available through the
            ' matching End call.
            Return Me.BeginInvoke("GetVendorClaimByID", New Object() {ClaimID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorClaimByID(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault from the lookup is rethrown here, when the pending request is ended.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorClaimByIDAsync(ByVal ClaimID As Integer)
            ' Forwards with a null state token.
            Me.GetVendorClaimByIDAsync(ClaimID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorClaimByIDAsync(ByVal ClaimID As Integer, ByVal userState As Object)
            ' The first asynchronous lookup installs the delegate, and later lookups reuse it.
            If (Me.GetVendorClaimByIDOperationCompleted Is Nothing) Then
                Me.GetVendorClaimByIDOperationCompleted = AddressOf Me.OnGetVendorClaimByIDOperationCompleted
            End If
            ' The claim id is the only argument in the request array.
            Me.InvokeAsync("GetVendorClaimByID", New Object() {ClaimID}, Me.GetVendorClaimByIDOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorClaimByIDOperationCompleted(ByVal arg As Object)
            ' Handlers are optional; without one, the string reply is lost.
            If (Not (Me.GetVendorClaimByIDCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Passes the results, the error, the cancellation flag and the caller's state
                ' through unchanged.
                RaiseEvent GetVendorClaimByIDCompleted(Me, New GetVendorClaimByIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetVendorMonthlyAverageSales", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetVendorMonthlyAverageSales(ByVal VendorID As String, ByVal Currentdate As Date) As System.Data.DataSet
            ' Two arguments: the vendor id as a String, then the date, which XmlSerializer writes
            ' as an xs:dateTime value.
            Dim results() As Object = Me.Invoke("GetVendorMonthlyAverageSales", New Object() {VendorID, Currentdate})
            ' Returns the deserialized DataSet, or Nothing when the reply is empty.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetVendorMonthlyAverageSales(ByVal VendorID As String, ByVal Currentdate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The date argument keeps second position, matching the blocking method's parameter
            ' order.
            Return Me.BeginInvoke("GetVendorMonthlyAverageSales", New Object() {VendorID, Currentdate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetVendorMonthlyAverageSales(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Blocks until the DataSet of averages arrives, rethrowing any request failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetVendorMonthlyAverageSalesAsync(ByVal VendorID As String, ByVal Currentdate As Date)
            ' Calls the three-argument overload with Nothing as the state token.
            Me.GetVendorMonthlyAverageSalesAsync(VendorID, Currentdate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetVendorMonthlyAverageSalesAsync(ByVal VendorID As String, ByVal Currentdate As Date, ByVal userState As Object)
            ' Installs the completion delegate once, the same way as every other operation here.
            If (Me.GetVendorMonthlyAverageSalesOperationCompleted Is Nothing) Then
                Me.GetVendorMonthlyAverageSalesOperationCompleted = AddressOf Me.OnGetVendorMonthlyAverageSalesOperationCompleted
            End If
            ' Starts the request and returns at once; the result arrives only through
            ' GetVendorMonthlyAverageSalesCompleted.
            Me.InvokeAsync("GetVendorMonthlyAverageSales", New Object() {VendorID, Currentdate}, Me.GetVendorMonthlyAverageSalesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetVendorMonthlyAverageSalesOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the averages DataSet and any error are discarded.
            If (Not (Me.GetVendorMonthlyAverageSalesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The event argument holds the raw Results array; the DataSet is its first
                ' element.
                RaiseEvent GetVendorMonthlyAverageSalesCompleted(Me, New GetVendorMonthlyAverageSalesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
    End Class
    
End Namespace
