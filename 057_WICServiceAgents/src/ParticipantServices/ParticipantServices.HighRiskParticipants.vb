' Client-side proxy calls that send participant, postpartum infant, referral, enrollment,
' insurance and income-eligibility requests to a SOAP web service through the
' SoapHttpClientProtocol base class. Each remote operation is offered in up to three forms: a
' blocking call through Invoke, a Begin/End pair over BeginInvoke and EndInvoke, and an Async
' overload that hands a completion delegate to InvokeAsync. The completion handlers shown raise
' the matching Completed event only when that event has subscribers. Arguments travel as a
' positional Object array whose order must match the declared parameters, and string results come
' back as element 0 of the returned array. Completion delegates are kept in per-operation fields
' that are created on first use and then reused by every later call on the same instance.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Starts DeletePostpartumInfant without blocking and returns at once. The IAsyncResult
        ''' must be passed to EndDeletePostpartumInfant, which is where a fault from the call
        ''' surfaces. callback runs when the response arrives, and asyncState comes back as
        ''' IAsyncResult.AsyncState.
        ''' </summary>
        Public Function BeginDeletePostpartumInfant(ByVal postPartumInfantXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("DeletePostpartumInfant", New Object() {postPartumInfantXML}, callback, asyncState)
        End Function
        
        Public Sub EndDeletePostpartumInfant(ByVal asyncResult As System.IAsyncResult)
            ' EndInvoke waits until the call finishes and rethrows any failure. The operation has
            ' no return value, so the array it yields is dropped.
            Me.EndInvoke(asyncResult)
        End Sub
        
        ''' <summary>
        ''' Passes Nothing as userState. Use the other overload with a distinct state object when
        ''' the Completed event must be matched to one request, or when that request must be
        ''' cancelled through CancelAsync.
        ''' </summary>
        Public Overloads Sub DeletePostpartumInfantAsync(ByVal postPartumInfantXML As String)
            Me.DeletePostpartumInfantAsync(postPartumInfantXML, Nothing)
        End Sub
        
        Public Overloads Sub DeletePostpartumInfantAsync(ByVal postPartumInfantXML As String, ByVal userState As Object)
            ' The delegate is built on the first Async call and then reused, so all
            ' DeletePostpartumInfantAsync calls on this proxy report through the same private
            ' handler.
            If (Me.DeletePostpartumInfantOperationCompleted Is Nothing) Then
                Me.DeletePostpartumInfantOperationCompleted = AddressOf Me.OnDeletePostpartumInfantOperationCompleted
            End If
            ' InvokeAsync returns immediately and later calls the delegate with an
            ' InvokeCompletedEventArgs. That call is posted through the synchronization context
            ' captured here, so in a UI client the handler runs on the thread that started the
            ' call.
            Me.InvokeAsync("DeletePostpartumInfant", New Object() {postPartumInfantXML}, Me.DeletePostpartumInfantOperationCompleted, userState)
        End Sub
        
        Private Sub OnDeletePostpartumInfantOperationCompleted(ByVal arg As Object)
            ' VB keeps the handlers of DeletePostpartumInfantCompleted in the hidden
            ' DeletePostpartumInfantCompletedEvent field. When no handler is attached that field
            ' is Nothing, and the outcome, including any error, goes unobserved.
            If (Not (Me.DeletePostpartumInfantCompletedEvent) Is Nothing) Then
                ' The Object argument is narrowed to the InvokeCompletedEventArgs that InvokeAsync
                ' supplies, so that Error, Cancelled and UserState can be read.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' AsyncCompletedEventArgs is enough because there is no result to carry. A
                ' subscriber must check Error, since a failed delete still raises this event.
                RaiseEvent DeletePostpartumInfantCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SavePostPartumInfant", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.[Description].SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Sub SavePostPartumInfant(ByVal postPartumInfantXML As String, ByVal postpartumInfantBfStopReasonsXML As String)
            ' Blocks until the service replies. Both strings become child elements of a wrapper
            ' element named after the operation, in declared order, and any markup inside them is
            ' escaped as text rather than embedded as XML. A SOAP fault is thrown as a
            ' SoapException, and the returned array is ignored because nothing comes back.
            Me.Invoke("SavePostPartumInfant", New Object() {postPartumInfantXML, postpartumInfantBfStopReasonsXML})
        End Sub
        
        Public Function BeginSavePostPartumInfant(ByVal postPartumInfantXML As String, ByVal postpartumInfantBfStopReasonsXML As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The array order must match the declared parameters. Swapping the two strings would
            ' send each under the other's element name, with no error raised on this side.
            Return Me.BeginInvoke("SavePostPartumInfant", New Object() {postPartumInfantXML, postpartumInfantBfStopReasonsXML}, callback, asyncState)
        End Function
        
        Public Sub EndSavePostPartumInfant(ByVal asyncResult As System.IAsyncResult)
            ' Rethrows any failure of the save started by BeginSavePostPartumInfant; there is no
            ' result to return.
            Me.EndInvoke(asyncResult)
        End Sub
        
        Public Overloads Sub SavePostPartumInfantAsync(ByVal postPartumInfantXML As String, ByVal postpartumInfantBfStopReasonsXML As String)
            Me.SavePostPartumInfantAsync(postPartumInfantXML, postpartumInfantBfStopReasonsXML, Nothing)
        End Sub
        
        Public Overloads Sub SavePostPartumInfantAsync(ByVal postPartumInfantXML As String, ByVal postpartumInfantBfStopReasonsXML As String, ByVal userState As Object)
            If (Me.SavePostPartumInfantOperationCompleted Is Nothing) Then
                ' Uses the same lazy, once-per-instance delegate setup as the delete operation.
                Me.SavePostPartumInfantOperationCompleted = AddressOf Me.OnSavePostPartumInfantOperationCompleted
            End If
            ' userState is carried with the call and returned unchanged in
            ' SavePostPartumInfantCompleted. That is how a caller tells concurrent saves apart.
            Me.InvokeAsync("SavePostPartumInfant", New Object() {postPartumInfantXML, postpartumInfantBfStopReasonsXML}, Me.SavePostPartumInfantOperationCompleted, userState)
        End Sub
        
        Private Sub OnSavePostPartumInfantOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the outcome of the save, including a failure, is discarded
            ' here.
            If (Not (Me.SavePostPartumInfantCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SavePostPartumInfantCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetIneligibleMembers", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.[Description].SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetIneligibleMembers(ByVal agencyId As String, ByVal clinicIds As String, ByVal fromDate As Date, ByVal toDate As Date) As String
            ' Invoke returns the response's values as an Object array, with the return value first
            ' and then any ByRef values. With one String return and no ByRef parameters, the array
            ' has length 1. fromDate and toDate go out as XML dateTime values exactly as given,
            ' with no check that fromDate precedes toDate.
            Dim results() As Object = Me.Invoke("GetIneligibleMembers", New Object() {agencyId, clinicIds, fromDate, toDate})
            ' CType of a Nothing element yields Nothing instead of throwing, so a response without
            ' a value reaches the caller as Nothing.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetIneligibleMembers(ByVal agencyId As String, ByVal clinicIds As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same argument array as the blocking call. Pair the IAsyncResult with
            ' EndGetIneligibleMembers to obtain the string.
            Return Me.BeginInvoke("GetIneligibleMembers", New Object() {agencyId, clinicIds, fromDate, toDate}, callback, asyncState)
        End Function
        
        Public Function EndGetIneligibleMembers(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call is still running and rethrows any failure. Otherwise it
            ' yields the same array shape as Invoke, so the string again sits at index 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetIneligibleMembersAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal fromDate As Date, ByVal toDate As Date)
            Me.GetIneligibleMembersAsync(agencyId, clinicIds, fromDate, toDate, Nothing)
        End Sub
        
        Public Overloads Sub GetIneligibleMembersAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal userState As Object)
            If (Me.GetIneligibleMembersOperationCompleted Is Nothing) Then
                Me.GetIneligibleMembersOperationCompleted = AddressOf Me.OnGetIneligibleMembersOperationCompleted
            End If
            ' The four values are sent in declared order. userState is returned in
            ' GetIneligibleMembersCompleted and is what matches results to requests when several
            ' are in flight.
            Me.InvokeAsync("GetIneligibleMembers", New Object() {agencyId, clinicIds, fromDate, toDate}, Me.GetIneligibleMembersOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetIneligibleMembersOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetIneligibleMembersCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Unlike the delete and save handlers, this one passes invokeArgs.Results so the
                ' event arguments can expose the returned string. When Error is set the call
                ' failed, and Results should not be relied on.
                RaiseEvent GetIneligibleMembersCompleted(Me, New GetIneligibleMembersCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHighRiskPartcipants", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.[Description].SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetHighRiskPartcipants(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum) As String
            ' rBy is serialized by its enum member name, so the service must define the same
            ' StateOfficeReportEnum members. SelectedMonth and SelectedYear are plain integers
            ' sent without any range check; a month of 13, for instance, reaches the service
            ' unchanged.
            Dim results() As Object = Me.Invoke("GetHighRiskPartcipants", New Object() {agencyId, clinicIds, SelectedMonth, SelectedYear, rBy})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHighRiskPartcipants(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Takes five arguments in the same order as the blocking call.
            ' EndGetHighRiskPartcipants then extracts element 0 as the string.
            Return Me.BeginInvoke("GetHighRiskPartcipants", New Object() {agencyId, clinicIds, SelectedMonth, SelectedYear, rBy}, callback, asyncState)
        End Function
        
        Public Function EndGetHighRiskPartcipants(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' Any fault of the call surfaces here rather than in BeginGetHighRiskPartcipants.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHighRiskPartcipantsAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum)
            Me.GetHighRiskPartcipantsAsync(agencyId, clinicIds, SelectedMonth, SelectedYear, rBy, Nothing)
        End Sub
        
        Public Overloads Sub GetHighRiskPartcipantsAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum, ByVal userState As Object)
            If (Me.GetHighRiskPartcipantsOperationCompleted Is Nothing) Then
                Me.GetHighRiskPartcipantsOperationCompleted = AddressOf Me.OnGetHighRiskPartcipantsOperationCompleted
            End If
            ' The callback delegate set above is shared by every pending
            ' GetHighRiskPartcipantsAsync call; only userState tells their Completed events apart.
            Me.InvokeAsync("GetHighRiskPartcipants", New Object() {agencyId, clinicIds, SelectedMonth, SelectedYear, rBy}, Me.GetHighRiskPartcipantsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHighRiskPartcipantsOperationCompleted(ByVal arg As Object)
            ' If nothing subscribes to GetHighRiskPartcipantsCompleted, the returned string is
            ' dropped.
            If (Not (Me.GetHighRiskPartcipantsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetHighRiskPartcipantsCompleted(Me, New GetHighRiskPartcipantsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetHighRiskPartcipantsSummary", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.[Description].SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetHighRiskPartcipantsSummary(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum) As String
            ' Takes the same five arguments, in the same order, as GetHighRiskPartcipants but
            ' calls a separate operation. The name string must match this method, since Invoke
            ' looks up the message layout by that name.
            Dim results() As Object = Me.Invoke("GetHighRiskPartcipantsSummary", New Object() {agencyId, clinicIds, SelectedMonth, SelectedYear, rBy})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetHighRiskPartcipantsSummary(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetHighRiskPartcipantsSummary", New Object() {agencyId, clinicIds, SelectedMonth, SelectedYear, rBy}, callback, asyncState)
        End Function
        
        Public Function EndGetHighRiskPartcipantsSummary(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetHighRiskPartcipantsSummaryAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum)
            Me.GetHighRiskPartcipantsSummaryAsync(agencyId, clinicIds, SelectedMonth, SelectedYear, rBy, Nothing)
        End Sub
        
        Public Overloads Sub GetHighRiskPartcipantsSummaryAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer, ByVal rBy As StateOfficeReportEnum, ByVal userState As Object)
            If (Me.GetHighRiskPartcipantsSummaryOperationCompleted Is Nothing) Then
                Me.GetHighRiskPartcipantsSummaryOperationCompleted = AddressOf Me.OnGetHighRiskPartcipantsSummaryOperationCompleted
            End If
            ' Mirrors GetHighRiskPartcipantsAsync argument for argument. Its completion arrives
            ' through GetHighRiskPartcipantsSummaryCompleted, not through the detail event.
            Me.InvokeAsync("GetHighRiskPartcipantsSummary", New Object() {agencyId, clinicIds, SelectedMonth, SelectedYear, rBy}, Me.GetHighRiskPartcipantsSummaryOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetHighRiskPartcipantsSummaryOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetHighRiskPartcipantsSummaryCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The typed event arguments receive the raw Results array together with the error,
                ' the cancel flag and the caller state.
                RaiseEvent GetHighRiskPartcipantsSummaryCompleted(Me, New GetHighRiskPartcipantsSummaryCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWicReferrals", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.[Description].SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetWicReferrals(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' startDate and endDate are passed through unchecked as XML dateTime values; only the
            ' service decides how the range bounds are treated.
            Dim results() As Object = Me.Invoke("GetWicReferrals", New Object() {agencyId, clinicIds, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetWicReferrals(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetWicReferrals", New Object() {agencyId, clinicIds, startDate, endDate}, callback, asyncState)
        End Function
        
        Public Function EndGetWicReferrals(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetWicReferralsAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetWicReferralsAsync(agencyId, clinicIds, startDate, endDate, Nothing)
        End Sub
        
        Public Overloads Sub GetWicReferralsAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetWicReferralsOperationCompleted Is Nothing) Then
                Me.GetWicReferralsOperationCompleted = AddressOf Me.OnGetWicReferralsOperationCompleted
            End If
            ' The argument order agencyId, clinicIds, startDate, endDate must match the
            ' declaration, because the framework maps array positions to parameter names.
            Me.InvokeAsync("GetWicReferrals", New Object() {agencyId, clinicIds, startDate, endDate}, Me.GetWicReferralsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWicReferralsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWicReferralsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetWicReferralsCompleted(Me, New GetWicReferralsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetReferringAgencies", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.[Description].SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetReferringAgencies(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date) As String
            ' Has the same argument shape as GetWicReferrals but calls a different operation, so
            ' both calls can be issued with identical filters.
            Dim results() As Object = Me.Invoke("GetReferringAgencies", New Object() {agencyId, clinicIds, startDate, endDate})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetReferringAgencies(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetReferringAgencies", New Object() {agencyId, clinicIds, startDate, endDate}, callback, asyncState)
        End Function
        
        Public Function EndGetReferringAgencies(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetReferringAgenciesAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date)
            Me.GetReferringAgenciesAsync(agencyId, clinicIds, startDate, endDate, Nothing)
        End Sub
        
        Public Overloads Sub GetReferringAgenciesAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal startDate As Date, ByVal endDate As Date, ByVal userState As Object)
            If (Me.GetReferringAgenciesOperationCompleted Is Nothing) Then
                Me.GetReferringAgenciesOperationCompleted = AddressOf Me.OnGetReferringAgenciesOperationCompleted
            End If
            Me.InvokeAsync("GetReferringAgencies", New Object() {agencyId, clinicIds, startDate, endDate}, Me.GetReferringAgenciesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetReferringAgenciesOperationCompleted(ByVal arg As Object)
            ' Without a subscriber, the result returned by the service is dropped.
            If (Not (Me.GetReferringAgenciesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetReferringAgenciesCompleted(Me, New GetReferringAgenciesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetParticipantInsurances", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.[Description].SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetParticipantInsurances(ByVal agencyId As String, ByVal clinicIds As String, ByVal countys As String) As String
            ' countys is a single String, so any multi-county filter must already be packed into
            ' it by the caller. It goes out as the third element, after agencyId and clinicIds.
            Dim results() As Object = Me.Invoke("GetParticipantInsurances", New Object() {agencyId, clinicIds, countys})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetParticipantInsurances(ByVal agencyId As String, ByVal clinicIds As String, ByVal countys As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetParticipantInsurances", New Object() {agencyId, clinicIds, countys}, callback, asyncState)
        End Function
        
        Public Function EndGetParticipantInsurances(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetParticipantInsurancesAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal countys As String)
            Me.GetParticipantInsurancesAsync(agencyId, clinicIds, countys, Nothing)
        End Sub
        
        Public Overloads Sub GetParticipantInsurancesAsync(ByVal agencyId As String, ByVal clinicIds As String, ByVal countys As String, ByVal userState As Object)
            If (Me.GetParticipantInsurancesOperationCompleted Is Nothing) Then
                Me.GetParticipantInsurancesOperationCompleted = AddressOf Me.OnGetParticipantInsurancesOperationCompleted
            End If
            Me.InvokeAsync("GetParticipantInsurances", New Object() {agencyId, clinicIds, countys}, Me.GetParticipantInsurancesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetParticipantInsurancesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetParticipantInsurancesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetParticipantInsurancesCompleted(Me, New GetParticipantInsurancesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEnrollees", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.[Description].SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetEnrollees(ByVal state As String, ByVal countys As String) As String
            ' Unlike the other queries, this one takes no agency or clinic filter, only state and
            ' countys, both as strings.
            Dim results() As Object = Me.Invoke("GetEnrollees", New Object() {state, countys})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetEnrollees(ByVal state As String, ByVal countys As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetEnrollees", New Object() {state, countys}, callback, asyncState)
        End Function
        
        Public Function EndGetEnrollees(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetEnrolleesAsync(ByVal state As String, ByVal countys As String)
            Me.GetEnrolleesAsync(state, countys, Nothing)
        End Sub
        
        Public Overloads Sub GetEnrolleesAsync(ByVal state As String, ByVal countys As String, ByVal userState As Object)
            If (Me.GetEnrolleesOperationCompleted Is Nothing) Then
                Me.GetEnrolleesOperationCompleted = AddressOf Me.OnGetEnrolleesOperationCompleted
            End If
            ' The state argument here is part of the request and is distinct from userState.
            ' userState only travels locally and comes back in GetEnrolleesCompleted.
            Me.InvokeAsync("GetEnrollees", New Object() {state, countys}, Me.GetEnrolleesOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetEnrolleesOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEnrolleesCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEnrolleesCompleted(Me, New GetEnrolleesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetIncomeEligibilityAmounts", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.[Description].SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetIncomeEligibilityAmounts(ByVal fiscalyear As String) As String
            ' fiscalyear is sent as a String, not an Integer, so its text is passed as given
            ' without any numeric check on this side.
            Dim results() As Object = Me.Invoke("GetIncomeEligibilityAmounts", New Object() {fiscalyear})
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetIncomeEligibilityAmounts(ByVal fiscalyear As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetIncomeEligibilityAmounts", New Object() {fiscalyear}, callback, asyncState)
        End Function
        
        Public Function EndGetIncomeEligibilityAmounts(ByVal asyncResult As System.IAsyncResult) As String
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' As with the other End methods, a failure of the call is thrown here, and element 0
            ' holds the string result.
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetIncomeEligibilityAmountsAsync(ByVal fiscalyear As String)
            Me.GetIncomeEligibilityAmountsAsync(fiscalyear, Nothing)
        End Sub
        
        Public Overloads Sub GetIncomeEligibilityAmountsAsync(ByVal fiscalyear As String, ByVal userState As Object)
            If (Me.GetIncomeEligibilityAmountsOperationCompleted Is Nothing) Then
                Me.GetIncomeEligibilityAmountsOperationCompleted = AddressOf Me.OnGetIncomeEligibilityAmountsOperationCompleted
            End If
            ' fiscalyear is the only request argument. userState returns with the completion
            ' callback and is never sent to the service.
            Me.InvokeAsync("GetIncomeEligibilityAmounts", New Object() {fiscalyear}, Me.GetIncomeEligibilityAmountsOperationCompleted, userState)
        End Sub
        
    End Class
    
End Namespace
