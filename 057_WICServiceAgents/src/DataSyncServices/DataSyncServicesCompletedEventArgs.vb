' Carries the outcomes of three DataSyncServices asynchronous calls. Each is an
' AsyncCompletedEventArgs subclass that keeps the proxy's results array and exposes element 0 as a
' String. Reading Result calls RaiseExceptionIfNecessary first, so a failed or cancelled call
' throws instead of returning a value.
Option Strict Off
Option Explicit On

' The result types of the proxy's asynchronous calls (one per XxxCompleted event): results(0) is
' the return value, the ByRef parameters follow in order.
Namespace DataSyncServices

    Public Class GetChangedDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        ''' <summary>
        ''' The constructor is Friend, so only this assembly builds these args. The base constructor
        ''' records the error, cancel flag and userState before the array is stored.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                ' Even if results were Nothing after a failure, this throws before the index on
                ' the next line is reached.
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class GetMembersTransferedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

    Public Class SetClinicStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As String
            Get
                Me.RaiseExceptionIfNecessary()
                ' CType to String leaves Nothing as Nothing, so an absent status reads as Nothing
                ' rather than as an empty string.
                Return CType(Me.results(0), String)
            End Get
        End Property

    End Class

End Namespace
