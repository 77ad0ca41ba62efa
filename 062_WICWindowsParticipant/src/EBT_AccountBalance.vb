Imports WIC.Reporting

''' <summary>
''' The EBT Account Balance Report definition.
''' </summary>
Public Class EBT_AccountBalance
    Inherits TTXReportDefinition

#Region " Contants "

    ''' <summary>
    ''' The report Name
    ''' </summary>
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory & "..\Reports\ebt_AccountBalance.rpt"

    ''' <summary>
    ''' The report parameters
    ''' </summary>
    Private Shared ReportParameters() As IReportParameter

#End Region

#Region "Property Overrideds"

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Used to display the EBT Account Balance Report for the given data.
    ''' </summary>
    Public Sub New(ByVal data As WIC.FoodInstruments.dsEBTAccountBalanceRpt)
        ' Only a title, a report file and a typed data set are given; this report gets no
        ' parameters and no table mapping.
        MyBase.New()

        Me.Name = "EBT Account Balance Report"

        ' Fixed once per process: the Reports folder one level above the base directory, so a
        ' base directory ending in bin\ points beside bin.
        Me.ReportPath = EBT_AccountBalance.ReportName

        Me.Data = data

    End Sub

#End Region

End Class
