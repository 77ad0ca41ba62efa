' A client-side SOAP proxy that sends each call to a remote web service through the inherited
' SoapHttpClientProtocol and unpacks the reply into typed values. Most operations offer three
' calling styles: a blocking call that returns the result, a Begin/End pair that must be used in
' that order with the same IAsyncResult, and an event-based Async call. The event-based path keeps
' one completion delegate per operation in a field of the class. That delegate turns the library's
' InvokeCompletedEventArgs into an operation-specific completed event. Every reply arrives as an
' object array whose slot 0 holds the return value and whose later slots hold ByRef parameters in
' declaration order.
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
        Public Overloads Sub SaveEBTBenefitMessageAsync(ByVal actionCode As String, ByVal recipientNumber As String, ByVal startDate As String, ByVal expireDate As String, ByVal issuanceNumber As String, ByVal usrClinicId As String, ByVal numberOfRxItems As String, ByVal dsScriptItemsXML As String, ByVal computerName As String, ByVal agencyId As String, ByVal RecipClinicID As String)
            ' Passing Nothing as userState means the completed event reports a UserState of
            ' Nothing, so concurrent calls made through this overload cannot be told apart in the
            ' handler.
            Me.SaveEBTBenefitMessageAsync(actionCode, recipientNumber, startDate, expireDate, issuanceNumber, usrClinicId, numberOfRxItems, dsScriptItemsXML, computerName, agencyId, RecipClinicID, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveEBTBenefitMessageAsync(ByVal actionCode As String, ByVal recipientNumber As String, ByVal startDate As String, ByVal expireDate As String, ByVal issuanceNumber As String, ByVal usrClinicId As String, ByVal numberOfRxItems As String, ByVal dsScriptItemsXML As String, ByVal computerName As String, ByVal agencyId As String, ByVal RecipClinicID As String, ByVal userState As Object)
            ' The completion delegate is built on the first call and kept in the field, so every
            ' later call for this operation reuses the same callback instead of creating a new
            ' one.
            If (Me.SaveEBTBenefitMessageOperationCompleted Is Nothing) Then
                Me.SaveEBTBenefitMessageOperationCompleted = AddressOf Me.OnSaveEBTBenefitMessageOperationCompleted
            End If
            ' InvokeAsync sends the eleven strings in this order as the request parameters, so the
            ' order must match the method's parameter list. The reply reaches the cached delegate
            ' later instead of being returned here, and failures arrive in the event args instead
            ' of being thrown.
            Me.InvokeAsync("SaveEBTBenefitMessage", New Object() {actionCode, recipientNumber, startDate, expireDate, issuanceNumber, usrClinicId, numberOfRxItems, dsScriptItemsXML, computerName, agencyId, RecipClinicID}, Me.SaveEBTBenefitMessageOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the asynchronous call finishes; arg is the InvokeCompletedEventArgs object
        ''' that InvokeAsync hands to its callback.
        ''' </summary>
        Private Sub OnSaveEBTBenefitMessageOperationCompleted(ByVal arg As Object)
            ' SaveEBTBenefitMessageCompletedEvent is the hidden delegate field VB creates for the
            ' SaveEBTBenefitMessageCompleted event. When no handler is attached, the reply,
            ' including any error, is dropped without notice.
            If (Not (Me.SaveEBTBenefitMessageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are copied unchanged into the
                ' operation-specific args, so a handler should check Error and Cancelled before it
                ' reads any result.
                RaiseEvent SaveEBTBenefitMessageCompleted(Me, New SaveEBTBenefitMessageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/ResolveEBTPending", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function ResolveEBTPending(ByVal householdID As String, ByVal clinicId As String, ByVal agencyId As String) As String
            ' Invoke blocks until the reply arrives, and a SOAP fault or transport failure is
            ' thrown as an exception here rather than returned as a value.
            Dim results() As Object = Me.Invoke("ResolveEBTPending", New Object() {householdID, clinicId, agencyId})
            ' In the wrapped literal style the return value is always in slot 0. If the reply
            ' carries no value, CType of Nothing to String gives Nothing rather than failing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginResolveEBTPending(ByVal householdID As String, ByVal clinicId As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Starts the same request without blocking. The returned IAsyncResult must later be
            ' passed to EndResolveEBTPending to collect the reply or the error.
            Return Me.BeginInvoke("ResolveEBTPending", New Object() {householdID, clinicId, agencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolveEBTPending(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits if the call has not finished yet, and it rethrows any failure the
            ' request hit, so errors from the Begin call surface here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolveEBTPendingAsync(ByVal householdID As String, ByVal clinicId As String, ByVal agencyId As String)
            ' Forwards with no user state; the completed handler then gets Nothing as UserState.
            Me.ResolveEBTPendingAsync(householdID, clinicId, agencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolveEBTPendingAsync(ByVal householdID As String, ByVal clinicId As String, ByVal agencyId As String, ByVal userState As Object)
            ' This uses the same lazy caching as the other Async operations, and the field stays
            ' set for the life of this proxy instance.
            If (Me.ResolveEBTPendingOperationCompleted Is Nothing) Then
                Me.ResolveEBTPendingOperationCompleted = AddressOf Me.OnResolveEBTPendingOperationCompleted
            End If
            ' The values go in the order householdID, clinicId, agencyId. They are matched to the
            ' method's parameters by position, so swapping them here would send each value under
            ' the wrong element name.
            Me.InvokeAsync("ResolveEBTPending", New Object() {householdID, clinicId, agencyId}, Me.ResolveEBTPendingOperationCompleted, userState)
        End Sub
        
        Private Sub OnResolveEBTPendingOperationCompleted(ByVal arg As Object)
            ' When nobody is subscribed to ResolveEBTPendingCompleted, the string result is
            ' discarded.
            If (Not (Me.ResolveEBTPendingCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ResolveEBTPendingCompleted(Me, New ResolveEBTPendingCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/ResolveEBTPendingVoid", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function ResolveEBTPendingVoid(ByVal householdID As String, ByVal changeHouseholdId As String, ByVal clinicId As String, ByVal agencyId As String) As Boolean
            ' Four string identifiers, including changeHouseholdId in second position, are sent,
            ' and the reply is a single Boolean.
            Dim results() As Object = Me.Invoke("ResolveEBTPendingVoid", New Object() {householdID, changeHouseholdId, clinicId, agencyId})
            ' CType of Nothing to Boolean yields False, so a reply with no value in slot 0 reads
            ' the same as an explicit False.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginResolveEBTPendingVoid(ByVal householdID As String, ByVal changeHouseholdId As String, ByVal clinicId As String, ByVal agencyId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument array must keep the same four-element order as the blocking call,
            ' because both go through the same method description.
            Return Me.BeginInvoke("ResolveEBTPendingVoid", New Object() {householdID, changeHouseholdId, clinicId, agencyId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndResolveEBTPendingVoid(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' A failure during the asynchronous request is rethrown here, and a missing value
            ' again becomes False.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub ResolveEBTPendingVoidAsync(ByVal householdID As String, ByVal changeHouseholdId As String, ByVal clinicId As String, ByVal agencyId As String)
            ' Forwards with a Nothing userState to the overload below.
            Me.ResolveEBTPendingVoidAsync(householdID, changeHouseholdId, clinicId, agencyId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub ResolveEBTPendingVoidAsync(ByVal householdID As String, ByVal changeHouseholdId As String, ByVal clinicId As String, ByVal agencyId As String, ByVal userState As Object)
            If (Me.ResolveEBTPendingVoidOperationCompleted Is Nothing) Then
                Me.ResolveEBTPendingVoidOperationCompleted = AddressOf Me.OnResolveEBTPendingVoidOperationCompleted
            End If
            ' The Boolean result reaches subscribers of ResolveEBTPendingVoidCompleted through the
            ' cached OnResolveEBTPendingVoidOperationCompleted delegate.
            Me.InvokeAsync("ResolveEBTPendingVoid", New Object() {householdID, changeHouseholdId, clinicId, agencyId}, Me.ResolveEBTPendingVoidOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' The method has the same shape as the other completion handlers: it checks for a
        ''' subscriber, casts the argument, and then raises the operation's event.
        ''' </summary>
        Private Sub OnResolveEBTPendingVoidOperationCompleted(ByVal arg As Object)
            If (Not (Me.ResolveEBTPendingVoidCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent ResolveEBTPendingVoidCompleted(Me, New ResolveEBTPendingVoidCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/SaveFoodInstrumentItemDetail"& _ 
            "s", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function SaveFoodInstrumentItemDetails(ByVal dsEBTBenefitMessageXML As String, ByVal blnPendingTableWrite As Boolean) As Object
            ' The XML text and the blnPendingTableWrite flag are sent as two separate parameters.
            ' The string is passed through as is, with no parsing on this side.
            Dim results() As Object = Me.Invoke("SaveFoodInstrumentItemDetails", New Object() {dsEBTBenefitMessageXML, blnPendingTableWrite})
            ' Slot 0 is returned without a cast. Its runtime type is whatever the XML serializer
            ' produced for an Object-typed reply, so callers must cast or inspect it themselves.
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveFoodInstrumentItemDetails(ByVal dsEBTBenefitMessageXML As String, ByVal blnPendingTableWrite As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Boolean flag travels in the second position of the argument array, as it does in
            ' the blocking call.
            Return Me.BeginInvoke("SaveFoodInstrumentItemDetails", New Object() {dsEBTBenefitMessageXML, blnPendingTableWrite}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveFoodInstrumentItemDetails(ByVal asyncResult As System.IAsyncResult) As Object
            ' As in the blocking form, the value is handed back uncast, and any failure from the
            ' request is rethrown by EndInvoke.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return results(0)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveFoodInstrumentItemDetailsAsync(ByVal dsEBTBenefitMessageXML As String, ByVal blnPendingTableWrite As Boolean)
            ' Forwards with no user state.
            Me.SaveFoodInstrumentItemDetailsAsync(dsEBTBenefitMessageXML, blnPendingTableWrite, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveFoodInstrumentItemDetailsAsync(ByVal dsEBTBenefitMessageXML As String, ByVal blnPendingTableWrite As Boolean, ByVal userState As Object)
            If (Me.SaveFoodInstrumentItemDetailsOperationCompleted Is Nothing) Then
                Me.SaveFoodInstrumentItemDetailsOperationCompleted = AddressOf Me.OnSaveFoodInstrumentItemDetailsOperationCompleted
            End If
            ' The uncast Object result reaches the completed event through the cached delegate.
            Me.InvokeAsync("SaveFoodInstrumentItemDetails", New Object() {dsEBTBenefitMessageXML, blnPendingTableWrite}, Me.SaveFoodInstrumentItemDetailsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no subscriber to SaveFoodInstrumentItemDetailsCompleted, the result and any error
        ''' are ignored.
        ''' </summary>
        Private Sub OnSaveFoodInstrumentItemDetailsOperationCompleted(ByVal arg As Object)
            If (Not (Me.SaveFoodInstrumentItemDetailsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent SaveFoodInstrumentItemDetailsCompleted(Me, New SaveFoodInstrumentItemDetailsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/LoadEnrolleesByCountyMunicip"& _ 
            "ality", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function LoadEnrolleesByCountyMunicipality(ByVal agencyId As String, ByVal clinicId As String, ByVal state As String, ByVal countys As String) As String
            ' countys is sent as one string, so any set of counties must already be packed into it
            ' in the form the service expects, since no splitting or checking happens here.
            Dim results() As Object = Me.Invoke("LoadEnrolleesByCountyMunicipality", New Object() {agencyId, clinicId, state, countys})
            ' The result is a string; CType yields Nothing when slot 0 is empty.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginLoadEnrolleesByCountyMunicipality(ByVal agencyId As String, ByVal clinicId As String, ByVal state As String, ByVal countys As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The argument order matches the blocking call: agencyId, clinicId, state, countys.
            Return Me.BeginInvoke("LoadEnrolleesByCountyMunicipality", New Object() {agencyId, clinicId, state, countys}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndLoadEnrolleesByCountyMunicipality(ByVal asyncResult As System.IAsyncResult) As String
            ' Completes the Begin call, rethrowing any request failure before the string is read
            ' from slot 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub LoadEnrolleesByCountyMunicipalityAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal state As String, ByVal countys As String)
            ' Forwards with a Nothing userState.
            Me.LoadEnrolleesByCountyMunicipalityAsync(agencyId, clinicId, state, countys, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub LoadEnrolleesByCountyMunicipalityAsync(ByVal agencyId As String, ByVal clinicId As String, ByVal state As String, ByVal countys As String, ByVal userState As Object)
            If (Me.LoadEnrolleesByCountyMunicipalityOperationCompleted Is Nothing) Then
                Me.LoadEnrolleesByCountyMunicipalityOperationCompleted = AddressOf Me.OnLoadEnrolleesByCountyMunicipalityOperationCompleted
            End If
            ' The four strings are sent without blocking, and the reply goes to
            ' OnLoadEnrolleesByCountyMunicipalityOperationCompleted.
            Me.InvokeAsync("LoadEnrolleesByCountyMunicipality", New Object() {agencyId, clinicId, state, countys}, Me.LoadEnrolleesByCountyMunicipalityOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Wraps the InvokeCompletedEventArgs for LoadEnrolleesByCountyMunicipalityCompleted
        ''' subscribers, if there are any.
        ''' </summary>
        Private Sub OnLoadEnrolleesByCountyMunicipalityOperationCompleted(ByVal arg As Object)
            If (Not (Me.LoadEnrolleesByCountyMunicipalityCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent LoadEnrolleesByCountyMunicipalityCompleted(Me, New LoadEnrolleesByCountyMunicipalityCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetWICBankingImage", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetWICBankingImage(ByVal sCheckNumber As String, ByVal dtPaidDate As Date, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef FrontSide() As Byte, <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary")> ByRef BackSide() As Byte, ByRef Err As String) As Integer
            ' FrontSide, BackSide and Err go into the request with their current values, because
            ' ByRef parameters are treated as in-out. The byte arrays are marked base64Binary, so
            ' they travel as base64 text, and all three are overwritten from the reply.
            Dim results() As Object = Me.Invoke("GetWICBankingImage", New Object() {sCheckNumber, dtPaidDate, FrontSide, BackSide, Err})
            ' Reply slots after 0 follow the order of the ByRef parameters. For a four-element
            ' reply, slot 1 fills FrontSide, slot 2 fills BackSide, slot 3 fills Err, and slot 0
            ' holds the Integer result.
            FrontSide = CType(results(1), Byte())
            BackSide = CType(results(2), Byte())
            Err = CType(results(3), String)
            ' CType turns a missing Integer into 0 and a missing array into Nothing, so callers
            ' should test both arrays before they use them.
            Return CType(results(0), Integer)
        End Function
        
        '''<remarks/>
        Public Function BeginGetWICBankingImage(ByVal sCheckNumber As String, ByVal dtPaidDate As Date, ByVal FrontSide() As Byte, ByVal BackSide() As Byte, ByVal Err As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The Begin form takes the in-out values ByVal because it only sends them. The
            ' returned values come back later through the ByRef parameters of
            ' EndGetWICBankingImage.
            Return Me.BeginInvoke("GetWICBankingImage", New Object() {sCheckNumber, dtPaidDate, FrontSide, BackSide, Err}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetWICBankingImage(ByVal asyncResult As System.IAsyncResult, ByRef FrontSide() As Byte, ByRef BackSide() As Byte, ByRef Err As String) As Integer
            ' The reply array has the same layout as in the blocking call, so the same
            ' slot-to-parameter mapping applies here.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            FrontSide = CType(results(1), Byte())
            BackSide = CType(results(2), Byte())
            Err = CType(results(3), String)
            ' This returns the Integer from slot 0, after all three ByRef outputs have been
            ' assigned.
            Return CType(results(0), Integer)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetWICBankingImageAsync(ByVal sCheckNumber As String, ByVal dtPaidDate As Date, ByVal FrontSide() As Byte, ByVal BackSide() As Byte, ByVal Err As String)
            ' Forwards with no user state. The outgoing FrontSide, BackSide and Err values are
            ' still sent in the request.
            Me.GetWICBankingImageAsync(sCheckNumber, dtPaidDate, FrontSide, BackSide, Err, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetWICBankingImageAsync(ByVal sCheckNumber As String, ByVal dtPaidDate As Date, ByVal FrontSide() As Byte, ByVal BackSide() As Byte, ByVal Err As String, ByVal userState As Object)
            If (Me.GetWICBankingImageOperationCompleted Is Nothing) Then
                Me.GetWICBankingImageOperationCompleted = AddressOf Me.OnGetWICBankingImageOperationCompleted
            End If
            ' In the event-based form, the returned images and Err are never written back to the
            ' caller's variables. They stay in the Results array passed to the completed event.
            Me.InvokeAsync("GetWICBankingImage", New Object() {sCheckNumber, dtPaidDate, FrontSide, BackSide, Err}, Me.GetWICBankingImageOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetWICBankingImageOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetWICBankingImageCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The full Results array, including the two byte arrays and Err, goes into
                ' GetWICBankingImageCompletedEventArgs.
                RaiseEvent GetWICBankingImageCompleted(Me, New GetWICBankingImageCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetAdjEligContactForHousehold", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetAdjEligContactForHousehold(ByVal HouseholdId As String, ByVal ScreenDate As Date) As String
            ' HouseholdId is sent as a string and ScreenDate as a Date, which the XML serializer
            ' writes as a date-time element.
            Dim results() As Object = Me.Invoke("GetAdjEligContactForHousehold", New Object() {HouseholdId, ScreenDate})
            ' The string reply comes from slot 0, and it is Nothing when the service returns no
            ' value.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetAdjEligContactForHousehold(ByVal HouseholdId As String, ByVal ScreenDate As Date, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same two-element argument order as the blocking call.
            Return Me.BeginInvoke("GetAdjEligContactForHousehold", New Object() {HouseholdId, ScreenDate}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetAdjEligContactForHousehold(ByVal asyncResult As System.IAsyncResult) As String
            ' Any failure of the asynchronous request is rethrown here before the string is read.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetAdjEligContactForHouseholdAsync(ByVal HouseholdId As String, ByVal ScreenDate As Date)
            ' Forwards with a Nothing userState.
            Me.GetAdjEligContactForHouseholdAsync(HouseholdId, ScreenDate, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetAdjEligContactForHouseholdAsync(ByVal HouseholdId As String, ByVal ScreenDate As Date, ByVal userState As Object)
            If (Me.GetAdjEligContactForHouseholdOperationCompleted Is Nothing) Then
                Me.GetAdjEligContactForHouseholdOperationCompleted = AddressOf Me.OnGetAdjEligContactForHouseholdOperationCompleted
            End If
            ' The string reply is delivered to GetAdjEligContactForHouseholdCompleted subscribers
            ' through the cached delegate.
            Me.InvokeAsync("GetAdjEligContactForHousehold", New Object() {HouseholdId, ScreenDate}, Me.GetAdjEligContactForHouseholdOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetAdjEligContactForHouseholdOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetAdjEligContactForHouseholdCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetAdjEligContactForHouseholdCompleted(Me, New GetAdjEligContactForHouseholdCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetEBTPendingHouseHolds", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function GetEBTPendingHouseHolds(ByVal IsComplianceBuy As Boolean) As System.Data.DataTable
            ' The DataTable is rebuilt on this side by the XML serializer from the reply. CType
            ' returns Nothing if the reply holds no table.
            Dim results() As Object = Me.Invoke("GetEBTPendingHouseHolds", New Object() {IsComplianceBuy})
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Function BeginGetEBTPendingHouseHolds(ByVal IsComplianceBuy As Boolean, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' IsComplianceBuy is the only argument and goes in slot 0 of the request array.
            Return Me.BeginInvoke("GetEBTPendingHouseHolds", New Object() {IsComplianceBuy}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetEBTPendingHouseHolds(ByVal asyncResult As System.IAsyncResult) As System.Data.DataTable
            ' Rethrows request failures, then casts slot 0 to DataTable in the same way as the
            ' blocking call.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),System.Data.DataTable)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetEBTPendingHouseHoldsAsync(ByVal IsComplianceBuy As Boolean)
            ' Forwards with no user state.
            Me.GetEBTPendingHouseHoldsAsync(IsComplianceBuy, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetEBTPendingHouseHoldsAsync(ByVal IsComplianceBuy As Boolean, ByVal userState As Object)
            If (Me.GetEBTPendingHouseHoldsOperationCompleted Is Nothing) Then
                Me.GetEBTPendingHouseHoldsOperationCompleted = AddressOf Me.OnGetEBTPendingHouseHoldsOperationCompleted
            End If
            ' The table arrives later in the completed event's Results rather than being returned
            ' here.
            Me.InvokeAsync("GetEBTPendingHouseHolds", New Object() {IsComplianceBuy}, Me.GetEBTPendingHouseHoldsOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' With no subscriber to GetEBTPendingHouseHoldsCompleted, the returned table is discarded.
        ''' </summary>
        Private Sub OnGetEBTPendingHouseHoldsOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetEBTPendingHouseHoldsCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetEBTPendingHouseHoldsCompleted(Me, New GetEBTPendingHouseHoldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <CompressionSoapExtensionAttribute(),  _
         System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/GetOrganization", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function GetOrganization(ByVal organizationId As Integer) As String
            ' organizationId is sent as an Integer, and the reply is a string.
            Dim results() As Object = Me.Invoke("GetOrganization", New Object() {organizationId})
            ' A missing value in slot 0 becomes Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetOrganization(ByVal organizationId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' The single Integer argument is packed the same way as in the blocking call.
            Return Me.BeginInvoke("GetOrganization", New Object() {organizationId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetOrganization(ByVal asyncResult As System.IAsyncResult) As String
            ' Rethrows failures from the Begin call, then reads the string from slot 0.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetOrganizationAsync(ByVal organizationId As Integer)
            ' Forwards with a Nothing userState.
            Me.GetOrganizationAsync(organizationId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetOrganizationAsync(ByVal organizationId As Integer, ByVal userState As Object)
            If (Me.GetOrganizationOperationCompleted Is Nothing) Then
                Me.GetOrganizationOperationCompleted = AddressOf Me.OnGetOrganizationOperationCompleted
            End If
            ' The string result reaches GetOrganizationCompleted subscribers through
            ' OnGetOrganizationOperationCompleted.
            Me.InvokeAsync("GetOrganization", New Object() {organizationId}, Me.GetOrganizationOperationCompleted, userState)
        End Sub
        
        Private Sub OnGetOrganizationOperationCompleted(ByVal arg As Object)
            If (Not (Me.GetOrganizationCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                RaiseEvent GetOrganizationCompleted(Me, New GetOrganizationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://localhost/Wic.Services/ParticipantServices/IsRiskFactorFromPreviousCert"& _ 
            "", RequestNamespace:="http://localhost/Wic.Services/ParticipantServices", ResponseNamespace:="http://localhost/Wic.Services/ParticipantServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        <CompressionSoapExtensionAttribute()>  _
        Public Function IsRiskFactorFromPreviousCert(ByVal stateWicId As String, ByVal riskFactorId As String) As Boolean
            ' Sends stateWicId and riskFactorId as strings and waits for a single Boolean.
            Dim results() As Object = Me.Invoke("IsRiskFactorFromPreviousCert", New Object() {stateWicId, riskFactorId})
            ' An empty slot 0 converts to False, so "no value" and "false" cannot be told apart.
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Function BeginIsRiskFactorFromPreviousCert(ByVal stateWicId As String, ByVal riskFactorId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Uses the same argument order as the blocking call, stateWicId first and riskFactorId
            ' second.
            Return Me.BeginInvoke("IsRiskFactorFromPreviousCert", New Object() {stateWicId, riskFactorId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndIsRiskFactorFromPreviousCert(ByVal asyncResult As System.IAsyncResult) As Boolean
            ' Rethrows any request failure and then converts slot 0 to Boolean, with Nothing
            ' becoming False.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),Boolean)
        End Function
        
        '''<remarks/>
        Public Overloads Sub IsRiskFactorFromPreviousCertAsync(ByVal stateWicId As String, ByVal riskFactorId As String)
            ' Forwards to the overload that also takes a userState, passing Nothing so the
            ' completed event reports no state.
            Me.IsRiskFactorFromPreviousCertAsync(stateWicId, riskFactorId, Nothing)
        End Sub
        
    End Class
    
End Namespace
