' Carries the outcome of three asynchronous web service calls back to their completion handlers.
' Each class pairs the returned value array with the error, cancellation flag and caller state
' that AsyncCompletedEventArgs keeps. Its Result property rethrows any recorded failure or
' cancellation first, and only then reads element 0 as a String. Handlers should check Error or
' Cancelled before reading Result, because Result throws in either case.
Imports System.Web.Services
Imports System.Web.Services.Protocols
Namespace VendorServices
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class GetVendorBillingStatementDataCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    ''' <summary>
    ''' Result reads only element 0; any later elements are ignored.
    ''' </summary>
    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' Error, Cancelled and UserState come from these three arguments. A Nothing results array
        ' is accepted here and fails only when Result is read.
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class SaveVoucherDetailsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            ' Throws TargetInvocationException wrapping Error when Error is set, otherwise
            ' InvalidOperationException when Cancelled is True, so element 0 is not read for a
            ' failed or cancelled call.
            Me.RaiseExceptionIfNecessary()
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.5483"), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code")> _
Partial Public Class UpdateVoucherBatchTotalsCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs

    Private results() As Object

    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub

    '<summary>
    '해당 작업에 대한 결과를 반환합니다.
    '</summary>
    Public ReadOnly Property Result() As String
        Get
            Me.RaiseExceptionIfNecessary()
            ' CType maps a Nothing element to Nothing. For results = {"x"} this returns "x", and
            ' an empty array throws IndexOutOfRangeException here.
            Return CType(Me.results(0), String)
        End Get
    End Property
End Class
End Namespace
