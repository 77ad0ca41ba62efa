' Carries the outcome of the vendor alert service's asynchronous calls, using the same pattern as
' the system service result classes. Each class stores the completed call's results array
' unchanged, and Result checks for failure before converting the first entry. AddAlert yields an
' Integer, and the other four yield a System.Data.DataSet.
Option Strict Off
Option Explicit On

' The result types of the proxy's asynchronous calls (one per XxxCompleted event): results(0) is
' the return value, the ByRef parameters follow in order.
Namespace VendorAlertService

    Public Class AddAlertCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As Integer
            Get
                Me.RaiseExceptionIfNecessary()
                ' CType(Nothing, Integer) gives 0, so a missing return value reads as 0, which
                ' cannot be told apart from a real zero. A non-numeric String would throw
                ' InvalidCastException.
                Return CType(Me.results(0), Integer)
            End Get
        End Property

    End Class

    Public Class GetAlertDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' DataSet is a reference type, so this is a cast, not a conversion. Nothing stays
                ' Nothing, and any other type throws InvalidCastException.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property

    End Class

    Public Class GetAlertTypeDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                ' Every read returns the same DataSet object, so changes a handler makes to it are
                ' still there on the next read.
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property

    End Class

    Public Class GetOverdueAlertDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property

    End Class

    Public Class GetVendorDataCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        Private results() As Object

        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As System.Data.DataSet
            Get
                Me.RaiseExceptionIfNecessary()
                Return CType(Me.results(0), System.Data.DataSet)
            End Get
        End Property

    End Class

End Namespace
