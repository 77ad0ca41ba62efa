' A SOAP web service client that sends food instrument disposition lookups, rejection and
' item-detail lookups, food item reads and saves, and a twelve-month formula report, then returns
' the server's replies. For every request, SoapHttpClientProtocol finds the operation by its name
' string and reads the SoapDocumentMethod attribute on the method with that name. It serializes
' the argument array in parameter order and hands back the reply as an object array whose first
' element is the return value. Most operations offer three call styles: a blocking Invoke, a
' Begin/End pair joined by an IAsyncResult, and an Async method that raises a Completed event. The
' Async style depends on per-operation delegate fields and events declared in the rest of this
' partial class, and a handler must be attached before the call finishes or its result is lost.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace FoodInstrumentServices
    
    Partial Public Class FoodInstrumentService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Queues the request and returns at once. The outcome comes back only through the
        ''' GetStaffMemberIDOnFoodInstrumentCompleted event, and SerialNo is the single value in the
        ''' request array.
        ''' </summary>
        Public Overloads Sub GetStaffMemberIDOnFoodInstrumentAsync(ByVal SerialNo As String, ByVal userState As Object)
            ' The delegate is created on the first async call and reused for every later one, so
            ' each call does not allocate a new callback.
            If (Me.GetStaffMemberIDOnFoodInstrumentOperationCompleted Is Nothing) Then
                Me.GetStaffMemberIDOnFoodInstrumentOperationCompleted = AddressOf Me.OnGetStaffMemberIDOnFoodInstrumentOperationCompleted
            End If
            ' Invoke, BeginInvoke and InvokeAsync find the method to serialize by this name
            ' string, using the attributes and parameters of the method with that name in this
            ' class. Renaming that method without updating every string that names it breaks the
            ' sync, Begin and Async paths together.
            Me.InvokeAsync("GetStaffMemberIDOnFoodInstrument", New Object() {SerialNo}, Me.GetStaffMemberIDOnFoodInstrumentOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetStaffMemberIDOnFoodInstrumentOperationCompleted(ByVal arg As Object)
            ' The test reads the event's backing field, so event args are built only when a
            ' handler is attached. With no subscriber, the result is dropped, including any SOAP
            ' fault or transport error recorded in invokeArgs.Error.
            If (Not (Me.GetStaffMemberIDOnFoodInstrumentCompletedEvent) Is Nothing) Then
                ' InvokeAsync passes an InvokeCompletedEventArgs to its callback. Results, Error,
                ' Cancelled and UserState are copied into the typed args so that the handler can
                ' tell a fault or a cancellation from a normal reply.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetStaffMemberIDOnFoodInstrumentCompleted(Me, New GetStaffMemberIDOnFoodInstrumentCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI and request/response namespaces must match the service contract character
        ''' for character, or the server cannot dispatch the call. Wrapped style puts every
        ''' parameter inside an element named after the operation. Each parameter's own name becomes
        ''' its XML element name, so renaming a parameter changes the message on the wire.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentDisposition", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Function GetFoodInstrumentDisposition(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date, ByVal paidDateWindowInDays As Integer) As String
            ' Invoke blocks the calling thread until the reply arrives. It throws a SoapException
            ' for a server fault and a WebException for transport failures. results(0) is the
            ' operation's return value.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentDisposition", New Object() {searchBy, searchValue, participationDate, paidDate, paidDateWindowInDays})
            ' If the reply carries no return element, results(0) is Nothing and the cast yields
            ' Nothing rather than throwing, so callers must handle a Nothing string.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Begin/End pair: pass the IAsyncResult from this call to EndGetFoodInstrumentDisposition.
        ''' That call waits if the request is still running, and it rethrows any fault from the
        ''' request.
        ''' </summary>
        Public Function BeginGetFoodInstrumentDisposition(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date, ByVal paidDateWindowInDays As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Returns as soon as the request has started. The callback, if one is given, runs when
            ' the reply or a failure arrives, and asyncState comes back as the AsyncState of the
            ' returned IAsyncResult without being sent to the server.
            Return Me.BeginInvoke("GetFoodInstrumentDisposition", New Object() {searchBy, searchValue, participationDate, paidDate, paidDateWindowInDays}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' EndInvoke may be called only once per IAsyncResult, and only with a result produced by
        ''' BeginInvoke on this instance.
        ''' </summary>
        Public Function EndGetFoodInstrumentDisposition(ByVal asyncResult As System.IAsyncResult) As String
            ' Any fault or transport error recorded while the request ran is thrown here, not by
            ' the Begin call, so error handling must wrap this call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The array holds one element because the operation has no ByRef parameters. A reply
            ' without a return element gives Nothing, as in the blocking call.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Shorthand for the overload below with userState set to Nothing.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentDispositionAsync(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date, ByVal paidDateWindowInDays As Integer)
            ' Passing Nothing as userState means the call is not tracked by key. Several such
            ' calls may be in flight at once, and none of them can be cancelled individually.
            Me.GetFoodInstrumentDispositionAsync(searchBy, searchValue, participationDate, paidDate, paidDateWindowInDays, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodInstrumentDispositionAsync(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date, ByVal paidDateWindowInDays As Integer, ByVal userState As Object)
            If (Me.GetFoodInstrumentDispositionOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentDispositionOperationCompleted = AddressOf Me.OnGetFoodInstrumentDispositionOperationCompleted
            End If
            ' The completion callback runs on the synchronization context captured when this call
            ' starts. From a Windows Forms UI thread, that means the handler can touch controls
            ' directly. A non-Nothing userState keys the pending call, so starting a second call
            ' with the same object while the first is still pending throws ArgumentException. The
            ' same key is what CancelAsync takes.
            Me.InvokeAsync("GetFoodInstrumentDisposition", New Object() {searchBy, searchValue, participationDate, paidDate, paidDateWindowInDays}, Me.GetFoodInstrumentDispositionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs once per InvokeAsync call, whether the request succeeded, faulted or was cancelled
        ''' through CancelAsync with its userState.
        ''' </summary>
        Private Sub OnGetFoodInstrumentDispositionOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetFoodInstrumentDispositionCompletedEvent) Is Nothing) Then
                ' InvokeAsync always hands this callback an InvokeCompletedEventArgs, so the cast
                ' holds as long as this method is reached only through that delegate field.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results is passed through whole. On a fault or a cancellation it carries no
                ' usable reply, so a handler should check Error and Cancelled before it reads the
                ' disposition string.
                RaiseEvent GetFoodInstrumentDispositionCompleted(Me, New GetFoodInstrumentDispositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action URI is split only to wrap the line. The two literals join with no space, so
        ''' any edit must keep it one continuous value.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetAverageParticipantsPerForm"& _ 
            "ulaType", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Function GetAverageParticipantsPerFormulaType(ByVal FirstMonth As Integer, ByVal FirstYear As Integer, ByVal SecondMonth As Integer, ByVal SecondYear As Integer, ByVal ThirdMonth As Integer, ByVal ThirdYear As Integer, ByVal FourthMonth As Integer, ByVal FourthYear As Integer, ByVal FifthMonth As Integer, ByVal FifthYear As Integer, ByVal SixthMonth As Integer, ByVal SixYear As Integer, ByVal SeventhMonth As Integer, ByVal SeventhYear As Integer, ByVal EighthMonth As Integer, ByVal EightthYear As Integer, ByVal NinethMonth As Integer, ByVal NinethYear As Integer, ByVal TenthMonth As Integer, ByVal TenthYear As Integer, ByVal EleventhMonth As Integer, ByVal EleventhYear As Integer, ByVal TwelvenMonth As Integer, ByVal TwelvenYear As Integer, ByVal StartDate As Date, ByVal EndDateofMonth As Date, ByVal numberOfMonths As Integer, ByVal rBy As StateOfficeReportEnum, ByVal mClinicID As String, ByVal mAgencyID As String) As System.Data.DataSet
            ' The array order must match this method's parameter list. That means twelve
            ' month/year pairs, then StartDate, EndDateofMonth, numberOfMonths, rBy and the two
            ' IDs, 30 values in all. A swapped pair still serializes without error, but it sends
            ' the wrong period. XmlSerializer writes rBy as its enum member name, so renaming a
            ' StateOfficeReportEnum member changes the value the service receives.
            Dim results() As Object = Me.Invoke("GetAverageParticipantsPerFormulaType", New Object() {FirstMonth, FirstYear, SecondMonth, SecondYear, ThirdMonth, ThirdYear, FourthMonth, FourthYear, FifthMonth, FifthYear, SixthMonth, SixYear, SeventhMonth, SeventhYear, EighthMonth, EightthYear, NinethMonth, NinethYear, TenthMonth, TenthYear, EleventhMonth, EleventhYear, TwelvenMonth, TwelvenYear, StartDate, EndDateofMonth, numberOfMonths, rBy, mClinicID, mAgencyID})
            ' The DataSet is rebuilt from the schema and rows in the reply. If the reply has no
            ' result element, this returns Nothing instead of an empty DataSet.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' Takes the same 30 values in the same order as the blocking call, plus callback and
        ''' asyncState, which stay on the client.
        ''' </summary>
        Public Function BeginGetAverageParticipantsPerFormulaType(ByVal FirstMonth As Integer, ByVal FirstYear As Integer, ByVal SecondMonth As Integer, ByVal SecondYear As Integer, ByVal ThirdMonth As Integer, ByVal ThirdYear As Integer, ByVal FourthMonth As Integer, ByVal FourthYear As Integer, ByVal FifthMonth As Integer, ByVal FifthYear As Integer, ByVal SixthMonth As Integer, ByVal SixYear As Integer, ByVal SeventhMonth As Integer, ByVal SeventhYear As Integer, ByVal EighthMonth As Integer, ByVal EightthYear As Integer, ByVal NinethMonth As Integer, ByVal NinethYear As Integer, ByVal TenthMonth As Integer, ByVal TenthYear As Integer, ByVal EleventhMonth As Integer, ByVal EleventhYear As Integer, ByVal TwelvenMonth As Integer, ByVal TwelvenYear As Integer, ByVal StartDate As Date, ByVal EndDateofMonth As Date, ByVal numberOfMonths As Integer, ByVal rBy As StateOfficeReportEnum, ByVal mClinicID As String, ByVal mAgencyID As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' This array literal is a separate copy of the one in the blocking method. A change to
            ' the parameter order has to be repeated in all three literals for this operation, or
            ' the call styles send different periods.
            Return Me.BeginInvoke("GetAverageParticipantsPerFormulaType", New Object() {FirstMonth, FirstYear, SecondMonth, SecondYear, ThirdMonth, ThirdYear, FourthMonth, FourthYear, FifthMonth, FifthYear, SixthMonth, SixYear, SeventhMonth, SeventhYear, EighthMonth, EightthYear, NinethMonth, NinethYear, TenthMonth, TenthYear, EleventhMonth, EleventhYear, TwelvenMonth, TwelvenYear, StartDate, EndDateofMonth, numberOfMonths, rBy, mClinicID, mAgencyID}, callback, asyncState)
        End Function
        
        ''' <summary>
        ''' Pairs only with an IAsyncResult from BeginGetAverageParticipantsPerFormulaType. A result
        ''' from another operation's Begin call would be matched against this operation's reply
        ''' shape.
        ''' </summary>
        Public Function EndGetAverageParticipantsPerFormulaType(ByVal asyncResult As System.IAsyncResult) As System.Data.DataSet
            Dim results() As Object = Me.EndInvoke(asyncResult)
            ' The cast yields Nothing when the reply has no DataSet element, so callers must test
            ' for Nothing before they read tables.
            Return CType(results(0),System.Data.DataSet)
        End Function
        
        ''' <summary>
        ''' With userState Nothing, several report requests can run together untracked, and none of
        ''' them can be singled out for CancelAsync.
        ''' </summary>
        Public Overloads Sub GetAverageParticipantsPerFormulaTypeAsync(ByVal FirstMonth As Integer, ByVal FirstYear As Integer, ByVal SecondMonth As Integer, ByVal SecondYear As Integer, ByVal ThirdMonth As Integer, ByVal ThirdYear As Integer, ByVal FourthMonth As Integer, ByVal FourthYear As Integer, ByVal FifthMonth As Integer, ByVal FifthYear As Integer, ByVal SixthMonth As Integer, ByVal SixYear As Integer, ByVal SeventhMonth As Integer, ByVal SeventhYear As Integer, ByVal EighthMonth As Integer, ByVal EightthYear As Integer, ByVal NinethMonth As Integer, ByVal NinethYear As Integer, ByVal TenthMonth As Integer, ByVal TenthYear As Integer, ByVal EleventhMonth As Integer, ByVal EleventhYear As Integer, ByVal TwelvenMonth As Integer, ByVal TwelvenYear As Integer, ByVal StartDate As Date, ByVal EndDateofMonth As Date, ByVal numberOfMonths As Integer, ByVal rBy As StateOfficeReportEnum, ByVal mClinicID As String, ByVal mAgencyID As String)
            Me.GetAverageParticipantsPerFormulaTypeAsync(FirstMonth, FirstYear, SecondMonth, SecondYear, ThirdMonth, ThirdYear, FourthMonth, FourthYear, FifthMonth, FifthYear, SixthMonth, SixYear, SeventhMonth, SeventhYear, EighthMonth, EightthYear, NinethMonth, NinethYear, TenthMonth, TenthYear, EleventhMonth, EleventhYear, TwelvenMonth, TwelvenYear, StartDate, EndDateofMonth, numberOfMonths, rBy, mClinicID, mAgencyID, Nothing)
        End Sub
        
        Public Overloads Sub GetAverageParticipantsPerFormulaTypeAsync(ByVal FirstMonth As Integer, ByVal FirstYear As Integer, ByVal SecondMonth As Integer, ByVal SecondYear As Integer, ByVal ThirdMonth As Integer, ByVal ThirdYear As Integer, ByVal FourthMonth As Integer, ByVal FourthYear As Integer, ByVal FifthMonth As Integer, ByVal FifthYear As Integer, ByVal SixthMonth As Integer, ByVal SixYear As Integer, ByVal SeventhMonth As Integer, ByVal SeventhYear As Integer, ByVal EighthMonth As Integer, ByVal EightthYear As Integer, ByVal NinethMonth As Integer, ByVal NinethYear As Integer, ByVal TenthMonth As Integer, ByVal TenthYear As Integer, ByVal EleventhMonth As Integer, ByVal EleventhYear As Integer, ByVal TwelvenMonth As Integer, ByVal TwelvenYear As Integer, ByVal StartDate As Date, ByVal EndDateofMonth As Date, ByVal numberOfMonths As Integer, ByVal rBy As StateOfficeReportEnum, ByVal mClinicID As String, ByVal mAgencyID As String, ByVal userState As Object)
            ' The field is shared by every Async call on this instance, so concurrent report
            ' requests all complete through the same handler and are told apart only by UserState.
            If (Me.GetAverageParticipantsPerFormulaTypeOperationCompleted Is Nothing) Then
                Me.GetAverageParticipantsPerFormulaTypeOperationCompleted = AddressOf Me.OnGetAverageParticipantsPerFormulaTypeOperationCompleted
            End If
            ' The 30-value array here must keep the same order as in the blocking and Begin
            ' methods. For example, moving rBy ahead of numberOfMonths would send the enum where
            ' the server expects the month count.
            Me.InvokeAsync("GetAverageParticipantsPerFormulaType", New Object() {FirstMonth, FirstYear, SecondMonth, SecondYear, ThirdMonth, ThirdYear, FourthMonth, FourthYear, FifthMonth, FifthYear, SixthMonth, SixYear, SeventhMonth, SeventhYear, EighthMonth, EightthYear, NinethMonth, NinethYear, TenthMonth, TenthYear, EleventhMonth, EleventhYear, TwelvenMonth, TwelvenYear, StartDate, EndDateofMonth, numberOfMonths, rBy, mClinicID, mAgencyID}, Me.GetAverageParticipantsPerFormulaTypeOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The test reads the event's backing field: with no subscriber, the DataSet and any error
        ''' are discarded.
        ''' </summary>
        Private Sub OnGetAverageParticipantsPerFormulaTypeOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAverageParticipantsPerFormulaTypeCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The DataSet travels inside Results. Handlers should check Error and Cancelled
                ' before they treat it as a finished report.
                RaiseEvent GetAverageParticipantsPerFormulaTypeCompleted(Me, New GetAverageParticipantsPerFormulaTypeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The EBT variant sends searchBy, searchValue, participationDate and paidDate as the plain
        ''' disposition lookup does, but with no paidDateWindowInDays. searchBy goes on the wire as
        ''' its enum member name.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentEBTDispositi"& _ 
            "on", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Function GetFoodInstrumentEBTDisposition(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date) As String
            ' paidDate is a Date and cannot be Nothing, so a date is always sent, even when the
            ' caller has none. participationDate is a String, so the server receives whatever text
            ' format the caller built.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentEBTDisposition", New Object() {searchBy, searchValue, participationDate, paidDate})
            ' This is Nothing when the reply has no return element.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' callback and asyncState are not serialized. Only the four search values go into the
        ''' request.
        ''' </summary>
        Public Function BeginGetFoodInstrumentEBTDisposition(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentEBTDisposition", New Object() {searchBy, searchValue, participationDate, paidDate}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodInstrumentEBTDisposition(ByVal asyncResult As System.IAsyncResult) As String
            ' A fault from the EBT request surfaces here as a SoapException, or as a WebException
            ' for a transport failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' Forwards with userState Nothing, so this call cannot be cancelled on its own.
        ''' </summary>
        Public Overloads Sub GetFoodInstrumentEBTDispositionAsync(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date)
            Me.GetFoodInstrumentEBTDispositionAsync(searchBy, searchValue, participationDate, paidDate, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodInstrumentEBTDispositionAsync(ByVal searchBy As FIDispositionSearchByTypeEnum, ByVal searchValue As String, ByVal participationDate As String, ByVal paidDate As Date, ByVal userState As Object)
            ' The delegate is cached per operation, separately from the plain disposition lookup,
            ' so the two lookups raise different Completed events.
            If (Me.GetFoodInstrumentEBTDispositionOperationCompleted Is Nothing) Then
                Me.GetFoodInstrumentEBTDispositionOperationCompleted = AddressOf Me.OnGetFoodInstrumentEBTDispositionOperationCompleted
            End If
            ' A non-Nothing userState that is still pending from an earlier call with the same
            ' object makes InvokeAsync throw ArgumentException before anything is sent.
            Me.InvokeAsync("GetFoodInstrumentEBTDisposition", New Object() {searchBy, searchValue, participationDate, paidDate}, Me.GetFoodInstrumentEBTDispositionOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentEBTDispositionOperationCompleted(ByVal arg As Object)
            ' With no handler attached to GetFoodInstrumentEBTDispositionCompleted, the reply and
            ' any error are dropped without notice.
            If (Not (Me.GetFoodInstrumentEBTDispositionCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState is handed back unchanged, so a caller running several EBT lookups can
                ' match each reply to its request.
                RaiseEvent GetFoodInstrumentEBTDispositionCompleted(Me, New GetFoodInstrumentEBTDispositionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split only to wrap the line. The two pieces join with no space into
        ''' one continuous URI.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodInstrumentRejectionInf"& _ 
            "o", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Function GetFoodInstrumentRejectionInfo(ByVal checkNumber As String) As String
            ' checkNumber is a String, so leading zeros and any separators reach the server
            ' exactly as the caller typed them.
            Dim results() As Object = Me.Invoke("GetFoodInstrumentRejectionInfo", New Object() {checkNumber})
            ' This is Nothing when the reply carries no return element.
            Return CType(results(0),String)
        End Function
        
        ''' <summary>
        ''' asyncState comes back on the IAsyncResult and is not sent. Only checkNumber goes into
        ''' the request.
        ''' </summary>
        Public Function BeginGetFoodInstrumentRejectionInfo(ByVal checkNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            Return Me.BeginInvoke("GetFoodInstrumentRejectionInfo", New Object() {checkNumber}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodInstrumentRejectionInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' This call waits if the request is still running and rethrows any error it recorded.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodInstrumentRejectionInfoAsync(ByVal checkNumber As String)
            ' Passes Nothing as userState, so this request is untracked and cannot be cancelled on
            ' its own.
            Me.GetFoodInstrumentRejectionInfoAsync(checkNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodInstrumentRejectionInfoAsync(ByVal checkNumber As String, ByVal userState As Object)
            If (Me.GetFoodInstrumentRejectionInfoOperationCompleted Is Nothing) Then
                ' The cached delegate lets every later rejection lookup on this instance reuse the
                ' same callback.
                Me.GetFoodInstrumentRejectionInfoOperationCompleted = AddressOf Me.OnGetFoodInstrumentRejectionInfoOperationCompleted
            End If
            ' The result returns only through GetFoodInstrumentRejectionInfoCompleted. Nothing is
            ' returned from this Sub.
            Me.InvokeAsync("GetFoodInstrumentRejectionInfo", New Object() {checkNumber}, Me.GetFoodInstrumentRejectionInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodInstrumentRejectionInfoOperationCompleted(ByVal arg As Object)
            ' The check reads the event's backing field. With no subscriber, the reply is ignored.
            If (Not (Me.GetFoodInstrumentRejectionInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are copied so that a handler can tell a failed lookup from
                ' an empty reply string.
                RaiseEvent GetFoodInstrumentRejectionInfoCompleted(Me, New GetFoodInstrumentRejectionInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' Takes the same single check number as GetFoodInstrumentRejectionInfo, but names a
        ''' different action URI. Swapping the two URIs would send each request to the other server
        ''' operation.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItemDetailListItems", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Function GetFoodItemDetailListItems(ByVal checkNumber As String) As String
            ' The name string must match this method's name exactly, or Invoke cannot find the
            ' attribute that gives the action URI.
            Dim results() As Object = Me.Invoke("GetFoodItemDetailListItems", New Object() {checkNumber})
            ' This is Nothing when the reply carries no return element.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodItemDetailListItems(ByVal checkNumber As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' callback and asyncState stay on the client. The request carries only checkNumber.
            Return Me.BeginInvoke("GetFoodItemDetailListItems", New Object() {checkNumber}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodItemDetailListItems(ByVal asyncResult As System.IAsyncResult) As String
            ' Pass only an IAsyncResult returned by BeginGetFoodItemDetailListItems on this same
            ' instance.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodItemDetailListItemsAsync(ByVal checkNumber As String)
            ' Uses userState Nothing, so this call is untracked.
            Me.GetFoodItemDetailListItemsAsync(checkNumber, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodItemDetailListItemsAsync(ByVal checkNumber As String, ByVal userState As Object)
            If (Me.GetFoodItemDetailListItemsOperationCompleted Is Nothing) Then
                Me.GetFoodItemDetailListItemsOperationCompleted = AddressOf Me.OnGetFoodItemDetailListItemsOperationCompleted
            End If
            ' The completion callback runs on the context captured here, so a UI caller's handler
            ' can update controls directly.
            Me.InvokeAsync("GetFoodItemDetailListItems", New Object() {checkNumber}, Me.GetFoodItemDetailListItemsOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodItemDetailListItemsOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the item detail reply is dropped, including any fault.
            If (Not (Me.GetFoodItemDetailListItemsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetFoodItemDetailListItemsCompleted(Me, New GetFoodItemDetailListItemsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' foodItemId is an Integer, so it is always sent. Zero or a negative value goes to the
        ''' server as given, with no check on this side.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetFoodItemInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Function GetFoodItemInfo(ByVal foodItemId As Integer) As String
            ' Blocks until the reply arrives. A server fault is thrown as SoapException.
            Dim results() As Object = Me.Invoke("GetFoodItemInfo", New Object() {foodItemId})
            ' This is Nothing when the reply has no return element.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginGetFoodItemInfo(ByVal foodItemId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The single foodItemId value is boxed into the request array. callback and asyncState
            ' are not sent.
            Return Me.BeginInvoke("GetFoodItemInfo", New Object() {foodItemId}, callback, asyncState)
        End Function
        
        Public Function EndGetFoodItemInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' Any error from the request is thrown here rather than at Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub GetFoodItemInfoAsync(ByVal foodItemId As Integer)
            ' Uses userState Nothing, so several untracked GetFoodItemInfo calls can run together.
            Me.GetFoodItemInfoAsync(foodItemId, Nothing)
        End Sub
        
        Public Overloads Sub GetFoodItemInfoAsync(ByVal foodItemId As Integer, ByVal userState As Object)
            If (Me.GetFoodItemInfoOperationCompleted Is Nothing) Then
                Me.GetFoodItemInfoOperationCompleted = AddressOf Me.OnGetFoodItemInfoOperationCompleted
            End If
            ' The outcome arrives only through GetFoodItemInfoCompleted. This Sub returns before
            ' the request finishes.
            Me.InvokeAsync("GetFoodItemInfo", New Object() {foodItemId}, Me.GetFoodItemInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetFoodItemInfoOperationCompleted(ByVal arg As Object)
            ' With no subscriber, the reply and any fault are dropped.
            If (Not (Me.GetFoodItemInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' UserState comes back unchanged so that a handler can match the reply to the
                ' foodItemId it asked for.
                RaiseEvent GetFoodItemInfoCompleted(Me, New GetFoodItemInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' foodItemInfoXml is sent as element text. XmlSerializer escapes its markup characters, so
        ''' the server receives one string, not nested elements.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/SaveFoodItemInfo", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Function SaveFoodItemInfo(ByVal foodItemInfoXml As String) As String
            ' This call changes server data. A transport failure after the request has left does
            ' not show whether the save was applied, so a retry may repeat it.
            Dim results() As Object = Me.Invoke("SaveFoodItemInfo", New Object() {foodItemInfoXml})
            ' The returned string is the server's reply to the save. It is Nothing when the reply
            ' has no return element.
            Return CType(results(0),String)
        End Function
        
        Public Function BeginSaveFoodItemInfo(ByVal foodItemInfoXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Only foodItemInfoXml is sent. callback and asyncState stay on the client.
            Return Me.BeginInvoke("SaveFoodItemInfo", New Object() {foodItemInfoXml}, callback, asyncState)
        End Function
        
        Public Function EndSaveFoodItemInfo(ByVal asyncResult As System.IAsyncResult) As String
            ' A failed save is thrown here as a SoapException or a WebException, not by the Begin
            ' call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        Public Overloads Sub SaveFoodItemInfoAsync(ByVal foodItemInfoXml As String)
            ' Uses userState Nothing, so two saves started this way cannot be cancelled
            ' individually.
            Me.SaveFoodItemInfoAsync(foodItemInfoXml, Nothing)
        End Sub
        
        Public Overloads Sub SaveFoodItemInfoAsync(ByVal foodItemInfoXml As String, ByVal userState As Object)
            If (Me.SaveFoodItemInfoOperationCompleted Is Nothing) Then
                Me.SaveFoodItemInfoOperationCompleted = AddressOf Me.OnSaveFoodItemInfoOperationCompleted
            End If
            ' With a non-Nothing userState, starting a second save with the same object while the
            ' first is pending throws ArgumentException, and nothing is sent.
            Me.InvokeAsync("SaveFoodItemInfo", New Object() {foodItemInfoXml}, Me.SaveFoodItemInfoOperationCompleted, userState)
        End Sub
        
        Private Sub OnSaveFoodItemInfoOperationCompleted(ByVal arg As Object)
            ' With no subscriber, a failed save goes unreported, because the error exists only in
            ' the args that are never built.
            If (Not (Me.SaveFoodItemInfoCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Error and Cancelled are copied so that a handler can tell a rejected or
                ' cancelled save from a successful one.
                RaiseEvent SaveFoodItemInfoCompleted(Me, New SaveFoodItemInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        ''' <summary>
        ''' The action string is split only to wrap the line. The two pieces form one URI, which
        ''' must match the server's operation character for character.
        ''' </summary>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/Wic.Services/FoodInstrumentService/GetListOfPaidItemsWithoutIssua"& _ 
            "nce", RequestNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", ResponseNamespace:="http://tempuri.org/Wic.Services/FoodInstrumentService", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtension()>  _
        Function GetListOfPaidItemsWithoutIssuance(ByVal SelectedMonth As Integer, ByVal SelectedYear As Integer) As String
            ' SelectedMonth and SelectedYear go as two separate integers with no range check, so a
            ' month of 0 or 13 reaches the server unchanged.
            Dim results() As Object = Me.Invoke("GetListOfPaidItemsWithoutIssuance", New Object() {SelectedMonth, SelectedYear})
            ' This is Nothing when the reply carries no return element, so callers must test for
            ' Nothing before they parse the list.
            Return CType(results(0),String)
        End Function
        
    End Class
    
End Namespace
