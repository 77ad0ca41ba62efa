Option Strict On
Option Explicit On


Namespace MQWS
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="DssSearchResponse", [Namespace]:="http://services.example/MQWebService/")>  _
    Public Class DssSearchResponse
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DCNField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private NameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LastNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private FirstNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private MiddleNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SuffixField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DateOfBirthField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private GenderField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private EthnicityField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RaceField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private LanguageProficiencyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SSNField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SSNIndicatorField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private Multiple_SSNField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SDupField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private AliasNameField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ErrorResponseField As String
        
        <Global.System.ComponentModel.BrowsableAttribute(false)>  _
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property DCN() As String
            Get
                Return Me.DCNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DCNField, value) <> true) Then
                    Me.DCNField = value
                    Me.RaisePropertyChanged("DCN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Name() As String
            Get
                Return Me.NameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.NameField, value) <> true) Then
                    Me.NameField = value
                    Me.RaisePropertyChanged("Name")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property LastName() As String
            Get
                Return Me.LastNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LastNameField, value) <> true) Then
                    Me.LastNameField = value
                    Me.RaisePropertyChanged("LastName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property FirstName() As String
            Get
                Return Me.FirstNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.FirstNameField, value) <> true) Then
                    Me.FirstNameField = value
                    Me.RaisePropertyChanged("FirstName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property MiddleName() As String
            Get
                Return Me.MiddleNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.MiddleNameField, value) <> true) Then
                    Me.MiddleNameField = value
                    Me.RaisePropertyChanged("MiddleName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=5)>  _
        Public Property Suffix() As String
            Get
                Return Me.SuffixField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SuffixField, value) <> true) Then
                    Me.SuffixField = value
                    Me.RaisePropertyChanged("Suffix")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property DateOfBirth() As String
            Get
                Return Me.DateOfBirthField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DateOfBirthField, value) <> true) Then
                    Me.DateOfBirthField = value
                    Me.RaisePropertyChanged("DateOfBirth")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property Gender() As String
            Get
                Return Me.GenderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.GenderField, value) <> true) Then
                    Me.GenderField = value
                    Me.RaisePropertyChanged("Gender")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=8)>  _
        Public Property Ethnicity() As String
            Get
                Return Me.EthnicityField
            End Get
            Set
                If (Object.ReferenceEquals(Me.EthnicityField, value) <> true) Then
                    Me.EthnicityField = value
                    Me.RaisePropertyChanged("Ethnicity")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property Race() As String
            Get
                Return Me.RaceField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RaceField, value) <> true) Then
                    Me.RaceField = value
                    Me.RaisePropertyChanged("Race")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property LanguageProficiency() As String
            Get
                Return Me.LanguageProficiencyField
            End Get
            Set
                If (Object.ReferenceEquals(Me.LanguageProficiencyField, value) <> true) Then
                    Me.LanguageProficiencyField = value
                    Me.RaisePropertyChanged("LanguageProficiency")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=11)>  _
        Public Property SSN() As String
            Get
                Return Me.SSNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SSNField, value) <> true) Then
                    Me.SSNField = value
                    Me.RaisePropertyChanged("SSN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=12)>  _
        Public Property SSNIndicator() As String
            Get
                Return Me.SSNIndicatorField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SSNIndicatorField, value) <> true) Then
                    Me.SSNIndicatorField = value
                    Me.RaisePropertyChanged("SSNIndicator")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=13)>  _
        Public Property Multiple_SSN() As String
            Get
                Return Me.Multiple_SSNField
            End Get
            Set
                If (Object.ReferenceEquals(Me.Multiple_SSNField, value) <> true) Then
                    Me.Multiple_SSNField = value
                    Me.RaisePropertyChanged("Multiple_SSN")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=14)>  _
        Public Property SDup() As String
            Get
                Return Me.SDupField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SDupField, value) <> true) Then
                    Me.SDupField = value
                    Me.RaisePropertyChanged("SDup")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=15)>  _
        Public Property AliasName() As String
            Get
                Return Me.AliasNameField
            End Get
            Set
                If (Object.ReferenceEquals(Me.AliasNameField, value) <> true) Then
                    Me.AliasNameField = value
                    Me.RaisePropertyChanged("AliasName")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=16)>  _
        Public Property ErrorResponse() As String
            Get
                Return Me.ErrorResponseField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ErrorResponseField, value) <> true) Then
                    Me.ErrorResponseField = value
                    Me.RaisePropertyChanged("ErrorResponse")
                End If
            End Set
        End Property
        
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DoDCNSearchOnDSSRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DoDCNSearchOnDSS", [Namespace]:="http://services.example/WicService_WS/", Order:=0)>  _
        Public Body As WIC.Participant.MQWS.DoDCNSearchOnDSSRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As WIC.Participant.MQWS.DoDCNSearchOnDSSRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://services.example/WicService_WS/")>  _
    Public Class DoDCNSearchOnDSSRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RequestParams As WIC.Participant.MQWS.MQRequestParams
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal RequestParams As WIC.Participant.MQWS.MQRequestParams)
            MyBase.New
            Me.RequestParams = RequestParams
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DoDCNSearchOnDSSResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DoDCNSearchOnDSSResponse", [Namespace]:="http://services.example/WicService_WS/", Order:=0)>  _
        Public Body As WIC.Participant.MQWS.DoDCNSearchOnDSSResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As WIC.Participant.MQWS.DoDCNSearchOnDSSResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://services.example/WicService_WS/")>  _
    Public Class DoDCNSearchOnDSSResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public DoDCNSearchOnDSSResult As WIC.Participant.MQWS.ArrayOfDssSearchResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal DoDCNSearchOnDSSResult As WIC.Participant.MQWS.ArrayOfDssSearchResponse)
            MyBase.New
            Me.DoDCNSearchOnDSSResult = DoDCNSearchOnDSSResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DoSSNSearchOnDSSRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DoSSNSearchOnDSS", [Namespace]:="http://services.example/WicService_WS/", Order:=0)>  _
        Public Body As WIC.Participant.MQWS.DoSSNSearchOnDSSRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As WIC.Participant.MQWS.DoSSNSearchOnDSSRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://services.example/WicService_WS/")>  _
    Public Class DoSSNSearchOnDSSRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RequestParams As WIC.Participant.MQWS.MQRequestParams
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal RequestParams As WIC.Participant.MQWS.MQRequestParams)
            MyBase.New
            Me.RequestParams = RequestParams
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DoSSNSearchOnDSSResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DoSSNSearchOnDSSResponse", [Namespace]:="http://services.example/WicService_WS/", Order:=0)>  _
        Public Body As WIC.Participant.MQWS.DoSSNSearchOnDSSResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As WIC.Participant.MQWS.DoSSNSearchOnDSSResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://services.example/WicService_WS/")>  _
    Public Class DoSSNSearchOnDSSResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public DoSSNSearchOnDSSResult As WIC.Participant.MQWS.ArrayOfDssSearchResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal DoSSNSearchOnDSSResult As WIC.Participant.MQWS.ArrayOfDssSearchResponse)
            MyBase.New
            Me.DoSSNSearchOnDSSResult = DoSSNSearchOnDSSResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DoNameSearchOnDSSRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DoNameSearchOnDSS", [Namespace]:="http://services.example/WicService_WS/", Order:=0)>  _
        Public Body As WIC.Participant.MQWS.DoNameSearchOnDSSRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As WIC.Participant.MQWS.DoNameSearchOnDSSRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://services.example/WicService_WS/")>  _
    Public Class DoNameSearchOnDSSRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RequestParams As WIC.Participant.MQWS.MQRequestParams
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal RequestParams As WIC.Participant.MQWS.MQRequestParams)
            MyBase.New
            Me.RequestParams = RequestParams
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class DoNameSearchOnDSSResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="DoNameSearchOnDSSResponse", [Namespace]:="http://services.example/WicService_WS/", Order:=0)>  _
        Public Body As WIC.Participant.MQWS.DoNameSearchOnDSSResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As WIC.Participant.MQWS.DoNameSearchOnDSSResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://services.example/WicService_WS/")>  _
    Public Class DoNameSearchOnDSSResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public DoNameSearchOnDSSResult As WIC.Participant.MQWS.ArrayOfDssSearchResponse
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal DoNameSearchOnDSSResult As WIC.Participant.MQWS.ArrayOfDssSearchResponse)
            MyBase.New
            Me.DoNameSearchOnDSSResult = DoNameSearchOnDSSResult
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RegisterOnDSSRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RegisterOnDSS", [Namespace]:="http://services.example/WicService_WS/", Order:=0)>  _
        Public Body As WIC.Participant.MQWS.RegisterOnDSSRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As WIC.Participant.MQWS.RegisterOnDSSRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://services.example/WicService_WS/")>  _
    Public Class RegisterOnDSSRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RequestParams As WIC.Participant.MQWS.MQRequestParams
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ReturnMsg As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal RequestParams As WIC.Participant.MQWS.MQRequestParams, ByVal ReturnMsg As String)
            MyBase.New
            Me.RequestParams = RequestParams
            Me.ReturnMsg = ReturnMsg
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class RegisterOnDSSResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="RegisterOnDSSResponse", [Namespace]:="http://services.example/WicService_WS/", Order:=0)>  _
        Public Body As WIC.Participant.MQWS.RegisterOnDSSResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As WIC.Participant.MQWS.RegisterOnDSSResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://services.example/WicService_WS/")>  _
    Public Class RegisterOnDSSResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RegisterOnDSSResult As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ReturnMsg As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal RegisterOnDSSResult As String, ByVal ReturnMsg As String)
            MyBase.New
            Me.RegisterOnDSSResult = RegisterOnDSSResult
            Me.ReturnMsg = ReturnMsg
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UpdateDSSRequest
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateDSS", [Namespace]:="http://services.example/WicService_WS/", Order:=0)>  _
        Public Body As WIC.Participant.MQWS.UpdateDSSRequestBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As WIC.Participant.MQWS.UpdateDSSRequestBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://services.example/WicService_WS/")>  _
    Public Class UpdateDSSRequestBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public RequestParams As WIC.Participant.MQWS.MQRequestParams
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ReturnMsg As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal RequestParams As WIC.Participant.MQWS.MQRequestParams, ByVal ReturnMsg As String)
            MyBase.New
            Me.RequestParams = RequestParams
            Me.ReturnMsg = ReturnMsg
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ServiceModel.MessageContractAttribute(IsWrapped:=false)>  _
    Public Class UpdateDSSResponse
        
        <System.ServiceModel.MessageBodyMemberAttribute(Name:="UpdateDSSResponse", [Namespace]:="http://services.example/WicService_WS/", Order:=0)>  _
        Public Body As WIC.Participant.MQWS.UpdateDSSResponseBody
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal Body As WIC.Participant.MQWS.UpdateDSSResponseBody)
            MyBase.New
            Me.Body = Body
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute([Namespace]:="http://services.example/WicService_WS/")>  _
    Public Class UpdateDSSResponseBody
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=0)>  _
        Public UpdateDSSResult As String
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=1)>  _
        Public ReturnMsg As String
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal UpdateDSSResult As String, ByVal ReturnMsg As String)
            MyBase.New
            Me.UpdateDSSResult = UpdateDSSResult
            Me.ReturnMsg = ReturnMsg
        End Sub
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IXRETROWebServiceSoapClient
        Inherits System.ServiceModel.ClientBase(Of WIC.Participant.MQWS.IXRETROWebServiceSoap)
        Implements WIC.Participant.MQWS.IXRETROWebServiceSoap
        
        Public Sub New()
            MyBase.New
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String)
            MyBase.New(endpointConfigurationName)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As String)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal endpointConfigurationName As String, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(endpointConfigurationName, remoteAddress)
        End Sub
        
        Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
            MyBase.New(binding, remoteAddress)
        End Sub
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MQWS_IXRETROWebServiceSoap_DoDCNSearchOnDSS(ByVal request As WIC.Participant.MQWS.DoDCNSearchOnDSSRequest) As WIC.Participant.MQWS.DoDCNSearchOnDSSResponse Implements WIC.Participant.MQWS.IXRETROWebServiceSoap.DoDCNSearchOnDSS
            Return MyBase.Channel.DoDCNSearchOnDSS(request)
        End Function
        
        Public Function DoDCNSearchOnDSS(ByVal RequestParams As WIC.Participant.MQWS.MQRequestParams) As WIC.Participant.MQWS.ArrayOfDssSearchResponse
            Dim inValue As WIC.Participant.MQWS.DoDCNSearchOnDSSRequest = New WIC.Participant.MQWS.DoDCNSearchOnDSSRequest()
            inValue.Body = New WIC.Participant.MQWS.DoDCNSearchOnDSSRequestBody()
            inValue.Body.RequestParams = RequestParams
            Dim retVal As WIC.Participant.MQWS.DoDCNSearchOnDSSResponse = CType(Me,WIC.Participant.MQWS.IXRETROWebServiceSoap).DoDCNSearchOnDSS(inValue)
            Return retVal.Body.DoDCNSearchOnDSSResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MQWS_IXRETROWebServiceSoap_DoSSNSearchOnDSS(ByVal request As WIC.Participant.MQWS.DoSSNSearchOnDSSRequest) As WIC.Participant.MQWS.DoSSNSearchOnDSSResponse Implements WIC.Participant.MQWS.IXRETROWebServiceSoap.DoSSNSearchOnDSS
            Return MyBase.Channel.DoSSNSearchOnDSS(request)
        End Function
        
        Public Function DoSSNSearchOnDSS(ByVal RequestParams As WIC.Participant.MQWS.MQRequestParams) As WIC.Participant.MQWS.ArrayOfDssSearchResponse
            Dim inValue As WIC.Participant.MQWS.DoSSNSearchOnDSSRequest = New WIC.Participant.MQWS.DoSSNSearchOnDSSRequest()
            inValue.Body = New WIC.Participant.MQWS.DoSSNSearchOnDSSRequestBody()
            inValue.Body.RequestParams = RequestParams
            Dim retVal As WIC.Participant.MQWS.DoSSNSearchOnDSSResponse = CType(Me,WIC.Participant.MQWS.IXRETROWebServiceSoap).DoSSNSearchOnDSS(inValue)
            Return retVal.Body.DoSSNSearchOnDSSResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function MQWS_IXRETROWebServiceSoap_DoNameSearchOnDSS(ByVal request As WIC.Participant.MQWS.DoNameSearchOnDSSRequest) As WIC.Participant.MQWS.DoNameSearchOnDSSResponse Implements WIC.Participant.MQWS.IXRETROWebServiceSoap.DoNameSearchOnDSS
            Return MyBase.Channel.DoNameSearchOnDSS(request)
        End Function
        
        Public Function DoNameSearchOnDSS(ByVal RequestParams As WIC.Participant.MQWS.MQRequestParams) As WIC.Participant.MQWS.ArrayOfDssSearchResponse
            Dim inValue As WIC.Participant.MQWS.DoNameSearchOnDSSRequest = New WIC.Participant.MQWS.DoNameSearchOnDSSRequest()
            inValue.Body = New WIC.Participant.MQWS.DoNameSearchOnDSSRequestBody()
            inValue.Body.RequestParams = RequestParams
            Dim retVal As WIC.Participant.MQWS.DoNameSearchOnDSSResponse = CType(Me,WIC.Participant.MQWS.IXRETROWebServiceSoap).DoNameSearchOnDSS(inValue)
            Return retVal.Body.DoNameSearchOnDSSResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function RegisterOnDSS(ByVal request As WIC.Participant.MQWS.RegisterOnDSSRequest) As WIC.Participant.MQWS.RegisterOnDSSResponse Implements WIC.Participant.MQWS.IXRETROWebServiceSoap.RegisterOnDSS
            Return MyBase.Channel.RegisterOnDSS(request)
        End Function
        
        Public Function RegisterOnDSS(ByVal RequestParams As WIC.Participant.MQWS.MQRequestParams, ByRef ReturnMsg As String) As String
            Dim inValue As WIC.Participant.MQWS.RegisterOnDSSRequest = New WIC.Participant.MQWS.RegisterOnDSSRequest()
            inValue.Body = New WIC.Participant.MQWS.RegisterOnDSSRequestBody()
            inValue.Body.RequestParams = RequestParams
            inValue.Body.ReturnMsg = ReturnMsg
            Dim retVal As WIC.Participant.MQWS.RegisterOnDSSResponse = CType(Me,WIC.Participant.MQWS.IXRETROWebServiceSoap).RegisterOnDSS(inValue)
            ReturnMsg = retVal.Body.ReturnMsg
            Return retVal.Body.RegisterOnDSSResult
        End Function
        
        <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Public Function UpdateDSS(ByVal request As WIC.Participant.MQWS.UpdateDSSRequest) As WIC.Participant.MQWS.UpdateDSSResponse Implements WIC.Participant.MQWS.IXRETROWebServiceSoap.UpdateDSS
            Return MyBase.Channel.UpdateDSS(request)
        End Function
        
        Public Function UpdateDSS(ByVal RequestParams As WIC.Participant.MQWS.MQRequestParams, ByRef ReturnMsg As String) As String
            Dim inValue As WIC.Participant.MQWS.UpdateDSSRequest = New WIC.Participant.MQWS.UpdateDSSRequest()
            inValue.Body = New WIC.Participant.MQWS.UpdateDSSRequestBody()
            inValue.Body.RequestParams = RequestParams
            inValue.Body.ReturnMsg = ReturnMsg
            Dim retVal As WIC.Participant.MQWS.UpdateDSSResponse = CType(Me,WIC.Participant.MQWS.IXRETROWebServiceSoap).UpdateDSS(inValue)
            ReturnMsg = retVal.Body.ReturnMsg
            Return retVal.Body.UpdateDSSResult
        End Function
    End Class
End Namespace
