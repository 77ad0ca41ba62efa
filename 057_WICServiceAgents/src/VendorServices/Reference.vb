' Provides a SOAP client for a set of vendor and letter operations, along with the
' XML-serializable types that travel in its messages and the argument types its completion events
' hand back. Each operation can be reached three ways: a blocking call through Invoke, a Begin/End
' pair through BeginInvoke and EndInvoke, or an event-based call through InvokeAsync. In the
' event-based route, a cached callback wraps the raw InvokeCompletedEventArgs into a typed args
' object and raises the matching Completed event. In every route the reply arrives as an Object
' array whose first element is the return value, which the caller casts to String or DataSet. The
' data classes form one chain, BusinessObjectBase to BusinessObject to Abuse or MonitoringArea,
' and XmlInclude attributes on the bases let the serializer handle the derived types wherever a
' base type is declared.
Option Strict Off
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
        ''' Cached completion delegate for the event-based GetVendor call. It starts as Nothing, and
        ''' GetVendorAsync creates it on the first call, so later calls reuse one delegate bound to
        ''' OnGetVendorOperationCompleted.
        ''' </summary>
        Private GetVendorOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetLetterAsync, created lazily in the same way and bound to
        ''' OnGetLetterOperationCompleted once set.
        ''' </summary>
        Private GetLetterOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetFirstDenialLetterReturnedAsync; it stays Nothing until that
        ''' method first runs.
        ''' </summary>
        Private GetFirstDenialLetterReturnedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for GetSecondDenialLetterReturnedAsync, filled in on first use.
        ''' </summary>
        Private GetSecondDenialLetterReturnedOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Completion delegate for SaveSecondDenialLetterReturnedAsync, filled in on first use.
        ''' </summary>
        Private SaveSecondDenialLetterReturnedOperationCompleted As System.Threading.SendOrPostCallback
        
        '''<remarks/>
        Public Overloads Sub GetVendorAsync(ByVal vendorId As String, ByVal userState As Object)
            ' The delegate is built only on the first call; every later call finds the field
            ' already set and skips the assignment.
            If (Me.GetVendorOperationCompleted Is Nothing) Then
                Me.GetVendorOperationCompleted = AddressOf Me.OnGetVendorOperationCompleted
            End If
            ' Starts the request without blocking. The operation name and a one-element argument
            ' array go to InvokeAsync, which later calls the cached delegate with an
            ' InvokeCompletedEventArgs. userState is passed through so the completion can be
            ' matched to its call and so CancelAsync can single it out.
            Me.InvokeAsync("GetVendor", New Object() {vendorId}, Me.GetVendorOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs when the InvokeAsync call finishes. The base class passes an
        ''' InvokeCompletedEventArgs here, which is why the cast below is not checked first.
        ''' </summary>
        Private Sub OnGetVendorOperationCompleted(ByVal arg As Object)
            ' GetVendorCompletedEvent is the hidden delegate field Visual Basic keeps for the
            ' GetVendorCompleted event. It is Nothing while no handler is attached, so with no
            ' subscribers the reply is dropped and no args object is built.
            If (Not (Me.GetVendorCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Copies the results array, any error, the cancelled flag and the caller's
                ' userState into the typed args before raising the event with Me as sender.
                RaiseEvent GetVendorCompleted(Me, New GetVendorCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetLetter", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetLetter(ByVal letterId As String) As String
            ' Blocking call. Invoke finds this method's SOAP metadata by the name string, so the
            ' string must stay equal to the method name. It sends letterId as the single wrapped
            ' parameter, waits for the reply, and returns the out values with the return value
            ' first.
            Dim results() As Object = Me.Invoke("GetLetter", New Object() {letterId})
            ' results(0) is the return value. CType converts it to String, and a Nothing element
            ' simply gives Nothing.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetLetter(ByVal letterId As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Sends the same GetLetter request without waiting and returns the IAsyncResult that
            ' must later go to EndGetLetter. The callback, if one is given, fires when the reply
            ' arrives.
            Return Me.BeginInvoke("GetLetter", New Object() {letterId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetLetter(ByVal asyncResult As System.IAsyncResult) As String
            ' EndInvoke waits for the reply of the matching BeginGetLetter, and throws here if
            ' that request failed. Passing an IAsyncResult from another call is not valid.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetLetterAsync(ByVal letterId As String)
            ' Passing Nothing as userState means the handler receives Nothing in UserState and
            ' cannot tell this call apart by state.
            Me.GetLetterAsync(letterId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetLetterAsync(ByVal letterId As String, ByVal userState As Object)
            ' The GetLetter completion delegate is created once and then shared by all later
            ' GetLetterAsync calls on this instance.
            If (Me.GetLetterOperationCompleted Is Nothing) Then
                Me.GetLetterOperationCompleted = AddressOf Me.OnGetLetterOperationCompleted
            End If
            ' Queues GetLetter on InvokeAsync. The reply reaches OnGetLetterOperationCompleted
            ' through the cached delegate rather than returning here.
            Me.InvokeAsync("GetLetter", New Object() {letterId}, Me.GetLetterOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for GetLetterAsync. It only repackages the base class's completion
        ''' data into the event's own args type.
        ''' </summary>
        Private Sub OnGetLetterOperationCompleted(ByVal arg As Object)
            ' When no handler is attached to GetLetterCompleted, the hidden event field is Nothing
            ' and nothing is raised.
            If (Not (Me.GetLetterCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Results, Error, Cancelled and UserState are forwarded unchanged, so an error
                ' surfaces only when a handler reads the typed Result.
                RaiseEvent GetLetterCompleted(Me, New GetLetterCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetFirstDenialLetterReturned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetFirstDenialLetterReturned(ByVal firstDenialLetterId As Integer) As String
            ' The Integer id is boxed into the argument array and written as the single wrapped
            ' parameter. For example, 42 goes out as the element text 42.
            Dim results() As Object = Me.Invoke("GetFirstDenialLetterReturned", New Object() {firstDenialLetterId})
            ' The first array element is the String return value. A reply without a value gives
            ' Nothing after the cast.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetFirstDenialLetterReturned(ByVal firstDenialLetterId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the asynchronous pair. The returned IAsyncResult is the only handle
            ' EndGetFirstDenialLetterReturned accepts.
            Return Me.BeginInvoke("GetFirstDenialLetterReturned", New Object() {firstDenialLetterId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetFirstDenialLetterReturned(ByVal asyncResult As System.IAsyncResult) As String
            ' Blocks until the matching Begin call completes and rethrows its failure, then takes
            ' element 0 as the result.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetFirstDenialLetterReturnedAsync(ByVal firstDenialLetterId As Integer)
            ' Delegates to the two-argument overload with Nothing as userState.
            Me.GetFirstDenialLetterReturnedAsync(firstDenialLetterId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetFirstDenialLetterReturnedAsync(ByVal firstDenialLetterId As Integer, ByVal userState As Object)
            ' The lazy set-up of the completion delegate mirrors the other Async methods and runs
            ' once per instance.
            If (Me.GetFirstDenialLetterReturnedOperationCompleted Is Nothing) Then
                Me.GetFirstDenialLetterReturnedOperationCompleted = AddressOf Me.OnGetFirstDenialLetterReturnedOperationCompleted
            End If
            ' Hands the boxed id and the cached delegate to InvokeAsync. The result is delivered
            ' through GetFirstDenialLetterReturnedCompleted.
            Me.InvokeAsync("GetFirstDenialLetterReturned", New Object() {firstDenialLetterId}, Me.GetFirstDenialLetterReturnedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs on completion of GetFirstDenialLetterReturnedAsync and turns the raw arguments into
        ''' the typed event args.
        ''' </summary>
        Private Sub OnGetFirstDenialLetterReturnedOperationCompleted(ByVal arg As Object)
            ' Skips raising the event while no handler is attached, because the hidden event field
            ' is Nothing then.
            If (Not (Me.GetFirstDenialLetterReturnedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the full completion data so that handlers can check Error and Cancelled
                ' before reading the result.
                RaiseEvent GetFirstDenialLetterReturnedCompleted(Me, New GetFirstDenialLetterReturnedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/GetSecondDenialLetterReturned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function GetSecondDenialLetterReturned(ByVal secondDenialLetterId As Integer) As String
            ' Same shape as the first-denial call: one Integer parameter sent under its own
            ' operation name, which must match this method's name for Invoke to find its metadata.
            Dim results() As Object = Me.Invoke("GetSecondDenialLetterReturned", New Object() {secondDenialLetterId})
            ' Casts the first returned element to String.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginGetSecondDenialLetterReturned(ByVal secondDenialLetterId As Integer, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half for GetSecondDenialLetterReturned. Keep the returned IAsyncResult for the
            ' End call.
            Return Me.BeginInvoke("GetSecondDenialLetterReturned", New Object() {secondDenialLetterId}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndGetSecondDenialLetterReturned(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits on the matching Begin call; a failed request throws here, not in Begin.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub GetSecondDenialLetterReturnedAsync(ByVal secondDenialLetterId As Integer)
            ' Convenience overload that passes Nothing as userState.
            Me.GetSecondDenialLetterReturnedAsync(secondDenialLetterId, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub GetSecondDenialLetterReturnedAsync(ByVal secondDenialLetterId As Integer, ByVal userState As Object)
            ' Creates the completion delegate on first use only.
            If (Me.GetSecondDenialLetterReturnedOperationCompleted Is Nothing) Then
                Me.GetSecondDenialLetterReturnedOperationCompleted = AddressOf Me.OnGetSecondDenialLetterReturnedOperationCompleted
            End If
            ' Queues the call; the result arrives later through
            ' GetSecondDenialLetterReturnedCompleted.
            Me.InvokeAsync("GetSecondDenialLetterReturned", New Object() {secondDenialLetterId}, Me.GetSecondDenialLetterReturnedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the second-denial fetch, called through the cached delegate.
        ''' </summary>
        Private Sub OnGetSecondDenialLetterReturnedOperationCompleted(ByVal arg As Object)
            ' No handler attached means the hidden event field is Nothing, and the result is
            ' discarded.
            If (Not (Me.GetSecondDenialLetterReturnedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Packs Results, Error, Cancelled and UserState into the typed args before raising
                ' the event.
                RaiseEvent GetSecondDenialLetterReturnedCompleted(Me, New GetSecondDenialLetterReturnedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://Localhost/Wic.Services/VendorServices/SaveSecondDenialLetterReturned", RequestNamespace:="http://Localhost/Wic.Services/VendorServices", ResponseNamespace:="http://Localhost/Wic.Services/VendorServices", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped),  _
         CompressionSoapExtensionAttribute()>  _
        Public Function SaveSecondDenialLetterReturned(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal secondDenialLetterReturnedXml As String) As String
            ' The array order must match the parameter order, because the wrapped request writes
            ' its child elements from it by position: startDate, parentId, isEvent, then the XML
            ' string. That string is sent as element text, so its markup is escaped rather than
            ' embedded.
            Dim results() As Object = Me.Invoke("SaveSecondDenialLetterReturned", New Object() {startDate, parentId, isEvent, secondDenialLetterReturnedXml})
            ' The String reply sits in element 0 of the returned array.
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Function BeginSaveSecondDenialLetterReturned(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal secondDenialLetterReturnedXml As String, ByVal callback As System.AsyncCallback, ByVal asyncState As Object) As System.IAsyncResult
            ' Begin half of the save. It takes the same four values in the same order, followed by
            ' the callback and the state object.
            Return Me.BeginInvoke("SaveSecondDenialLetterReturned", New Object() {startDate, parentId, isEvent, secondDenialLetterReturnedXml}, callback, asyncState)
        End Function
        
        '''<remarks/>
        Public Function EndSaveSecondDenialLetterReturned(ByVal asyncResult As System.IAsyncResult) As String
            ' Waits for the matching save to finish and returns its String result, or throws the
            ' save's failure.
            Dim results() As Object = Me.EndInvoke(asyncResult)
            Return CType(results(0),String)
        End Function
        
        '''<remarks/>
        Public Overloads Sub SaveSecondDenialLetterReturnedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal secondDenialLetterReturnedXml As String)
            ' Passes Nothing as userState, so handlers cannot tell concurrent saves apart by
            ' state.
            Me.SaveSecondDenialLetterReturnedAsync(startDate, parentId, isEvent, secondDenialLetterReturnedXml, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub SaveSecondDenialLetterReturnedAsync(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal secondDenialLetterReturnedXml As String, ByVal userState As Object)
            ' The completion delegate is created once, just as for the other operations.
            If (Me.SaveSecondDenialLetterReturnedOperationCompleted Is Nothing) Then
                Me.SaveSecondDenialLetterReturnedOperationCompleted = AddressOf Me.OnSaveSecondDenialLetterReturnedOperationCompleted
            End If
            ' Queues the save with the four arguments in declared order and the cached delegate.
            ' The reply comes back through SaveSecondDenialLetterReturnedCompleted.
            Me.InvokeAsync("SaveSecondDenialLetterReturned", New Object() {startDate, parentId, isEvent, secondDenialLetterReturnedXml}, Me.SaveSecondDenialLetterReturnedOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Completion handler for the asynchronous save.
        ''' </summary>
        Private Sub OnSaveSecondDenialLetterReturnedOperationCompleted(ByVal arg As Object)
            ' Raises nothing while SaveSecondDenialLetterReturnedCompleted has no handler.
            If (Not (Me.SaveSecondDenialLetterReturnedCompletedEvent) Is Nothing) Then
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' Forwards the completion data unchanged so that handlers see Error and Cancelled
                ' together with the reply.
                RaiseEvent SaveSecondDenialLetterReturnedCompleted(Me, New SaveSecondDenialLetterReturnedCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' This method shadows the base method instead of overriding it, so a call through a
            ' base-class reference goes straight to MyBase.CancelAsync. Either path cancels the
            ' pending InvokeAsync call that was started with the same userState.
            MyBase.CancelAsync(userState)
        End Sub
        
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            ' Nothing returns False before the Uri constructor would see it.
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string,
            ' and nothing here catches that exception.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Port is the explicit port or else the scheme's default. OrdinalIgnoreCase accepts
            ' "localhost" in any casing but not an IP form such as 127.0.0.1.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices")>  _
    Public Class FieldValue
        
        ''' <summary>
        ''' Plain string, serialized as a child element in the service's XML namespace. A Nothing
        ''' value omits the element.
        ''' </summary>
        Private propertyNameField As String
        
        ''' <summary>
        ''' Declared as Object, so the serializer writes the runtime type as xsi:type. A value of a
        ''' type the serializer cannot map makes serialization throw.
        ''' </summary>
        Private originalValueField As Object
        
        ''' <summary>
        ''' Also Object. It is serialized the same way as OriginalValue and is carried independently
        ''' of it.
        ''' </summary>
        Private newValueField As Object
        
        '''<remarks/>
        Public Property PropertyName() As String
            Get
                Return Me.propertyNameField
            End Get
            Set
                Me.propertyNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OriginalValue() As Object
            Get
                Return Me.originalValueField
            End Get
            Set
                Me.originalValueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NewValue() As Object
            Get
                Return Me.newValueField
            End Get
            Set
                Me.newValueField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices")>  _
    Public Class Rule
        
        ''' <summary>
        ''' Enum-typed and written as the enum value's XML name. Left unset, it holds the enum's
        ''' zero value.
        ''' </summary>
        Private levelField As LevelTypeEnum
        
        ''' <summary>
        ''' Text of the rule; Nothing omits the element when serialized.
        ''' </summary>
        Private messageField As String
        
        ''' <summary>
        ''' Stored and sent as a string, so any code format passes through unchanged.
        ''' </summary>
        Private errorCodeField As String
        
        ''' <summary>
        ''' Free string carried with the rule and not interpreted here.
        ''' </summary>
        Private tagField As String
        
        '''<remarks/>
        Public Property Level() As LevelTypeEnum
            Get
                Return Me.levelField
            End Get
            Set
                Me.levelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ErrorCode() As String
            Get
                Return Me.errorCodeField
            End Get
            Set
                Me.errorCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Tag() As String
            Get
                Return Me.tagField
            End Get
            Set
                Me.tagField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(BusinessObject)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Abuse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MonitoringArea))>  _
    Public MustInherit Class BusinessObjectBase
        
        ''' <summary>
        ''' Each Rule is written as a child element inside BrokenRules. Nothing omits the element
        ''' entirely, while an empty array writes an empty one.
        ''' </summary>
        Private brokenRulesField() As Rule
        
        '''<remarks/>
        Public Property BrokenRules() As Rule()
            Get
                Return Me.brokenRulesField
            End Get
            Set
                Me.brokenRulesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(Abuse)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MonitoringArea))>  _
    Public MustInherit Class BusinessObject
        Inherits BusinessObjectBase
        
        ''' <summary>
        ''' Array of FieldValue records, serialized like BrokenRules. Subclasses Abuse and
        ''' MonitoringArea inherit both arrays.
        ''' </summary>
        Private fieldValuesField() As FieldValue
        
        '''<remarks/>
        Public Property FieldValues() As FieldValue()
            Get
                Return Me.fieldValuesField
            End Get
            Set
                Me.fieldValuesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices")>  _
    Public Class Abuse
        Inherits BusinessObject
        
        ''' <summary>
        ''' Integer that defaults to 0 when the element is missing from incoming XML.
        ''' </summary>
        Private abuseIdField As Integer
        
        ''' <summary>
        ''' Kept as a string, so identifiers with letters or leading zeros survive unchanged.
        ''' </summary>
        Private vendorIdField As String
        
        ''' <summary>
        ''' String, not Integer; it is not tied by type to MonitoringArea's integer identifiers.
        ''' </summary>
        Private monitorAreaIDField As String
        
        ''' <summary>
        ''' String user identifier, written as-is.
        ''' </summary>
        Private createUserIdField As String
        
        ''' <summary>
        ''' A Date is a value type, so it is always serialized. An unset date goes out as
        ''' Date.MinValue rather than being left out.
        ''' </summary>
        Private createDateField As Date
        
        ''' <summary>
        ''' Same handling as CreateUserId.
        ''' </summary>
        Private modifyUserIdField As String
        
        ''' <summary>
        ''' Same handling as CreateDate: it is always written and is Date.MinValue when unset.
        ''' </summary>
        Private modifyDateField As Date
        
        '''<remarks/>
        Public Property AbuseId() As Integer
            Get
                Return Me.abuseIdField
            End Get
            Set
                Me.abuseIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VendorId() As String
            Get
                Return Me.vendorIdField
            End Get
            Set
                Me.vendorIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MonitorAreaID() As String
            Get
                Return Me.monitorAreaIDField
            End Get
            Set
                Me.monitorAreaIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreateUserId() As String
            Get
                Return Me.createUserIdField
            End Get
            Set
                Me.createUserIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreateDate() As Date
            Get
                Return Me.createDateField
            End Get
            Set
                Me.createDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ModifyUserId() As String
            Get
                Return Me.modifyUserIdField
            End Get
            Set
                Me.modifyUserIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ModifyDate() As Date
            Get
                Return Me.modifyDateField
            End Get
            Set
                Me.modifyDateField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.5494"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://Localhost/Wic.Services/VendorServices")>  _
    Public Class MonitoringArea
        Inherits BusinessObject
        
        ''' <summary>
        ''' Integer identifier that defaults to 0 when missing from incoming XML.
        ''' </summary>
        Private monitoringVisitIdField As Integer
        
        ''' <summary>
        ''' String code, kept separate from the free-text Description below.
        ''' </summary>
        Private descriptionCodeField As String
        
        ''' <summary>
        ''' Free text; Nothing omits the element.
        ''' </summary>
        Private descriptionField As String
        
        ''' <summary>
        ''' Boolean flags always serialize and default to False, so a reader cannot tell "unset"
        ''' apart from "false".
        ''' </summary>
        Private isResultsOkField As Boolean
        
        ''' <summary>
        ''' Independent flag; no code here keeps it consistent with ViolationFound or AbuseId.
        ''' </summary>
        Private isAbuseNotedField As Boolean
        
        ''' <summary>
        ''' Independent flag, always written, defaults to False.
        ''' </summary>
        Private isTechinicalAssistanceGivenField As Boolean
        
        ''' <summary>
        ''' Independent flag, always written, defaults to False.
        ''' </summary>
        Private isNotAuditedField As Boolean
        
        ''' <summary>
        ''' Independent flag, always written, defaults to False.
        ''' </summary>
        Private isCommentsGivenField As Boolean
        
        ''' <summary>
        ''' Independent flag, always written, defaults to False.
        ''' </summary>
        Private isOutcomeDescribedField As Boolean
        
        ''' <summary>
        ''' Independent flag, always written, defaults to False.
        ''' </summary>
        Private isOutcomeObservedField As Boolean
        
        ''' <summary>
        ''' String user identifier, as in Abuse.
        ''' </summary>
        Private createUserIdField As String
        
        ''' <summary>
        ''' Always serialized; Date.MinValue when unset.
        ''' </summary>
        Private createDateField As Date
        
        ''' <summary>
        ''' String user identifier for the last change.
        ''' </summary>
        Private modifyUserIdField As String
        
        ''' <summary>
        ''' Always serialized; Date.MinValue when unset.
        ''' </summary>
        Private modifyDateField As Date
        
        ''' <summary>
        ''' Short limits the value to the range -32768 to 32767 and maps to xs:short on the wire.
        ''' </summary>
        Private sanctionPointsField As Short
        
        ''' <summary>
        ''' Integer that defaults to 0; no check here ties it to ViolationFound.
        ''' </summary>
        Private violationIdField As Integer
        
        ''' <summary>
        ''' Flag stored separately from ViolationId; the two can disagree.
        ''' </summary>
        Private violationFoundField As Boolean
        
        ''' <summary>
        ''' Shares its name with Abuse.AbuseId, but the classes are siblings and nothing here links
        ''' the two values.
        ''' </summary>
        Private abuseIdField As Integer
        
        ''' <summary>
        ''' Integer ordering key that defaults to 0; no sorting is done in this class.
        ''' </summary>
        Private sortValueField As Integer
        
        ''' <summary>
        ''' String, unlike the integer ViolationId above.
        ''' </summary>
        Private violationTypeIDField As String
        
        ''' <summary>
        ''' Defaults to False, so a MonitoringArea built without setting this flag serializes as
        ''' inactive.
        ''' </summary>
        Private isActiveField As Boolean
        
        '''<remarks/>
        Public Property MonitoringVisitId() As Integer
            Get
                Return Me.monitoringVisitIdField
            End Get
            Set
                Me.monitoringVisitIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescriptionCode() As String
            Get
                Return Me.descriptionCodeField
            End Get
            Set
                Me.descriptionCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsResultsOk() As Boolean
            Get
                Return Me.isResultsOkField
            End Get
            Set
                Me.isResultsOkField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsAbuseNoted() As Boolean
            Get
                Return Me.isAbuseNotedField
            End Get
            Set
                Me.isAbuseNotedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsTechinicalAssistanceGiven() As Boolean
            Get
                Return Me.isTechinicalAssistanceGivenField
            End Get
            Set
                Me.isTechinicalAssistanceGivenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsNotAudited() As Boolean
            Get
                Return Me.isNotAuditedField
            End Get
            Set
                Me.isNotAuditedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsCommentsGiven() As Boolean
            Get
                Return Me.isCommentsGivenField
            End Get
            Set
                Me.isCommentsGivenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsOutcomeDescribed() As Boolean
            Get
                Return Me.isOutcomeDescribedField
            End Get
            Set
                Me.isOutcomeDescribedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsOutcomeObserved() As Boolean
            Get
                Return Me.isOutcomeObservedField
            End Get
            Set
                Me.isOutcomeObservedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreateUserId() As String
            Get
                Return Me.createUserIdField
            End Get
            Set
                Me.createUserIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreateDate() As Date
            Get
                Return Me.createDateField
            End Get
            Set
                Me.createDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ModifyUserId() As String
            Get
                Return Me.modifyUserIdField
            End Get
            Set
                Me.modifyUserIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ModifyDate() As Date
            Get
                Return Me.modifyDateField
            End Get
            Set
                Me.modifyDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SanctionPoints() As Short
            Get
                Return Me.sanctionPointsField
            End Get
            Set
                Me.sanctionPointsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ViolationId() As Integer
            Get
                Return Me.violationIdField
            End Get
            Set
                Me.violationIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ViolationFound() As Boolean
            Get
                Return Me.violationFoundField
            End Get
            Set
                Me.violationFoundField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AbuseId() As Integer
            Get
                Return Me.abuseIdField
            End Get
            Set
                Me.abuseIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SortValue() As Integer
            Get
                Return Me.sortValueField
            End Get
            Set
                Me.sortValueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ViolationTypeID() As String
            Get
                Return Me.violationTypeIDField
            End Get
            Set
                Me.violationTypeIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsActive() As Boolean
            Get
                Return Me.isActiveField
            End Get
            Set
                Me.isActiveField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetViolationAlertbyClassificationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the raw reply array; element 0 is the operation's return value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only this assembly can create these args. Error, Cancelled and UserState go
        ''' to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array reference it was given rather than a copy.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' RaiseExceptionIfNecessary throws a TargetInvocationException wrapping Error when
                ' the call failed, or an InvalidOperationException when it was cancelled. Check
                ' Error and Cancelled first to avoid the throw.
                Me.RaiseExceptionIfNecessary
                ' Reached only on success; casts the first reply element to String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetTotalViolationsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply array; only its first element is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Passes the error, cancelled flag and state to the base class and keeps the results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws for a failed or cancelled call before results is touched.
                Me.RaiseExceptionIfNecessary
                ' First element cast to String; Nothing if the reply held none.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class UpdateViolationForViolationAlertFlagCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply array for this completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction as the other completion args: the base class takes the status and this
        ''' class keeps the results.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Error or cancellation surfaces here as an exception.
                Me.RaiseExceptionIfNecessary
                ' Returns the String in the first slot.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CheckReturnBuyComplianceBuySerialNoCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply array for this completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Stores the results after the base class records error, cancellation and state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Guards Result against failed or cancelled calls.
                Me.RaiseExceptionIfNecessary
                ' First element as String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class DeleteReturnedComplianceBuyViolationCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw reply array for this completion.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same pattern: the base class gets the status and the array is kept by reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws on error or cancellation.
                Me.RaiseExceptionIfNecessary
                ' First element as String.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetComplianceBuyInvestigatorCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The reply array here holds a DataSet in its first slot.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Records status in the base class and keeps the results array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws on error or cancellation before the cast.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to DataSet. The same DataSet instance is returned on every read,
                ' so changes made by one handler are seen by the others.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetContractPeriodDatesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array whose first element is a DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction as the other DataSet-returning args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Guards against failed or cancelled calls.
                Me.RaiseExceptionIfNecessary
                ' Returns the shared DataSet from element 0.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class NeedToBeReissuedVendorStampsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array whose first element is a DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Status goes to the base class; the results are kept.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws on error or cancellation.
                Me.RaiseExceptionIfNecessary
                ' Element 0 as DataSet, with the same instance on each read.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetEventsandActivitiesCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array whose first element is a DataSet.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Same construction as the other completion args.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                ' Throws before any cast if the call failed or was cancelled.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as DataSet.
                Return CType(Me.results(0),System.Data.DataSet)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetEventByFollowUpActivityCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply array whose first element is a String.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Records status in the base class and keeps the results array.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As String
            Get
                ' Throws a TargetInvocationException or an InvalidOperationException for a failed
                ' or cancelled call.
                Me.RaiseExceptionIfNecessary
                ' First element cast to String; Nothing if the reply held none.
                Return CType(Me.results(0),String)
            End Get
        End Property
    End Class
End Namespace
