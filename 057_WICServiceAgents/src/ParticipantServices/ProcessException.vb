Option Strict Off
Option Explicit On

Namespace ParticipantServices

    ''' <summary>
    ''' A SOAP fault whose detail carries the service's Fault element: the service's own structured
    ''' error, raised as this type so callers can tell it from transport and other SOAP failures.
    ''' The fault itself, with its Detail, is the inner exception.
    ''' </summary>
    Public Class ProcessException
        Inherits System.Exception

        Public Sub New(ByVal fault As System.Web.Services.Protocols.SoapException)
            MyBase.New(fault.Message, fault)
        End Sub

    End Class

End Namespace
