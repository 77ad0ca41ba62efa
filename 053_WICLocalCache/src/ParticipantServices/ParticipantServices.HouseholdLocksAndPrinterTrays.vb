' Sends participant-service requests over SOAP and hands back their results, wrapping each remote
' operation in up to four calling styles that all rest on the SoapHttpClientProtocol base class. A
' blocking method passes its arguments, in declared order, to Invoke and casts the first element
' of the returned array to its declared type. A Begin and End pair splits that same call around an
' IAsyncResult. Async overloads start the call with InvokeAsync and report back through a
' completed event, using a callback delegate field that the overload creates on first use and a
' private handler that raises the event. Every style names the operation by a string that must
' match the proxy method whose SoapDocumentMethodAttribute supplies the action and namespaces, so
' those strings and method names have to change together.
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
        Public Overloads Sub GetWICBankingImageAsync(ByVal sCheckNumber As String, ByVal dtPaidDate As Date, ByVal FrontSide() As Byte, ByVal BackSide() As Byte, ByVal Err As String)
            ' Passing Nothing as userState runs the call untagged. A caller that needs to tell
            ' overlapping calls apart, or cancel one with CancelAsync, must use the overload that
            ' takes userState.
            Me.GetWICBankingImageAsync(sCheckNumber, dtPaidDate, FrontSide, BackSide, Err, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetWICBankingImageAsync(ByVal sCheckNumber As String, ByVal dtPaidDate As Date, ByVal FrontSide() As Byte, ByVal BackSide() As Byte, ByVal Err As String, ByVal userState As Object)
            ' The completion delegate is built only on the first asynchronous call and then
            ' stored, so later calls reuse the same SendOrPostCallback instead of creating a new
            ' one each time.
            If (Me.GetWICBankingImageOperationCompleted Is Nothing) Then
                Me.GetWICBankingImageOperationCompleted = AddressOf Me.OnGetWICBankingImageOperationCompleted
            End If
            ' The array must follow the service's parameter order, because Invoke-style calls map
            ' values to parameters by position. The two byte arrays travel as base64 data and Err
            ' as a plain input string. All three are ByVal, so nothing the service returns is
            ' written into the caller's variables; any returned values appear only in the
            ' completed event's Results. The base class rejects a non-Nothing userState that
            ' another pending call is already using.
            Me.InvokeAsync("GetWICBankingImage", New Object() {sCheckNumber, dtPaidDate, FrontSide, BackSide, Err}, Me.GetWICBankingImageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when InvokeAsync finishes, on the synchronization context captured when the call
        ''' began, so on a UI thread the handlers can touch controls directly.
        ''' </summary>
        Private Sub OnGetWICBankingImageOperationCompleted(ByVal arg As Object)
            ' GetWICBankingImageCompletedEvent is the event's hidden backing delegate. Testing it
            ' avoids building event arguments when nobody is subscribed, and in that case the
            ' result and any error are simply dropped.
            If (Not (Me.GetWICBankingImageCompletedEvent) Is Nothing) Then
                ' The base class passes InvokeCompletedEventArgs to this callback, and its Error
                ' and Cancelled values travel on to the handler, which should check them before
                ' reading any result.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWICBankingImageCompleted(Me, New GetWICBankingImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjEligContactForHousehold", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetAdjEligContactForHousehold(ByVal HouseholdId As String, ByVal ScreenDate As Date) As String
            ' Invoke blocks until the reply arrives and throws on a SOAP fault or transport error.
            ' It returns the return value first, followed by any ByRef values, so only element 0
            ' is read here. ScreenDate is sent as an XML dateTime, including its time part.
            Dim results() As Object = Me.Invoke("GetAdjEligContactForHousehold", New Object() {HouseholdId, ScreenDate})
            ' CType leaves a missing return value as Nothing rather than raising an error, so
            ' callers can receive Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAdjEligContactForHousehold(ByVal HouseholdId As String, ByVal ScreenDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The callback fires on whatever thread completes the request, not the caller's
            ' context. The returned IAsyncResult must later go to EndGetAdjEligContactForHousehold
            ' to obtain the value.
            Return Me.BeginInvoke("GetAdjEligContactForHousehold", New Object() {HouseholdId, ScreenDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAdjEligContactForHousehold(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished and rethrows any fault it hit, so
            ' errors from a Begin call surface here rather than when the call started.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAdjEligContactForHouseholdAsync(ByVal HouseholdId As String, ByVal ScreenDate As Date)
            ' Convenience form with no userState; the call cannot be singled out later for
            ' cancellation.
            Me.GetAdjEligContactForHouseholdAsync(HouseholdId, ScreenDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAdjEligContactForHouseholdAsync(ByVal HouseholdId As String, ByVal ScreenDate As Date, ByVal userState As Object)
            ' This delegate field is shared by every GetAdjEligContactForHousehold call on this
            ' instance; concurrent calls are told apart only by their userState.
            If (Me.GetAdjEligContactForHouseholdOperationCompleted Is Nothing) Then
                Me.GetAdjEligContactForHouseholdOperationCompleted = AddressOf Me.OnGetAdjEligContactForHouseholdOperationCompleted
            End If
            ' HouseholdId and ScreenDate go in the same order as in the blocking method, so both
            ' paths reach the same service operation.
            Me.InvokeAsync("GetAdjEligContactForHousehold", New Object() {HouseholdId, ScreenDate}, Me.GetAdjEligContactForHouseholdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAdjEligContactForHouseholdOperationCompleted(ByVal arg As Object)
            ' With no handler attached, the completed result is discarded without any notice to
            ' the caller.
            If (Not (Me.GetAdjEligContactForHouseholdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAdjEligContactForHouseholdCompleted(Me, New GetAdjEligContactForHouseholdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEBTPendingHouseHolds", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetEBTPendingHouseHolds(ByVal IsComplianceBuy As Boolean) As System.Data.DataTable
            ' IsComplianceBuy is the only argument. The DataTable is built locally from the
            ' response XML, so edits to it stay on this side.
            Dim results() As Object = Me.Invoke("GetEBTPendingHouseHolds", New Object() {IsComplianceBuy})
            ' Casting a Nothing reply gives Nothing, not an empty table, so callers should test
            ' for Nothing before reading rows.
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTPendingHouseHolds(ByVal IsComplianceBuy As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Same request as GetEBTPendingHouseHolds, but it returns at once; pass the
            ' IAsyncResult to EndGetEBTPendingHouseHolds to get the table.
            Return Me.BeginInvoke("GetEBTPendingHouseHolds", New Object() {IsComplianceBuy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTPendingHouseHolds(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            ' Rethrows any failure from the started call and blocks if the reply is still pending.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTPendingHouseHoldsAsync(ByVal IsComplianceBuy As Boolean)
            Me.GetEBTPendingHouseHoldsAsync(IsComplianceBuy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTPendingHouseHoldsAsync(ByVal IsComplianceBuy As Boolean, ByVal userState As Object)
            ' Lazy one-time setup of the shared completion delegate, the same as in the other
            ' Async overloads.
            If (Me.GetEBTPendingHouseHoldsOperationCompleted Is Nothing) Then
                Me.GetEBTPendingHouseHoldsOperationCompleted = AddressOf Me.OnGetEBTPendingHouseHoldsOperationCompleted
            End If
            ' The Boolean flag is boxed into the argument array; the completed event carries the
            ' table in its results.
            Me.InvokeAsync("GetEBTPendingHouseHolds", New Object() {IsComplianceBuy}, Me.GetEBTPendingHouseHoldsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEBTPendingHouseHoldsOperationCompleted(ByVal arg As Object)
            ' Skips building event arguments when no handler is attached.
            If (Not (Me.GetEBTPendingHouseHoldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEBTPendingHouseHoldsCompleted(Me, New GetEBTPendingHouseHoldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetOrganization", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrganization(ByVal organizationId As Integer) As String
            ' organizationId is sent as an XML int; the reply is the single string the service
            ' returns, with no parsing here.
            Dim results() As Object = Me.Invoke("GetOrganization", New Object() {organizationId})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOrganization(ByVal organizationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start of GetOrganization; finish it with EndGetOrganization on the same
            ' proxy instance.
            Return Me.BeginInvoke("GetOrganization", New Object() {organizationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOrganization(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' A Nothing reply stays Nothing after the cast.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrganizationAsync(ByVal organizationId As Integer)
            Me.GetOrganizationAsync(organizationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrganizationAsync(ByVal organizationId As Integer, ByVal userState As Object)
            ' The delegate is created only once, on the first GetOrganizationAsync call.
            If (Me.GetOrganizationOperationCompleted Is Nothing) Then
                Me.GetOrganizationOperationCompleted = AddressOf Me.OnGetOrganizationOperationCompleted
            End If
            ' userState is echoed back in the completed event, which lets a handler match the
            ' reply to the request that caused it.
            Me.InvokeAsync("GetOrganization", New Object() {organizationId}, Me.GetOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrganizationOperationCompleted(ByVal arg As Object)
            ' When no handler is subscribed, the finished call's result is dropped.
            If (Not (Me.GetOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOrganizationCompleted(Me, New GetOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsRiskFactorFromPreviousCert", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function IsRiskFactorFromPreviousCert(ByVal stateWicId As String, ByVal riskFactorId As String) As Boolean
            ' Both identifiers are sent as strings in this order, and the Boolean answer is read
            ' from element 0.
            Dim results() As Object = Me.Invoke("IsRiskFactorFromPreviousCert", New Object() {stateWicId, riskFactorId})
            ' CType turns a Nothing element into False, so a reply of {Nothing} reads as False and
            ' can't be told apart from a genuine False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginIsRiskFactorFromPreviousCert(ByVal stateWicId As String, ByVal riskFactorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once; the answer is available only through
            ' EndIsRiskFactorFromPreviousCert.
            Return Me.BeginInvoke("IsRiskFactorFromPreviousCert", New Object() {stateWicId, riskFactorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsRiskFactorFromPreviousCert(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The same Nothing-to-False rule applies here: results = {Nothing} yields False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsRiskFactorFromPreviousCertAsync(ByVal stateWicId As String, ByVal riskFactorId As String)
            Me.IsRiskFactorFromPreviousCertAsync(stateWicId, riskFactorId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsRiskFactorFromPreviousCertAsync(ByVal stateWicId As String, ByVal riskFactorId As String, ByVal userState As Object)
            ' One shared delegate serves every concurrent IsRiskFactorFromPreviousCertAsync call
            ' on this proxy.
            If (Me.IsRiskFactorFromPreviousCertOperationCompleted Is Nothing) Then
                Me.IsRiskFactorFromPreviousCertOperationCompleted = AddressOf Me.OnIsRiskFactorFromPreviousCertOperationCompleted
            End If
            ' stateWicId and riskFactorId keep the same order as in the blocking call.
            Me.InvokeAsync("IsRiskFactorFromPreviousCert", New Object() {stateWicId, riskFactorId}, Me.IsRiskFactorFromPreviousCertOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsRiskFactorFromPreviousCertOperationCompleted(ByVal arg As Object)
            ' No subscriber means the answer is lost, because there is no other path back to the
            ' caller.
            If (Not (Me.IsRiskFactorFromPreviousCertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsRiskFactorFromPreviousCertCompleted(Me, New IsRiskFactorFromPreviousCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsGestationalDiabetesColumnSetFromPreviousCert", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function IsGestationalDiabetesColumnSetFromPreviousCert(ByVal stateWicId As String) As Boolean
            ' stateWicId is the only argument, and the Boolean answer comes from element 0.
            Dim results() As Object = Me.Invoke("IsGestationalDiabetesColumnSetFromPreviousCert", New Object() {stateWicId})
            ' A missing reply becomes False through CType, just as it does for the other Boolean
            ' operations.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginIsGestationalDiabetesColumnSetFromPreviousCert(ByVal stateWicId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Pair each call with EndIsGestationalDiabetesColumnSetFromPreviousCert using the
            ' IAsyncResult returned here.
            Return Me.BeginInvoke("IsGestationalDiabetesColumnSetFromPreviousCert", New Object() {stateWicId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsGestationalDiabetesColumnSetFromPreviousCert(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Rethrows any fault from the call and converts a Nothing reply to False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsGestationalDiabetesColumnSetFromPreviousCertAsync(ByVal stateWicId As String)
            Me.IsGestationalDiabetesColumnSetFromPreviousCertAsync(stateWicId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub IsGestationalDiabetesColumnSetFromPreviousCertAsync(ByVal stateWicId As String, ByVal userState As Object)
            ' Created on first use and kept for all later asynchronous calls to this operation.
            If (Me.IsGestationalDiabetesColumnSetFromPreviousCertOperationCompleted Is Nothing) Then
                Me.IsGestationalDiabetesColumnSetFromPreviousCertOperationCompleted = AddressOf Me.OnIsGestationalDiabetesColumnSetFromPreviousCertOperationCompleted
            End If
            ' The completion handler below raises the event on the context that started the call.
            Me.InvokeAsync("IsGestationalDiabetesColumnSetFromPreviousCert", New Object() {stateWicId}, Me.IsGestationalDiabetesColumnSetFromPreviousCertOperationCompleted, userState)
        End Sub
        
        Private Sub OnIsGestationalDiabetesColumnSetFromPreviousCertOperationCompleted(ByVal arg As Object)
            ' Avoids allocating event arguments when nobody is listening.
            If (Not (Me.IsGestationalDiabetesColumnSetFromPreviousCertCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent IsGestationalDiabetesColumnSetFromPreviousCertCompleted(Me, New IsGestationalDiabetesColumnSetFromPreviousCertCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/CheckForHouseholdLock", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function CheckForHouseholdLock(ByVal householdId As String, ByVal stateWicId As String, ByVal userId As String, ByVal machineId As String) As System.Data.DataSet
            ' The four identifiers must stay in this order to line up with the service's
            ' parameters. The reply is a whole DataSet, so callers read its tables rather than a
            ' single flag, and a Nothing reply stays Nothing.
            Dim results() As Object = Me.Invoke("CheckForHouseholdLock", New Object() {householdId, stateWicId, userId, machineId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginCheckForHouseholdLock(ByVal householdId As String, ByVal stateWicId As String, ByVal userId As String, ByVal machineId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Carries the same four identifiers as CheckForHouseholdLock; complete it with
            ' EndCheckForHouseholdLock.
            Return Me.BeginInvoke("CheckForHouseholdLock", New Object() {householdId, stateWicId, userId, machineId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndCheckForHouseholdLock(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Gives back the DataSet from element 0, or Nothing if the service returned none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CheckForHouseholdLockAsync(ByVal householdId As String, ByVal stateWicId As String, ByVal userId As String, ByVal machineId As String)
            Me.CheckForHouseholdLockAsync(householdId, stateWicId, userId, machineId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CheckForHouseholdLockAsync(ByVal householdId As String, ByVal stateWicId As String, ByVal userId As String, ByVal machineId As String, ByVal userState As Object)
            ' The shared completion delegate is set up once, on the first
            ' CheckForHouseholdLockAsync call.
            If (Me.CheckForHouseholdLockOperationCompleted Is Nothing) Then
                Me.CheckForHouseholdLockOperationCompleted = AddressOf Me.OnCheckForHouseholdLockOperationCompleted
            End If
            ' A distinct userState per pending call is needed if several lock checks overlap on
            ' one proxy instance.
            Me.InvokeAsync("CheckForHouseholdLock", New Object() {householdId, stateWicId, userId, machineId}, Me.CheckForHouseholdLockOperationCompleted, userState)
        End Sub
        
        Private Sub OnCheckForHouseholdLockOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the lock result is discarded.
            If (Not (Me.CheckForHouseholdLockCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent CheckForHouseholdLockCompleted(Me, New CheckForHouseholdLockCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/UnlockHousehold", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function UnlockHousehold(ByVal householdId As String, ByVal benefitsIssued As Boolean) As Boolean
            ' benefitsIssued is sent alongside the household ID. The Boolean reply is read from
            ' element 0, and a Nothing reply becomes False.
            Dim results() As Object = Me.Invoke("UnlockHousehold", New Object() {householdId, benefitsIssued})
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginUnlockHousehold(ByVal householdId As String, ByVal benefitsIssued As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Non-blocking start; EndUnlockHousehold returns the Boolean and rethrows any fault.
            Return Me.BeginInvoke("UnlockHousehold", New Object() {householdId, benefitsIssued}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndUnlockHousehold(ByVal asyncResult As System.IAsyncResult) As Boolean
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The Nothing-to-False conversion applies here too.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub UnlockHouseholdAsync(ByVal householdId As String, ByVal benefitsIssued As Boolean)
            Me.UnlockHouseholdAsync(householdId, benefitsIssued, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub UnlockHouseholdAsync(ByVal householdId As String, ByVal benefitsIssued As Boolean, ByVal userState As Object)
            ' Lazy, one-time creation of the delegate shared by all UnlockHouseholdAsync calls.
            If (Me.UnlockHouseholdOperationCompleted Is Nothing) Then
                Me.UnlockHouseholdOperationCompleted = AddressOf Me.OnUnlockHouseholdOperationCompleted
            End If
            ' householdId and benefitsIssued keep the same positional order as the blocking call.
            Me.InvokeAsync("UnlockHousehold", New Object() {householdId, benefitsIssued}, Me.UnlockHouseholdOperationCompleted, userState)
        End Sub
        
        Private Sub OnUnlockHouseholdOperationCompleted(ByVal arg As Object)
            ' No handler means the unlock outcome never reaches the caller.
            If (Not (Me.UnlockHouseholdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent UnlockHouseholdCompleted(Me, New UnlockHouseholdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetLockedHouseholds", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetLockedHouseholds(ByVal agencyId As Object) As System.Data.DataSet
            ' agencyId is declared As Object, so the XML type it travels as follows the runtime
            ' type of whatever value the caller passes; an Integer and a String would be written
            ' differently.
            Dim results() As Object = Me.Invoke("GetLockedHouseholds", New Object() {agencyId})
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLockedHouseholds(ByVal agencyId As Object, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes the same loosely typed agencyId; finish the call with EndGetLockedHouseholds.
            Return Me.BeginInvoke("GetLockedHouseholds", New Object() {agencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLockedHouseholds(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Returns the DataSet, or Nothing when the service sent none.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLockedHouseholdsAsync(ByVal agencyId As Object)
            Me.GetLockedHouseholdsAsync(agencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLockedHouseholdsAsync(ByVal agencyId As Object, ByVal userState As Object)
            ' One delegate, built on first use, serves all GetLockedHouseholdsAsync calls.
            If (Me.GetLockedHouseholdsOperationCompleted Is Nothing) Then
                Me.GetLockedHouseholdsOperationCompleted = AddressOf Me.OnGetLockedHouseholdsOperationCompleted
            End If
            ' The agencyId value is boxed as given, with no conversion before sending.
            Me.InvokeAsync("GetLockedHouseholds", New Object() {agencyId}, Me.GetLockedHouseholdsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetLockedHouseholdsOperationCompleted(ByVal arg As Object)
            ' Event arguments are built only when a handler is attached.
            If (Not (Me.GetLockedHouseholdsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetLockedHouseholdsCompleted(Me, New GetLockedHouseholdsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPrinterTrayHexValue", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetPrinterTrayHexValue(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer) As String
            ' printerName, stateUsed and trayCombo travel in that order. The reply string is
            ' returned exactly as the service sends it, with no parsing or conversion here.
            Dim results() As Object = Me.Invoke("GetPrinterTrayHexValue", New Object() {printerName, stateUsed, trayCombo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPrinterTrayHexValue(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns at once; EndGetPrinterTrayHexValue yields the string and rethrows any error.
            Return Me.BeginInvoke("GetPrinterTrayHexValue", New Object() {printerName, stateUsed, trayCombo}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetPrinterTrayHexValue(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Element 0 is cast to String, and a Nothing reply stays Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetPrinterTrayHexValueAsync(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer)
            Me.GetPrinterTrayHexValueAsync(printerName, stateUsed, trayCombo, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetPrinterTrayHexValueAsync(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer, ByVal userState As Object)
            ' Same one-time delegate setup as the other Async overloads.
            If (Me.GetPrinterTrayHexValueOperationCompleted Is Nothing) Then
                Me.GetPrinterTrayHexValueOperationCompleted = AddressOf Me.OnGetPrinterTrayHexValueOperationCompleted
            End If
            ' userState comes back in the completed event so a handler can tell which tray request
            ' finished.
            Me.InvokeAsync("GetPrinterTrayHexValue", New Object() {printerName, stateUsed, trayCombo}, Me.GetPrinterTrayHexValueOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetPrinterTrayHexValueOperationCompleted(ByVal arg As Object)
            ' No handler means the returned string is dropped.
            If (Not (Me.GetPrinterTrayHexValueCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetPrinterTrayHexValueCompleted(Me, New GetPrinterTrayHexValueCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetPrinterTrayRAWKIND", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetPrinterTrayRAWKIND(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer) As String
            ' Takes the same three arguments as GetPrinterTrayHexValue but sends them to a
            ' different operation name, returning the reply string unchanged.
            Dim results() As Object = Me.Invoke("GetPrinterTrayRAWKIND", New Object() {printerName, stateUsed, trayCombo})
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetPrinterTrayRAWKIND(ByVal printerName As String, ByVal stateUsed As String, ByVal trayCombo As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts GetPrinterTrayRAWKIND without blocking. The returned IAsyncResult must be
            ' handed to EndInvoke on this same proxy, whose first result element is the reply
            ' string.
            Return Me.BeginInvoke("GetPrinterTrayRAWKIND", New Object() {printerName, stateUsed, trayCombo}, callback, asyncState)
        End Function
        
    End Class
    
End Namespace
