' Carries the outcome of a batch run (completed, scheduled, errors, whether the process is
' required, which process failed) together with the last transaction date and a month/year
' rendering of it. Every member is a plain get/set except the derived LastRunDateYearMonth.
Option Explicit On 
Option Strict On

''' <summary>
''' Structure defining information that determines if batch process have completed etc.
''' </summary>
Public Class BatchProcessStatus

#Region "Private Variables"
    Dim mHasCompleted As Boolean
    Dim mHasScheduled As Boolean
    Dim mHasErrors As Boolean
    ''' <summary>
    ''' Until assigned this holds Date's default value, which LastRunDateYearMonth renders as
    ''' "01/1".
    ''' </summary>
    Dim mLastTranDate As Date
    Dim mIsRequiredProcess As Boolean
    Dim mFailedProcessName As String
#End Region


#Region "Properties"

    Public Property HasCompleted() As Boolean
        Get
            Return mHasCompleted
        End Get
        Set(ByVal Value As Boolean)
            mHasCompleted = Value
        End Set
    End Property

    Public Property HasScheduled() As Boolean
        Get
            Return mHasScheduled
        End Get
        Set(ByVal Value As Boolean)
            mHasScheduled = Value
        End Set
    End Property

    Public Property HasErrors() As Boolean
        Get
            Return mHasErrors
        End Get
        Set(ByVal Value As Boolean)
            mHasErrors = Value
        End Set
    End Property

    Public Property LastTranDate() As Date
        Get
            Return mLastTranDate
        End Get
        Set(ByVal Value As Date)
            mLastTranDate = Value
        End Set
    End Property

    Public ReadOnly Property LastRunDateYearMonth() As String
        Get
            ' Builds MM/YYYY: month 3 is padded to "03", then a slash and Year.ToString with no
            ' padding, so years below 1000 print with fewer than four digits.
            Return mLastTranDate.Month.ToString.PadLeft(2, "0"c) + "/" + mLastTranDate.Year.ToString
        End Get
    End Property

    Public Property IsRequiredProcess() As Boolean
        Get
            Return mIsRequiredProcess
        End Get
        Set(ByVal Value As Boolean)
            mIsRequiredProcess = Value
        End Set
    End Property

    Public Property FailedProcessName() As String
        Get
            Return mFailedProcessName
        End Get
        Set(ByVal Value As String)
            mFailedProcessName = Value
        End Set
    End Property
#End Region

End Class
