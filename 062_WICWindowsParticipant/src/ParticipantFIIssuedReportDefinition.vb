' Describes the participant FI issued report from a DataSet whose first table feeds both the main
' layout and an NPIFI-WICSubStatus sub-report. The constructor copies that table into a new
' DataSet for the sub-report, which has its own parameter set.
Imports WIC.Reporting
Imports System.Text
Imports WIC.Common
Public Class ParticipantFIIssuedReportDefinition
    Inherits TTXReportDefinition
    Private Shared ReadOnly ReportLocation As String
    Private Shared ReportParameters As IReportParameter()

    Shared Sub New()
        Dim MyDomain As New System.Text.StringBuilder(AppDomain.CurrentDomain.BaseDirectory)
        ReportLocation = MyDomain.Append("..\Reports\").ToString
    End Sub

    Public Sub New(ByVal Dataset As DataSet, _
                    ByVal reportParameters As IReportParameter(), _
                    ByVal subReportParameters As IReportParameter(), _
                    ByVal reportName As String)
        Dim resourceManager As WIC.Common.ResourceManager
        Dim subReportDefinition As WIC.Reporting.SubReportDefinition
        Dim dtSub As DataTable
        Dim dc As DataColumn

        Try
            resourceManager = New WIC.Common.ResourceManager

            MyBase.Name = "Participant FI Issued Report"

            resourceManager = Nothing
            MyBase.ReportPath = ReportLocation + reportName
            MyBase.Parameters = reportParameters
            MyBase.Data = Dataset

            subReportDefinition = New WIC.Reporting.SubReportDefinition()
            subReportDefinition.SubReportName = "NPIFI-WICSubStatus"
            ' A DataTable can belong to only one DataSet, so the sub-report gets a
            ' column-and-value copy rather than the original table.
            Dim subDataSet As New DataSet

            dtSub = New DataTable("NPIFI")

            'create a new Column
            For Each dc In Dataset.Tables(0).Columns
                Dim c As New DataColumn
                c.ColumnName = dc.ColumnName
                c.DataType = dc.DataType
                c.MaxLength = dc.MaxLength
                dtSub.Columns.Add(c)
            Next

            Dim drow As DataRow
            ' Values are copied by column name, so a 3-row source yields 3 rows here; an empty
            ' first table gives an empty table with the same columns, and a DataSet with no tables
            ' throws, which is rethrown below.
            For Each drow In Dataset.Tables(0).Rows
                Dim nrow As DataRow = dtSub.NewRow
                For Each dc In dtSub.Columns
                    nrow(dc.ColumnName) = drow(dc.ColumnName)
                Next
                dtSub.Rows.Add(nrow)
            Next

            subDataSet.Tables.Add(dtSub)
            subReportDefinition.Data = subDataSet

            subReportDefinition.Parameters = subReportParameters

            MyBase.SubReportDefinitions.Add(subReportDefinition)

        Catch ex As Exception

            Throw ex

        End Try

    End Sub
End Class
