' Builds the report definition for a waiting list notice, choosing the Spanish or the default
' layout file and passing the caller's parameters and waiting list straight to the inherited
' properties.
Imports WIC.Reporting
Imports WIC.Participant

''' <summary>
''' Waiting List Notice Document
''' </summary>
''' <remarks></remarks>
Public Class WaitingListNoticeDocumentReportDefinition
    Inherits TTXReportDefinition

#Region " Private Methods "
    Private Shared ReportParameters As WIC.Reporting.IReportParameter()
    Private Shared ReadOnly ReportName As String = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptWaitingListNoticeReport.rpt"
    Private Shared ReadOnly SpanishReportName As String = System.AppDomain.CurrentDomain.BaseDirectory + "..\Reports\rptWaitingListNoticeReport_Spanish.rpt"
#End Region


#Region " Public Methods "
    Public Sub New(ByVal data As WaitingList, ByVal reportParameters As IReportParameter(), ByVal isSpanish As Boolean)
        MyBase.New()

        Me.Name = "Waiting List Notice Document"
        ' Only the layout file depends on the language flag; name, parameters, data and mapping
        ' are set the same way in both cases.
        If isSpanish Then
            Me.ReportPath = SpanishReportName
        Else
            Me.ReportPath = ReportName
        End If
        Me.Parameters = reportParameters
        Me.Data = data
        Me.TTXTableMapping = New WaitingListNoticeDocumentReportMapping
    End Sub
#End Region


End Class
