' Wraps the service client's Url and UseDefaultCredentials so that default credentials, switched
' on automatically for a URL the local-file-system check accepts, are switched off again when the
' URL moves elsewhere, unless a caller set them. The constructor and both setters share the
' explicit-set flag that decides this.
Option Strict Off
Option Explicit On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ParticipantServices
    
    Partial Public Class ParticipantServices
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        Public Sub New()
            MyBase.New
            ' The initial address comes from application settings, and the branch below records
            ' whether the credentials were chosen here or left to the caller.
            Me.Url = My.MySettings.Default.Wic_LocalCache_ParticipantServices_ParticipantServices
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' Marking this as explicit means a later Url change never clears credentials for a
                ' client that started with a non-local address.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' MyBase.Url still holds the old address here, so this test must run before the
                ' assignment below. For example, a client built with a local-file URL has the flag
                ' false, so setting a remote address turns default credentials off.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    MyBase.UseDefaultCredentials = false
                End If
                MyBase.Url = value
            End Set
        End Property
        
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' Any caller assignment, even false, stops the Url setter from overriding that
                ' choice.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
    End Class
    
End Namespace
