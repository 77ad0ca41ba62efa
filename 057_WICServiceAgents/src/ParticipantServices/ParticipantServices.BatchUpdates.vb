' Client-side SOAP proxy calls for the batch-related operations of a remote participant web
' service, each sent to the operation named by the string passed to Invoke, BeginInvoke or
' InvokeAsync. An operation can be reached in up to three ways that share one wire format: a
' blocking call through Invoke, a Begin/End pair through BeginInvoke and EndInvoke, and an
' event-based XxxAsync call through InvokeAsync. In the event-based path, a callback delegate is
' created on first use and stored in a per-operation field. It receives the completion on the
' caller's synchronization context, wraps the framework's InvokeCompletedEventArgs in an
' operation-specific args type and raises the matching Completed event. In every path the argument
' array is positional and must follow the parameter order of the service method named by the
' string. The result is read from the first element of the returned object array.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        '''<remarks/>
        Public Function EndGetParticipantsForBatch(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke blocks until the call started by the matching BeginInvoke finishes, and
            ' rethrows any SOAP fault or transport error raised during that call. The IAsyncResult
            ' must be the one returned when this operation was begun on this proxy, or element 0
            ' will not hold a String.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 of the result array holds the service method's return value, and any out
            ' parameters would follow it. A Nothing reply stays Nothing after the cast.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetParticipantsForBatchAsync(ByVal AgencyID As String, ByVal ClinicID As String, ByVal EndDate As String, ByVal RowStart As Integer, ByVal RowEnd As Integer, ByVal TermIDs As String, ByVal UserID As String, ByVal IssuanceType As Integer, ByVal HouseHoldId As String, ByVal TodayDate As String, ByVal City As String, ByVal ReadyStatus As String)
            ' Forwards with a Nothing user state, so handlers of the completion event see
            ' UserState as Nothing and cannot match this call by its state object.
            Me.GetParticipantsForBatchAsync(AgencyID, ClinicID, EndDate, RowStart, RowEnd, TermIDs, UserID, IssuanceType, HouseHoldId, TodayDate, City, ReadyStatus, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetParticipantsForBatchAsync(ByVal AgencyID As String, ByVal ClinicID As String, ByVal EndDate As String, ByVal RowStart As Integer, ByVal RowEnd As Integer, ByVal TermIDs As String, ByVal UserID As String, ByVal IssuanceType As Integer, ByVal HouseHoldId As String, ByVal TodayDate As String, ByVal City As String, ByVal ReadyStatus As String, ByVal userState As Object)
            ' The completion delegate is built only when the field is still Nothing, then reused
            ' for every later call of this operation on the same proxy instance instead of being
            ' created per call.
            If (Me.GetParticipantsForBatchOperationCompleted Is Nothing) Then
                Me.GetParticipantsForBatchOperationCompleted = AddressOf Me.OnGetParticipantsForBatchOperationCompleted
            End If
            ' The twelve values travel by position. AgencyID is element 0, RowStart and RowEnd are
            ' boxed Integers at 3 and 4, IssuanceType is at 7 and ReadyStatus is at 11. Swapping
            ' two String arguments compiles and sends without error but hands the wrong values to
            ' the service. InvokeAsync returns at once and later posts the delegate on the
            ' synchronization context current at this call, so a call made from a UI thread
            ' completes on that thread.
            Me.InvokeAsync("GetParticipantsForBatch", New Object() {AgencyID, ClinicID, EndDate, RowStart, RowEnd, TermIDs, UserID, IssuanceType, HouseHoldId, TodayDate, City, ReadyStatus}, Me.GetParticipantsForBatchOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Invoked through the stored delegate once InvokeAsync is done, whether the call
        ''' succeeded, failed or was cancelled; arg is always the framework's
        ''' InvokeCompletedEventArgs.
        ''' </summary>
        Private Sub OnGetParticipantsForBatchOperationCompleted(ByVal arg As Object)
            ' GetParticipantsForBatchCompletedEvent is the event's backing field; when no handler
            ' is attached, no args object is built and the result is simply dropped.
            If (Not (Me.GetParticipantsForBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are passed through unchanged, so a
                ' failed call still raises this event, with Error set rather than an exception
                ' thrown here.
                RaiseEvent GetParticipantsForBatchCompleted(Me, New GetParticipantsForBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetMailCitiesByLocation", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetMailCitiesByLocation() As System.Data.DataSet
            ' New Object(-1) {} is an empty array: an upper bound of -1 gives zero elements,
            ' matching a service method with no parameters. Invoke blocks the calling thread until
            ' the reply arrives or the proxy's Timeout expires, and throws on a SOAP fault.
            Dim results() As Object = Me.Invoke("GetMailCitiesByLocation", New Object(-1) {})
            ' The DataSet is deserialized from the reply. A Nothing reply yields Nothing, so test
            ' for it before reading Tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetMailCitiesByLocation(ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns immediately without waiting for the reply. The callback, if given, is not
            ' marshalled to the caller's synchronization context, and asyncState comes back on the
            ' returned IAsyncResult's AsyncState.
            Return Me.BeginInvoke("GetMailCitiesByLocation", New Object(-1) {}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetMailCitiesByLocation(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            ' Pairs only with BeginGetMailCitiesByLocation. Calling it before the reply is in
            ' blocks the thread until it arrives, and any error from the call is thrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetMailCitiesByLocationAsync()
            ' With a Nothing user state the call cannot be cancelled selectively through
            ' CancelAsync, because that method finds a pending call by its state object.
            Me.GetMailCitiesByLocationAsync(Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetMailCitiesByLocationAsync(ByVal userState As Object)
            ' Same lazy, one-time creation of the completion delegate as the other operations,
            ' kept in this operation's own field so completions of different operations never
            ' share a handler.
            If (Me.GetMailCitiesByLocationOperationCompleted Is Nothing) Then
                Me.GetMailCitiesByLocationOperationCompleted = AddressOf Me.OnGetMailCitiesByLocationOperationCompleted
            End If
            ' Sends the same empty argument array as the blocking call; the DataSet result reaches
            ' handlers through the Results array carried into the completion args.
            Me.InvokeAsync("GetMailCitiesByLocation", New Object(-1) {}, Me.GetMailCitiesByLocationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetMailCitiesByLocationOperationCompleted(ByVal arg As Object)
            ' The backing-field check skips building the args object when nothing is subscribed to
            ' GetMailCitiesByLocationCompleted.
            If (Not (Me.GetMailCitiesByLocationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed args receive the raw Results array, so the DataSet still sits at
                ' element 0 inside it.
                RaiseEvent GetMailCitiesByLocationCompleted(Me, New GetMailCitiesByLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SetParticipantsToBatch", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SetParticipantsToBatch(ByVal Statewicids As String) As String
            ' Statewicids goes out as one string. The proxy neither splits nor checks it, so any
            ' list format inside it is agreed with the service alone, and an empty string is sent
            ' as is.
            Dim results() As Object = Me.Invoke("SetParticipantsToBatch", New Object() {Statewicids})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSetParticipantsToBatch(ByVal Statewicids As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The single Statewicids value is the whole argument array; callback and asyncState
            ' are passed to BeginInvoke separately and are never sent to the service.
            Return Me.BeginInvoke("SetParticipantsToBatch", New Object() {Statewicids}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSetParticipantsToBatch(ByVal asyncResult As System.IAsyncResult) As String
            ' Must receive the IAsyncResult from BeginSetParticipantsToBatch; the String reply is
            ' read from element 0 as in the blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SetParticipantsToBatchAsync(ByVal Statewicids As String)
            ' Delegates to the overload that takes a user state, passing Nothing.
            Me.SetParticipantsToBatchAsync(Statewicids, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SetParticipantsToBatchAsync(ByVal Statewicids As String, ByVal userState As Object)
            ' Creates the SetParticipantsToBatch completion delegate once and stores it for reuse
            ' by later calls on this proxy.
            If (Me.SetParticipantsToBatchOperationCompleted Is Nothing) Then
                Me.SetParticipantsToBatchOperationCompleted = AddressOf Me.OnSetParticipantsToBatchOperationCompleted
            End If
            ' userState is kept by the framework, not sent to the service, and is handed back
            ' unchanged in the completion args so callers can tell overlapping calls apart.
            Me.InvokeAsync("SetParticipantsToBatch", New Object() {Statewicids}, Me.SetParticipantsToBatchOperationCompleted, userState)
        End Sub
        
        Private Sub OnSetParticipantsToBatchOperationCompleted(ByVal arg As Object)
            ' No args are built unless a handler is attached to SetParticipantsToBatchCompleted.
            If (Not (Me.SetParticipantsToBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SetParticipantsToBatchCompleted(Me, New SetParticipantsToBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UpdateParticipantForBatch", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function UpdateParticipantForBatch(ByVal StateWicId As String, ByVal HouseHoldId As String, ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal City As String, ByVal Clinic As String, ByVal DOB As String, ByVal LastLdtu As String, ByVal Category As String, ByVal CertEndDate As String, ByVal MidCertDueDate As String, ByVal IssuanceFrequency As String, ByVal LastNutEdu As String, ByVal LastAnthrop As String, ByVal LastBloodWork As String, ByVal Ready As String, ByVal Issues As String, ByVal CertStartDate As String, ByVal ClinicId As String, ByVal AgencyId As String, ByVal CertTermReason As String, ByVal IsTermed As String, ByVal Issues2 As String, ByVal IsBatch As String, ByVal IsSelected As String, ByVal CertificationId As Decimal, ByVal PFDTU1 As String, ByVal FDTU1 As String, ByVal LDTU1 As String, ByVal FDTU2 As String, ByVal LDTU2 As String, ByVal FDTU3 As String, ByVal LDTU3 As String, ByVal FDTU4 As String, ByVal LDTU4 As String, ByVal SuggestedCuttoffDate As String) As String
            ' The array has 37 elements in the service method's parameter order. StateWicId is
            ' element 0, HouseHoldId is 1 and CertificationId at 26 is the only Decimal. The
            ' remaining values, dates and flags such as Ready, IsTermed, IsBatch and IsSelected
            ' included, are Strings sent exactly as given, with no date formatting or parsing done
            ' here. Inserting or moving one entry shifts every later value onto the wrong
            ' parameter.
            Dim results() As Object = Me.Invoke("UpdateParticipantForBatch", New Object() {StateWicId, HouseHoldId, LastName, FirstName, MiddleInitial, City, Clinic, DOB, LastLdtu, Category, CertEndDate, MidCertDueDate, IssuanceFrequency, LastNutEdu, LastAnthrop, LastBloodWork, Ready, Issues, CertStartDate, ClinicId, AgencyId, CertTermReason, IsTermed, Issues2, IsBatch, IsSelected, CertificationId, PFDTU1, FDTU1, LDTU1, FDTU2, LDTU2, FDTU3, LDTU3, FDTU4, LDTU4, SuggestedCuttoffDate})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUpdateParticipantForBatch(ByVal StateWicId As String, ByVal HouseHoldId As String, ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal City As String, ByVal Clinic As String, ByVal DOB As String, ByVal LastLdtu As String, ByVal Category As String, ByVal CertEndDate As String, ByVal MidCertDueDate As String, ByVal IssuanceFrequency As String, ByVal LastNutEdu As String, ByVal LastAnthrop As String, ByVal LastBloodWork As String, ByVal Ready As String, ByVal Issues As String, ByVal CertStartDate As String, ByVal ClinicId As String, ByVal AgencyId As String, ByVal CertTermReason As String, ByVal IsTermed As String, ByVal Issues2 As String, ByVal IsBatch As String, ByVal IsSelected As String, ByVal CertificationId As Decimal, ByVal PFDTU1 As String, ByVal FDTU1 As String, ByVal LDTU1 As String, ByVal FDTU2 As String, ByVal LDTU2 As String, ByVal FDTU3 As String, ByVal LDTU3 As String, ByVal FDTU4 As String, ByVal LDTU4 As String, ByVal SuggestedCuttoffDate As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Lists the same 37 values in the same order as the blocking call, with callback and
            ' asyncState kept outside the array.
            Return Me.BeginInvoke("UpdateParticipantForBatch", New Object() {StateWicId, HouseHoldId, LastName, FirstName, MiddleInitial, City, Clinic, DOB, LastLdtu, Category, CertEndDate, MidCertDueDate, IssuanceFrequency, LastNutEdu, LastAnthrop, LastBloodWork, Ready, Issues, CertStartDate, ClinicId, AgencyId, CertTermReason, IsTermed, Issues2, IsBatch, IsSelected, CertificationId, PFDTU1, FDTU1, LDTU1, FDTU2, LDTU2, FDTU3, LDTU3, FDTU4, LDTU4, SuggestedCuttoffDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUpdateParticipantForBatch(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends a call started by BeginUpdateParticipantForBatch; a SOAP fault from the update
            ' surfaces here, not at the Begin call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UpdateParticipantForBatchAsync(ByVal StateWicId As String, ByVal HouseHoldId As String, ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal City As String, ByVal Clinic As String, ByVal DOB As String, ByVal LastLdtu As String, ByVal Category As String, ByVal CertEndDate As String, ByVal MidCertDueDate As String, ByVal IssuanceFrequency As String, ByVal LastNutEdu As String, ByVal LastAnthrop As String, ByVal LastBloodWork As String, ByVal Ready As String, ByVal Issues As String, ByVal CertStartDate As String, ByVal ClinicId As String, ByVal AgencyId As String, ByVal CertTermReason As String, ByVal IsTermed As String, ByVal Issues2 As String, ByVal IsBatch As String, ByVal IsSelected As String, ByVal CertificationId As Decimal, ByVal PFDTU1 As String, ByVal FDTU1 As String, ByVal LDTU1 As String, ByVal FDTU2 As String, ByVal LDTU2 As String, ByVal FDTU3 As String, ByVal LDTU3 As String, ByVal FDTU4 As String, ByVal LDTU4 As String, ByVal SuggestedCuttoffDate As String)
            ' Forwards all 37 values unchanged plus a Nothing user state.
            Me.UpdateParticipantForBatchAsync(StateWicId, HouseHoldId, LastName, FirstName, MiddleInitial, City, Clinic, DOB, LastLdtu, Category, CertEndDate, MidCertDueDate, IssuanceFrequency, LastNutEdu, LastAnthrop, LastBloodWork, Ready, Issues, CertStartDate, ClinicId, AgencyId, CertTermReason, IsTermed, Issues2, IsBatch, IsSelected, CertificationId, PFDTU1, FDTU1, LDTU1, FDTU2, LDTU2, FDTU3, LDTU3, FDTU4, LDTU4, SuggestedCuttoffDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UpdateParticipantForBatchAsync(ByVal StateWicId As String, ByVal HouseHoldId As String, ByVal LastName As String, ByVal FirstName As String, ByVal MiddleInitial As String, ByVal City As String, ByVal Clinic As String, ByVal DOB As String, ByVal LastLdtu As String, ByVal Category As String, ByVal CertEndDate As String, ByVal MidCertDueDate As String, ByVal IssuanceFrequency As String, ByVal LastNutEdu As String, ByVal LastAnthrop As String, ByVal LastBloodWork As String, ByVal Ready As String, ByVal Issues As String, ByVal CertStartDate As String, ByVal ClinicId As String, ByVal AgencyId As String, ByVal CertTermReason As String, ByVal IsTermed As String, ByVal Issues2 As String, ByVal IsBatch As String, ByVal IsSelected As String, ByVal CertificationId As Decimal, ByVal PFDTU1 As String, ByVal FDTU1 As String, ByVal LDTU1 As String, ByVal FDTU2 As String, ByVal LDTU2 As String, ByVal FDTU3 As String, ByVal LDTU3 As String, ByVal FDTU4 As String, ByVal LDTU4 As String, ByVal SuggestedCuttoffDate As String, ByVal userState As Object)
            ' The UpdateParticipantForBatch completion delegate is created once per proxy instance
            ' and reused thereafter.
            If (Me.UpdateParticipantForBatchOperationCompleted Is Nothing) Then
                Me.UpdateParticipantForBatchOperationCompleted = AddressOf Me.OnUpdateParticipantForBatchOperationCompleted
            End If
            ' The 37-element array must stay identical in content and order to the one in
            ' UpdateParticipantForBatch, so a parameter added to one of the three call paths has
            ' to be added at the same position in all of them.
            Me.InvokeAsync("UpdateParticipantForBatch", New Object() {StateWicId, HouseHoldId, LastName, FirstName, MiddleInitial, City, Clinic, DOB, LastLdtu, Category, CertEndDate, MidCertDueDate, IssuanceFrequency, LastNutEdu, LastAnthrop, LastBloodWork, Ready, Issues, CertStartDate, ClinicId, AgencyId, CertTermReason, IsTermed, Issues2, IsBatch, IsSelected, CertificationId, PFDTU1, FDTU1, LDTU1, FDTU2, LDTU2, FDTU3, LDTU3, FDTU4, LDTU4, SuggestedCuttoffDate}, Me.UpdateParticipantForBatchOperationCompleted, userState)
        End Sub
        
        Private Sub OnUpdateParticipantForBatchOperationCompleted(ByVal arg As Object)
            ' Skips building the completion args when UpdateParticipantForBatchCompleted has no
            ' handler.
            If (Not (Me.UpdateParticipantForBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UpdateParticipantForBatchCompleted(Me, New UpdateParticipantForBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteParticipantForBatch", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteParticipantForBatch(ByVal HouseHoldId As String, ByVal StateWicId As String) As String
            ' HouseHoldId is element 0 and StateWicId element 1, the reverse of their order in
            ' UpdateParticipantForBatch. Both are Strings, so swapping the arguments compiles but
            ' targets the wrong identifiers.
            Dim results() As Object = Me.Invoke("DeleteParticipantForBatch", New Object() {HouseHoldId, StateWicId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteParticipantForBatch(ByVal HouseHoldId As String, ByVal StateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same two-element array and order as the blocking call; callback and asyncState are
            ' not sent.
            Return Me.BeginInvoke("DeleteParticipantForBatch", New Object() {HouseHoldId, StateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteParticipantForBatch(ByVal asyncResult As System.IAsyncResult) As String
            ' Element 0 holds the service's String reply; a fault raised during the delete is
            ' rethrown here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteParticipantForBatchAsync(ByVal HouseHoldId As String, ByVal StateWicId As String)
            ' Passes Nothing as the user state.
            Me.DeleteParticipantForBatchAsync(HouseHoldId, StateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteParticipantForBatchAsync(ByVal HouseHoldId As String, ByVal StateWicId As String, ByVal userState As Object)
            ' Creates the DeleteParticipantForBatch completion delegate only on the first
            ' event-based call.
            If (Me.DeleteParticipantForBatchOperationCompleted Is Nothing) Then
                Me.DeleteParticipantForBatchOperationCompleted = AddressOf Me.OnDeleteParticipantForBatchOperationCompleted
            End If
            ' The HouseHoldId-then-StateWicId order applies here too.
            Me.InvokeAsync("DeleteParticipantForBatch", New Object() {HouseHoldId, StateWicId}, Me.DeleteParticipantForBatchOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteParticipantForBatchOperationCompleted(ByVal arg As Object)
            ' No args object is created unless DeleteParticipantForBatchCompleted has a
            ' subscriber.
            If (Not (Me.DeleteParticipantForBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteParticipantForBatchCompleted(Me, New DeleteParticipantForBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UnlockBatch", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function UnlockBatch(ByVal BatchIssueID As Integer) As String
            ' BatchIssueID is boxed as an Integer, the same type LockHouseholdsForBatch takes for
            ' it. A value such as 0 or a negative number is sent without any check on this side.
            Dim results() As Object = Me.Invoke("UnlockBatch", New Object() {BatchIssueID})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginUnlockBatch(ByVal BatchIssueID As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' One boxed Integer in the array; asyncState is returned on the IAsyncResult, not
            ' transmitted.
            Return Me.BeginInvoke("UnlockBatch", New Object() {BatchIssueID}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUnlockBatch(ByVal asyncResult As System.IAsyncResult) As String
            ' Must be given the IAsyncResult from BeginUnlockBatch on this proxy instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UnlockBatchAsync(ByVal BatchIssueID As Integer)
            ' Forwards with a Nothing user state.
            Me.UnlockBatchAsync(BatchIssueID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UnlockBatchAsync(ByVal BatchIssueID As Integer, ByVal userState As Object)
            ' The UnlockBatch completion delegate is built on first use and kept for reuse.
            If (Me.UnlockBatchOperationCompleted Is Nothing) Then
                Me.UnlockBatchOperationCompleted = AddressOf Me.OnUnlockBatchOperationCompleted
            End If
            ' Completion is posted to the synchronization context current at this call and then
            ' raised as UnlockBatchCompleted.
            Me.InvokeAsync("UnlockBatch", New Object() {BatchIssueID}, Me.UnlockBatchOperationCompleted, userState)
        End Sub
        
        Private Sub OnUnlockBatchOperationCompleted(ByVal arg As Object)
            ' The backing-field check means an unsubscribed UnlockBatch call finishes silently,
            ' including when it fails.
            If (Not (Me.UnlockBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UnlockBatchCompleted(Me, New UnlockBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/DeleteBatchMemberImage", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function DeleteBatchMemberImage(ByVal DeleteBatchMI As String) As String
            ' DeleteBatchMI is a single String sent as given; any structure inside it is
            ' interpreted only by the service.
            Dim results() As Object = Me.Invoke("DeleteBatchMemberImage", New Object() {DeleteBatchMI})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginDeleteBatchMemberImage(ByVal DeleteBatchMI As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The one-element array mirrors the blocking call.
            Return Me.BeginInvoke("DeleteBatchMemberImage", New Object() {DeleteBatchMI}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndDeleteBatchMemberImage(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends a call begun with BeginDeleteBatchMemberImage and returns its String reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub DeleteBatchMemberImageAsync(ByVal DeleteBatchMI As String)
            ' Passes Nothing as the user state.
            Me.DeleteBatchMemberImageAsync(DeleteBatchMI, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub DeleteBatchMemberImageAsync(ByVal DeleteBatchMI As String, ByVal userState As Object)
            ' The completion delegate for this operation is created once and stored in its own
            ' field.
            If (Me.DeleteBatchMemberImageOperationCompleted Is Nothing) Then
                Me.DeleteBatchMemberImageOperationCompleted = AddressOf Me.OnDeleteBatchMemberImageOperationCompleted
            End If
            ' The event-based path uses the same single-string argument array as the other two
            ' paths.
            Me.InvokeAsync("DeleteBatchMemberImage", New Object() {DeleteBatchMI}, Me.DeleteBatchMemberImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeleteBatchMemberImageOperationCompleted(ByVal arg As Object)
            ' Handlers attached to DeleteBatchMemberImageCompleted are required for the result to
            ' be seen at all.
            If (Not (Me.DeleteBatchMemberImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent DeleteBatchMemberImageCompleted(Me, New DeleteBatchMemberImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/LockHouseholdsForBatch", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function LockHouseholdsForBatch(ByVal HHIDsXML As String, ByVal SWIDsXML As String, ByVal BatchIssueID As Integer, ByVal userid As String, ByVal machineid As String) As String
            ' Five values in order: HHIDsXML at 0, SWIDsXML at 1, BatchIssueID as a boxed Integer
            ' at 2, then userid and machineid. The two XML values are plain String parameters, so
            ' their markup is escaped as text in the request rather than embedded as elements, and
            ' the service must parse them itself.
            Dim results() As Object = Me.Invoke("LockHouseholdsForBatch", New Object() {HHIDsXML, SWIDsXML, BatchIssueID, userid, machineid})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLockHouseholdsForBatch(ByVal HHIDsXML As String, ByVal SWIDsXML As String, ByVal BatchIssueID As Integer, ByVal userid As String, ByVal machineid As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same five-element positional array as the blocking call.
            Return Me.BeginInvoke("LockHouseholdsForBatch", New Object() {HHIDsXML, SWIDsXML, BatchIssueID, userid, machineid}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLockHouseholdsForBatch(ByVal asyncResult As System.IAsyncResult) As String
            ' A fault from the lock request is thrown here when the call is ended.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LockHouseholdsForBatchAsync(ByVal HHIDsXML As String, ByVal SWIDsXML As String, ByVal BatchIssueID As Integer, ByVal userid As String, ByVal machineid As String)
            ' Forwards all five values with a Nothing user state.
            Me.LockHouseholdsForBatchAsync(HHIDsXML, SWIDsXML, BatchIssueID, userid, machineid, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LockHouseholdsForBatchAsync(ByVal HHIDsXML As String, ByVal SWIDsXML As String, ByVal BatchIssueID As Integer, ByVal userid As String, ByVal machineid As String, ByVal userState As Object)
            ' The LockHouseholdsForBatch completion delegate is created only while its field is
            ' still Nothing.
            If (Me.LockHouseholdsForBatchOperationCompleted Is Nothing) Then
                Me.LockHouseholdsForBatchOperationCompleted = AddressOf Me.OnLockHouseholdsForBatchOperationCompleted
            End If
            ' Keeps the HHIDsXML, SWIDsXML, BatchIssueID, userid, machineid order used by the
            ' other two paths.
            Me.InvokeAsync("LockHouseholdsForBatch", New Object() {HHIDsXML, SWIDsXML, BatchIssueID, userid, machineid}, Me.LockHouseholdsForBatchOperationCompleted, userState)
        End Sub
        
        Private Sub OnLockHouseholdsForBatchOperationCompleted(ByVal arg As Object)
            ' No completion args are built when LockHouseholdsForBatchCompleted has no handler.
            If (Not (Me.LockHouseholdsForBatchCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LockHouseholdsForBatchCompleted(Me, New LockHouseholdsForBatchCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/EBTResetPin", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function EBTResetPin(ByVal dsXML As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean, ByVal isPinReset As Boolean) As String
            ' dsXML, clinicId and agencyId are Strings at 0 to 2, and the two Booleans sit at 3
            ' and 4. Swapping isComplianceBuy and isPinReset compiles and silently inverts which
            ' flag the service sees.
            Dim results() As Object = Me.Invoke("EBTResetPin", New Object() {dsXML, clinicId, agencyId, isComplianceBuy, isPinReset})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginEBTResetPin(ByVal dsXML As String, ByVal clinicId As String, ByVal agencyId As String, ByVal isComplianceBuy As Boolean, ByVal isPinReset As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The five-element array must match the blocking call exactly; callback and asyncState
            ' stay outside it.
            Return Me.BeginInvoke("EBTResetPin", New Object() {dsXML, clinicId, agencyId, isComplianceBuy, isPinReset}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndEBTResetPin(ByVal asyncResult As System.IAsyncResult) As String
            ' Ends a call started by BeginEBTResetPin; service errors surface here rather than at
            ' the Begin call, and element 0 holds the String reply.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
