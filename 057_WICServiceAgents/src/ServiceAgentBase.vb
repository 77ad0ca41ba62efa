Imports WIC.Common

''' <summary>
''' The base class for all ServiceAgents
''' </summary>
Public MustInherit Class ServiceAgentBase

#Region " Member Variables "
    ''' <summary>
    ''' Every agent reads IsOnLine from this SessionSettings instance, and setting IsOnLine
    ''' writes to the same instance.
    ''' </summary>
    Private mSettings As SessionSettings
#End Region

#Region " Properties "
    Public Property IsOnLine() As Boolean
        Get
            Return mSettings.IsOnLine
        End Get
        Set(ByVal Value As Boolean)
            mSettings.IsOnLine = Value
        End Set
    End Property

    ''' <summary>
    ''' The shared web service clients, as the agents reach them through Me.ServiceInstance.
    ''' </summary>
    Protected ReadOnly Property ServiceInstance() As ServiceInstance
        Get
            Return New ServiceInstance
        End Get
    End Property
#End Region


#Region " Constructor "
    ''' <summary>
    ''' SessionSettings.Load runs before any derived constructor body, which lets derived
    ''' constructors check IsOnLine.
    ''' </summary>
    Public Sub New()
        Try
            mSettings = SessionSettings.Load
        Catch ex As Exception
            Throw ex
        Finally
        End Try
    End Sub
#End Region
End Class
