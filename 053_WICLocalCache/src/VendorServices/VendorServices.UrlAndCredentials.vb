' Sets the SOAP client's endpoint and ties default credentials to it. Credentials turned on
' automatically for a local file-system address are turned off when Url moves to a non-local one,
' unless a caller set UseDefaultCredentials explicitly.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace VendorServices

Partial Public Class VendorServices
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Public Sub New()
        MyBase.New
        Me.Url = "http://localhost/Wic.Services/VendorServices.asmx"
        ' Local file-system addresses get credentials automatically, and clearing the flag lets
        ' the Url setter turn them off later.
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            ' This is checked before the assignment, while MyBase.Url still holds the old address.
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
            ' Marks the choice as explicit so that later Url changes keep it.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
End Class

End Namespace
