' Pairs the report data for a rebate invoice with the data for its accompanying letter, so callers
' can fill and pass both as one object.
Option Strict On
Option Explicit On


Public Class RebateInvoiceReportData

#Region "Member variables"
    Private mInvoiceData As WIC.Reporting.ReportData
    Private mInvoiceLetterData As WIC.Reporting.ReportData
#End Region

#Region "Constructors"
    ''' <summary>
    ''' Both data sets start as new, empty instances, so each property returns an object until a
    ''' caller assigns another.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mInvoiceData = New WIC.Reporting.ReportData
        mInvoiceLetterData = New WIC.Reporting.ReportData
    End Sub
#End Region

#Region "Public properties"
    Public Property InvoiceData() As WIC.Reporting.ReportData
        Get
            Return Me.mInvoiceData
        End Get
        Set(ByVal value As WIC.Reporting.ReportData)
            Me.mInvoiceData = value
        End Set
    End Property

    Public Property InvoiceLetterData() As WIC.Reporting.ReportData
        Get
            Return Me.mInvoiceLetterData
        End Get
        Set(ByVal value As WIC.Reporting.ReportData)
            Me.mInvoiceLetterData = value
        End Set
    End Property

#End Region

End Class
