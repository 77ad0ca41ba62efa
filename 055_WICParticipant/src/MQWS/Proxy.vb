' Defines the data contracts exchanged with the MQ web service: a request wrapper whose only
' member, Items, is a list of untyped objects, plus list-based collection contracts for untyped
' items and for DssSearchResponse entries. Because Items holds plain Object values, the KnownType
' attributes on the request tell the data contract serializer which concrete types it may meet
' inside that list. Unrecognised XML members are kept in the extension data so they survive a
' read-then-write round trip, and replacing Items with a different list raises PropertyChanged.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MQWS
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MQRequestParams", [Namespace]:="http://stateservices.example/SERVICE_WS/"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(WIC.Participant.MQWS.DssSearchResponse)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(WIC.Participant.MQWS.ArrayOfAnyType)),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(WIC.Participant.MQWS.ArrayOfDssSearchResponse))>  _
    Public Class MQRequestParams
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged

        ''' <summary>
        ''' Excluded from binary serialization under SerializableAttribute; the data contract
        ''' serializer fills and writes it through IExtensibleDataObject instead.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject

        ''' <summary>
        ''' Lets binary payloads that lack this field still deserialize, leaving Items as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ItemsField As WIC.Participant.MQWS.ArrayOfAnyType

        ''' <summary>
        ''' RaiseEvent with no subscribers does nothing in VB, so setting Items never fails for lack
        ''' of listeners.
        ''' </summary>
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.ComponentModel", "4.0.0.0")>  _
        Public Event PropertyChanged As Global.System.ComponentModel.PropertyChangedEventHandler _
            Implements Global.System.ComponentModel.INotifyPropertyChanged.PropertyChanged

        '''<remarks/>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property

        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property Items() As WIC.Participant.MQWS.ArrayOfAnyType
            Get
                ' While this is Nothing, EmitDefaultValue:=false leaves the Items element out of
                ' the serialized XML entirely.
                Return Me.ItemsField
            End Get
            Set
                ' Compares by reference, so assigning the same list again raises nothing, while a
                ' different list with identical contents still raises; adding to or removing from
                ' the current list never raises.
                If (Object.ReferenceEquals(Me.ItemsField, value) <> true) Then
                    Me.ItemsField = value
                    Me.RaisePropertyChanged("Items")
                End If
            End Set
        End Property

        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' Listeners receive the property name as given, here always "Items".
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfAnyType", [Namespace]:="http://stateservices.example/SERVICE_WS/", ItemName:="anyType")>  _
    Public Class ArrayOfAnyType
        Inherits System.Collections.Generic.List(Of Object)
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "3.0.0.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfDssSearchResponse", [Namespace]:="http://stateservices.example/SERVICE_WS/", ItemName:="DssSearchResponse")>  _
    Public Class ArrayOfDssSearchResponse
        Inherits System.Collections.Generic.List(Of DssSearchResponse)
    End Class
End Namespace
